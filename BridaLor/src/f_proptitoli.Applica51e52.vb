Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption follows the tick: "Si" when checked, "No" otherwise.
    ''' </summary>
    Private Sub ch_applica51_CheckedChanged(sender As Object, e As EventArgs) Handles ch_applica51.CheckedChanged
        If ch_applica51.Checked Then
            ch_applica51.Text = "Si"
        Else
            ch_applica51.Text = "No"
        End If
    End Sub

    Private Sub ch_applica52_CheckedChanged(sender As Object, e As EventArgs) Handles ch_applica52.CheckedChanged
        If ch_applica52.Checked Then
            ch_applica52.Text = "Si"
        Else
            ch_applica52.Text = "No"
        End If
    End Sub

    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click
        ' If the launch fails, nothing is shown.
        On Error Resume Next
        ' A null verb opens the page in the default browser. The working folder is the root of the
        ' program's drive, and SW_SHOWNORMAL shows the window normally.
        Dim Retval5% = ShellExecute(Handle.ToInt32, vbNullString, "https://www.help-software.example/guida-online/gestione-e-modifica-dei-titoli", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
