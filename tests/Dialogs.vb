''' <summary>
''' Test helper: answers the modal dialogs and message boxes that a job opens, in the order given,
''' and keeps their texts (a message box's text, else the form's title).
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New List(Of Form)
    Public ReadOnly Texts As New List(Of String)
    Private failure As Exception
    Private WithEvents timer As New Timer With {.Interval = 30}

    Sub New(ParamArray actions() As Action(Of Form))
        For Each a As Action(Of Form) In actions
            answers.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        ' Only the dialog opened last is answered, once.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).Reverse().Take(1)
            If Not seen.Contains(frm) Then
                seen.Add(frm)
                ' A dialog shown again is answered again.
                AddHandler frm.FormClosed, Sub() seen.Remove(frm)
                Dim field = frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(field Is Nothing, frm.Text, CStr(field.GetValue(frm))))
                ' An answer runs after the tick, so that the timer can answer a dialog the answer opens.
                Dim answer As Action(Of Form) = If(answers.Count > 0, answers.Dequeue(), Sub(x) x.Close())
                ' An answer that throws closes its dialog, so the test fails at Dispose instead of hanging.
                frm.BeginInvoke(New MethodInvoker(Sub()
                                                      Try
                                                          answer(frm)
                                                      Catch ex As Exception
                                                          failure = If(failure, ex)
                                                          frm.Close()
                                                      End Try
                                                  End Sub))
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Clicks the button of that text (without its '&amp;').</summary>
    Shared Function Click(text As String) As Action(Of Form)
        Return Sub(frm) Find(Of Button)(frm, Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    Shared Function Find(Of T As Control)(parent As Control, match As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso match(CType(c, T)) Then Return CType(c, T)
            Dim inner As T = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        If failure IsNot Nothing Then Throw New InvalidOperationException("A dialog's answer failed.", failure)
    End Sub
End Class
