''' <summary>
''' Edits a description and ticker kept in the shared fixed-width string streditticker: loading
''' splits it, OK rebuilds it, Cancel leaves it empty.
''' </summary>
Public Class f_moditicker

    Private Sub f_moditicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        t_ticker.Text = Trim(Mid(streditticker, 26))
        t_descr.Text = Trim(Mid(streditticker, 1, 24))

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        streditticker = ""
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Padding before cutting fixes the layout: description in positions 1-24, a space at 25,
        ' ticker in 26-50, matching the offsets read on load.
        streditticker = Mid(t_descr.Text + "                                        ", 1, 24) + " " + Mid(t_ticker.Text + "                                                ", 1, 25)
        Me.Close()
    End Sub
End Class
