' At startup, shows Form1 and, if the Update subfolder beside the executable holds Miroto
' Trader.exe, animates the progress bar for about ten seconds, copies that file over the one
' beside the executable and deletes the staged copy, then ends the process.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim PercorsoEseguibile As String = My.Application.Info.DirectoryPath & "\"
            Dim FILEPERCORSO As String = PercorsoEseguibile & "Update\"
            Dim FILE_NAME As String = FILEPERCORSO & "Miroto Trader.exe"
            Dim FILE_NAME2 As String = PercorsoEseguibile & "Miroto Trader.exe"

            Dim Valore As Single = 0

            My.Forms.Form1.Show()
            My.Forms.Form1.Refresh()

            My.Forms.Form1.ProgressBar1.Value = Valore

            If My.Computer.FileSystem.FileExists(FILE_NAME) Then 'SE IL FILE SORGENTE ESISTE ...

                Dim ORAATTUALE As Object = Now()

                ' The loop is bounded by time, not progress: it runs ten seconds whatever the bar
                ' shows.
                While Now() < DateAdd("s", 10, ORAATTUALE)

                    If My.Forms.Form1.ProgressBar1.Value < 100 Then

                        ' The fractional steps round into the Integer Value, so one percent takes
                        ' about two thousand passes.
                        Valore = Valore + 0.0005
                        My.Forms.Form1.ProgressBar1.Value = Valore

                    Else

                        My.Forms.Form1.ProgressBar1.Value = 100

                    End If

                    ' Repaints the bar while the busy loop runs.
                    System.Windows.Forms.Application.DoEvents()
                    System.Windows.Forms.Application.DoEvents()
                    System.Windows.Forms.Application.DoEvents()

                End While

                FileCopy(FILE_NAME, FILE_NAME2)

                ' Removing the staged file makes the next start skip the copy.
                Kill(FILE_NAME)

            End If

            My.Forms.Form1.ProgressBar1.Value = 100

            End
        End Sub

    End Class
End Namespace
