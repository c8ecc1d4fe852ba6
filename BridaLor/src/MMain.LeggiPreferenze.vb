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
        PreferenzeGenerali.GeneraleAperturaUltimoDB = 1
        ' The last database name defaults to a bare file name with no folder part. This routine
        ' does not resolve it against any directory or check that the file exists. A stored value
        ' replaces it as plain text, whether that text is a full path, another bare name or empty.
        PreferenzeGenerali.GeneraleNomeUltimoDB = "MomDatiVT.mdb"
        ' The portfolio settings follow the same pattern as the database pair above: a flag, then
        ' a name and a number. Each of the three is read back from its own key. Because the reads
        ' are independent, the flag can end up set while the name is empty, and nothing here
        ' checks that the three values agree.
        PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = 1
        ' An empty default is the same text a stored empty value gives, so after the read pass an
        ' empty GeneraleNomeUltimoPortafoglio cannot show whether the key was missing or held
        ' nothing. GeneraleRNUltimoPortafoglio, next to it, starts at 0 and is kept as read in the
        ' same way.
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
        ' A change to a default in this first pass reaches only users whose registry has no key
        ' for that field, or whose stored text fails conversion. Anyone with a readable stored
        ' value keeps it, because the second pass overwrites the default. Changing a default alone
        ' therefore does not put a new value in front of every user.
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 1
        PreferenzeGenerali.GeneraleCaricaManualePDF = 1
        ' This flag starts at 0 while the three above it start at 1. None of the flags in this
        ' group is limited to 0 and 1 on read: any stored number that converts to the field's type
        ' is kept as it stands.
        PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0
        ' YahooStoriciListaTitoli and YahooEODListaTitoli start from the same list name text but
        ' are read from two different keys. A saved value for one never changes the other. A
        ' stored empty value leaves the field empty instead of restoring this name.
        PreferenzeGenerali.YahooStoriciListaTitoli = "LISTA ESEMPIO"
        ' This flag and YahooStoriciScaricaPeriodo below are separate fields with separate keys.
        ' With the defaults one is 0 and the other -1, but stored values may set both or neither,
        ' and nothing in this routine makes them exclusive.
        PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni = 0
        ' This flag defaults to -1 while most flags here use 1. In VB, -1 is the integer value of
        ' True, so code that tests the field may compare against either form. Check which form is
        ' used before changing it to 1.
        PreferenzeGenerali.YahooStoriciScaricaPeriodo = -1
        ' The default range is the year ending today, taken from the clock on each call. When the
        ' year is subtracted from a leap day, DateAdd moves the result to the last day of
        ' February. Once a range has been saved, the stored dates replace this rolling default and
        ' no longer move with the clock.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = DateAdd("yyyy", -1, Today)
        ' Today is evaluated here a second time, apart from the line above. If the call runs
        ' across midnight between the two lines, the end date falls one year and one day after the
        ' start date instead of one year. Nothing later realigns the two. Each is then replaced on
        ' its own by its stored value, if there is one.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = Today
        PreferenzeGenerali.YahooEODListaTitoli = "LISTA ESEMPIO"
        ' Nine YahooAzioni flags follow, each read back from a key with the same name as the
        ' field. With the defaults, the first five and the last one are 1, while TestTSPr, TestTSL
        ' and TestTSVol are 0. Stored values replace each one independently of the others.
        PreferenzeGenerali.YahooAzioniImporta = 1
        PreferenzeGenerali.YahooAzioniCreaTitoli = 1
        PreferenzeGenerali.YahooAzioniImportDescrizione = 1
        PreferenzeGenerali.YahooAzioniTestSLTP = 1
        PreferenzeGenerali.YahooAzioniTestPTL = 1
        PreferenzeGenerali.YahooAzioniTestTSPr = 0
        PreferenzeGenerali.YahooAzioniTestTSL = 0
        PreferenzeGenerali.YahooAzioniTestTSVol = 0
        PreferenzeGenerali.YahooAzioniElimina = 1
        ' The repeat flag is off by default, yet its interval below still gets the value 1.
        ' Switching the flag on without a stored interval leaves that value in place. A stored
        ' interval of 0 or less is kept as read, because no floor is applied to it in this
        ' routine.
        PreferenzeGenerali.YahooTemporizzaCicla = 0
        PreferenzeGenerali.YahooTemporizzaCiclaMinuti = 1
        ' The interval flag defaults off, yet both bounds below it still receive values, so the
        ' bounds are always set after the call whatever the flag holds. Nothing here checks that
        ' the start bound is earlier than the end bound, and a stored pair in the wrong order is
        ' kept. With the defaults the two bounds are eight hours apart.
        PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = 0
        ' CDate of a time-only string gives a Date that carries only a time part. On read, this
        ' default reaches GetSetting as text, and the stored text is converted back under the
        ' current regional settings. If those settings change between save and read, the
        ' conversion can fail, and then the default here is kept.
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle = CDate("09:50")
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = CDate("17:50")
        ' YahooTemporizzaLimitaFeriali starts at 1 even though the interval flag above starts at
        ' 0. Each flag is stored and read on its own, so this one keeps its value when the
        ' interval flag changes.
        PreferenzeGenerali.YahooTemporizzaLimitaFeriali = 1
        PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio = 0
        ' The daily launch flag starts off. Its time below defaults to 17:55, five minutes after
        ' the 17:50 end bound of the interval. The two times are read from separate keys, and no
        ' relation between them is kept once either one is stored.
        PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = 0
        ' Same time-only Date form as the interval bounds, so it goes through the same
        ' culture-dependent text round trip on read.
        PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = CDate("17:55")
        ' None of the web address defaults is checked for form when it is read back, and a stored
        ' text replaces the default verbatim. Only this first one passes through the prefix
        ' replacement that follows its read in the second pass.
        PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'Fix al 18/01/2018 (nuovo formato della FEED)
        ' The EOD address is held in three parts, each with its own key. A stored part replaces
        ' only that part, so a customised first part can end up next to default second and third
        ' parts. Nothing in this routine checks that the parts still fit together.
        PreferenzeGenerali.YahooAvanzateWebEODP1 = "http://download.finance.yahoo.com/"
        PreferenzeGenerali.YahooAvanzateWebEODP2 = "d/quotes.csv?s="
        ' The default ends with a space, and that space is also part of the fallback given to
        ' GetSetting. Trimming the literal changes the value used whenever no setting is stored.
        PreferenzeGenerali.YahooAvanzateWebEODP3 = "&f=sl1t1d1c1ohgvn&e=.csv "
        PreferenzeGenerali.YahooAvanzateWebPaginaTitolo = "http://it.finance.yahoo.com/q?s="
        PreferenzeGenerali.YahooAvanzateWebPAginaRicerca = "https://it.finance.yahoo.com/quote/FTSEMIB.MI?p=FTSEMIB.MI" 'Fix al 25/02/2013
        ' MetastockVisualizzaOpzioni here and ExcelVisualizzaOpzioni further down both start at 1
        ' and are read from their own keys.
        PreferenzeGenerali.MetastockVisualizzaOpzioni = 1
        ' These default paths are not checked for existence here. A missing folder or file only
        ' shows up where the setting is used.
        PreferenzeGenerali.MetastockCartellaPrincipale = "C:\FINTRADE\BD"
        ' MetastockCartellaTitoli starts empty while MetastockCartellaPrincipale above has a
        ' value. As with the other empty defaults, an empty result after the read does not show
        ' whether a key was stored.
        PreferenzeGenerali.MetastockCartellaTitoli = ""
        PreferenzeGenerali.MetastockImportaTuttiDati = 0
        ' The two import modes each carry their own setting: the field count of 7 here for the
        ' full import, and the day count of 5 below for the recent one. With the defaults, only
        ' the recent-import flag is nonzero. Stored values may set both flags or neither, and
        ' nothing here chooses between them.
        PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = 7
        ' Defaults to -1 like YahooStoriciScaricaPeriodo, not 1; the same caution applies before
        ' changing it.
        PreferenzeGenerali.MetastockImportaDatiRecenti = -1
        PreferenzeGenerali.MetastockImportaDatiRecentiGiornate = 5
        PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = 1
        ' YahooAzioniCreaTitoli and YahooAzioniImportDescrizione above start at 1, while
        ' MetastockCreaTitoli and MetastockImportDescrizione here start at 0. The two groups have
        ' distinct keys, so changing one never affects the other.
        PreferenzeGenerali.MetastockImportaDefinizioni = 0
        PreferenzeGenerali.MetastockCreaTitoli = 0
        PreferenzeGenerali.MetastockImportDescrizione = 0
        PreferenzeGenerali.ExcelVisualizzaOpzioni = 1
        ' The workbook path default is absolute. Like the folder defaults above, it is not checked
        ' here, and a stored value replaces it as text. The sheet name on the next line is plain
        ' text too, and nothing checks that such a sheet exists in the file.
        PreferenzeGenerali.ExcelFilePerAggiornamento = "C:\Programmi\Carlo Bianchi\BridaLor\Import\Excel\Exc2Mom.xls"
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = "Foglio1"
        ' The defaults place the eight fields in columns 1 to 8, with no column used twice. Values
        ' read back from the registry are not checked for range or for two fields sharing a
        ' column.
        PreferenzeGenerali.ExcelDefColonnaTicker = 8
        PreferenzeGenerali.ExcelDefColonnaData = 1
        PreferenzeGenerali.ExcelDefColonnaClose = 2
        PreferenzeGenerali.ExcelDefColonnaDiff = 7
        PreferenzeGenerali.ExcelDefColonnaOpen = 3
        PreferenzeGenerali.ExcelDefColonnaMin = 4
        PreferenzeGenerali.ExcelDefColonnaMax = 5
        PreferenzeGenerali.ExcelDefColonnaVolume = 6
        ' This cycle flag starts off while its period of 5 is still set. The period has no floor
        ' on read, so a stored 0 or a negative count is kept. The same holds for
        ' TickerBarRipetiCiclicamenteSecondi below, also 5, and for GraficoRefreshCiclicoSecondi,
        ' which defaults to 45.
        PreferenzeGenerali.ExcelRipetiCiclicamente = 0
        PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi = 5
        ' TickerBarTickerVisualizzato holds a name as text, not a number. A stored text is
        ' accepted without being checked against any list, and a stored empty value leaves it
        ' empty. TickerBarListaTitoli below starts empty.
        PreferenzeGenerali.TickerBarTickerVisualizzato = "Ticker3"
        PreferenzeGenerali.TickerBarListaTitoli = ""
        PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi = 5
        ' The three area shares add up to 100 (70 + 17 + 13) and split the chart height among the
        ' chart, indicator and volume areas. The values read back from the registry are not
        ' checked to keep that sum, or to stay within 0 to 100.
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = 70
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = 17
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = 13
        ' AreaSbalzoNumeroGiorni starts at 0 in both chart groups and is read back without a range
        ' check.
        PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni = 0
        ' These four axis flags take Boolean literals, while the flags in the general groups above
        ' use 0, 1 and -1. After the text round trip they are stored as True or False, so their
        ' keys hold different text from the numeric flags. On both sides the Plot flag starts
        ' False and the TestoPlot flag starts True.
        PreferenzeGenerali.GraficoTitoli.AsseYSxPlot = False 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoTitoli.AsseYSxTestoPlot = True 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoTitoli.AsseYDxPlot = False 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoTitoli.AsseYDxTestoPlot = True 'Fix al 31/01/2019
        ' Colour fields hold signed 32-bit ARGB integers, the same form Color.ToArgb returns. With
        ' an alpha byte of 255 they come out negative. They are saved and read back as plain
        ' integers through their text form, with no range check.
        PreferenzeGenerali.GraficoTitoli.AssiColore = -16777216
        PreferenzeGenerali.GraficoTitoli.GrigliaXPlot = True
        PreferenzeGenerali.GraficoTitoli.GrigliaXColore = -2105377 'Fix al 25/06/2009
        ' The style codes in both chart groups default to 0 or 1, as the trailing notes name them.
        ' A stored code outside those two values is kept as read, because nothing here limits it.
        PreferenzeGenerali.GraficoTitoli.GrigliaXStile = 0 'Continua
        PreferenzeGenerali.GraficoTitoli.SfondoColore = -1
        ' The three SLTP flags come before their two colours. SLTPOn and SLTPOff both start True,
        ' and SLTPEstesi starts False. Each is read from its own key, so any combination of the
        ' three can come back.
        PreferenzeGenerali.GraficoTitoli.SLTPOn = True
        PreferenzeGenerali.GraficoTitoli.SLTPOff = True
        PreferenzeGenerali.GraficoTitoli.SLTPEstesi = False
        PreferenzeGenerali.GraficoTitoli.SLTPColoreSL = -16776961
        PreferenzeGenerali.GraficoTitoli.SLTPColoreTP = -65536
        ' In this group three of the four candle values share one number, and only the up fill
        ' differs. Each of the four is still a separate key, so a stored change to one leaves the
        ' others at their defaults.
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderUp = -16777216
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillUp = -1
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderDown = -16777216
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillDown = -16777216
        PreferenzeGenerali.GraficoTitoli.GraficoBarreColore = -16777216
        PreferenzeGenerali.GraficoTitoli.GraficoLineareColore = -16776961
        PreferenzeGenerali.GraficoTitoli.GraficoLineareSpessore = 1
        ' Each of the three moving averages has a colour and a style, stored under separate keys.
        ' In this group all three styles start at 0.
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Colore = -16716564
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Stile = 0 'Continua
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Colore = -32768
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Stile = 0 'Continua
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Colore = -16744448
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Stile = 0 'Continua
        ' Bollinger and PSAR are switched off by default but still get a colour, and Bollinger
        ' also gets a style. Turning either one on without a stored colour leaves the default
        ' colour set here in place.
        PreferenzeGenerali.GraficoTitoli.BollingerPlot = False
        PreferenzeGenerali.GraficoTitoli.BollingerColore = -16716564
        PreferenzeGenerali.GraficoTitoli.BollingerStile = 0 'Continua
        PreferenzeGenerali.GraficoTitoli.PSARPlot = False
        PreferenzeGenerali.GraficoTitoli.PSARColore = -32768
        ' IndicatoreBarre starts False in both chart groups. The indicator thickness below starts
        ' at 1, and the volume average thickness starts at 2.
        PreferenzeGenerali.GraficoTitoli.IndicatoreBarre = False 'Fix al 29/01/2009
        PreferenzeGenerali.GraficoTitoli.IndicatoreColore = -16776961
        PreferenzeGenerali.GraficoTitoli.IndicatoreSpessore = 1
        PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileColore = -16716564
        PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileStile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoTitoli.VolumeColore = -16776961
        PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileColore = -65536
        PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileSpessore = 2
        ' The equity line is off by default, and EquityLineLongShort is off too. Its colour, style
        ' and thickness still get defaults, so they hold values when the plot flag is switched on
        ' without stored ones.
        PreferenzeGenerali.GraficoTitoli.EquityLinePlot = False
        PreferenzeGenerali.GraficoTitoli.EquityLineLongShort = False
        PreferenzeGenerali.GraficoTitoli.EquityLineColore = -3224064
        PreferenzeGenerali.GraficoTitoli.EquityLineStile = 0 'Continua
        PreferenzeGenerali.GraficoTitoli.EquityLineSpessore = 2
        ' OperazioniPlot and the three TS plot flags all start False. TSPrincipale and
        ' TSSecondario each have a buy colour and a sell colour in this group. TSVolumePlot has
        ' only a plot flag, with no colour fields of its own set or read here.
        PreferenzeGenerali.GraficoTitoli.OperazioniPlot = False
        PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore = -16711936
        PreferenzeGenerali.GraficoTitoli.OperazioniSellColore = -32768
        PreferenzeGenerali.GraficoTitoli.TSPrincipaleBuyColore = -16776961
        PreferenzeGenerali.GraficoTitoli.TSPrincipalePlot = False
        PreferenzeGenerali.GraficoTitoli.TSPrincipaleSellColore = -65536
        PreferenzeGenerali.GraficoTitoli.TSSecondarioPlot = False
        PreferenzeGenerali.GraficoTitoli.TSVolumePlot = False
        PreferenzeGenerali.GraficoTitoli.TSSecondarioBuyColore = -16711936
        PreferenzeGenerali.GraficoTitoli.TSSecondarioSellColore = -32768
        PreferenzeGenerali.GraficoTitoli.EntitaPlot = True
        ' Default point size. On read, any stored value below 1 is raised to 1.
        PreferenzeGenerali.GraficoTitoli.EntitaDimPoint = 3
        ' The PTL symbol flag and the three Fibonacci flags all start True. PivotPlot below starts
        ' False, as do the Bollinger, PSAR, equity line, Operazioni and TS plot flags above.
        PreferenzeGenerali.GraficoTitoli.SimboliPTLPlot = True 'Fix al 02/02/2009
        PreferenzeGenerali.GraficoTitoli.FibonacciLinePlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoTitoli.FibonacciFanPlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoTitoli.FibonacciFanIncrociatiPlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoTitoli.PTLUpColore = -16711936
        PreferenzeGenerali.GraficoTitoli.PTLDownColore = -32768
        PreferenzeGenerali.GraficoTitoli.PivotPlot = False
        ' In this group the three pivot colours repeat, by value, the colours of the three moving
        ' averages. They are still separate fields with separate keys, so changing a moving
        ' average colour does not change a pivot colour.
        PreferenzeGenerali.GraficoTitoli.PivotColore1 = -16716564
        PreferenzeGenerali.GraficoTitoli.PivotColore2 = -32768
        PreferenzeGenerali.GraficoTitoli.PivotColore3 = -16744448
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = 70
        ' The GraficoFondi group sets the same fields as GraficoTitoli, in the same order and with
        ' the same area shares, but with its own colours and styles. Every style here starts at 1,
        ' whereas in GraficoTitoli all styles except IndicatoreMediaMobileStile start at 0.
        ' Keeping the two lists parallel makes a field that is missing from one group easy to
        ' spot.
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = 17
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = 13
        PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni = 0
        PreferenzeGenerali.GraficoFondi.AsseYSxPlot = False 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoFondi.AsseYSxTestoPlot = True 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoFondi.AsseYDxPlot = False 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoFondi.AsseYDxTestoPlot = True 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoFondi.AssiColore = -3618616
        PreferenzeGenerali.GraficoFondi.GrigliaXPlot = True
        PreferenzeGenerali.GraficoFondi.GrigliaXColore = -11579569
        ' The grid style is 1 here and 0 in the GraficoTitoli group. The axis, grid and background
        ' colours on the lines around it also differ between the two groups.
        PreferenzeGenerali.GraficoFondi.GrigliaXStile = 1 'Punteggiato
        PreferenzeGenerali.GraficoFondi.SfondoColore = -16777216
        PreferenzeGenerali.GraficoFondi.SLTPOn = True
        PreferenzeGenerali.GraficoFondi.SLTPOff = True
        PreferenzeGenerali.GraficoFondi.SLTPEstesi = False
        PreferenzeGenerali.GraficoFondi.SLTPColoreSL = -16776961
        PreferenzeGenerali.GraficoFondi.SLTPColoreTP = -65536
        ' In this group each candle's border and fill start with the same value, both for the up
        ' pair and for the down pair. In the GraficoTitoli group, the up border and the up fill
        ' start with different values.
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderUp = -16744448
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillUp = -16744448
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderDown = -65536
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillDown = -65536
        ' GraficoBarreColore and GraficoLineareColore start with the same value here, but they are
        ' two keys. A stored value for one does not carry over to the other.
        PreferenzeGenerali.GraficoFondi.GraficoBarreColore = -16711681
        PreferenzeGenerali.GraficoFondi.GraficoLineareColore = -16711681
        PreferenzeGenerali.GraficoFondi.GraficoLineareSpessore = 1
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Colore = -65281
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Stile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Colore = -32768
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Stile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Colore = -16731136
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Stile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.BollingerPlot = False
        PreferenzeGenerali.GraficoFondi.BollingerColore = -65281
        PreferenzeGenerali.GraficoFondi.BollingerStile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.PSARPlot = False
        PreferenzeGenerali.GraficoFondi.PSARColore = -32768
        PreferenzeGenerali.GraficoFondi.IndicatoreBarre = False 'Fix al 31/01/2019
        PreferenzeGenerali.GraficoFondi.IndicatoreColore = -16711681
        PreferenzeGenerali.GraficoFondi.IndicatoreSpessore = 1
        PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileColore = -65281
        PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileStile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.VolumeColore = -16744384
        PreferenzeGenerali.GraficoFondi.VolumeMediaMobileColore = -65536
        PreferenzeGenerali.GraficoFondi.VolumeMediaMobileSpessore = 2
        PreferenzeGenerali.GraficoFondi.EquityLinePlot = False
        PreferenzeGenerali.GraficoFondi.EquityLineLongShort = False
        PreferenzeGenerali.GraficoFondi.EquityLineColore = -1513472
        PreferenzeGenerali.GraficoFondi.EquityLineStile = 1 'Tratteggiato
        PreferenzeGenerali.GraficoFondi.EquityLineSpessore = 2
        PreferenzeGenerali.GraficoFondi.OperazioniPlot = False
        PreferenzeGenerali.GraficoFondi.OperazioniBuyColore = -16711936
        PreferenzeGenerali.GraficoFondi.OperazioniSellColore = -32768
        PreferenzeGenerali.GraficoFondi.TSPrincipaleBuyColore = -16776961
        PreferenzeGenerali.GraficoFondi.TSPrincipalePlot = False
        PreferenzeGenerali.GraficoFondi.TSPrincipaleSellColore = -65536
        PreferenzeGenerali.GraficoFondi.TSSecondarioPlot = False
        PreferenzeGenerali.GraficoFondi.TSVolumePlot = False
        PreferenzeGenerali.GraficoFondi.TSSecondarioBuyColore = -16711936
        PreferenzeGenerali.GraficoFondi.TSSecondarioSellColore = -32768
        PreferenzeGenerali.GraficoFondi.EntitaPlot = True
        PreferenzeGenerali.GraficoFondi.EntitaDimPoint = 3
        PreferenzeGenerali.GraficoFondi.SimboliPTLPlot = True 'Fix al 02/02/2009
        PreferenzeGenerali.GraficoFondi.FibonacciLinePlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoFondi.FibonacciFanPlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoFondi.FibonacciFanIncrociatiPlot = True 'Fix al 30/07/2016
        PreferenzeGenerali.GraficoFondi.PTLUpColore = -16711936
        PreferenzeGenerali.GraficoFondi.PTLDownColore = -32768
        PreferenzeGenerali.GraficoFondi.PivotPlot = False
        ' These three pivot colours follow the same pattern as in the GraficoTitoli group: they
        ' repeat this group's three moving average colours by value only, and each is read from
        ' its own key.
        PreferenzeGenerali.GraficoFondi.PivotColore1 = -65281
        PreferenzeGenerali.GraficoFondi.PivotColore2 = -32768
        PreferenzeGenerali.GraficoFondi.PivotColore3 = -16731136
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoMDIChild = 0
        ' The general chart settings mix two flag styles. GraficoMDIChild, GraficoOnTop,
        ' GraficoRefreshCiclico, GraficoScreenDefault and GraficoUsaModelloPredefinito take 0 or
        ' 1, while GraficoScrollWZoom and GraficoToolTip take True or False. The stored text
        ' differs to match. Before moving a field from one style to the other, check that the text
        ' already stored still converts to the new type.
        PreferenzeGenerali.GraficoOnTop = 0
        PreferenzeGenerali.GraficoScrollWZoom = True
        PreferenzeGenerali.GraficoToolTip = False
        PreferenzeGenerali.GraficoRefreshCiclico = 0
        PreferenzeGenerali.GraficoRefreshCiclicoSecondi = 45
        PreferenzeGenerali.GraficoScreenDefault = 1
        PreferenzeGenerali.GraficoUsaModelloPredefinito = 0 'Fix 29/01/2020
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoScreenTitoli.Periodo = "6 Mesi"
        ' The screen settings are held as display text, not as codes. Stored text is accepted
        ' without being checked against any list here, so any text, including one that differs
        ' from the default only in case or spacing, is kept exactly as it stands.
        PreferenzeGenerali.GraficoScreenTitoli.Tipo = "Candlestick"
        PreferenzeGenerali.GraficoScreenTitoli.Indicatore = "Stocastico"
        ' Taken from Color.Red at run time instead of written as a literal. It is still the same
        ' ARGB integer form as the chart colours and is stored the same way.
        PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita = Color.Red.ToArgb 'Fix al 08/01/2009
        ' SpessoreEntita starts at 2 in both screen groups, and both use the same Color.Red value
        ' as the default entity colour.
        PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = 2 'Fix al 08/01/2009
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoScreenFondi.Periodo = "1 Anno"
        ' The GraficoScreenFondi defaults differ from the GraficoScreenTitoli ones in all three
        ' text fields, while the colour and thickness are the same. The two groups are read from
        ' keys with different prefixes.
        PreferenzeGenerali.GraficoScreenFondi.Tipo = "Lineare"
        PreferenzeGenerali.GraficoScreenFondi.Indicatore = "MACD"
        PreferenzeGenerali.GraficoScreenFondi.ColoreEntita = Color.Red.ToArgb 'Fix al 08/01/2009
        PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = 2 'Fix al 08/01/2009
        '----------------------------------------------------------------------
        PreferenzeGenerali.LineareTitolo1 = 0
        ' Unlike the chart colours, these values are positive with a zero top byte. Read as ARGB
        ' they would be fully transparent. Do not move a value between this group and the chart
        ' colour fields without checking how each group is consumed.
        PreferenzeGenerali.LineareTitolo1Colore = 16711680
        ' Twelve numbered slots are set here, each a flag at 0 paired with a colour. Every slot
        ' starts with a colour value different from all the others. The flag and colour are
        ' separate keys, so a slot keeps its stored colour when its flag is switched off.
        PreferenzeGenerali.LineareTitolo2 = 0
        PreferenzeGenerali.LineareTitolo2Colore = 255
        PreferenzeGenerali.LineareTitolo3 = 0
        PreferenzeGenerali.LineareTitolo3Colore = 65280
        PreferenzeGenerali.LineareTitolo4 = 0
        PreferenzeGenerali.LineareTitolo4Colore = 33023
        PreferenzeGenerali.LineareTitolo5 = 0
        PreferenzeGenerali.LineareTitolo5Colore = 16776960
        PreferenzeGenerali.LineareTitolo6 = 0
        PreferenzeGenerali.LineareTitolo6Colore = 16711935
        PreferenzeGenerali.LineareTitolo7 = 0
        PreferenzeGenerali.LineareTitolo7Colore = 65535
        PreferenzeGenerali.LineareTitolo8 = 0
        PreferenzeGenerali.LineareTitolo8Colore = 128
        PreferenzeGenerali.LineareTitolo9 = 0
        PreferenzeGenerali.LineareTitolo9Colore = 8454016
        PreferenzeGenerali.LineareTitolo10 = 0
        PreferenzeGenerali.LineareTitolo10Colore = 12615935
        PreferenzeGenerali.LineareTitolo11 = 0
        PreferenzeGenerali.LineareTitolo11Colore = 8421504
        PreferenzeGenerali.LineareTitolo12 = 0
        PreferenzeGenerali.LineareTitolo12Colore = 12632256
        '----------------------------------------------------------------------
        Str_t_ini = Format(DateAdd("yyyy", -4, Today), "dd/MM/yyyy")
        ' Str_t_fin and Str_t_ini on the line above get values here but are never read from the
        ' registry in this routine. Every call resets them to a span that ends today and starts
        ' four years earlier. Format returns text, and the slash in its pattern stands for the
        ' current culture's date separator. Under a culture that uses a dot, the text comes out
        ' with dots instead of slashes.
        Str_t_fin = Format(Today, "dd/MM/yyyy")
        ' The population size and generation count are read back with no lower bound and no cap. A
        ' stored 0 or negative number is kept as it stands.
        PreferenzeGenerali.GeneticoNumeroIndividui = 500
        PreferenzeGenerali.GeneticoNumeroGenerazioni = 30
        ' Nothing in this routine keeps these values between 0 and 1. Like every number here, they
        ' pass through text using the current culture's decimal separator. A value saved under one
        ' separator setting may therefore read back as a different number, or fail and keep this
        ' default.
        PreferenzeGenerali.GeneticoProbabilitaCrossover = 0.8
        PreferenzeGenerali.GeneticoProbabilitaMutazione = 0.01
        ' The starting capital of 3000 and the commission fields below are read with no sign or
        ' range check. The In and Out sides each have a Fisse field starting at 0 and a Perc field
        ' starting at 0.2. All four are stored under separate keys, so either side can change
        ' without the other.
        PreferenzeGenerali.GeneticoCapitaleIniziale = 3000
        PreferenzeGenerali.GeneticoCommissioniFisseIn = 0
        PreferenzeGenerali.GeneticoCommissioniPercIn = 0.2
        PreferenzeGenerali.GeneticoCommissioniFisseOut = 0
        PreferenzeGenerali.GeneticoCommissioniPercOut = 0.2
        ' GeneticoEquityCumulativa and GeneticoLongShort both start at 0. Like the general flags,
        ' they accept any stored number that converts.
        PreferenzeGenerali.GeneticoEquityCumulativa = 0
        PreferenzeGenerali.GeneticoLongShort = 0
        ' Period bounds are 1 to 60 for MM1 and 1 to 300 for MM2. Each bound is read on its own,
        ' so a saved minimum above its maximum is accepted as it stands.
        PreferenzeGenerali.GeneticoValoreMinimoMM1 = 1
        PreferenzeGenerali.GeneticoValoreMassimoMM1 = 60
        PreferenzeGenerali.GeneticoValoreMinimoMM2 = 1
        PreferenzeGenerali.GeneticoValoreMassimoMM2 = 300
        '----------------------------------------------------------------------
        PreferenzeGenerali.AllarmiVisualizzaTutti = 0
        ' The two alarm flags start with different values, 0 and 1, and are read from keys with
        ' the same names as the fields.
        PreferenzeGenerali.AllarmiApriGrigliaScattati = 1
        '----------------------------------------------------------------------
        PreferenzeGenerali.VisualizzaPulsantePr1 = True
        ' Eleven visibility flags follow, eight numbered Pr and three numbered Grafico, all True
        ' by default. Each has its own key, so a button that was hidden and saved stays hidden,
        ' while the rest stay shown unless they too were stored.
        PreferenzeGenerali.VisualizzaPulsantePr2 = True
        PreferenzeGenerali.VisualizzaPulsantePr3 = True
        PreferenzeGenerali.VisualizzaPulsantePr4 = True
        PreferenzeGenerali.VisualizzaPulsantePr5 = True
        PreferenzeGenerali.VisualizzaPulsantePr6 = True
        PreferenzeGenerali.VisualizzaPulsantePr7 = True
        PreferenzeGenerali.VisualizzaPulsantePr8 = True
        PreferenzeGenerali.VisualizzaPulsanteGrafico1 = True
        PreferenzeGenerali.VisualizzaPulsanteGrafico2 = True
        PreferenzeGenerali.VisualizzaPulsanteGrafico3 = True
        ' Defaults to showing this window until a saved False is read back.
        PreferenzeGenerali.MostraFinestraOpzioniInternazionali = True
        '----------------------------------------------------------------------


        windowsPosX = 150
        ' With the defaults, the window's right edge is at 150 + 1000 = 1150 and its bottom edge
        ' is at 100 + 600 = 700. All four of these values are read back in the second pass.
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


        ' The application title chooses the registry key under which every setting here is looked
        ' up, inside the current user's VB program settings. The section text contains a
        ' backslash, so it names a key nested inside another. If the title changes, every read
        ' below looks in a different place, finds nothing and keeps the first-pass defaults.
        ' Values saved under the old title stay where they were.
        PreferenzeGenerali.GeneraleAperturaUltimoDB = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoDB", PreferenzeGenerali.GeneraleAperturaUltimoDB)
        ' A key that exists but holds an empty string returns that empty string, not the fallback.
        ' String fields then become empty. Numeric and date fields fail conversion on the empty
        ' text and keep their defaults.
        PreferenzeGenerali.GeneraleNomeUltimoDB = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoDB", PreferenzeGenerali.GeneraleNomeUltimoDB)
        ' For every field that is not a String, these assignments convert twice without saying so.
        ' The field's value becomes the text passed as the fallback, and the returned text is
        ' converted back to the field's type. Both are implicit conversions that compile only with
        ' Option Strict Off. Turning it on for this file would need an explicit conversion on each
        ' line.
        PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoPortafoglio", PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio)
        ' Because this routine uses On Error Resume Next, VB does not allow a Try block anywhere
        ' in the same method. A read that needs its own error handling has to be written in a
        ' separate method and called from here.
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoPortafoglio", PreferenzeGenerali.GeneraleNomeUltimoPortafoglio)
        ' A stored number too large for the field's type fails conversion with an overflow. Under
        ' the error handling the assignment is skipped and the default stays. The same happens
        ' with text that is not a number at all, such as a word stored where a count is expected.
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleRNUltimoPortafoglio", PreferenzeGenerali.GeneraleRNUltimoPortafoglio)
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaUltimoAmbiente", PreferenzeGenerali.GeneraleCaricaUltimoAmbiente)
        PreferenzeGenerali.GeneraleCaricaManualePDF = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaManualePDF", PreferenzeGenerali.GeneraleCaricaManualePDF)
        PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNoAggiornamentoAlberoTitoli", PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli)
        PreferenzeGenerali.YahooStoriciListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciListaTitoli", PreferenzeGenerali.YahooStoriciListaTitoli)
        PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaUltimi5Anni", PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni)
        PreferenzeGenerali.YahooStoriciScaricaPeriodo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodo", PreferenzeGenerali.YahooStoriciScaricaPeriodo)
        ' The start and end of the period are read back through the current culture's date format.
        ' If that format changed between save and read, a date whose day and month are both 12 or
        ' less can convert into a different date instead of failing. The wrong date is then kept,
        ' not the default.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoDal", PreferenzeGenerali.YahooStoriciScaricaPeriodoDal)
        ' A stored end date earlier than the stored start date is accepted. The two keys are read
        ' one after the other with no comparison between them.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoAl", PreferenzeGenerali.YahooStoriciScaricaPeriodoAl)
        PreferenzeGenerali.YahooEODListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooEODListaTitoli", PreferenzeGenerali.YahooEODListaTitoli)
        PreferenzeGenerali.YahooAzioniImporta = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImporta", PreferenzeGenerali.YahooAzioniImporta)
        PreferenzeGenerali.YahooAzioniCreaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniCreaTitoli", PreferenzeGenerali.YahooAzioniCreaTitoli)
        PreferenzeGenerali.YahooAzioniImportDescrizione = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImportDescrizione", PreferenzeGenerali.YahooAzioniImportDescrizione)
        PreferenzeGenerali.YahooAzioniTestSLTP = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestSLTP", PreferenzeGenerali.YahooAzioniTestSLTP)
        PreferenzeGenerali.YahooAzioniTestPTL = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestPTL", PreferenzeGenerali.YahooAzioniTestPTL)
        PreferenzeGenerali.YahooAzioniTestTSPr = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSPr", PreferenzeGenerali.YahooAzioniTestTSPr)
        PreferenzeGenerali.YahooAzioniTestTSL = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSL", PreferenzeGenerali.YahooAzioniTestTSL)
        PreferenzeGenerali.YahooAzioniTestTSVol = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSVol", PreferenzeGenerali.YahooAzioniTestTSVol)
        PreferenzeGenerali.YahooAzioniElimina = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniElimina", PreferenzeGenerali.YahooAzioniElimina)
        PreferenzeGenerali.YahooTemporizzaCicla = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCicla", PreferenzeGenerali.YahooTemporizzaCicla)
        PreferenzeGenerali.YahooTemporizzaCiclaMinuti = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCiclaMinuti", PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
        PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervallo", PreferenzeGenerali.YahooTemporizzaLimitaIntervallo)
        ' When the stored text holds only a time, the interval bounds come back as time-only
        ' Dates. If the stored text also holds a date part, that date part is kept too, because
        ' the conversion takes whatever the text contains.
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloDalle", PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle)
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloAlle", PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle)
        PreferenzeGenerali.YahooTemporizzaLimitaFeriali = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaFeriali", PreferenzeGenerali.YahooTemporizzaLimitaFeriali)
        PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLanciaAdAvvio", PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio)
        PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornaliero", PreferenzeGenerali.YahooTemporizzaLancioGiornaliero)
        PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornalieroAlle", PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle)
        PreferenzeGenerali.YahooAvanzateWebStoriciP1 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebStoriciP1", PreferenzeGenerali.YahooAvanzateWebStoriciP1)
        ' A stored prefix exactly equal to either of these two strings is replaced by the current
        ' default for this field. Any other saved value, including a custom one, is kept as read.
        ' The test runs after the read, so these prefixes cannot survive this routine. The
        ' replacement literal repeats the default given in the first pass; if that default
        ' changes, change it here too, or migrated users end up with a different prefix from new
        ' ones.
        If PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "http://ichart.yahoo.com/table.csv?s=" Or PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "http://chart.finance.yahoo.com/table.csv?s=" Then PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'FIX 12/06/2012 | Fix al 06/10/2016 | Fix al 18/01/2018 (nuovo formato della FEED)
        ' The same replacement for one more known prefix. The replacement value matches none of
        ' the tested strings, so the order of this test and the previous one does not matter.
        If PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query1.finance.yahoo.com/v7/finance/download/" Then PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/" 'Fix al 18/01/2018 (nuovo formato della FEED)
        ' The three EOD parts are read one after another, with no replacement step like the one
        ' applied to the StoriciP1 prefix above. An old stored part is used as it stands.
        PreferenzeGenerali.YahooAvanzateWebEODP1 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP1", PreferenzeGenerali.YahooAvanzateWebEODP1)
        PreferenzeGenerali.YahooAvanzateWebEODP2 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP2", PreferenzeGenerali.YahooAvanzateWebEODP2)
        ' A stored third part replaces the default completely, with or without a trailing space,
        ' exactly as the stored text is. Only the default is sure to end with the space.
        PreferenzeGenerali.YahooAvanzateWebEODP3 = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP3", PreferenzeGenerali.YahooAvanzateWebEODP3)
        PreferenzeGenerali.YahooAvanzateWebPaginaTitolo = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPaginaTitolo", PreferenzeGenerali.YahooAvanzateWebPaginaTitolo)
        ' Registry value names are not case sensitive, so this key string, with its mixed
        ' capitals, finds the same stored value whatever case it was written with. Changing only
        ' the case of a key string here keeps the stored value. Changing any letter loses it.
        PreferenzeGenerali.YahooAvanzateWebPAginaRicerca = GetSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPAginaRicerca", PreferenzeGenerali.YahooAvanzateWebPAginaRicerca)
        PreferenzeGenerali.MetastockVisualizzaOpzioni = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockVisualizzaOpzioni", PreferenzeGenerali.MetastockVisualizzaOpzioni)
        ' Folder paths are read back as text with no handling of the trailing separator. A stored
        ' path with or without a final backslash is kept exactly as read.
        PreferenzeGenerali.MetastockCartellaPrincipale = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaPrincipale", PreferenzeGenerali.MetastockCartellaPrincipale)
        PreferenzeGenerali.MetastockCartellaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaTitoli", PreferenzeGenerali.MetastockCartellaTitoli)
        PreferenzeGenerali.MetastockImportaTuttiDati = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDati", PreferenzeGenerali.MetastockImportaTuttiDati)
        ' The field count here and the day count two lines below are read back with no lower
        ' bound, so a stored 0 is kept.
        PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDatiNumeroCampi", PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi)
        PreferenzeGenerali.MetastockImportaDatiRecenti = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecenti", PreferenzeGenerali.MetastockImportaDatiRecenti)
        PreferenzeGenerali.MetastockImportaDatiRecentiGiornate = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiGiornate", PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
        PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiVerificaSplit", PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit)
        PreferenzeGenerali.MetastockImportaDefinizioni = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDefinizioni", PreferenzeGenerali.MetastockImportaDefinizioni)
        PreferenzeGenerali.MetastockCreaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockCreaTitoli", PreferenzeGenerali.MetastockCreaTitoli)
        PreferenzeGenerali.MetastockImportDescrizione = GetSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportDescrizione", PreferenzeGenerali.MetastockImportDescrizione)
        PreferenzeGenerali.ExcelVisualizzaOpzioni = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelVisualizzaOpzioni", PreferenzeGenerali.ExcelVisualizzaOpzioni)
        PreferenzeGenerali.ExcelFilePerAggiornamento = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelFilePerAggiornamento", PreferenzeGenerali.ExcelFilePerAggiornamento)
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelNomeFoglioPerAggiornamento", PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento)
        ' Each column number is read from its own key. With the defaults, the eight fields sit in
        ' columns 1 to 8 with no overlap. One stored change, such as the ticker moved from 8 to 1,
        ' leaves both ticker and date in column 1, and nothing here notices.
        PreferenzeGenerali.ExcelDefColonnaTicker = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaTicker", PreferenzeGenerali.ExcelDefColonnaTicker)
        PreferenzeGenerali.ExcelDefColonnaData = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaData", PreferenzeGenerali.ExcelDefColonnaData)
        PreferenzeGenerali.ExcelDefColonnaClose = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaClose", PreferenzeGenerali.ExcelDefColonnaClose)
        PreferenzeGenerali.ExcelDefColonnaDiff = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaDiff", PreferenzeGenerali.ExcelDefColonnaDiff)
        PreferenzeGenerali.ExcelDefColonnaOpen = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaOpen", PreferenzeGenerali.ExcelDefColonnaOpen)
        PreferenzeGenerali.ExcelDefColonnaMin = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMin", PreferenzeGenerali.ExcelDefColonnaMin)
        PreferenzeGenerali.ExcelDefColonnaMax = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMax", PreferenzeGenerali.ExcelDefColonnaMax)
        PreferenzeGenerali.ExcelDefColonnaVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaVolume", PreferenzeGenerali.ExcelDefColonnaVolume)
        PreferenzeGenerali.ExcelRipetiCiclicamente = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamente", PreferenzeGenerali.ExcelRipetiCiclicamente)
        PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamenteSecondi", PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi)
        PreferenzeGenerali.TickerBarTickerVisualizzato = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarTickerVisualizzato", PreferenzeGenerali.TickerBarTickerVisualizzato)
        PreferenzeGenerali.TickerBarListaTitoli = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarListaTitoli", PreferenzeGenerali.TickerBarListaTitoli)
        PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "TickerBarRipetiCiclicamenteSecondi", PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYGrafico", PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico)
        ' The three area shares are read one by one, so changing only one of them breaks the
        ' total. A stored 80 for the chart share, with the other two at their defaults, gives 80 +
        ' 17 + 13 = 110. The same holds for the GraficoFondi shares read further down.
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYIndicatore", PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore)
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYVolume", PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume)
        PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaSbalzoNumeroGiorni", PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni)
        ' Booleans pass through GetSetting as text: the default becomes "True" or "False", and the
        ' stored text is converted back. Numeric text also converts, with any nonzero value giving
        ' True. Any other text fails conversion and leaves the default.
        PreferenzeGenerali.GraficoTitoli.AsseYSxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxPlot", PreferenzeGenerali.GraficoTitoli.AsseYSxPlot)
        PreferenzeGenerali.GraficoTitoli.AsseYSxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxTestoPlot", PreferenzeGenerali.GraficoTitoli.AsseYSxTestoPlot)
        PreferenzeGenerali.GraficoTitoli.AsseYDxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxPlot", PreferenzeGenerali.GraficoTitoli.AsseYDxPlot)
        PreferenzeGenerali.GraficoTitoli.AsseYDxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxTestoPlot", PreferenzeGenerali.GraficoTitoli.AsseYDxTestoPlot)
        ' Colour keys hold the integer as signed decimal text. For a signed 32-bit field, a value
        ' written as an unsigned number above 2147483647 is too large and fails conversion,
        ' leaving the default.
        PreferenzeGenerali.GraficoTitoli.AssiColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAssiColore", PreferenzeGenerali.GraficoTitoli.AssiColore)
        PreferenzeGenerali.GraficoTitoli.GrigliaXPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXPlot", PreferenzeGenerali.GraficoTitoli.GrigliaXPlot)
        PreferenzeGenerali.GraficoTitoli.GrigliaXColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXColore", PreferenzeGenerali.GraficoTitoli.GrigliaXColore)
        PreferenzeGenerali.GraficoTitoli.GrigliaXStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXStile", PreferenzeGenerali.GraficoTitoli.GrigliaXStile)
        PreferenzeGenerali.GraficoTitoli.SfondoColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSfondoColore", PreferenzeGenerali.GraficoTitoli.SfondoColore)
        PreferenzeGenerali.GraficoTitoli.SLTPOn = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOn", PreferenzeGenerali.GraficoTitoli.SLTPOn)
        PreferenzeGenerali.GraficoTitoli.SLTPOff = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOff", PreferenzeGenerali.GraficoTitoli.SLTPOff)
        PreferenzeGenerali.GraficoTitoli.SLTPEstesi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPEstesi", PreferenzeGenerali.GraficoTitoli.SLTPEstesi)
        PreferenzeGenerali.GraficoTitoli.SLTPColoreSL = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreSL", PreferenzeGenerali.GraficoTitoli.SLTPColoreSL)
        PreferenzeGenerali.GraficoTitoli.SLTPColoreTP = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreTP", PreferenzeGenerali.GraficoTitoli.SLTPColoreTP)
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderUp", PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderUp)
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillUp", PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillUp)
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderDown", PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderDown)
        PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillDown", PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillDown)
        PreferenzeGenerali.GraficoTitoli.GraficoBarreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoBarreColore", PreferenzeGenerali.GraficoTitoli.GraficoBarreColore)
        PreferenzeGenerali.GraficoTitoli.GraficoLineareColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareColore", PreferenzeGenerali.GraficoTitoli.GraficoLineareColore)
        PreferenzeGenerali.GraficoTitoli.GraficoLineareSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareSpessore", PreferenzeGenerali.GraficoTitoli.GraficoLineareSpessore)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Colore", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Colore)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Stile", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Stile)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Colore", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Colore)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Stile", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Stile)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Colore", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Colore)
        PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Stile", PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Stile)
        PreferenzeGenerali.GraficoTitoli.BollingerPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerPlot", PreferenzeGenerali.GraficoTitoli.BollingerPlot)
        PreferenzeGenerali.GraficoTitoli.BollingerColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerColore", PreferenzeGenerali.GraficoTitoli.BollingerColore)
        PreferenzeGenerali.GraficoTitoli.BollingerStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerStile", PreferenzeGenerali.GraficoTitoli.BollingerStile)
        PreferenzeGenerali.GraficoTitoli.PSARPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARPlot", PreferenzeGenerali.GraficoTitoli.PSARPlot)
        PreferenzeGenerali.GraficoTitoli.PSARColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARColore", PreferenzeGenerali.GraficoTitoli.PSARColore)
        PreferenzeGenerali.GraficoTitoli.IndicatoreBarre = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreBarre", PreferenzeGenerali.GraficoTitoli.IndicatoreBarre)
        PreferenzeGenerali.GraficoTitoli.IndicatoreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreColore", PreferenzeGenerali.GraficoTitoli.IndicatoreColore)
        PreferenzeGenerali.GraficoTitoli.IndicatoreSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreSpessore", PreferenzeGenerali.GraficoTitoli.IndicatoreSpessore)
        PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileColore", PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileColore)
        PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileStile", PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileStile)
        PreferenzeGenerali.GraficoTitoli.VolumeColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeColore", PreferenzeGenerali.GraficoTitoli.VolumeColore)
        PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileColore", PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileColore)
        PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileSpessore", PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileSpessore)
        PreferenzeGenerali.GraficoTitoli.EquityLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLinePlot", PreferenzeGenerali.GraficoTitoli.EquityLinePlot)
        PreferenzeGenerali.GraficoTitoli.EquityLineLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineLongShort", PreferenzeGenerali.GraficoTitoli.EquityLineLongShort)
        PreferenzeGenerali.GraficoTitoli.EquityLineColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineColore", PreferenzeGenerali.GraficoTitoli.EquityLineColore)
        PreferenzeGenerali.GraficoTitoli.EquityLineStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineStile", PreferenzeGenerali.GraficoTitoli.EquityLineStile)
        PreferenzeGenerali.GraficoTitoli.EquityLineSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineSpessore", PreferenzeGenerali.GraficoTitoli.EquityLineSpessore)
        PreferenzeGenerali.GraficoTitoli.OperazioniPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniPlot", PreferenzeGenerali.GraficoTitoli.OperazioniPlot)
        PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniBuyColore", PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore)
        PreferenzeGenerali.GraficoTitoli.OperazioniSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniSellColore", PreferenzeGenerali.GraficoTitoli.OperazioniSellColore)
        PreferenzeGenerali.GraficoTitoli.TSPrincipaleBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleBuyColore", PreferenzeGenerali.GraficoTitoli.TSPrincipaleBuyColore)
        ' TSPrincipalePlot is read between its two colours, in the same order as the defaults. The
        ' order of these reads has no effect, because each one touches only its own field.
        PreferenzeGenerali.GraficoTitoli.TSPrincipalePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipalePlot", PreferenzeGenerali.GraficoTitoli.TSPrincipalePlot)
        PreferenzeGenerali.GraficoTitoli.TSPrincipaleSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleSellColore", PreferenzeGenerali.GraficoTitoli.TSPrincipaleSellColore)
        PreferenzeGenerali.GraficoTitoli.TSSecondarioPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioPlot", PreferenzeGenerali.GraficoTitoli.TSSecondarioPlot)
        PreferenzeGenerali.GraficoTitoli.TSVolumePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSVolumePlot", PreferenzeGenerali.GraficoTitoli.TSVolumePlot)
        PreferenzeGenerali.GraficoTitoli.TSSecondarioBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioBuyColore", PreferenzeGenerali.GraficoTitoli.TSSecondarioBuyColore)
        PreferenzeGenerali.GraficoTitoli.TSSecondarioSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioSellColore", PreferenzeGenerali.GraficoTitoli.TSSecondarioSellColore)
        PreferenzeGenerali.GraficoTitoli.EntitaPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaPlot", PreferenzeGenerali.GraficoTitoli.EntitaPlot)
        PreferenzeGenerali.GraficoTitoli.EntitaDimPoint = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaDimPoint", PreferenzeGenerali.GraficoTitoli.EntitaDimPoint)
        ' Forces the point size to at least 1, so a stored 0 or negative value becomes 1. There is
        ' no upper bound. No other size or thickness field read here gets this floor. If the
        ' stored value fails conversion, the default of 3 stays and the check passes unchanged.
        If PreferenzeGenerali.GraficoTitoli.EntitaDimPoint < 1 Then PreferenzeGenerali.GraficoTitoli.EntitaDimPoint = 1
        ' The rest of the group's flags and colours are read after the point size check. Moving
        ' the check further down would not change its result, because none of these reads touches
        ' the point size.
        PreferenzeGenerali.GraficoTitoli.SimboliPTLPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSimboliPTLPlot", PreferenzeGenerali.GraficoTitoli.SimboliPTLPlot)
        PreferenzeGenerali.GraficoTitoli.FibonacciLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciLinePlot", PreferenzeGenerali.GraficoTitoli.FibonacciLinePlot)
        PreferenzeGenerali.GraficoTitoli.FibonacciFanPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanPlot", PreferenzeGenerali.GraficoTitoli.FibonacciFanPlot)
        PreferenzeGenerali.GraficoTitoli.FibonacciFanIncrociatiPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanIncrociatiPlot", PreferenzeGenerali.GraficoTitoli.FibonacciFanIncrociatiPlot)
        PreferenzeGenerali.GraficoTitoli.PTLUpColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLUpColore", PreferenzeGenerali.GraficoTitoli.PTLUpColore)
        PreferenzeGenerali.GraficoTitoli.PTLDownColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLDownColore", PreferenzeGenerali.GraficoTitoli.PTLDownColore)
        PreferenzeGenerali.GraficoTitoli.PivotPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotPlot", PreferenzeGenerali.GraficoTitoli.PivotPlot)
        PreferenzeGenerali.GraficoTitoli.PivotColore1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore1", PreferenzeGenerali.GraficoTitoli.PivotColore1)
        PreferenzeGenerali.GraficoTitoli.PivotColore2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore2", PreferenzeGenerali.GraficoTitoli.PivotColore2)
        PreferenzeGenerali.GraficoTitoli.PivotColore3 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore3", PreferenzeGenerali.GraficoTitoli.PivotColore3)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYGrafico", PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico)
        ' The GraficoFondi reads use the same field names as the GraficoTitoli ones, with
        ' GraficoFondi in place of GraficoTitoli at the start of each key. When a line is copied
        ' from one group to the other, both the field and the key prefix must change, or one group
        ' will read the other's stored value.
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYIndicatore", PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore)
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYVolume", PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume)
        PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaSbalzoNumeroGiorni", PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni)
        PreferenzeGenerali.GraficoFondi.AsseYSxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxPlot", PreferenzeGenerali.GraficoFondi.AsseYSxPlot)
        PreferenzeGenerali.GraficoFondi.AsseYSxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxTestoPlot", PreferenzeGenerali.GraficoFondi.AsseYSxTestoPlot)
        PreferenzeGenerali.GraficoFondi.AsseYDxPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxPlot", PreferenzeGenerali.GraficoFondi.AsseYDxPlot)
        PreferenzeGenerali.GraficoFondi.AsseYDxTestoPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxTestoPlot", PreferenzeGenerali.GraficoFondi.AsseYDxTestoPlot)
        PreferenzeGenerali.GraficoFondi.AssiColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAssiColore", PreferenzeGenerali.GraficoFondi.AssiColore)
        PreferenzeGenerali.GraficoFondi.GrigliaXPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXPlot", PreferenzeGenerali.GraficoFondi.GrigliaXPlot)
        PreferenzeGenerali.GraficoFondi.GrigliaXColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXColore", PreferenzeGenerali.GraficoFondi.GrigliaXColore)
        PreferenzeGenerali.GraficoFondi.GrigliaXStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXStile", PreferenzeGenerali.GraficoFondi.GrigliaXStile)
        PreferenzeGenerali.GraficoFondi.SfondoColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSfondoColore", PreferenzeGenerali.GraficoFondi.SfondoColore)
        PreferenzeGenerali.GraficoFondi.SLTPOn = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOn", PreferenzeGenerali.GraficoFondi.SLTPOn)
        PreferenzeGenerali.GraficoFondi.SLTPOff = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOff", PreferenzeGenerali.GraficoFondi.SLTPOff)
        PreferenzeGenerali.GraficoFondi.SLTPEstesi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPEstesi", PreferenzeGenerali.GraficoFondi.SLTPEstesi)
        PreferenzeGenerali.GraficoFondi.SLTPColoreSL = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreSL", PreferenzeGenerali.GraficoFondi.SLTPColoreSL)
        PreferenzeGenerali.GraficoFondi.SLTPColoreTP = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreTP", PreferenzeGenerali.GraficoFondi.SLTPColoreTP)
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderUp", PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderUp)
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillUp = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillUp", PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillUp)
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderDown", PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderDown)
        PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillDown = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillDown", PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillDown)
        PreferenzeGenerali.GraficoFondi.GraficoBarreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoBarreColore", PreferenzeGenerali.GraficoFondi.GraficoBarreColore)
        PreferenzeGenerali.GraficoFondi.GraficoLineareColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareColore", PreferenzeGenerali.GraficoFondi.GraficoLineareColore)
        PreferenzeGenerali.GraficoFondi.GraficoLineareSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareSpessore", PreferenzeGenerali.GraficoFondi.GraficoLineareSpessore)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Colore", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Colore)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Stile", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Stile)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Colore", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Colore)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Stile", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Stile)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Colore", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Colore)
        PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Stile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Stile", PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Stile)
        PreferenzeGenerali.GraficoFondi.BollingerPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerPlot", PreferenzeGenerali.GraficoFondi.BollingerPlot)
        PreferenzeGenerali.GraficoFondi.BollingerColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerColore", PreferenzeGenerali.GraficoFondi.BollingerColore)
        PreferenzeGenerali.GraficoFondi.BollingerStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerStile", PreferenzeGenerali.GraficoFondi.BollingerStile)
        PreferenzeGenerali.GraficoFondi.PSARPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARPlot", PreferenzeGenerali.GraficoFondi.PSARPlot)
        PreferenzeGenerali.GraficoFondi.PSARColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARColore", PreferenzeGenerali.GraficoFondi.PSARColore)
        PreferenzeGenerali.GraficoFondi.IndicatoreBarre = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreBarre", PreferenzeGenerali.GraficoFondi.IndicatoreBarre)
        PreferenzeGenerali.GraficoFondi.IndicatoreColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreColore", PreferenzeGenerali.GraficoFondi.IndicatoreColore)
        PreferenzeGenerali.GraficoFondi.IndicatoreSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreSpessore", PreferenzeGenerali.GraficoFondi.IndicatoreSpessore)
        PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileColore", PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileColore)
        PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileStile", PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileStile)
        PreferenzeGenerali.GraficoFondi.VolumeColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeColore", PreferenzeGenerali.GraficoFondi.VolumeColore)
        PreferenzeGenerali.GraficoFondi.VolumeMediaMobileColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileColore", PreferenzeGenerali.GraficoFondi.VolumeMediaMobileColore)
        PreferenzeGenerali.GraficoFondi.VolumeMediaMobileSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileSpessore", PreferenzeGenerali.GraficoFondi.VolumeMediaMobileSpessore)
        PreferenzeGenerali.GraficoFondi.EquityLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLinePlot", PreferenzeGenerali.GraficoFondi.EquityLinePlot)
        PreferenzeGenerali.GraficoFondi.EquityLineLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineLongShort", PreferenzeGenerali.GraficoFondi.EquityLineLongShort)
        PreferenzeGenerali.GraficoFondi.EquityLineColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineColore", PreferenzeGenerali.GraficoFondi.EquityLineColore)
        PreferenzeGenerali.GraficoFondi.EquityLineStile = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineStile", PreferenzeGenerali.GraficoFondi.EquityLineStile)
        PreferenzeGenerali.GraficoFondi.EquityLineSpessore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineSpessore", PreferenzeGenerali.GraficoFondi.EquityLineSpessore)
        PreferenzeGenerali.GraficoFondi.OperazioniPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniPlot", PreferenzeGenerali.GraficoFondi.OperazioniPlot)
        PreferenzeGenerali.GraficoFondi.OperazioniBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniBuyColore", PreferenzeGenerali.GraficoFondi.OperazioniBuyColore)
        PreferenzeGenerali.GraficoFondi.OperazioniSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniSellColore", PreferenzeGenerali.GraficoFondi.OperazioniSellColore)
        PreferenzeGenerali.GraficoFondi.TSPrincipaleBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleBuyColore", PreferenzeGenerali.GraficoFondi.TSPrincipaleBuyColore)
        PreferenzeGenerali.GraficoFondi.TSPrincipalePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipalePlot", PreferenzeGenerali.GraficoFondi.TSPrincipalePlot)
        PreferenzeGenerali.GraficoFondi.TSPrincipaleSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleSellColore", PreferenzeGenerali.GraficoFondi.TSPrincipaleSellColore)
        PreferenzeGenerali.GraficoFondi.TSSecondarioPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioPlot", PreferenzeGenerali.GraficoFondi.TSSecondarioPlot)
        PreferenzeGenerali.GraficoFondi.TSVolumePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSVolumePlot", PreferenzeGenerali.GraficoFondi.TSVolumePlot)
        PreferenzeGenerali.GraficoFondi.TSSecondarioBuyColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioBuyColore", PreferenzeGenerali.GraficoFondi.TSSecondarioBuyColore)
        PreferenzeGenerali.GraficoFondi.TSSecondarioSellColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioSellColore", PreferenzeGenerali.GraficoFondi.TSSecondarioSellColore)
        PreferenzeGenerali.GraficoFondi.EntitaPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaPlot", PreferenzeGenerali.GraficoFondi.EntitaPlot)
        PreferenzeGenerali.GraficoFondi.EntitaDimPoint = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaDimPoint", PreferenzeGenerali.GraficoFondi.EntitaDimPoint)
        ' Same lower bound of 1 for the funds chart, with no upper bound.
        If PreferenzeGenerali.GraficoFondi.EntitaDimPoint < 1 Then PreferenzeGenerali.GraficoFondi.EntitaDimPoint = 1
        PreferenzeGenerali.GraficoFondi.SimboliPTLPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSimboliPTLPlot", PreferenzeGenerali.GraficoFondi.SimboliPTLPlot)
        PreferenzeGenerali.GraficoFondi.FibonacciLinePlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciLinePlot", PreferenzeGenerali.GraficoFondi.FibonacciLinePlot)
        PreferenzeGenerali.GraficoFondi.FibonacciFanPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanPlot", PreferenzeGenerali.GraficoFondi.FibonacciFanPlot)
        PreferenzeGenerali.GraficoFondi.FibonacciFanIncrociatiPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanIncrociatiPlot", PreferenzeGenerali.GraficoFondi.FibonacciFanIncrociatiPlot)
        PreferenzeGenerali.GraficoFondi.PTLUpColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLUpColore", PreferenzeGenerali.GraficoFondi.PTLUpColore)
        PreferenzeGenerali.GraficoFondi.PTLDownColore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLDownColore", PreferenzeGenerali.GraficoFondi.PTLDownColore)
        PreferenzeGenerali.GraficoFondi.PivotPlot = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotPlot", PreferenzeGenerali.GraficoFondi.PivotPlot)
        PreferenzeGenerali.GraficoFondi.PivotColore1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore1", PreferenzeGenerali.GraficoFondi.PivotColore1)
        PreferenzeGenerali.GraficoFondi.PivotColore2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore2", PreferenzeGenerali.GraficoFondi.PivotColore2)
        PreferenzeGenerali.GraficoFondi.PivotColore3 = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore3", PreferenzeGenerali.GraficoFondi.PivotColore3)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoMDIChild = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoMDIChild", PreferenzeGenerali.GraficoMDIChild)
        ' The general chart keys carry no group prefix, unlike the keys of the two chart groups
        ' above. Each key is the field name itself.
        PreferenzeGenerali.GraficoOnTop = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoOnTop", PreferenzeGenerali.GraficoOnTop)
        PreferenzeGenerali.GraficoScrollWZoom = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScrollWZoom", PreferenzeGenerali.GraficoScrollWZoom)
        PreferenzeGenerali.GraficoToolTip = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoToolTip", PreferenzeGenerali.GraficoToolTip)
        PreferenzeGenerali.GraficoRefreshCiclico = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclico", PreferenzeGenerali.GraficoRefreshCiclico)
        PreferenzeGenerali.GraficoRefreshCiclicoSecondi = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclicoSecondi", PreferenzeGenerali.GraficoRefreshCiclicoSecondi)
        PreferenzeGenerali.GraficoScreenDefault = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenDefault", PreferenzeGenerali.GraficoScreenDefault)
        PreferenzeGenerali.GraficoUsaModelloPredefinito = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoUsaModelloPredefinito", PreferenzeGenerali.GraficoUsaModelloPredefinito)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoScreenTitoli.Periodo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliPeriodo", PreferenzeGenerali.GraficoScreenTitoli.Periodo)
        ' The screen text fields come back exactly as stored, with no trimming, so a stored label
        ' with a trailing space keeps that space.
        PreferenzeGenerali.GraficoScreenTitoli.Tipo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliTipo", PreferenzeGenerali.GraficoScreenTitoli.Tipo)
        PreferenzeGenerali.GraficoScreenTitoli.Indicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliIndicatore", PreferenzeGenerali.GraficoScreenTitoli.Indicatore)
        ' The entity colour default comes from Color.Red earlier in this call, and a stored
        ' integer replaces it when one is present. The stored text is converted as a number, so a
        ' colour name stored as text would not convert, and the default would stay.
        PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliColoreEntita", PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita)
        PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliSpessoreEntita", PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GraficoScreenFondi.Periodo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiPeriodo", PreferenzeGenerali.GraficoScreenFondi.Periodo)
        PreferenzeGenerali.GraficoScreenFondi.Tipo = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiTipo", PreferenzeGenerali.GraficoScreenFondi.Tipo)
        PreferenzeGenerali.GraficoScreenFondi.Indicatore = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiIndicatore", PreferenzeGenerali.GraficoScreenFondi.Indicatore)
        PreferenzeGenerali.GraficoScreenFondi.ColoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiColoreEntita", PreferenzeGenerali.GraficoScreenFondi.ColoreEntita)
        PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = GetSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiSpessoreEntita", PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita)
        '----------------------------------------------------------------------
        PreferenzeGenerali.LineareTitolo1 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1", PreferenzeGenerali.LineareTitolo1)
        ' Like the chart colours, these slot colours are read as integer text with no range check.
        ' A stored value with a nonzero top byte is accepted here, even though every default in
        ' this group keeps that byte at zero.
        PreferenzeGenerali.LineareTitolo1Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1Colore", PreferenzeGenerali.LineareTitolo1Colore)
        PreferenzeGenerali.LineareTitolo2 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2", PreferenzeGenerali.LineareTitolo2)
        PreferenzeGenerali.LineareTitolo2Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2Colore", PreferenzeGenerali.LineareTitolo2Colore)
        PreferenzeGenerali.LineareTitolo3 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3", PreferenzeGenerali.LineareTitolo3)
        PreferenzeGenerali.LineareTitolo3Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3Colore", PreferenzeGenerali.LineareTitolo3Colore)
        PreferenzeGenerali.LineareTitolo4 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4", PreferenzeGenerali.LineareTitolo4)
        PreferenzeGenerali.LineareTitolo4Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4Colore", PreferenzeGenerali.LineareTitolo4Colore)
        PreferenzeGenerali.LineareTitolo5 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5", PreferenzeGenerali.LineareTitolo5)
        PreferenzeGenerali.LineareTitolo5Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5Colore", PreferenzeGenerali.LineareTitolo5Colore)
        PreferenzeGenerali.LineareTitolo6 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6", PreferenzeGenerali.LineareTitolo6)
        PreferenzeGenerali.LineareTitolo6Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6Colore", PreferenzeGenerali.LineareTitolo6Colore)
        PreferenzeGenerali.LineareTitolo7 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7", PreferenzeGenerali.LineareTitolo7)
        PreferenzeGenerali.LineareTitolo7Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7Colore", PreferenzeGenerali.LineareTitolo7Colore)
        PreferenzeGenerali.LineareTitolo8 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8", PreferenzeGenerali.LineareTitolo8)
        PreferenzeGenerali.LineareTitolo8Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8Colore", PreferenzeGenerali.LineareTitolo8Colore)
        PreferenzeGenerali.LineareTitolo9 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9", PreferenzeGenerali.LineareTitolo9)
        PreferenzeGenerali.LineareTitolo9Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9Colore", PreferenzeGenerali.LineareTitolo9Colore)
        PreferenzeGenerali.LineareTitolo10 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10", PreferenzeGenerali.LineareTitolo10)
        PreferenzeGenerali.LineareTitolo10Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10Colore", PreferenzeGenerali.LineareTitolo10Colore)
        PreferenzeGenerali.LineareTitolo11 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11", PreferenzeGenerali.LineareTitolo11)
        PreferenzeGenerali.LineareTitolo11Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11Colore", PreferenzeGenerali.LineareTitolo11Colore)
        PreferenzeGenerali.LineareTitolo12 = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12", PreferenzeGenerali.LineareTitolo12)
        PreferenzeGenerali.LineareTitolo12Colore = GetSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12Colore", PreferenzeGenerali.LineareTitolo12Colore)
        '----------------------------------------------------------------------
        PreferenzeGenerali.GeneticoNumeroIndividui = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroIndividui", PreferenzeGenerali.GeneticoNumeroIndividui)
        PreferenzeGenerali.GeneticoNumeroGenerazioni = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroGenerazioni", PreferenzeGenerali.GeneticoNumeroGenerazioni)
        ' A probability stored as 80 instead of 0.8 is kept as 80. Nothing here divides it or caps
        ' it at 1.
        PreferenzeGenerali.GeneticoProbabilitaCrossover = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaCrossover", PreferenzeGenerali.GeneticoProbabilitaCrossover)
        PreferenzeGenerali.GeneticoProbabilitaMutazione = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaMutazione", PreferenzeGenerali.GeneticoProbabilitaMutazione)
        ' A stored starting capital of 0 or less is kept, because nothing in this routine rejects
        ' it.
        PreferenzeGenerali.GeneticoCapitaleIniziale = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCapitaleIniziale", PreferenzeGenerali.GeneticoCapitaleIniziale)
        PreferenzeGenerali.GeneticoCommissioniFisseIn = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseIn", PreferenzeGenerali.GeneticoCommissioniFisseIn)
        PreferenzeGenerali.GeneticoCommissioniPercIn = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercIn", PreferenzeGenerali.GeneticoCommissioniPercIn)
        PreferenzeGenerali.GeneticoCommissioniFisseOut = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseOut", PreferenzeGenerali.GeneticoCommissioniFisseOut)
        PreferenzeGenerali.GeneticoCommissioniPercOut = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercOut", PreferenzeGenerali.GeneticoCommissioniPercOut)
        PreferenzeGenerali.GeneticoEquityCumulativa = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoEquityCumulativa", PreferenzeGenerali.GeneticoEquityCumulativa)
        PreferenzeGenerali.GeneticoLongShort = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoLongShort", PreferenzeGenerali.GeneticoLongShort)
        PreferenzeGenerali.GeneticoValoreMinimoMM1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM1", PreferenzeGenerali.GeneticoValoreMinimoMM1)
        PreferenzeGenerali.GeneticoValoreMassimoMM1 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM1", PreferenzeGenerali.GeneticoValoreMassimoMM1)
        PreferenzeGenerali.GeneticoValoreMinimoMM2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM2", PreferenzeGenerali.GeneticoValoreMinimoMM2)
        PreferenzeGenerali.GeneticoValoreMassimoMM2 = GetSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM2", PreferenzeGenerali.GeneticoValoreMassimoMM2)
        '----------------------------------------------------------------------
        PreferenzeGenerali.AllarmiVisualizzaTutti = GetSetting(My.Application.Info.Title, "Settings\Options", "AllarmiVisualizzaTutti", PreferenzeGenerali.AllarmiVisualizzaTutti)
        PreferenzeGenerali.AllarmiApriGrigliaScattati = GetSetting(My.Application.Info.Title, "Settings\Options", "AllarmiApriGrigliaScattati", PreferenzeGenerali.AllarmiApriGrigliaScattati)
        '----------------------------------------------------------------------
        PreferenzeGenerali.VisualizzaPulsantePr1 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr1", PreferenzeGenerali.VisualizzaPulsantePr1)
        PreferenzeGenerali.VisualizzaPulsantePr2 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr2", PreferenzeGenerali.VisualizzaPulsantePr2)
        PreferenzeGenerali.VisualizzaPulsantePr3 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr3", PreferenzeGenerali.VisualizzaPulsantePr3)
        PreferenzeGenerali.VisualizzaPulsantePr4 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr4", PreferenzeGenerali.VisualizzaPulsantePr4)
        PreferenzeGenerali.VisualizzaPulsantePr5 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr5", PreferenzeGenerali.VisualizzaPulsantePr5)
        PreferenzeGenerali.VisualizzaPulsantePr6 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr6", PreferenzeGenerali.VisualizzaPulsantePr6)
        PreferenzeGenerali.VisualizzaPulsantePr7 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr7", PreferenzeGenerali.VisualizzaPulsantePr7)
        PreferenzeGenerali.VisualizzaPulsantePr8 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr8", PreferenzeGenerali.VisualizzaPulsantePr8)
        PreferenzeGenerali.VisualizzaPulsanteGrafico1 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico1", PreferenzeGenerali.VisualizzaPulsanteGrafico1)
        PreferenzeGenerali.VisualizzaPulsanteGrafico2 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico2", PreferenzeGenerali.VisualizzaPulsanteGrafico2)
        PreferenzeGenerali.VisualizzaPulsanteGrafico3 = GetSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico3", PreferenzeGenerali.VisualizzaPulsanteGrafico3)
        ' A new preference added to this routine needs two lines: a default in the first pass, so
        ' that its read has that default to fall back on, and a read here, before the cursor
        ' reset, so that the wait cursor still covers it.
        PreferenzeGenerali.MostraFinestraOpzioniInternazionali = GetSetting(My.Application.Info.Title, "Settings\Options", "MostraFinestraOpzioniInternazionali", PreferenzeGenerali.MostraFinestraOpzioniInternazionali)
        '----------------------------------------------------------------------

        Cursor.Current = Cursors.Default

    End Sub

End Module
