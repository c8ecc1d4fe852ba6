' The frmMain partial class handles the main window's toolbar and menu clicks. Those handlers open
' chart, list, archive, option and analysis forms, run the trailing-stop and volume tests, search
' a Metastock folder tree by date and price, make and restore zip backups, and derive or export
' Yahoo tickers from the Titoli table. Much of the work goes through shared module state
' (DBConnessione2, PreferenzeGenerali, rntitolo, windowsMove, ftipoprefer, ftipolistey,
' flagallscattati, cmdsql), which other forms and routines read after these handlers set it. Long
' jobs sit between CursorOff and CursorOn and report progress through pbar1 or
' ValBarraAvanzamento. Two split buttons keep the last chosen action in their Tag and replay it
' when clicked. Most handlers use On Error Resume Next, so a failing step is skipped and the
' handler carries on.
Imports BridaLor.ModMain
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports MSXML2
Imports Microsoft.Office.Interop
Imports System
Imports System.IO
Imports System.ComponentModel

Imports System.ComponentModel.Design
Imports BridaLor.MMain
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Toolstrip"

    ''' <summary>
    ''' Opens a chart for the ticker clicked in the ticker bar. The ticker is the item text up to
    ''' its first space: for "ENI 12.3", InStr gives 4, Mid(...,1,4) gives "ENI " and Trim gives
    ''' "ENI". With no space, InStr returns 0 and Mid(...,1,0) gives an empty string, so the lookup
    ''' searches for an empty ticker.
    ''' </summary>
    Private Sub TickerToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TickerToolStrip.ItemClicked
        On Error Resume Next
        Dim rntitoloclicked As Long
        Dim dsClicked As DataSet
        Dim cmdClicked As OleDbCommand
        Dim adClicked As OleDbDataAdapter
        Dim grafico As f_grafse


        Dim lstr As String = Trim(Mid(e.ClickedItem.Text, 1, InStr(e.ClickedItem.Text, " ")))  'estrae solo il ticker cliccato
        rntitoloclicked = 0

        cmdClicked = New OleDbCommand
        cmdClicked.Connection = DBConnessione2
        cmdClicked.CommandType = CommandType.Text
        ' The column searched is whatever TickerBarTickerVisualizzato names, so it must be the
        ' same ticker column whose values the bar displays. The ticker value goes in as a
        ' parameter. OleDb binds "?" markers by position, so the "@Ticker" name plays no part in
        ' matching.
        cmdsql = "SELECT RN FROM Titoli WHERE " & Trim(PreferenzeGenerali.TickerBarTickerVisualizzato) & "=? "
        cmdClicked.CommandText = cmdsql
        cmdClicked.Parameters.AddWithValue("@Ticker", lstr)
        adClicked = New OleDbDataAdapter
        adClicked.SelectCommand = cmdClicked
        dsClicked = New DataSet
        adClicked.Fill(dsClicked)

        ' When no row matches, rntitoloclicked stays 0 and no chart is opened.
        If dsClicked.Tables(0).Rows.Count > 0 Then
            rntitoloclicked = dsClicked.Tables(0).Rows(0).Item(0)
        End If
        If rntitoloclicked <> 0 Then
            ' The shared rntitolo is assigned before f_grafse is created and shown, and the chart
            ' form is not given the record number any other way here.
            rntitolo = rntitoloclicked
            grafico = New f_grafse
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then
                grafico.MdiParent = Me
            End If
            ' Preferences are stored as numbers, so any nonzero value turns each option on.
            If PreferenzeGenerali.GraficoOnTop <> 0 Then grafico.TopMost = True Else grafico.TopMost = False
            ' Set just before Show, in the same way as in the Metastock search handler.
            windowsMove = -1
            grafico.Show()

        End If

        dsClicked = Nothing
        adClicked = Nothing
        cmdClicked = Nothing

    End Sub

#End Region


    ''' <summary>
    ''' Uses the default form instance, so repeated clicks bring back the same video-course window
    ''' instead of opening new ones.
    ''' </summary>
    Private Sub VideocorsoMultimediale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideocorsoMultimediale.Click
        On Error Resume Next
        f_videocorso.MdiParent = Me
        f_videocorso.Show()

    End Sub

