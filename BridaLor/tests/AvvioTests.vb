''' <summary>
''' Checks the program's start-up in two ways. One test copies the executable, libraries and
''' databases into a fresh temporary folder and runs it under Mono as a first-time user. It steers
''' the dialogs from outside with xdotool: Finestra waits for a window by title, then Tasto focuses
''' that window and presses a key. The other tests call Avvia and drive the login form and main
''' window in-process, checking the shared access flag, the labels and the saved settings.
''' </summary>
Public Class AvvioTests

    ' Runs the program as a new user does, in a folder of its own, and waits for a window of
    ' this title; gives back its X window or "".
    Private Shared Function Finestra(ByVal titolo As String) As String
        For i As Integer = 1 To 120
            ' xdotool reads the name as a regular expression, so a leading ^ ties it to the start
            ' of the title. The quotes keep a title with spaces as one argument.
            Dim p As New ProcessStartInfo("xdotool", "search --name """ & titolo & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using x As Process = Process.Start(p)
                ' Reading all output before WaitForExit stops the child from blocking on a full
                ' pipe. When several windows match, xdotool prints one id per line and the first
                ' is taken.
                Dim w As String = x.StandardOutput.ReadToEnd().Trim()
                x.WaitForExit()
                If w <> "" Then Return w.Split(ControlChars.Lf)(0)
            End Using
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    Private Shared Sub Tasto(ByVal finestra As String, ByVal tasto As String)
        ' --sync waits until the window really has focus, so the key cannot go to whichever window
        ' was active before.
        Process.Start("xdotool", "windowfocus --sync " & finestra).WaitForExit()
        Process.Start("xdotool", "key " & tasto).WaitForExit()
    End Sub

    <Fact>
    Public Sub UnaNuovaInstallazioneChiedeLaRegistrazioneEIgnoraFinisceLaValutazione()
        Dim d As String = Path.Combine(Path.GetTempPath(), "bridalor" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            If f.EndsWith(".dll") OrElse f.EndsWith(".mdb") OrElse f.Contains("Miroto Trader.exe") Then File.Copy(f, Path.Combine(d, Path.GetFileName(f)))
        Next
        Dim si As New ProcessStartInfo("mono", """" & Path.Combine(d, "Miroto Trader.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = d}
        ' HOME decides where Mono keeps per-user settings, so pointing it at the fresh folder
        ' leaves no earlier registration or trial to be found.
        si.EnvironmentVariables("HOME") = d
        Using p As Process = Process.Start(si)
            Try
                Dim registrazione As String = Finestra("^Registrazione di Miroto Trader")
                Assert.NotEqual("", registrazione)
                ' Escape is "Ignora": no trial has begun on a fresh install, so it is over.
                Tasto(registrazione, "Escape")
                Dim scaduta As String = Finestra("^Copia non registrata")
                Assert.NotEqual("", scaduta)
                Tasto(scaduta, "Return")
                Assert.True(p.WaitForExit(20000))
            Finally
                ' Kills the program if an assert failed before it closed, so no stray process
                ' outlives the test.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub IlLoginAccettaSoloLaParolaDiAccesso()
        Avvia()
        keyword1 = "segreta"
        accesso = 0
        Dim f As New f_LoginForm
        f.Show()
        f.t_password.Text = "altra"
        Dim testi As List(Of String) = Messaggi(Sub() f.ok.PerformClick())
        Assert.Equal({"Password di accesso errata !!!"}, testi)
        Assert.Equal(0S, accesso)
        Assert.True(f.Visible)
        f.t_password.Text = "segreta"
        f.ok.PerformClick()
        Assert.Equal(1S, accesso)
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub LaFinestraPrincipaleSiApreSulDatabaseESalvaLaDisposizione()
        Avvia()
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        Application.DoEvents()
        Assert.Equal("MomDatiVT.mdb", frmMain.StatusNameDBLabel.Text)
        Assert.Equal(PGLABEL, frmMain.Text)
        Assert.Equal("Nessun Portafoglio Attivo.", frmMain.ToolStripStatusLabel.Text)
        frmMain.Width = 900
        frmMain.Close()
        ' Closing stores the width in the Visual Basic settings store, under the application
        ' title, section Settings, key MainWidth.
        Assert.Equal("900", GetSetting(BridaLor.My.MyProject.Application.Info.Title, "Settings", "MainWidth", ""))
        Assert.True(File.Exists(path_db & "Modelli\Default.alx"))
    End Sub

End Class
