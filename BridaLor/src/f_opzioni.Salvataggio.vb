' Copies the options form's controls into the shared PreferenzeGenerali object, and handles page
' switching and field enabling on the form. SaveParametri reads the controls of every page it
' covers, whichever page is showing, and turns check states, text and colours into preference
' values. Along the way it calls SalvaListaTitoliBarra, which turns the ticker-bar list box back
' into a comma-separated list of Titoli record numbers. CaricaListaTitoliBarra does the reverse,
' building the list box from that same setting. Both ticker-bar routines query Titoli through
' DBConnessione2, using the column named in c_ntickerbar. The two Yahoo list combos write to
' PreferenzeGenerali as soon as their selection changes, without waiting for OK.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports System.Data.SqlClient


Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form into PreferenzeGenerali field by field, checking only the minutes and
    ''' point-size boxes, so whatever the other controls hold is stored. Plain CheckState
    ''' assignments store 0 for unchecked, 1 for checked and 2 for indeterminate.
    ''' </summary>
    Private Sub SaveParametri()

        PreferenzeGenerali.GeneraleAperturaUltimoDB = c_ultimodb.CheckState
        PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = c_ultimoport.CheckState
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = ch_ambiente.CheckState
        PreferenzeGenerali.GeneraleCaricaManualePDF = ch_openPDF.CheckState

        ' Text properties are stored as typed, so a blank combo stores an empty string; the period
        ' bounds below are likewise stored as the pickers' Text strings.
        PreferenzeGenerali.YahooStoriciListaTitoli = c_listastorici.Text
        PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni = r_storici5y.Checked
        PreferenzeGenerali.YahooStoriciScaricaPeriodo = r_storiciperiodo.Checked
        PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = DTPicker1.Text
        PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = DTPicker2.Text
        PreferenzeGenerali.YahooEODListaTitoli = c_listaodierni.Text
        PreferenzeGenerali.YahooAzioniImporta = ch_importa.CheckState

        PreferenzeGenerali.YahooAzioniCreaTitoli = ch_creatit.CheckState
        PreferenzeGenerali.YahooAzioniImportDescrizione = ch_importdescr.CheckState


        PreferenzeGenerali.YahooAzioniTestSLTP = ch_testsltp.CheckState
        PreferenzeGenerali.YahooAzioniTestPTL = ch_testptl.CheckState
        PreferenzeGenerali.YahooAzioniTestTSPr = ch_testtspr.CheckState
        PreferenzeGenerali.YahooAzioniTestTSL = ch_testtsl.CheckState
        PreferenzeGenerali.YahooAzioniTestTSVol = ch_testtsvol.CheckState
        PreferenzeGenerali.YahooAzioniElimina = ch_eliminatxt.CheckState

        PreferenzeGenerali.YahooTemporizzaCicla = ch_ciclico.CheckState
        ' Empty or non-numeric text keeps the previous value, while the Val calls below give 0.
        ' The field is read even when disabled by ch_ciclico.
        If IsNumeric(t_minuti.Text) Then PreferenzeGenerali.YahooTemporizzaCiclaMinuti = CSng(t_minuti.Text)
        PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = ch_lintervallo.CheckState
        ' The time-window and daily-launch times are stored as the raw text of their boxes, even
        ' while ch_lintervallo or ch_lanciogg has them disabled.
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle = t_dahhmm.Text
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = t_ahhmm.Text
        PreferenzeGenerali.YahooTemporizzaLimitaFeriali = ch_lferiali.CheckState
        PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio = ch_dwnlavvio.CheckState
        PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = ch_lanciogg.CheckState
        PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = t_lanciohhmm.Text

        PreferenzeGenerali.MetastockVisualizzaOpzioni = ch_visualizzaopt.CheckState
        PreferenzeGenerali.MetastockCartellaPrincipale = t_pathms.Text
        PreferenzeGenerali.MetastockImportaTuttiDati = r_importall.Checked
        ' Val parses the leading numeric part and ignores the rest: "5 campi" stores 5, while a
        ' blank or non-numeric box stores 0.
        PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = Val(c_numfieldms.Text)

        PreferenzeGenerali.MetastockImportaDatiRecenti = r_importrecenti.Checked
        PreferenzeGenerali.MetastockImportaDefinizioni = r_importadef.Checked
        PreferenzeGenerali.MetastockImportaDatiRecentiGiornate = Val(c_numerogg.Text)
        PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = ch_split.CheckState

        PreferenzeGenerali.MetastockCreaTitoli = ch_creatitoli.CheckState
        PreferenzeGenerali.MetastockImportDescrizione = ch_aggdescr.CheckState

        PreferenzeGenerali.ExcelVisualizzaOpzioni = ch_visoptexcel.CheckState

        PreferenzeGenerali.ExcelFilePerAggiornamento = t_fileexcel.Text
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = t_nomefoglio.Text

        ' Each column letter is trimmed before conversion, so spaces typed around it do not reach
        ' ExcelCol2Pos; each column is converted on its own.
        PreferenzeGenerali.ExcelDefColonnaTicker = ExcelCol2Pos(Trim(c_colticker.Text))
        PreferenzeGenerali.ExcelDefColonnaData = ExcelCol2Pos(Trim(c_coldata.Text))
        PreferenzeGenerali.ExcelDefColonnaClose = ExcelCol2Pos(Trim(c_colclose.Text))
        PreferenzeGenerali.ExcelDefColonnaDiff = ExcelCol2Pos(Trim(c_coldiff.Text))
        PreferenzeGenerali.ExcelDefColonnaOpen = ExcelCol2Pos(Trim(c_colopen.Text))
        PreferenzeGenerali.ExcelDefColonnaMin = ExcelCol2Pos(Trim(c_colmin.Text))
        PreferenzeGenerali.ExcelDefColonnaMax = ExcelCol2Pos(Trim(c_colmax.Text))
        PreferenzeGenerali.ExcelDefColonnaVolume = ExcelCol2Pos(Trim(c_colvol.Text))

        PreferenzeGenerali.ExcelRipetiCiclicamente = ch_ripetiexcel.CheckState
        ' Assigned straight from Text with no IsNumeric check, unlike t_minuti; under Option
        ' Strict Off any conversion to the preference's type happens implicitly at run time.
        PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi = t_secondiexcel.Text

        ' Negating the CheckState gives -1 for a checked box and 0 for an unchecked one, the
        ' numeric values VB gives True and False; an indeterminate box gives -2. This differs from
        ' the plain assignments above, which store 1 for checked.
        PreferenzeGenerali.GraficoMDIChild = -ch_GraficoMDIChild.CheckState
        PreferenzeGenerali.GraficoOnTop = -ch_GraficoOnTop.CheckState
        PreferenzeGenerali.GraficoScrollWZoom = -ch_GraficoScrollWZoom.CheckState
        PreferenzeGenerali.GraficoToolTip = -ch_GraficoToolTip.CheckState
        PreferenzeGenerali.GraficoRefreshCiclico = -ch_GraficoRefreshCiclico.CheckState
        PreferenzeGenerali.GraficoRefreshCiclicoSecondi = t_GraficoRefreshCiclicoSecondi.Text

        ' Clamps the point size to at least 1 and writes the corrected value back into the box, so
        ' the user sees what was saved: "0", "-3" or an empty box become "1", while "2.5" passes
        ' through unchanged.
        If Val(t_GraficoDimPoint.Text) < 1 Then t_GraficoDimPoint.Text = "1"

        ' Titoli and Fondi charts share the one point size taken from this box.
        PreferenzeGenerali.GraficoTitoli.EntitaDimPoint = Val(t_GraficoDimPoint.Text)
        PreferenzeGenerali.GraficoFondi.EntitaDimPoint = Val(t_GraficoDimPoint.Text)

        ' Only a fully checked box selects 1; both unchecked and indeterminate give 2.
        If ch_GraficoScreenDefault.CheckState = CheckState.Checked Then
            PreferenzeGenerali.GraficoScreenDefault = 1
        Else
            PreferenzeGenerali.GraficoScreenDefault = 2
        End If

        PreferenzeGenerali.GraficoUsaModelloPredefinito = -ch_GraficoUsaModelloPredefinito.CheckState

        ' ToArgb keeps the alpha channel along with red, green and blue, whereas the linear-chart
        ' colours below are built from R, G and B alone.
        PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita = Colort.BackColor.ToArgb()
        ' Thickness is the combo's zero-based index plus one, so the first entry gives 1; with
        ' nothing selected SelectedIndex is -1 and 0 is stored.
        PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = c_spesst.SelectedIndex + 1
        PreferenzeGenerali.GraficoScreenTitoli.Periodo = c_periodot.Text
        PreferenzeGenerali.GraficoScreenTitoli.Tipo = c_tipot.Text
        PreferenzeGenerali.GraficoScreenTitoli.Indicatore = c_indicatoret.Text

        PreferenzeGenerali.GraficoScreenFondi.ColoreEntita = Colorf.BackColor.ToArgb()
        PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = c_spessf.SelectedIndex + 1
        PreferenzeGenerali.GraficoScreenFondi.Periodo = c_periodof.Text
        PreferenzeGenerali.GraficoScreenFondi.Tipo = c_tipof.Text
        PreferenzeGenerali.GraficoScreenFondi.Indicatore = c_indicatoref.Text

        ' Only the R, G and B bytes of each swatch's BackColor reach RGBToLong, so any alpha on
        ' the swatch is dropped; the twelve swatches map one-to-one to the twelve line colours.
        PreferenzeGenerali.LineareTitolo1Colore = RGBToLong(ColorT1.BackColor.R, ColorT1.BackColor.G, ColorT1.BackColor.B)
        PreferenzeGenerali.LineareTitolo2Colore = RGBToLong(ColorT2.BackColor.R, ColorT2.BackColor.G, ColorT2.BackColor.B)
        PreferenzeGenerali.LineareTitolo3Colore = RGBToLong(ColorT3.BackColor.R, ColorT3.BackColor.G, ColorT3.BackColor.B)
        PreferenzeGenerali.LineareTitolo4Colore = RGBToLong(ColorT4.BackColor.R, ColorT4.BackColor.G, ColorT4.BackColor.B)
        PreferenzeGenerali.LineareTitolo5Colore = RGBToLong(ColorT5.BackColor.R, ColorT5.BackColor.G, ColorT5.BackColor.B)
        PreferenzeGenerali.LineareTitolo6Colore = RGBToLong(ColorT6.BackColor.R, ColorT6.BackColor.G, ColorT6.BackColor.B)
        PreferenzeGenerali.LineareTitolo7Colore = RGBToLong(ColorT7.BackColor.R, ColorT7.BackColor.G, ColorT7.BackColor.B)
        PreferenzeGenerali.LineareTitolo8Colore = RGBToLong(ColorT8.BackColor.R, ColorT8.BackColor.G, ColorT8.BackColor.B)
        PreferenzeGenerali.LineareTitolo9Colore = RGBToLong(ColorT9.BackColor.R, ColorT9.BackColor.G, ColorT9.BackColor.B)
        PreferenzeGenerali.LineareTitolo10Colore = RGBToLong(ColorT10.BackColor.R, ColorT10.BackColor.G, ColorT10.BackColor.B)
        PreferenzeGenerali.LineareTitolo11Colore = RGBToLong(ColorT11.BackColor.R, ColorT11.BackColor.G, ColorT11.BackColor.B)
        PreferenzeGenerali.LineareTitolo12Colore = RGBToLong(ColorT12.BackColor.R, ColorT12.BackColor.G, ColorT12.BackColor.B)


        ' These go through Val, which accepts only a period as decimal separator: "0.8" stores
        ' 0.8, but "0,8" stops at the comma and stores 0.
        PreferenzeGenerali.GeneticoNumeroIndividui = Val(t_popol.Text)
        PreferenzeGenerali.GeneticoNumeroGenerazioni = Val(t_gener.Text)
        PreferenzeGenerali.GeneticoProbabilitaCrossover = Val(t_xover.Text)
        PreferenzeGenerali.GeneticoProbabilitaMutazione = Val(t_mutat.Text)
        PreferenzeGenerali.GeneticoCapitaleIniziale = Val(t_capitale.Text)
        PreferenzeGenerali.GeneticoCommissioniFisseIn = Val(t_parlb10.Text)
        PreferenzeGenerali.GeneticoCommissioniPercIn = Val(t_parlb11.Text)
        PreferenzeGenerali.GeneticoCommissioniFisseOut = Val(t_parlb12.Text)
        PreferenzeGenerali.GeneticoCommissioniPercOut = Val(t_parlb13.Text)
        PreferenzeGenerali.GeneticoEquityCumulativa = ch_equityc.CheckState
        PreferenzeGenerali.GeneticoLongShort = ch_longshort.CheckState

        PreferenzeGenerali.GeneticoValoreMinimoMM1 = Val(t_parlb4.Text)
        PreferenzeGenerali.GeneticoValoreMassimoMM1 = Val(t_parub4.Text)
        PreferenzeGenerali.GeneticoValoreMinimoMM2 = Val(t_parlb5.Text)
        PreferenzeGenerali.GeneticoValoreMassimoMM2 = Val(t_parub5.Text)

        PreferenzeGenerali.AllarmiVisualizzaTutti = ch_visualall.CheckState
        PreferenzeGenerali.AllarmiApriGrigliaScattati = ch_opengridall.CheckState

        ' SalvaListaTitoliBarra looks entries up in the column currently chosen in c_ntickerbar,
        ' so they match only if the list was built with that same column.
        PreferenzeGenerali.TickerBarTickerVisualizzato = c_ntickerbar.Text
        ' Replaces TickerBarListaTitoli with the record numbers rebuilt from the list box.
        SalvaListaTitoliBarra()
        PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi = t_secondibarra.Text

        PreferenzeGenerali.VisualizzaPulsantePr1 = -ch_visp1.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr2 = -ch_visp2.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr3 = -ch_visp3.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr4 = -ch_visp4.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr5 = -ch_visp5.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr6 = -ch_visp6.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr7 = -ch_visp7.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr8 = -ch_visp8.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico1 = -ch_vispgr1.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico2 = -ch_vispgr2.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico3 = -ch_vispgr3.CheckState


    End Sub

    ''' <summary>
    ''' Saves before closing; annulla closes without calling SaveParametri.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        SaveParametri()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here leaves the other preferences untouched, but the two list selections have
    ''' already been written by their SelectedIndexChanged handlers.
    ''' </summary>
    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the list box from TickerBarListaTitoli, a comma-separated list of Titoli RN values
    ''' such as "12,7". Each number is looked up in Titoli and shown as the chosen ticker column
    ''' padded to 20 characters, then a space and Nome. A number with no matching row is skipped.
    ''' </summary>
    Private Sub CaricaListaTitoliBarra()

        ' The trimmed string is written back into the preference, so surrounding spaces are
        ' removed for good.
        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)
        Dim nt As Long
        Dim crs As OleDbDataAdapter
        Dim nomecmd As OleDbCommand
        Dim tabellatitext As String = ""
        Dim i As Integer

        ' Clearing first means an empty setting leaves an empty list box rather than stale
        ' entries.
        listtitbarra.Items.Clear()
        If Len(PreferenzeGenerali.TickerBarListaTitoli) = 0 Then
            Exit Sub
        End If

        tabellatitext = ""
        Dim currchar As String = ""


        ' Scans one character at a time, collecting digits in tabellatitext until a comma or the
        ' last character ends a number. For "12,7" the comma at position 3 flushes "12"; at
        ' position 4 the final "7" is appended before flushing, giving 7.
        For i = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
            currchar = Mid(PreferenzeGenerali.TickerBarListaTitoli, i, 1)
            If currchar = "," Or i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                If i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then tabellatitext = tabellatitext + currchar
                ' CLng needs each piece between commas to convert to a Long; the string
                ' SalvaListaTitoliBarra writes has that form.
                nt = CLng(tabellatitext)

                nomecmd = New OleDbCommand
                nomecmd.Connection = DBConnessione2
                nomecmd.CommandType = CommandType.Text

                ' The column name from c_ntickerbar is spliced into the SQL text, so it must name
                ' a column of Titoli, and it comes back as Item(3). Trim(Str(nt)) removes the
                ' leading space Str puts before positive numbers.
                cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(nt))

                nomecmd.CommandText = cmdsql
                crs = New OleDbDataAdapter
                crs.SelectCommand = nomecmd
                Dim myDataSet As New DataSet
                ' Fill opens DBConnessione2 itself if it is closed and closes it again afterwards,
                ' so the connection need not be open beforehand.
                crs.Fill(myDataSet)
                If myDataSet.Tables(0).Rows.Count > 0 Then
                    ' The ticker value is padded with 20 spaces and cut to 20 characters, giving a
                    ' fixed-width first field: "ENI" becomes "ENI" plus 17 spaces, then a space
                    ' and the name. Longer values are truncated, and SalvaListaTitoliBarra relies
                    ' on this width to read the ticker back.
                    listtitbarra.Items.Add(Mid(myDataSet.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) & " " & myDataSet.Tables(0).Rows(0).Item(0))
                End If
                myDataSet = Nothing
                crs = Nothing
                nomecmd = Nothing
                ' Reset after every flush so the next number starts empty.
                tabellatitext = ""
            Else
                tabellatitext = tabellatitext + currchar
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Reverses CaricaListaTitoliBarra: takes the first 20 characters of each entry, trims them and
    ''' looks up the RN of the Titoli row whose ticker column equals that text, building output like
    ''' "12,7". Entries with no match are dropped, and when several rows match only the first row's
    ''' RN is used.
    ''' </summary>
    Private Sub SalvaListaTitoliBarra()

        Dim crs As OleDbDataAdapter
        Dim nomecmd As OleDbCommand
        Dim i As Integer
        Dim tabellatitext As String

        tabellatitext = ""
        If listtitbarra.Items.Count > 0 Then
            For i = 0 To listtitbarra.Items.Count - 1
                nomecmd = New OleDbCommand
                nomecmd.Connection = DBConnessione2
                nomecmd.CommandType = CommandType.Text

                ' OLE DB parameters are positional, so the single "?" takes the one value added
                ' below; the column name is concatenated from c_ntickerbar rather than passed as a
                ' parameter.
                cmdsql = "SELECT RN FROM Titoli WHERE " & c_ntickerbar.Text & "=?"

                nomecmd.CommandText = cmdsql
                nomecmd.Parameters.AddWithValue("?", Trim(Mid(listtitbarra.Items(i), 1, 20)))
                crs = New OleDbDataAdapter
                crs.SelectCommand = nomecmd
                Dim dataset As New DataSet
                crs.Fill(dataset)
                If dataset.Tables(0).Rows.Count > 0 Then
                    ' Trim(Str(...)) removes the leading space Str adds, so RN 12 contributes
                    ' "12," rather than " 12,".
                    tabellatitext = tabellatitext + Trim(Str(dataset.Tables(0).Rows(0).Item(0))) + ","
                End If
                dataset = Nothing
                crs = Nothing
                nomecmd = Nothing
            Next i
            ' Drops the comma left after the last number; if no entry matched, the string stays
            ' empty.
            If Len(tabellatitext) > 0 Then tabellatitext = Mid(tabellatitext, 1, Len(tabellatitext) - 1)
        End If
        ' An empty list box, or one where nothing matched, stores an empty string, which
        ' CaricaListaTitoliBarra treats as no titles.
        PreferenzeGenerali.TickerBarListaTitoli = tabellatitext
    End Sub


    ''' <summary>
    ''' Switches pages by position: the chosen node's panel moves to Left 3 and each of the other
    ''' ten panels to Left 1000. Node text is compared exactly, so a node matching none of these
    ''' branches leaves the panels and l_prop unchanged.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim nodoselez As String

        nodoselez = TreeView1.SelectedNode.Text
        If nodoselez = "Generale" Then
            l_prop.Text = "Opzioni generali del programma BridaLor"
            p00Generale.Left = 3
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000

        ElseIf nodoselez = "Dati Yahoo" Then
            l_prop.Text = "Opzioni per il Download dei Dati Storici e EOD dai Server Yahoo"
            p00Generale.Left = 1000
            p01Yahoo.Left = 3
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Dati Metastock" Then
            l_prop.Text = "Opzioni per l'Importazione dei Dati da Files in formato Metastock"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 3
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "RT da Excel" Then
            l_prop.Text = "Opzioni per l'Aggiornamento Real Time automatico da File Excel"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 3
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Grafici Avanzati" Then
            l_prop.Text = "Opzioni Generali dei Grafici Avanzati per l'Analisi Tecnica"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 3
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Grafici Lineari" Then
            l_prop.Text = "Opzioni Generali dei Grafici Lineari"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 3
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Algoritmo Genetico" Then
            l_prop.Text = "Opzioni per l'elaborazione mediante Algoritmo Genetico"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 3
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Allarmi" Then
            l_prop.Text = "Opzioni degli Allarmi"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 3
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Visualizza" Then
            l_prop.Text = "Opzioni di Visualizzazione"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 3
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Barra dei Ticker" Then
            l_prop.Text = "Opzioni della Barra dinamica dei Ticker"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 3
            p14DatiRegistr.Left = 1000
        ElseIf nodoselez = "Dati di Licenza" Then
            l_prop.Text = "Impostazione dei Dati di Licenza per la Registrazione di Miroto"
            p00Generale.Left = 1000
            p01Yahoo.Left = 1000
            p02Metastock.Left = 1000
            p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000
            p09Genetico.Left = 1000
            p11Allarmi.Left = 1000
            p12Visualizzazione.Left = 1000
            p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 3
        End If

    End Sub

    ''' <summary>
    ''' Enables the minutes box and its label only while ch_ciclico is checked.
    ''' </summary>
    Private Sub ch_ciclico_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch_ciclico.CheckedChanged
        If ch_ciclico.Checked Then
            t_minuti.Enabled = True
            l_minuti.Enabled = True
        Else
            t_minuti.Enabled = False
            l_minuti.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the time-window fields, whose text SaveParametri saves even while they are
    ''' disabled.
    ''' </summary>
    Private Sub ch_lintervallo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch_lintervallo.CheckedChanged
        If ch_lintervallo.Checked Then
            t_dahhmm.Enabled = True
            l_alle.Enabled = True
            t_ahhmm.Enabled = True
        Else
            t_dahhmm.Enabled = False
            l_alle.Enabled = False
            t_ahhmm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Changes only the enabled state; SaveParametri still saves the launch time.
    ''' </summary>
    Private Sub ch_lanciogg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch_lanciogg.CheckedChanged
        If ch_lanciogg.Checked Then
            t_lanciohhmm.Enabled = True
        Else
            t_lanciohhmm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens f_modificaliste modally with ftipolistey set to 0. ShowDialog blocks until the dialog
    ''' closes; both combos are then resynced from PreferenzeGenerali, so any change to those
    ''' settings made while it was open shows here.
    ''' </summary>
    Private Sub gestliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gestliste.Click
        Dim lis As New f_modificaliste

        ' Set before ShowDialog, so it already holds 0 for the whole time the dialog is open.
        ftipolistey = 0
        lis.ShowDialog()
        ' Text is assigned only when it differs, leaving a combo whose value already matches
        ' untouched.
        If c_listastorici.Text <> PreferenzeGenerali.YahooStoriciListaTitoli Then
            c_listastorici.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        End If
        If c_listaodierni.Text <> PreferenzeGenerali.YahooEODListaTitoli Then
            c_listaodierni.Text = PreferenzeGenerali.YahooEODListaTitoli
        End If

    End Sub

    Private Sub gestliste2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gestliste2.Click

        Dim lis As New f_modificaliste

        ' Same as gestliste except that ftipolistey is 1.
        ftipolistey = 1
        lis.ShowDialog()
        If c_listastorici.Text <> PreferenzeGenerali.YahooStoriciListaTitoli Then
            c_listastorici.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        End If
        If c_listaodierni.Text <> PreferenzeGenerali.YahooEODListaTitoli Then
            c_listaodierni.Text = PreferenzeGenerali.YahooEODListaTitoli
        End If

    End Sub

    ''' <summary>
    ''' Writes the selection straight into PreferenzeGenerali instead of waiting for OK, so annulla
    ''' does not undo it; the EOD list below behaves the same way.
    ''' </summary>
    Private Sub c_listastorici_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_listastorici.SelectedIndexChanged

        PreferenzeGenerali.YahooStoriciListaTitoli = c_listastorici.Text
    End Sub


    Private Sub c_listaodierni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_listaodierni.SelectedIndexChanged
        PreferenzeGenerali.YahooEODListaTitoli = c_listaodierni.Text
    End Sub


End Class