#Region "TestTSL"


    ''' <summary>
    ''' This menu item and the EODTestTSL button mirror each other. The menu item's state is copied
    ''' to the button, and the preference is then read from the button, so both handlers write the
    ''' same value.
    ''' </summary>
    Private Sub EffettuaIlTestSuiTrailingStopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSuiTrailingStopToolStripMenuItem.Click
        On Error Resume Next
        If EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked Then
            EODTestTSL.Image = My.Resources.CheckBoxHS
            EODTestTSL.Checked = True
        Else
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            EODTestTSL.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSL = EODTestTSL.Checked

    End Sub

    Private Sub EODTestTSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODTestTSL.Click
        On Error Resume Next
        ' Setting the menu item's Checked from code does not raise its Click event, so the two
        ' handlers do not call each other in a loop.
        If EODTestTSL.Checked Then
            EODTestTSL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = True
        Else
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSL = EODTestTSL.Checked

    End Sub

    Private Sub TestTrailinStopLoss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestTrailinStopLoss.Click
        On Error Resume Next

        ' Progress is set to 5 and DoEvents is called so the status message and bar are painted
        ' before TestTSL holds the UI thread.
        CursorOff("Test di tutti i Trailing Stop Loss attivi in corso ...")
        pbar1.Value = 5
        Application.DoEvents()

        TestTSL()
        pbar1.Value = 100

        ' The alarm grid opens only when the preference asks for it and flagallscattati is nonzero
        ' after the test. The flag is then reset to 0, so a later run that sets nothing does not
        ' reopen the grid.
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If

        PrintMsg("Fine Elaborazione !")
        CursorOn()


    End Sub

#End Region

    ''' <summary>
    ''' Each click creates a separate DEMA backtest window that is not an MDI child.
    ''' </summary>
    Private Sub AnalisiBacktestDEMA_Click(sender As System.Object, e As System.EventArgs) Handles AnalisiBacktestDEMA.Click
        Dim Form_DEMA As New f_DEMA
        Form_DEMA.Show()


    End Sub

