' Handles the commands of the main MDI window: arranging, hiding and closing windows, the about
' box and exit. A timer keeps the clock current and starts update checks and scheduled EOD
' downloads according to PreferenzeGenerali, using the shared fields eseguiupdate, oralancio and
' eodagg. Activation rebuilds the list selector from the .lis files on disk. Closing saves window
' geometry and bar states with SaveSetting, then writes a layout file describing every open form.
' FinestreButton's Tag, image and tooltip record the last layout command chosen.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chosen path reaches NomeFileDest only when the user confirms with OK. The dialog opens
    ''' in My Documents with text files as the first filter.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim MyFileDlg As New SaveFileDialog
        Dim NomeFileDest As String
        On Error Resume Next
        ' Set the initial directory.
        MyFileDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        MyFileDlg.Filter = "File di testo (*.txt)|*.txt|Tutti i file (*.*)|*.*"
        If MyFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            NomeFileDest = MyFileDlg.FileName
        End If
    End Sub
    ''' <summary>
    ''' Bound to both the menu item and the toolbar exit button.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, UscitaStripButton.Click
        On Error Resume Next
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Toolbar visibility follows the menu item's Checked state.
    ''' </summary>
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        On Error Resume Next
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub
    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        On Error Resume Next
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click, Sovrapponi2.Click
        On Error Resume Next
        ' Tag codes for FinestreButton are 1 horizontal, 2 vertical, 3 cascade and 4 close all.
        ' The image and tooltip show the last command chosen.
        FinestreButton.Tag = 3
        FinestreButton.Image = My.Resources.CascadeWindowsHS
        FinestreButton.ToolTipText = "Sovrapponi"
        LayoutMdi(MdiLayout.Cascade)
    End Sub
    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click, AffiancaVert2.Click
        On Error Resume Next
        FinestreButton.Tag = 2
        FinestreButton.Image = My.Resources.ArrangeSideBySideHS
        FinestreButton.ToolTipText = "Affianca Verticalmente"
        LayoutMdi(MdiLayout.TileVertical)
    End Sub
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click, AffiancaOrizz2.Click
        On Error Resume Next
        FinestreButton.Tag = 1
        FinestreButton.Image = My.Resources.TileWindowsHorizontallyHS
        FinestreButton.ToolTipText = "Affianca Orizzontalmente"
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        On Error Resume Next
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click, Chiuditutto2.Click
        On Error Resume Next
        FinestreButton.Tag = 4
        FinestreButton.Image = My.Resources.chiudi
        FinestreButton.ToolTipText = "Chiudi tutte"
        ' Closes one form per pass, then restarts the enumeration, because closing a form changes
        ' OpenForms while it is being enumerated. The loop ends when only one form remains. Every
        ' form whose Name is not "frmMain" is closed.
        Do While My.Application.OpenForms.Count > 1
            Dim ChildForm As Form
            For Each ChildForm In My.Application.OpenForms
                If ChildForm.Name <> "frmMain" Then
                    ChildForm.Close()
                    Exit For
                End If
            Next
        Loop
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        On Error Resume Next
        AboutBox1.ShowDialog()
    End Sub
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        On Error Resume Next
        ' Abbreviated day, day number, abbreviated month, two spaces, then 24-hour time.
        Orario.Text = Format(Now, "ddd dd MMM  HH:mm")
        ' Visualizza orario per vedere che è ancora attivo
        If eseguiupdate Then
            ' One-shot flag: it is cleared before CheckUpdate runs, so each request triggers only
            ' one check.
            eseguiupdate = False
            CheckUpdate()
        End If


        ' And binds tighter than Or. Downloads proceed when the weekday limit is on and today is
        ' not a weekend day, or when the limit is off (0).
        If PreferenzeGenerali.YahooTemporizzaLimitaFeriali And (Weekday(Now) <> vbSunday) And (Weekday(Now) <> vbSaturday) Or PreferenzeGenerali.YahooTemporizzaLimitaFeriali = 0 Then
            ' The window is built by appending the Dalle and Alle times to today's date, so it
            ' cannot span midnight. With 09:00 and 17:30, a tick at 18:00 does nothing.
            If PreferenzeGenerali.YahooTemporizzaLimitaIntervallo And Now >= CDate(CStr(Today) + " " + PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle) And Now <= CDate(CStr(Today) + " " + PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle) Or PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = 0 Then
                ' With 15 minutes and a last launch at 10:00, the next tick after 10:15 resets
                ' oralancio. This happens even when the repeat menu item is unchecked, in which
                ' case no download runs.
                If Now > DateAdd("n", PreferenzeGenerali.YahooTemporizzaCiclaMinuti, oralancio) Then
                    oralancio = Now
                    If Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked Then
                        EODDownload_Click(Nothing, Nothing)
                    End If
                    Application.DoEvents()
                End If
            End If
        End If
        'Sabato o domenica non fare lavorare l'eodmemorizer
        If PreferenzeGenerali.YahooTemporizzaLancioGiornaliero Then
            If (Weekday(Now) <> vbSunday) And (Weekday(Now) <> vbSaturday) Then
                If Format(Now, "HH:mm") = Format(CDate(PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle), "HH:mm") Then
                    ' The clock minute matches on many ticks, so eodagg latches. The first tick
                    ' sets it True (-1 in VB) and downloads. Later ticks in the same minute are
                    ' skipped. Any other minute clears it for the next day.
                    If eodagg <> -1 Then
                        eodagg = True
                        EODDownload_Click(Nothing, Nothing)
                        Application.DoEvents()
                    End If
                Else
                    eodagg = False
                End If
            End If
        End If
    End Sub
    Private Sub frmMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        Dim nometitolo As String
        Dim nomefile As String
        ' The list is rebuilt on every activation. The blank first entry allows no list to be
        ' selected.
        c_EODlista.Items.Clear()
        c_EODlista.Items.Add(" ")
        For Each nomefile In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            ' The +2 skips the folder separator and accounts for Mid being 1-based. The next line
            ' drops the 4-character ".lis" suffix, so "...\Liste Titoli Yahoo\FTSE.lis" becomes
            ' "FTSE".
            nometitolo = Mid(Trim(nomefile), Len(path_db & "Liste Titoli Yahoo") + 2)
            nometitolo = Mid(nometitolo, 1, Len(Trim(nometitolo)) - 4)
            c_EODlista.Items.Add(nometitolo)
        Next
        ' Reselects the saved list. The saved name is used as the text even if no matching file
        ' exists.
        c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli
    End Sub

    ' Mono takes a form out of OpenForms before FormClosed (and its Application.Exit raises no FormClosed): the layout is written at FormClosing.
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        On Error Resume Next


        ' Geometry is skipped while minimized, so the saved values describe a usable window.
        If Me.WindowState <> FormWindowState.Minimized Then
            SaveSetting(My.Application.Info.Title, "Settings", "MainLeft", Me.Left)
            SaveSetting(My.Application.Info.Title, "Settings", "MainTop", Me.Top)
            SaveSetting(My.Application.Info.Title, "Settings", "MainWidth", Me.Width)
            SaveSetting(My.Application.Info.Title, "Settings", "MainHeight", Me.Height)
        End If

        ' CheckState is stored for each bar, so its visibility can be restored on the next start.
        SaveSetting(My.Application.Info.Title, "Settings", "Toolbar", ToolBarToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Historicalbar", StoriciToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "EODbar", DownloadToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Tickerbar", TickerToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Statusbar", StatusBarToolStripMenuItem.CheckState)

        Dim nomefiledefault As String
        nomefiledefault = path_db & "Modelli\Default.alx"
        ' The old layout is deleted first, so the appending write below produces a fresh file.
        If My.Computer.FileSystem.FileExists(nomefiledefault) Then Kill(nomefiledefault)
        Dim i As Integer
        Dim Msg As String
        Msg = ""
        ' Writes one line per open form: Name, X, Y, Width, Height, then Child or NoChild, then
        ' the caption. Trim removes the leading space that Str gives positive numbers. The caption
        ' comes last because it may itself contain commas.
        For i = 0 To My.Application.OpenForms.Count - 1
            If IsNothing(My.Application.OpenForms(i).MdiParent) Then
                Msg = Msg & My.Application.OpenForms(i).Name & "," & Trim(Str(My.Application.OpenForms(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Height)) & ",NoChild," & My.Application.OpenForms(i).Text & vbNewLine
            Else
                Msg = Msg & My.Application.OpenForms(i).Name & "," & Trim(Str(My.Application.OpenForms(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Height)) & ",Child," & My.Application.OpenForms(i).Text & vbNewLine
            End If
        Next
        My.Computer.FileSystem.WriteAllText(nomefiledefault, Msg, True)

    End Sub

End Class
