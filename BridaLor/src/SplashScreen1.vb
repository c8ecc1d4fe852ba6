''' <summary>
''' Start-up window without border: MyApplication_Startup shows it through its default instance
''' and fades it in and out by changing Opacity.
''' </summary>
Public Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Versione come VER in MyApplication_Startup: Major.Minor.MinorRevision
        l_titolo.Text = My.Application.Info.Title
        l_versione.Text = "Versione " & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.MinorRevision))
        l_copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