#Region "SSC"
    ''' <summary>
    ''' Searches a Metastock folder tree for a security by date and price, then charts it if one is
    ''' found. The root folder is scanned first, then every subfolder at any depth. Scanning stops
    ''' early once oktrovatoms becomes nonzero.
    ''' </summary>
    Private Sub CercaSuMSConPrezzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaSuMSConPrezzo.Click


        Dim plm, oknow As Integer
        ' Both globals are cleared first, so a nonzero value after the scan can only come from
        ' this search.
        oktrovatoms = 0
        rntitolo = 0

        ''rintraccia DB in directory
        Dim FilbFolderBrowser1 = New FolderBrowserDialog

        With FilbFolderBrowser1
            .Description = "Apri una cartella contenente dei File Metastock ..."
            .SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
            .ShowNewFolderButton = False

        End With

        If FilbFolderBrowser1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The chosen folder is saved as a preference at once, even if the inputs that follow
            ' are cancelled.
            PreferenzeGenerali.MetastockCartellaPrincipale = FilbFolderBrowser1.SelectedPath

            Dim ret As Integer
            Dim Esit As String = ""
            Dim Esitp As String = ""

            ' InputBox returns an empty string on Cancel, and that empty value is still passed to
            ' the scan. The date defaults to today in dd/MM/yy form.
            Esit = InputBox("Digitare la Data al cui prezzo cercare il Titolo nell'Archivio in formato Metastock :", PGLABEL, Format(Now, "dd/MM/yy"))
            Esitp = InputBox("Digitare il prezzo per cui cercare il Titolo nell'Archivio in formato Metastock (usare il punto per separare i decimali):", PGLABEL, "0.0")

            If PreferenzeGenerali.MetastockCartellaPrincipale <> "" Then
                CursorOff("Scansione della Base Dati Metastock in corso ...")
                Dim dirs = My.Computer.FileSystem.GetDirectories(
                    PreferenzeGenerali.MetastockCartellaPrincipale,
                    FileIO.SearchOption.SearchAllSubDirectories, "*")

                ' The count covers every subfolder found recursively, and it sizes the progress
                ' steps below.
                plm = dirs.Count
                ValBarraAvanzamento(1)
                Interrompi.Visible = True
                stopaggstor = 0

                ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & PreferenzeGenerali.MetastockCartellaPrincipale & "  ..."
                ' The root itself is not in dirs, so it is scanned separately and always.
                ret = ScanDirMS(PreferenzeGenerali.MetastockCartellaPrincipale, 1, 1, Esit, Esitp)
                ValBarraAvanzamento(1)

                ' Subfolders are scanned only while YahooAzioniImporta is true. With no subfolders
                ' (plm = 0) the loop body never runs, so 100 / plm is never evaluated.
                For oknow = 0 To plm - 1
                    If oktrovatoms <> 0 Then Exit For
                    If PreferenzeGenerali.YahooAzioniImporta Then
                        ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & dirs(oknow) & "  ..."
                        ret = ScanDirMS(dirs(oknow), 1, 1, Esit, Esitp)
                        ' Each subfolder adds an equal share of the bar: for example, 4 subfolders
                        ' add 25 each.
                        ValBarraAvanzamento(100 / plm)
                    End If
                Next

                ToolStripStatusLabel.Text = "Fine Scansione della Base Dati Metastock ..."
                Interrompi.Visible = False
                stopaggstor = 0
                fscegli = False
                CursorOn()

            End If

            ' Reached only after OK in the folder dialog. A chart opens only if the scan left
            ' rntitolo nonzero.
            If rntitolo <> 0 Then
                Dim grafico As New f_grafse
                ' Here the preferences are tested as Booleans. Any nonzero value counts as True,
                ' matching the "<> 0" tests used in the ticker-bar handler.
                If PreferenzeGenerali.GraficoMDIChild Then
                    grafico.MdiParent = Me
                End If
                If PreferenzeGenerali.GraficoOnTop Then grafico.TopMost = True Else grafico.TopMost = False
                windowsMove = -1  'fa in modo che nel Form titoli successivo si posizionerà
                grafico.Show()

            End If

        End If

    End Sub


    Private Sub GestioneDelleOpzioniInternazionaliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneDelleOpzioniInternazionaliToolStripMenuItem.Click

        ' Modal, so the international options are closed before the menu handler returns.
        Dim impint As New f_impint
        impint.ShowDialog()

    End Sub

#End Region

#Region "Backup"

    ''' <summary>
    ''' Writes a zip backup of the archives to a file the user chooses. The default name carries the
    ''' current time in yyyyMMdd_HHmm form, so backups sort by time.
    ''' </summary>
    Private Sub ToolStripMenuCreaBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCreaBackup.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        Dim fnbackup As String
        On Error Resume Next
        SaveFileDialog1.Title = "Salva tutti gli Archivi di Miroto su File di Backup ..."
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "zip"
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.Filter = "File di Backup Compresso (*.zip)|*.zip"

        SaveFileDialog1.FileName = "BackupBridaLor_" & Format(Now, "yyyyMMdd_HHmm") & ".zip"
        If SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fnbackup = SaveFileDialog1.FileName
            ' The user has already confirmed overwriting in the dialog, so any existing file is
            ' deleted before CreaBackupZip writes a new one.
            If My.Computer.FileSystem.FileExists(fnbackup) Then
                Kill(fnbackup)
            End If
            CreaBackupZip(fnbackup, 0)
        End If

    End Sub
#End Region

#Region "Analisi e reports"
    ''' <summary>
    ''' Runs the same relative-strength calculation as the AnalisiForzaRelativa and
    ''' ForzaRelativaButton handlers, ignoring errors.
    ''' </summary>
    Private Sub GeneraFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        CalcolaForzaRelativa()

    End Sub

#End Region

#Region "BackupRestore"

    Private Sub ToolStripMenuRipristinaBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRipristinaBackup.Click
        Dim fnbackup As String
        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.Title = "Ripristina File Zip di Backup ..."
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.DefaultExt = "zip"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "File di Backup Compresso (*.zip)|*.zip"

        ' RipristinaBackupZip is called only when the chosen file exists. Cancelling the dialog
        ' does nothing.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fnbackup = OpenFileDialog1.FileName
            If My.Computer.FileSystem.FileExists(fnbackup) Then
                RipristinaBackupZip(fnbackup, 0)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Fills an empty Yahoo ticker (Ticker3) from the Ticker1 column for every security that lacks
    ''' one. Ticker3 gets Ticker1 without its first three characters, plus ".MI". The changed rows
    ''' are then written back in one Update call through the RN-keyed update command.
    ''' </summary>
    Private Sub AssegnaTickerYahooDaDTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssegnaTickerYahooDaDTS.Click
        Dim adW As OleDbDataAdapter, cmdW As OleDbCommand, dsW As DataSet, dr As DataRow, workp As OleDbParameter
        On Error Resume Next

        CursorOff("Estrazione del Ticker Yahoo dal Ticker Metastock ...")
        Cursor.Current = Cursors.WaitCursor

        ' Blank, single-space and NULL values of Ticker3 all count as missing.
        cmdsql = "SELECT RN, Tipo, Ticker1, Ticker3 FROM Titoli WHERE Ticker3=' ' OR Ticker3='' OR Ticker3 IS NULL "
        adW = New OleDbDataAdapter(cmdsql, DBConnessione2)
        ' The update values come from each changed row's Ticker3 and RN columns through the
        ' parameters' SourceColumn settings.
        adW.UpdateCommand = New OleDbCommand("UPDATE Titoli SET Ticker3 = @Ticker3 WHERE RN = @RN", DBConnessione2)
        adW.UpdateCommand.Parameters.Add("@Ticker3", OleDbType.Char, 30, "Ticker3")
        adW.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")
        workp = adW.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
        workp.SourceColumn = "RN"
        workp.SourceVersion = DataRowVersion.Original
        dsW = New DataSet
        adW.Fill(dsW, "Titoli")

        If dsW.Tables(0).Rows.Count > 0 Then

            For Each dr In dsW.Tables(0).Rows

                ' The 90 progress units are split evenly over the rows (45 rows give 2 each). The
                ' final 10 below brings the total to 100.
                ValBarraAvanzamento(90 / dsW.Tables(0).Rows.Count)

                If Trim(dr(2)) <> "" Then
                    ' Trace: Ticker1 "ABCENI" becomes "ENI.MI". Rows with a blank Ticker1 are not
                    ' changed, so Update sends nothing for them.
                    dr(3) = Mid(dr(2), 4) & ".MI"
                End If
            Next

        End If

        ' Update sends only rows whose state is Modified, through UpdateCommand. Rows that were
        ' read but not changed are not written.
        adW.Update(dsW, "Titoli")

        dsW = Nothing
        adW = Nothing
        cmdW = Nothing

        ValBarraAvanzamento(10)

        CursorOn()
        Cursor.Current = Cursors.Default

    End Sub


    ''' <summary>
    ''' Writes one ".lis" file per basket (Paniere). Each line holds a security's Yahoo ticker and
    ''' name. Rows come sorted by Paniere, so each basket's rows are contiguous. Lines are gathered
    ''' in wriga and written whenever the basket changes, and once more after the loop.
    ''' </summary>
    Private Sub EsportaListeTitoliYahooPanieri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsportaListeTitoliYahooPanieri.Click

        Dim adListe As OleDbDataAdapter, cmdListe As OleDbCommand, dsListe As DataSet, drw As DataRow
        Dim wriga, panieri, filelistaC, NomeFilelistaC As String
        On Error Resume Next

        CursorOff("Creazione Liste Yahoo dei Panieri ...")
        Cursor.Current = Cursors.WaitCursor

        panieri = ""
        filelistaC = ""

        ' Only securities that have a Yahoo ticker are exported. The ordering by Paniere is what
        ' makes the change-detection below group the rows correctly.
        cmdsql = "SELECT Paniere, Nome, Ticker3, Tipo FROM Titoli WHERE Ticker3 <> '' AND Ticker3 <> ' ' AND Ticker3 IS NOT NULL ORDER BY Paniere, Nome"
        cmdListe = New OleDbCommand
        cmdListe.Connection = DBConnessione2
        cmdListe.CommandType = CommandType.Text
        cmdListe.CommandText = cmdsql
        adListe = New OleDbDataAdapter
        adListe.SelectCommand = cmdListe
        dsListe = New DataSet
        adListe.Fill(dsListe)

        If dsListe.Tables(0).Rows.Count > 0 Then

            For Each drw In dsListe.Tables(0).Rows
                ' panieri starts empty, so the first row with a non-blank Paniere starts the first
                ' file. Rows with a blank Paniere that sort first match the starting value and are
                ' gathered before any file name exists, so they are not written.
                If panieri <> Trim(drw.Item("Paniere")) Then

                    ' Writes the basket just finished before the name and buffer move on to the
                    ' new one.
                    If filelistaC <> "" Then
                        My.Computer.FileSystem.WriteAllText(filelistaC, wriga, True)
                    End If

                    ' The file name uses the Tipo of the first row of each basket.
                    NomeFilelistaC = Trim(drw.Item("Tipo")) & " " & Trim(drw.Item("Paniere"))
                    ' When ".lis" occurs in the name, the last four characters are removed, then
                    ' the name is cut to 20 characters. For example, Tipo "AZ" and Paniere
                    ' "FTSEMIB.lis" give "AZ FTSEMIB.lis".
                    If InStr(LCase(NomeFilelistaC), ".lis") > 0 Then 'toglie l'estensione .lis
                        NomeFilelistaC = Mid(NomeFilelistaC, 1, Len(NomeFilelistaC) - 4)
                    End If
                    If Len(NomeFilelistaC) > 20 Then NomeFilelistaC = Mid(NomeFilelistaC, 1, 20)
                    ' WriteAllText does not create folders, so "Liste Titoli Yahoo" must already
                    ' exist under path_db. Otherwise the write fails and the error is skipped.
                    ' ".lis" in lower case: Mono on Linux matches the "*.lis" that lists the files case by case.
                    filelistaC = path_db & "Liste Titoli Yahoo\" & NomeFilelistaC & ".lis"

                    ' WriteAllText below appends, so any old file is deleted first and each file
                    ' holds only this run's rows. Two baskets whose names cut to the same 20
                    ' characters share one path, so the later basket replaces the earlier one's
                    ' file.
                    If My.Computer.FileSystem.FileExists(filelistaC) Then  'elimina il file liste se già presente
                        Kill(filelistaC)
                    End If

                    wriga = ""
                    panieri = Trim(drw.Item("Paniere"))

                End If
                ' Each line has the form ticker;name, with the name cut to 24 characters. For
                ' example, "ENI.MI;" is followed by at most 24 characters of the name.
                wriga = wriga & Trim(drw.Item("Ticker3")) & ";" & Mid(Trim(drw.Item("Nome")), 1, 24) & vbCrLf

            Next

            ' Writes the last basket, which no basket change follows.
            If filelistaC <> "" Then
                My.Computer.FileSystem.WriteAllText(filelistaC, wriga, True)
            End If

        End If

        dsListe = Nothing
        adListe = Nothing
        cmdListe = Nothing

        CursorOn()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub AnalisiForzaRelativa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisiForzaRelativa.Click
        On Error Resume Next
        CalcolaForzaRelativa()

    End Sub

    Private Sub CreaListaYahooDaPaniere_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaListaYahooDaPaniere.Click
        On Error Resume Next
        ' frmMain_Activated is called directly after the download, so the main window refreshes as
        ' if it had been activated again.
        DownloadListaTitoliPaniereYahoo()
        frmMain_Activated(Nothing, Nothing)

    End Sub


    Private Sub CercaTitoloYahoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaTitoloYahoo.Click
        Dim cerca As String = ""
        cerca = InputBox("Digita il Nome o il Ticker del Titolo da cercare su Yahoo Finance: ")
        ' The search text is appended to the configured page address as typed; an empty answer
        ' opens the page with nothing added. The working folder is the root of the drive the
        ' program runs from, and SW_SHOWNORMAL asks for a normal window.
        Dim res = ShellExecute(Me.Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca & cerca, _
                               Nothing, Microsoft.VisualBasic.Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

#Region "Toolstrip2"


    ''' <summary>
    ''' Turns the timed Excel update on or off and saves the choice as a preference. When it is
    ''' turned on, the options form may be shown first (with ftipoprefer = 3). Being modal, that
    ''' form closes before the interval is read, so any change made there is used at once.
    ''' </summary>
    Private Sub AggiornaDaExcelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaDaExcelButton.Click
        Dim optTimer As New f_opzioni

        On Error Resume Next
        PreferenzeGenerali.ExcelRipetiCiclicamente = AggiornaDaExcelButton.Checked

        If AggiornaDaExcelButton.Checked Then

            If PreferenzeGenerali.ExcelVisualizzaOpzioni Then
                ftipoprefer = 3
                optTimer.ShowDialog()
            End If
            AggiornaDaExcel.Checked = True
            ' The interval is given in seconds: "30" gives 30000 ms. A blank or non-numeric value
            ' gives 0, and a Windows Forms timer rejects an interval of 0. That error is skipped,
            ' and the timer is enabled with its previous interval.
            TimerExcel.Interval = Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000
            TimerExcel.Enabled = True
        Else
            ' Keeps the menu item and the toolbar button in step, and stops the timer.
            AggiornaDaExcel.Checked = False
            TimerExcel.Enabled = False
        End If

    End Sub

    Private Sub ForzaRelativaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForzaRelativaButton.Click
        On Error Resume Next
        CalcolaForzaRelativa()

    End Sub


