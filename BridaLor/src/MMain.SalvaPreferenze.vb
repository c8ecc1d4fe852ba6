' Writes the in-memory user preferences to the per-user settings store, one string value per key,
' all under the "Settings\Options" section of the application's title. The values come from three
' places: the window geometry variables, the general options in PreferenzeGenerali, and the two
' chart settings groups GraficoTitoli and GraficoFondi, which share one layout. SavePreferenze is
' the only routine in the file and takes no parameters, so what it saves is whatever the shared
' variables hold when it is called. Each value goes through its own SaveSetting call in a fixed
' sequence. Before saving, one web-address member is rewritten in place when it matches a known
' string. Run-time errors are suppressed for the whole routine, so a failed write skips only its
' own key.
Partial Module MMain

    ''' <summary>
    ''' Takes no arguments and returns nothing, so it reports neither success nor failure. Every key
    ''' is overwritten with the current in-memory value on each call, which makes repeated calls
    ''' harmless: a second call just writes the same text again. Call it only after the options
    ''' objects hold their final values. A field changed after the call stays unsaved until the next
    ''' call.
    ''' </summary>
    Public Sub SavePreferenze()

        ' On Error Resume Next covers every statement below. A run-time error on any line is
        ' swallowed and execution continues with the next statement. One failing write therefore
        ' leaves only its own key un-updated, the remaining keys are still written, and the cursor
        ' reset at the end is still reached. Code added here that must react to a failure has to
        ' test Err right after the step in question, because nothing else surfaces the error.
        On Error Resume Next

        ' Switches to the wait cursor while the long run of synchronous writes executes on the
        ' calling thread. Only the last statement of the routine restores the default cursor, so
        ' that statement must stay last, and no early exit may be added before it.
        Cursor.Current = Cursors.WaitCursor

        ' SaveSetting writes under HKEY_CURRENT_USER\Software\VB and VBA Program Settings. The
        ' application title is the first subkey and "Settings\Options" becomes two nested subkeys
        ' below it. Because the title comes from My.Application.Info.Title, changing the assembly
        ' title moves the storage location, and values saved under the old title are no longer
        ' found. CStr turns each geometry value into text; for example, a whole number 120 is
        ' stored as "120".
        SaveSetting(My.Application.Info.Title, "Settings\Options", "windowsPosX", CStr(windowsPosX))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "windowsPosY", CStr(windowsPosY))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "windowsWidth", CStr(windowsWidth))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "windowsHeight", CStr(windowsHeight))

        ' Each key name is written as literal text and is the only link between the stored value
        ' and the member. Renaming a member does not change its key, and changing the key text
        ' orphans the value saved earlier. Where a member is a Boolean, CStr stores it as "True"
        ' or "False".
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoDB", CStr(PreferenzeGenerali.GeneraleAperturaUltimoDB))
        ' String members are passed straight to SaveSetting without CStr. The stored text is
        ' exactly the member's current content, with no trimming or escaping, so a path or name
        ' that contains backslashes or spaces is kept as it is.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoDB", PreferenzeGenerali.GeneraleNomeUltimoDB)
        ' The store addresses every key by name, so the sequence of these calls has no effect on
        ' the result. Statements can be regrouped freely, as long as the key text and the member
        ' each one reads stay paired.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleAperturaUltimoPortafoglio", CStr(PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio))

        ' A second plain-string member, stored verbatim like the name above.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNomeUltimoPortafoglio", PreferenzeGenerali.GeneraleNomeUltimoPortafoglio)
        ' Converted with CStr like the flags around it; the stored form is whatever CStr produces
        ' for this member's type.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleRNUltimoPortafoglio", CStr(PreferenzeGenerali.GeneraleRNUltimoPortafoglio))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaUltimoAmbiente", CStr(PreferenzeGenerali.GeneraleCaricaUltimoAmbiente))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleCaricaManualePDF", CStr(PreferenzeGenerali.GeneraleCaricaManualePDF))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneraleNoAggiornamentoAlberoTitoli", CStr(PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli))

        ' The two list members in this group are strings and are stored verbatim. Whatever
        ' internal format they use is defined by the code that builds and reads them, not here, so
        ' this routine neither checks it nor reshapes it.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciListaTitoli", PreferenzeGenerali.YahooStoriciListaTitoli)
        ' A flag stored as text through CStr; if it is a Boolean it reads back as "True" or
        ' "False".
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaUltimi5Anni", CStr(PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni))
        ' The period choice and its two bounds are written through CStr. For dates and non-integer
        ' numbers, CStr formats with the thread's current culture. A value saved under one
        ' regional setting can therefore read back differently, or fail to convert, under another,
        ' unless the reader converts with the same culture.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodo", CStr(PreferenzeGenerali.YahooStoriciScaricaPeriodo))
        ' Start bound of the period; it is stored independently of the end bound, and nothing here
        ' checks that it comes first.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoDal", CStr(PreferenzeGenerali.YahooStoriciScaricaPeriodoDal))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooStoriciScaricaPeriodoAl", CStr(PreferenzeGenerali.YahooStoriciScaricaPeriodoAl))
        ' Another string list, written verbatim without conversion.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooEODListaTitoli", PreferenzeGenerali.YahooEODListaTitoli)
        ' The import-action flags are each a separate key. Saving a flag that is off still writes
        ' its text, so a later load restores the off state instead of falling back to a default.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImporta", CStr(PreferenzeGenerali.YahooAzioniImporta))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniCreaTitoli", CStr(PreferenzeGenerali.YahooAzioniCreaTitoli))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniImportDescrizione", CStr(PreferenzeGenerali.YahooAzioniImportDescrizione))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestSLTP", CStr(PreferenzeGenerali.YahooAzioniTestSLTP))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestPTL", CStr(PreferenzeGenerali.YahooAzioniTestPTL))
        ' The test flags are written one per key, in no order the store depends on.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSPr", CStr(PreferenzeGenerali.YahooAzioniTestTSPr))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSL", CStr(PreferenzeGenerali.YahooAzioniTestTSL))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniTestTSVol", CStr(PreferenzeGenerali.YahooAzioniTestTSVol))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAzioniElimina", CStr(PreferenzeGenerali.YahooAzioniElimina))
        ' The scheduling settings are stored as independent keys. Nothing here checks that the
        ' minute interval is positive or that the from-time precedes the to-time, so any
        ' combination the options screen accepted is persisted unchanged.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCicla", CStr(PreferenzeGenerali.YahooTemporizzaCicla))
        ' Interval length in minutes, converted with CStr. For example, a whole number 15 becomes
        ' "15".
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaCiclaMinuti", CStr(PreferenzeGenerali.YahooTemporizzaCiclaMinuti))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervallo", CStr(PreferenzeGenerali.YahooTemporizzaLimitaIntervallo))
        ' Start and end of the allowed window are separate keys; their formatting follows CStr and
        ' the current culture if they are dates.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloDalle", CStr(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaIntervalloAlle", CStr(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle))
        ' Weekday-limit flag, stored as CStr text.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLimitaFeriali", CStr(PreferenzeGenerali.YahooTemporizzaLimitaFeriali))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLanciaAdAvvio", CStr(PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio))
        ' The daily-launch flag and its time are saved separately. The time is written even while
        ' the flag is off, so it is kept for the next session.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornaliero", CStr(PreferenzeGenerali.YahooTemporizzaLancioGiornaliero))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooTemporizzaLancioGiornalieroAlle", CStr(PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle))

        ' Normalises the base address for historical downloads before it is saved. If the member
        ' equals either of the two addresses compared here, the member itself is replaced with the
        ' query2 v8 chart address. The change is made on the in-memory preference, not just on the
        ' stored copy, so the running program also uses the new address after this call. The test
        ' compares whole strings, so a value with even one extra character is left alone.
        If PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "http://ichart.yahoo.com/table.csv?s=" Or PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "http://chart.finance.yahoo.com/table.csv?s=" Then PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/"
        ' Maps a third address, the query1 v7 download one, to the same target. This check runs
        ' after the previous statement, so a value rewritten there already equals the target,
        ' fails this test, and is not touched again. A value equal to the query1 address passes
        ' the previous test unchanged and is replaced here. Both rewrites have to come before the
        ' save below, or the unreplaced address would be stored.
        If PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query1.finance.yahoo.com/v7/finance/download/" Then PreferenzeGenerali.YahooAvanzateWebStoriciP1 = "https://query2.finance.yahoo.com/v8/finance/chart/"

        ' Saves the possibly rewritten address. A custom address that matches none of the three
        ' compared strings is stored exactly as typed.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebStoriciP1", PreferenzeGenerali.YahooAvanzateWebStoriciP1)
        ' The end-of-day address is saved in three separate parts. None of them goes through the
        ' rewrite applied to the historical address above.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP1", PreferenzeGenerali.YahooAvanzateWebEODP1)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP2", PreferenzeGenerali.YahooAvanzateWebEODP2)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebEODP3", PreferenzeGenerali.YahooAvanzateWebEODP3)
        ' Page addresses are saved verbatim with no normalisation.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPaginaTitolo", PreferenzeGenerali.YahooAvanzateWebPaginaTitolo)
        ' The key text is spelled "YahooAvanzateWebPAginaRicerca". Registry value names ignore
        ' case, so a lookup with different capitalisation still finds this value. Code that
        ' compares key names as strings itself would not match a differently capitalised name.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "YahooAvanzateWebPAginaRicerca", PreferenzeGenerali.YahooAvanzateWebPAginaRicerca)

        ' The Metastock group begins with a display flag, followed by two folder paths that are
        ' stored verbatim, including any trailing backslash.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockVisualizzaOpzioni", CStr(PreferenzeGenerali.MetastockVisualizzaOpzioni))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaPrincipale", PreferenzeGenerali.MetastockCartellaPrincipale)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockCartellaTitoli", PreferenzeGenerali.MetastockCartellaTitoli)
        ' Choice between importing all data and importing recent data, each with its own numeric
        ' setting below. Both choices and both numbers are saved whatever the current selection
        ' is.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDati", CStr(PreferenzeGenerali.MetastockImportaTuttiDati))
        ' A numeric count passed through CStr. Whole numbers produce plain digits, such as "250",
        ' with no group separator in any culture.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaTuttiDatiNumeroCampi", CStr(PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecenti", CStr(PreferenzeGenerali.MetastockImportaDatiRecenti))
        ' Day count for the recent-data import, stored as digits if whole.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiGiornate", CStr(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate))
        ' Split-check flag for the recent import, stored as CStr text.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDatiRecentiVerificaSplit", CStr(PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportaDefinizioni", CStr(PreferenzeGenerali.MetastockImportaDefinizioni))
        ' Creation and description flags, each stored under its own key.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockCreaTitoli", CStr(PreferenzeGenerali.MetastockCreaTitoli))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MetastockImportDescrizione", CStr(PreferenzeGenerali.MetastockImportDescrizione))

        ' The Excel group begins with a display flag; the file path and sheet name that follow are
        ' plain strings stored without conversion.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelVisualizzaOpzioni", CStr(PreferenzeGenerali.ExcelVisualizzaOpzioni))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelFilePerAggiornamento", PreferenzeGenerali.ExcelFilePerAggiornamento)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelNomeFoglioPerAggiornamento", PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento)
        ' The column definitions are each converted with CStr. If they are numeric indexes, column
        ' 3 is stored as "3"; the store itself puts no limit on the value.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaTicker", CStr(PreferenzeGenerali.ExcelDefColonnaTicker))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaData", CStr(PreferenzeGenerali.ExcelDefColonnaData))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaClose", CStr(PreferenzeGenerali.ExcelDefColonnaClose))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaDiff", CStr(PreferenzeGenerali.ExcelDefColonnaDiff))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaOpen", CStr(PreferenzeGenerali.ExcelDefColonnaOpen))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMin", CStr(PreferenzeGenerali.ExcelDefColonnaMin))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaMax", CStr(PreferenzeGenerali.ExcelDefColonnaMax))
        ' Last column definition of the set; adding a column means adding another key here with
        ' its own text.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelDefColonnaVolume", CStr(PreferenzeGenerali.ExcelDefColonnaVolume))

        ' The repeat flag and its period in seconds are separate keys. The period is written even
        ' while repetition is off, so the chosen interval survives to the next session.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamente", CStr(PreferenzeGenerali.ExcelRipetiCiclicamente))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "ExcelRipetiCiclicamenteSecondi", CStr(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi))

        ' The displayed ticker and the ticker list are strings, stored verbatim.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "TickerBarTickerVisualizzato", PreferenzeGenerali.TickerBarTickerVisualizzato)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "TickerBarListaTitoli", PreferenzeGenerali.TickerBarListaTitoli)
        ' Repeat period in seconds for the ticker bar, stored through CStr.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "TickerBarRipetiCiclicamenteSecondi", CStr(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi))


        ' The GraficoTitoli block writes 71 members, each under "GraficoTitoli" followed by the
        ' member name. The GraficoFondi block below writes the same 71 members in the same order
        ' under the prefix "GraficoFondi". A new member in this chart settings type therefore
        ' needs a line in both blocks, with key text that matches on reading, before it is
        ' persisted.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYGrafico", CStr(PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYIndicatore", CStr(PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaPercentualeYVolume", CStr(PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume))
        ' The three area percentages and this day count are stored exactly as held. Nothing here
        ' checks them against each other or against any range.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAreaSbalzoNumeroGiorni", CStr(PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni))
        ' Each axis setting has a plot flag and a text flag, one pair for the left axis and one
        ' for the right, for four keys in all.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxPlot", CStr(PreferenzeGenerali.GraficoTitoli.AsseYSxPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYSxTestoPlot", CStr(PreferenzeGenerali.GraficoTitoli.AsseYSxTestoPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxPlot", CStr(PreferenzeGenerali.GraficoTitoli.AsseYDxPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAsseYDxTestoPlot", CStr(PreferenzeGenerali.GraficoTitoli.AsseYDxTestoPlot))
        ' Colour members go through CStr like everything else. They are stored as whatever text
        ' CStr produces for their type, so a reader has to convert back with the same type to
        ' recover the colour.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliAssiColore", CStr(PreferenzeGenerali.GraficoTitoli.AssiColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXPlot", CStr(PreferenzeGenerali.GraficoTitoli.GrigliaXPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXColore", CStr(PreferenzeGenerali.GraficoTitoli.GrigliaXColore))
        ' Grid style is stored as CStr text next to its plot flag and colour.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGrigliaXStile", CStr(PreferenzeGenerali.GraficoTitoli.GrigliaXStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSfondoColore", CStr(PreferenzeGenerali.GraficoTitoli.SfondoColore))
        ' The three SLTP flags and the two SLTP colours are five independent keys; every one is
        ' written on each call.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOn", CStr(PreferenzeGenerali.GraficoTitoli.SLTPOn))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPOff", CStr(PreferenzeGenerali.GraficoTitoli.SLTPOff))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPEstesi", CStr(PreferenzeGenerali.GraficoTitoli.SLTPEstesi))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreSL", CStr(PreferenzeGenerali.GraficoTitoli.SLTPColoreSL))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSLTPColoreTP", CStr(PreferenzeGenerali.GraficoTitoli.SLTPColoreTP))
        ' The key is the prefix followed by the member name exactly, so the member
        ' GraficoCandeleColoreBorderUp becomes the key
        ' "GraficoTitoliGraficoCandeleColoreBorderUp", with "Grafico" appearing twice. Readers
        ' must use the same doubled form.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderUp", CStr(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderUp))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillUp", CStr(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillUp))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreBorderDown", CStr(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderDown))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoCandeleColoreFillDown", CStr(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillDown))
        ' Single colours for the bar chart and the line chart; the line chart also stores a
        ' thickness on the next line.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoBarreColore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoBarreColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareColore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoLineareColore))
        ' Thickness is converted with CStr. A whole number such as 2 becomes "2"; a fractional
        ' value would follow the current culture's decimal separator.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoLineareSpessore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoLineareSpessore))
        ' The three moving averages each store a colour and a style, written in pairs from 1 to 3.
        ' A fourth average would need two more keys here, since the numbered members are not
        ' iterated.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Colore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile1Stile", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile1Stile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Colore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile2Stile", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile2Stile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Colore", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliGraficoMediaMobile3Stile", CStr(PreferenzeGenerali.GraficoTitoli.GraficoMediaMobile3Stile))
        ' The Bollinger settings store a plot flag, a colour and a style; the PSAR settings that
        ' follow store only a plot flag and a colour.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerPlot", CStr(PreferenzeGenerali.GraficoTitoli.BollingerPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerColore", CStr(PreferenzeGenerali.GraficoTitoli.BollingerColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliBollingerStile", CStr(PreferenzeGenerali.GraficoTitoli.BollingerStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARPlot", CStr(PreferenzeGenerali.GraficoTitoli.PSARPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPSARColore", CStr(PreferenzeGenerali.GraficoTitoli.PSARColore))
        ' The indicator area stores a bar flag, a colour and a thickness, and then a colour and
        ' style for its own moving average.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreBarre", CStr(PreferenzeGenerali.GraficoTitoli.IndicatoreBarre))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreColore", CStr(PreferenzeGenerali.GraficoTitoli.IndicatoreColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreSpessore", CStr(PreferenzeGenerali.GraficoTitoli.IndicatoreSpessore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileColore", CStr(PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliIndicatoreMediaMobileStile", CStr(PreferenzeGenerali.GraficoTitoli.IndicatoreMediaMobileStile))
        ' The volume settings store one colour for the bars and a colour and thickness for the
        ' volume moving average.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeColore", CStr(PreferenzeGenerali.GraficoTitoli.VolumeColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileColore", CStr(PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliVolumeMediaMobileSpessore", CStr(PreferenzeGenerali.GraficoTitoli.VolumeMediaMobileSpessore))
        ' The equity-line settings take five keys: plot flag, long/short flag, colour, style and
        ' thickness.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLinePlot", CStr(PreferenzeGenerali.GraficoTitoli.EquityLinePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineLongShort", CStr(PreferenzeGenerali.GraficoTitoli.EquityLineLongShort))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineColore", CStr(PreferenzeGenerali.GraficoTitoli.EquityLineColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineStile", CStr(PreferenzeGenerali.GraficoTitoli.EquityLineStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEquityLineSpessore", CStr(PreferenzeGenerali.GraficoTitoli.EquityLineSpessore))
        ' Buy and sell colours sit next to the operations plot flag.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniPlot", CStr(PreferenzeGenerali.GraficoTitoli.OperazioniPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniBuyColore", CStr(PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliOperazioniSellColore", CStr(PreferenzeGenerali.GraficoTitoli.OperazioniSellColore))
        ' In this group the buy colour is written before the plot flag. That is harmless, because
        ' each key is addressed by name and not by position.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleBuyColore", CStr(PreferenzeGenerali.GraficoTitoli.TSPrincipaleBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipalePlot", CStr(PreferenzeGenerali.GraficoTitoli.TSPrincipalePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSPrincipaleSellColore", CStr(PreferenzeGenerali.GraficoTitoli.TSPrincipaleSellColore))
        ' The secondary and volume plot flags come before the secondary buy and sell colours;
        ' again, the order has no effect on what is stored.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioPlot", CStr(PreferenzeGenerali.GraficoTitoli.TSSecondarioPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSVolumePlot", CStr(PreferenzeGenerali.GraficoTitoli.TSVolumePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioBuyColore", CStr(PreferenzeGenerali.GraficoTitoli.TSSecondarioBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliTSSecondarioSellColore", CStr(PreferenzeGenerali.GraficoTitoli.TSSecondarioSellColore))
        ' The entity plot flag and point size are stored through CStr.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaPlot", CStr(PreferenzeGenerali.GraficoTitoli.EntitaPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliEntitaDimPoint", CStr(PreferenzeGenerali.GraficoTitoli.EntitaDimPoint))
        ' Plot flags for the symbol and Fibonacci overlays, one key each.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliSimboliPTLPlot", CStr(PreferenzeGenerali.GraficoTitoli.SimboliPTLPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciLinePlot", CStr(PreferenzeGenerali.GraficoTitoli.FibonacciLinePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanPlot", CStr(PreferenzeGenerali.GraficoTitoli.FibonacciFanPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliFibonacciFanIncrociatiPlot", CStr(PreferenzeGenerali.GraficoTitoli.FibonacciFanIncrociatiPlot))
        ' Up and down colours for the PTL symbols.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLUpColore", CStr(PreferenzeGenerali.GraficoTitoli.PTLUpColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPTLDownColore", CStr(PreferenzeGenerali.GraficoTitoli.PTLDownColore))
        ' The pivot settings store a plot flag followed by three numbered colours, which ends the
        ' GraficoTitoli block.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotPlot", CStr(PreferenzeGenerali.GraficoTitoli.PivotPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore1", CStr(PreferenzeGenerali.GraficoTitoli.PivotColore1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore2", CStr(PreferenzeGenerali.GraficoTitoli.PivotColore2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoTitoliPivotColore3", CStr(PreferenzeGenerali.GraficoTitoli.PivotColore3))

        ' The GraficoFondi block starts here. Each statement corresponds to the one at the same
        ' position in the GraficoTitoli block, reading the same member from
        ' PreferenzeGenerali.GraficoFondi. A change made to one block has to be mirrored in the
        ' other, or the two chart types would be saved inconsistently.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYGrafico", CStr(PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYIndicatore", CStr(PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaPercentualeYVolume", CStr(PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAreaSbalzoNumeroGiorni", CStr(PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxPlot", CStr(PreferenzeGenerali.GraficoFondi.AsseYSxPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYSxTestoPlot", CStr(PreferenzeGenerali.GraficoFondi.AsseYSxTestoPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxPlot", CStr(PreferenzeGenerali.GraficoFondi.AsseYDxPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAsseYDxTestoPlot", CStr(PreferenzeGenerali.GraficoFondi.AsseYDxTestoPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiAssiColore", CStr(PreferenzeGenerali.GraficoFondi.AssiColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXPlot", CStr(PreferenzeGenerali.GraficoFondi.GrigliaXPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXColore", CStr(PreferenzeGenerali.GraficoFondi.GrigliaXColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGrigliaXStile", CStr(PreferenzeGenerali.GraficoFondi.GrigliaXStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSfondoColore", CStr(PreferenzeGenerali.GraficoFondi.SfondoColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOn", CStr(PreferenzeGenerali.GraficoFondi.SLTPOn))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPOff", CStr(PreferenzeGenerali.GraficoFondi.SLTPOff))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPEstesi", CStr(PreferenzeGenerali.GraficoFondi.SLTPEstesi))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreSL", CStr(PreferenzeGenerali.GraficoFondi.SLTPColoreSL))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSLTPColoreTP", CStr(PreferenzeGenerali.GraficoFondi.SLTPColoreTP))
        ' The key name doubles "Grafico" here in the same way, for example
        ' "GraficoFondiGraficoCandeleColoreBorderUp".
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderUp", CStr(PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderUp))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillUp", CStr(PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillUp))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreBorderDown", CStr(PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreBorderDown))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoCandeleColoreFillDown", CStr(PreferenzeGenerali.GraficoFondi.GraficoCandeleColoreFillDown))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoBarreColore", CStr(PreferenzeGenerali.GraficoFondi.GraficoBarreColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareColore", CStr(PreferenzeGenerali.GraficoFondi.GraficoLineareColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoLineareSpessore", CStr(PreferenzeGenerali.GraficoFondi.GraficoLineareSpessore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Colore", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile1Stile", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile1Stile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Colore", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile2Stile", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile2Stile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Colore", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiGraficoMediaMobile3Stile", CStr(PreferenzeGenerali.GraficoFondi.GraficoMediaMobile3Stile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerPlot", CStr(PreferenzeGenerali.GraficoFondi.BollingerPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerColore", CStr(PreferenzeGenerali.GraficoFondi.BollingerColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiBollingerStile", CStr(PreferenzeGenerali.GraficoFondi.BollingerStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARPlot", CStr(PreferenzeGenerali.GraficoFondi.PSARPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPSARColore", CStr(PreferenzeGenerali.GraficoFondi.PSARColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreBarre", CStr(PreferenzeGenerali.GraficoFondi.IndicatoreBarre))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreColore", CStr(PreferenzeGenerali.GraficoFondi.IndicatoreColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreSpessore", CStr(PreferenzeGenerali.GraficoFondi.IndicatoreSpessore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileColore", CStr(PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiIndicatoreMediaMobileStile", CStr(PreferenzeGenerali.GraficoFondi.IndicatoreMediaMobileStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeColore", CStr(PreferenzeGenerali.GraficoFondi.VolumeColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileColore", CStr(PreferenzeGenerali.GraficoFondi.VolumeMediaMobileColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiVolumeMediaMobileSpessore", CStr(PreferenzeGenerali.GraficoFondi.VolumeMediaMobileSpessore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLinePlot", CStr(PreferenzeGenerali.GraficoFondi.EquityLinePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineLongShort", CStr(PreferenzeGenerali.GraficoFondi.EquityLineLongShort))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineColore", CStr(PreferenzeGenerali.GraficoFondi.EquityLineColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineStile", CStr(PreferenzeGenerali.GraficoFondi.EquityLineStile))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEquityLineSpessore", CStr(PreferenzeGenerali.GraficoFondi.EquityLineSpessore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniPlot", CStr(PreferenzeGenerali.GraficoFondi.OperazioniPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniBuyColore", CStr(PreferenzeGenerali.GraficoFondi.OperazioniBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiOperazioniSellColore", CStr(PreferenzeGenerali.GraficoFondi.OperazioniSellColore))
        ' The buy colour again precedes the plot flag, mirroring the first block.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleBuyColore", CStr(PreferenzeGenerali.GraficoFondi.TSPrincipaleBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipalePlot", CStr(PreferenzeGenerali.GraficoFondi.TSPrincipalePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSPrincipaleSellColore", CStr(PreferenzeGenerali.GraficoFondi.TSPrincipaleSellColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioPlot", CStr(PreferenzeGenerali.GraficoFondi.TSSecondarioPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSVolumePlot", CStr(PreferenzeGenerali.GraficoFondi.TSVolumePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioBuyColore", CStr(PreferenzeGenerali.GraficoFondi.TSSecondarioBuyColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiTSSecondarioSellColore", CStr(PreferenzeGenerali.GraficoFondi.TSSecondarioSellColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaPlot", CStr(PreferenzeGenerali.GraficoFondi.EntitaPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiEntitaDimPoint", CStr(PreferenzeGenerali.GraficoFondi.EntitaDimPoint))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiSimboliPTLPlot", CStr(PreferenzeGenerali.GraficoFondi.SimboliPTLPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciLinePlot", CStr(PreferenzeGenerali.GraficoFondi.FibonacciLinePlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanPlot", CStr(PreferenzeGenerali.GraficoFondi.FibonacciFanPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiFibonacciFanIncrociatiPlot", CStr(PreferenzeGenerali.GraficoFondi.FibonacciFanIncrociatiPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLUpColore", CStr(PreferenzeGenerali.GraficoFondi.PTLUpColore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPTLDownColore", CStr(PreferenzeGenerali.GraficoFondi.PTLDownColore))
        ' The pivot flag and its three colours close the GraficoFondi block.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotPlot", CStr(PreferenzeGenerali.GraficoFondi.PivotPlot))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore1", CStr(PreferenzeGenerali.GraficoFondi.PivotColore1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore2", CStr(PreferenzeGenerali.GraficoFondi.PivotColore2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoFondiPivotColore3", CStr(PreferenzeGenerali.GraficoFondi.PivotColore3))

        ' General chart-window flags that apply to both chart groups, each stored once without a
        ' prefix.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoMDIChild", CStr(PreferenzeGenerali.GraficoMDIChild))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoOnTop", CStr(PreferenzeGenerali.GraficoOnTop))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScrollWZoom", CStr(PreferenzeGenerali.GraficoScrollWZoom))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoToolTip", CStr(PreferenzeGenerali.GraficoToolTip))
        ' The cyclic refresh flag and its seconds are stored separately, so the interval is kept
        ' even while refresh is off.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclico", CStr(PreferenzeGenerali.GraficoRefreshCiclico))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoRefreshCiclicoSecondi", CStr(PreferenzeGenerali.GraficoRefreshCiclicoSecondi))
        ' The default-screen flag and the predefined-model flag are converted with CStr.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenDefault", CStr(PreferenzeGenerali.GraficoScreenDefault))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoUsaModelloPredefinito", CStr(PreferenzeGenerali.GraficoUsaModelloPredefinito))
        ' Period, type and indicator are passed without CStr, while the entity colour and
        ' thickness are converted. The same five-key pattern repeats for GraficoScreenFondi with
        ' its own prefix.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliPeriodo", PreferenzeGenerali.GraficoScreenTitoli.Periodo)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliTipo", PreferenzeGenerali.GraficoScreenTitoli.Tipo)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliIndicatore", PreferenzeGenerali.GraficoScreenTitoli.Indicatore)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliColoreEntita", CStr(PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenTitoliSpessoreEntita", CStr(PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita))
        ' The GraficoScreenFondi counterpart of the five keys above, written in the same order.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiPeriodo", PreferenzeGenerali.GraficoScreenFondi.Periodo)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiTipo", PreferenzeGenerali.GraficoScreenFondi.Tipo)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiIndicatore", PreferenzeGenerali.GraficoScreenFondi.Indicatore)
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiColoreEntita", CStr(PreferenzeGenerali.GraficoScreenFondi.ColoreEntita))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GraficoScreenFondiSpessoreEntita", CStr(PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita))

        ' Twelve pairs numbered 1 to 12, each pair made of a value and its colour. Every pair is
        ' written explicitly, so a thirteenth pair would need two new lines here.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1", CStr(PreferenzeGenerali.LineareTitolo1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo1Colore", CStr(PreferenzeGenerali.LineareTitolo1Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2", CStr(PreferenzeGenerali.LineareTitolo2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo2Colore", CStr(PreferenzeGenerali.LineareTitolo2Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3", CStr(PreferenzeGenerali.LineareTitolo3))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo3Colore", CStr(PreferenzeGenerali.LineareTitolo3Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4", CStr(PreferenzeGenerali.LineareTitolo4))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo4Colore", CStr(PreferenzeGenerali.LineareTitolo4Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5", CStr(PreferenzeGenerali.LineareTitolo5))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo5Colore", CStr(PreferenzeGenerali.LineareTitolo5Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6", CStr(PreferenzeGenerali.LineareTitolo6))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo6Colore", CStr(PreferenzeGenerali.LineareTitolo6Colore))
        ' The pairs continue with the same naming pattern; the number in each key matches the
        ' number in its member name.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7", CStr(PreferenzeGenerali.LineareTitolo7))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo7Colore", CStr(PreferenzeGenerali.LineareTitolo7Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8", CStr(PreferenzeGenerali.LineareTitolo8))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo8Colore", CStr(PreferenzeGenerali.LineareTitolo8Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9", CStr(PreferenzeGenerali.LineareTitolo9))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo9Colore", CStr(PreferenzeGenerali.LineareTitolo9Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10", CStr(PreferenzeGenerali.LineareTitolo10))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo10Colore", CStr(PreferenzeGenerali.LineareTitolo10Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11", CStr(PreferenzeGenerali.LineareTitolo11))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo11Colore", CStr(PreferenzeGenerali.LineareTitolo11Colore))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12", CStr(PreferenzeGenerali.LineareTitolo12))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "LineareTitolo12Colore", CStr(PreferenzeGenerali.LineareTitolo12Colore))

        ' The two count parameters are converted with CStr and stored as plain digits if they are
        ' whole numbers.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroIndividui", CStr(PreferenzeGenerali.GeneticoNumeroIndividui))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoNumeroGenerazioni", CStr(PreferenzeGenerali.GeneticoNumeroGenerazioni))
        ' The probabilities are converted with CStr. A fractional value uses the current culture's
        ' decimal separator, so 0.8 is stored as "0,8" under an Italian locale and as "0.8" under
        ' an English one, and the reader must parse with the same culture.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaCrossover", CStr(PreferenzeGenerali.GeneticoProbabilitaCrossover))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoProbabilitaMutazione", CStr(PreferenzeGenerali.GeneticoProbabilitaMutazione))

        ' The initial capital and the commissions are numeric keys. Fixed and percentage
        ' commissions are stored separately for entry and exit, so four commission keys are
        ' written.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCapitaleIniziale", CStr(PreferenzeGenerali.GeneticoCapitaleIniziale))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseIn", CStr(PreferenzeGenerali.GeneticoCommissioniFisseIn))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercIn", CStr(PreferenzeGenerali.GeneticoCommissioniPercIn))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniFisseOut", CStr(PreferenzeGenerali.GeneticoCommissioniFisseOut))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoCommissioniPercOut", CStr(PreferenzeGenerali.GeneticoCommissioniPercOut))
        ' The cumulative-equity and long/short flags are stored as CStr text.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoEquityCumulativa", CStr(PreferenzeGenerali.GeneticoEquityCumulativa))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoLongShort", CStr(PreferenzeGenerali.GeneticoLongShort))

        ' The minimum and maximum for each of the two ranges are independent keys. Nothing here
        ' checks that the minimum does not exceed the maximum.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM1", CStr(PreferenzeGenerali.GeneticoValoreMinimoMM1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM1", CStr(PreferenzeGenerali.GeneticoValoreMassimoMM1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMinimoMM2", CStr(PreferenzeGenerali.GeneticoValoreMinimoMM2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "GeneticoValoreMassimoMM2", CStr(PreferenzeGenerali.GeneticoValoreMassimoMM2))

        ' The two alarm flags are stored as CStr text.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "AllarmiVisualizzaTutti", CStr(PreferenzeGenerali.AllarmiVisualizzaTutti))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "AllarmiApriGrigliaScattati", CStr(PreferenzeGenerali.AllarmiApriGrigliaScattati))

        ' Eight numbered button-visibility flags, one key each. The count is fixed by these lines
        ' rather than by any loop.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr1", CStr(PreferenzeGenerali.VisualizzaPulsantePr1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr2", CStr(PreferenzeGenerali.VisualizzaPulsantePr2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr3", CStr(PreferenzeGenerali.VisualizzaPulsantePr3))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr4", CStr(PreferenzeGenerali.VisualizzaPulsantePr4))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr5", CStr(PreferenzeGenerali.VisualizzaPulsantePr5))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr6", CStr(PreferenzeGenerali.VisualizzaPulsantePr6))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr7", CStr(PreferenzeGenerali.VisualizzaPulsantePr7))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsantePr8", CStr(PreferenzeGenerali.VisualizzaPulsantePr8))

        ' Three numbered chart-button flags, stored the same way as the eight above.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico1", CStr(PreferenzeGenerali.VisualizzaPulsanteGrafico1))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico2", CStr(PreferenzeGenerali.VisualizzaPulsanteGrafico2))
        SaveSetting(My.Application.Info.Title, "Settings\Options", "VisualizzaPulsanteGrafico3", CStr(PreferenzeGenerali.VisualizzaPulsanteGrafico3))

        ' The last preference key; the geometry and option keys are all written before the cursor
        ' reset that follows.
        SaveSetting(My.Application.Info.Title, "Settings\Options", "MostraFinestraOpzioniInternazionali", CStr(PreferenzeGenerali.MostraFinestraOpzioniInternazionali))

        ' Restores the default cursor. Because errors are resumed, this statement is reached even
        ' when earlier writes fail. An Exit Sub or Return placed above it would skip the reset and
        ' leave the wait cursor showing.
        Cursor.Current = Cursors.Default

    End Sub

End Module
