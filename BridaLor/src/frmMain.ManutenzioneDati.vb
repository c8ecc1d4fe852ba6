' Menu and toolbar handlers of the main MDI form for database upkeep, option dialogs and data
' download. Compaction stops the three timers, closes child windows and all connections, compacts
' into a temporary file that is copied back over the data database, reopens both connections,
' updates the schema and then re-enables the timers. The deletion items all open the one default
' f_elimina instance and differ only in the caption written to listacanc. Most option items open a
' new f_opzioni modally after setting the shared ftipoprefer value. Paired toolbar and menu
' checkboxes are kept in step and copied into PreferenzeGenerali, whose flags then decide which
' tests run after a Yahoo or Metastock download.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Dichiarazioni"
#End Region

#Region "Gestione Database Dati"

    ' *******************************************************************************
    ' SUB Click sul menu da cui è possibile Compattare il DB
    ' *******************************************************************************
    Public Sub CompattaIlDatabaseCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompattaIlDatabaseCorrenteToolStripMenuItem.Click
        ' Every error in this handler is skipped. The only failure reports are the explicit
        ' Err.Number checks below, and a failed step simply falls through to the next one.
        On Error Resume Next

        ' The timers are stopped first because Application.DoEvents below lets pending messages
        ' run, and a timer tick could otherwise run while the connections are closed and the
        ' database file is being replaced.
        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False


        ' CursorOff shows the given message; MMain.CursorOn near the end of the handler is its
        ' counterpart.
        MMain.CursorOff("Compattazione del DataBase Dati di Miroto in corso ...")
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim fff As Windows.Forms.Form

        ' Closes each MDI child except those whose caption's first 34 characters equal the text
        ' below, which is exactly 34 characters long. A caption that starts with that phrase and
        ' goes on with more text is still kept open.
        For Each fff In Me.MdiChildren
            If Mid(fff.Text, 1, 34) <> "Funzioni Avanzate di Cancellazione" Then
                fff.Close()
            End If
        Next

        ' Called with Nothing for both arguments, so that handler must not depend on sender or e.
        Call CloseAllToolStripMenuItem_Click(Nothing, Nothing)

        ' All connections are closed before compacting, since Jet cannot compact a database that
        ' is still open.
        MMain.CloseAllConn()
        Application.DoEvents()

        ' Compatta 
        Dim obcompact As New JRO.JetEngine         ' definisce l'oggetto che effettura la compattazione
        Err.Clear()
        ' Only the file in name_db2 is compacted, and the output goes to path_db & "new.mdb". The
        ' source is not written by the compaction itself, and name_db is only reopened further
        ' down.
        obcompact.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path_db & "new.mdb;Jet OLEDB:Engine Type=4")
        ' FileCopy replaces the original only when the compaction raised no error, so a failed run
        ' leaves the original file as it was.
        If Err.Number = 0 Then
            FileCopy(path_db & "new.mdb", name_db2)
        Else
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Compattazione non riuscita del Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            ' Told here, so that the checks below do not read it as a database not found.
            Err.Clear()
        End If
        ' The temporary file is removed on both paths. If compaction failed and the file was never
        ' created, the error raised by Kill is skipped.
        Kill(path_db & "new.mdb")

        ' Riapri connessioni con dbase compattato
        DBConnessione = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db & ";Jet OLEDB:Database Password=" & PWDDB)
        ' Reopens the password-protected name_db connection in DBConnessione. Error 5 is treated
        ' as a missing database and ends the whole program with End.
        DBConnessione.Open()

        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            End
        End If

        ' The name_db2 connection, now on the compacted file, is opened without a password.
        DBConnessione2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        DBConnessione2.Open()

        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            End
        End If

        ' Runs only after both connections are open again, so the field check works on the
        ' reopened database.
        MMain.TestDBDATIFields()    ' implementa campi presenti nel db passato alla struttura piu recente del db

        MMain.CursorOn()

        Windows.Forms.Cursor.Current = Cursors.Default

        ' fscegli is reset to 0 here, as at the end of StoricalDownload_Click and Metastock_Click.
        fscegli = 0

        ' timer1 is always re-enabled. The other two timers are not restored to their earlier
        ' state. They are set again from AggiornaDaExcelButton and the ticker menu item's check state.
        timer1.Enabled = True

        ' TimerExcel follows the AggiornaDaExcelButton check: checked gives True, unchecked gives
        ' False.
        If AggiornaDaExcelButton.Checked = True Then TimerExcel.Enabled = True Else TimerExcel.Enabled = False

        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If

    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Click
        On Error Resume Next

        ' f_elimina is the form's default instance, so every deletion menu item reuses the same
        ' window. Assigning MdiParent each time keeps it inside this MDI form.
        f_elimina.MdiParent = Me
        ' The text placed in listacanc is the only thing that distinguishes this request from the
        ' other deletion items below.
        f_elimina.listacanc.Text = "SVUOTA IL DATABASE DATI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        ' Same shared window as the full clear, opened with the historical-data caption instead.
        f_elimina.listacanc.Text = "ELIMINA DATI STORICI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub EliminaTuttiIDatiDiOggiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiIDatiDiOggiToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA DATI ODIERNI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub FunzioniCancellazionePortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FunzioniCancellazionePortToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA PORTAFOGLI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        ' The caption contains an accented letter, so any comparison against it has to use exactly
        ' this spelling.
        f_elimina.listacanc.Text = "ELIMINA ENTITÀ GRAFICHE"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub EliminaTuttiGliAllarmiScattatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA ALLARMI SCATTATI"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' *******************************************************************************
    Private Sub EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Click
        On Error Resume Next

        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA SL E TP"
        f_elimina.Show()
    End Sub

    ' *******************************************************************************
    ' SUB Click sul menu da cui è possibile visualizzare un Form con la grglia per
    ' la modifica e visualizzazione dei titoli 
    ' *******************************************************************************
    Private Sub GrigliaPerLEditDiTuttiITitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        ' Uses the default instance of f_gridtitoli. The handler has no Handles clause, so it runs
        ' only when attached with AddHandler or called directly.
        f_gridtitoli.MdiParent = Me
        f_gridtitoli.Show()
    End Sub

    ' *******************************************************************************
    ' SUB Click sul menu da cui è possibile visualizzare un Form con la grglia per
    ' la modifica e visualizzazione degli allarmi
    ' *******************************************************************************
    Private Sub Allarmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Allarmi.Click, VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Click

        On Error Resume Next

        ' Handles both the Allarmi button and the triggered-alarm menu item, so both show the same
        ' default f_gridalarm instance.
        f_gridalarm.MdiParent = Me
        f_gridalarm.Show()

    End Sub

    ' *******************************************************************************
    ' SUB Click sul menu da cui è possibile visualizzare un Form per la modifica
    ' e visualizzazione di una scheda che acconsente l'impostazione di determinate
    ' proprietà per uno specifico titolo
    ' *******************************************************************************
    Private Sub ImpostaLeProprietàDeiTitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new f_proptitoli is created on each call and shown modally, so nothing kept in the
        ' form survives between openings. Like the grid handler above, this one has no Handles
        ' clause.
        Dim fProp As New f_proptitoli
        On Error Resume Next

        fProp.ShowDialog()
    End Sub