#Region "ArchivioTitoli"
    ''' <summary>
    ''' Replays the action last chosen from this split button's menu, as stored in Tag by the menu
    ''' handlers. Before any choice, Tag matches no case and the archive opens.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        On Error Resume Next
        Select Case ToolStripSplitButton1.Tag

            Case Is = 1
                ArchivioTitToolStripMenuItem5_Click(Nothing, Nothing)

            Case Is = 2
                GrigliaTitToolStripMenuItem9_Click(Nothing, Nothing)

            Case Is = 3
                ModificaPropToolStripMenuItem10_Click(Nothing, Nothing)

            Case Is = 4
                ListeYToolStripMenuItem5_Click(Nothing, Nothing)

            Case Else
                ArchivioTitToolStripMenuItem5_Click(Nothing, Nothing)

        End Select

    End Sub

    Private Sub ArchivioTitToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivioTitToolStripMenuItem5.Click, _
    ArchivioDiTuttiITitoliToolStripMenuItem.Click
        On Error Resume Next
        ' The Tag, image, tooltip and text are set first, so the split button now repeats this
        ' action and shows it.
        ToolStripSplitButton1.Tag = 1
        ToolStripSplitButton1.Image = My.Resources.MoveToFolderHS
        ToolStripSplitButton1.ToolTipText = "Archivio di tutti i Titoli"
        ToolStripSplitButton1.Text = "Archivio"

        ' The archive and the edit grid are shown as alternatives: the other one is closed if its
        ' window exists before this one opens.
        If f_gridtitoli.IsHandleCreated Then f_gridtitoli.Close()

        f_titoli.MdiParent = Me
        f_titoli.Show()

    End Sub

    Private Sub GrigliaTitToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaTitToolStripMenuItem9.Click, _
    GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Click
        On Error Resume Next
        ToolStripSplitButton1.Tag = 2
        ToolStripSplitButton1.Image = My.Resources.ShowGridlinesHS
        ToolStripSplitButton1.ToolTipText = "Griglia per l'Edit dei Titoli"
        ToolStripSplitButton1.Text = "Griglia"

        ' Mirrors the archive handler: the archive form is closed before the grid is shown as an
        ' MDI child.
        If f_titoli.IsHandleCreated Then f_titoli.Close()

        f_gridtitoli.MdiParent = Me
        f_gridtitoli.Show()

    End Sub

    Private Sub ModificaPropToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaPropToolStripMenuItem10.Click, _
    ImpostaLeProprietàDeiTitoliToolStripMenuItem.Click
        ' A new properties dialog is made on each call and shown modally.
        Dim proptit As New f_proptitoli
        On Error Resume Next
        ToolStripSplitButton1.Tag = 3
        ToolStripSplitButton1.Image = My.Resources.PropertiesHS1
        ToolStripSplitButton1.ToolTipText = "Modifica tutte le Proprietà dei Titoli"
        ToolStripSplitButton1.Text = "Proprietà"

        proptit.ShowDialog()

    End Sub

#End Region

    ''' <summary>
    ''' Same replay scheme as ToolStripSplitButton1, for the download actions. An unset Tag falls to
    ''' the end-of-day download.
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton2.ButtonClick
        On Error Resume Next
        Select Case ToolStripSplitButton2.Tag

            Case Is = 1
                ScaricaEODToolStripMenuItem5_Click(Nothing, Nothing)

            Case Is = 2
                ScaricaStoriciToolStripMenuItem9_Click(Nothing, Nothing)

            Case Is = 3
                PreferYahToolStripMenuItem10_Click(Nothing, Nothing)

            Case Is = 4
                ListeYahToolStripMenuItem10_Click(Nothing, Nothing)

            Case Else
                ScaricaEODToolStripMenuItem5_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' This handler has no On Error statement, so an error raised in ScaricaEOD is not skipped
    ''' here.
    ''' </summary>
    Private Sub ScaricaEODToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaricaEODToolStripMenuItem5.Click

        ToolStripSplitButton2.Tag = 1
        ToolStripSplitButton2.Image = My.Resources.Web
        ToolStripSplitButton2.ToolTipText = "Scarica Dati Odierni da Yahoo"
        ToolStripSplitButton2.Text = "Download"

        ScaricaEOD()
    End Sub

    Private Sub ScaricaStoriciToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaricaStoriciToolStripMenuItem9.Click
        ToolStripSplitButton2.Tag = 2
        ToolStripSplitButton2.Image = My.Resources.PublishPlanHS1
        ToolStripSplitButton2.ToolTipText = "Scarica Dati Storici da Yahoo"
        ToolStripSplitButton2.Text = "Storici"

        ' Runs the historical download through its own click handler, with no sender or event
        ' arguments.
        StoricalDownload_Click(Nothing, Nothing)

    End Sub

    Private Sub PreferYahToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferYahToolStripMenuItem10.Click
        Dim impoz As New f_opzioni
        On Error Resume Next
        ToolStripSplitButton2.Tag = 3
        ToolStripSplitButton2.Image = My.Resources.Taskp
        ToolStripSplitButton2.ToolTipText = "Preferenze del Download da Yahoo"
        ToolStripSplitButton2.Text = "Preferenze"

        ' ftipoprefer is set just before f_opzioni is shown. The Excel handler uses 3 for the same
        ' form.
        ftipoprefer = 1
        impoz.ShowDialog()


    End Sub

