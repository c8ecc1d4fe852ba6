' Runs the Winborsa update and Metastock import from the main form, keeps two toggles for the
' volume trading-system test in step with a preference, and opens a subscription web page. The
' update path checks that WINBORSA.EXE exists, starts it, and waits for the user to confirm the
' update is done. It then optionally shows the options dialog, imports the Metastock root and
' every subdirectory, and runs each enabled test in a fixed order. PreferenzeGenerali flags,
' stopaggstor, pbar1 and fscegli are shared with the rest of the form and are reset on both the
' normal and the error exit.
Imports BridaLor.MMain
Imports Microsoft.VisualBasic
Imports System.IO
Imports System
Imports Microsoft.Win32
Imports System.Math
Imports BridaLor.TSPersonalizz
Imports BridaLor.DefinizConsts
Imports BridaLor.InputBox
Imports BridaLor.InsSuccCancVar
Imports BridaLor.MetastockRead
Imports BridaLor.IBLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler and the menu handler below mirror each other: the toggled control sets the
    ''' other's Checked state and icon. The preference is always taken from EODTestTSVol.Checked, so
    ''' both paths store the same value.
    ''' </summary>
    Private Sub EODTestTSVol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EODTestTSVol.Click
        On Error Resume Next
        If EODTestTSVol.Checked = True Then
            EODTestTSVol.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = True
        Else
            EODTestTSVol.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSVol = EODTestTSVol.Checked
    End Sub

    Private Sub EffettuaIlTestSuiTSVolumiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSuiTSVolumiToolStripMenuItem.Click
        On Error Resume Next
        If EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = True Then
            EODTestTSVol.Image = My.Resources.CheckBoxHS
            EODTestTSVol.Checked = True
        Else
            EODTestTSVol.Image = My.Resources.UnCheckBoxHS
            EODTestTSVol.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSVol = EODTestTSVol.Checked
    End Sub
    Private Sub AggiornaWinborsa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AggiornaWinborsa.Click, AggiornaWinborsaButton.Click

        Dim f_opzioni As New f_opzioni
        Dim nd As Integer, numdir As Integer
        Dim dirs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

        Dim RetCode As Integer
        On Error Resume Next
        ' The executable path drops the last three characters of the Metastock folder and appends
        ' \WINBORSA.EXE, so "C:\WB\MS" becomes "C:\WB\WINBORSA.EXE". A missing updater only offers
        ' the subscription page and exits before any cursor or progress state is touched.
        If My.Computer.FileSystem.FileExists(Mid(PreferenzeGenerali.MetastockCartellaPrincipale, 1, Len(PreferenzeGenerali.MetastockCartellaPrincipale) - 3) & "\WINBORSA.EXE") = False Then
            If SeiSicuro("Base Dati e sistema di aggiornamento Winborsa MDC non presente sul computer, vuoi richiedere un Abbonamento o un periodo di Prova Gratuita del servizio ?") Then
                ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.dataservice.example/base-dati", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", vbNormalFocus)
            End If
            Exit Sub
        End If

        ' From here on, any error jumps to ErroreCaricamento, which undoes the status and progress
        ' changes made below.
        On Error GoTo ErroreCaricamento
        Dim psi As New System.Diagnostics.ProcessStartInfo(Mid(PreferenzeGenerali.MetastockCartellaPrincipale, 1, Len(PreferenzeGenerali.MetastockCartellaPrincipale) - 3) & "\WINBORSA.EXE")
        psi.WindowStyle = ProcessWindowStyle.Normal
        ' Dropping two characters keeps the trailing backslash, so "C:\WB\MS" gives the working
        ' directory "C:\WB\".
        psi.WorkingDirectory = Mid(PreferenzeGenerali.MetastockCartellaPrincipale, 1, Len(PreferenzeGenerali.MetastockCartellaPrincipale) - 2)
        psi.UseShellExecute = False
        ' Process.Start does not wait for the updater to exit. The Yes/No prompt below is the only
        ' point where the import waits for the update to finish.
        Process.Start(psi)
        Application.DoEvents()
        If MsgBox("Appena l'aggiornamento di Winborsa Miroto Data Client sarà completato, si potrà procedere con l'importazione dei Dati in Miroto, procedere ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Application.DoEvents()

        If PreferenzeGenerali.MetastockVisualizzaOpzioni Then
            ' ftipoprefer is set before the options dialog opens modally. The import then reads
            ' the PreferenzeGenerali flags as they stand after the dialog closes.
            ftipoprefer = 2
            f_opzioni.ShowDialog()
        End If

        If Not PreferenzeGenerali.MetastockCartellaPrincipale = "" Then

            CursorOff("Caricamento della Base Dati Metastock in corso ...")


            ' GetDirectories returns only the subdirectories, at every depth, not the folder
            ' itself, so the root is imported separately before the loop.
            dirs = My.Computer.FileSystem.GetDirectories(PreferenzeGenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
            numdir = dirs.Count

            ValBarraAvanzamento(1)

            Interrompi.Visible = True
            ' Interrompi is shown and stopaggstor cleared for the import. Both are restored after
            ' the loop and in the error handler.
            stopaggstor = False

            ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & PreferenzeGenerali.MetastockCartellaPrincipale & "  ..."
            RetCode = ImportaDirMS(PreferenzeGenerali.MetastockCartellaPrincipale, 1, 1, PreferenzeGenerali.MetastockCreaTitoli, PreferenzeGenerali.MetastockImportaDatiRecenti, PreferenzeGenerali.MetastockImportaDefinizioni, 0, "", "")
            ValBarraAvanzamento(1)
            ' Each subdirectory is imported only when YahooAzioniImporta is set, and the bar
            ' advances by 100/numdir, for example 25 per directory with four subdirectories. With
            ' no subdirectories the loop does not run, so nothing is divided by zero.
            For nd = 0 To numdir - 1
                If PreferenzeGenerali.YahooAzioniImporta Then
                    ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & dirs(nd) & "  ..."
                    RetCode = ImportaDirMS(dirs(nd), 1, 1, PreferenzeGenerali.MetastockCreaTitoli, PreferenzeGenerali.MetastockImportaDatiRecenti, PreferenzeGenerali.MetastockImportaDefinizioni, 0, "", "")
                    ValBarraAvanzamento(100 / numdir)
                End If
            Next
            ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
            Interrompi.Visible = False
            stopaggstor = False
            pbar1.Value = 0


            ' The tests run in this order: SL/TP, trendline, main TS, trailing stop loss, then
            ' volume TS. Each is gated by its own preference, and pbar1 is reset before it.
            If PreferenzeGenerali.YahooAzioniTestSLTP Then 'test dello stato degli SL e TP di tutti i segnali attivi
                PrintMsg("Test degli Stop Loss e Take Profit ...")
                TestSegnali()
            End If

            pbar1.Value = 0
            If PreferenzeGenerali.YahooAzioniTestPTL Then 'test della perforazione di tutte le Trendline attive
                PrintMsg("Test delle perforazioni Trendline ...")
                TestTrendline()
            End If

            ValBarraAvanzamento(50)

            If PreferenzeGenerali.YahooAzioniTestTSPr Then                      'test di tutti i TS attivi
                pbar1.Value = 0
                PrintMsg("Test del Trading System Principale ...")
                TestTS()
                ValBarraAvanzamento(100)
            End If

            If PreferenzeGenerali.YahooAzioniTestTSL Then                  'test di tutti i TSL attivi
                pbar1.Value = 0
                PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
                TestTSL()
                Application.DoEvents()
            End If

            If PreferenzeGenerali.YahooAzioniTestTSVol Then
                pbar1.Value = 0
                PrintMsg("Test di tutti i TS sui Volumi attivi in corso ...")
                TestTSVol()
                Application.DoEvents()
            End If

            ' The fired-alarms grid opens only when both the preference and flagallscattati are
            ' nonzero. The flag is then cleared so the grid does not reopen for alarms that were
            ' already shown.
            If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
                f_gridalarm.MdiParent = Me
                f_gridalarm.Show()
                f_gridalarm.LoadGrAllarmi()
                flagallscattati = False
                Application.DoEvents()
            End If

            fscegli = False
            ' This pairs with CursorOff above.
            CursorOn()

        End If

        Exit Sub
' The error handler leaves the same end state as the normal path: stop control hidden, stop flag
' cleared, bar at zero, fscegli false and cursor restored.
ErroreCaricamento:
        Interrompi.Visible = False
        stopaggstor = False
        pbar1.Value = 0
        fscegli = False
        ' CursorOn rewrites the status bar, so it runs before the failure is written there.
        CursorOn()
        ToolStripStatusLabel.Text = "Caricamento della Base Dati Metastock non completato."
        MsgBox("Errore durante l'aggiornamento o il caricamento della Base Dati Metastock: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' This handler and the next one are identical: they open the subscription page through
    ''' ShellExecute. The working directory is the root of the application's drive, for example
    ''' "D:\" when the program runs from D:\.
    ''' </summary>
    Private Sub RichiediAbbonamentoDati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichiediAbbonamentoDati.Click
        On Error Resume Next
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.dataservice.example/base-dati", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", vbNormalFocus)
    End Sub

    Private Sub RichiediAbbonamentoDati2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichiediAbbonamentoDati2.Click
        On Error Resume Next
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.dataservice.example/base-dati", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", vbNormalFocus)
    End Sub
End Class

''' <summary>
''' A ToolStripMenuItem that carries a public View field; the code shown here neither sets nor reads
''' it.
''' </summary>
Class MenuItemView
    Inherits ToolStripMenuItem

    Public View As View

End Class
