''' <summary>
''' "Informazioni su" box opened from the Help menu of frmMain: title, version, copyright and
''' description of the program, taken from My.Application.Info. OK (or Esc) closes it.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Informazioni su " & My.Application.Info.Title & " ..."
        l_titolo.Text = My.Application.Info.Title
        ' Versione come VER in MyApplication_Startup: Major.Minor.MinorRevision
        l_versione.Text = "Versione " & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.MinorRevision))
        l_copyright.Text = My.Application.Info.Copyright
        l_descrizione.Text = My.Application.Info.Description
    End Sub

End Class