#End Region

#Region "Menu in Procedura Opzioni ..."

    ' ****************************************************************************************
    ' SUB Click sul menu da cui è possibile visualizzare il form delle opzioni
    ' ****************************************************************************************
    Private Sub StoricalOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoricalOption.Click

        ' A fresh f_opzioni is created each time, and the value in the shared ftipoprefer when
        ' ShowDialog runs is the one the dialog sees. StoricalOption, EODOption,
        ' OptionsToolStripMenuItem and PreferenzeSuiDatiOdierni all use 1, while the other option
        ' handlers use 2, 3, 4, 5, 7 and 8.
        Dim fstor As New f_opzioni
        On Error Resume Next

        ftipoprefer = 1
        fstor.ShowDialog()

    End Sub

    Private Sub EODOption_Click(sender As Object, e As EventArgs) Handles EODOption.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ftipoprefer = 1
        fstor.ShowDialog()

    End Sub

    Private Sub EODTestSLTP_Click(sender As Object, e As EventArgs) Handles EODTestSLTP.Click
        On Error Resume Next

        ' Reads the Checked state the button has when Click runs and mirrors it onto the menu
        ' item. Setting Checked from code does not raise Click, so the paired menu handler is not
        ' triggered and no loop forms.
        If EODTestSLTP.Checked = True Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = False
        End If

        ' Stored from the toolbar button, which by now matches the menu item. The download
        ' handlers test this value with <> 0 to decide whether TestSegnali runs.
        PreferenzeGenerali.YahooAzioniTestSLTP = EODTestSLTP.Checked
    End Sub

    Private Sub EODTestPTL_Click(sender As Object, e As EventArgs) Handles EODTestPTL.Click
        On Error Resume Next
        If EODTestPTL.Checked = True Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = False
        End If

        ' Read by the download handlers to decide whether TestTrendline runs.
        PreferenzeGenerali.YahooAzioniTestPTL = EODTestPTL.Checked

    End Sub

    Private Sub EODTestTS_Click(sender As Object, e As EventArgs) Handles EODTestTS.Click
        On Error Resume Next
        If EODTestTS.Checked = True Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = False
        End If

        ' Decides whether TestTS runs after a download.
        PreferenzeGenerali.YahooAzioniTestTSPr = EODTestTS.Checked
    End Sub

    Private Sub EODCicla_Click(sender As Object, e As EventArgs) Handles EODCicla.Click
        On Error Resume Next
        ' Unlike the test toggles, the cycle toggle changes no image. It enables the minutes box
        ' and its label only while cycling is on.
        If EODCicla.Checked = True Then
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If

        ' YahooTemporizzaCicla is set from EODCicla.Checked both here and in the mirrored menu
        ' handler below.
        PreferenzeGenerali.YahooTemporizzaCicla = EODCicla.Checked
    End Sub

    Private Sub RipetiCiclicamenteIlDownloadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RipetiCiclicamenteIlDownloadToolStripMenuItem.Click
        On Error Resume Next

        ' Mirror of EODCicla_Click: it copies the menu state to the toolbar button and enables or
        ' disables the minutes controls the same way.
        If RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True Then
            EODCicla.Checked = True
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            EODCicla.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If

        PreferenzeGenerali.YahooTemporizzaCicla = EODCicla.Checked
    End Sub

    Private Sub EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Click
        On Error Resume Next

        ' This mirrors EODTestSLTP_Click the other way round. The menu item and toolbar button
        ' must always show the same state.
        If EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EODTestSLTP.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EODTestSLTP.Checked = False
        End If

        PreferenzeGenerali.YahooAzioniTestSLTP = EODTestSLTP.Checked
    End Sub

    Private Sub EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Click
        On Error Resume Next
        ' Menu-side mirror of EODTestPTL_Click, keeping the toolbar image and check in step with
        ' the menu.
        If EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EODTestPTL.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EODTestPTL.Checked = False
        End If

        PreferenzeGenerali.YahooAzioniTestPTL = EODTestPTL.Checked
    End Sub

    Private Sub EffettuaIlTestSuiTradingSystemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Click
        On Error Resume Next

        ' Menu-side mirror of EODTestTS_Click; the preference is again taken from the toolbar
        ' button.
        If EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EODTestTS.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EODTestTS.Checked = False
        End If

        PreferenzeGenerali.YahooAzioniTestTSPr = EODTestTS.Checked
    End Sub

    Private Sub t_EODminuti_TextChanged(sender As Object, e As EventArgs) Handles t_EODminuti.TextChanged
        On Error Resume Next

        ' Val parses the leading number, so "15" gives 15, "15 min" gives 15 and an empty or
        ' non-numeric text gives 0. While nochangemin is True, the text changes without updating
        ' the preference.
        If Not nochangemin Then PreferenzeGenerali.YahooTemporizzaCiclaMinuti = Val(t_EODminuti.Text)
    End Sub

    Private Sub c_EODlista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles c_EODlista.SelectedIndexChanged
        On Error Resume Next

        ' The selected list name is saved here. The same combo text is also passed to
        ' ListTitoli2Vett by both the EOD download and the historical download.
        PreferenzeGenerali.YahooEODListaTitoli = c_EODlista.Text
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ftipoprefer = 1
        fstor.ShowDialog()

    End Sub

    ' ****************************************************************************************
    ' SUB Click sul menu da cui è possibile visualizzare una finestra con le opzioni 
    ' di visualizzazione  o nascondimento di alcune caratteristiche dei dati odierni
    ' ****************************************************************************************
    Private Sub PreferenzeSuiDatiOdierniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeSuiDatiOdierniToolStripMenuItem.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ftipoprefer = 1
        fstor.ShowDialog()

    End Sub

