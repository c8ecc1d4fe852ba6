Imports System.IO

''' <summary>
''' Runs the real MomUpdater.exe under mono as a separate process in a fresh temporary folder, then
''' checks the file it leaves and how long the run took.
''' </summary>
Public Class MomUpdaterTests

    ' Lays out MomUpdater beside a "Miroto Trader.exe" in a folder of its own, then runs it.
    Private Shared Function Run(ByVal withUpdate As Boolean, ByRef elapsed As TimeSpan) As String
        ' A GUID in "N" form is 32 hex digits without dashes, so each run gets a folder of its
        ' own.
        Dim d As String = Path.Combine(Path.GetTempPath(), "mu" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(d, "Update"))
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            ' The Contains test also picks up MomUpdater.exe.config, since that name holds
            ' "MomUpdater.exe".
            If f.EndsWith(".dll") OrElse f.Contains("MomUpdater.exe") Then File.Copy(f, Path.Combine(d, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(d, "Miroto Trader.exe"), "vecchio")
        If withUpdate Then File.WriteAllText(Path.Combine(d, "Update", "Miroto Trader.exe"), "nuovo")
        Dim si As New ProcessStartInfo("mono", """" & Path.Combine(d, "MomUpdater.exe") & """")
        si.UseShellExecute = False
        si.WorkingDirectory = d
        ' MONO_IOMAP=all has mono match paths without regard to case or separator.
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim t As Date = Now
        Using p As Process = Process.Start(si)
            ' Fails the test if the updater has not ended within 90 seconds.
            Assert.True(p.WaitForExit(90000))
        End Using
        elapsed = Now - t
        Return d
    End Function

    <Fact>
    Public Sub CopiesTheUpdateOverTheProgramAfterTheWaitAndDeletesIt()
        Dim elapsed As TimeSpan
        Dim d As String = Run(True, elapsed)
        Assert.Equal("nuovo", File.ReadAllText(Path.Combine(d, "Miroto Trader.exe")))
        Assert.False(File.Exists(Path.Combine(d, "Update", "Miroto Trader.exe")))
        ' At least 10 seconds passed, so the copy came after the updater's wait.
        Assert.True(elapsed.TotalSeconds >= 10)
    End Sub

    <Fact>
    Public Sub WithNoUpdateItEndsLeavingTheProgram()
        Dim elapsed As TimeSpan
        Dim d As String = Run(False, elapsed)
        Assert.Equal("vecchio", File.ReadAllText(Path.Combine(d, "Miroto Trader.exe")))
        Assert.True(elapsed.TotalSeconds < 10)
    End Sub

End Class
