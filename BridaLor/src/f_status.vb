''' <summary>
''' Status dialog that logs a timestamped start line for loading Yahoo historical data; OK only sets
''' stopaggstor, and Cancel closes the form unless flagstorico is True.
''' </summary>
Public Class f_status

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        stopaggstor = True
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' While flagstorico is True, Cancel does nothing and the dialog stays open.
        If Not flagstorico Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub f_status_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' "HH" is a 24-hour clock, so 14:05:09 is logged as 14:05:09.
        listr.Items.Add(Format(Now, "HH:mm:ss") & "  Inizio caricamento dati storici Yahoo ...")
        ' Refresh repaints the list at once rather than waiting for a later paint.
        listr.Refresh()
    End Sub


End Class
