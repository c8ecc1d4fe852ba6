' Shows the program's stored preferences in the options form so the user can review and edit them.
' The Load handler first fills the combo lists that depend on files or fixed choices. It then
' calls LoadParametri, which copies each PreferenzeGenerali value into its control and adds the
' chart combo entries before assigning their text. LoadParametri also reads the first
' TradingSystems row through the shared DBConnessione to fill three text boxes. Finally the
' handler opens the tree on the page that ftipoprefer selects. The lists are filled before any
' stored text is assigned, so that text can match an entry that is already there.
Imports System.Data.OleDb

Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only reads preferences into controls and writes nothing back. It appends the chart combo
    ''' entries with Items.Add instead of replacing them, and it is called once, from the Load
    ''' handler. The stored values go into CheckState either directly or through Math.Abs, which
    ''' relies on the enum's numbering: 0 is Unchecked, 1 is Checked and 2 is Indeterminate.
    ''' </summary>
    Private Sub LoadParametri()
        c_ultimodb.CheckState = PreferenzeGenerali.GeneraleAperturaUltimoDB
        t_ultimodb.Text = PreferenzeGenerali.GeneraleNomeUltimoDB
        c_ultimoport.CheckState = PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio
        t_ultimoport.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        ' Math.Abs turns a Boolean stored the VB way as -1 into 1, which is Checked, and leaves 0
        ' as Unchecked. Assigning -1 directly would not be a valid CheckState.
        ch_ambiente.CheckState = Math.Abs(PreferenzeGenerali.GeneraleCaricaUltimoAmbiente)
        ch_openPDF.CheckState = Math.Abs(PreferenzeGenerali.GeneraleCaricaManualePDF)  'OP Manuale PDF

        c_listastorici.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        ' Any nonzero stored value selects the radio button, so 1 and -1 both count as selected.
        r_storici5y.Checked = (PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni <> 0)
        r_storiciperiodo.Checked = (PreferenzeGenerali.YahooStoriciScaricaPeriodo <> 0)
        ' The start date is restored from its string form, so the picker has to be able to parse
        ' what CStr produces for the stored value.
        DTPicker1.Text = CStr(PreferenzeGenerali.YahooStoriciScaricaPeriodoDal)
        ' The end date is never restored: it always opens on the current date and time.
        ' Mono's DateTimePicker parses Text with its short date format only, so the time part would throw.
        DTPicker2.Value = Now()
        c_listaodierni.Text = PreferenzeGenerali.YahooEODListaTitoli
        ch_importa.CheckState = PreferenzeGenerali.YahooAzioniImporta
        ch_creatit.CheckState = PreferenzeGenerali.YahooAzioniCreaTitoli
        ch_importdescr.CheckState = PreferenzeGenerali.YahooAzioniImportDescrizione
        ch_eliminatxt.CheckState = PreferenzeGenerali.YahooAzioniElimina

        ' The minutes box and its label are enabled only when cycling is on. The minutes value is
        ' filled in below either way, so the number survives while the box is greyed out.
        ch_ciclico.CheckState = Math.Abs(PreferenzeGenerali.YahooTemporizzaCicla)
        If ch_ciclico.Checked Then
            t_minuti.Enabled = True
            l_minuti.Enabled = True
        Else
            t_minuti.Enabled = False
            l_minuti.Enabled = False
        End If
        t_minuti.Text = CStr(PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
        ' The same pattern as the cycle box: the from/to time boxes and their label follow the
        ' interval check box, but their text is always loaded.
        ch_lintervallo.CheckState = PreferenzeGenerali.YahooTemporizzaLimitaIntervallo
        If ch_lintervallo.Checked Then
            t_dahhmm.Enabled = True
            l_alle.Enabled = True
            t_ahhmm.Enabled = True
        Else
            t_dahhmm.Enabled = False
            l_alle.Enabled = False
            t_ahhmm.Enabled = False
        End If
        t_dahhmm.Text = CStr(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle)
        t_ahhmm.Text = CStr(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle)
        ch_lferiali.CheckState = PreferenzeGenerali.YahooTemporizzaLimitaFeriali
        ch_dwnlavvio.CheckState = PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio
        ch_lanciogg.CheckState = PreferenzeGenerali.YahooTemporizzaLancioGiornaliero
        ' The daily launch time box is usable only when the daily launch check box is ticked.
        If ch_lanciogg.Checked Then
            t_lanciohhmm.Enabled = True
        Else
            t_lanciohhmm.Enabled = False
        End If
        t_lanciohhmm.Text = CStr(PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle)

        ch_visualizzaopt.CheckState = PreferenzeGenerali.MetastockVisualizzaOpzioni
        t_pathms.Text = PreferenzeGenerali.MetastockCartellaPrincipale
        r_importall.Checked = (PreferenzeGenerali.MetastockImportaTuttiDati <> 0)
        r_importrecenti.Checked = (PreferenzeGenerali.MetastockImportaDatiRecenti <> 0)
        r_importadef.Checked = (PreferenzeGenerali.MetastockImportaDefinizioni <> 0)
        ' Str puts a leading space before positive numbers and Trim removes it. For example, 6
        ' becomes " 6" and then "6", which matches the "5", "6" and "7" entries that the Load
        ' handler adds to this combo.
        c_numfieldms.Text = Trim(Str(PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi))
        c_numerogg.Text = Trim(Str(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate))
        ch_split.CheckState = PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit
        ch_creatitoli.CheckState = PreferenzeGenerali.MetastockCreaTitoli
        ch_aggdescr.Checked = (PreferenzeGenerali.MetastockImportDescrizione <> 0)


        ch_visoptexcel.CheckState = PreferenzeGenerali.ExcelVisualizzaOpzioni
        t_fileexcel.Text = PreferenzeGenerali.ExcelFilePerAggiornamento
        t_nomefoglio.Text = PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento
        ' Each Excel column preference goes through Pos2ExcelCol before it is shown. The combos
        ' display that result and not the raw stored number.
        c_colticker.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaTicker)
        c_coldata.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaData)
        c_colclose.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaClose)
        c_coldiff.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaDiff)
        c_colopen.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaOpen)
        c_colmin.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaMin)
        c_colmax.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaMax)
        c_colvol.Text = Pos2ExcelCol(PreferenzeGenerali.ExcelDefColonnaVolume)
        ch_ripetiexcel.CheckState = Math.Abs(PreferenzeGenerali.ExcelRipetiCiclicamente)
        t_secondiexcel.Text = CStr(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi)

        ch_GraficoMDIChild.CheckState = Math.Abs(PreferenzeGenerali.GraficoMDIChild)
        ch_GraficoOnTop.CheckState = Math.Abs(PreferenzeGenerali.GraficoOnTop)
        ' These two preferences pass through Val first, so a text value such as "-1" gives -1,
        ' then 1 after Math.Abs, and so Checked. Text that does not start with a number gives 0,
        ' which is Unchecked.
        ch_GraficoScrollWZoom.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.GraficoScrollWZoom)))
        ch_GraficoToolTip.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.GraficoToolTip)))
        ch_GraficoRefreshCiclico.CheckState = Math.Abs(PreferenzeGenerali.GraficoRefreshCiclico)
        t_GraficoRefreshCiclicoSecondi.Text = CStr(PreferenzeGenerali.GraficoRefreshCiclicoSecondi)
        t_GraficoDimPoint.Text = CStr(PreferenzeGenerali.GraficoTitoli.EntitaDimPoint)

        ' Only a stored value of exactly 1 ticks this box. Unlike the Math.Abs lines, a stored -1
        ' leaves it unchecked.
        If PreferenzeGenerali.GraficoScreenDefault = 1 Then
            ch_GraficoScreenDefault.CheckState = CheckState.Checked
        Else
            ch_GraficoScreenDefault.CheckState = CheckState.Unchecked
        End If

        ' The same -1/0 to Checked/Unchecked mapping as the other Math.Abs check boxes.
        ch_GraficoUsaModelloPredefinito.CheckState = Math.Abs(PreferenzeGenerali.GraficoUsaModelloPredefinito)

        'Titoli
        Colort.BackColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita)

        ' The stored thickness is 1-based, while the index is 0-based: thickness 1 selects "1" at
        ' index 0 and thickness 2 selects "2" at index 1. A stored 0 gives index -1, which clears
        ' the selection. Values above 2, or below 0, are outside the range SelectedIndex accepts
        ' and throw.
        c_spesst.Items.Add("1")
        c_spesst.Items.Add("2")
        c_spesst.SelectedIndex = PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita - 1

        c_periodot.Items.Add("1 Mese")
        c_periodot.Items.Add("2 Mesi")
        c_periodot.Items.Add("3 Mesi")
        c_periodot.Items.Add("4 Mesi")
        c_periodot.Items.Add("5 Mesi")
        c_periodot.Items.Add("6 Mesi")
        c_periodot.Items.Add("7 Mesi")
        c_periodot.Items.Add("8 Mesi")
        c_periodot.Items.Add("9 Mesi")
        c_periodot.Items.Add("10 Mesi")

        c_periodot.Items.Add("1 Anno")
        c_periodot.Items.Add("2 Anni")
        c_periodot.Items.Add("3 Anni")
        c_periodot.Items.Add("4 Anni")
        c_periodot.Items.Add("5 Anni")
        c_periodot.Items.Add("6 Anni")
        c_periodot.Items.Add("8 Anni")
        c_periodot.Items.Add("10 Anni")
        c_periodot.Items.Add("12 Anni")
        c_periodot.Items.Add("15 Anni")
        c_periodot.Items.Add("20 Anni")
        c_periodot.Items.Add("30 Anni")

        ' The stored period text is assigned after the list exists. It selects an entry only when
        ' it matches one of the labels above exactly, for example "2 Anni".
        c_periodot.Text = PreferenzeGenerali.GraficoScreenTitoli.Periodo

        c_tipot.Items.Add("Candlestick")
        c_tipot.Items.Add("Lineare")
        c_tipot.Items.Add("Barre")
        c_tipot.Items.Add("Candlestick 1 Sett.")
        c_tipot.Items.Add("Barre 1 Sett.")
        c_tipot.Items.Add("Candlestick 1 Mese")
        c_tipot.Items.Add("Barre 1 Mese")
        c_tipot.Items.Add("Candlestick 1 Anno")
        c_tipot.Items.Add("Barre 1 Anno")

        ' The chart type is restored by text in the same way, so the stored string has to equal
        ' one of these labels to pick an entry.
        c_tipot.Text = PreferenzeGenerali.GraficoScreenTitoli.Tipo

        c_indicatoret.Items.Add("RSI")
        c_indicatoret.Items.Add("ROC")
        c_indicatoret.Items.Add("MACD")
        c_indicatoret.Items.Add("Pista Ciclica")
        c_indicatoret.Items.Add("Stocastico")
        c_indicatoret.Items.Add("OBV")
        c_indicatoret.Items.Add("Volatilità Storica")
        c_indicatoret.Items.Add("ADX")

        c_indicatoret.Text = PreferenzeGenerali.GraficoScreenTitoli.Indicatore

        'Fondi
        Colorf.BackColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenFondi.ColoreEntita)

        c_spessf.Items.Add("1")
        c_spessf.Items.Add("2")
        ' Thickness follows the same rule as for securities: 1 maps to index 0 and 2 to index 1,
        ' and other values clear the selection or throw.
        c_spessf.SelectedIndex = PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita - 1

        c_periodof.Items.Add("1 Mese")
        c_periodof.Items.Add("2 Mesi")
        c_periodof.Items.Add("3 Mesi")
        c_periodof.Items.Add("4 Mesi")
        c_periodof.Items.Add("5 Mesi")
        c_periodof.Items.Add("6 Mesi")
        c_periodof.Items.Add("7 Mesi")
        c_periodof.Items.Add("8 Mesi")
        c_periodof.Items.Add("9 Mesi")
        c_periodof.Items.Add("10 Mesi")

        c_periodof.Items.Add("1 Anno")
        c_periodof.Items.Add("2 Anni")
        c_periodof.Items.Add("3 Anni")
        c_periodof.Items.Add("4 Anni")
        c_periodof.Items.Add("5 Anni")
        c_periodof.Items.Add("6 Anni")
        c_periodof.Items.Add("8 Anni")
        c_periodof.Items.Add("10 Anni")
        c_periodof.Items.Add("12 Anni")
        c_periodof.Items.Add("15 Anni")
        c_periodof.Items.Add("20 Anni")
        c_periodof.Items.Add("30 Anni")

        c_periodof.Text = PreferenzeGenerali.GraficoScreenFondi.Periodo

        c_tipof.Items.Add("Candlestick")
        c_tipof.Items.Add("Lineare")
        c_tipof.Items.Add("Barre")
        c_tipof.Items.Add("Candlestick 1 Sett.")
        c_tipof.Items.Add("Barre 1 Sett.")
        c_tipof.Items.Add("Candlestick 1 Mese")
        c_tipof.Items.Add("Barre 1 Mese")
        c_tipof.Items.Add("Candlestick 1 Anno")
        c_tipof.Items.Add("Barre 1 Anno")

        c_tipof.Text = PreferenzeGenerali.GraficoScreenFondi.Tipo

        c_indicatoref.Items.Add("RSI")
        c_indicatoref.Items.Add("ROC")
        c_indicatoref.Items.Add("MACD")
        c_indicatoref.Items.Add("Pista Ciclica")
        c_indicatoref.Items.Add("Stocastico")
        c_indicatoref.Items.Add("OBV")
        c_indicatoref.Items.Add("Volatilità Storica")
        c_indicatoref.Items.Add("ADX")

        c_indicatoref.Text = PreferenzeGenerali.GraficoScreenFondi.Indicatore

        'Titoli lineare
        t_Titolo1.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo1))
        ' The stored colour is made positive and split by LongToRGB into its components. The alpha
        ' comes from Color.Red.A, which is 255, so these swatches are always opaque, unlike the
        ' single-integer FromArgb calls above. The title boxes next to each swatch show the name
        ' that GetNameTitolo returns for the stored identifier.
        Dim x1 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo1Colore))
        ColorT1.BackColor = Color.FromArgb(Color.Red.A, x1.r, x1.g, x1.b)
        t_Titolo2.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo2))
        Dim x2 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo2Colore))
        ColorT2.BackColor = Color.FromArgb(Color.Red.A, x2.r, x2.g, x2.b)
        t_Titolo3.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo3))
        Dim x3 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo3Colore))
        ColorT3.BackColor = Color.FromArgb(Color.Red.A, x3.r, x3.g, x3.b)
        t_Titolo4.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo4))
        Dim x4 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo4Colore))
        ColorT4.BackColor = Color.FromArgb(Color.Red.A, x4.r, x4.g, x4.b)
        t_Titolo5.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo5))
        Dim x5 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo5Colore))
        ColorT5.BackColor = Color.FromArgb(Color.Red.A, x5.r, x5.g, x5.b)
        t_Titolo6.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo6))
        Dim x6 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo6Colore))
        ColorT6.BackColor = Color.FromArgb(Color.Red.A, x6.r, x6.g, x6.b)
        t_Titolo7.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo7))
        Dim x7 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo7Colore))
        ColorT7.BackColor = Color.FromArgb(Color.Red.A, x7.r, x7.g, x7.b)
        t_Titolo8.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo8))
        Dim x8 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo8Colore))
        ColorT8.BackColor = Color.FromArgb(Color.Red.A, x8.r, x8.g, x8.b)
        t_Titolo9.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo9))
        Dim x9 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo9Colore))
        ColorT9.BackColor = Color.FromArgb(Color.Red.A, x9.r, x9.g, x9.b)
        t_Titolo10.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo10))
        Dim x10 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo10Colore))
        ColorT10.BackColor = Color.FromArgb(Color.Red.A, x10.r, x10.g, x10.b)
        t_Titolo11.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo11))
        Dim x11 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo11Colore))
        ColorT11.BackColor = Color.FromArgb(Color.Red.A, x11.r, x11.g, x11.b)
        t_Titolo12.Text = GetNameTitolo(CInt(PreferenzeGenerali.LineareTitolo12))
        Dim x12 As StructColorRGB = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo12Colore))
        ColorT12.BackColor = Color.FromArgb(Color.Red.A, x12.r, x12.g, x12.b)

        ' CStr formats numbers with the current culture. Under an Italian locale, a crossover
        ' probability of 0.5 is therefore shown as "0,5".
        t_popol.Text = CStr(PreferenzeGenerali.GeneticoNumeroIndividui)
        t_gener.Text = CStr(PreferenzeGenerali.GeneticoNumeroGenerazioni)
        t_xover.Text = CStr(PreferenzeGenerali.GeneticoProbabilitaCrossover)
        t_mutat.Text = CStr(PreferenzeGenerali.GeneticoProbabilitaMutazione)
        t_capitale.Text = CStr(PreferenzeGenerali.GeneticoCapitaleIniziale)
        t_parlb10.Text = CStr(PreferenzeGenerali.GeneticoCommissioniFisseIn)
        t_parlb11.Text = CStr(PreferenzeGenerali.GeneticoCommissioniPercIn)
        t_parlb12.Text = CStr(PreferenzeGenerali.GeneticoCommissioniFisseOut)
        t_parlb13.Text = CStr(PreferenzeGenerali.GeneticoCommissioniPercOut)
        ' These two check boxes take the stored values unchanged, so the stored numbers have to
        ' already be 0, 1 or 2.
        ch_equityc.CheckState = PreferenzeGenerali.GeneticoEquityCumulativa
        ch_longshort.CheckState = PreferenzeGenerali.GeneticoLongShort
        t_parlb4.Text = CStr(PreferenzeGenerali.GeneticoValoreMinimoMM1)
        t_parub4.Text = CStr(PreferenzeGenerali.GeneticoValoreMassimoMM1)
        t_parlb5.Text = CStr(PreferenzeGenerali.GeneticoValoreMinimoMM2)
        t_parub5.Text = CStr(PreferenzeGenerali.GeneticoValoreMassimoMM2)

        ' The five test flags use Math.Abs, so a stored -1 or 1 both show as ticked.
        ch_testsltp.CheckState = Math.Abs(PreferenzeGenerali.YahooAzioniTestSLTP)
        ch_testptl.CheckState = Math.Abs(PreferenzeGenerali.YahooAzioniTestPTL)
        ch_testtspr.CheckState = Math.Abs(PreferenzeGenerali.YahooAzioniTestTSPr)
        ch_testtsl.CheckState = Math.Abs(PreferenzeGenerali.YahooAzioniTestTSL)
        ch_testtsvol.CheckState = Math.Abs(PreferenzeGenerali.YahooAzioniTestTSVol)

        ch_visualall.CheckState = PreferenzeGenerali.AllarmiVisualizzaTutti
        ch_opengridall.CheckState = PreferenzeGenerali.AllarmiApriGrigliaScattati

        ' The ticker bar name is put into a combo whose "Ticker1" to "Ticker6" entries were added
        ' by the Load handler before this method runs.
        c_ntickerbar.Text = PreferenzeGenerali.TickerBarTickerVisualizzato
        CaricaListaTitoliBarra()
        t_secondibarra.Text = CStr(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi)

        ' Button visibility flags go through Val, Math.Abs and CInt. This accepts numeric text or
        ' numbers in either the -1 or the 1 form for "on".
        ch_visp1.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr1)))
        ch_visp2.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr2)))
        ch_visp3.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr3)))
        ch_visp4.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr4)))
        ch_visp5.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr5)))
        ch_visp6.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr6)))
        ch_visp7.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr7)))
        ch_visp8.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsantePr8)))
        ch_vispgr1.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsanteGrafico1)))
        ch_vispgr2.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsanteGrafico2)))
        ch_vispgr3.CheckState = CInt(Math.Abs(Val(PreferenzeGenerali.VisualizzaPulsanteGrafico3)))

        ' The query runs on the shared DBConnessione. The Default column is selected but not read
        ' below. When the connection is closed, the adapter's Fill opens it and closes it again
        ' afterwards.
        Dim cmdselect As New OleDbCommand
        With cmdselect
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titolo, Portafoglio, Mercato, Default FROM TradingSystems "
        End With
        Dim adsystems As New OleDbDataAdapter
        adsystems.SelectCommand = cmdselect
        Dim dssystems As New DataSet
        adsystems.Fill(dssystems)
        ' With no rows, the three text boxes keep whatever text they already had, and the check
        ' below compares against that text.
        If dssystems.Tables(0).Rows.Count > 0 Then
            Dim drsystems As DataRow
            For Each drsystems In dssystems.Tables(0).Rows
                ' ChkDBNull is applied before CStr and Trim, so a null column still ends up as
                ' text in the box.
                t_utente.Text = Trim(CStr(ChkDBNull(drsystems("Titolo"))))
                t_azienda.Text = Trim(CStr(ChkDBNull(drsystems("Portafoglio"))))
                t_licenza.Text = Trim(CStr(ChkDBNull(drsystems("Mercato"))))
                ' Only the first row is used. The query has no ORDER BY, so which row comes first
                ' depends on the database.
                Exit For
            Next
        End If
        dssystems = Nothing
        adsystems = Nothing
        cmdselect = Nothing

        ' The load button is shown only when the trimmed user text equals one of these two
        ' literals exactly, with case counting. Any other value, including an empty box, hides it.
        If t_utente.Text = "Utente Esempio" Or t_utente.Text = "DEMO.SRL" Then
            caricalic.Visible = True
        Else
            caricalic.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the lists that the designer leaves empty, shows the current preferences and opens on
    ''' the page that ftipoprefer names, in the order of TreeView1 (0 Generale ... 10 Dati di Licenza).
    ''' </summary>
    Private Sub f_opzioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' path_db is joined to the folder name with no separator added, so it has to end with one.
        ' GetFiles throws if the folder does not exist. Only top-level .lis files are listed, and
        ' each name without its extension goes into both the historical and the daily list combos,
        ' in the same order.
        For Each nomefile As String In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            c_listastorici.Items.Add(IO.Path.GetFileNameWithoutExtension(nomefile))
            c_listaodierni.Items.Add(IO.Path.GetFileNameWithoutExtension(nomefile))
        Next
        ' These fixed names are the entries that the stored ticker bar choice is matched against
        ' in LoadParametri.
        c_ntickerbar.Items.AddRange(New String() {"Ticker1", "Ticker2", "Ticker3", "Ticker4", "Ticker5", "Ticker6"})
        ' The field counts are added as strings so they can match the trimmed Str text that
        ' LoadParametri assigns.
        c_numfieldms.Items.AddRange(New String() {"5", "6", "7"})
        ' The first interval entry is a single space, so the list opens with a blank choice ahead
        ' of the periods.
        c_intervallostorici.Items.AddRange(New String() {" ", "1 Mese", "2 Mesi", "3 Mesi", "4 Mesi", "5 Mesi", "6 Mesi", "7 Mesi", "8 Mesi", "9 Mesi", "10 Mesi", "1 Anno", "2 Anni", "3 Anni", "4 Anni", "5 Anni", "6 Anni", "8 Anni", "10 Anni"})
        ' LoadParametri runs only after all the lists above exist, so the stored text it assigns
        ' can find its entry.
        LoadParametri()
        ' ftipoprefer indexes only the top-level nodes, so it must lie between 0 and Nodes.Count -
        ' 1 or the lookup throws. Setting SelectedNode raises the tree's selection events, as a
        ' click would.
        TreeView1.SelectedNode = TreeView1.Nodes(ftipoprefer)
    End Sub

End Class
