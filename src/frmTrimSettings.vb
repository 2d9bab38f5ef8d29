Public Class frmTrimSettings

    ''' <summary>
    ''' Cancel drops the trims typed since the last save.
    ''' </summary>
    Private Sub frmTrimSettings_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dgTrims.EndEdit()
        dvTrimSett.Table.RejectChanges()
        dgTrims.DataSource = Nothing
    End Sub

    Private Sub frmTrimSettings_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Set the View
        dvTrimSett = dsSett.Tables(1).DefaultView
        dgTrims.DataSource = dvTrimSett
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        dgTrims.EndEdit()
        With dsSett
            .AcceptChanges()
            .WriteXml(FullPath, XmlWriteMode.WriteSchema)
        End With

        Me.Close()
    End Sub
End Class
