' Menu and toolbar handlers of the main MDI form: they open the chart, table, scanner, portfolio
' and alarm windows, run the alarm tests, and send help and web commands to the shell. Most
' handlers read or set shared module-level state before opening a form. Examples are rntitolo (the
' selected title), rnportafoglio (the active portfolio), ftipoprefer (the options page) and
' PreferenzeGenerali, and the form then opens from that state. The workspace loader rebuilds a
' saved window layout. It closes every other form, then reads a comma-separated file row by row
' and reopens each named window at its stored position and size. The three alarm tests share one
' ending: if the preference allows it and flagallscattati was raised, they show and reload the
' alarm grid, then clear the flag.
Option Explicit On
Imports System.IO
Imports System.Windows.Forms.Application
Imports System.Data
Imports AxMSChart20Lib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '*** CONTROLLO COMANDO CARICA AREA DI LAVORO DA FILE MODELLO ***
    Private Sub CaricaAreaDiLavoroDaFileModelloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.Click
        Dim openFD As OpenFileDialog = New OpenFileDialog()
        Dim oleconn As Data.OleDb.OleDbDataAdapter
        Dim olecomm As Data.OleDb.OleDbCommand
        Dim dset As DataSet
        ' The chart preference is overwritten for each chart row so that each window follows the
        ' saved layout; this copy is written back at the end so the user's own setting survives
        ' the load.
        Dim salvaGraficoMDIChild As Integer = PreferenzeGenerali.GraficoMDIChild

        With openFD
            .Title = "Carica Area di Lavoro da File Modello ..."
            .InitialDirectory = path_db & "Modelli"
            .AddExtension = True
            .DefaultExt = "alx"
            .Multiselect = False
            .Filter = "File Modello Area di Lavoro (*.alx)|*.alx"
        End With
        ' Cancelling the dialog leaves every open window untouched, because nothing has been
        ' closed yet.
        If openFD.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim NomeFileDaOpen = openFD.FileName
        '** CHIUSURA DI TUTTE LE FINESTRE APERTE **
        Dim frm As Form
        ' Closing a form changes the OpenForms collection, so each pass closes only the first form
        ' that is not frmMain and restarts the enumeration; the loop ends when only the main form
        ' is left.
        While My.Application.OpenForms.Count > 1
            For Each frm In My.Application.OpenForms
                If frm.Name = "frmMain" Then Continue For
                frm.Close()
                Exit For
            Next
        End While
        '*** GESTIONE DEL FILE MODELLO ***
        Using MyFileReader As _
         New Microsoft.VisualBasic.FileIO.TextFieldParser(NomeFileDaOpen)
            ' Each row holds the window name, then Left, Top, Width and Height, then "Child" for
            ' an MDI child; chart rows also carry the title text in the seventh field.
            MyFileReader.TextFieldType = FileIO.FieldType.Delimited
            MyFileReader.SetDelimiters(",")
            Dim currentRow As String()
            'Loop through all fields in the file. 
            'If any lines are corrupt, report an error and continue parsing. 

            While Not MyFileReader.EndOfData
                Try
                    currentRow = MyFileReader.ReadFields()
                    ' The first field is trimmed before matching, and a row with any name not
                    ' listed below is ignored without error.
                    Select Case Trim(currentRow(0))
                        Case "frmMain"
                            ' With Option Strict off, the text fields are converted to integers
                            ' when they are assigned, so the position fields must hold numbers.
                            Me.Left = currentRow(1)
                            Me.Top = currentRow(2)
                            Me.Width = currentRow(3)
                            Me.Height = currentRow(4)
                        Case "f_grafse"
                            ' rntitolo is reset before each chart row so that a failed lookup can
                            ' never reuse the title of the previous row.
                            rntitolo = 0
                            '*** LETTURA DEL RN DEL TITOLO PER IL GRAFICO DA AGGIORNARE ***
                            olecomm = New Data.OleDb.OleDbCommand
                            olecomm.Connection = DBConnessione2
                            olecomm.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Titoli WHERE Nome=%s "
                            ' Only the text before the first "[" is used as the title name, so the
                            ' field must contain a bracket; for example "ENI [MI]" gives "ENI "
                            ' and, after Trim, "ENI" replaces the %s placeholder.
                            SetParSQL(cmdsql, Trim(Mid(currentRow(6), 1, InStr(currentRow(6), "[") - 1)))
                            olecomm.CommandText = cmdsql
                            oleconn = New Data.OleDb.OleDbDataAdapter
                            oleconn.SelectCommand = olecomm
                            dset = New DataSet()
                            oleconn.Fill(dset)
                            ' The RN is taken from the first column of the first returned row;
                            ' when no title matches, rntitolo stays 0.
                            If dset.Tables(0).Rows.Count > 0 Then rntitolo = dset.Tables(0).Rows(0)(0)
                            dset = Nothing
                            oleconn = Nothing
                            olecomm = Nothing
                            ' A title that is not in the Titoli table is skipped, and no chart
                            ' window is created for it.
                            If rntitolo = 0 Then Continue While
                            Dim fgrafse As f_grafse = New f_grafse
                            ' Unlike the advanced-chart menu, the loader sets the preference
                            ' itself from the "Child" flag, using -1 for child and 0 for a free
                            ' window; the value is restored after the loop.
                            If currentRow(5) = "Child" Then
                                fgrafse.MdiParent = Me
                                PreferenzeGenerali.GraficoMDIChild = -1
                            Else
                                PreferenzeGenerali.GraficoMDIChild = 0
                            End If
                            If PreferenzeGenerali.GraficoOnTop <> 0 Then
                                fgrafse.TopMost = True
                            Else
                                fgrafse.TopMost = False
                            End If
                            ' The window is shown before its bounds are set, so the saved position
                            ' and size replace whatever placement the form used when it opened.
                            fgrafse.Show()
                            fgrafse.Left = currentRow(1)
                            fgrafse.Top = currentRow(2)
                            fgrafse.Width = currentRow(3)
                            fgrafse.Height = currentRow(4)
                        Case "f_gridtitoli"
                            ' The title list and the title grid are never left open together:
                            ' opening either one first closes the other if its handle exists.
                            If f_titoli.IsHandleCreated Then f_titoli.Close()
                            f_gridtitoli.MdiParent = Me
                            f_gridtitoli.Show()
                            f_gridtitoli.Left = currentRow(1)
                            f_gridtitoli.Top = currentRow(2)
                            f_gridtitoli.Width = currentRow(3)
                            f_gridtitoli.Height = currentRow(4)
                        Case "f_gridalarm"
                            ' Forms named directly here are default instances, so a layout can
                            ' open each of them only once; repeated rows just move the same
                            ' window.
                            If currentRow(5) = "Child" Then f_gridalarm.MdiParent = Me
                            f_gridalarm.Show()
                            f_gridalarm.Left = currentRow(1)
                            f_gridalarm.Top = currentRow(2)
                            f_gridalarm.Width = currentRow(3)
                            f_gridalarm.Height = currentRow(4)
                        Case "f_graflin"
                            If currentRow(5) = "Child" Then f_graflin.MdiParent = Me
                            f_graflin.Show()
                            f_graflin.Left = currentRow(1)
                            f_graflin.Top = currentRow(2)
                            f_graflin.Width = currentRow(3)
                            f_graflin.Height = currentRow(4)
                        Case "f_scan"
                            ' The scanner always becomes an MDI child and ignores the sixth field,
                            ' while a new instance per row allows several scanners to be open.
                            Dim fscan As f_scan = New f_scan
                            fscan.MdiParent = Me
                            fscan.Show()
                            fscan.Left = currentRow(1)
                            fscan.Top = currentRow(2)
                            fscan.Width = currentRow(3)
                            fscan.Height = currentRow(4)
                        Case "f_segf"
                            ' Tables, portfolio analysis and obligations forms are created new for
                            ' each row, so a layout can restore more than one of each.
                            Dim fsegf As f_segf = New f_segf
                            If currentRow(5) = "Child" Then fsegf.MdiParent = Me
                            fsegf.Show()
                            fsegf.Left = currentRow(1)
                            fsegf.Top = currentRow(2)
                            fsegf.Width = currentRow(3)
                            fsegf.Height = currentRow(4)
                        Case "f_anap"
                            Dim fanap As f_anap = New f_anap
                            If currentRow(5) = "Child" Then fanap.MdiParent = Me
                            fanap.Show()
                            fanap.Left = currentRow(1)
                            fanap.Top = currentRow(2)
                            fanap.Width = currentRow(3)
                            fanap.Height = currentRow(4)
                        Case "f_obblig"
                            Dim fobblig As f_obblig = New f_obblig
                            If currentRow(5) = "Child" Then fobblig.MdiParent = Me
                            fobblig.Show()
                            fobblig.Left = currentRow(1)
                            fobblig.Top = currentRow(2)
                            fobblig.Width = currentRow(3)
                            fobblig.Height = currentRow(4)
                        Case "f_titoli"
                            If f_gridtitoli.IsHandleCreated Then f_gridtitoli.Close()
                            f_titoli.MdiParent = Me
                            ' For the title list, portfolios and operations grid only the position
                            ' is restored; Width and Height in the row are not read.
                            f_titoli.Show()
                            f_titoli.Left = currentRow(1)
                            f_titoli.Top = currentRow(2)
                        Case "f_portafogli"
                            f_portafogli.MdiParent = Me
                            f_portafogli.Show()
                            f_portafogli.Left = currentRow(1)
                            f_portafogli.Top = currentRow(2)
                        Case "f_gridoper"
                            f_gridoper.MdiParent = Me
                            f_gridoper.Show()
                            f_gridoper.Left = currentRow(1)
                            f_gridoper.Top = currentRow(2)
                    End Select
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A malformed line shows a message with the parser's text, and the While loop
                    ' then goes on to the next line.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
        End Using
        ' The chart preference saved before the load is put back, undoing the per-row values set
        ' above.
        PreferenzeGenerali.GraficoMDIChild = salvaGraficoMDIChild
    End Sub
    '*** FINE CONTROLLO COMANDO CARICA AREA DI LAVORO DA FILE MODELLO ***


    '*** CONTROLLO COMANDO TILE HORIZONTAL ***
    Private Sub FinestreButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinestreButton.ButtonClick
        On Error Resume Next

        ' Tag holds the last arrangement chosen from the split button: 1 tiles horizontally, 2
        ' tiles vertically, 3 cascades and 4 closes all, while any other value, including an unset
        ' Tag, falls back to horizontal tiling.
        Select Case FinestreButton.Tag
            Case 1 ' Tile Horizontal
                TileHorizontalToolStripMenuItem_Click(Nothing, Nothing)
            Case 2 ' Tile Vertical
                TileVerticalToolStripMenuItem_Click(Nothing, Nothing)
            Case 3 ' Cascade
                CascadeToolStripMenuItem_Click(Nothing, Nothing)
            Case 4 ' Close ALL
                CloseAllToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
                TileHorizontalToolStripMenuItem_Click(Nothing, Nothing)
        End Select

    End Sub
    '*** FINE CONTROLLO COMANDO TILE HORIZONTAL ***

    '*** APRI GRAFICO AVANZATO ***
    Private Sub ApriGraficoAvanzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Click, ApriGraficoAvanzato.Click
        On Error Resume Next
        ' The modal chooser is expected to set rntitolo; a value of 0 afterwards means no title
        ' was picked, and no chart opens.
        f_scegli.ShowDialog()
        If rntitolo = 0 Then Exit Sub
        Dim grafici As f_grafse = New f_grafse
        ' Any nonzero preference makes the chart an MDI child; the workspace loader uses -1 for
        ' this case.
        If PreferenzeGenerali.GraficoMDIChild Then grafici.MdiParent = Me
        If PreferenzeGenerali.GraficoOnTop <> 0 Then
            grafici.TopMost = True
        Else
            grafici.TopMost = False
        End If
        ' windowsMove is raised just before Show, so the chart sees it while it is opening.
        windowsMove = True
        grafici.Show()

    End Sub
    '*** FINE APRI GRAFICO AVANZATO ***

    '*** LISTA DELLE OPERAZIONI DI ACQUISTO O VENDITA DEL PORTAFOGLIO ***
    Private Sub ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Click
        On Error Resume Next
        f_gridoper.MdiParent = Me
        f_gridoper.Show()
    End Sub
    '*** FINE LISTA DELLE OPERAZIONI DI ACQUISTO O VENDITA DEL PORTAFOGLIO ***

    '*** ACQUISTA O VENDI UN TITOLO DEL PORTAFOGLIO ***
    Private Sub PortBuySell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Click, PortBuySell.Click
        On Error Resume Next
        ' Buying or selling needs an active portfolio, which is marked by a nonzero rnportafoglio.
        If rnportafoglio = 0 Then
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, PGLABEL)
            Exit Sub
        End If
        f_scegli.ShowDialog()
        If rntitolo = 0 Then Exit Sub
        ' The operation date starts at the current moment and the price at 0 before the purchase
        ' dialog opens, so each operation starts from fresh values.
        dtoperaz = Now
        pzoperaz = 0
        Dim f_acq As f_acquisto = New f_acquisto
        f_acq.ShowDialog()
    End Sub
    '*** FINE ACQUISTA O VENDI UN TITOLO DEL PORTAFOGLIO ***

    '*** APRI GRAFICO DI UN FILE METASTOCK ***
    Private Sub ApriGraficoMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriUnGraficoDaFileMetastockToolStripMenuItem.Click, ApriGraficoMS.Click
        On Error Resume Next
        ' fscegliMS is set to 1 before the file browser opens, so the browser runs in its
        ' file-chart mode; the chart opens only if rntitolo comes back nonzero.
        fscegliMS = 1
        Dim f_sc As ExplorerStyleViewer = New ExplorerStyleViewer
        f_sc.ShowDialog()
        If rntitolo = 0 Then Exit Sub
        Dim grafici As f_grafse = New f_grafse
        If PreferenzeGenerali.GraficoMDIChild Then grafici.MdiParent = Me
        If PreferenzeGenerali.GraficoOnTop <> 0 Then
            grafici.TopMost = True
        Else
            grafici.TopMost = False
        End If
        windowsMove = True
        grafici.Show()

    End Sub
    '*** FINE APRI GRAFICO DI UN FILE METASTOCK ***

    '*** TEST DEGLI ALLARMI DI STOP LOSS E TAKE PROFIT ***
    Private Sub TestSugliAllarmiStopLossETakeProfitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.Click
        On Error Resume Next
        ' The progress bar starts empty and CursorOff shows the status text while TestSegnali
        ' checks the stop loss and take profit levels.
        pbar1.Value = 0
        CursorOff("Test degli Stop Loss e Take Profit ...")
        TestSegnali()
        ValBarraAvanzamento(100)
        ' The alarm grid opens only when the preference allows it and the test raised
        ' flagallscattati; the flag is then cleared so a later run starts unflagged.
        If PreferenzeGenerali.AllarmiApriGrigliaScattati Then
            If flagallscattati Then
                f_gridalarm.MdiParent = Me
                f_gridalarm.Show()
                f_gridalarm.LoadGrAllarmi()
                flagallscattati = False
                DoEvents()
            End If
        End If
        PrintMsg("Fine Elaborazione ...")
        Cursor.Current = Cursors.Default
        CursorOn()
    End Sub
    '*** FINE TEST DEGLI ALLARMI DI STOP LOSS E TAKE PROFIT ***

    '*** TEST SULLA PERFORAZIONE DELLE LINEE DI TENDENZA ***
    Private Sub TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.Click
        On Error Resume Next
        Dim numgiorni As String
        Dim numg As Integer
        Dim dtoggi As Object
        Dim ng As Integer
        ' Answering Yes tests only today; answering No asks how many past days to replay.
        If SeiSicuro("Vuoi eseguire il test solo per i valori odierni ?  Rispondi No per eseguire il test per gli ultimi N. giorni.") Then
            numg = 1
        Else
            numgiorni = "90"
            numgiorni = InputBox("Digitare il numero di giorni indietro da cui partire per il Test:  ", "Test sulle perforazioni delle Trendline ...", numgiorni)
            ' Val reads the leading number of the reply, so "30 giorni" gives 30, while Cancel, an
            ' empty reply or text such as "abc" gives 0, which is turned into a single-day test.
            numg = Val(numgiorni)
            If numg = 0 Then numg = 1
        End If
        CursorOff("Test delle perforazioni Trendline ...")
        pbar1.Value = 0
        dtoggi = Now
        DoEvents()
        If numg = 1 Then
            TestTrendline()
        Else
            Err.Clear()
            ' The multi-day test works by moving the system date back numg days; setting it can
            ' fail, for example without enough rights, and under On Error Resume Next that shows
            ' up only as a nonzero Err.Number.
            Today = DateAdd("d", -numg, Now)
            If Err.Number <> 0 Then
                MsgBox("Impossibile modificare la data di sistema: il test sugli ultimi N. giorni non è stato eseguito.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, PGLABEL)
            Else
                ' With numg = 3 and today D, the tests run at D-3, D-2 and D-1, and each run moves
                ' the clock forward one day, ending on D; a failure to advance the date stops the
                ' replay early.
                For ng = 1 To numg
                    pbar1.Value = 0
                    TestTrendline()
                    Err.Clear()
                    Today = DateAdd("d", 1, Now)
                    If Err.Number <> 0 Then Exit For
                Next
            End If
        End If
        ' The system date is set back to the date read at the start, whichever path was taken.
        Today = dtoggi
        pbar1.Value = 100
        If PreferenzeGenerali.AllarmiApriGrigliaScattati Then
            If flagallscattati Then
                f_gridalarm.MdiParent = Me
                f_gridalarm.Show()
                f_gridalarm.LoadGrAllarmi()
                flagallscattati = False
                DoEvents()
            End If
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub
    '*** FINE TEST SULLA PERFORAZIONE DELLE LINEE DI TENDENZA ***

    '*** REIMPOSTA GLI ALLARMI DI STOP LOSS ***
    Private Sub ReimpostaGliAllarmiStopLossToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiattivaSLTP.Click, ReimpostaGliAllarmiStopLossToolStripMenuItem.Click
        On Error Resume Next
        CursorOff("Reimposta gli Stop Loss e Take Profit ...")
        ' ReimpostaSLTP runs with the progress bar at 5 and then at 100, with DoEvents in between
        ' so the status text repaints before the work starts.
        pbar1.Value = 5
        DoEvents()
        ReimpostaSLTP()
        pbar1.Value = 100
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub
    '*** FINE REIMPOSTA GLI ALLARMI DI STOP LOSS ***

    '*** TEST SUI SEGNALI DI ACQUISTO E VENDITA ***
    Private Sub TestDegliAllarmiSuiTradingSystemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.Click
        On Error Resume Next
        CursorOff("Test del TS Principale di tutti i Titoli in corso ...")
        pbar1.Value = 5
        DoEvents()
        ' TestTS runs the main trading system over all titles; its alarm-grid handling afterwards
        ' matches the stop loss test.
        TestTS()
        pbar1.Value = 100
        If PreferenzeGenerali.AllarmiApriGrigliaScattati Then
            If flagallscattati Then
                f_gridalarm.MdiParent = Me
                f_gridalarm.Show()
                f_gridalarm.LoadGrAllarmi()
                flagallscattati = False
                DoEvents()
            End If
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub
    '*** FINE TEST SUI SEGNALI DI ACQUISTO E VENDITA ***

    '*** APRI GRAFICO LINEARE PER CONFRONTARE I TITOLI ***
    Private Sub ApriGraficoLineare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriUnGraficoLineareMultiploToolStripMenuItem.Click, ApriGraficoLineare.Click
        Dim fgrafdidh As f_graflin
        Dim fopzioni As f_opzioni = New f_opzioni
        On Error Resume Next
        ' ftipoprefer = 5 selects which options page the dialog shows; the linear chart then opens
        ' whatever the dialog returns.
        ftipoprefer = 5
        fopzioni.ShowDialog()
        fgrafdidh = New f_graflin
        fgrafdidh.MdiParent = Me
        fgrafdidh.Show()
    End Sub
    '*** FINE APRI GRAFICO LINEARE PER CONFRONTARE I TITOLI ***

    '*** SCANFO PER SINGOLO TITOLO  ***
    Private Sub Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scan.Click, ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Click
        On Error Resume Next
        ' Each click makes a new scanner, and handlerScan keeps only the most recent one.
        Dim fscan As f_scan = New f_scan
        fscan.MdiParent = Me
        fscan.Show()
        handlerScan = fscan
    End Sub
    '*** FINE SCANNER  ***

    '*** VISUALIZZA TABELLE  ***
    Private Sub Tabelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tabelle.Click, ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Click
        On Error Resume Next
        Dim fsegf As f_segf = New f_segf
        fsegf.MdiParent = Me
        fsegf.Show()
        ' handlerTab keeps a reference to the newest tables window only, and earlier ones stay
        ' open but are no longer referenced.
        handlerTab = fsegf
    End Sub
    '*** FINE TABELLE  ***

    '*** ANALISI PORTAFOGLIO  ***
    Private Sub Statistiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Click, Statistiche.Click
        On Error Resume Next
        ' Portfolio statistics, like buy and sell, refuse to open without an active portfolio; the
        ' new form is then kept in handlerAnap.
        If rnportafoglio = 0 Then
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, PGLABEL)
            Exit Sub
        End If
        Dim anap As f_anap = New f_anap
        anap.MdiParent = Me
        anap.Show()
        handlerAnap = anap
    End Sub
    '*** FINE ANALISI PORTAFOGLIO ***

    '*** APERTURA DELLA GESTIONE DELLE OPZIONI SUI DATI DI REGISTRAZIONE DELLA LICENZA ***
    Private Sub DatiDiRegistrazioneDellaLicenzaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Click
        Dim fopzioni As f_opzioni = New f_opzioni
        On Error Resume Next
        ' The value 10 makes the options dialog open on its licence registration page.
        ftipoprefer = 10
        fopzioni.ShowDialog()
    End Sub
    '*** FINE APERTURA DELLA GESTIONE DELLE OPZIONI SUI DATI DI REGISTRAZIONE DELLA LICENZA ***

    '*** GESTIONE MENU AIUTO ***
    '*** APERTURA DELLA GUIDA AL PROGRAMMA ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub HelpManualePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpManualePDF.Click
        Dim handle As IntPtr
        Dim hwnd As Integer
        Dim pagina As String
        Dim unita As String

        On Error Resume Next
        handle = Me.Handle
        ' The window handle is passed to ShellExecute as a 32-bit integer, so the shell owns any
        ' message it shows to this form.
        hwnd = handle.ToInt32
        pagina = "https://www.tradingsoftware.example/guida-online-di-miroto-trader/index"
        ' The working folder is the root of the drive the program runs from; for example, a
        ' program in "D:\Apps\Trader" gives "D:\".
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ' ShellExecute with no verb hands the address to whatever the system uses for that kind of
        ' link, normally the default browser.
        ShellExecute(hwnd, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
    End Sub
    '*** FINE APERTURA DELLA GUIDA AL PROGRAMMA ***

    '*** APERTURA DELLA GUIDA ALL'UTILIZZO DELLA ANALISI TECNICA CON LE CANDELE GIAPPONESI ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub HelpGuidaCandlestick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpGuidaCandlestick.Click
        Dim handle As IntPtr
        Dim hwnd As Integer
        Dim pagina As String
        Dim unita As String
        On Error Resume Next
        handle = Me.Handle
        hwnd = handle.ToInt32
        ' The same shell pattern opens a PDF guide; the file opens in whichever viewer or browser
        ' is associated with it.
        pagina = "http://files.spazioweb.it/77/96/77965712-06b1-49b9-b3fc-5bb55c9f4940.pdf"
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hwnd, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
    End Sub
    '*** FINE APERTURA DELLA GUIDA ALLA TECNICA DELLE CANDELE GIAPPONESI ***

    '*** VISITA AL SITO WEB DEL PRODUTTORE ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub ConsultaSito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaSito.Click
        Dim handle As IntPtr
        Dim hwnd As Integer
        Dim pagina As String
        Dim unita As String
        On Error Resume Next
        handle = Me.Handle
        hwnd = handle.ToInt32
        ' Opens the site's home page with the same handle and drive-root pattern as the help
        ' links.
        pagina = "https://www.tradingsoftware.example/"
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hwnd, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
    End Sub
    '*** FINE VISITA AL SITO WEB DEL PRODUTTORE ***

    '*** APRI LA PAGINA WEB PER INFORMAZIONI SUL CODICE DI LICENZA ***
    Private Sub InfoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLicenza.Click
        On Error Resume Next
    End Sub
    '*** FINE APRI LA PAGINA WEB PER INFORMAZIONI SUL CODICE DI LICENZA ***

    '*** APRI LA PAGINA WEB PER L'ACQUISTO DEL CODICE DI LICENZA ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub AcquistaLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquistaLicenza.Click
        Dim handle As IntPtr
        Dim hwnd As Integer
        Dim pagina As String
        Dim unita As String
        On Error Resume Next
        handle = Me.Handle
        hwnd = handle.ToInt32
        ' The licence purchase page opens through the same shell call as the other web links.
        pagina = "https://www.tradingsoftware.example/licenza"
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hwnd, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
    End Sub
    '*** FINE APRI LA PAGINA WEB PER L'ACQUISTO DEL CODICE DI LICENZA ***

    '*** RIMOZIONE PREFERENZE E REIMPOSTAZIONE DEI VALORI DI DEFAULT ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub RipristinaPreferenzeDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaPreferenzeDefault.Click
        On Error Resume Next
        ' SeiSicuroNo asks for confirmation, and the reset runs only if the user confirms.
        If SeiSicuroNo("Si desidera cancellare tutte le Preferenze attuali e reimpostarle con i valori di default ?") Then
            ' DeleteSetting removes the whole Settings\Options section that VB keeps in the
            ' registry under the application title.
            DeleteSetting(My.Application.Info.Title, "Settings\Options", Nothing)
            ' With the section gone, ReadPreferenze loads into PreferenzeGenerali whatever it
            ' falls back to, and SavePreferenze writes those values straight back, so the registry
            ' is filled again.
            ReadPreferenze()
            SavePreferenze()
        End If
    End Sub
    '*** FINE RIMOZIONE PREFERENZE E REIMPOSTAZIONE DEI VALORI DI DEFAULT ***

    '*** APRI HOME PAGE NEL PANNELLO DI HELP ONLINE - HTML  ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub CaratteristicheSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaratteristicheSoftware.Click
        Dim handle As IntPtr
        Dim hwnd As Integer
        Dim pagina As String
        Dim unita As String
        On Error Resume Next
        handle = Me.Handle
        hwnd = handle.ToInt32
        ' Opens the software features page with the same shell call used by the help menu.
        pagina = "https://www.tradingsoftware.example/software"
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hwnd, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
    End Sub
    '*** FINE APRI HOME PAGE NEL PANNELLO DI INTERNET  ***

    '*** APRI YAHOO FINANCE ***
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nomeTitolo As String = ""
        ' Cancelling the prompt returns an empty string, so only the base search page from the
        ' preferences is opened.
        nomeTitolo = InputBox("Digita il Nome o il Ticker del Titolo da cercare su Yahoo Finance: ")

        '*** PULSANTE Yahoo Finance ***
        Dim handle As Integer = Me.Handle.ToInt32
        Dim pagina As String
        Dim unita As String
        ' The typed name or ticker is appended as written to the search address stored in the
        ' preferences.
        pagina = PreferenzeGenerali.YahooAvanzateWebPAginaRicerca & nomeTitolo
        unita = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ' This handler has no On Error statement, so a failing shell call raises its error to the
        ' caller instead of being ignored.
        ShellExecute(handle, Nothing, pagina, Nothing, unita, SW_SHOWNORMAL)
        '*** PULSANTE Yahoo Finance  ***
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' After the title list is downloaded, frmMain_Activated is called directly so the main
        ' form refreshes as if it had just been reactivated.
        DownloadListaTitoliPaniereYahoo()
        frmMain_Activated(Nothing, Nothing)
    End Sub


    '*** FINE APRI YAHOO FINANCE ***

End Class
