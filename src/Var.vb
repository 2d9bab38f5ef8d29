''' <summary>
''' Values shared by the forms: the tank groups file, the log in use and the first column name of an
''' imported tank table.
''' </summary>
Module Var
    Public GroupPath As String = Application.StartupPath & "\TankGroups.xml"
    Public dsGroups As New DataSet
    Public dvGroups As DataView
    Public LogFileName As String = ""
    Public FirstColName As String = "SOUNDING"
    ''' <summary>
    ''' Separator for the tank name lists in My.Settings.StartUP and in group Tanks strings; a name
    ''' holding it would be split.
    ''' </summary>
    Public Eldiv As String = "¤"

    ''' <summary>
    ''' A table with one column of the type TypeName for each name in ColumnNames; AddEmptyRow adds
    ''' one row with no values.
    ''' </summary>
    Function MakeDataTable(ByVal TableName As String, ByVal ColumnNames() As String, ByVal TypeName As String, ByVal AddEmptyRow As Boolean) As DataTable
        Dim newTable As New DataTable(TableName)
        For Each columnName As String In ColumnNames
            newTable.Columns.Add(columnName, Type.GetType(TypeName))
        Next
        If AddEmptyRow Then newTable.Rows.Add(newTable.NewRow)
        Return newTable
    End Function
End Module