#End Region

#Region "Gestione di Download dei Dati"

    ' ****************************************************************************************
    ' SUB Click sul menu da cui è possibile eseguire un aggiornamento dei dati odierni
    ' da internet !
    ' ****************************************************************************************
    Private Sub EODDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODDownload.Click, ScaricaToolStripMenuItem.Click
        ' Both the toolbar button and the menu item run the same download sequence.
        ScaricaEOD()
    End Sub

    Private Sub ScaricaEOD()
        On Error Resume Next
        ' Fills Lista2DownloadEOD and NumTitoliEOD from the list chosen in c_EODlista before
        ' DownloadPageYahooEOD runs, so the download works on that list.
        Call MMain.ListTitoli2Vett(Lista2DownloadEOD, NumTitoliEOD, c_EODlista.Text)
        Call MMain.DownloadPageYahooEOD()
        ' DoEvents lets the window repaint and process input between long steps.
        Application.DoEvents()

        ' The follow-up tests run in a fixed order: stop loss and take profit, trendline breaks,
        ' main trading system, trailing stop loss, then volume systems. Each has its own flag, and
        ' any nonzero value enables it. pbar1 is reset before every step except the main trading
        ' system test.
        If PreferenzeGenerali.YahooAzioniTestSLTP <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test degli Stop Loss e Take Profit ...")
            Call TestSegnali()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestPTL <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test delle perforazioni Trendline ...")
            Call TestTrendline()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSPr <> 0 Then
            Call PrintMsg("Test del Trading System Principale ...")
            Call TestTS()

            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSL <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
            Call TestTSL()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSVol <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i TS sui Volumi attivi in corso ...")
            Call TestTSVol()
            Application.DoEvents()
        End If

        ' And evaluates both sides. The grid opens only when the preference and flagallscattati
        ' are both nonzero, so values of 1 and 0 skip it. Clearing flagallscattati afterwards
        ' means a later run opens the grid only if the flag is set again.
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            ' LoadGrAllarmi is called after Show on every run, whether or not the grid was already
            ' open.
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniElimina <> 0 Then
            Call PrintMsg("Eliminazione delle pagine TXT ...")
            On Error Resume Next
            ' Kill accepts wildcards and deletes every file in path_htm that matches YAHOO*.TXT.
            ' When no file matches, the error is skipped.
            Kill(path_htm & "YAHOO*.TXT")
            Application.DoEvents()
        End If

        Call PrintMsg("Fine Elaborazione !")

        ' CursorOn is reached at the end of every run, whichever steps were skipped.
        Call CursorOn()

    End Sub
    ' ****************************************************************************************
    ' SUB Click sul menu da cui è possibile eseguire un aggiornamento dei dati storici
    ' da internet !
    ' ****************************************************************************************
    Private Sub StoricalDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoricalDownload.Click, ScaricaDaYahooToolStripMenuItem.Click
        On Error Resume Next

        ' Uses the same list selector as the EOD path, but fills Lista2DownloadStorici and
        ' NumTitoliStorici for DownloadPageYahooStorici.
        Call MMain.ListTitoli2Vett(Lista2DownloadStorici, NumTitoliStorici, c_EODlista.Text)
        Call MMain.DownloadPageYahooStorici()
        Application.DoEvents()

        ' From here the follow-up steps match ScaricaEOD step for step. A change to one sequence
        ' needs the same change here and in Metastock_Click to keep them alike.
        If PreferenzeGenerali.YahooAzioniTestSLTP <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test degli Stop Loss e Take Profit ...")
            Call TestSegnali()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestPTL <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test delle perforazioni Trendline ...")
            Call TestTrendline()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSPr <> 0 Then
            Call PrintMsg("Test del Trading System Principale ...")
            Call TestTS()

            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSL <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
            Call TestTSL()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSVol <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i TS sui Volumi attivi in corso ...")
            Call TestTSVol()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If


        If PreferenzeGenerali.YahooAzioniElimina <> 0 Then
            Call PrintMsg("Eliminazione delle pagine TXT ...")
            On Error Resume Next
            Kill(path_htm & "YAHOO*.TXT")
            Application.DoEvents()
        End If

        Call PrintMsg("Fine Elaborazione !")

        Call CursorOn()


        ' Unlike ScaricaEOD, this path also resets fscegli.
        fscegli = 0

    End Sub

    ' ****************************************************************************************
    ' SUB Click sul menu da cui è possibile eseguire un aggiornamento dei dati storici
    ' che ci giungono per merito di un programma leader di analisi tecnica di terzi: 
    ' MetaStock della Reuters !
    ' ****************************************************************************************
    Private Sub Metastock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Metastock.Click, ImportaStoriciDaFileMetastockToolStripMenuItem.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' The options dialog is shown with ftipoprefer 2 only when MetastockVisualizzaOpzioni is
        ' nonzero, so the folder read just below can be changed right before the import.
        If PreferenzeGenerali.MetastockVisualizzaOpzioni <> 0 Then
            ftipoprefer = 2

            fstor.ShowDialog()

        End If

        ' An empty main folder ends the handler before CursorOff is called, so no CursorOn is
        ' needed on that path.
        If PreferenzeGenerali.MetastockCartellaPrincipale = "" Then Exit Sub
        Call CursorOff("Caricamento della Base Dati Metastock in corso ...")

        Dim es As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim i As Integer, numdirfile As Integer, exec As Integer


        ' Collects every subdirectory at any depth. The main folder itself is not in this list,
        ' which is why it is imported separately first.
        es = My.Computer.FileSystem.GetDirectories(PreferenzeGenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
        numdirfile = es.Count

        Call ValBarraAvanzamento(1)
        Interrompi.Visible = True
        ' stopaggstor is cleared before the import and again after it, so a stop request from
        ' Interrompi_Click does not carry over to a later run.
        stopaggstor = 0

        ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & PreferenzeGenerali.MetastockCartellaPrincipale & "  ..."
        ' The main folder is imported with the same creation and import flags as each
        ' subdirectory.
        exec = MMS2Mom.ImportaDirMS(PreferenzeGenerali.MetastockCartellaPrincipale, 1, 1, PreferenzeGenerali.MetastockCreaTitoli, PreferenzeGenerali.MetastockImportaDatiRecenti, PreferenzeGenerali.MetastockImportaDefinizioni, 0, "", "")
        Call ValBarraAvanzamento(1)

        ' With no subdirectories numdirfile is 0 and the loop body never runs, so 100 / numdirfile
        ' is never evaluated with a zero divisor.
        For i = 0 To numdirfile - 1

            ' Each subdirectory is imported only when YahooAzioniImporta is nonzero, while the
            ' main folder above is imported regardless.
            If PreferenzeGenerali.YahooAzioniImporta <> 0 Then
                ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & es(i) & "  ..."
                exec = MMS2Mom.ImportaDirMS(es(i), 1, 1, PreferenzeGenerali.MetastockCreaTitoli, PreferenzeGenerali.MetastockImportaDatiRecenti, PreferenzeGenerali.MetastockImportaDefinizioni, 0, "", "")
                ' Advances by 100 / numdirfile per directory, so 4 subdirectories add 25 each and
                ' reach 100 after the last one.
                Call ValBarraAvanzamento(100 / numdirfile)
            End If

        Next

        ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
        Interrompi.Visible = False
        stopaggstor = 0
        pbar1.Value = 0

        ' The tests follow the same order as after a Yahoo download, with extra
        ' ValBarraAvanzamento calls at 50 after the trendline test and at 100 after the main
        ' trading system test.
        If PreferenzeGenerali.YahooAzioniTestSLTP <> 0 Then
            Call PrintMsg("Test degli Stop Loss e Take Profit ...")
            Call TestSegnali()
        End If

        pbar1.Value = 0
        If PreferenzeGenerali.YahooAzioniTestPTL <> 0 Then
            Call PrintMsg("Test delle perforazioni Trendline ...")
            Call TestTrendline()
        End If

        Call ValBarraAvanzamento(50)


        If PreferenzeGenerali.YahooAzioniTestTSPr <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test del Trading System Principale ...")
            Call TestTS()
            Call ValBarraAvanzamento(100)
        End If

        If PreferenzeGenerali.YahooAzioniTestTSL <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
            Call TestTSL()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.YahooAzioniTestTSVol <> 0 Then
            pbar1.Value = 0
            Call PrintMsg("Test di tutti i TS sui Volumi attivi in corso ...")
            Call TestTSVol()
            Application.DoEvents()
        End If

        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If

        ' fscegli is reset before CursorOn, as in StoricalDownload_Click.
        fscegli = 0
        Call CursorOn()


    End Sub

#End Region

#Region "Gestione delle Opzioni Generali"

    Private Sub Interrompi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Interrompi.Click
        On Error Resume Next

        ' -1 marks a stop request. Metastock_Click sets it back to 0 both before and after an
        ' import.
        stopaggstor = -1
    End Sub

    ' ****************************************************************************************
    ' ****************************************************************************************
    Private Sub PreferenzeMetastock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeMetastock.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' Same pattern as the other option handlers, with ftipoprefer 2, which is also the value
        ' Metastock_Click uses before its import.
        ftipoprefer = 2
        fstor.ShowDialog()

    End Sub

    ' ****************************************************************************************
    ' ****************************************************************************************
    Private Sub PreferenzeExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeExcel.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' Excel preferences use ftipoprefer 3; a new dialog is created on each click.
        ftipoprefer = 3
        fstor.ShowDialog()

    End Sub
    ' ****************************************************************************************
    ' ****************************************************************************************
    Private Sub PreferenzeGraficiAvanzati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeGraficiAvanzati.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' Advanced chart preferences use ftipoprefer 4.
        ftipoprefer = 4
        fstor.ShowDialog()
    End Sub

    ' ****************************************************************************************
    ' ****************************************************************************************
    Private Sub PreferenzeDeiGraficiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeDeiGraficiToolStripMenuItem.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' General chart preferences use ftipoprefer 5.
        ftipoprefer = 5
        fstor.ShowDialog()
    End Sub

    Private Sub PreferenzeAllarmi_Click(sender As Object, e As EventArgs) Handles PreferenzeAllarmi.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' Alarm preferences use ftipoprefer 7.
        ftipoprefer = 7
        fstor.ShowDialog()
    End Sub

    Private Sub PreferenzeVisualizzazioni_Click(sender As Object, e As EventArgs) Handles PreferenzeVisualizzazioni.Click

        Dim fstor As New f_opzioni
        On Error Resume Next

        ' View preferences use ftipoprefer 8, the highest value set in these handlers.
        ftipoprefer = 8
        fstor.ShowDialog()

    End Sub

#End Region

End Class
