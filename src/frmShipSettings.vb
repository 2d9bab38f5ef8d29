Public Class frmShipSettings

    ''' <summary>
    ''' Clearing detaches both text boxes from the shared settings table; an edit not saved, as on
    ''' Cancel, is taken back out of it.
    ''' </summary>
    Private Sub frmShipSettings_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Release the Binding
        tbShipName.DataBindings.Clear()
        tbIMO.DataBindings.Clear()
        dvShipSett.Table.RejectChanges()

    End Sub

    Private Sub frmShipSettings_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Set the View
        dvShipSett = dsSett.Tables(0).DefaultView

        'Add the Binding
        tbShipName.DataBindings.Add("Text", dvShipSett.Table, "Ship Name")
        ' The table must have "Ship Name" and "IMO" columns, or adding the binding throws.
        tbIMO.DataBindings.Add("Text", dvShipSett.Table, "IMO")

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        With dsSett
            .AcceptChanges()
            ' Writing the schema too lets the file be read back with the same columns and types.
            .WriteXml(FullPath, XmlWriteMode.WriteSchema)
        End With

        'And clean up
        Me.Close()

    End Sub
End Class
