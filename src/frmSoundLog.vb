''' <summary>
''' Shows a sounding log read from an XML file in a grid, sorted by date, with a combo box that
''' filters the rows by tank and a Delete key that removes a row and saves the file again. Load
''' builds the chain from the data set to a DataView, a BindingSource and the grid, then fills the
''' tank list. Filtering and deletion both work through that same view. Load must run first, since
''' ds and dvLog are only set up there.
''' </summary>
Public Class frmSoundLog
    Dim SourceLog As New System.Windows.Forms.BindingSource
    Dim ds As New DataSet
    Dim dvLog As DataView

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmSoundLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using fs As New System.IO.FileStream(LogFileName, IO.FileMode.Open)
            ds.ReadXml(fs, XmlReadMode.ReadSchema)
        End Using
        ' Marks the rows that were just read as unchanged, so the only pending change is a later
        ' deletion.
        ds.AcceptChanges()

        Me.Text = IO.Path.GetFileName(LogFileName)

        dvLog = ds.Tables(0).DefaultView
        dvLog.Sort = "Date"
        SourceLog.DataSource = dvLog
        dgrSoundLog.DataSource = SourceLog

        dgrSoundLog.Columns(0).MinimumWidth = 100
        dgrSoundLog.Columns(1).MinimumWidth = 150

        Dim i As Integer
        For i = 0 To dgrSoundLog.Columns.Count - 1
            ' Turning off column sorting keeps the grid in the view's Date order, so a grid row
            ' index matches the same index in dvLog when a row is deleted.
            dgrSoundLog.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        SetTanks(ds.Tables(0), cbByTank, "Tank Name")
    End Sub

    Private Sub tsCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCopy.Click
        Call CopyDataGrid(dgrSoundLog)
    End Sub

    Private Sub tsExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsExport.Click
        ExportDataGridToExcel(dgrSoundLog, True, "Sounding Log", "Sounding Log", "-1")
    End Sub

    Public Sub SetTanks(ByVal table As DataTable, ByRef combo As ComboBox, ByVal colName As String)
        ' Setup the Tanks combo box from the information
        ' in the table, specifically the column specified
        ' in "colname".
        Dim row As DataRow
        Try
            With combo
                .Items.Clear()
                .Items.Add("All Tanks")
                .SelectedIndex = 0
                For Each row In table.Rows
                    ' Skips null names and names already in the list. FindStringExact ignores
                    ' case, so rows named A, B, A give "All Tanks", A, B.
                    If Not row.IsNull(colName) AndAlso .FindStringExact(row(colName)) = -1 Then
                        .Items.Add(row(colName))
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message & Environment.NewLine _
                   & Environment.NewLine & ex.StackTrace, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbByTank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbByTank.SelectedIndexChanged
        Filter()
        If dgrSoundLog.CanFocus Then
            dgrSoundLog.Focus()
        End If
    End Sub

    Public Sub Filter()
        If cbByTank.SelectedIndex > 0 Then
            ' Without wildcards, Like matches the whole name. Each single quote is doubled, so a
            ' name such as Fore'Peak becomes 'Fore''Peak'.
            SourceLog.Filter = "[Tank Name] Like '" + CStr(cbByTank.SelectedItem).Replace("'", "''") + "' "
        Else
            ' Index 0 is "All Tanks", and -1 means nothing is selected; both show every row.
            SourceLog.RemoveFilter()
        End If
    End Sub

    Private Sub dtmFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtmFrom.ValueChanged
        Filter()
    End Sub

    Private Sub dgrSoundLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgrSoundLog.KeyDown
        If e.KeyCode = Keys.Delete Then
            With dgrSoundLog
                If .SelectedCells(0).OwningColumn.Name = "Date" AndAlso MsgBox("Are you sure want to delete selected record: ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' BindingSource passes its filter on to dvLog, so the grid row index points to
                    ' the same filtered and sorted row.
                    dvLog(.SelectedCells(0).RowIndex).Delete()
                    ' Writes the whole data set with its schema, so the ReadSchema load restores
                    ' the column types.
                    ds.WriteXml(LogFileName, XmlWriteMode.WriteSchema)
                End If
            End With
        End If
    End Sub
End Class
