Partial Module MMain

    ''' <summary>
    ''' Loads every preference in two passes. The first pass writes a hard-coded default into each
    ''' field. The second pass asks the registry for each key and passes the field's current value
    ''' as the fallback. The order is required: the second pass relies on the first both for missing
    ''' keys and for stored values that fail conversion. A field read below that has no default
    ''' above falls back to whatever it held before this call.
    ''' </summary>
    Public Sub ReadPreferenze()
        ' Every failure in this routine is skipped instead of raised. On the read pass this
        ' matters most. When a stored string cannot be converted to a field's type, the assignment
        ' does not happen and the field keeps the default set in the first pass. Because errors
        ' never leave the routine, the cursor reset at the end is always reached.
        On Error Resume Next 'Fix al 09/04/2010
        ' Shows the wait cursor while the registry is read. The reset at the end always runs,
        ' because every error is resumed.
        Cursor.Current = Cursors.WaitCursor

        'VALORI DI DEFAULT
        '================================================================================================
        GeneraleAperturaUltimoDB = 1
        GeneraleNomeUltimoDB = "MomDatiVT.mdb"
        GeneraleAperturaUltimoPortafoglio = 1
        GeneraleNomeUltimoPortafoglio = ""
        GeneraleRNUltimoPortafoglio = 0
        GeneraleCaricaUltimoAmbiente = 1
        GeneraleCaricaManualePDF = 1
        GeneraleNoAggiornamentoAlberoTitoli = 0
        YahooStoriciListaTitoli = "LISTA ESEMPIO"
        YahooStoriciScaricaUltimi5Anni = 0
        ' This flag defaults to -1 while most flags here use 1. In VB, -1 is the integer value of
        ' True, so code that tests the field may compare against either form. Check which form is
        ' used before changing it to 1.
        YahooStoriciScaricaPeriodo = -1
        ' The default range is the year ending today, taken from the clock on each call. When the
        ' year is subtracted from a leap day, DateAdd moves the result to the last day of
        ' February. Once a range has been saved, the stored dates replace this rolling default and
        ' no longer move with the clock.
        YahooStoriciScaricaPeriodoDal = DateAdd("yyyy", -1, Today)
        YahooStoriciScaricaPeriodoAl = Today
        YahooEODListaTitoli = "LISTA ESEMPIO"
        YahooAzioniImporta = 1
        YahooAzioniCreaTitoli = 1
        YahooAzioniImportDescrizione = 1
        YahooAzioniTestSLTP = 1
        YahooAzioniTestPTL = 1
        YahooAzioniTestTSPr = 0
        YahooAzioniTestTSL = 0
        YahooAzioniTestTSVol = 0
        YahooAzioniElimina = 1
        YahooTemporizzaCicla = 0
        YahooTemporizzaCiclaMinuti = 1
        YahooTemporizzaLimitaIntervallo = 0
        ' CDate of a time-only string gives a Date that carries only a time part. On read, this
        ' default reaches GetSetting as text, and the stored text is converted back under the
        ' current regional settings. If those settings change between save and read, the
        ' conversion can fail, and then the default here is kept.
        YahooTemporizzaLimitaIntervalloDalle = CDate("09:50")
        YahooTemporizzaLimitaIntervalloAlle = CDate("17:50")
        YahooTemporizzaLimitaFeriali = 1
        YahooTemporizzaLanciaAdAvvio = 0
        YahooTemporizzaLancioGiornaliero = 0
        ' Same time-only Date form as the interval bounds, so it goes through the same
        ' culture-dependent text round trip on read.
        YahooTemporizzaLancioGiornalieroAlle = CDate("17:55")
        YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'Fix al 18/01/2018 (nuovo formato della FEED)
        YahooAvanzateWebEODP1 = "http://download.finance.yahoo.com/"
        YahooAvanzateWebEODP2 = "d/quotes.csv?s="
        ' The default ends with a space, and that space is also part of the fallback given to
        ' GetSetting. Trimming the literal changes the value used whenever no setting is stored.
        YahooAvanzateWebEODP3 = "&f=sl1t1d1c1ohgvn&e=.csv "
        YahooAvanzateWebPaginaTitolo = "http://it.finance.yahoo.com/q?s="
        YahooAvanzateWebPAginaRicerca = "https://it.finance.yahoo.com/quote/FTSEMIB.MI?p=FTSEMIB.MI" 'Fix al 25/02/2013
        MetastockVisualizzaOpzioni = 1
        ' These default paths are not checked for existence here. A missing folder or file only
        ' shows up where the setting is used.
        MetastockCartellaPrincipale = "C:\FINTRADE\BD"
        MetastockCartellaTitoli = ""
        MetastockImportaTuttiDati = 0
        MetastockImportaTuttiDatiNumeroCampi = 7
        ' Defaults to -1 like YahooStoriciScaricaPeriodo, not 1; the same caution applies before
        ' changing it.
        MetastockImportaDatiRecenti = -1
        MetastockImportaDatiRecentiGiornate = 5
        MetastockImportaDatiRecentiVerificaSplit = 1
        MetastockImportaDefinizioni = 0
        MetastockCreaTitoli = 0
        MetastockImportDescrizione = 0
        ExcelVisualizzaOpzioni = 1
        ExcelFilePerAggiornamento = "C:\Programmi\Carlo Bianchi\BridaLor\Import\Excel\Exc2Mom.xls"
        ExcelNomeFoglioPerAggiornamento = "Foglio1"
        ' The defaults place the eight fields in columns 1 to 8, with no column used twice. Values
        ' read back from the registry are not checked for range or for two fields sharing a
        ' column.
        ExcelDefColonnaTicker = 8
        ExcelDefColonnaData = 1
        ExcelDefColonnaClose = 2
        ExcelDefColonnaDiff = 7
        ExcelDefColonnaOpen = 3
        ExcelDefColonnaMin = 4
        ExcelDefColonnaMax = 5
        ExcelDefColonnaVolume = 6
        ExcelRipetiCiclicamente = 0
        ExcelRipetiCiclicamenteSecondi = 5
        TickerBarTickerVisualizzato = "Ticker3"
        TickerBarListaTitoli = ""
        TickerBarRipetiCiclicamenteSecondi = 5
        ' The three area shares add up to 100 (70 + 17 + 13) and split the chart height among the
        ' chart, indicator and volume areas. The values read back from the registry are not
        ' checked to keep that sum, or to stay within 0 to 100.
        GraficoTitoli.AreaPercentualeYGrafico = 70
        GraficoTitoli.AreaPercentualeYIndicatore = 17
        GraficoTitoli.AreaPercentualeYVolume = 13
        GraficoTitoli.AreaSbalzoNumeroGiorni = 0
        GraficoTitoli.AsseYSxPlot = False 'Fix al 31/01/2019
        GraficoTitoli.AsseYSxTestoPlot = True 'Fix al 31/01/2019
        GraficoTitoli.AsseYDxPlot = False 'Fix al 31/01/2019
        GraficoTitoli.AsseYDxTestoPlot = True 'Fix al 31/01/2019
        ' Colour fields hold signed 32-bit ARGB integers, the same form Color.ToArgb returns. With
        ' an alpha byte of 255 they come out negative. They are saved and read back as plain
        ' integers through their text form, with no range check.
        GraficoTitoli.AssiColore = -16777216
        GraficoTitoli.GrigliaXPlot = True
        GraficoTitoli.GrigliaXColore = -2105377 'Fix al 25/06/2009
        GraficoTitoli.GrigliaXStile = 0 'Continua
        GraficoTitoli.SfondoColore = -1
        GraficoTitoli.SLTPOn = True
        GraficoTitoli.SLTPOff = True
        GraficoTitoli.SLTPEstesi = False
        GraficoTitoli.SLTPColoreSL = -16776961
        GraficoTitoli.SLTPColoreTP = -65536
        GraficoTitoli.GraficoCandeleColoreBorderUp = -16777216
        GraficoTitoli.GraficoCandeleColoreFillUp = -1
        GraficoTitoli.GraficoCandeleColoreBorderDown = -16777216
        GraficoTitoli.GraficoCandeleColoreFillDown = -16777216
        GraficoTitoli.GraficoBarreColore = -16777216
        GraficoTitoli.GraficoLineareColore = -16776961
        GraficoTitoli.GraficoLineareSpessore = 1
        GraficoTitoli.GraficoMediaMobile1Colore = -16716564
        GraficoTitoli.GraficoMediaMobile1Stile = 0 'Continua
        GraficoTitoli.GraficoMediaMobile2Colore = -32768
        GraficoTitoli.GraficoMediaMobile2Stile = 0 'Continua
        GraficoTitoli.GraficoMediaMobile3Colore = -16744448
        GraficoTitoli.GraficoMediaMobile3Stile = 0 'Continua
        GraficoTitoli.BollingerPlot = False
        GraficoTitoli.BollingerColore = -16716564
        GraficoTitoli.BollingerStile = 0 'Continua
        GraficoTitoli.PSARPlot = False
        GraficoTitoli.PSARColore = -32768
        GraficoTitoli.IndicatoreBarre = False 'Fix al 29/01/2009
        GraficoTitoli.IndicatoreColore = -16776961
        GraficoTitoli.IndicatoreSpessore = 1
        GraficoTitoli.IndicatoreMediaMobileColore = -16716564
        GraficoTitoli.IndicatoreMediaMobileStile = 1 'Tratteggiato
        GraficoTitoli.VolumeColore = -16776961
        GraficoTitoli.VolumeMediaMobileColore = -65536
        GraficoTitoli.VolumeMediaMobileSpessore = 2
        GraficoTitoli.EquityLinePlot = False
        GraficoTitoli.EquityLineLongShort = False
        GraficoTitoli.EquityLineColore = -3224064
        GraficoTitoli.EquityLineStile = 0 'Continua
        GraficoTitoli.EquityLineSpessore = 2
        GraficoTitoli.OperazioniPlot = False
        GraficoTitoli.OperazioniBuyColore = -16711936
        GraficoTitoli.OperazioniSellColore = -32768
        GraficoTitoli.TSPrincipaleBuyColore = -16776961
        GraficoTitoli.TSPrincipalePlot = False
        GraficoTitoli.TSPrincipaleSellColore = -65536
        GraficoTitoli.TSSecondarioPlot = False
        GraficoTitoli.TSVolumePlot = False
        GraficoTitoli.TSSecondarioBuyColore = -16711936
        GraficoTitoli.TSSecondarioSellColore = -32768
        GraficoTitoli.EntitaPlot = True
        ' Default point size. On read, any stored value below 1 is raised to 1.
        GraficoTitoli.EntitaDimPoint = 3
        GraficoTitoli.SimboliPTLPlot = True 'Fix al 02/02/2009
        GraficoTitoli.FibonacciLinePlot = True 'Fix al 30/07/2016
        GraficoTitoli.FibonacciFanPlot = True 'Fix al 30/07/2016
        GraficoTitoli.FibonacciFanIncrociatiPlot = True 'Fix al 30/07/2016
        GraficoTitoli.PTLUpColore = -16711936
        GraficoTitoli.PTLDownColore = -32768
        GraficoTitoli.PivotPlot = False
        GraficoTitoli.PivotColore1 = -16716564
        GraficoTitoli.PivotColore2 = -32768
        GraficoTitoli.PivotColore3 = -16744448
        '----------------------------------------------------------------------
        GraficoFondi.AreaPercentualeYGrafico = 70
        GraficoFondi.AreaPercentualeYIndicatore = 17
        GraficoFondi.AreaPercentualeYVolume = 13
        GraficoFondi.AreaSbalzoNumeroGiorni = 0
        GraficoFondi.AsseYSxPlot = False 'Fix al 31/01/2019
        GraficoFondi.AsseYSxTestoPlot = True 'Fix al 31/01/2019
        GraficoFondi.AsseYDxPlot = False 'Fix al 31/01/2019
        GraficoFondi.AsseYDxTestoPlot = True 'Fix al 31/01/2019
        GraficoFondi.AssiColore = -3618616
        GraficoFondi.GrigliaXPlot = True
        GraficoFondi.GrigliaXColore = -11579569
        GraficoFondi.GrigliaXStile = 1 'Punteggiato
        GraficoFondi.SfondoColore = -16777216
        GraficoFondi.SLTPOn = True
        GraficoFondi.SLTPOff = True
        GraficoFondi.SLTPEstesi = False
        GraficoFondi.SLTPColoreSL = -16776961
        GraficoFondi.SLTPColoreTP = -65536
        GraficoFondi.GraficoCandeleColoreBorderUp = -16744448
        GraficoFondi.GraficoCandeleColoreFillUp = -16744448
        GraficoFondi.GraficoCandeleColoreBorderDown = -65536
        GraficoFondi.GraficoCandeleColoreFillDown = -65536
        GraficoFondi.GraficoBarreColore = -16711681
        GraficoFondi.GraficoLineareColore = -16711681
        GraficoFondi.GraficoLineareSpessore = 1
        GraficoFondi.GraficoMediaMobile1Colore = -65281
        GraficoFondi.GraficoMediaMobile1Stile = 1 'Tratteggiato
        GraficoFondi.GraficoMediaMobile2Colore = -32768
        GraficoFondi.GraficoMediaMobile2Stile = 1 'Tratteggiato
        GraficoFondi.GraficoMediaMobile3Colore = -16731136
        GraficoFondi.GraficoMediaMobile3Stile = 1 'Tratteggiato
        GraficoFondi.BollingerPlot = False
        GraficoFondi.BollingerColore = -65281
        GraficoFondi.BollingerStile = 1 'Tratteggiato
        GraficoFondi.PSARPlot = False
        GraficoFondi.PSARColore = -32768
        GraficoFondi.IndicatoreBarre = False 'Fix al 31/01/2019
        GraficoFondi.IndicatoreColore = -16711681
        GraficoFondi.IndicatoreSpessore = 1
        GraficoFondi.IndicatoreMediaMobileColore = -65281
        GraficoFondi.IndicatoreMediaMobileStile = 1 'Tratteggiato
        GraficoFondi.VolumeColore = -16744384
        GraficoFondi.VolumeMediaMobileColore = -65536
        GraficoFondi.VolumeMediaMobileSpessore = 2
        GraficoFondi.EquityLinePlot = False
        GraficoFondi.EquityLineLongShort = False
        GraficoFondi.EquityLineColore = -1513472
        GraficoFondi.EquityLineStile = 1 'Tratteggiato
        GraficoFondi.EquityLineSpessore = 2
        GraficoFondi.OperazioniPlot = False
        GraficoFondi.OperazioniBuyColore = -16711936
        GraficoFondi.OperazioniSellColore = -32768
        GraficoFondi.TSPrincipaleBuyColore = -16776961
        GraficoFondi.TSPrincipalePlot = False
        GraficoFondi.TSPrincipaleSellColore = -65536
        GraficoFondi.TSSecondarioPlot = False
        GraficoFondi.TSVolumePlot = False
        GraficoFondi.TSSecondarioBuyColore = -16711936
        GraficoFondi.TSSecondarioSellColore = -32768
        GraficoFondi.EntitaPlot = True
        GraficoFondi.EntitaDimPoint = 3
        GraficoFondi.SimboliPTLPlot = True 'Fix al 02/02/2009
        GraficoFondi.FibonacciLinePlot = True 'Fix al 30/07/2016
        GraficoFondi.FibonacciFanPlot = True 'Fix al 30/07/2016
        GraficoFondi.FibonacciFanIncrociatiPlot = True 'Fix al 30/07/2016
        GraficoFondi.PTLUpColore = -16711936
        GraficoFondi.PTLDownColore = -32768
        GraficoFondi.PivotPlot = False
        GraficoFondi.PivotColore1 = -65281
        GraficoFondi.PivotColore2 = -32768
        GraficoFondi.PivotColore3 = -16731136
        '----------------------------------------------------------------------
        GraficoMDIChild = 0
        GraficoOnTop = 0
        GraficoScrollWZoom = True
        GraficoToolTip = False
        GraficoRefreshCiclico = 0
        GraficoRefreshCiclicoSecondi = 45
        GraficoScreenDefault = 1
        GraficoUsaModelloPredefinito = 0 'Fix 29/01/2020
        '----------------------------------------------------------------------
        GraficoScreenTitoli.Periodo = "6 Mesi"
        GraficoScreenTitoli.Tipo = "Candlestick"
        GraficoScreenTitoli.Indicatore = "Stocastico"
        ' Taken from Color.Red at run time instead of written as a literal. It is still the same
        ' ARGB integer form as the chart colours and is stored the same way.
        GraficoScreenTitoli.ColoreEntita = Color.Red.ToArgb 'Fix al 08/01/2009
        GraficoScreenTitoli.SpessoreEntita = 2 'Fix al 08/01/2009
        '----------------------------------------------------------------------
        GraficoScreenFondi.Periodo = "1 Anno"
        GraficoScreenFondi.Tipo = "Lineare"
        GraficoScreenFondi.Indicatore = "MACD"
        GraficoScreenFondi.ColoreEntita = Color.Red.ToArgb 'Fix al 08/01/2009
        GraficoScreenFondi.SpessoreEntita = 2 'Fix al 08/01/2009
        '----------------------------------------------------------------------
        LineareTitolo1 = 0
        ' Unlike the chart colours, these values are positive with a zero top byte. Read as ARGB
        ' they would be fully transparent. Do not move a value between this group and the chart
        ' colour fields without checking how each group is consumed.
        LineareTitolo1Colore = 16711680
        LineareTitolo2 = 0
        LineareTitolo2Colore = 255
        LineareTitolo3 = 0
        LineareTitolo3Colore = 65280
        LineareTitolo4 = 0
        LineareTitolo4Colore = 33023
        LineareTitolo5 = 0
        LineareTitolo5Colore = 16776960
        LineareTitolo6 = 0
        LineareTitolo6Colore = 16711935
        LineareTitolo7 = 0
        LineareTitolo7Colore = 65535
        LineareTitolo8 = 0
        LineareTitolo8Colore = 128
        LineareTitolo9 = 0
        LineareTitolo9Colore = 8454016
        LineareTitolo10 = 0
        LineareTitolo10Colore = 12615935
        LineareTitolo11 = 0
        LineareTitolo11Colore = 8421504
        LineareTitolo12 = 0
        LineareTitolo12Colore = 12632256
        '----------------------------------------------------------------------
        Str_t_ini = Format(DateAdd("yyyy", -4, Today), "dd/MM/yyyy")
        Str_t_fin = Format(Today, "dd/MM/yyyy")
        GeneticoNumeroIndividui = 500
        GeneticoNumeroGenerazioni = 30
        ' Nothing in this routine keeps these values between 0 and 1. Like every number here, they
        ' pass through text using the current culture's decimal separator. A value saved under one
        ' separator setting may therefore read back as a different number, or fail and keep this
        ' default.
        GeneticoProbabilitaCrossover = 0.8
        GeneticoProbabilitaMutazione = 0.01
        GeneticoCapitaleIniziale = 3000
        GeneticoCommissioniFisseIn = 0
        GeneticoCommissioniPercIn = 0.2
        GeneticoCommissioniFisseOut = 0
        GeneticoCommissioniPercOut = 0.2
        GeneticoEquityCumulativa = 0
        GeneticoLongShort = 0
        ' Period bounds are 1 to 60 for MM1 and 1 to 300 for MM2. Each bound is read on its own,
        ' so a saved minimum above its maximum is accepted as it stands.
        GeneticoValoreMinimoMM1 = 1
        GeneticoValoreMassimoMM1 = 60
        GeneticoValoreMinimoMM2 = 1
        GeneticoValoreMassimoMM2 = 300
        '----------------------------------------------------------------------
        AllarmiVisualizzaTutti = 0
        AllarmiApriGrigliaScattati = 1
        '----------------------------------------------------------------------
        VisualizzaPulsantePr1 = True
        VisualizzaPulsantePr2 = True
        VisualizzaPulsantePr3 = True
        VisualizzaPulsantePr4 = True
        VisualizzaPulsantePr5 = True
        VisualizzaPulsantePr6 = True
        VisualizzaPulsantePr7 = True
        VisualizzaPulsantePr8 = True
        VisualizzaPulsanteGrafico1 = True
        VisualizzaPulsanteGrafico2 = True
        VisualizzaPulsanteGrafico3 = True
        ' Defaults to showing this window until a saved False is read back.
        MostraFinestraOpzioniInternazionali = True
        '----------------------------------------------------------------------


        windowsPosX = 150
        windowsPosY = 100
        windowsWidth = 1000
        windowsHeight = 600
        ' windowsMove is set here but never read back from the registry, so it is -1 after every
        ' call whatever was saved before.
        windowsMove = -1

        'Carica le preferenze made in Miroto
        '================================================================================================

        windowsPosX = GetSetting(My.Application.Info.Title, "Settings\Options", "windowsPosX", windowsPosX)
        ' Stored position and size are taken as read. Nothing here checks that the window lands on
        ' a visible screen or that the size is positive.
        windowsPosY = GetSetting(My.Application.Info.Title, "Settings\Options", "windowsPosY", windowsPosY)
        windowsWidth = GetSetting(My.Application.Info.Title, "Settings\Options", "windowsWidth", windowsWidth)
        windowsHeight = GetSetting(My.Application.Info.Title, "Settings\Options", "windowsHeight", windowsHeight)


        GeneraleAperturaUltimoDB = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoDB", GeneraleAperturaUltimoDB)
        ' A key that exists but holds an empty string returns that empty string, not the fallback.
        ' String fields then become empty. Numeric and date fields fail conversion on the empty
        ' text and keep their defaults.
        GeneraleNomeUltimoDB = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoDB", GeneraleNomeUltimoDB)
        GeneraleAperturaUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoPortafoglio", GeneraleAperturaUltimoPortafoglio)
        GeneraleNomeUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoPortafoglio", GeneraleNomeUltimoPortafoglio)
        GeneraleRNUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleRNUltimoPortafoglio", GeneraleRNUltimoPortafoglio)
        GeneraleCaricaUltimoAmbiente = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaUltimoAmbiente", GeneraleCaricaUltimoAmbiente)
        GeneraleCaricaManualePDF = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaManualePDF", GeneraleCaricaManualePDF)
        GeneraleNoAggiornamentoAlberoTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNoAggiornamentoAlberoTitoli", GeneraleNoAggiornamentoAlberoTitoli)
        YahooStoriciListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciListaTitoli", YahooStoriciListaTitoli)
        YahooStoriciScaricaUltimi5Anni = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaUltimi5Anni", YahooStoriciScaricaUltimi5Anni)
        YahooStoriciScaricaPeriodo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodo", YahooStoriciScaricaPeriodo)
        YahooStoriciScaricaPeriodoDal = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoDal", YahooStoriciScaricaPeriodoDal)
        YahooStoriciScaricaPeriodoAl = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoAl", YahooStoriciScaricaPeriodoAl)
        YahooEODListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooEODListaTitoli", YahooEODListaTitoli)
        YahooAzioniImporta = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImporta", YahooAzioniImporta)
        YahooAzioniCreaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniCreaTitoli", YahooAzioniCreaTitoli)
        YahooAzioniImportDescrizione = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImportDescrizione", YahooAzioniImportDescrizione)
        YahooAzioniTestSLTP = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestSLTP", YahooAzioniTestSLTP)
        YahooAzioniTestPTL = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestPTL", YahooAzioniTestPTL)
        YahooAzioniTestTSPr = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSPr", YahooAzioniTestTSPr)
        YahooAzioniTestTSL = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSL", YahooAzioniTestTSL)
        YahooAzioniTestTSVol = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSVol", YahooAzioniTestTSVol)
        YahooAzioniElimina = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniElimina", YahooAzioniElimina)
        YahooTemporizzaCicla = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCicla", YahooTemporizzaCicla)
        YahooTemporizzaCiclaMinuti = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCiclaMinuti", YahooTemporizzaCiclaMinuti)
        YahooTemporizzaLimitaIntervallo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervallo", YahooTemporizzaLimitaIntervallo)
        YahooTemporizzaLimitaIntervalloDalle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloDalle", YahooTemporizzaLimitaIntervalloDalle)
        YahooTemporizzaLimitaIntervalloAlle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloAlle", YahooTemporizzaLimitaIntervalloAlle)
        YahooTemporizzaLimitaFeriali = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaFeriali", YahooTemporizzaLimitaFeriali)
        YahooTemporizzaLanciaAdAvvio = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLanciaAdAvvio", YahooTemporizzaLanciaAdAvvio)
        YahooTemporizzaLancioGiornaliero = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornaliero", YahooTemporizzaLancioGiornaliero)
        YahooTemporizzaLancioGiornalieroAlle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornalieroAlle", YahooTemporizzaLancioGiornalieroAlle)
        YahooAvanzateWebStoriciP1 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebStoriciP1", YahooAvanzateWebStoriciP1)
        ' A stored prefix exactly equal to either of these two strings is replaced by the current
        ' default for this field. Any other saved value, including a custom one, is kept as read.
        ' The test runs after the read, so these prefixes cannot survive this routine. The
        ' replacement literal repeats the default given in the first pass; if that default
        ' changes, change it here too, or migrated users end up with a different prefix from new
        ' ones.
        If YahooAvanzateWebStoriciP1 = "http://ichart.yahoo.com/table.csv?s=" Or YahooAvanzateWebStoriciP1 = "http://chart.finance.yahoo.com/table.csv?s=" Then YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'FIX 12/06/2012 | Fix al 06/10/2016 | Fix al 18/01/2018 (nuovo formato della FEED)
        ' The same replacement for one more known prefix. The replacement value matches none of
        ' the tested strings, so the order of this test and the previous one does not matter.
        If YahooAvanzateWebStoriciP1 = "https://query1.finance.yahoo.com/v7/finance/download/" Then YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'Fix al 18/01/2018 (nuovo formato della FEED)
        YahooAvanzateWebEODP1 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP1", YahooAvanzateWebEODP1)
        YahooAvanzateWebEODP2 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP2", YahooAvanzateWebEODP2)
        YahooAvanzateWebEODP3 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP3", YahooAvanzateWebEODP3)
        YahooAvanzateWebPaginaTitolo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPaginaTitolo", YahooAvanzateWebPaginaTitolo)
        YahooAvanzateWebPAginaRicerca = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPAginaRicerca", YahooAvanzateWebPAginaRicerca)
        MetastockVisualizzaOpzioni = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockVisualizzaOpzioni", MetastockVisualizzaOpzioni)
        MetastockCartellaPrincipale = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaPrincipale", MetastockCartellaPrincipale)
        MetastockCartellaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaTitoli", MetastockCartellaTitoli)
        MetastockImportaTuttiDati = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDati", MetastockImportaTuttiDati)
        MetastockImportaTuttiDatiNumeroCampi = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDatiNumeroCampi", MetastockImportaTuttiDatiNumeroCampi)
        MetastockImportaDatiRecenti = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecenti", MetastockImportaDatiRecenti)
        MetastockImportaDatiRecentiGiornate = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiGiornate", MetastockImportaDatiRecentiGiornate)
        MetastockImportaDatiRecentiVerificaSplit = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiVerificaSplit", MetastockImportaDatiRecentiVerificaSplit)
        MetastockImportaDefinizioni = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDefinizioni", MetastockImportaDefinizioni)
        MetastockCreaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCreaTitoli", MetastockCreaTitoli)
        MetastockImportDescrizione = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportDescrizione", MetastockImportDescrizione)
        ExcelVisualizzaOpzioni = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelVisualizzaOpzioni", ExcelVisualizzaOpzioni)
        ExcelFilePerAggiornamento = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelFilePerAggiornamento", ExcelFilePerAggiornamento)
        ExcelNomeFoglioPerAggiornamento = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelNomeFoglioPerAggiornamento", ExcelNomeFoglioPerAggiornamento)
        ExcelDefColonnaTicker = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaTicker", ExcelDefColonnaTicker)
        ExcelDefColonnaData = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaData", ExcelDefColonnaData)
        ExcelDefColonnaClose = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaClose", ExcelDefColonnaClose)
        ExcelDefColonnaDiff = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaDiff", ExcelDefColonnaDiff)
        ExcelDefColonnaOpen = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaOpen", ExcelDefColonnaOpen)
        ExcelDefColonnaMin = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMin", ExcelDefColonnaMin)
        ExcelDefColonnaMax = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMax", ExcelDefColonnaMax)
        ExcelDefColonnaVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaVolume", ExcelDefColonnaVolume)
        ExcelRipetiCiclicamente = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamente", ExcelRipetiCiclicamente)
        ExcelRipetiCiclicamenteSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamenteSecondi", ExcelRipetiCiclicamenteSecondi)
        TickerBarTickerVisualizzato = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarTickerVisualizzato", TickerBarTickerVisualizzato)
        TickerBarListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarListaTitoli", TickerBarListaTitoli)
        TickerBarRipetiCiclicamenteSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarRipetiCiclicamenteSecondi", TickerBarRipetiCiclicamenteSecondi)
        '----------------------------------------------------------------------
        GraficoTitoli.AreaPercentualeYGrafico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYGrafico", GraficoTitoli.AreaPercentualeYGrafico)
        GraficoTitoli.AreaPercentualeYIndicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYIndicatore", GraficoTitoli.AreaPercentualeYIndicatore)
        GraficoTitoli.AreaPercentualeYVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYVolume", GraficoTitoli.AreaPercentualeYVolume)
        GraficoTitoli.AreaSbalzoNumeroGiorni = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaSbalzoNumeroGiorni", GraficoTitoli.AreaSbalzoNumeroGiorni)
        ' Booleans pass through GetSetting as text: the default becomes "True" or "False", and the
        ' stored text is converted back. Numeric text also converts, with any nonzero value giving
        ' True. Any other text fails conversion and leaves the default.
        GraficoTitoli.AsseYSxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxPlot", GraficoTitoli.AsseYSxPlot)
        GraficoTitoli.AsseYSxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxTestoPlot", GraficoTitoli.AsseYSxTestoPlot)
        GraficoTitoli.AsseYDxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxPlot", GraficoTitoli.AsseYDxPlot)
        GraficoTitoli.AsseYDxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxTestoPlot", GraficoTitoli.AsseYDxTestoPlot)
        GraficoTitoli.AssiColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAssiColore", GraficoTitoli.AssiColore)
        GraficoTitoli.GrigliaXPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXPlot", GraficoTitoli.GrigliaXPlot)
        GraficoTitoli.GrigliaXColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXColore", GraficoTitoli.GrigliaXColore)
        GraficoTitoli.GrigliaXStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXStile", GraficoTitoli.GrigliaXStile)
        GraficoTitoli.SfondoColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSfondoColore", GraficoTitoli.SfondoColore)
        GraficoTitoli.SLTPOn = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOn", GraficoTitoli.SLTPOn)
        GraficoTitoli.SLTPOff = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOff", GraficoTitoli.SLTPOff)
        GraficoTitoli.SLTPEstesi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPEstesi", GraficoTitoli.SLTPEstesi)
        GraficoTitoli.SLTPColoreSL = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreSL", GraficoTitoli.SLTPColoreSL)
        GraficoTitoli.SLTPColoreTP = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreTP", GraficoTitoli.SLTPColoreTP)
        GraficoTitoli.GraficoCandeleColoreBorderUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderUp", GraficoTitoli.GraficoCandeleColoreBorderUp)
        GraficoTitoli.GraficoCandeleColoreFillUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillUp", GraficoTitoli.GraficoCandeleColoreFillUp)
        GraficoTitoli.GraficoCandeleColoreBorderDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderDown", GraficoTitoli.GraficoCandeleColoreBorderDown)
        GraficoTitoli.GraficoCandeleColoreFillDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillDown", GraficoTitoli.GraficoCandeleColoreFillDown)
        GraficoTitoli.GraficoBarreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoBarreColore", GraficoTitoli.GraficoBarreColore)
        GraficoTitoli.GraficoLineareColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareColore", GraficoTitoli.GraficoLineareColore)
        GraficoTitoli.GraficoLineareSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareSpessore", GraficoTitoli.GraficoLineareSpessore)
        GraficoTitoli.GraficoMediaMobile1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Colore", GraficoTitoli.GraficoMediaMobile1Colore)
        GraficoTitoli.GraficoMediaMobile1Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Stile", GraficoTitoli.GraficoMediaMobile1Stile)
        GraficoTitoli.GraficoMediaMobile2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Colore", GraficoTitoli.GraficoMediaMobile2Colore)
        GraficoTitoli.GraficoMediaMobile2Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Stile", GraficoTitoli.GraficoMediaMobile2Stile)
        GraficoTitoli.GraficoMediaMobile3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Colore", GraficoTitoli.GraficoMediaMobile3Colore)
        GraficoTitoli.GraficoMediaMobile3Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Stile", GraficoTitoli.GraficoMediaMobile3Stile)
        GraficoTitoli.BollingerPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerPlot", GraficoTitoli.BollingerPlot)
        GraficoTitoli.BollingerColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerColore", GraficoTitoli.BollingerColore)
        GraficoTitoli.BollingerStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerStile", GraficoTitoli.BollingerStile)
        GraficoTitoli.PSARPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARPlot", GraficoTitoli.PSARPlot)
        GraficoTitoli.PSARColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARColore", GraficoTitoli.PSARColore)
        GraficoTitoli.IndicatoreBarre = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreBarre", GraficoTitoli.IndicatoreBarre)
        GraficoTitoli.IndicatoreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreColore", GraficoTitoli.IndicatoreColore)
        GraficoTitoli.IndicatoreSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreSpessore", GraficoTitoli.IndicatoreSpessore)
        GraficoTitoli.IndicatoreMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileColore", GraficoTitoli.IndicatoreMediaMobileColore)
        GraficoTitoli.IndicatoreMediaMobileStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileStile", GraficoTitoli.IndicatoreMediaMobileStile)
        GraficoTitoli.VolumeColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeColore", GraficoTitoli.VolumeColore)
        GraficoTitoli.VolumeMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileColore", GraficoTitoli.VolumeMediaMobileColore)
        GraficoTitoli.VolumeMediaMobileSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileSpessore", GraficoTitoli.VolumeMediaMobileSpessore)
        GraficoTitoli.EquityLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLinePlot", GraficoTitoli.EquityLinePlot)
        GraficoTitoli.EquityLineLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineLongShort", GraficoTitoli.EquityLineLongShort)
        GraficoTitoli.EquityLineColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineColore", GraficoTitoli.EquityLineColore)
        GraficoTitoli.EquityLineStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineStile", GraficoTitoli.EquityLineStile)
        GraficoTitoli.EquityLineSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineSpessore", GraficoTitoli.EquityLineSpessore)
        GraficoTitoli.OperazioniPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniPlot", GraficoTitoli.OperazioniPlot)
        GraficoTitoli.OperazioniBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniBuyColore", GraficoTitoli.OperazioniBuyColore)
        GraficoTitoli.OperazioniSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniSellColore", GraficoTitoli.OperazioniSellColore)
        GraficoTitoli.TSPrincipaleBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleBuyColore", GraficoTitoli.TSPrincipaleBuyColore)
        GraficoTitoli.TSPrincipalePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipalePlot", GraficoTitoli.TSPrincipalePlot)
        GraficoTitoli.TSPrincipaleSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleSellColore", GraficoTitoli.TSPrincipaleSellColore)
        GraficoTitoli.TSSecondarioPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioPlot", GraficoTitoli.TSSecondarioPlot)
        ' The key reads "TSVolumi" for the stocks chart, while the funds chart uses "TSVolume" for
        ' the same field. Each key must match the name under which its value is saved, so neither
        ' should be renamed to match the other on its own.
        GraficoTitoli.TSVolumePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSVolumiPlot", GraficoTitoli.TSVolumePlot)
        GraficoTitoli.TSSecondarioBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioBuyColore", GraficoTitoli.TSSecondarioBuyColore)
        GraficoTitoli.TSSecondarioSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioSellColore", GraficoTitoli.TSSecondarioSellColore)
        GraficoTitoli.EntitaPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaPlot", GraficoTitoli.EntitaPlot)
        GraficoTitoli.EntitaDimPoint = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaDimPoint", GraficoTitoli.EntitaDimPoint)
        ' Forces the point size to at least 1, so a stored 0 or negative value becomes 1. There is
        ' no upper bound. No other size or thickness field read here gets this floor. If the
        ' stored value fails conversion, the default of 3 stays and the check passes unchanged.
        If GraficoTitoli.EntitaDimPoint < 1 Then GraficoTitoli.EntitaDimPoint = 1
        GraficoTitoli.SimboliPTLPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSimboliPTLPlot", GraficoTitoli.SimboliPTLPlot)
        GraficoTitoli.FibonacciLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciLinePlot", GraficoTitoli.FibonacciLinePlot)
        GraficoTitoli.FibonacciFanPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanPlot", GraficoTitoli.FibonacciFanPlot)
        GraficoTitoli.FibonacciFanIncrociatiPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanIncrociatiPlot", GraficoTitoli.FibonacciFanIncrociatiPlot)
        GraficoTitoli.PTLUpColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLUpColore", GraficoTitoli.PTLUpColore)
        GraficoTitoli.PTLDownColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLDownColore", GraficoTitoli.PTLDownColore)
        GraficoTitoli.PivotPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotPlot", GraficoTitoli.PivotPlot)
        GraficoTitoli.PivotColore1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore1", GraficoTitoli.PivotColore1)
        GraficoTitoli.PivotColore2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore2", GraficoTitoli.PivotColore2)
        GraficoTitoli.PivotColore3 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore3", GraficoTitoli.PivotColore3)
        '----------------------------------------------------------------------
        GraficoFondi.AreaPercentualeYGrafico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYGrafico", GraficoFondi.AreaPercentualeYGrafico)
        GraficoFondi.AreaPercentualeYIndicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYIndicatore", GraficoFondi.AreaPercentualeYIndicatore)
        GraficoFondi.AreaPercentualeYVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYVolume", GraficoFondi.AreaPercentualeYVolume)
        GraficoFondi.AreaSbalzoNumeroGiorni = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaSbalzoNumeroGiorni", GraficoFondi.AreaSbalzoNumeroGiorni)
        GraficoFondi.AsseYSxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxPlot", GraficoFondi.AsseYSxPlot)
        GraficoFondi.AsseYSxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxTestoPlot", GraficoFondi.AsseYSxTestoPlot)
        GraficoFondi.AsseYDxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxPlot", GraficoFondi.AsseYDxPlot)
        GraficoFondi.AsseYDxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxTestoPlot", GraficoFondi.AsseYDxTestoPlot)
        GraficoFondi.AssiColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAssiColore", GraficoFondi.AssiColore)
        GraficoFondi.GrigliaXPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXPlot", GraficoFondi.GrigliaXPlot)
        GraficoFondi.GrigliaXColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXColore", GraficoFondi.GrigliaXColore)
        GraficoFondi.GrigliaXStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXStile", GraficoFondi.GrigliaXStile)
        GraficoFondi.SfondoColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSfondoColore", GraficoFondi.SfondoColore)
        GraficoFondi.SLTPOn = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOn", GraficoFondi.SLTPOn)
        GraficoFondi.SLTPOff = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOff", GraficoFondi.SLTPOff)
        GraficoFondi.SLTPEstesi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPEstesi", GraficoFondi.SLTPEstesi)
        GraficoFondi.SLTPColoreSL = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreSL", GraficoFondi.SLTPColoreSL)
        GraficoFondi.SLTPColoreTP = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreTP", GraficoFondi.SLTPColoreTP)
        GraficoFondi.GraficoCandeleColoreBorderUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderUp", GraficoFondi.GraficoCandeleColoreBorderUp)
        GraficoFondi.GraficoCandeleColoreFillUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillUp", GraficoFondi.GraficoCandeleColoreFillUp)
        GraficoFondi.GraficoCandeleColoreBorderDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderDown", GraficoFondi.GraficoCandeleColoreBorderDown)
        GraficoFondi.GraficoCandeleColoreFillDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillDown", GraficoFondi.GraficoCandeleColoreFillDown)
        GraficoFondi.GraficoBarreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoBarreColore", GraficoFondi.GraficoBarreColore)
        GraficoFondi.GraficoLineareColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareColore", GraficoFondi.GraficoLineareColore)
        GraficoFondi.GraficoLineareSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareSpessore", GraficoFondi.GraficoLineareSpessore)
        GraficoFondi.GraficoMediaMobile1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Colore", GraficoFondi.GraficoMediaMobile1Colore)
        GraficoFondi.GraficoMediaMobile1Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Stile", GraficoFondi.GraficoMediaMobile1Stile)
        GraficoFondi.GraficoMediaMobile2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Colore", GraficoFondi.GraficoMediaMobile2Colore)
        GraficoFondi.GraficoMediaMobile2Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Stile", GraficoFondi.GraficoMediaMobile2Stile)
        GraficoFondi.GraficoMediaMobile3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Colore", GraficoFondi.GraficoMediaMobile3Colore)
        GraficoFondi.GraficoMediaMobile3Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Stile", GraficoFondi.GraficoMediaMobile3Stile)
        GraficoFondi.BollingerPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerPlot", GraficoFondi.BollingerPlot)
        GraficoFondi.BollingerColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerColore", GraficoFondi.BollingerColore)
        GraficoFondi.BollingerStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerStile", GraficoFondi.BollingerStile)
        GraficoFondi.PSARPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARPlot", GraficoFondi.PSARPlot)
        GraficoFondi.PSARColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARColore", GraficoFondi.PSARColore)
        GraficoFondi.IndicatoreBarre = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreBarre", GraficoFondi.IndicatoreBarre)
        GraficoFondi.IndicatoreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreColore", GraficoFondi.IndicatoreColore)
        GraficoFondi.IndicatoreSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreSpessore", GraficoFondi.IndicatoreSpessore)
        GraficoFondi.IndicatoreMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileColore", GraficoFondi.IndicatoreMediaMobileColore)
        GraficoFondi.IndicatoreMediaMobileStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileStile", GraficoFondi.IndicatoreMediaMobileStile)
        GraficoFondi.VolumeColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeColore", GraficoFondi.VolumeColore)
        GraficoFondi.VolumeMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileColore", GraficoFondi.VolumeMediaMobileColore)
        GraficoFondi.VolumeMediaMobileSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileSpessore", GraficoFondi.VolumeMediaMobileSpessore)
        GraficoFondi.EquityLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLinePlot", GraficoFondi.EquityLinePlot)
        GraficoFondi.EquityLineLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineLongShort", GraficoFondi.EquityLineLongShort)
        GraficoFondi.EquityLineColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineColore", GraficoFondi.EquityLineColore)
        GraficoFondi.EquityLineStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineStile", GraficoFondi.EquityLineStile)
        GraficoFondi.EquityLineSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineSpessore", GraficoFondi.EquityLineSpessore)
        GraficoFondi.OperazioniPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniPlot", GraficoFondi.OperazioniPlot)
        GraficoFondi.OperazioniBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniBuyColore", GraficoFondi.OperazioniBuyColore)
        GraficoFondi.OperazioniSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniSellColore", GraficoFondi.OperazioniSellColore)
        GraficoFondi.TSPrincipaleBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleBuyColore", GraficoFondi.TSPrincipaleBuyColore)
        GraficoFondi.TSPrincipalePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipalePlot", GraficoFondi.TSPrincipalePlot)
        GraficoFondi.TSPrincipaleSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleSellColore", GraficoFondi.TSPrincipaleSellColore)
        GraficoFondi.TSSecondarioPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioPlot", GraficoFondi.TSSecondarioPlot)
        GraficoFondi.TSVolumePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSVolumePlot", GraficoFondi.TSVolumePlot)
        GraficoFondi.TSSecondarioBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioBuyColore", GraficoFondi.TSSecondarioBuyColore)
        GraficoFondi.TSSecondarioSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioSellColore", GraficoFondi.TSSecondarioSellColore)
        GraficoFondi.EntitaPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaPlot", GraficoFondi.EntitaPlot)
        GraficoFondi.EntitaDimPoint = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaDimPoint", GraficoFondi.EntitaDimPoint)
        ' Same lower bound of 1 for the funds chart, with no upper bound.
        If GraficoFondi.EntitaDimPoint < 1 Then GraficoFondi.EntitaDimPoint = 1
        GraficoFondi.SimboliPTLPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSimboliPTLPlot", GraficoFondi.SimboliPTLPlot)
        GraficoFondi.FibonacciLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciLinePlot", GraficoFondi.FibonacciLinePlot)
        GraficoFondi.FibonacciFanPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanPlot", GraficoFondi.FibonacciFanPlot)
        GraficoFondi.FibonacciFanIncrociatiPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanIncrociatiPlot", GraficoFondi.FibonacciFanIncrociatiPlot)
        GraficoFondi.PTLUpColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLUpColore", GraficoFondi.PTLUpColore)
        GraficoFondi.PTLDownColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLDownColore", GraficoFondi.PTLDownColore)
        GraficoFondi.PivotPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotPlot", GraficoFondi.PivotPlot)
        GraficoFondi.PivotColore1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore1", GraficoFondi.PivotColore1)
        GraficoFondi.PivotColore2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore2", GraficoFondi.PivotColore2)
        GraficoFondi.PivotColore3 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore3", GraficoFondi.PivotColore3)
        '----------------------------------------------------------------------
        GraficoMDIChild = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoMDIChild", GraficoMDIChild)
        GraficoOnTop = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoOnTop", GraficoOnTop)
        GraficoScrollWZoom = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScrollWZoom", GraficoScrollWZoom)
        GraficoToolTip = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoToolTip", GraficoToolTip)
        GraficoRefreshCiclico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclico", GraficoRefreshCiclico)
        GraficoRefreshCiclicoSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclicoSecondi", GraficoRefreshCiclicoSecondi)
        GraficoScreenDefault = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenDefault", GraficoScreenDefault)
        GraficoUsaModelloPredefinito = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoUsaModelloPredefinito", GraficoUsaModelloPredefinito)
        '----------------------------------------------------------------------
        GraficoScreenTitoli.Periodo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliPeriodo", GraficoScreenTitoli.Periodo)
        GraficoScreenTitoli.Tipo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliTipo", GraficoScreenTitoli.Tipo)
        GraficoScreenTitoli.Indicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliIndicatore", GraficoScreenTitoli.Indicatore)
        GraficoScreenTitoli.ColoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliColoreEntita", GraficoScreenTitoli.ColoreEntita)
        GraficoScreenTitoli.SpessoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliSpessoreEntita", GraficoScreenTitoli.SpessoreEntita)
        '----------------------------------------------------------------------
        GraficoScreenFondi.Periodo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiPeriodo", GraficoScreenFondi.Periodo)
        GraficoScreenFondi.Tipo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiTipo", GraficoScreenFondi.Tipo)
        GraficoScreenFondi.Indicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiIndicatore", GraficoScreenFondi.Indicatore)
        GraficoScreenFondi.ColoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiColoreEntita", GraficoScreenFondi.ColoreEntita)
        GraficoScreenFondi.SpessoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiSpessoreEntita", GraficoScreenFondi.SpessoreEntita)
        '----------------------------------------------------------------------
        LineareTitolo1 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1", LineareTitolo1)
        LineareTitolo1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1Colore", LineareTitolo1Colore)
        LineareTitolo2 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2", LineareTitolo2)
        LineareTitolo2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2Colore", LineareTitolo2Colore)
        LineareTitolo3 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3", LineareTitolo3)
        LineareTitolo3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3Colore", LineareTitolo3Colore)
        LineareTitolo4 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4", LineareTitolo4)
        LineareTitolo4Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4Colore", LineareTitolo4Colore)
        LineareTitolo5 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5", LineareTitolo5)
        LineareTitolo5Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5Colore", LineareTitolo5Colore)
        LineareTitolo6 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6", LineareTitolo6)
        LineareTitolo6Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6Colore", LineareTitolo6Colore)
        LineareTitolo7 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7", LineareTitolo7)
        LineareTitolo7Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7Colore", LineareTitolo7Colore)
        LineareTitolo8 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8", LineareTitolo8)
        LineareTitolo8Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8Colore", LineareTitolo8Colore)
        LineareTitolo9 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9", LineareTitolo9)
        LineareTitolo9Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9Colore", LineareTitolo9Colore)
        LineareTitolo10 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10", LineareTitolo10)
        LineareTitolo10Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10Colore", LineareTitolo10Colore)
        LineareTitolo11 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11", LineareTitolo11)
        LineareTitolo11Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11Colore", LineareTitolo11Colore)
        LineareTitolo12 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12", LineareTitolo12)
        LineareTitolo12Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12Colore", LineareTitolo12Colore)
        '----------------------------------------------------------------------
        GeneticoNumeroIndividui = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroIndividui", GeneticoNumeroIndividui)
        GeneticoNumeroGenerazioni = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroGenerazioni", GeneticoNumeroGenerazioni)
        GeneticoProbabilitaCrossover = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaCrossover", GeneticoProbabilitaCrossover)
        GeneticoProbabilitaMutazione = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaMutazione", GeneticoProbabilitaMutazione)
        GeneticoCapitaleIniziale = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCapitaleIniziale", GeneticoCapitaleIniziale)
        GeneticoCommissioniFisseIn = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseIn", GeneticoCommissioniFisseIn)
        GeneticoCommissioniPercIn = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercIn", GeneticoCommissioniPercIn)
        GeneticoCommissioniFisseOut = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseOut", GeneticoCommissioniFisseOut)
        GeneticoCommissioniPercOut = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercOut", GeneticoCommissioniPercOut)
        GeneticoEquityCumulativa = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoEquityCumulativa", GeneticoEquityCumulativa)
        GeneticoLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoLongShort", GeneticoLongShort)
        GeneticoValoreMinimoMM1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM1", GeneticoValoreMinimoMM1)
        GeneticoValoreMassimoMM1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM1", GeneticoValoreMassimoMM1)
        GeneticoValoreMinimoMM2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM2", GeneticoValoreMinimoMM2)
        GeneticoValoreMassimoMM2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM2", GeneticoValoreMassimoMM2)
        '----------------------------------------------------------------------
        AllarmiVisualizzaTutti = GetSetting(My.Application.Info.Title, "Settings\Options", "AllarmiVisualizzaTutti", AllarmiVisualizzaTutti)
        AllarmiApriGrigliaScattati = GetSetting(My.Application.Info.Title, "Settings\Options", "AllarmiApriGrigliaScattati", AllarmiApriGrigliaScattati)
        '----------------------------------------------------------------------
        VisualizzaPulsantePr1 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr1", VisualizzaPulsantePr1)
        VisualizzaPulsantePr2 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr2", VisualizzaPulsantePr2)
        VisualizzaPulsantePr3 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr3", VisualizzaPulsantePr3)
        VisualizzaPulsantePr4 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr4", VisualizzaPulsantePr4)
        VisualizzaPulsantePr5 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr5", VisualizzaPulsantePr5)
        VisualizzaPulsantePr6 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr6", VisualizzaPulsantePr6)
        VisualizzaPulsantePr7 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr7", VisualizzaPulsantePr7)
        VisualizzaPulsantePr8 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr8", VisualizzaPulsantePr8)
        VisualizzaPulsanteGrafico1 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico1", VisualizzaPulsanteGrafico1)
        VisualizzaPulsanteGrafico2 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico2", VisualizzaPulsanteGrafico2)
        VisualizzaPulsanteGrafico3 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico3", VisualizzaPulsanteGrafico3)
        MostraFinestraOpzioniInternazionali = GetSetting(My.Application.Info.Title, "Settings\Options", "MostraFinestraOpzioniInternazionali", MostraFinestraOpzioniInternazionali)
        '----------------------------------------------------------------------

        Cursor.Current = Cursors.Default

    End Sub

End Module
