''' <summary>
''' The trims are typed into an unbound grid and copied into the "Trim" column of dvTrimSett on
''' Save: under Mono a grid bound to an empty view adds two rows for the first one typed.
''' </summary>
Public Class frmTrimSettings

    Private Sub frmTrimSettings_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        dgTrims.Rows.Clear()
        For Each trim As DataRowView In dvTrimSett
            dgTrims.Rows.Add(trim("Trim"))
        Next
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        dgTrims.EndEdit()
        dvTrimSett.Table.Rows.Clear()
        For Each row As DataGridViewRow In dgTrims.Rows
            If Convert.ToString(row.Cells(0).Value) <> "" Then dvTrimSett.Table.Rows.Add(row.Cells(0).Value)
        Next
        With dsSett
            .AcceptChanges()
            .WriteXml(FullPath, XmlWriteMode.WriteSchema)
        End With

        Me.Close()
    End Sub
End Class
