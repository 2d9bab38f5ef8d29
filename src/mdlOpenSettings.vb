''' <summary>
''' The settings file TankSettings.xml beside the program: table 0 is the ship (one row), table 1
''' the trims, and every further table the calibration table of one tank.
''' </summary>
Module mdlOpenSettings
    Public FullPath As String = Application.StartupPath & "\TankSettings.xml"
    Public dsSett As New DataSet
    Public dvShipSett As DataView
    Public dvTrimSett As DataView
    Public dvTankSett As DataView

    ''' <summary>
    ''' Reads FullPath with its schema into a new dsSett; forms bound to the old tables keep them
    ''' until they bind again.
    ''' </summary>
    Sub OpenShipSettings()
        dsSett = New DataSet
        dsSett.ReadXml(FullPath, XmlReadMode.ReadSchema)
        dsSett.AcceptChanges()
        dvShipSett = dsSett.Tables(0).DefaultView
        dvTrimSett = dsSett.Tables(1).DefaultView
    End Sub

    ''' <summary>
    ''' Makes good a missing settings file: the ship table with one empty row and an empty trim
    ''' table are written to FullPath, so the program starts with no tanks.
    ''' </summary>
    Sub CheckTrimsValue(ByVal ShipName As String)
        If IO.File.Exists(FullPath) Then Exit Sub

        Dim dsNew As New DataSet("TankSettings")
        Dim tblShip As DataTable = MakeDataTable("tblShip", New String() {"Ship Name", "IMO"}, "System.String", True)
        tblShip.Rows(0)("Ship Name") = ShipName
        dsNew.Tables.Add(tblShip)
        dsNew.Tables.Add(MakeDataTable("tblTrim", New String() {"Trim"}, "System.String", False))
        dsNew.WriteXml(FullPath, XmlWriteMode.WriteSchema)
    End Sub
End Module
