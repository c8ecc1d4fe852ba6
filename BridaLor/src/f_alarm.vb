''' <summary>
''' Alarm pop-up that plays a sound when it opens and offers three buttons: close itself, close
''' every alarm window by caption, or open the chart form f_grafse for the title number shown.
''' </summary>
Public Class f_alarm

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

    Private Sub f_alarm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Computer.Audio.Play(My.Resources.ding, AudioPlayMode.Background)
    End Sub

    Private Sub tutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tutti.Click
        Dim i As Integer

        ' Counts down because closing a form removes it from OpenForms and shifts the later
        ' indices.
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms.Item(i).Text = "Allarmi e Segnalazioni ..." Then My.Application.OpenForms.Item(i).Close()
        Next
        Me.Close()

    End Sub

    Private Sub apri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apri.Click
        ' CLng throws if the field is empty or not numeric, before the chart form is created.
        rntitolo = CLng(t_rntitall.Text)
        Dim frmmdiChild As New f_grafse
        If PreferenzeGenerali.GraficoMDIChild Then frmmdiChild.MdiParent = My.Forms.frmMain
        If PreferenzeGenerali.GraficoOnTop Then frmmdiChild.TopMost = True Else frmmdiChild.TopMost = False
        windowsMove = -1
        frmmdiChild.Show()
        Me.Close()
    End Sub


End Class
