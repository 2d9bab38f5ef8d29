''' <summary>
''' Test helper: starts the main form as the program does, on a settings file of the test's own,
''' and reaches the protected event raisers of controls.
''' </summary>
Friend Module Program
    Friend ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "TankCalculatorTests")

    ''' <summary>
    ''' Writes TankSettings.xml with ship "MV Test" and, for each name, the tank table of rows
    ''' 0/100/200 cm and trims -1/0/1 holding 0/0/0, 50/52/54, 100/104/108.
    ''' </summary>
    Sub WriteSettings(ParamArray tanks() As String)
        Dim ds As New DataSet("TankSettings")
        Dim ship As DataTable = ds.Tables.Add("tblShip")
        ship.Columns.Add("Ship Name")
        ship.Columns.Add("IMO")
        ship.Rows.Add("MV Test", "1234567")
        Dim trims As DataTable = ds.Tables.Add("tblTrim")
        trims.Columns.Add("Trim")
        For Each t As String In {"-1", "0", "1"}
            trims.Rows.Add(t)
        Next
        For Each name As String In tanks
            Dim tank As DataTable = ds.Tables.Add(name)
            tank.Columns.Add("Sound", GetType(Integer))
            For Each t As String In {"-1", "0", "1"}
                tank.Columns.Add(t)
            Next
            tank.Rows.Add(0, "0", "0", "0")
            tank.Rows.Add(100, "50", "52", "54")
            tank.Rows.Add(200, "100", "104", "108")
        Next
        ds.WriteXml(frmMain.mdlOpenSettings.FullPath, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>A first start: no settings, groups or remembered tanks.</summary>
    Sub Clean()
        IO.Directory.CreateDirectory(Folder)
        frmMain.mdlOpenSettings.FullPath = IO.Path.Combine(Folder, "TankSettings.xml")
        frmMain.Var.GroupPath = IO.Path.Combine(Folder, "TankGroups.xml")
        IO.File.Delete(frmMain.mdlOpenSettings.FullPath)
        IO.File.Delete(frmMain.Var.GroupPath)
        frmMain.My.Settings.StartUP = ""
        frmMain.My.Settings.LogFileName = ""
        ' Each test starts with new dialogs, as a new start of the program does.
        frmMain.My.Forms.frmTankSettings = Nothing
        frmMain.My.Forms.frmCreateTankGroups = Nothing
        frmMain.My.Forms.Form1 = Nothing
    End Sub

    ''' <summary>Closes the main form, answering No to saving the readings in the log.</summary>
    Sub CloseMain(f As frmMain.frmMainForm)
        Using d As New Dialogs(Dialogs.Click("No"))
            f.Close()
        End Using
    End Sub

    ''' <summary>A start of the program: the groups data set is new, as in a new process.</summary>
    Function StartMain() As frmMain.frmMainForm
        frmMain.Var.dsGroups = New DataSet
        Dim f As New frmMain.frmMainForm
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A first start on a settings file holding these tanks.</summary>
    Function StartOn(ParamArray tanks() As String) As frmMain.frmMainForm
        Clean()
        WriteSettings(tanks)
        Return StartMain()
    End Function

    ''' <summary>The texts of a list's items, in their order.</summary>
    Function Names(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Calls a control's protected On... method, as a user's action would.</summary>
    Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Moves to the grid's new row, as Enter after the last value does, which commits the row.</summary>
    Sub NextRow(grid As DataGridView)
        grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(0)
    End Sub

    ''' <summary>Types a value into a grid cell and ends the edit.</summary>
    Sub Type(grid As DataGridView, row As Integer, column As String, value As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = value
        grid.EndEdit()
    End Sub
End Module
