''' <summary>
''' Changes the access password: the old one must equal keyword1, the new one is typed twice.
''' The new word is written to TradingSystems.Default (Miroto.mdb, DBConnessione) and to keyword1.
''' </summary>
Public Class f_chap

    Private Sub f_chap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Il form è l'istanza di default: si riparte da campi vuoti a ogni apertura.
        t_vecchia.Text = ""
        t_nuova.Text = ""
        t_conferma.Text = ""
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        If Trim(t_vecchia.Text) <> keyword1 Then
            MsgBox("La password attuale non è corretta !!!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        If t_nuova.Text <> t_conferma.Text Then
            MsgBox("La nuova password e la sua conferma non coincidono !!!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Come F_Text: ? posizionale, riga RN=3, testo vuoto scritto come " " da CheckBlank
        ' (alla lettura keyword1 è Trim del campo Default).
        Dim command As New OleDb.OleDbCommand
        With command
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            .CommandText = "UPDATE TradingSystems SET [Default]=? WHERE RN=3"
            .Parameters.AddWithValue("@Default", CheckBlank(Trim(t_nuova.Text)))
            .ExecuteNonQuery()
        End With
        command = Nothing

        keyword1 = Trim(t_nuova.Text)

        MsgBox("La password di accesso è stata modificata.", MsgBoxStyle.Information, Me.Text)
        Me.Close()

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

End Class
