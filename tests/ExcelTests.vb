''' <summary>Issue 5: Copy, Export to Excel and a tank table imported from a workbook.</summary>
<Collection("UI")>
Public Class ExcelTests

    ''' <summary>
    ''' T1 is checked and given trim 0.5 and sounding 104. Copy, export and the saved log all read
    ''' this one row.
    ''' </summary>
    Private Shared Function Readings() As frmMain.frmMainForm
        Dim f = Program.StartOn("T1", "T2")
        f.lstTankList.Items("T1").Checked = True
        Program.Type(f.dgMain, 0, "Trim [m]", "0.5")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Return f
    End Function

    ''' <summary>Saves the readings in a new log, then opens that log.</summary>
    Private Shared Function SavedLogOpened(f As frmMain.frmMainForm, name As String) As frmMain.frmSoundLog
        Dim logFile As String = IO.Path.Combine(Program.Folder, name)
        ' The log is deleted first, so that Save makes a new file holding only this reading.
        IO.File.Delete(logFile)
        ' The answers follow the clicks in order: the Save file dialog, the OK box shown after
        ' saving, then the Open file dialog.
        Using d As New Dialogs(MenuTests.ChooseFile(logFile, "Save"), Dialogs.Click("OK"), MenuTests.ChooseFile(logFile, "Open"))
            f.SaveToolStripButton.PerformClick()
            f.OpenToolStripButton.PerformClick()
        End Using
        ' Single also fails the test if the Open left no log form, or more than one.
        Return Application.OpenForms.OfType(Of frmMain.frmSoundLog).Single()
    End Function

    <Fact>
    Sub CopyPutsTheMainGridWithHeadersOnTheClipboard()
        Dim f = Readings()
        f.CopyToolStripButton.PerformClick()
        ' Mono's copy starts each line with an empty row header cell and ends lines with LF alone.
        Dim lines = Clipboard.GetText().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains("Tank Name" & vbTab & "SOUNDING [cm]" & vbTab & "ULLAGE [cm]" & vbTab & "Trim [m]" & vbTab & "Volume [m³]" & vbTab & "Filled [%]", lines(0))
        ' The empty cell between 104 and 0.5 is the ULLAGE column, left blank when a sounding is
        ' given.
        Assert.Contains("T1" & vbTab & "104" & vbTab & vbTab & "0.5" & vbTab & "55.12" & vbTab & "51% / 108", lines(1))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub CopyOnTheTankTableAndTheLog()
        Dim f = Readings()
        Using d As New Dialogs(Sub(frm)
                                   ' Copy is clicked while the tank table form is open, so the
                                   ' clipboard holds that form's grid.
                                   CType(frm, frmMain.frmTankSettings).CopyToolStripButton.PerformClick()
                                   frm.Close()
                               End Sub)
            f.tsManual.PerformClick()
        End Using
        ' Carriage returns are dropped so the check holds on either line ending. The data line
        ' starts with a tab, the empty row header cell.
        Assert.Contains("Sound" & vbTab & "-1" & vbTab & "0" & vbTab & "1" & vbLf & vbTab & "0" & vbTab & "0", Clipboard.GetText().Replace(vbCr, ""))

        Dim log = SavedLogOpened(f, "Copy.log")
        log.tsCopy.PerformClick()
        Dim lines = Clipboard.GetText().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.StartsWith(vbTab & "Date" & vbTab & "Tank Name", lines(0))
        Assert.Contains(vbTab & "T1" & vbTab & "104" & vbTab, lines(1))
        log.Close()
        Program.CloseMain(f)
    End Sub

    Private Shared Function Shown(action As Action) As String
        Dim before = Console.Out
        Dim text As New IO.StringWriter
        ' Setting the workbook visible writes its sheet to Console.Out, so the text is caught
        ' here. Finally puts the old writer back even when the click throws.
        Console.SetOut(text)
        Try
            action()
        Finally
            Console.SetOut(before)
        End Try
        Return text.ToString()
    End Function

    <Fact>
    Sub ExportShowsTheMainGridAndTheLogInExcel()
        Dim f = Readings()
        Dim sheet = Shown(Sub() f.ExportToExcel.PerformClick()).Split({Environment.NewLine}, StringSplitOptions.None)
        ' ToText writes the sheet name first. Row 1, holding the title, follows as sheet(1).
        Assert.Equal("Sounding Table", sheet(0))
        ' Trailing tabs come from ToText padding every row to the widest column. Row 2 is empty,
        ' so the headers are row 3, at sheet(3), and the grid's first row is sheet(4).
        Assert.Equal("Sounding Table  " & Today, sheet(1).TrimEnd(CChar(vbTab)))
        Assert.StartsWith("Tank Name" & vbTab & "SOUNDING [cm]", sheet(3))
        Assert.StartsWith("T1" & vbTab & "104" & vbTab & vbTab & "0.5" & vbTab & "55.12" & vbTab & "51% / 108", sheet(4))

        Dim log = SavedLogOpened(f, "Export.log")
        sheet = Shown(Sub() log.tsExport.PerformClick()).Split({Environment.NewLine}, StringSplitOptions.None)
        ' The log's sheet name and title are the same text, with no date after it.
        Assert.Equal({"Sounding Log", "Sounding Log"}, {sheet(0), sheet(1).TrimEnd(CChar(vbTab))})
        Assert.StartsWith("Date" & vbTab & "Tank Name", sheet(3))
        ' Contains, not StartsWith, because the log's row begins with the date.
        Assert.Contains(vbTab & "T1" & vbTab & "104" & vbTab, sheet(4))
        log.Close()
        Program.CloseMain(f)
    End Sub

    Private Shared Function Import(workbook As String, tank As String, ParamArray more() As Action(Of Form)) As Dialogs
        ' The Form1 answer opens the file dialog, which the ChooseFile answer takes next. Any
        ' extra answers are for dialogs that open after the file is chosen.
        Dim answers As New List(Of Action(Of Form)) From {
            Sub(frm)
                Dim importForm = CType(frm, frmMain.Form1)
                importForm.btnOpen.PerformClick()
                importForm.tbTankName.Text = tank
                importForm.btnAdd.PerformClick()
                ' btnAdd closes the form only when it adds the table. On a taken or empty name the
                ' form stays open and is closed here.
                If importForm.Visible Then importForm.Close()
            End Sub,
            MenuTests.ChooseFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", workbook), "Open")}
        answers.AddRange(more)
        Return New Dialogs(answers.ToArray())
    End Function

    <Fact>
    Sub ImportedSoundingTableIsSavedListedAndCalculated()
        Dim f = Program.StartOn("T1")
        Using d = Import("Sounding.xlsx", "T5")
            f.tsFromExcel.PerformClick()
        End Using
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        ' The first column keeps the workbook's SOUNDING header, and each trim header becomes a
        ' String column.
        Assert.Equal({"SOUNDING", "-1", "0", "1"}, ds.Tables("T5").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        ' Only sheet rows whose first cell holds a value become table rows.
        Assert.Equal(3, ds.Tables("T5").Rows.Count)

        f.lstTankList.Items("T5").Checked = True
        Program.Type(f.dgMain, 0, "Trim [m]", "0.5")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Assert.Equal("55.12", CStr(f.dgMain.Rows(0).Cells("Volume [m³]").Value))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub ImportAsksTheFirstColumnWhenItIsNeitherAndRefusesATakenName()
        Dim f = Program.StartOn("T1")
        Using d = Import("Level.xlsx", "T6", Sub(frm)
                                                  Dim which = CType(frm, frmMain.frmSoundUllage)
                                                  which.rbUllage.Checked = True
                                                  which.Button1.PerformClick()
                                              End Sub)
            f.tsFromExcel.PerformClick()
        End Using
        ' T1 already exists, so the message is answered with OK and nothing is written.
        Using d = Import("Sounding.xlsx", "T1", Dialogs.Click("OK"))
            f.tsFromExcel.PerformClick()
            Assert.Equal("Table named T1 exists.", d.Texts.Last)
        End Using
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        Assert.Equal("ULLAGE", ds.Tables("T6").Columns(0).ColumnName)
        Assert.Equal(3, ds.Tables("T1").Rows.Count)
        ' T6 is listed once and T1 is not listed twice.
        Assert.Equal({"T1", "T6"}, Program.Names(f.lstTankList))
        Program.CloseMain(f)
    End Sub
End Class
