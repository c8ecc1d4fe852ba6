''' <summary>
''' Window whose ProgressBar1 the startup handler drives; its Load handler does nothing.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
