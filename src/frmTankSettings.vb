Public Class frmTankSettings
  ''' <summary>
  ''' The default matches rbSound, which is checked when the form opens.
  ''' </summary>
  Private FirstColumnName As String = "Sound"
  ''' <summary>After every event we need to see if user saved the settings.</summary>
  ''' <remarks>When form is closing se need to verify if user saved the modification he did in the form</remarks>
  Private saved As Boolean = True

  Private Sub frmTankSettings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    If dsSett.HasChanges Or Not saved Then
      Select Case MsgBox("Do you want save changes you made?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.AbortRetryIgnore)
        Case MsgBoxResult.Cancel
          e.Cancel = True
        Case MsgBoxResult.No
          dsSett.RejectChanges()
        Case MsgBoxResult.Yes
          SaveToolStripButton.PerformClick()
      End Select
    End If
  End Sub

  ''' <remarks>Save apply changes to datatables on dataset</remarks>
  '''
  Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
    ' All changes are accepted 
    dsSett.AcceptChanges()
    ' Rows with no sounding or ullage value in column 0 are deleted before the dataset is written.
    For Each item As DataRowView In dvTankSett
      If IsDBNull(item.Row.Item(0)) Then
        item.Row.Delete()
      End If
    Next
    'Rewrite all modificiation to file on disk
    dsSett.WriteXml(fileName:=FullPath, mode:=XmlWriteMode.WriteSchema)
    'Need to reopen all all settingsfiles and update 
    'his datasource to settings controls on form 
    OpenShipSettings()
    cbTankList_SelectedIndexChanged(sender, e)
    ' What was added or deleted is now on disk, so closing has nothing left to ask about
    saved = True
  End Sub

  ''' <remarks>Initially form is loaded with settings file stored on disk</remarks>
  Private Sub frmTankSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    stLocation.Text = "Location:  " & Application.StartupPath & "\TankSettings.xml"
    AddHandler dgTankTable.Rows.CollectionChanged, AddressOf dgTankTable_RowsChanged

    ' If the dataset have more than 2 tables (0 is for Ullage, 1 is for trim) 
    If dsSett.Tables.Count > 2 Then
      cbTankList.Items.Clear()
      ' Tables 0 and 1 hold the ullage and trim settings, so tank tables start at index 2. The
      ' combobox holds table names, and later lookups go by name.
      For i As Integer = 2 To dsSett.Tables.Count - 1
        'Fill combobox for tank table
        cbTankList.Items.Add(dsSett.Tables(i).TableName)
      Next
    Else
      MsgBox("Missing tank table. Enter the name of the first tank.")
    End If
    ' if there is at least one tank table in dataset
    If cbTankList.Items.Count > 0 Then
      ' Moving the index from -1 fires SelectedIndexChanged, which binds the grid to the first
      ' tank.
      cbTankList.SelectedIndex = 0
    End If

    ' We can not sort DataGridView when the datasource is a custom DataSource
    For i As Integer = 1 To dgTankTable.Columns.Count - 1
      ' Column 0, the sounding or ullage column, is skipped and keeps its default sort mode.
      dgTankTable.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Some information is missing
    If tbTankName.Text = "" Then
      ' An empty name is ignored without a message.
      Exit Sub
    End If

    ' Already exists a table with the name given by user
    If dsSett.Tables.Contains(tbTankName.Text) Then
      MsgBox("Table named " & tbTankName.Text & " exists.")
      Return
    End If
    ' There is not trim information
    If dvTrimSett.Count < 3 Then
      MsgBox("Trim information is missing.", MsgBoxStyle.Critical)
      frmTrimSettings.ShowDialog()
      ' return if user do not set trim information
      If dvTrimSett.Count < 3 Then
        ' If there are still fewer than three trim rows after the dialog, the form closes and no
        ' tank is added.
        Me.Close()
        Exit Sub
      End If
    End If
    ' Create a new table for the new tank
    Dim NewTableForNewTank As DataTable = MakeTankTable(tbTankName.Text, dvTrimSett)
    ' Nothing comes back after MakeTankTable has shown its error: no tank is added
    If NewTableForNewTank Is Nothing Then Exit Sub
    ' Add table
    dsSett.Tables.Add(NewTableForNewTank)
    'Accept changes
    dsSett.AcceptChanges()
    'Add new tank to combobox list
    cbTankList.Items.Add(tbTankName.Text)
    ' AcceptChanges above leaves HasChanges false, so only this flag makes the closing prompt ask
    ' about the new tank.
    saved = False
    ' fire SelectedIndexChanged event
    cbTankList.SelectedIndex = cbTankList.Items.Count - 1
    ' Clear text box
    tbTankName.Text = ""
  End Sub

  Function MakeTankTable(ByVal TableName As String, ByVal columnsName As DataView) As DataTable
    Try
      'Add first tank column where is added Ullage/Sound associated to every Trim
      Dim tableForTank As New DataTable(TableName)
      ' The first column holds the Int32 sounding or ullage value and is named from the radio
      ' buttons at the moment Add is pressed. Changing the radio later does not rename the first
      ' column of tables already created.
      Dim tankColumn As New DataColumn(FirstColumnName, Type.GetType("System.Int32"))
      tableForTank.Columns.Add(tankColumn)
      ' Add other columns
      For Each t As Object In columnsName
        tankColumn = New DataColumn
        tankColumn.DataType = Type.GetType("System.String")
        ' Each row of the trim view becomes a string column named by its "Trim" value. A repeated
        ' trim value makes Columns.Add throw, so the error is shown and Nothing is returned.
        tankColumn.ColumnName = t("Trim")
        tableForTank.Columns.Add(tankColumn)
      Next
      'Add the first row
      Dim dr As DataRow = tableForTank.NewRow
      ' The table starts with one empty row so the grid is editable at once. That row's first cell
      ' is DBNull, so Save drops it if it stays empty.
      tableForTank.Rows.Add(dr)
      Return tableForTank
    Catch ex As Exception
      MsgBox(ex.Message)
      Return Nothing
    End Try
  End Function

  ''' <remarks>Delete current tank table from dataset, combobox and reset reference for datagridview</remarks>
  Private Sub cbTankList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTankList.KeyDown
    ' If user hit key Delete the current tank table is deleted from dataset
    ' With no tank selected (an empty list) there is nothing to delete
    If e.KeyCode = Keys.Delete AndAlso cbTankList.SelectedIndex >= 0 Then
      ' Check if the delete is intentioned
      If MsgBox("Are you sure want to delete " & cbTankList.SelectedItem & " tank?" & vbCrLf & vbCrLf & _
                "WARNING! The tank data will be deleted from database permanently!" _
                , MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
        ' Delete table from dataset
        dsSett.Tables.Remove(cbTankList.SelectedItem)
        ' Remove tank name from combobox
        cbTankList.Items.RemoveAt(cbTankList.SelectedIndex)
        ' Removing a table does not set HasChanges, so this flag is what makes the closing prompt
        ' ask about the deletion.
        saved = False

        ' if there is at least one tank table in dataset
        If cbTankList.Items.Count > 0 Then
          cbTankList.SelectedIndex = 0
        End If
      End If
    End If
  End Sub

  Private Sub cbTankList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTankList.SelectedIndexChanged
    ' Mono raises this event with no selection when the selected tank is removed.
    If cbTankList.SelectedIndex < 0 Then Exit Sub
    ' Clearing the grid first writes a row still being typed into the tank it belongs to.
    dgTankTable.Rows.Clear()
    ' Update dataview reference 
    dvTankSett = dsSett.Tables.Item(cbTankList.SelectedItem).DefaultView
    ' Sort the dataview 
    dvTankSett.Sort = dvTankSett.Table.Columns.Item(0).ColumnName
    ' Under Mono a grid bound to the view loses the rows typed into its new row, so the grid is
    ' filled from the view, each row holding its DataRow, and edits are written back to the rows.
    dgTankTable.Columns.Clear()
    For Each column As DataColumn In dvTankSett.Table.Columns
      dgTankTable.Columns(dgTankTable.Columns.Add(column.ColumnName, column.ColumnName)).ValueType = column.DataType
    Next
    For Each item As DataRowView In dvTankSett
      dgTankTable.Rows(dgTankTable.Rows.Add(item.Row.ItemArray)).Tag = item.Row
    Next

    ' We can not sort DataGridView when the datasource is a custom DataSource
    For i As Integer = 1 To dgTankTable.Columns.Count - 1
      dgTankTable.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
  End Sub

  Private Sub dgTankTable_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgTankTable.CellBeginEdit
    ' No save is allowed when edit cell content
    SaveToolStripButton.Enabled = False
  End Sub

  Private Sub dgTankTable_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTankTable.CellEndEdit
    ' Enable save after end edit
    SaveToolStripButton.Enabled = True
    ' Pushes the change back to the DataRow of the grid row.
    WriteToRow(dgTankTable.Rows(e.RowIndex), {dgTankTable.Rows(e.RowIndex).Cells(e.ColumnIndex)})
  End Sub

  ''' <remarks>Mono keeps a row typed into the new row new until its edit ends, so it is written when left.</remarks>
  Private Sub dgTankTable_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTankTable.RowLeave
    If dgTankTable.Rows(e.RowIndex).Tag Is Nothing Then WriteToRow(dgTankTable.Rows(e.RowIndex), dgTankTable.Rows(e.RowIndex).Cells)
  End Sub

  ''' <summary>Writes cells of a grid row into its DataRow; a row typed into the new row gets one.</summary>
  Private Sub WriteToRow(ByVal row As DataGridViewRow, ByVal cells As IEnumerable)
    If row.IsNewRow Then Exit Sub
    If row.Tag Is Nothing Then row.Tag = dvTankSett.Table.Rows.Add()
    For Each cell As DataGridViewCell In cells
      CType(row.Tag, DataRow)(cell.ColumnIndex) = If(cell.Value, DBNull.Value)
    Next
  End Sub

  ''' <remarks>A row the user deletes takes its DataRow with it (Mono raises no UserDeletingRow).</remarks>
  Private Sub dgTankTable_RowsChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
    If e.Action = System.ComponentModel.CollectionChangeAction.Remove AndAlso e.Element.Tag IsNot Nothing Then CType(e.Element.Tag, DataRow).Delete()
  End Sub

  Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
    ' Call subroutine to put data DataGridView on Clipboard 
    Call CopyDataGrid(dgTankTable)
  End Sub

  ''' <remarks>The first column will contain Sound values</remarks>
  Private Sub rbSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSound.CheckedChanged
    If rbSound.Checked Then
      FirstColumnName = "Sound"
    End If
  End Sub

  Private Sub rbUllage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUllage.CheckedChanged
    If rbUllage.Checked Then
      FirstColumnName = "Ullage"
    End If
  End Sub

  Private Sub stLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stLocation.Click
  End Sub
End Class
