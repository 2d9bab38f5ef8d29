''' <summary>Issue 4: trims, the manual tank table, About and Help.</summary>
<Collection("UI")>
Public Class DialogTests

    <Fact>
    Sub ManualUllageTableOnAFirstStartIsAskedTrimsSavedAndCalculated()
        Program.Clean()
        Dim f = Program.StartMain()
        Using d As New Dialogs(Dialogs.Click("OK"),
                               Sub(frm)
                                   ' The tank table form is the second dialog to open, after OK on
                                   ' the missing-tank message.
                                   Dim tank = CType(frm, frmMain.frmTankSettings)
                                   ' Delete on the empty tank list asks nothing.
                                   Program.Raise(tank.cbTankList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                                   tank.tbTankName.Text = "T9"
                                   tank.rbUllage.Checked = True
                                   tank.Button1.PerformClick()
                                   Dim grid = tank.dgTankTable
                                   Program.Type(grid, 0, "Ullage", "0")
                                   For Each value In {"-1", "0", "1"}
                                       Program.Type(grid, 0, value, CStr(100 + 4 * (CInt(value) + 1)))
                                   Next
                                   tank.SaveToolStripButton.PerformClick()
                                   ' Rows typed into the new row after a save; the last one deleted by the Delete key.
                                   Program.Type(grid, grid.NewRowIndex, "Ullage", "200")
                                   For Each value In {"-1", "0", "1"}
                                       ' Row 1 is the Ullage 200 row just added, so its three
                                       ' trims are 0. This gives the second saved row,
                                       ' "200,0,0,0".
                                       Program.Type(grid, 1, value, "0")
                                   Next
                                   Program.Type(grid, grid.NewRowIndex, "Ullage", "300")
                                   ' Row 2 is the Ullage 300 row. Selecting it before Delete
                                   ' leaves only two rows for the second save.
                                   grid.Rows(2).Selected = True
                                   Program.Raise(grid, "ProcessDataGridViewKey", New KeyEventArgs(Keys.Delete))
                                   tank.SaveToolStripButton.PerformClick()
                                   tank.Close()
                               End Sub,
                               Dialogs.Click("OK"),
                               Sub(frm)
                                   Dim trims = CType(frm, frmMain.frmTrimSettings)
                                   For Each value In {"-1", "0", "1"}
                                       ' Typing into the last row each time puts each trim on a
                                       ' fresh row, after the one before.
                                       Program.Type(trims.dgTrims, trims.dgTrims.Rows.Count - 1, "Trim", value)
                                   Next
                                   Program.NextRow(trims.dgTrims)
                                   ' btnSave clears the trim table, adds each non-blank cell in
                                   ' grid order and writes FullPath. The blank new row is left
                                   ' out.
                                   trims.btnSave.PerformClick()
                               End Sub,
                               Dialogs.Click("No"))
            ' The answers run only from here, on the timer, while the dialogs that tsManual opens
            ' are modal.
            f.tsManual.PerformClick()
            ' Closing after the last Save asks nothing.
            Assert.Equal({"Missing tank table. Enter the name of the first tank.", "frmTankSettings", "Trim information is missing.", "Set Trims..."}, d.Texts)
        End Using
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        ' The trims come back in the order they were typed. A fresh DataSet is read from the file,
        ' so this checks what was written, not what is in memory.
        Assert.Equal({"-1", "0", "1"}, ds.Tables("tblTrim").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal({"0,100,104,108", "200,0,0,0"}, ds.Tables("T9").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))

        Assert.Equal({"T9"}, Program.Names(f.lstTankList))
        f.lstTankList.Items("T9").Checked = True
        Using d As New Dialogs()
            Program.Type(f.dgMain, 0, "Trim [m]", "0.5")
            Program.Type(f.dgMain, 0, "ULLAGE [cm]", "96")
            ' A reading inside the table opens no message box.
            Assert.Empty(d.Texts)
        End Using
        Assert.Equal("55.12", CStr(f.dgMain.Rows(0).Cells("Volume [m³]").Value))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub TankNamesEmptyOrTakenOrTrimsTwiceAddNothingAndDeleteRemovesTheTank()
        Program.Clean()
        Program.WriteSettings("T1", "T2")
        ' Trim 1 listed twice, as the trims dialog lets it be saved.
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        ' The duplicate is written straight into the file, before the program reads it at
        ' StartMain.
        ds.Tables("tblTrim").Rows.Add("1")
        ds.WriteXml(frmMain.mdlOpenSettings.FullPath, XmlWriteMode.WriteSchema)
        Dim f = Program.StartMain()
        Using d As New Dialogs(Sub(frm)
                                   Dim tank = CType(frm, frmMain.frmTankSettings)
                                   tank.Button1.PerformClick()
                                   tank.tbTankName.Text = "T1"
                                   tank.Button1.PerformClick()
                                   tank.tbTankName.Text = "T5"
                                   ' T5 is a new name, but adding a column for each trim meets "1"
                                   ' twice. The resulting DataTable message is the one expected
                                   ' third.
                                   tank.Button1.PerformClick()
                                   tank.cbTankList.SelectedItem = "T2"
                                   Program.Raise(tank.cbTankList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                                   ' Closing after the delete asks to save; the fourth answer,
                                   ' Yes, keeps the deletion.
                                   tank.Close()
                               End Sub, Dialogs.Click("OK"), Dialogs.Click("OK"), Dialogs.Click("Yes"), Dialogs.Click("Yes"))
            f.tsManual.PerformClick()
            Assert.Equal({"frmTankSettings", "Table named T1 exists.", "A column named '1' already belongs to this DataTable.", "Are you sure want to delete T2 tank?" & vbCrLf & vbCrLf & "WARNING! The tank data will be deleted from database permanently!", "Do you want save changes you made?"}, d.Texts)
        End Using
        Assert.Equal({"T1"}, Program.Names(f.lstTankList))
        ds = New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        ' Three tables remain: the ship, the trims and T1. T5 was never added and T2 was deleted.
        Assert.Equal(3, ds.Tables.Count)
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub AboutShowsTheAssemblysProductVersionCopyrightAndCompany()
        Program.Clean()
        Dim f = Program.StartMain()
        Dim shown As String() = Nothing
        Using d As New Dialogs(Sub(frm)
                                   Dim about = CType(frm, frmMain.About)
                                   shown = {about.lblProductName.Text, about.lblVersion.Text, about.lblCopyright.Text, about.lblCompanyName.Text}
                                   about.btnOK.PerformClick()
                               End Sub)
            f.tsAbout.PerformClick()
        End Using
        ' About_Load fills these from My.Application.Info, adding "Version " before the assembly
        ' version.
        Assert.Equal({"Tank Calculator", "Version 1.0.0.0", "Copyright © Sample Author", "Sample Author, Sample Town"}, shown)
        Program.CloseMain(f)
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function signal(signum As Integer, handler As IntPtr) As IntPtr
    End Function

    <Fact>
    Sub HelpShowsAnErrorWithNoReaderThenTheAboutTextAndOpensReadmeInTheAcrobatStandIn()
        Program.Clean()
        Dim trace As String = IO.Path.Combine(IO.Path.GetTempPath(), "acrobat-stand-in.log")
        IO.File.Delete(trace)
        Dim stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' As the start command does: Mono's CloseMainWindow sends SIGTERM, which the stand-in inherits ignored.
        Dim before As IntPtr = signal(15, New IntPtr(1))
        Dim f = Program.StartMain()
        ' With neither reader on PATH, the error is shown.
        Using d As New Dialogs(Dialogs.Click("OK"), Dialogs.Click("OK"))
            f.HelpToolStripButton.PerformClick()
            ' The second OK answers the error box. Its text, the last one kept, starts with the
            ' exception type.
            Assert.StartsWith("System.ComponentModel.Win32Exception", d.Texts.Last)
        End Using
        ' Putting the stubs folder first on PATH, with Unix's ":" separator, lets the program find
        ' a reader there.
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        Using d As New Dialogs(Dialogs.Click("OK"))
            f.HelpToolStripButton.PerformClick()
            Assert.StartsWith("Tank Calculator by Sample Author." & vbCrLf & "             Sample Town" & vbCrLf & "                 ver: 1.0.0", d.Texts.Single())
        End Using
        ' The reader runs in its own process, so its trace file is polled for up to 50 × 100 ms.
        For i As Integer = 1 To 50
            If IO.File.Exists(trace) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        signal(15, before)
        ' The trace holds the file's length in bytes, so the check shows that the same Readme.pdf
        ' was opened.
        Assert.Equal("Acrobat stand-in opened Readme.pdf (" & New IO.FileInfo("Readme.pdf").Length & " bytes)", IO.File.ReadAllText(trace).Trim())
        Program.CloseMain(f)
    End Sub
End Class
