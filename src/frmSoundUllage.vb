Public Class frmSoundUllage

    ''' <summary>
    ''' Matches rbSound being checked by default, so the name is set even if the user never clicks.
    ''' </summary>
    Private Sub frmSoundUllage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Сделали что бы в памяти лежал SOUNDING как имя первого (нулевого) столбца
        FirstColName = "SOUNDING"
    End Sub
    Private Sub rbSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSound.CheckedChanged
        'Если включили переключатель Sounding, то фиксируем SOUNDING как имя столбца
        If rbSound.Checked = True Then
            FirstColName = "SOUNDING"
        End If
    End Sub

    ''' <summary>
    ''' Fires on uncheck too; only the newly checked button writes FirstColName.
    ''' </summary>
    Private Sub rbUllage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUllage.CheckedChanged
        'Если выбрали Ullage переключатель, то фиксируем Ullage как имя столбца
        If rbUllage.Checked = True Then
            FirstColName = "ULLAGE"
        End If
    End Sub

    ''' <summary>
    ''' No control box is shown, so this button closes the dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
