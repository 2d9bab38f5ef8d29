''' <summary>Issue 2: start, choosing tanks, calculation, toolbar boxes, deleting a tank.</summary>
<Collection("UI")>
Public Class MainFormTests

    <Fact>
    Sub FirstStartMakesSettingsAndLaterStartListsTanks()
        Program.Clean()
        Dim f = Program.StartMain()
        Assert.Equal(0, f.lstTankList.Items.Count)
        Program.CloseMain(f)
        Assert.True(IO.File.Exists(frmMain.mdlOpenSettings.FullPath))

        Program.WriteSettings("T1", "T2")
        f = Program.StartMain()
        Assert.Equal({"T1", "T2"}, Program.Names(f.lstTankList))
        Assert.EndsWith("MV Test", f.Text)
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub CheckedTanksAddRowsAndComeBackAtNextStart()
        Dim f = Program.StartOn("T1", "T2")
        f.lstTankList.Items("T1").Checked = True
        f.lstTankList.Items("T2").Checked = True
        ' Unchecking T1 removes its row, so T2's row is the only one left.
        f.lstTankList.Items("T1").Checked = False
        Assert.Equal({"T2"}, f.dgMain.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Program.CloseMain(f)

        ' The checked tanks come back after a restart, giving one row for T2.
        f = Program.StartMain()
        Assert.True(f.lstTankList.Items("T2").Checked)
        Assert.False(f.lstTankList.Items("T1").Checked)
        Assert.Equal(1, f.dgMain.Rows.Count)
        Program.CloseMain(f)
    End Sub

    Private Function StartWithT1() As frmMain.frmMainForm
        Dim f = Program.StartOn("T1")
        f.lstTankList.Items("T1").Checked = True
        Return f
    End Function

    Private Function Outputs(f As frmMain.frmMainForm) As String()
        Dim cells = f.dgMain.Rows(0).Cells
        ' These are the three calculated cells. Each test compares them all at once.
        Return {CStr(cells("Volume [m³]").Value), CStr(cells("Filled [%]").Value), CStr(cells("Metric Tone").Value)}
    End Function

    <Fact>
    Sub SoundingWithTrimTempAndGravityGivesVolumeFillAndTons()
        Dim f = StartWithT1()
        Program.Type(f.dgMain, 0, "Trim [m]", "0.5")
        Program.Type(f.dgMain, 0, "Temp [°C]", "25")
        Program.Type(f.dgMain, 0, "Spec. Gravity (15)", "0.85")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Assert.Equal({"55.12", "51% / 108", "46.466"}, Outputs(f))
        ' The four cells interpolated between: rows 100 and 200, trim columns 0 and 1.
        Dim used = f.dgTankValues.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) c.RowIndex & ":" & c.ColumnIndex).OrderBy(Function(s) s)
        Assert.Equal({"1:2", "1:3", "2:2", "2:3"}, used)

        ' An ullage of 96 from the top value 200 is the same sounding of 104.
        Program.Type(f.dgMain, 0, "ULLAGE [cm]", "96")
        ' Typing an ullage clears the sounding, so only one of the two readings is kept.
        Assert.Equal("", CStr(f.dgMain.Rows(0).Cells("SOUNDING [cm]").Value))
        Assert.Equal({"55.12", "51% / 108", "46.466"}, Outputs(f))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub TrimOutsideTheTableOrTextGivesItsMessageAndBlankOutputs()
        Dim f = StartWithT1()
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Using d As New Dialogs()
            ' Trim 2 lies outside the table's trims of -1 to 1. The message is shown and all three
            ' outputs are blanked.
            Program.Type(f.dgMain, 0, "Trim [m]", "2")
            Assert.Equal({"Value is Out Of Range!"}, d.Texts)
            Assert.Equal({"", "", ""}, Outputs(f))

            ' At trim 0 the value comes from the trim-0 column alone, 54.08, against 55.12 at trim
            ' 0.5.
            Program.Type(f.dgMain, 0, "Trim [m]", "0")
            Assert.Equal("54.08", Outputs(f)(0))
            Program.Type(f.dgMain, 0, "SOUNDING [cm]", "abc")
            Assert.Equal("The value must be a numeric!", d.Texts.Last)
        End Using
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub TrimColumnsStoredDescendingGiveTheSameVolume()
        Program.Clean()
        Program.WriteSettings("T1")
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        For Each trim As String In {"1", "0", "-1"}
            ds.Tables("T1").Columns(trim).SetOrdinal(ds.Tables("T1").Columns.Count - 1)
        Next
        ds.WriteXml(frmMain.mdlOpenSettings.FullPath, XmlWriteMode.WriteSchema)
        Dim f = Program.StartMain()
        f.lstTankList.Items("T1").Checked = True
        Program.Type(f.dgMain, 0, "Trim [m]", "0.5")
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Assert.Equal({"Sound", "1", "0", "-1"}, f.dgTankValues.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        ' Descending trim columns give the same 55.12 as ascending ones.
        Assert.Equal("55.12", CStr(f.dgMain.Rows(0).Cells("Volume [m³]").Value))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub ToolbarBoxesFillEveryRowAndRecalculate()
        Dim f = Program.StartOn("T1", "T2")
        Assert.Equal({50, 50, 100}, {f.tbTrim, f.tbTemp, f.tbSpecGrav}.Select(Function(b) b.TextBox.Width))
        f.lstTankList.Items("T1").Checked = True
        f.lstTankList.Items("T2").Checked = True
        Program.Type(f.dgMain, 0, "SOUNDING [cm]", "104")
        Program.Type(f.dgMain, 1, "SOUNDING [cm]", "100")
        f.tbTemp.Text = "25"
        f.tbSpecGrav.Text = "0.85"
        ' Trim is typed last, after temperature and gravity. Both rows are recalculated: 55.12 for
        ' T1 at 104 and 53 for T2 at 100.
        f.tbTrim.Text = "0.5"
        Assert.Equal({"55.12", "53"}, f.dgMain.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Volume [m³]").Value)))
        Assert.Equal("46.466", CStr(f.dgMain.Rows(0).Cells("Metric Tone").Value))
        Program.CloseMain(f)
    End Sub

    <Fact>
    Sub DeleteKeyRemovesTheTankFromTheSettingsFile()
        Dim f = Program.StartOn("T1", "T2", "T3", "T4", "T5")
        For Each name As String In {"T2", "T3", "T4"}
            f.lstTankList.Items(name).Checked = True
        Next
        Using d As New Dialogs(Dialogs.Click("Yes"), Dialogs.Click("Yes"), Dialogs.Click("Yes"), Dialogs.Click("Yes"))
            f.lstTankList.Items("T1").Selected = True
            ' Deleting from the list asks about T1, which is unchecked and has no grid row.
            Program.Raise(f.lstTankList, "OnKeyDown", New KeyEventArgs(Keys.Delete))

            ' A reading cell first, then two names: each tank is asked about by its own cell.
            f.dgMain.CurrentCell = f.dgMain.Rows(0).Cells("Trim [m]")
            f.dgMain.Rows(0).Cells("Tank Name").Selected = True
            f.dgMain.Rows(1).Cells("Tank Name").Selected = True
            ' The rows are T2, T3 and T4. The two selected name cells ask about T2 and T3, not the
            ' current Trim cell.
            Program.Raise(f.dgMain, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            ' The name of the first of two rows.
            f.lstTankList.Items("T5").Checked = True
            f.dgMain.CurrentCell = f.dgMain.Rows(0).Cells("Tank Name")
            ' After T5 is checked, the rows are T4 and T5, so the current name cell in row 0 asks
            ' about T4.
            Program.Raise(f.dgMain, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            ' Split on spaces, "Are you sure want to delete T2 tank?" has the tank name as word 6.
            Assert.Equal({"T1", "T2", "T3", "T4"}, d.Texts.Select(Function(t) t.Split(" "c)(6)))
        End Using
        Dim ds As New DataSet
        ds.ReadXml(frmMain.mdlOpenSettings.FullPath, XmlReadMode.ReadSchema)
        ' Only T5 is left among the tank tables, after the ship and trim tables.
        Assert.Equal({"tblShip", "tblTrim", "T5"}, ds.Tables.Cast(Of DataTable).Select(Function(t) t.TableName))
        Assert.Equal({"T5"}, Program.Names(f.lstTankList))
        Assert.Equal(1, f.dgMain.Rows.Count)

        ' The last tank, checked, leaves the list and the grid too.
        Using d As New Dialogs(Dialogs.Click("Yes"))
            f.lstTankList.Items("T5").Selected = True
            Program.Raise(f.lstTankList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        End Using
        Assert.Equal(0, f.lstTankList.Items.Count)
        ' Deleting the last checked tank empties both the list and the grid.
        Assert.Equal(0, f.dgMain.Rows.Count)
        Program.CloseMain(f)
    End Sub
End Class
