''' <summary>
''' Login asked by MyApplication_Startup when the command line does not give the access word.
''' A password equal to keyword1 (TradingSystems.Default) sets accesso = 1; Annulla leaves
''' accesso = 0 and the start-up then ends the program.
''' </summary>
Public Class f_LoginForm

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Trim come per la riga di comando in MyApplication_Startup
        If Trim(t_password.Text) = keyword1 Then
            accesso = 1
            Me.Close()
        Else
            MsgBox("Password di accesso errata !!!", MsgBoxStyle.Exclamation, Me.Text)
            t_password.Focus()
            t_password.SelectAll()
        End If
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

End Class
