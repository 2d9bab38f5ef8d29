' Edits named groups of tanks: a combo box lists group names taken from dvGroups, lstTanksInGroup
' shows the tanks of the selected group, and lstTankListForGroups holds tanks that can still be
' added. Selecting a group splits its stored Tanks text on Eldiv to fill the group list. Moving
' checked tanks between the two lists calls SaveGroup, which joins the group list back into that
' row and rewrites the whole data set, with schema, to GroupPath. Combo items and rows are matched
' only by GroupName text.
Imports VB = Microsoft.VisualBasic
Public Class frmCreateTankGroups

    Private Sub frmCreateTankGroups_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cbGroupsName.DataBindings.Clear()
    End Sub

    Private Sub frmCreateTankGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no rows the combo stays empty and nothing is selected, so SaveGroup exits early.
        If dvGroups.Count > 0 Then
            SetGroupsControl()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from every non-empty GroupName and selects the first one, which raises
    ''' SelectedIndexChanged and fills the group list.
    ''' </summary>
    Sub SetGroupsControl()
        cbGroupsName.Items.Clear()
        For ihGroupsCount As Integer = 0 To dvGroups.Count - 1
            If dvGroups(ihGroupsCount)("GroupName") <> "" Then
                cbGroupsName.Items.Add(dvGroups(ihGroupsCount)("GroupName"))
            End If
        Next
        If cbGroupsName.Items.Count > 0 Then
            cbGroupsName.SelectedIndex = 0
        End If
    End Sub

    Private Sub cbGroupsName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGroupsName.SelectedIndexChanged
        ' Clearing first means a missing or empty Tanks value leaves no stale entries.
        lstTanksInGroup.Clear()
        ' Mono raises this event with no selection when the selected group is removed.
        If cbGroupsName.SelectedIndex < 0 Then Exit Sub
        Dim lsTanks As String = ""
        Dim lsTanksArr() As String
        Dim lsGroupName As String = cbGroupsName.Items(cbGroupsName.SelectedIndex)

        ' The first row with a matching name wins; a DBNull Tanks value, as on a row made by
        ' btnNewGroup_Click, leaves lsTanks empty.
        For ihGroupsCount As Integer = 0 To dvGroups.Count - 1
            If dvGroups(ihGroupsCount)("GroupName") = lsGroupName Then
                If Not IsDBNull(dvGroups(ihGroupsCount)("Tanks")) Then
                    lsTanks = dvGroups(ihGroupsCount)("Tanks")
                End If
                Exit For
            End If
        Next
        ' Splitting an empty string gives one empty element, which the check below skips, so the
        ' list stays empty.
        lsTanksArr = Split(lsTanks, Eldiv)
        For ihTanksArr As Integer = 0 To lsTanksArr.Length - 1
            If lsTanksArr(ihTanksArr) <> "" Then
                Dim lwItemGroup As New ListViewItem
                With lwItemGroup
                    .Text = lsTanksArr(ihTanksArr)
                    .Name = lsTanksArr(ihTanksArr)
                End With

                lstTanksInGroup.Items.Add(lwItemGroup)
            End If
        Next
    End Sub

    Private Sub lblAddTank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAddTank.Click
        ' Each checked tank is copied by text only into the group list, arriving unchecked.
        For ihtankList As Integer = 0 To lstTankListForGroups.Items.Count - 1
            If lstTankListForGroups.Items.Item(ihtankList).Checked Then
                Dim lwItemGroup As New ListViewItem
                With lwItemGroup
                    .Text = lstTankListForGroups.Items.Item(ihtankList).Text
                    .Name = lstTankListForGroups.Items.Item(ihtankList).Text
                End With

                lstTanksInGroup.Items.Add(lwItemGroup)
            End If
        Next
        ' Checked items are removed in a second pass so the copy loop above keeps stable indices.
        ' It walks a copy: Mono's enumerator walks the live list and skips the item after a removed one.
        For Each Item As ListViewItem In New ArrayList(lstTankListForGroups.Items)
            If Item.Checked = True Then
                Item.Remove()
            End If
        Next
        ' Membership is written to the file at once after every move.
        SaveGroup()
    End Sub

    Private Sub lblRemoveTank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemoveTank.Click
        RemoveTank()
        SaveGroup()
    End Sub
    ''' <summary>
    ''' Moves checked tanks from the group back to the available list. btnDeleteGroup_Click first
    ''' checks every item so that all of them return.
    ''' </summary>
    Sub RemoveTank()
        For ihtankGroups As Integer = 0 To lstTanksInGroup.Items.Count - 1
            If lstTanksInGroup.Items.Item(ihtankGroups).Checked Then
                Dim lwItemGroup As New ListViewItem
                With lwItemGroup
                    .Text = lstTanksInGroup.Items.Item(ihtankGroups).Text
                    .Name = lstTanksInGroup.Items.Item(ihtankGroups).Text
                End With

                lstTankListForGroups.Items.Add(lwItemGroup)

            End If
        Next
        For Each Item As ListViewItem In New ArrayList(lstTanksInGroup.Items)
            If Item.Checked = True Then
                Item.Remove()
            End If
        Next
    End Sub

    Private Sub btnSaveGroups_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnNewGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewGroup.Click
        ' InputBox returns an empty string on Cancel, so that case adds nothing.
        Dim lsAnswer = InputBox("Type a name of new grpup", "Add a new Group")
        If lsAnswer <> "" Then
            cbGroupsName.Items.Add(lsAnswer)
            Dim drNewGroup As DataRow = dsGroups.Tables(0).NewRow
            drNewGroup("GroupName") = lsAnswer
            dsGroups.Tables(0).Rows.Add(drNewGroup)
            ' Selecting the new last item raises SelectedIndexChanged, and its DBNull Tanks value
            ' shows an empty group.
            cbGroupsName.SelectedIndex = (cbGroupsName.Items.Count - 1)
        End If
        ' The data set is rewritten to the file even when no group was added.
        dsGroups.AcceptChanges()
        dsGroups.WriteXml(GroupPath, System.Data.XmlWriteMode.WriteSchema)
    End Sub

    Private Sub btnDeleteGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteGroup.Click

        If cbGroupsName.Items.Count > 0 Then
            ' The name is read before removal, because removing it shifts the index.
            Dim lsgrSelected As String = cbGroupsName.Items(cbGroupsName.SelectedIndex)
            Dim lsMessage = MsgBox("Do You want to delete Group " & lsgrSelected, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
            If lsMessage = vbYes Then
                'Deleting all tanks from thiis group and adds them to Common lisstbox
                For Each lwItem As ListViewItem In lstTanksInGroup.Items
                    lwItem.Checked = True
                Next

                RemoveTank()

                'Remove group from list
                cbGroupsName.Items.Remove(lsgrSelected)
                ' Selecting index 0 refills the group list for the next group.
                If cbGroupsName.Items.Count > 0 Then
                    cbGroupsName.SelectedIndex = 0
                End If
                For ihGroupsCount As Integer = 0 To dvGroups.Count - 1
                    If dvGroups(ihGroupsCount)("GroupName") = lsgrSelected Then
                        ' Delete only marks the row, and AcceptChanges below drops it from the
                        ' table before the write.
                        dvGroups(ihGroupsCount).Delete()
                        Exit For
                    End If
                Next

            End If
        End If
        ' Once the last group is gone the data set is cleared, so the file keeps its schema but no
        ' rows.
        If cbGroupsName.Items.Count = 0 Then
            cbGroupsName.Text = ""
            dsGroups.Clear()
        End If
        dsGroups.AcceptChanges()
        dsGroups.WriteXml(GroupPath, System.Data.XmlWriteMode.WriteSchema)
    End Sub
    Private Sub SaveGroup()
        ' With no group selected there is nothing to save.
        If cbGroupsName.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim lsgroupName As String = cbGroupsName.Items(cbGroupsName.SelectedIndex)
        Dim lsTanks() As String = New String() {}
        Dim liRow As Integer = -1
        Dim lsList As String

        ' The array grows by one slot per tank. UBound of the empty array is -1, so the first
        ' ReDim makes index 0.
        For ihGroupsCount = 0 To dvGroups.Count - 1
            If dvGroups(ihGroupsCount)("GroupName") = lsgroupName Then
                For ihCount = 0 To lstTanksInGroup.Items.Count - 1
                    ReDim Preserve lsTanks(UBound(lsTanks) + 1)
                    lsTanks(UBound(lsTanks)) = lstTanksInGroup.Items(ihCount).Text
                Next
                liRow = ihGroupsCount
                Exit For
            End If
        Next
        ' For tanks A and B the result is A, Eldiv, B, which the Split in SelectedIndexChanged
        ' turns back into two items. An empty list joins to an empty string.
        lsList = Join(lsTanks, Eldiv)
        ' liRow stays -1 when no row has the name, and then nothing is written.
        If liRow > -1 Then
            dvGroups(liRow)("Tanks") = lsList
            dsGroups.AcceptChanges()
            dsGroups.WriteXml(GroupPath, System.Data.XmlWriteMode.WriteSchema)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing runs the FormClosing handler, which clears the combo's bindings.
        Me.Close()
    End Sub

End Class
