''' <summary>Issue 3: ship settings, tank groups, sounding log, closing, print, location, exit.</summary>
<Collection("UI")>
Public Class MenuTests

    ''' <summary>
    ''' Setting Text alone leaves the bound value unchanged, so DataBindings(0) is written directly;
    ''' the box must have at least one binding or the index throws.
    ''' </summary>
    Private Shared Sub Type(box As TextBox, text As String)
        box.Text = text
        ' Leaving the box pushes the text into the bound table.
        box.DataBindings(0).WriteValue()
    End Sub

    <Fact>
    Sub SetShipSavesNameAndImoForTheNextTitle()
        ' StartOn writes a settings file whose ship is "MV Test", which is the name the reopened
        ' dialog must show.
        Dim f = Program.StartOn("T1")
        Dim shown As String = Nothing
        ' An edit cancelled first is not there when the dialog opens again.
        Using d As New Dialogs(Sub(frm)
                                   Dim ship = CType(frm, frmMain.frmShipSettings)
                                   Type(ship.tbShipName, "MV Cancelled")
                                   ship.btnCancel.PerformClick()
                               End Sub,
                               Sub(frm)
                                   Dim ship = CType(frm, frmMain.frmShipSettings)
                                   shown = ship.tbShipName.Text
                                   Type(ship.tbShipName, "MV North")
                                   Type(ship.tbIMO, "9876543")
                                   ship.btnSave.PerformClick()
                               End Sub)
            ' Two openings: the first handler cancels and the second reads the name and saves, so
            ' the handlers are listed in the order the dialogs are expected to open.
            f.tsShip.PerformClick()
            f.tsShip.PerformClick()
        End Using
        Assert.Equal("MV Test", shown)
        ' StartMain below skips Clean, so the same settings file is read again and the saved name
        ' reaches the new form's title.
        Program.CloseMain(f)
        Assert.Contains("9876543", IO.File.ReadAllText(frmMain.mdlOpenSettings.FullPath))
        f = Program.StartMain()
        Assert.EndsWith("MV North", f.Text)
        Program.CloseMain(f)
    End Sub

    ''' <summary>
    ''' First throws if no item has a given name, and only the first match is checked. The list is
    ''' returned so calls can be chained.
    ''' </summary>
    Private Shared Function Check(list As ListView, ParamArray names() As String) As ListView
        For Each name As String In names
            list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Checked = True
        Next
        Return list
    End Function

    <Fact>
    Sub TankGroupsAreMadeSavedAndTotalled()
        ' Three tanks, so one (T3) stays outside the group. Rows 0 and 1 of the grid get soundings
        ' of 100 and 200 cm at trim 0.
        Dim f = Program.StartOn("T1", "T2", "T3")
        Check(f.lstTankList, "T1", "T2")
        Program.Type(f.dgMain, 0, "Trim [m]", "0")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "100")
        Program.Type(f.dgMain, 1, "Trim [m]", "0")
        Program.Type(f.dgMain, 1, "SOUNDING [cm]", "200")
        Dim offered As String() = Nothing
        ' Two tanks are added at once, then both removed at once; the lists after each: tanks, group.
        Dim added As String()() = Nothing, removed As String()() = Nothing
        ' The handlers, in order: the group editor, the prompt that names the group, the editor
        ' opened again by the right click, and a Yes answer.
        Using d As New Dialogs(Sub(frm)
                                   Dim groups = CType(frm, frmMain.frmCreateTankGroups)
                                   groups.btnNewGroup.PerformClick()
                                   Check(groups.lstTankListForGroups, "T1", "T2")
                                   ' Label has no PerformClick, so its protected OnClick is
                                   ' invoked through reflection.
                                   Program.Raise(groups.lblAddTank, "OnClick", EventArgs.Empty)
                                   added = {Program.Names(groups.lstTankListForGroups), Program.Names(groups.lstTanksInGroup)}
                                   Check(groups.lstTanksInGroup, "T1", "T2")
                                   Program.Raise(groups.lblRemoveTank, "OnClick", EventArgs.Empty)
                                   removed = {Program.Names(groups.lstTankListForGroups), Program.Names(groups.lstTanksInGroup)}
                                   ' After both tanks go back, only T1 is added, so the saved
                                   ' group holds one tank.
                                   Check(groups.lstTankListForGroups, "T1")
                                   Program.Raise(groups.lblAddTank, "OnClick", EventArgs.Empty)
                                   groups.Button1.PerformClick()
                               End Sub,
                               Sub(frm)
                                   ' The predicate accepts any box, so the first TextBox found
                                   ' receives the name.
                                   Dialogs.Find(Of TextBox)(frm, Function(b) True).Text = "Wing tanks"
                                   Dialogs.Click("OK")(frm)
                               End Sub,
                               Sub(frm)
                                   Dim groups = CType(frm, frmMain.frmCreateTankGroups)
                                   offered = Program.Names(groups.lstTankListForGroups)
                                   groups.btnDeleteGroup.PerformClick()
                                   groups.Button1.PerformClick()
                               End Sub,
                               Dialogs.Click("Yes"))
            f.tsTankGroups.PerformClick()
            ' After adding, only T3 is left to choose and the group holds T1 and T2. After
            ' removing, all three are back in their first order and the group is empty.
            Assert.Equal({({"T3"}), ({"T1", "T2"})}, added)
            Assert.Equal({({"T1", "T2", "T3"}), New String() {}}, removed)
            Assert.Equal("Wing tanks", f.cbGroups.Text)
            Assert.Equal({"T1"}, Program.Names(f.lstGrTanks))
            ' Only T1 is in the group. Its 100 cm sounding at trim 0 reads 52 from the written
            ' table, and T2's 200 cm (104) is not counted.
            Assert.Equal("52 m³ / 0 MT", f.Label3.Text)
            Dim ds As New DataSet
            ds.ReadXml(frmMain.Var.GroupPath)
            ' The groups file keeps the tank names in a "Tanks" column; with one tank that is just
            ' "T1".
            Assert.Equal("T1", ds.Tables(0).Rows(0)("Tanks"))

            ' A right click on the group's tanks opens the editor again, offering only ungrouped tanks.
            Program.Raise(f.lstGrTanks, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            ' Captured by the third handler before deleting: T1 already belongs to the group, so
            ' only T2 and T3 are offered.
            Assert.Equal({"T2", "T3"}, offered)
            Assert.Equal(0, f.cbGroups.Items.Count)
            ds = New DataSet
            ds.ReadXml(frmMain.Var.GroupPath)
            ' Deleting the group empties both the combo box and the saved file.
            Assert.Equal(0, ds.Tables(0).Rows.Count)
        End Using
        Program.CloseMain(f)
    End Sub

    ''' <summary>Types a full path into a file dialog and presses its Save or Open button.</summary>
    Friend Shared Function ChooseFile(path As String, button As String) As Action(Of Form)
        Return Sub(frm)
                   ' The file name box is found as the only combo box that can be typed into
                   ' (DropDown style).
                   Dialogs.Find(Of ComboBox)(frm, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Dialogs.Click(button)(frm)
               End Sub
    End Function

    ''' <summary>
    ''' Both tanks are checked but only grid row 0 gets a sounding, giving one row with a reading
    ''' for the log.
    ''' </summary>
    Private Shared Function Readings() As frmMain.frmMainForm
        Dim f = Program.StartOn("T1", "T2")
        Check(f.lstTankList, "T1", "T2")
        Program.Type(f.dgMain, 0, "Trim [m]", "0")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "100")
        Return f
    End Function

    <Fact>
    Sub SoundingLogNewSaveOpenFilterAndDelete()
        Dim logFile As String = IO.Path.Combine(Program.Folder, "Dec.log")
        ' File.Delete ignores a missing file, so each run starts without an old log.
        IO.File.Delete(logFile)
        Dim f = Readings()
        ' Dialogs in order: the first save asks for a file, then shows a message. The second save
        ' reuses LogFileName, so only its message appears. The last dialog is the open dialog.
        Using d As New Dialogs(ChooseFile(logFile, "Save"), Dialogs.Click("OK"), Dialogs.Click("OK"), ChooseFile(logFile, "Open"))
            f.SaveToolStripButton.PerformClick()
            f.SaveToolStripButton.PerformClick()
            Assert.Equal(logFile, frmMain.My.Settings.LogFileName)
            f.OpenToolStripButton.PerformClick()
        End Using
        Dim log = Application.OpenForms.OfType(Of frmMain.frmSoundLog).Single()
        Assert.Equal("Dec.log", log.Text)
        ' Each save adds one row per checked tank: 2 saves × 2 tanks = 4 rows.
        Assert.Equal(4, log.dgrSoundLog.Rows.Count)
        Assert.Equal({"All Tanks", "T1", "T2"}, log.cbByTank.Items.Cast(Of String))
        log.cbByTank.SelectedItem = "T2"
        ' Filtering by T2 leaves that tank's two rows.
        Assert.Equal(2, log.dgrSoundLog.Rows.Count)

        ' Row 0 of the filtered view is a T2 row, so the confirmed Delete removes one T2 reading.
        log.dgrSoundLog.CurrentCell = log.dgrSoundLog.Rows(0).Cells("Date")
        Using d As New Dialogs(Dialogs.Click("Yes"))
            Program.Raise(log.dgrSoundLog, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        End Using
        log.Close()
        Dim ds As New DataSet
        ds.ReadXml(logFile, XmlReadMode.ReadSchema)
        ' Sorting makes the check independent of the order in which rows were written back.
        Assert.Equal({"T1", "T1", "T2"}, ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Tank Name"))).OrderBy(Function(s) s))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub ClosingWithUnsavedReadingsSavesInTheLogInUseOrStays()
        Dim logFile As String = IO.Path.Combine(Program.Folder, "Close.log")
        IO.File.Delete(logFile)
        Dim f = Readings()
        ' Texts below pin the order: the new-file dialog, Cancel on the save question raised by
        ' Close, Yes on the same question at exit, then OK on the success message.
        Using d As New Dialogs(ChooseFile(logFile, "Save"), Dialogs.Click("Cancel"), Dialogs.Click("Yes"), Dialogs.Click("OK"))
            f.NewToolStripButton.PerformClick()
            f.Close()
            ' Cancel on the save question keeps the form open.
            Assert.True(f.Visible)
            f.tsExit.PerformClick()
            Assert.Equal({"Create a new log file", "Do you want save readings in Log file?", "Do you want save readings in Log file?", "Log File has been saved successfully."}, d.Texts)
        End Using
        Assert.True(f.IsDisposed)
        Dim ds As New DataSet
        ds.ReadXml(logFile, XmlReadMode.ReadSchema)
        ' One row per checked tank from the single save made at exit.
        Assert.Equal(2, ds.Tables(0).Rows.Count)
    End Sub

    <Fact>
    Sub PrintPreviewAndLocationLinkOpen()
        Dim f = Readings()
        Dim pages As Integer = 0
        ' Counting PrintPage calls shows whether the preview actually drew the document.
        AddHandler f.PrintDocument1.PrintPage, Sub() pages += 1
        Using d As New Dialogs(Sub(frm)
                                   ' Waiting and pumping messages lets the preview do its pending
                                   ' work before it is closed.
                                   Threading.Thread.Sleep(500)
                                   Application.DoEvents()
                                   frm.Close()
                               End Sub, Sub(frm) frm.Close())
            f.PrintToolStripButton.PerformClick()
            Program.Raise(f.stLocation, "OnClick", EventArgs.Empty)
            ' The preview dialog's text is empty; the second dialog is the one opened by the
            ' location link.
            Assert.Equal({"", "Location of tank tables:"}, d.Texts)
        End Using
        ' Mono's preview draws its pages only where a printer is installed (.ci/run adds one).
        Assert.Equal(1, pages)
        ' The preview shows the same document whose pages were counted.
        Assert.Equal(f.PrintPreviewDialog1.Document, f.PrintDocument1)
        Program.CloseMain(f)
    End Sub
End Class
