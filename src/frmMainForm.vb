' Lets the user check tanks, enter a reading plus trim, temperature and specific gravity, and get
' volume, metric tons and fill percentage from each tank's calibration table in dsSett. Checking a
' tank in lstTankList adds a row to dsMain's first table, which dgMain shows through dvMain.
' SelectTable binds the tank's table to dgTankValues and sets dvTankSett, which CalculateValues
' then reads, so it must run first. CalculateValues interpolates through GetVolume_2, FindMyObject
' and GetValue. Readings can be appended to an XML log file, checked tanks persist in
' My.Settings.StartUP, and tank groups loaded from Var.GroupPath give a combined total.
Imports System.IO
Imports System.Drawing.Printing

Public Class frmMainForm
    ''' <summary>
    ''' Grid row indexes are used directly as indexes into this view, which holds only while dgMain
    ''' stays bound to it with every column not sortable.
    ''' </summary>
    Dim dvMain As New DataView
    ''' <summary>
    ''' Set False when an editable column finishes editing; FormClosing offers to write the readings
    ''' to the log while it is False.
    ''' </summary>
    Dim saved As Boolean = True

    Private Sub frmMainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The tank selection is stored before the save prompt, so it is kept even when closing is
        ' cancelled.
        Call SaveStartUpString()

        If saved = False Then
            Select Case MsgBox("Do you want save readings in Log file?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    ' With no log file at the stored path, the New button's handler asks for one;
                    ' if that dialog is cancelled, SaveInLog cannot open a file, returns False and
                    ' the close is cancelled.
                    If IO.File.Exists(My.Settings.LogFileName) = False Then
                        Call NewToolStripButton.PerformClick()
                    End If
                    If SaveInLog() = True Then
                        MsgBox("Log File has been saved successfully.", MsgBoxStyle.Information)
                    Else
                        MsgBox("The  File was not saved!.", MsgBoxStyle.Exclamation)
                        e.Cancel = True
                    End If

                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select

        End If

    End Sub

    ''' <summary>
    ''' dsSett is read only after CheckTrimsValue and OpenShipSettings have run. Table 0 supplies
    ''' the title text, and tables from index 2 on are tank tables. The checked tanks are restored
    ''' before the first tank is selected and the groups file is loaded.
    ''' </summary>
    Private Sub frmMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CheckTrimsValue("")
        Call OpenShipSettings()

        stLocation.Text = "Location:  " & Application.StartupPath & "\TankSettings.xml"
        If dsSett IsNot Nothing Then
            ' Rows(0) of table 0 must exist, or this line throws.
            If dsSett.Tables.Count > 0 Then Me.Text = Me.Text + "   -   " + dsSett.Tables(0).Rows(0).Item(0)
        End If

        If dsSett.Tables.Count > 2 Then
            For i As Integer = 2 To dsSett.Tables.Count - 1
                Dim lvItem As New System.Windows.Forms.ListViewItem
                lvItem.Text = dsSett.Tables(i).TableName
                ' The item Name equals the table name, so the keyed lookups in SetTankList
                ' (Items.Find and Items(key)) find it.
                lvItem.Name = dsSett.Tables(i).TableName
                lstTankList.Items.Add(lvItem)
            Next
        End If

        dgMain.Rows.Clear()
        dvMain = dsMain.Tables(0).DefaultView
        dgMain.DataSource = dvMain
        dgMain.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgMain.Columns(0).MinimumWidth = 150
        dgMain.Columns(0).DividerWidth = 2

        ' Disabling sorting keeps grid row order equal to dvMain order, which ItemChecked,
        ' SelectTable and CalculateValues depend on.
        For i As Integer = 0 To dgMain.Columns.Count - 1
            dgMain.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Each tank checked here raises ItemChecked, which adds its row, so the grid is filled
        ' before SelectTable(0); SelectTable does nothing on an empty grid.
        Call SetStartUpString()
        Call SelectTable(0)
        ' Columns are looked up by header name; a missing column name throws here.
        Call ArrangeDGmain()
        ' An existing groups file is read as is. Otherwise an empty one with schema is written
        ' first, so the read below finds a file, and its table is taken out again: reading a
        ' schema whose table the data set already holds throws.
        If IO.File.Exists(Var.GroupPath) Then
            ' Only rows are cleared; any table already held in Var.dsGroups stays.
            Var.dsGroups.Clear()
        Else
            Dim tblGroup As DataTable = MakeDataTable("tblTanksGroups", New String() {"GroupName", "Tanks", "Spare1", "Spare2", "Spare3"}, "System.String", False)
            Var.dsGroups.Tables.Add(tblGroup)
            Var.dsGroups.WriteXml(Var.GroupPath, XmlWriteMode.WriteSchema)
            Var.dsGroups.Tables.Remove(tblGroup)
        End If
        ' FileMode.Open needs an existing file, which the branch above ensures.
        Using myFileStream As New FileStream(Var.GroupPath, FileMode.Open)
            Var.dsGroups.ReadXml(myFileStream, XmlReadMode.ReadSchema)
        End Using
        ' Rows just read are marked unchanged.
        Var.dsGroups.AcceptChanges()
        ' The first table of the groups set is taken as the groups table for the combo and the
        ' totals.
        Var.dvGroups = Var.dsGroups.Tables(0).DefaultView
        Call SetGroupsCombo()

    End Sub


    ''' <summary>
    ''' Shows the three computed columns in blue.
    ''' </summary>
    Sub ArrangeDGmain()
        dgMain.Columns("Volume [m³]").DefaultCellStyle.ForeColor = Color.Blue
        dgMain.Columns("Metric Tone").DefaultCellStyle.ForeColor = Color.Blue
        dgMain.Columns("Filled [%]").DefaultCellStyle.ForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Brings lstTankList in line with the tank tables in dsSett: it adds an item for each table
    ''' without one and removes each item whose table is gone. With two or fewer tables there are no
    ''' tank tables, so every item goes.
    ''' </summary>
    Sub SetTankList()
        If dsSett.Tables.Count > 2 Then

            For i As Integer = 2 To dsSett.Tables.Count - 1
                ' Lookup by item Name, without searching sub-items.
                Dim l As System.Windows.Forms.ListViewItem() = lstTankList.Items.Find(dsSett.Tables(i).TableName, False)
                If l.Length = 0 Then
                    Dim lvItem As New System.Windows.Forms.ListViewItem
                    lvItem.Text = dsSett.Tables(i).TableName
                    lvItem.Name = dsSett.Tables(i).TableName
                    lstTankList.Items.Add(lvItem)
                End If

            Next

        Else
            ' Items.Clear raises no ItemChecked; unchecking first takes the tanks' rows out of the grid.
            For Each itm As ListViewItem In lstTankList.Items
                itm.Checked = False
            Next
            lstTankList.Items.Clear()
            Exit Sub

        End If


        With dsSett.Tables
            ' An item is unchecked before removal so ItemChecked deletes its row from the grid.
            For Each itm As ListViewItem In lstTankList.Items
                If .Contains(itm.Text) = False Then
                    If lstTankList.Items(itm.Text).Checked = True Then
                        lstTankList.Items(itm.Text).Checked = False
                    End If
                    lstTankList.Items(itm.Text).Remove()
                End If
            Next
        End With

    End Sub


    ''' <summary>
    ''' Checking adds a new measurement row that holds only the tank name. Unchecking finds the
    ''' first grid row whose first cell equals the tank name and deletes the dvMain row at the same
    ''' index.
    ''' </summary>
    Private Sub lstTankList_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstTankList.ItemChecked
        If e.Item.Checked = True Then
            Dim newdataRow As DataRow = dsMain.Tables(0).NewRow
            newdataRow("Tank Name") = e.Item.Text
            dsMain.Tables(0).Rows.Add(newdataRow)
        Else
            If dvMain.Count >= 0 Then
                For iRow = 0 To dgMain.Rows.Count - 1
                    If dgMain.Rows(iRow).Cells(0).Value = e.Item.Text Then
                        ' The bound row is deleted: under Mono, Rows.RemoveAt leaves it in tblMeasure.
                        ' Meanwhile CellEnter is not handled: Mono moves the current cell while the grid
                        ' still holds the row, onto a grid row whose data is gone.
                        RemoveHandler dgMain.CellEnter, AddressOf dgMain_CellEnter
                        ' Deleting through the view marks the row deleted in the table, and the
                        ' bound grid drops it.
                        dvMain(iRow).Delete()
                        AddHandler dgMain.CellEnter, AddressOf dgMain_CellEnter
                        ' Only the first matching row is removed.
                        Exit Sub
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Delete removes each selected tank after confirmation: its table leaves dsSett, SetTankList
    ''' drops the list item (unchecking it first, which takes its grid row out), and the whole
    ''' settings set is rewritten with schema.
    ''' </summary>
    Private Sub lstTankList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTankList.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim sltItem As ListView.SelectedListViewItemCollection = lstTankList.SelectedItems
            For Each itm As ListViewItem In sltItem
                If MsgBox("Are you sure want to delete " & itm.Text & " tank?" & vbNewLine & vbNewLine & "WARNING! The tank data will be deleted from database permanently!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    dsSett.Tables.Remove(itm.Text)
                    Call SetTankList()
                    dsSett.WriteXml(mdlOpenSettings.FullPath, XmlWriteMode.WriteSchema)
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Entering a cell in the tank-name column shows that tank's table and recomputes its row.
    ''' </summary>
    Private Sub dgMain_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgMain.CellEnter
        If e.ColumnIndex = 0 Then
            Call SelectTable(e.RowIndex)
            Call CalculateValues(e.RowIndex)
        End If

    End Sub

    ''' <summary>
    ''' Columns 0, 5 and 8 cannot be edited. For columns 1, 2, 3, 6 and 7 the reference table
    ''' switches to the row's tank.
    ''' </summary>
    Private Sub dgMain_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgMain.CellBeginEdit

        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            Select Case e.ColumnIndex

                Case 0, 5, 8
                    e.Cancel = True
                Case 1, 2, 3, 6, 7
                    ' Editing column 1 blanks column 2 and editing column 2 blanks column 1, so
                    ' the two are never both filled from an edit; CalculateValues derives the
                    ' missing one from the table's top level.
                    Select Case e.ColumnIndex - 1
                        Case 0
                            Me.dvMain.Item(e.RowIndex).Item(2) = ""
                        Case 1
                            Me.dvMain.Item(e.RowIndex).Item(1) = ""
                    End Select
                    Call SelectTable(e.RowIndex)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Handles the same five editable columns as CellBeginEdit (index minus one is 0, 1, 2, 5 or
    ''' 6). A non-null, non-numeric value shows a message and skips both recalculation and the
    ''' unsaved flag. Any exception ends the handler silently.
    ''' </summary>
    Private Sub dgMain_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMain.CellEndEdit
        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

            Select Case e.ColumnIndex - 1

                Case 0, 1, 2, 5, 6
                    If Not IsDBNull(dgMain.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        If Not IsNumeric(dgMain.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                            MsgBox("The value must be a numeric!", MsgBoxStyle.Critical)
                            Exit Sub

                        End If
                    End If

                    saved = False
                    Call CalculateValues(e.RowIndex)
                    dgMain.Refresh()

            End Select

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Delete removes each tank whose name cell is selected, after confirmation. Cells in other
    ''' columns are ignored.
    ''' </summary>
    Private Sub dgMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgMain.KeyDown
        If e.KeyCode = Keys.Delete Then
            With dgMain
                ' A copy is walked, since deleting a tank takes its row out of the grid and the
                ' selection; the other cells of a row taken out are passed over.
                For Each cell As DataGridViewCell In New ArrayList(.SelectedCells)
                    If cell.DataGridView IsNot Nothing AndAlso cell.OwningColumn.Name = "Tank Name" Then
                        If MsgBox("Are you sure want to delete " + cell.Value + " tank?" + vbNewLine + vbNewLine + "WARNING! The tank data will be deleted from database permanently!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                            dsSett.Tables.Remove(cell.Value)
                            Call SetTankList()
                            ' The whole settings set is written back with its schema after each
                            ' removal.
                            dsSett.WriteXml(FullPath, XmlWriteMode.WriteSchema)
                        End If
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clears dgTankValues and binds it to the tank table named in the row's "Tank Name" cell,
    ''' sorted ascending by its first column, and stores that view in dvTankSett. It does nothing
    ''' when there are no tank tables or no grid rows.
    ''' </summary>
    Sub SelectTable(ByVal TankTableInd As Integer)
        dgTankValues.DataSource = Nothing
        If dsSett.Tables.Count > 2 AndAlso dgMain.Rows.Count > 0 Then
            dvTankSett = dsSett.Tables(dgMain.Rows(TankTableInd).Cells("Tank Name").Value.ToString).DefaultView
            dvTankSett.Sort = dvTankSett.Table.Columns(0).ColumnName
            dgTankValues.DataSource = dvTankSett
            dgTankValues.Columns(0).DividerWidth = 2

            For i As Integer = 0 To dgTankValues.Columns.Count - 1
                ' Programmatic mode stops header clicks from re-sorting the grid, so its rows stay
                ' in the view order that GetVolume_2 uses to highlight cells.
                dgTankValues.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            lblTankName.Text = dvTankSett.Table.TableName & " table."

        End If
    End Sub

    ''' <summary>
    ''' Fills volume, metric tons and fill percentage for one row from the current dvTankSett. With
    ''' neither reading present, or on any exception (for example a DBNull trim or an empty volume),
    ''' the three outputs are blanked.
    ''' </summary>
    Sub CalculateValues(ByVal RowInd As Integer)
        Dim trim As Double

        Try
            If IsDBNull(dvMain(RowInd).Item("Sounding [cm]")) And IsDBNull(dvMain(RowInd).Item("Ullage [cm]")) Then
                dvMain(RowInd).Item("Volume [m³]") = ""
                dvMain(RowInd).Item("Metric Tone") = ""
                dvMain(RowInd).Item("Filled [%]") = ""
                Exit Sub
            End If

            ' GetVolume_2 indexes view rows by their position in a sorted array, so the view must
            ' be sorted ascending by the level column.
            dvTankSett.Sort = dvTankSett.Table.Columns(0).ColumnName

            trim = dvMain(RowInd).Item("Trim [m]")
            ' The first-column value of the last row is the table's top level. It is held as
            ' Integer, so a fractional top level is rounded. Example: top 300 and sounding 120
            ' give ullage 180.
            Dim maxValue As Integer = dvTankSett.Item(dvTankSett.Count - 1).Item(dvTankSett.Table.Columns(0).ColumnName)
            Dim sound As Double
            Dim ullage As Double
            Dim myValue As Double

            If Not IsDBNull(dvMain(RowInd).Item("Sounding [cm]")) AndAlso IsNumeric(dvMain(RowInd).Item("Sounding [cm]")) Then
                sound = dvMain(RowInd).Item("Sounding [cm]")
                ullage = maxValue - sound
            End If

            ' When both readings are present, ullage wins because it is applied second.
            If Not IsDBNull(dvMain(RowInd).Item("Ullage [cm]")) AndAlso IsNumeric(dvMain(RowInd).Item("Ullage [cm]")) Then
                ullage = dvMain(RowInd).Item("Ullage [cm]")
                sound = maxValue - ullage
            End If

            myValue = sound
            ' A table whose first column is named "Ullage" (any case) is looked up by ullage; any
            ' other name uses sounding.
            If UCase(dvTankSett.Table.Columns(0).ColumnName) = "ULLAGE" Then myValue = ullage

            Dim volume As String = GetVolume_2(dvTankSett, myValue, trim)
            dvMain(RowInd).Item("Volume [m³]") = volume
            dvMain(RowInd).Item("Metric Tone") = GetMT(volume, dvMain(RowInd).Item("Temp [°C]"), dvMain(RowInd).Item("Spec. Gravity (15)"))

            Dim totalCap As Double = GetCapacity(dvTankSett.Table)

            ' Example: volume 45 and capacity 120 give Math.Round(37.5, 1), shown as "37.5% /
            ' 120".
            dvMain(RowInd).Item("Filled [%]") = Math.Round(volume / totalCap * 100, 1) & "% / " & totalCap

            ' The group label is refreshed after each row computed.
            Call UpdateGroupTotal()
        Catch ex As Exception
            dvMain(RowInd).Item("Volume [m³]") = ""
            dvMain(RowInd).Item("Metric Tone") = ""
            dvMain(RowInd).Item("Filled [%]") = ""
        End Try
    End Sub

    ''' <summary>
    ''' Returns the largest numeric value in every column except the first, across all rows, taken
    ''' as the tank's full volume. DBNull and non-numeric cells are skipped. An empty table, or any
    ''' exception, gives 0.
    ''' </summary>
    Function GetCapacity(ByVal tankTable As DataTable) As Double

        Dim volValue As Double = 0
        Dim volDouble As Double = 0

        Try
            With tankTable
                For iRow As Integer = 0 To .Rows.Count - 1
                    For iCol As Integer = 1 To .Columns.Count - 1
                        If Not IsDBNull(.Rows(iRow).Item(iCol)) AndAlso IsNumeric(.Rows(iRow).Item(iCol)) Then
                            If CDbl(.Rows(iRow).Item(iCol)) > volDouble Then volDouble = .Rows(iRow).Item(iCol)

                        End If
                    Next
                Next
            End With
            volValue = volDouble

        Catch ex As Exception
            volValue = 0

        End Try

        Return volValue

    End Function


    ''' <summary>
    ''' Returns the indexes of two elements of a sorted array that bracket myObject. Example:
    ''' {0,10,20,30} and 14: BinarySearch gives the complement of 2, so the result is {1,2}. An
    ''' exact match gives the same index twice. A value below the first element, above the last, or
    ''' any exception gives {-1,-1}, and the caller's lookups at -1 then throw.
    ''' </summary>
    Function FindMyObject(ByVal myArr As System.Array, ByVal myObject As Object, Optional ByVal addInd As Integer = 0, Optional ByVal reverse As Boolean = False) As Integer()
        Dim resultArray() As Integer = {-1, -1}

        Try
            Dim a As Integer

            a = System.Array.BinarySearch(myArr, myObject)

            If a < 0 Then

                ' Not a is the index of the first larger element; past the upper bound, the value
                ' is above every element.
                If (Not a) > myArr.GetUpperBound(0) Then
                    resultArray = {-1, -1}
                    Return resultArray
                End If

                ' An insertion point at the lower bound means the value is below every element.
                If (Not a) = myArr.GetLowerBound(0) Then
                    resultArray = {-1, -1}
                    Return resultArray
                End If

                ' addInd shifts array positions to table column indexes; GetVolume_2 passes 1
                ' because column 0 holds levels.
                Dim a1 As Integer = (Not a) - 1 + addInd
                Dim a2 As Integer = (Not a) + addInd

                ' Maps sorted positions back to columns stored in descending order; the offsets
                ' fit an addInd of 1. Example: trim columns 1 to 4 named 2, 1, 0, -1 and a trim of
                ' 0.5 give {2,3}, the columns named 1 and 0.
                If reverse = True Then
                    a1 = (myArr.GetUpperBound(0) - a1) + 1
                    a2 = (myArr.GetUpperBound(0) - a2) + 3
                End If

                resultArray = {a1, a2}
                Return resultArray

            End If

            If reverse = True Then
                a = (myArr.GetUpperBound(0) - a) + addInd
                resultArray = {a, a}
                Return resultArray
            Else
                resultArray = {a + addInd, a + addInd}
            End If

        Catch ex As Exception
            resultArray = {-1, -1}
        End Try

        Return resultArray

    End Function

    ''' <summary>
    ''' Bilinear interpolation of volume at a level and a trim. The bracketing rows come from the
    ''' level column, the bracketing columns from trim values parsed out of the column names.
    ''' Example: volumes 50 and 55 at levels 100 and 110 under trim 0, and 48 and 53 under trim 1.
    ''' Level 104 gives 52 and 50, and trim 0.5 then gives 51.
    ''' </summary>
    Function GetVolume_2(ByVal dv As DataView, ByVal soundMeas As Double, ByVal trim As Double) As String

        Try

            ' Clears the previous highlight before the four cells used are selected below.
            For iCol = 0 To dgTankValues.Columns.Count - 1
                For jRow = 0 To dgTankValues.Rows.Count - 1
                    dgTankValues.Rows(jRow).Cells(iCol).Selected = False
                Next
            Next


            Dim soundarr As Array = Array.CreateInstance(GetType(Double), dv.Count)
            For iRow = 0 To dv.Count - 1
                soundarr.SetValue(CDbl(dv(iRow)(0)), iRow)
            Next


            ' Positions in this sorted array are used as dv row indexes, which holds only because
            ' dv is sorted ascending on the same column.
            Array.Sort(soundarr)

            Dim soundIndex() As Integer = FindMyObject(soundarr, soundMeas)

            Dim yLess As Double = dv(soundIndex(0))(0)
            Dim yMore As Double = dv(soundIndex(1))(0)

            Dim trimarr As Array = Array.CreateInstance(GetType(Double), dv.Table.Columns.Count - 1)

            For Ind = 1 To dv.Table.Columns.Count - 1
                trimarr.SetValue(CDbl(dv.Table.Columns(Ind).ColumnName), Ind - 1)
            Next

            Dim reverseTrim As Boolean = False

            ' Needs at least two trim columns. Descending column names set the reverse mapping in
            ' FindMyObject.
            If trimarr(0) > trimarr(1) Then reverseTrim = True

            Array.Sort(trimarr)

            Dim trimIndex() As Integer = FindMyObject(trimarr, trim, 1, reverseTrim)
            Dim xLess As Double = dv.Table.Columns(trimIndex(0)).ColumnName
            Dim xMore As Double = dv.Table.Columns(trimIndex(1)).ColumnName

            'Coordinates of 4 neighbor points:
            Dim x1 As Double = dv(soundIndex(0))(trimIndex(0))
            ' x1 and y1 are the volumes at the lower and upper levels in the first trim column; x2
            ' and y2 are the same levels in the second.
            Dim y1 As Double = dv(soundIndex(1))(trimIndex(0))
            Dim x2 As Double = dv(soundIndex(0))(trimIndex(1))
            Dim y2 As Double = dv(soundIndex(1))(trimIndex(1))

            ' Highlights the four cells used and scrolls to them; this relies on dgTankValues
            ' showing dv in the same row order.
            dgTankValues.Rows(soundIndex(0)).Cells(trimIndex(0)).Selected = True
            dgTankValues.Rows(soundIndex(0)).Cells(trimIndex(1)).Selected = True
            dgTankValues.Rows(soundIndex(1)).Cells(trimIndex(0)).Selected = True
            dgTankValues.Rows(soundIndex(1)).Cells(trimIndex(1)).Selected = True
            dgTankValues.FirstDisplayedCell = dgTankValues.Rows(soundIndex(0)).Cells(trimIndex(0))

            ' Interpolates along the level in each trim column first, then between the two trim
            ' columns.
            Dim value1 As Double = GetValue(yLess, yMore, x1, y1, soundMeas)
            Dim value2 As Double = GetValue(yLess, yMore, x2, y2, soundMeas)

            Dim result As Double = GetValue(xLess, xMore, value1, value2, trim)

            Return Math.Round(result, 2)
        Catch ex As Exception
            ' Any failure, including a reading outside the table, shows this message and returns
            ' an empty string, which CalculateValues then turns into blank outputs.
            MsgBox("Value is Out Of Range!", MsgBoxStyle.Critical)
            Return ""
        End Try


    End Function


    ''' <summary>
    ''' Linear-scan interpolation: it finds the rows with the largest level not above and the
    ''' smallest level not below the reading. It then finds the trim columns just below and just
    ''' above the trim, and interpolates the same way as GetVolume_2. Readings or trims outside the
    ''' table return an empty string.
    ''' </summary>
    Function GetVolume(ByVal dv As DataView, ByVal soundMeas As Integer, ByVal trim As Double) As String

        For iCol = 0 To dgTankValues.Columns.Count - 1
            For jRow = 0 To dgTankValues.Rows.Count - 1
                dgTankValues.Rows(jRow).Cells(iCol).Selected = False
            Next
        Next

        GetVolume = ""
        Try
            If dv Is Nothing Or IsDBNull(soundMeas) Or IsDBNull(trim) Then
                Return ""
            End If

            ' Sorts the passed view in place, by the first column of dvTankSett's table.
            dv.Sort = dvTankSett.Table.Columns(0).ColumnName

            With dv
                Dim maxIndex As Integer = .Item(.Count - 1).Item(0)
                Dim minIndex As Integer = .Item(0).Item(0)
                Dim minTrim As Double = .Table.Columns(1).ColumnName
                Dim maxTrim As Double = .Table.Columns(.Table.Columns.Count - 1).ColumnName

                If soundMeas < minIndex Or soundMeas > maxIndex Then Return ""
                If trim < minTrim Or trim > maxTrim Then Return ""

                Dim maxIndexRow As Integer = 0
                Dim minIndexRow As Integer = 0
                Dim maxSoundIndex As Integer
                Dim minSoundIndex As Integer

                For iRow = 0 To .Count - 1
                    If soundMeas >= .Item(iRow).Item(0) Then
                        maxSoundIndex = .Item(iRow).Item(0)
                        maxIndexRow = iRow
                    Else
                        Exit For
                    End If
                Next

                For jRow = 0 To .Count - 1
                    If soundMeas <= .Item(jRow).Item(0) Then
                        minSoundIndex = .Item(jRow).Item(0)
                        minIndexRow = jRow
                        Exit For
                    End If
                Next

                Dim minTrimIndex As Double
                Dim maxTrimIndex As Double
                Dim volumeOfMaxValue As Double
                Dim volumeOfMinValue As Double

                For jCol = 1 To .Table.Columns.Count - 1
                    ' Assumes trim column names ascend left to right; the loop stops at the first
                    ' name above the trim.
                    If trim >= .Table.Columns(jCol).ColumnName Then
                        minTrimIndex = .Table.Columns(jCol).ColumnName
                        ' A DBNull cell keeps the value from the previous column.
                        If Not IsDBNull(.Item(maxIndexRow).Item(jCol)) Then volumeOfMaxValue = .Item(maxIndexRow).Item(jCol)
                        If Not IsDBNull(.Item(minIndexRow).Item(jCol)) Then volumeOfMinValue = .Item(minIndexRow).Item(jCol)
                    Else
                        Exit For
                    End If
                Next

                Dim maxTrimValue As Double
                Dim minTrimValue As Double

                For iCol = 1 To .Table.Columns.Count - 1
                    If trim <= .Table.Columns(iCol).ColumnName Then
                        maxTrimIndex = .Table.Columns(iCol).ColumnName
                        If Not IsDBNull(.Item(maxIndexRow).Item(iCol)) Then maxTrimValue = .Item(maxIndexRow).Item(iCol)
                        If Not IsDBNull(.Item(minIndexRow).Item(iCol)) Then minTrimValue = .Item(minIndexRow).Item(iCol)
                        Exit For
                    End If
                Next

                Dim volumeAtSound1 As Double = GetValue(maxSoundIndex, minSoundIndex, volumeOfMaxValue, volumeOfMinValue, soundMeas)
                Dim volumeAtSound2 As Double = GetValue(maxSoundIndex, minSoundIndex, maxTrimValue, minTrimValue, soundMeas)

                Dim result As Double = GetValue(minTrimIndex, maxTrimIndex, volumeAtSound1, volumeAtSound2, trim)

                Return Math.Round(result, 2)
            End With


        Catch ex As Exception
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Linear interpolation. Example: x from 100 to 110, y from 50 to 55, x=104 gives 52. Exact
    ''' endpoints are returned directly, which also avoids dividing by zero when an exact match
    ''' passes the same x twice.
    ''' </summary>
    Function GetValue(ByVal minX As Double, ByVal maxX As Double, ByVal minY As Double, ByVal maxY As Double, ByVal myX As Double) As Double

        If myX = minX Then Return minY
        If myX = maxX Then Return maxY

        GetValue = (maxY - minY) * (myX - minX) / (maxX - minX) + minY

    End Function

    ''' <summary>
    ''' Mass equals volume times the specific gravity at 15 °C less 0.0007 per degree above 15.
    ''' Example: 100 m³, gravity 0.85 and 25 °C give 100 × 0.843 = 84.3. Any empty or DBNull input
    ''' makes the late-bound arithmetic throw, giving an empty string.
    ''' </summary>
    Function GetMT(ByVal Volume As Object, ByVal Temperature As Object, ByVal SG15 As Object) As String

        Try
            Dim metricTons As Object = Volume * (SG15 - ((Temperature - 15) * 0.0007))
            Return Math.Round(metricTons, 3)

        Catch ex As Exception
            Return ""

        End Try
    End Function


    ''' <summary>
    ''' Reports the error context in a message box. For a ConstraintException it puts error text on
    ''' the row and cell and stops the exception from being thrown.
    ''' </summary>
    Private Sub dgMain_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgMain.DataError

        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show(e.Context.ToString)
        End If
        If e.Context = DataGridViewDataErrorContexts.CurrentCellChange Then
            MessageBox.Show("Cell change")
        End If
        If e.Context = DataGridViewDataErrorContexts.Parsing Then
            MessageBox.Show("Parsing error")
        End If
        If e.Context = DataGridViewDataErrorContexts.LeaveControl Then
            MessageBox.Show("Leave control error")
        End If

        If (TypeOf (e.Exception) Is ConstraintException) Then
            Dim view As DataGridView = CType(sender, DataGridView)

            view.Rows(e.RowIndex).ErrorText = _
                "An error in Row: " & CStr(e.RowIndex + 1)
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = _
                "An error in Column: " & dgMain.Columns(e.ColumnIndex).HeaderText

            e.ThrowException = False
        End If

    End Sub

    ''' <summary>
    ''' Joins the tank names of all grid rows with Eldiv into My.Settings.StartUP, then cuts the
    ''' last character to drop the trailing separator. An empty grid leaves the stored value as it
    ''' was.
    ''' </summary>
    Sub SaveStartUpString()
        Dim startUpString As String = ""
        If dgMain.Rows.Count > 0 Then
            For jRow = 0 To dgMain.Rows.Count - 1
                startUpString = startUpString + dgMain.Rows(jRow).Cells(0).Value + Eldiv
            Next
            startUpString = Strings.Left(startUpString, Len(startUpString) - 1)
            My.Settings.StartUP = startUpString
        End If
    End Sub

    ''' <summary>
    ''' Checks each list item whose text matches a stored name; each check raises ItemChecked, which
    ''' adds the tank's row. Stored names with no list item are ignored.
    ''' </summary>
    Sub SetStartUpString()
        Dim Deserializ() As String = Split(My.Settings.StartUP, Eldiv)
        For jRow = 0 To Deserializ.Length - 1
            For iRow = 0 To lstTankList.Items.Count - 1
                If Deserializ(jRow) = lstTankList.Items(iRow).Text Then lstTankList.Items(iRow).Checked = True
            Next
        Next
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click

        Call CopyDataGrid(dgMain)

    End Sub

    Private Sub ExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel.Click
        ExportDataGridToExcel(dgMain, True, "Sounding Table  " & Today, "Sounding Table", "-1")

    End Sub

    ''' <summary>
    ''' Snapshot of the grid taken by the Print button and drawn by PrintPage; it is replaced, and
    ''' the old one disposed, on each print.
    ''' </summary>
    Dim bitmap As Bitmap

    ''' <summary>
    ''' Draws the report title in the area from (250,30), then the grid snapshot at the origin. The
    ''' snapshot's 40 by 80 inset leaves room for the title.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim rect As New Rectangle(New Point(250, 30), New Size(500, 200))
        Dim f As New Font("Arial", 14, FontStyle.Bold)
        Dim strf As New StringFormat(StringFormatFlags.NoClip)
        e.Graphics.DrawString("Sounding Report  " & Format(Now(), "dd MMM yyyy  HH:mm"), f, Brushes.Blue, rect, strf)
        e.Graphics.DrawImage(bitmap, 0, 0)
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Briefly grows the splitter panel and the grid to fit every row, uses a white alternate-row
    ''' colour and clears the selection, then captures the grid as a bitmap and restores the size
    ''' and colour. Example: 10 rows of 22 pixels and a 25-pixel header make the grid 245 pixels
    ''' high. The selection is not restored.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        Dim dgMainHeight As Integer = dgMain.Height

        Dim oldBackColor As Color = dgMain.AlternatingRowsDefaultCellStyle.BackColor
        dgMain.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        Dim oldSplitterDistance As Integer = SplitContainer2.SplitterDistance

        SplitContainer2.SplitterDistance = (dgMain.Rows.Count * dgMain.RowTemplate.Height) + (dgMain.ColumnHeadersHeight) + 6

        dgMain.Height = dgMain.RowCount * dgMain.RowTemplate.Height + dgMain.ColumnHeadersHeight


        For iCol = 0 To dgMain.Columns.Count - 1
            For jRow = 0 To dgMain.Rows.Count - 1
                dgMain.Rows(jRow).Cells(iCol).Selected = False
            Next
        Next

        If bitmap IsNot Nothing Then bitmap.Dispose()
        bitmap = New Bitmap(Me.dgMain.Width + 40, Me.dgMain.Height + 80)

        Me.dgMain.DrawToBitmap(bitmap, New Rectangle(40, 80, Me.dgMain.Width, Me.dgMain.Height))

        SplitContainer2.SplitterDistance = oldSplitterDistance
        dgMain.Height = dgMainHeight

        dgMain.AlternatingRowsDefaultCellStyle.BackColor = oldBackColor

        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
        PrintPreviewDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Asks for a new log path, which defaults to the month and year, and stores it in
    ''' My.Settings.LogFileName. It then writes an empty set with its schema. Cancelling leaves the
    ''' setting as it was.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Try
            Dim saveFD As New SaveFileDialog

            With saveFD
                .AddExtension = True
                .CheckPathExists = True
                .CreatePrompt = False
                .OverwritePrompt = True
                .ValidateNames = True
                .Title = "Create a new log file"
                .Filter = "TankCalculator (*.log)|*.log"

                .FilterIndex = 1
                .ValidateNames = True
                .DefaultExt = "log"
                .FileName = Format(Today(), "MMM-yyyy")
                .InitialDirectory = Application.StartupPath

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    My.Settings.LogFileName = .FileName
                    Dim dsCreate As New DataSet
                    dsCreate.Tables.Add(CreateNewLogTable)
                    dsCreate.WriteXml(.FileName, XmlWriteMode.WriteSchema)
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the log layout: a DateTime "Date" column, then one string column per tblMeasure
    ''' column in the same order. FillLogTable copies values by position on that basis.
    ''' </summary>
    Function CreateNewLogTable() As DataTable
        Dim newTable As New DataTable
        Dim newColumn As New DataColumn
        newColumn.DataType = System.Type.GetType("System.DateTime")
        newColumn.ColumnName = "Date"
        newTable.Columns.Add(newColumn)

        For ind As Integer = 0 To tblMeasure.Columns.Count - 1
            newColumn = New DataColumn
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.ColumnName = tblMeasure.Columns(ind).ColumnName
            newTable.Columns.Add(newColumn)
        Next

        Return newTable
    End Function


    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click

        Dim custDiag As New OpenFileDialog
        Try

            With custDiag
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "log"
                .DereferenceLinks = False
                .Filter = "Tank Calc. format (*.log)|*.log;|All files (*.*)|*.*"
                .Multiselect = False
                .RestoreDirectory = False
                .InitialDirectory = Application.StartupPath
                .ReadOnlyChecked = False
                .Title = "Select Log File to view."
                .ValidateNames = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Sets LogFileName before showing the log viewer form.
                    LogFileName = .FileName
                    Call frmSoundLog.Show()
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message & Environment.NewLine & Environment.NewLine & ex.StackTrace, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        If IO.File.Exists(My.Settings.LogFileName) = False Then
            Call NewToolStripButton.PerformClick()

        End If
        If SaveInLog() = True Then
            MsgBox("Log File has been saved successfully." & vbNewLine & vbNewLine & "File name: " & My.Settings.LogFileName, MsgBoxStyle.Information)
        Else
            MsgBox("The  File was not saved!.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Reads the whole log with its schema, appends the current readings, and rewrites the file.
    ''' Any failure, such as a missing file or a mismatched layout, returns False.
    ''' </summary>
    Function SaveInLog() As Boolean
        Try
            Dim ds As New DataSet
            Using myFileStream As New FileStream(My.Settings.LogFileName, FileMode.Open)
                ds.ReadXml(myFileStream, XmlReadMode.ReadSchema)
            End Using
            ds.AcceptChanges()

            Dim table As DataTable = FillLogTable(ds.Tables(0))
            ' FillLogTable returns the table it was given, so the table is taken out and added
            ' back.
            ds.Tables.RemoveAt(0)
            ds.Tables.Add(table)

            ds.WriteXml(My.Settings.LogFileName, XmlWriteMode.WriteSchema)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds one row per tblMeasure row, stamped with the current time. The text stamp is stored
    ''' into the DateTime "Date" column. Example: a log with 5 rows and 3 readings gets rows 5 to 7,
    ''' and each reading column goes one place right of its tblMeasure index.
    ''' </summary>
    Function FillLogTable(ByVal table As DataTable) As DataTable

        Dim rows As Integer = table.Rows.Count

        For jRow = 0 To tblMeasure.Rows.Count - 1
            Dim newRow As DataRow = table.NewRow
            newRow("Date") = Format(Now, "dd MMM yyyy  HH:mm")
            table.Rows.Add(newRow)
            For iCol = 0 To tblMeasure.Columns.Count - 1
                table.Rows(jRow + rows).Item(iCol + 1) = tblMeasure.Rows(jRow).Item(iCol)
            Next
        Next

        Return table
    End Function
    Private Sub tbTrim_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTrim.Leave
        ' Clearing the text raises TextChanged, which then writes a blank into every row.
        If Not IsNumeric(tbTrim.Text) Then tbTrim.Text = Nothing
    End Sub

    ''' <summary>
    ''' Writes the same trim into every row and recomputes each row against its own tank table. An
    ''' exception stops the loop without a message.
    ''' </summary>
    Private Sub tbTrim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTrim.TextChanged
        Try
            For ind As Integer = 0 To dgMain.Rows.Count - 1
                dgMain.Rows(ind).Cells("Trim [m]").Value = tbTrim.Text
                Call SelectTable(ind)
                Call CalculateValues(ind)
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tbSpecGrav_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSpecGrav.Leave
        If Not IsNumeric(tbSpecGrav.Text) Then tbSpecGrav.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same pattern as the trim box, for specific gravity.
    ''' </summary>
    Private Sub tbSpecGrav_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSpecGrav.TextChanged
        Try
            For ind As Integer = 0 To dgMain.Rows.Count - 1
                dgMain.Rows(ind).Cells("Spec. Gravity (15)").Value = tbSpecGrav.Text
                Call SelectTable(ind)
                Call CalculateValues(ind)
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub tbTemp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTemp.Leave
        If Not IsNumeric(tbTemp.Text) Then tbTemp.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same pattern as the trim box, for temperature.
    ''' </summary>
    Private Sub tbTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTemp.TextChanged
        Try
            For ind As Integer = 0 To dgMain.Rows.Count - 1
                dgMain.Rows(ind).Cells("Temp [°C]").Value = tbTemp.Text
                Call SelectTable(ind)
                Call CalculateValues(ind)
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Dim helpString As String = "Tank Calculator by Sample Author." & vbNewLine & _
        "             Sample Town" & vbNewLine & "                 ver: " & Application.ProductVersion _
        & vbNewLine & vbNewLine & "        Press 'OK' to open help file."

        ' On OK, tries to open Readme.pdf.
        If MsgBox(helpString, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Tank calculator...") = MsgBoxResult.Ok Then
            Try
                ' If the first executable cannot be started, the second is tried; if neither
                ' can, the error is shown.
                Dim p As Process = Process.Start("Acrobat.exe", "Readme.pdf")
                p.CloseMainWindow()
            Catch ex As SystemException
                Try
                    Dim p As Process = Process.Start("AcroRD32.exe", "Readme.pdf")
                    p.CloseMainWindow()
                Catch iex As Exception
                    MsgBox(iex.ToString, MsgBoxStyle.Critical)
                End Try
            End Try
        End If
    End Sub

    Private Sub tsdMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsdMenu.Click

    End Sub

    Private Sub tsShip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsShip.Click
        frmShipSettings.ShowDialog()
    End Sub

    Private Sub tsTrim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsManual.Click
        frmTankSettings.ShowDialog()
        ' The dialog may add or drop tank tables, so the list is brought in line with dsSett
        ' afterwards.
        Call SetTankList()
    End Sub

    Private Sub tsFromExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFromExcel.Click
        Form1.ShowDialog()
        ' Re-syncs the tank list with dsSett after the import dialog closes.
        Call SetTankList()
    End Sub
    Private Sub tsExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsExit.Click
        Me.Close()
    End Sub

    Private Sub stLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stLocation.Click

        Dim custDiag As New OpenFileDialog

        Try
            With custDiag
                .CheckFileExists = True
                .CheckPathExists = True
                .DereferenceLinks = False
                .Multiselect = False
                .RestoreDirectory = False
                .InitialDirectory = Application.StartupPath
                .ReadOnlyChecked = True
                .Title = "Location of tank tables:"
                .ValidateNames = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message & Environment.NewLine & Environment.NewLine & ex.StackTrace, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the group combo, skipping empty group names. Setting index 0 raises
    ''' SelectedIndexChanged, which fills the group's tanks and totals.
    ''' </summary>
    Sub SetGroupsCombo()
        cbGroups.Items.Clear()

        For iRow As Integer = 0 To Var.dvGroups.Count - 1
            If Var.dvGroups(iRow).Item("GroupName") <> "" Then cbGroups.Items.Add(Var.dvGroups(iRow).Item("GroupName"))

        Next
        If cbGroups.Items.Count > 0 Then cbGroups.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Gathers every tank already named in any group's Eldiv-separated list, and offers only the
    ''' ungrouped tanks to the group dialog. The combo is rebuilt when the dialog closes.
    ''' </summary>
    Private Sub tsTankGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTankGroups.Click
        Dim allGroupedTanks As String() = {}
        For iRow As Integer = 0 To Var.dvGroups.Count - 1
            If Not IsDBNull(Var.dvGroups(iRow).Item("Tanks")) Then
                Dim groupedTanks As String = Var.dvGroups(iRow).Item("Tanks")
                Dim deserializ1() As String = Split(groupedTanks, Eldiv)
                For jRow = 0 To deserializ1.Length - 1
                    ' Starting from an empty array, UBound is -1, so the first pass gives one
                    ' element.
                    ReDim Preserve allGroupedTanks(UBound(allGroupedTanks) + 1)

                    allGroupedTanks(UBound(allGroupedTanks)) = deserializ1(jRow)
                Next
            End If
        Next

        frmCreateTankGroups.lstTankListForGroups.Items.Clear()
        For iRow As Integer = 0 To lstTankList.Items.Count - 1
            Dim findString As String = lstTankList.Items(iRow).Text
            If Array.IndexOf(allGroupedTanks, findString) = -1 Then
                frmCreateTankGroups.lstTankListForGroups.Items.Add(lstTankList.Items(iRow).Text)
            End If
        Next

        frmCreateTankGroups.ShowDialog()
        Call SetGroupsCombo()



    End Sub

    ''' <summary>
    ''' Lists the tanks of the first group with the selected name. A DBNull tank list becomes an
    ''' empty string, whose single empty element is skipped.
    ''' </summary>
    Private Sub cbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroups.SelectedIndexChanged
        lstGrTanks.Clear()
        Dim Tanks As String = ""
        Dim selectedGroup As String = cbGroups.Items(cbGroups.SelectedIndex)
        For iRow = 0 To Var.dvGroups.Count - 1
            If Var.dvGroups(iRow).Item("GroupName") = selectedGroup Then
                If Not IsDBNull(Var.dvGroups(iRow).Item("Tanks")) Then
                    Tanks = Var.dvGroups(iRow).Item("Tanks")
                End If
                Exit For
            End If

        Next
        Dim deserializ() As String = Split(Tanks, Eldiv)
        For jRow = 0 To deserializ.Length - 1
            If deserializ(jRow) <> "" Then
                Dim lvItem As New System.Windows.Forms.ListViewItem
                lvItem.Text = deserializ(jRow)
                lvItem.Name = deserializ(jRow)
                lstGrTanks.Items.Add(lvItem)
            End If
        Next
        UpdateGroupTotal()
    End Sub

    ''' <summary>
    ''' Sums the numeric volume and metric-ton values of the grid rows whose tank is in the group
    ''' list; blank or non-numeric values add nothing. Example: rows with 10.5 and 20 m³ and 8.9 and
    ''' 17 MT show "30.5 m³ / 25.9 MT".
    ''' </summary>
    Sub UpdateGroupTotal()

        Dim totalMT As Double = 0
        Dim totalVol As Double = 0

        For iRow = 0 To lstGrTanks.Items.Count - 1
            Dim tank As String = lstGrTanks.Items(iRow).Text

            For jRow = 0 To dvMain.Count - 1
                If dvMain(jRow).Item("Tank Name") = tank Then
                    If Not IsDBNull(dvMain(jRow).Item("Metric Tone")) Then
                        If IsNumeric(dvMain(jRow).Item("Metric Tone")) Then totalMT += CDbl(dvMain(jRow).Item("Metric Tone"))
                    End If
                    If Not IsDBNull(dvMain(jRow).Item("Volume [m³]")) Then
                        If IsNumeric(dvMain(jRow).Item("Volume [m³]")) Then totalVol += CDbl(dvMain(jRow).Item("Volume [m³]"))
                    End If
                End If
            Next
        Next


        Label3.Text = totalVol & " m³ / " & totalMT & " MT"

    End Sub

    Private Sub lstGrTanks_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstGrTanks.MouseUp
        ' A right click opens the group editor through its toolbar button.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call tsTankGroups.PerformClick()
        End If
    End Sub

    Private Sub tsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAbout.Click
        About.ShowDialog()
    End Sub
End Class