#End Region
    Private Sub AggiornaDaMetastock_Click(sender As System.Object, e As System.EventArgs) Handles AggiornaDaMetastock.Click
        ' Runs the Metastock update through its own click handler.
        Metastock_Click(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Records "Liste Yahoo" as split button 1's repeat action, then opens the list editor modally
    ''' with ftipolistey = 2.
    ''' </summary>
    Private Sub ListeYToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeYToolStripMenuItem5.Click
        Dim liste As New f_modificaliste

        ToolStripSplitButton1.Tag = 4
        ToolStripSplitButton1.Image = My.Resources.PublishPlanHS1
        ToolStripSplitButton1.ToolTipText = "Crea/Modifica le Liste Titoli di Download Yahoo"
        ToolStripSplitButton1.Text = "Liste Yahoo"

        ftipolistey = 2

        liste.ShowDialog() 'apre quella che corrisponde alla finestra in Primo Piano

    End Sub


    ''' <summary>
    ''' Opens the same list editor with ftipolistey = 2, without changing either split button.
    ''' </summary>
    Private Sub EditListeToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles EditListeToolStripMenuItem5.Click
        Dim liste As New f_modificaliste
        ftipolistey = 2
        liste.ShowDialog() 'apre quella che corrisponde alla finestra in Primo Piano


    End Sub

    ''' <summary>
    ''' Same action as EditListeToolStripMenuItem5_Click.
    ''' </summary>
    Private Sub ModificaListeYahoo_Click(sender As System.Object, e As System.EventArgs) Handles ModificaListeYahoo.Click
        Dim liste As New f_modificaliste
        ftipolistey = 2
        liste.ShowDialog() 'apre quella che corrisponde alla finestra in Primo Piano

    End Sub

    ''' <summary>
    ''' Same action as EditListeToolStripMenuItem5_Click.
    ''' </summary>
    Private Sub ModificaListeYahoo2_Click(sender As System.Object, e As System.EventArgs) Handles ModificaListeYahoo2.Click
        Dim liste As New f_modificaliste
        ftipolistey = 2
        liste.ShowDialog() 'apre quella che corrisponde alla finestra in Primo Piano

    End Sub

    ''' <summary>
    ''' Same as the split button 1 list handler, but records the action on ToolStripSplitButton2.
    ''' </summary>
    Private Sub ListeYahToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeYahToolStripMenuItem10.Click
        Dim liste As New f_modificaliste

        ToolStripSplitButton2.Tag = 4
        ToolStripSplitButton2.Image = My.Resources.PublishPlanHS1
        ToolStripSplitButton2.ToolTipText = "Crea/Modifica le Liste Titoli di Download Yahoo"
        ToolStripSplitButton2.Text = "Liste Yahoo"

        ftipolistey = 2

        liste.ShowDialog() 'apre quella che corrisponde alla finestra in Primo Piano

    End Sub

    ''' <summary>
    ''' Like AnalisiBacktestDEMA_Click: a new, independent DEMA window on each click.
    ''' </summary>
    Private Sub AnalisiDEMAButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisiDEMAButton.Click
        Dim fdema As New f_DEMA
        fdema.Show()

    End Sub

    ''' <summary>
    ''' Same search as CercaTitoloYahoo_Click: the typed text is appended to the configured search
    ''' page and opened.
    ''' </summary>
    Private Sub CercaYahooButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaYahooButton.Click
        Dim cerca As String = ""
        cerca = InputBox("Digita il Nome o il Ticker del Titolo da cercare su Yahoo Finance: ")
        Dim res = ShellExecute(Me.Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca & cerca, _
                               Nothing, Microsoft.VisualBasic.Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the fixed online help page in the shell's default handler. Errors are skipped.
    ''' </summary>
    Private Sub AiutoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoButton.Click
        On Error Resume Next
        Dim res = ShellExecute(Me.Handle.ToInt32, Nothing, _
                                "https://www.softwarehouse.example/guida-online/index", _
                                Nothing, Microsoft.VisualBasic.Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub


    ''' <summary>
    ''' Each click opens a new bonds window as an MDI child. handlerObblig is pointed at the newest
    ''' one, replacing any earlier reference.
    ''' </summary>
    Private Sub ObbligButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObbligButton.Click, AnalisiObbligazioni.Click
        On Error Resume Next

        Dim frmOBBLIG As New f_obblig
        frmOBBLIG.MdiParent = Me
        frmOBBLIG.Show()
        handlerObblig = frmOBBLIG

    End Sub

    Private Sub GrigliaDiTuttiStopLossETakeProfitImpostatiToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Follows the trailing-stop test flow, but runs TestTSVol. The alarm grid again opens only
    ''' when both the preference and flagallscattati are nonzero, and the flag is then cleared.
    ''' </summary>
    Private Sub TestTSVolumi_Click(sender As Object, e As EventArgs) Handles TestTSVolumi.Click
        On Error Resume Next

        CursorOff("Test di tutti i Trading Systems sui Volumi attivi in corso ...")
        pbar1.Value = 5
        Application.DoEvents()

        TestTSVol()
        pbar1.Value = 100

        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If

        PrintMsg("Fine Elaborazione !")
        CursorOn()

    End Sub


End Class
