Imports System.IO
Imports Ionic.Zip

Partial Module MMain

#Region "Variabili per il DB"
#End Region

#Region "Gestione Aggiornamento"
    ''' <summary>
    ''' Downloads a patch archive named after the running version and unpacks it into the Update
    ''' folder under path_db. It then copies each file named in the archive's update.lst over the
    ''' installed one, backing up the old one first. If the list was found, it tells the user the
    ''' program will restart and exits, starting MomUpdater.exe only when the executable itself is
    ''' in the list. The extraction failure path and the normal end restore the cursor; the restart
    ''' path leaves through Application.Exit instead.
    ''' </summary>
    Public Sub CheckUpdate()

        ' Set as soon as update.lst is found, even if every row turns out to be a comment. This
        ' flag alone decides whether the restart message and Application.Exit follow.
        Dim FlagAggiornamentoAvvenuto As Boolean = False
        ' Set only by the row naming the program's own executable, and read just before exiting.
        Dim FlagAggiornamentoEseguibile As Boolean = False

        Dim bk As String
        Dim xVersione As String

        CursorOff("Controllo Aggiornamenti del software ...")
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim objFile As String
        ' Working folder for the whole update: the archive is saved and extracted here, and
        ' update.lst and the new files are read from here. path_db must end with a separator for
        ' this concatenation to form a path.
        objFile = path_db & "Update\"

        'PATH Di Backup
        bk = objFile & "Backup\" & "File_" & Format(Now, "yyyyMMddHHmm")

        ' The progress amounts passed in this method are 10, 5, 20, then 59 spread over the
        ' archive entries, then 3 and 3. These add up to 100 before each list row passes 3 more
        ' and a final 100 is passed.
        ValBarraAvanzamento(10.0F)
        ' DoEvents processes pending window messages, so the form can repaint and show progress
        ' between the blocking steps.
        Application.DoEvents()

        ' Builds the version tag from Major, Minor and MinorRevision, each padded to at least two
        ' digits, so version 7.2 with MinorRevision 5 gives "070205". Build is not used. "00" is
        ' only a minimum width, so a part of 123 adds three digits.
        xVersione = Format(My.Application.Info.Version.Major, "00") & Format(My.Application.Info.Version.Minor, "00") & Format(My.Application.Info.Version.MinorRevision, "00")

        ValBarraAvanzamento(5.0F)
        Application.DoEvents()

        '----SCARICO IL PACKAGE

        Dim newUpdate As String

        newUpdate = "http://updates.example/Update/Patch_MT" & xVersione & ".zip"

        ' The archive is saved as Patch_MT plus the tag plus .zip in the Update folder. Whether an
        ' update exists is then decided only by whether that file is present afterwards.
        DownloadPage(newUpdate, objFile & "Patch_MT" & xVersione & ".zip", "Ricerca e Download Aggiornamento di Miroto Trader ...")

        ValBarraAvanzamento(20.0F)
        Application.DoEvents()

        ' With no archive there is nothing to install: control drops straight to the cursor
        ' restore at the end, with no message to the user.
        If My.Computer.FileSystem.FileExists(objFile & "Patch_MT" & xVersione & ".zip") Then

            PrintMsg("Estrazione ed aggiornamento dei files ...")
            Application.DoEvents()

            Try
                ' The Using block releases the archive file before the Kill below, which could not
                ' delete a file still held open.
                Using z As ZipFile = ZipFile.Read(objFile & "Patch_MT" & xVersione & ".zip")

                    Dim e As ZipEntry
                    For Each e In z
                        ' Entries are extracted relative to the Update folder with
                        ' OverwriteSilently, so files with the same names left by an earlier run
                        ' are replaced without a prompt.
                        e.Extract(objFile, ExtractExistingFileAction.OverwriteSilently)
                        ' Each entry adds an equal share of 59; with 4 entries that is 14.75 each.
                        ' An empty archive never enters the loop, so this division by the entry
                        ' count never runs with a count of zero.
                        ValBarraAvanzamento(CSng(59 / z.Count))
                        Application.DoEvents()
                    Next
                End Using
            Catch ex1 As Exception
                ' Any failure while opening or extracting the archive ends the update here: the
                ' exception text is shown and the cursor restored. The archive stays on disk
                ' because the Kill below is skipped.
                MsgBox(String.Format("exception: {0}", ex1.ToString()))
                CursorOn()
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End Try

            ValBarraAvanzamento(3.0F)
            Application.DoEvents()
            ' The archive is deleted only after every entry has been extracted.
            Kill(objFile & "Patch_MT" & xVersione & ".zip")

            ValBarraAvanzamento(3.0F)
            Application.DoEvents()
            'Leggiamo il file caricato
            If My.Computer.FileSystem.FileExists(objFile & "update.lst") Then
                ' Connections are closed before any file under path_db is backed up or replaced.
                ' Nothing in this method reopens them, and when the list exists the method always
                ' ends in Application.Exit.
                CloseAllConn()

                FlagAggiornamentoAvvenuto = True

                ' The backup folder sits under Update\Backup and is named down to the current
                ' minute, so two runs within the same minute write into the same folder.
                Directory.CreateDirectory(bk)

                ' Each row is comma-separated: field 0 is a file name and field 1 the folder under
                ' path_db. The two are joined with no separator, so field 1 must be empty or end
                ' in a backslash. For example, "core.dll,Lib\" targets path_db & "Lib\core.dll".
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(objFile & "update.lst")
                    MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                    MyReader.SetDelimiters(",")
                    Dim CurrentRow As String()
                    While Not MyReader.EndOfData
                        Try
                            CurrentRow = MyReader.ReadFields()
                            ' A first field starting with ";" marks a comment row. Such a row is
                            ' skipped but still advances the progress.
                            If Mid(Trim(CurrentRow(0)), 1, 1) <> ";" Then

                                ' Only a row whose trimmed name equals the executable's name takes
                                ' the special branch; every other listed file is replaced in
                                ' place.
                                If Trim(CurrentRow(0)) <> "Miroto Trader.exe" Then

                                    'copio il file originale sul backup
                                    If My.Computer.FileSystem.FileExists(path_db & Trim(CurrentRow(1)) & Trim(CurrentRow(0))) Then
                                        ' The installed file is backed up only if it exists, so a
                                        ' row can also add a file that was not installed before.
                                        FileCopy(path_db & Trim(CurrentRow(1)) & Trim(CurrentRow(0)), bk & "\" & Trim(CurrentRow(0)))
                                    End If
                                    'copio il file nuovo originale
                                    If My.Computer.FileSystem.FileExists(objFile & Trim(CurrentRow(0))) Then
                                        ' The new file is copied over the installed one and then
                                        ' deleted from the Update folder. If the archive did not
                                        ' contain it, the row does nothing beyond the backup.
                                        FileCopy(objFile & Trim(CurrentRow(0)), path_db & Trim(CurrentRow(1)) & Trim(CurrentRow(0)))
                                        Kill(objFile & Trim(CurrentRow(0)))
                                    End If

                                Else

                                    'Copia speciale
                                    FileCopy(path_db & Trim(CurrentRow(1)) & Trim(CurrentRow(0)), bk & "\" & Trim(CurrentRow(0)))
                                    ' The running executable is only backed up here, not
                                    ' overwritten. Any new copy extracted from the archive stays
                                    ' in the Update folder.
                                    FlagAggiornamentoEseguibile = True
                                End If

                            End If

                            ValBarraAvanzamento(3.0F)
                            Application.DoEvents()

                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            ' A malformed row is reported and skipped, and parsing goes on with
                            ' the next row; such a row does not advance the progress. Exceptions
                            ' of other types are not caught here and leave the method.
                            MsgBox("La linea " & ex.Message & "non è valida e sarà saltata.")
                        End Try
                    End While
                End Using

                ' The list is deleted once all its rows are processed, so only a list freshly
                ' extracted from an archive is ever read.
                Kill(objFile & "update.lst")

            End If
            ValBarraAvanzamento(100.0F)
            Application.DoEvents()

            ' The flag is still False when the archive held no update.lst. In that case the
            ' extracted files stay in the Update folder and the user sees no message.
            If FlagAggiornamentoAvvenuto Then
                MsgBox("L'aggiornamento del software è avvenuto con successo. " + vbCrLf + "Per rendere effettive le modifiche, Miroto Trader verrà riavviato.")
                CursorOn()
                Cursor.Current = System.Windows.Forms.Cursors.Default


                ' MomUpdater.exe is started only when the executable's row was processed; the
                ' other listed files have already been copied by this point.
                If FlagAggiornamentoEseguibile Then
                    ' Mono hands the name as written to the new process, which with "\" misses its own folder and .config.
                    Dim startInfo As New System.Diagnostics.ProcessStartInfo((path_db & "MomUpdater.exe").Replace("\"c, Path.DirectorySeparatorChar))
                    startInfo.WindowStyle = ProcessWindowStyle.Normal
                    System.Diagnostics.Process.Start(startInfo)
                End If
                ' Exit is requested in both cases; the only process this method starts itself is
                ' MomUpdater.exe.
                Application.Exit()
                ' Mono: CursorOn below would make a new frmMain after Exit has disposed it, which fails there.
                Exit Sub
            End If

        End If

        ' Reached when no archive was found after the download, or when the archive held no update
        ' list.
        CursorOn()
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
#End Region

#Region "Struttura Parametri Generali"

    ''' <summary>
    ''' One record per trading day. It holds the stored price fields next to series derived from
    ''' them: three moving averages, the indicator and its average, volume average, Bollinger bands,
    ''' parabolic SAR, DEMA, SMA and the equity line, plus Integer signal and operation fields.
    ''' </summary>
    Public Structure DatiGiorno
        Dim Data As Object
        Dim Apertura As Single
        Dim Minimo As Single
        Dim Massimo As Single
        Dim Chiusura As Single
        Dim Volume As Single
        Dim VolumeMM As Single
        Dim Differenza As Single
        Dim Indicatore As Single
        Dim IndicatoreMM As Single
        Dim MediaM1 As Single
        Dim MediaM2 As Single
        Dim MediaM3 As Single
        Dim SegnaliTS As Integer
        Dim SegnaliVol As Integer
        Dim EquityL As Single
        Dim BollingerB1 As Single
        Dim BollingerB2 As Single
        Dim PSAR As Single
        Dim Operazioni As Integer
        Dim DEMA As Single
        Dim SMA As Single
    End Structure

    ''' <summary>
    ''' A colour split into three Integer channels. The structure itself does not limit their range,
    ''' and the chart settings below store each colour as one Integer instead.
    ''' </summary>
    Public Structure StructColorRGB
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
    End Structure

    ''' <summary>
    ''' Chart appearance settings. StructPreferenzeGenerali holds two of these, GraficoTitoli and
    ''' GraficoFondi, so securities and funds are drawn with separate settings. The three
    ''' AreaPercentualeY fields are Single values, one per pane: price, indicator and volume.
    ''' </summary>
    Public Structure StructGraficoAvanzato
        Dim GaussCoefficient As Integer
        Dim StDFlaT3 As Integer
        Dim AMA_Inverse As Boolean
        Dim AreaPercentualeYGrafico As Single
        Dim AreaPercentualeYIndicatore As Single
        Dim AreaPercentualeYVolume As Single
        Dim AreaSbalzoNumeroGiorni As Integer
        Dim AsseYSxPlot As Boolean
        Dim AsseYSxTestoPlot As Boolean
        Dim AsseYDxPlot As Boolean
        Dim AsseYDxTestoPlot As Boolean
        Dim AssiColore As Integer
        Dim GrigliaXPlot As Boolean
        Dim GrigliaXColore As Integer
        Dim GrigliaXStile As Integer
        Dim SfondoColore As Integer
        Dim SLTPOn As Boolean
        Dim SLTPOff As Boolean
        Dim SLTPEstesi As Boolean
        Dim SLTPColoreSL As Integer
        Dim SLTPColoreTP As Integer
        Dim GraficoCandeleColoreBorderUp As Integer
        Dim GraficoCandeleColoreFillUp As Integer
        Dim GraficoCandeleColoreBorderDown As Integer
        Dim GraficoCandeleColoreFillDown As Integer
        Dim GraficoBarreColore As Integer
        Dim GraficoLineareColore As Integer
        Dim GraficoLineareSpessore As Integer
        Dim GraficoMediaMobile1Colore As Integer
        Dim GraficoMediaMobile1Stile As Integer
        Dim GraficoMediaMobile2Colore As Integer
        Dim GraficoMediaMobile2Stile As Integer
        Dim GraficoMediaMobile3Colore As Integer
        Dim GraficoMediaMobile3Stile As Integer
        Dim BollingerPlot As Boolean
        Dim BollingerColore As Integer
        Dim BollingerStile As Integer
        Dim PSARPlot As Boolean
        Dim PSARColore As Integer
        Dim IndicatoreBarre As Boolean
        Dim IndicatoreColore As Integer
        Dim IndicatoreSpessore As Integer
        Dim IndicatoreMediaMobileColore As Integer
        Dim IndicatoreMediaMobileStile As Integer
        Dim VolumeColore As Integer
        Dim VolumeMediaMobileColore As Integer
        Dim VolumeMediaMobileSpessore As Integer
        Dim EquityLinePlot As Boolean
        Dim EquityLineLongShort As Boolean
        Dim EquityLineColore As Integer
        Dim EquityLineStile As Integer
        Dim EquityLineSpessore As Integer
        Dim OperazioniPlot As Boolean
        Dim OperazioniBuyColore As Integer
        Dim OperazioniSellColore As Integer
        Dim TSPrincipaleBuyColore As Integer
        Dim TSPrincipalePlot As Boolean
        Dim TSPrincipaleSellColore As Integer
        Dim TSSecondarioPlot As Boolean
        Dim TSVolumePlot As Boolean
        Dim TSSecondarioBuyColore As Integer
        Dim TSSecondarioSellColore As Integer
        Dim EntitaPlot As Boolean
        Dim EntitaDimPoint As Integer
        Dim SimboliPTLPlot As Boolean
        Dim FibonacciLinePlot As Boolean
        Dim FibonacciFanPlot As Boolean
        Dim FibonacciFanIncrociatiPlot As Boolean
        Dim PTLUpColore As Integer
        Dim PTLDownColore As Integer

        Dim PivotPlot As Boolean
        Dim PivotColore1 As Integer
        Dim PivotColore2 As Integer
        Dim PivotColore3 As Integer

    End Structure

    ''' <summary>
    ''' Default view for a newly opened chart. StructPreferenzeGenerali keeps one copy for
    ''' securities and one for funds.
    ''' </summary>
    Public Structure StructGraficoScreenDefault
        Dim Periodo As String
        Dim Tipo As String
        Dim Indicatore As String
        Dim ColoreEntita As Integer
        Dim SpessoreEntita As Integer
    End Structure

    ''' <summary>
    ''' Per-security analysis parameters. ReadParTitolo returns one of these, and TestTS, TestTSL
    ''' and TestTSVol read all their settings from it.
    ''' </summary>
    Public Structure StructParamAT
        Dim Nome As String
        Dim Paniere As String
        Dim Ticker1 As String
        Dim Ticker2 As String
        Dim Ticker3 As String
        Dim Ticker4 As String
        Dim Ticker5 As String
        Dim Ticker6 As String
        Dim Data1 As Object
        Dim Data2 As Object
        Dim GGMediaM1 As Integer
        Dim AttivazioneMM1 As Boolean
        Dim GGMediaM2 As Integer
        Dim AttivazioneMM2 As Boolean
        Dim GGMediaM3 As Integer
        Dim AttivazioneMM3 As Boolean
        Dim GGBaseRSI As Integer
        Dim GGMediaMRSI As Integer
        Dim GGBaseROC As Integer
        Dim GGMediaMROC As Integer
        Dim GGMediaMMACD As Integer
        Dim GGPistaC As Integer
        Dim GGMediaPistaC As Integer
        ''' <summary>
        ''' Length N of the exponential average of daily volume that TestTSVol compares each day's
        ''' volume with. It is seeded with the mean of the first N volumes, and no signal comes
        ''' before candle N+1.
        ''' </summary>
        Dim GGMediaVolume As Integer
        ''' <summary>
        ''' TestTS computes signals only when this field is True, on top of the matching Titoli
        ''' column having been True in its query.
        ''' </summary>
        Dim AttivazioneTSPr As Boolean
        ' Nuovo tipo di traiettoria
        Dim TipoTSPr As Integer
        Dim TSPrGGBaseRSI As Integer
        Dim TSPrSogliaRSI As Single
        Dim TSPrGGBaseROC As Integer
        Dim TSPrGGMediaMROC As Integer
        ''' <summary>
        ''' Length N of the first exponential average in TestTS, seeded with the mean of the first N
        ''' closes and then updated with a = 2/(N+1). For N = 9, a = 0.2.
        ''' </summary>
        Dim TSPrGGMediaM1 As Integer
        ''' <summary>
        ''' Length of the second average. A buy is the first average crossing above this one and a
        ''' sell is it crossing below. No signal is given up to the larger of the two lengths.
        ''' </summary>
        Dim TSPrGGMediaM2 As Integer
        Dim AttivazioneTSSec As Boolean
        Dim TSSecSogliaPercRSI As Single
        Dim TSSecSogliaPercROC As Single
        Dim TSSecSogliaPercMACD As Single
        Dim TSSecSogliaPercPC As Single

        Dim AllarmeTSPr As Boolean
        Dim AllarmeTSSec As Boolean
        Dim AllarmePerfUp As Boolean
        Dim AllarmePerfDown As Boolean
        Dim AllarmeSL As Boolean
        Dim AllarmeTP As Boolean

        Dim TSCommissInFisse As Single
        Dim TSCommissInPerc As Single
        Dim TSCommissOutFisse As Single
        Dim TSCommissOutPerc As Single

        Dim PreferenzaTS As String

        Dim EquityLineCumulative As Integer

        Dim FlagTrading As Integer

        ' Nuovi Parametri
        Dim GGBaseStocastico As Integer
        Dim GGMediaStocastico As Integer
        Dim TSSecSogliaPercStocastico As Single

        Dim GGMediaOBV As Integer
        Dim TSSecSogliaPercOBV As Single

        Dim GGBaseBollinger As Integer
        Dim NSTDDEVBollinger As Single

        Dim GGBaseVolatilita As Integer
        Dim GGMediaVolatilita As Integer
        Dim ModelloGrafico30 As String
        Dim TSSecSogliaPercVolatilita As Single

        Dim GGBaseADX As Integer
        Dim GGMediaADX As Integer
        Dim TSSecSogliaPercADX As Single

        Dim TipoMetastock As Boolean
        Dim FileMetastock As String

        ' Nuovi parametri versione 6.0.1.4
        Dim AllarmeTSL As Boolean
        ''' <summary>
        ''' Percent below the highest high at which TestTSL raises its alarm. With a high of 80 and
        ''' a value of 5, the stop is 76, and a last close of 75.9 triggers it.
        ''' </summary>
        Dim TSLSoglia As Single
        ''' <summary>
        ''' Number of most recent candles TestTSL reads. The highest high comes from all of them,
        ''' and the tested close comes from the newest one.
        ''' </summary>
        Dim TSLNumGG As Integer

        ' Nuovi parametri versione 6.0.1.16
        Dim GGBaseDEMA As Integer
        Dim GGBaseSMA As Integer

        ' Nuovi parametri versione 6.0.1.33
        Dim TickerIsin As String

        ' Nuovi parametri versione 6.1.0.10
        Dim TickerBloomberg As String
        Dim Valuta As String
        Dim RNValuta As Long
        Dim Benchmark As String
        Dim RNBenchmark As Long
        Dim CalcolaFR As Boolean
        Dim GGForzaRelativa As Integer
        Dim Mercato As String

        ' Nuovi parametri versione 6.1.0.108 - 6.1.0.126
        Dim Emittente As String

        ' Nuovi parametri versione 6.1.0.134
        Dim Scadenza As Object
        Dim LottoMin As Integer

        ' Nuovi parametri versione 6.1.0.144
        Dim Cedola As Single
        Dim Rendimento As Single
        Dim Rating As String

        ' Nuovi parametri versione 6.1.0.151
        Dim Paese As String

        ' Nuovi parametri versione 6.1.0.186
        Dim GGBaseCMO As Integer
        Dim GGMediaCMO As Integer

        ' Nuovi parametri versione 6.1.0.219
        Dim CalcolaDema As Boolean
        Dim DemaSL As Single
        Dim DemaTRSL As Single
        Dim DemaPercMin As Single
        Dim DemaPercDelta As Single
        Dim DemaPercSupSma As Single
        Dim DemaPercLiquid As Single

        ' Nuovi parametri versione 6.1.0.233 - 6.1.0.230 - 6.1.0.229
        Dim AttivazioneTSVol As Boolean
        Dim AllarmeTSVol As Boolean

    End Structure

    Public Structure StructLista2Download
        Dim MarketInx As Integer
        Dim Market As String
        Dim GrpInx As Integer
        Dim SGrpInx As Integer
        Dim InfoTicker As String
        Dim Ticker As String
        Dim Descrizione As String
        Dim Lista As String
    End Structure


    ''' <summary>
    ''' Application-wide preferences, grouped by feature: proxy, last opened database and portfolio,
    ''' historical download and its timer, the import sources, ticker bar, charts, genetic
    ''' optimisation, alarms and home page buttons. Many on/off options are stored as Integer rather
    ''' than Boolean.
    ''' </summary>
    Public Structure StructPreferenzeGenerali
        Dim ProxyUser As String
        Dim ProxyServer As String
        Dim ProxyPwd As String
        Dim ProxyPort As Integer
        Dim PrecisDownHist As Integer
        ' dati relativi al database e alle posizioni finanziarie aperte e storico
        Dim GeneraleAperturaUltimoDB As Integer
        Dim GeneraleNomeUltimoDB As String
        Dim GeneraleAperturaUltimoPortafoglio As Integer
        Dim GeneraleNomeUltimoPortafoglio As String
        Dim GeneraleRNUltimoPortafoglio As Integer
        Dim GeneraleCaricaUltimoAmbiente As Integer
        Dim GeneraleCaricaManualePDF As Integer ' Nuovo parametro versione 6.0.1.7 - scarica manuale oppure PDF
        Dim GeneraleNoAggiornamentoAlberoTitoli As Integer ' Nuovo parametro versione 6.1.0.36

        ' dati relativo al download storici Yahoo
        Dim YahooStoriciListaTitoli As String
        Dim YahooStoriciScaricaUltimi5Anni As Integer
        Dim YahooStoriciScaricaPeriodo As Integer
        Dim YahooStoriciScaricaPeriodoDal As Object
        Dim YahooStoriciScaricaPeriodoAl As Object

        ' nuovo parametro da inserire versione 5.5.0.3 per import dati EOD con chiave di accesso
        Dim YahooEODListaTitoli As String

        ' nuovi parametri da inserire versione 9.5 per semplificazione download
        Dim YahooAzioniImporta As Integer
        Dim YahooAzioniCreaTitoli As Integer
        Dim YahooAzioniImportDescrizione As Integer  ' Nuovo parametro versione 6.0.1.4
        Dim YahooAzioniTestSLTP As Integer
        Dim YahooAzioniTestPTL As Integer
        ' Nuovi parametri 6.0.1.4 trading system a trailing stop loss
        Dim YahooAzioniTestTSPr As Integer
        Dim YahooAzioniTestTSL As Integer
        ' Nuovi parametri 6.1.0.229 trading system volatilità
        Dim YahooAzioniTestTSVol As Integer
        Dim YahooAzioniElimina As Integer

        ' temporizzatore download storici 
        Dim YahooTemporizzaCicla As Integer
        ' Nuovi parametri 6.1.0.244 periodo in minuti
        Dim YahooTemporizzaCiclaMinuti As Single

        Dim YahooTemporizzaLimitaIntervallo As Integer
        Dim YahooTemporizzaLimitaIntervalloDalle As Object
        Dim YahooTemporizzaLimitaIntervalloAlle As Object
        Dim YahooTemporizzaLimitaFeriali As Integer
        Dim YahooTemporizzaLanciaAdAvvio As Integer
        Dim YahooTemporizzaLancioGiornaliero As Integer
        Dim YahooTemporizzaLancioGiornalieroAlle As Object

        ' Avanzate Web
        Dim YahooAvanzateWebStoriciP1 As String
        Dim YahooAvanzateWebEODP1 As String
        Dim YahooAvanzateWebEODP2 As String
        Dim YahooAvanzateWebEODP3 As String
        Dim YahooAvanzateWebPaginaTitolo As String
        Dim YahooAvanzateWebPAginaRicerca As String

        ' dati relativi per l'importazione da Metastock
        Dim MetastockVisualizzaOpzioni As Integer
        Dim MetastockCartellaPrincipale As String
        Dim MetastockCartellaTitoli As String
        Dim MetastockImportaTuttiDati As Integer
        Dim MetastockImportaTuttiDatiNumeroCampi As Integer
        Dim MetastockImportaDatiRecenti As Integer
        Dim MetastockImportaDatiRecentiGiornate As Integer
        Dim MetastockImportaDatiRecentiVerificaSplit As Integer
        Dim MetastockImportaDefinizioni As Integer
        Dim MetastockCreaTitoli As Integer
        Dim MetastockImportDescrizione As Integer ' Nuovo parametro versione 6.0.1.15

        ' dati relativo download da file Excel
        Dim ExcelVisualizzaOpzioni As Integer
        Dim ExcelNomeFoglioPerAggiornamento As String
        Dim ExcelFilePerAggiornamento As String
        Dim ExcelDefColonnaTicker As Integer
        Dim ExcelDefColonnaData As Integer
        Dim ExcelDefColonnaClose As Integer
        Dim ExcelDefColonnaDiff As Integer
        Dim ExcelDefColonnaOpen As Integer
        Dim ExcelDefColonnaMin As Integer
        Dim ExcelDefColonnaMax As Integer
        Dim ExcelDefColonnaVolume As Integer
        Dim ExcelRipetiCiclicamente As Integer
        Dim ExcelRipetiCiclicamenteSecondi As Integer


        ' dati relativo gestione ticker bar 
        Dim TickerBarTickerVisualizzato As String
        Dim TickerBarListaTitoli As String
        Dim TickerBarRipetiCiclicamenteSecondi As Integer

        ' dati relativo grafico
        Dim GraficoTitoli As StructGraficoAvanzato
        Dim GraficoFondi As StructGraficoAvanzato
        Dim GraficoMDIChild As Integer
        Dim GraficoOnTop As Integer
        Dim GraficoUsaModelloPredefinito As Integer
        Dim GraficoRefreshCiclico As Integer
        Dim GraficoRefreshCiclicoSecondi As Integer
        Dim GraficoScreenDefault As Integer
        ''' <summary>
        ''' Securities and funds each get their own screen defaults, matching the separate
        ''' GraficoTitoli and GraficoFondi appearance settings.
        ''' </summary>
        Dim GraficoScreenTitoli As StructGraficoScreenDefault
        Dim GraficoScreenFondi As StructGraficoScreenDefault
        ' Nuovo parametro 6.1.0.255
        Dim GraficoScrollWZoom As Boolean
        ' Nuovo parametro 7.0.0.2
        Dim GraficoToolTip As Boolean

        ' Grafico Lineare Titoli Mutliplo Massimo 12
        Dim LineareTitolo1 As Long
        ''' <summary>
        ''' Twelve fixed pairs of a Long and an Integer colour for the multi-line chart. There is no
        ''' array, so a thirteenth line would need new fields here.
        ''' </summary>
        Dim LineareTitolo1Colore As Integer
        Dim LineareTitolo2 As Long
        Dim LineareTitolo2Colore As Integer
        Dim LineareTitolo3 As Long
        Dim LineareTitolo3Colore As Integer
        Dim LineareTitolo4 As Long
        Dim LineareTitolo4Colore As Integer
        Dim LineareTitolo5 As Long
        Dim LineareTitolo5Colore As Integer
        Dim LineareTitolo6 As Long
        Dim LineareTitolo6Colore As Integer
        Dim LineareTitolo7 As Long
        Dim LineareTitolo7Colore As Integer
        Dim LineareTitolo8 As Long
        Dim LineareTitolo8Colore As Integer
        Dim LineareTitolo9 As Long
        Dim LineareTitolo9Colore As Integer
        Dim LineareTitolo10 As Long
        Dim LineareTitolo10Colore As Integer
        Dim LineareTitolo11 As Long
        Dim LineareTitolo11Colore As Integer
        Dim LineareTitolo12 As Long
        Dim LineareTitolo12Colore As Integer

        ' dati relativi alla gestione del genetico
        Dim GeneticoNumeroIndividui As Integer
        Dim GeneticoNumeroGenerazioni As Integer
        ''' <summary>
        ''' Both probabilities are stored as Single; nothing in the structure keeps them between 0
        ''' and 1.
        ''' </summary>
        Dim GeneticoProbabilitaCrossover As Single
        Dim GeneticoProbabilitaMutazione As Single
        Dim GeneticoCapitaleIniziale As Single
        Dim GeneticoCommissioniFisseIn As Single
        Dim GeneticoCommissioniPercIn As Single
        Dim GeneticoCommissioniFisseOut As Single
        Dim GeneticoCommissioniPercOut As Single
        Dim GeneticoEquityCumulativa As Integer
        Dim GeneticoLongShort As Integer

        Dim GeneticoValoreMinimoMM1 As Integer
        Dim GeneticoValoreMassimoMM1 As Integer
        Dim GeneticoValoreMinimoMM2 As Integer
        Dim GeneticoValoreMassimoMM2 As Integer

        ' Elementi per allarmi tecnici
        Dim AllarmiVisualizzaTutti As Integer
        Dim AllarmiApriGrigliaScattati As Integer

        ' Parametri per la gestione della Home Page


        '22/05/2010
        Dim VisualizzaPulsantePr1 As Boolean
        Dim VisualizzaPulsantePr2 As Boolean
        Dim VisualizzaPulsantePr3 As Boolean
        Dim VisualizzaPulsantePr4 As Boolean
        Dim VisualizzaPulsantePr5 As Boolean
        Dim VisualizzaPulsantePr6 As Boolean
        Dim VisualizzaPulsantePr7 As Boolean
        Dim VisualizzaPulsantePr8 As Boolean
        Dim VisualizzaPulsanteGrafico1 As Boolean
        Dim VisualizzaPulsanteGrafico2 As Boolean
        Dim VisualizzaPulsanteGrafico3 As Boolean

        '14/06/2011
        Dim MostraFinestraOpzioniInternazionali As Boolean

    End Structure



#End Region

End Module
