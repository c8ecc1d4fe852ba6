Public Class f_editticker

    Private Sub f_editticker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on load, so closing from the title bar instead of OK leaves nothing to add.
        streditticker = ""
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        streditticker = ""
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Passed on as typed, one ticker;description per line, unchecked.
        ' Joined by CR LF: Mono's multiline TextBox ends its lines with LF alone, which digita_Click does not split on.
        streditticker = Join(t_editticker.Lines, vbCrLf)
        Me.Close()
    End Sub

    Private Sub cercatickeryah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickeryah.Click
        Dim inputform As String
        Dim sss As String
        Dim handle As IntPtr
        inputform = ""
        inputform = InputBox("Digita il Nome o il Ticker del Titolo da cercare su Yahoo Finance: ", "")
        handle = Me.Handle
        ' Escaped so spaces or & stay inside the query; a cancelled InputBox searches an empty
        ' term.
        sss = PreferenzeGenerali.YahooAvanzateWebPAginaRicerca & Uri.EscapeDataString(inputform)
        ShellExecute(handle.ToInt32, Nothing, sss, vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
