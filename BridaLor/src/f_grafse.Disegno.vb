Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

#Region "Disegno del Grafico"

    ''' <summary>
    ''' Draws the chart on every area.Refresh. It reads the values of the period (RiempiVett or
    ''' RiempiVettMS), works out the indicator, the trading systems and the series, sets the layout
    ''' that the mouse code inverts, and draws the indicator area (top), the price area and the
    ''' volume area (bottom). Work heights grow from the bottom (yarea - screen y), as in the mouse
    ''' code: bar index = CInt((x - ogx) * scalax) + numval - numval2 - stepdt, price = (h - ogy) *
    ''' scalayg + minass, volume = (h - ovy) * scalayv, indicator = (h - oiy + hind / 2) * scalayi +
    ''' minind. The split of the height follows AreaPercentualeY*, as area_MouseUp reads it back.
    ''' </summary>
    Private Sub area_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles area.Paint
        ' With On Error Resume Next, a failing query, conversion or drawing call is skipped and
        ' the next statement runs. A broken row or setting then leaves the chart partly drawn
        ' instead of raising out of the Paint event.
        On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim i, ini, fin, k, forma As Integer
        Dim x, w As Single
        Dim fnt As Font = area.Font
        Dim assi As Color = Color.FromArgb(GraficoAvanzato.AssiColore)

        'disposizione: indicatore in alto, prezzi al centro, volumi in basso
        xarea = area.ClientSize.Width
        yarea = area.ClientSize.Height
        ' Below 100 pixels in either direction nothing is drawn. xarea and yarea are already
        ' updated, but the origins and scales keep the values of the previous paint, which the
        ' mouse code still reads.
        If xarea < 100 Or yarea < 100 Then Exit Sub
        ' The side margins are 64 pixels when that axis carries value labels (room for TestoAsse
        ' text) and 8 when it does not.
        If GraficoAvanzato.AsseYSxTestoPlot Then sb1 = 64 Else sb1 = 8
        If GraficoAvanzato.AsseYDxTestoPlot Then sb2 = 64 Else sb2 = 8
        ' Fixed 16-pixel margins at the top and bottom. The bottom one holds the date labels drawn
        ' at yarea - sb4 + 2.
        sb3 = 16
        sb4 = 16
        ' All three areas share one left origin and one width, so a single x scale (scalax) places
        ' bars in prices, volumes and the indicator alike.
        ogx = sb1 : ovx = ogx : oix = ogx
        lgra = xarea - sb1 - sb2
        ' The indicator height is rounded down to an even number so that hind \ 2 is exact and oiy
        ' sits on the area's centre. For example, yarea 500 at 20% gives 100 - 16 = 84; a raw 85
        ' would become 84.
        hind = 2 * ((CLng(yarea * GraficoAvanzato.AreaPercentualeYIndicatore / 100) - sb3) \ 2)
        ' oiy is the centre height of the indicator area measured from the bottom, so its top edge
        ' lies at height yarea - sb3, that is at screen y sb3.
        oiy = yarea - sb3 - hind \ 2
        ovy = sb4
        ' Example with yarea 500, 20% volume and hind 84: hvol = 84, ogy = 16 + 84 = 100, oiy =
        ' 500 - 16 - 42 = 442, and the price area fills heights 100 to 400, so hgra = 300.
        hvol = CLng(yarea * GraficoAvanzato.AreaPercentualeYVolume / 100) - sb4
        ogy = ovy + hvol
        hgra = (oiy - hind \ 2) - ogy

        'dati del periodo, con i giorni precedenti che servono alle medie
        dtini = t_data1.Value.Date
        ' Both dates drop the time part, so the fill routines compare whole days.
        dtfin = t_data2.Value.Date
        ' dtini2 reaches back before the visible start so the averages have earlier bars: 2 years
        ' for daily, 5 for indexes 4 to 6, 20 for 7 to 9, and 50 for every index above 9.
        Select Case combo3.SelectedIndex
            Case 4 To 6 : dtini2 = DateAdd("yyyy", -5, dtini)
            Case 7 To 9 : dtini2 = DateAdd("yyyy", -20, dtini)
            Case Is > 9 : dtini2 = DateAdd("yyyy", -50, dtini)
            Case Else : dtini2 = DateAdd("yyyy", -2, dtini)
        End Select
        ' The counters are cleared before the fill, so if no fill runs its course the checks below
        ' see zero bars.
        stepdt = 0
        numval = 0
        numval2 = 0
        ' TipoMetastock picks RiempiVettMS, which reads the MetaStock file and appends newer
        ' database rows, instead of RiempiVett.
        If ParametriATT.TipoMetastock Then RiempiVettMS() Else RiempiVett()
        ' The visible window is the last numval2 bars, shifted left by stepdt. For example, numval
        ' 300, numval2 60 and stepdt 0 give bars 241 to 300. Every loop over ini..fin and every
        ' XBarra call uses this same window.
        ini = numval - numval2 - stepdt + 1
        fin = numval - stepdt
        ' ik, the last visible bar, supplies every value shown in the legends.
        ik = fin

        stitolog = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]   " & combo3.Text
        ' scalayi starts at 0, and the indicator area is drawn further down only when it ends up
        ' positive after the calculations, so with no bars that area stays empty.
        scalayi = 0
        If numval > 0 Then
            ' The indicator uses MediaM1..3 as scratch, then the main TS, then the series of the
            ' chart, so the moving averages left in MediaM1..3 are those of the chart.
            CalcIndicatore()
            ' indpr and mmipr are read right after the indicator is computed, so they hold the
            ' indicator and its average on the last visible bar.
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' CalcolaSerie comes after the trading systems. Its equity line reads SegnaliTS, and
            ' its moving averages replace the scratch values the indicator left in MediaM1..3.
            RiempiVSTS()
            CalcolaSerie()
        Else
            ' With no bars the price range becomes 0..1, so scalayg below is non-zero. A maxvol of
            ' 0 keeps the volume area from being drawn.
            minass = 0 : maxass = 1 : maxvol = 0
        End If

        forma = combo3.SelectedIndex
        ' Indexes 0 to 3 are used as they are. From index 4 on, each group of three maps in turn
        ' to 0, 2 and 3; for example, index 8 gives (8 - 4) Mod 3 + 1 = 2, the third choice, 3.
        ' Form 1 (line) is reachable only from index 1, 2 draws bars, 3 Heikin-Ashi, and any other
        ' value draws candles.
        If forma > 3 Then forma = Choose((forma - 4) Mod 3 + 1, 0, 2, 3)
        ' Index 0 is unused, matching the 1-based VettDatiGiorno. These arrays hold the prices
        ' actually drawn, either real or Heikin-Ashi.
        Dim hao(numval), hac(numval), hah(numval), hal(numval) As Single
        For i = 1 To numval
            With VettDatiGiorno(i)
                If forma = 3 Then
                    ' Heikin-Ashi: the close is the mean of the four prices and the open is the
                    ' midpoint of the previous bar's open and close, with bar 1 seeded from its
                    ' real open and close. For example, open 10, high 13, low 9 and close 12 give
                    ' close 11 and, on bar 1, open 11.
                    hac(i) = (.Apertura + .Massimo + .Minimo + .Chiusura) / 4
                    If i = 1 Then hao(i) = (.Apertura + .Chiusura) / 2 Else hao(i) = (hao(i - 1) + hac(i - 1)) / 2
                    ' The bar's high and low come from CheckMax and CheckMin over the real extreme
                    ' and the Heikin-Ashi open and close.
                    hah(i) = CheckMax(.Massimo, hao(i), hac(i))
                    hal(i) = CheckMin(.Minimo, hao(i), hac(i))
                Else
                    hao(i) = .Apertura : hac(i) = .Chiusura : hah(i) = .Massimo : hal(i) = .Minimo
                End If
            End With
        Next

        'scala dei prezzi: le serie visibili allargano l'intervallo di RiempiVett
        For i = ini To fin
            ' Only the visible bars widen the range. Zero values are ignored by Allarga, and the
            ' equity line is left out while it still holds its -1000000 marker.
            Allarga(hah(i)) : Allarga(hal(i))
            If ParametriATT.AttivazioneMM1 Then Allarga(VettDatiGiorno(i).MediaM1)
            If ParametriATT.AttivazioneMM2 Then Allarga(VettDatiGiorno(i).MediaM2)
            If ParametriATT.AttivazioneMM3 Then Allarga(VettDatiGiorno(i).MediaM3)
            If GraficoAvanzato.BollingerPlot Then Allarga(VettDatiGiorno(i).BollingerB1) : Allarga(VettDatiGiorno(i).BollingerB2)
            If GraficoAvanzato.PSARPlot Then Allarga(VettDatiGiorno(i).PSAR)
            If GraficoAvanzato.EquityLinePlot And VettDatiGiorno(i).EquityL <> -1000000 Then Allarga(VettDatiGiorno(i).EquityL)
            If VisualDEMA.Checked Then Allarga(VettDatiGiorno(i).DEMA) : Allarga(VettDatiGiorno(i).SMA)
        Next
        ' A flat range is opened to one unit, then padded by 5% each side; for example, 100..120
        ' gives w = 1 and a range of 99..121.
        If maxass <= minass Then maxass = minass + 1
        w = (maxass - minass) / 20
        minass = minass - w
        maxass = maxass + w

        'giornate vuote a destra: 0 le fa calcolare
        k = GraficoAvanzato.AreaSbalzoNumeroGiorni
        ' k empty bar slots are left on the right. Zero or less means a tenth of the visible bars,
        ' for example 6 for 60.
        If k <= 0 Then k = numval2 \ 10
        ' scalax is bars per pixel. Example: 60 bars, 6 empty slots and lgra 670 give 67 / 670 =
        ' 0.1, so bars sit 10 pixels apart.
        scalax = (numval2 + 1 + k) / lgra
        scalayg = (maxass - minass) / hgra
        ' The tallest volume bar reaches about 87% of the volume area, leaving 15% headroom.
        If maxvol > 0 Then scalayv = maxvol * 1.15 / hvol Else scalayv = 1
        ' Bar and candle width is 60% of the bar spacing, at least 1 pixel; 0.1 bars per pixel
        ' gives 6 pixels.
        w = 0.6 / scalax
        If w < 1 Then w = 1

        'griglia, assi e testi degli assi
        Dim rprezzi As New Rectangle(ogx, yarea - ogy - hgra, lgra, hgra)
        Dim rind As New Rectangle(ogx, yarea - oiy - hind \ 2, lgra, hind)
        Dim rvol As New Rectangle(ogx, yarea - ovy - hvol, lgra, hvol)
        Dim pgriglia As Pen = Penna(GraficoAvanzato.GrigliaXColore, 1, GraficoAvanzato.GrigliaXStile)
        Dim passi As New SolidBrush(assi)
        Dim v As Single
        ' The price step aims at roughly one grid line per 40 pixels; hgra 300 asks for 7 parts.
        stepgr = Passo(maxass - minass, hgra \ 40)
        sformv = "#,##0.00"
        ' Steps below 0.01 get as many decimals as the step's magnitude needs. For example, 0.005
        ' has Log10 -2.3, Floor -3, so three decimals.
        If stepgr < 0.01 Then sformv = "#,##0." & New String("0", CInt(-Math.Floor(Math.Log10(stepgr))))
        ' The first grid line is the lowest multiple of the step at or above minass. The stepgr >
        ' 0 test keeps the loop from running forever on a zero step.
        v = Math.Ceiling(minass / stepgr) * stepgr
        Do While v <= maxass And stepgr > 0
            If GraficoAvanzato.GrigliaXPlot Then g.DrawLine(pgriglia, ogx, YPrezzo(v), ogx + lgra, YPrezzo(v))
            TestoAsse(g, Format(v, sformv), YPrezzo(v), fnt, passi)
            v = v + stepgr
        Loop
        ' Date labels fall every k bars, about 80 pixels apart; scalax 0.1 gives k = 8.
        k = CInt(Math.Ceiling(80 * scalax))
        If k < 1 Then k = 1
        For i = ini To fin Step k
            x = XBarra(i)
            If GraficoAvanzato.GrigliaXPlot Then g.DrawLine(pgriglia, x, sb3, x, yarea - sb4)
            ' Indexes below 7 (daily and weekly) show the day, and the coarser periods show month
            ' and year.
            If combo3.SelectedIndex < 7 Then
                g.DrawString(Format(VettDatiGiorno(i).Data, "dd/MM/yy"), fnt, passi, x - 20, yarea - sb4 + 2)
            Else
                g.DrawString(Format(VettDatiGiorno(i).Data, "MM/yyyy"), fnt, passi, x - 20, yarea - sb4 + 2)
            End If
        Next
        Dim passe As New Pen(assi)
        ' Top and bottom edges are always drawn, and the side edges only as the axis settings ask.
        For Each r As Rectangle In New Rectangle() {rind, rprezzi, rvol}
            g.DrawLine(passe, r.Left, r.Bottom, r.Right, r.Bottom)
            g.DrawLine(passe, r.Left, r.Top, r.Right, r.Top)
            If GraficoAvanzato.AsseYSxPlot Then g.DrawLine(passe, r.Left, r.Top, r.Left, r.Bottom)
            If GraficoAvanzato.AsseYDxPlot Then g.DrawLine(passe, r.Right, r.Top, r.Right, r.Bottom)
        Next
        g.DrawString(stitolog, fnt, passi, ogx, 1)
        ' With no bars only the empty frame, grid, axis labels and title remain.
        If numval = 0 Then Exit Sub

        '--- area dei prezzi
        g.SetClip(rprezzi)
        If forma = 1 Then
            TracciaPrezzo(g, New Pen(Color.FromArgb(GraficoAvanzato.GraficoLineareColore), GraficoAvanzato.GraficoLineareSpessore), hac)
        Else
            Dim pbarre As New Pen(Color.FromArgb(GraficoAvanzato.GraficoBarreColore))
            For i = ini To fin
                x = XBarra(i)
                ' OHLC bar: a vertical high-to-low line, with the open tick to the left and the
                ' close tick to the right, each half the bar width.
                If forma = 2 Then
                    g.DrawLine(pbarre, x, YPrezzo(hah(i)), x, YPrezzo(hal(i)))
                    g.DrawLine(pbarre, x - w / 2, YPrezzo(hao(i)), x, YPrezzo(hao(i)))
                    g.DrawLine(pbarre, x, YPrezzo(hac(i)), x + w / 2, YPrezzo(hac(i)))
                Else
                    Dim bordo, corpo As Color
                    ' A close equal to the open counts as an up candle. The body runs from the
                    ' higher of open and close down to the other, so a doji gets a flat body of
                    ' height 0.
                    If hac(i) >= hao(i) Then
                        bordo = Color.FromArgb(GraficoAvanzato.GraficoCandeleColoreBorderUp)
                        corpo = Color.FromArgb(GraficoAvanzato.GraficoCandeleColoreFillUp)
                    Else
                        bordo = Color.FromArgb(GraficoAvanzato.GraficoCandeleColoreBorderDown)
                        corpo = Color.FromArgb(GraficoAvanzato.GraficoCandeleColoreFillDown)
                    End If
                    Dim yo As Single = Math.Min(YPrezzo(hao(i)), YPrezzo(hac(i)))
                    Dim hc As Single = Math.Abs(YPrezzo(hao(i)) - YPrezzo(hac(i)))
                    g.DrawLine(New Pen(bordo), x, YPrezzo(hah(i)), x, YPrezzo(hal(i)))
                    g.FillRectangle(New SolidBrush(corpo), x - w / 2, yo, w, hc)
                    g.DrawRectangle(New Pen(bordo), x - w / 2, yo, w, hc)
                End If
            Next
        End If

        ' One buffer is reused for every overlay. Each fill rewrites all bars before it is drawn,
        ' so nothing leaks from the previous series.
        Dim serie(numval) As Single
        If ParametriATT.AttivazioneMM1 Then
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).MediaM1 : Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.GraficoMediaMobile1Colore, 1, GraficoAvanzato.GraficoMediaMobile1Stile), serie)
        End If
        If ParametriATT.AttivazioneMM2 Then
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).MediaM2 : Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.GraficoMediaMobile2Colore, 1, GraficoAvanzato.GraficoMediaMobile2Stile), serie)
        End If
        If ParametriATT.AttivazioneMM3 Then
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).MediaM3 : Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.GraficoMediaMobile3Colore, 1, GraficoAvanzato.GraficoMediaMobile3Stile), serie)
        End If
        If GraficoAvanzato.BollingerPlot Then
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).BollingerB1 : Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.BollingerColore, 1, GraficoAvanzato.BollingerStile), serie)
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).BollingerB2 : Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.BollingerColore, 1, GraficoAvanzato.BollingerStile), serie)
        End If
        If GraficoAvanzato.PSARPlot Then
            For i = ini To fin
                ' Bars with a zero SAR, such as bar 1, get no dot.
                If VettDatiGiorno(i).PSAR <> 0 Then g.FillEllipse(New SolidBrush(Color.FromArgb(GraficoAvanzato.PSARColore)), XBarra(i) - 2, YPrezzo(VettDatiGiorno(i).PSAR) - 2, 4, 4)
            Next
        End If
        If VisualDEMA.Checked Then
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).DEMA : Next
            TracciaPrezzo(g, New Pen(Color.DarkViolet), serie)
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).SMA : Next
            TracciaPrezzo(g, New Pen(Color.DarkGoldenrod), serie)
        End If
        If GraficoAvanzato.EquityLinePlot Then
            For i = 1 To numval
                ' The -1000000 marker becomes 0, which TracciaSerie skips, so the equity line
                ' starts at the first buy.
                If VettDatiGiorno(i).EquityL = -1000000 Then serie(i) = 0 Else serie(i) = VettDatiGiorno(i).EquityL
            Next
            TracciaPrezzo(g, Penna(GraficoAvanzato.EquityLineColore, GraficoAvanzato.EquityLineSpessore, GraficoAvanzato.EquityLineStile), serie)
        End If

        'pivot dell'ultima barra
        If GraficoAvanzato.PivotPlot Then
            ' Livello skips levels equal to 0, so pivot levels left at zero are not drawn.
            Livello(g, Penna(GraficoAvanzato.PivotColore1, 1, 1), ValPivot1S, "S1", ogx, fnt)
            Livello(g, Penna(GraficoAvanzato.PivotColore1, 1, 1), ValPivot1R, "R1", ogx, fnt)
            Livello(g, Penna(GraficoAvanzato.PivotColore2, 1, 1), ValPivot2S, "S2", ogx, fnt)
            Livello(g, Penna(GraficoAvanzato.PivotColore2, 1, 1), ValPivot2R, "R2", ogx, fnt)
            Livello(g, Penna(GraficoAvanzato.PivotColore3, 1, 1), ValPivot3S, "S3", ogx, fnt)
            Livello(g, Penna(GraficoAvanzato.PivotColore3, 1, 1), ValPivot3R, "R3", ogx, fnt)
        End If

        'segnali del TS principale (unità di SegnaliTS)
        For i = ini To fin
            ' The units digit of SegnaliTS belongs to the main trading system: 1 puts a buy arrow
            ' under the bar's low and 2 a sell arrow over its high. For example, 21 has units 1
            ' and gives a buy.
            If VettDatiGiorno(i).SegnaliTS > 0 Then
                If VettDatiGiorno(i).SegnaliTS Mod 10 = 1 Then Freccia(g, GraficoAvanzato.TSPrincipaleBuyColore, XBarra(i), YPrezzo(hal(i)) + 2, True)
                If VettDatiGiorno(i).SegnaliTS Mod 10 = 2 Then Freccia(g, GraficoAvanzato.TSPrincipaleSellColore, XBarra(i), YPrezzo(hah(i)) - 2, False)
            End If
        Next
        'segnali caricati da un file .dem
        For k = 0 To NumOpeDEMA - 1
            ' File signals are placed by date. Dates after the last bar give numval + 1 and fall
            ' outside the window. They sit 12 pixels from the bar instead of 2, so they do not
            ' cover the TS arrows.
            i = IndiceData(VettDtDEMA(k))
            If i >= ini And i <= fin Then
                If VettOpeDEMA(k) = 1 Then Freccia(g, GraficoAvanzato.OperazioniBuyColore, XBarra(i), YPrezzo(hal(i)) + 12, True)
                If VettOpeDEMA(k) = 2 Then Freccia(g, GraficoAvanzato.OperazioniSellColore, XBarra(i), YPrezzo(hah(i)) - 12, False)
            End If
        Next

        Dim cmd As New OleDbCommand
        Dim ds As DataSet
        Dim da As OleDbDataAdapter
        cmd.Connection = DBConnessione2
        ' OleDb parameters bind to the ? marks by position, not by name. This RNTitolo parameter
        ' fills the first ? of all three queries, so it must stay the first one added.
        cmd.Parameters.AddWithValue("@RNTitolo", myrntitolo)

        'operazioni del titolo
        If GraficoAvanzato.OperazioniPlot Then
            cmd.CommandText = "SELECT Tipo, DtQuota, ValQuota FROM Operazioni WHERE RNTitolo=? ORDER BY DtQuota"
            da = New OleDbDataAdapter : da.SelectCommand = cmd
            ds = New DataSet
            da.Fill(ds)
            For Each riga As DataRow In ds.Tables(0).Rows
                ' Operations are placed by their own date and quoted price. Tipo "A" draws a buy
                ' arrow and "V" a sell arrow.
                x = XData(riga(1))
                If Trim(riga(0)) = "A" Then Freccia(g, GraficoAvanzato.OperazioniBuyColore, x, YPrezzo(riga(2)), True)
                If Trim(riga(0)) = "V" Then Freccia(g, GraficoAvanzato.OperazioniSellColore, x, YPrezzo(riga(2)), False)
            Next
        End If

        'stop loss e take profit
        If GraficoAvanzato.SLTPOn Or GraficoAvanzato.SLTPOff Then
            cmd.CommandText = "SELECT Tipo, Valore, Attivo FROM SLeTP WHERE RNTitolo=?"
            da = New OleDbDataAdapter : da.SelectCommand = cmd
            ds = New DataSet
            da.Fill(ds)
            For Each riga As DataRow In ds.Tables(0).Rows
                ' Active levels (Attivo true) show when SLTPOn is set and inactive ones when
                ' SLTPOff is set; active ones use a solid pen (style 0) and inactive ones a dashed
                ' pen. Tipo ">" marks a take profit and anything else a stop loss.
                If (riga(2) And GraficoAvanzato.SLTPOn) Or (Not riga(2) And GraficoAvanzato.SLTPOff) Then
                    Dim colsltp As Integer = GraficoAvanzato.SLTPColoreSL
                    Dim nome As String = "SL "
                    If Trim(riga(0)) = ">" Then colsltp = GraficoAvanzato.SLTPColoreTP : nome = "TP "
                    ' Extended levels start at the left edge, and the others start a fifth of the
                    ' width before the last visible bar.
                    If GraficoAvanzato.SLTPEstesi Then x = ogx Else x = XBarra(fin) - lgra / 5
                    Livello(g, Penna(colsltp, 2, IIf(riga(2), 0, 1)), riga(1), nome & Format(riga(1), sformv), x, fnt)
                End If
            Next
        End If

        'entità grafiche dello studio (trendline, figure, testi, Fibonacci)
        If GraficoAvanzato.EntitaPlot Or GraficoAvanzato.FibonacciLinePlot Or GraficoAvanzato.FibonacciFanPlot Then
            cmd.CommandText = "SELECT Tipo, DataP1, ValoreP1, DataP2, ValoreP2, DataP3, ValoreP3, Testo, Colore, Spessore FROM ElementiGrafici WHERE RNTitolo=? AND TipoVisualizzazione=? ORDER BY RN"
            ' Added after RNTitolo because it fills the second ? of this query.
            cmd.Parameters.AddWithValue("@TipoVisualizzazione", tipovisg)
            da = New OleDbDataAdapter : da.SelectCommand = cmd
            ds = New DataSet
            da.Fill(ds)
            For Each riga As DataRow In ds.Tables(0).Rows
                ' The closes passed on are the ones drawn (Heikin-Ashi in form 3) and feed the
                ' trendline crossing arrows.
                DisegnaEntita(g, riga, hac, fnt)
            Next
        End If
        cmd = Nothing

        'legenda dei valori dell'ultima barra visibile
        valpr = VettDatiGiorno(ik).Chiusura
        mm1pr = VettDatiGiorno(ik).MediaM1
        mm2pr = VettDatiGiorno(ik).MediaM2
        mm3pr = VettDatiGiorno(ik).MediaM3
        bol1pr = VettDatiGiorno(ik).BollingerB1
        bol2pr = VettDatiGiorno(ik).BollingerB2
        psarpr = VettDatiGiorno(ik).PSAR
        eqlpr = VettDatiGiorno(ik).EquityL
        demapr = VettDatiGiorno(ik).DEMA
        smapr = VettDatiGiorno(ik).SMA
        volmpr = VettDatiGiorno(ik).VolumeMM
        ' The clip is lifted so the legend line at the top of the price area is not cut.
        g.ResetClip()
        x = ogx + 4
        ' x is passed by reference, so each legend item starts 10 pixels after the previous one.
        Legenda(g, "Chiusura " & Format(valpr, sformv), GraficoAvanzato.AssiColore, x, yarea - ogy - hgra + 2, fnt)
        If ParametriATT.AttivazioneMM1 Then Legenda(g, "MM " & ParametriATT.GGMediaM1 & "  " & Format(mm1pr, sformv), GraficoAvanzato.GraficoMediaMobile1Colore, x, yarea - ogy - hgra + 2, fnt)
        If ParametriATT.AttivazioneMM2 Then Legenda(g, "MM " & ParametriATT.GGMediaM2 & "  " & Format(mm2pr, sformv), GraficoAvanzato.GraficoMediaMobile2Colore, x, yarea - ogy - hgra + 2, fnt)
        If ParametriATT.AttivazioneMM3 Then Legenda(g, "MM " & ParametriATT.GGMediaM3 & "  " & Format(mm3pr, sformv), GraficoAvanzato.GraficoMediaMobile3Colore, x, yarea - ogy - hgra + 2, fnt)
        If GraficoAvanzato.BollingerPlot Then Legenda(g, "Bollinger " & Format(bol1pr, sformv) & " / " & Format(bol2pr, sformv), GraficoAvanzato.BollingerColore, x, yarea - ogy - hgra + 2, fnt)
        If GraficoAvanzato.PSARPlot Then Legenda(g, "SAR " & Format(psarpr, sformv), GraficoAvanzato.PSARColore, x, yarea - ogy - hgra + 2, fnt)
        If VisualDEMA.Checked Then Legenda(g, "DEMA " & Format(demapr, sformv) & "  SMA " & Format(smapr, sformv), Color.DarkViolet.ToArgb, x, yarea - ogy - hgra + 2, fnt)
        If GraficoAvanzato.EquityLinePlot And eqlpr <> -1000000 Then Legenda(g, "Equity " & Format(eqlpr, sformv), GraficoAvanzato.EquityLineColore, x, yarea - ogy - hgra + 2, fnt)

        '--- area dell'indicatore
        If scalayi > 0 Then
            g.SetClip(rind)
            ' A dotted zero line is drawn only when the indicator range crosses zero.
            If minind < 0 And maxind > 0 Then g.DrawLine(Penna(GraficoAvanzato.AssiColore, 1, 2), ogx, YIndicatore(0), ogx + lgra, YIndicatore(0))
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).Indicatore : Next
            If GraficoAvanzato.IndicatoreBarre Then
                ' Histogram bars rise from the bottom of the range, or from zero when minind is
                ' negative, so negative values hang below zero.
                v = minind
                If minind < 0 Then v = 0
                For i = ini To fin
                    g.FillRectangle(New SolidBrush(Color.FromArgb(GraficoAvanzato.IndicatoreColore)), XBarra(i) - w / 2, Math.Min(YIndicatore(v), YIndicatore(serie(i))), w, Math.Abs(YIndicatore(v) - YIndicatore(serie(i))))
                Next
            Else
                ' Area type 1 keeps zero values, so the indicator line is not broken where it
                ' reads 0.
                TracciaSerie(g, New Pen(Color.FromArgb(GraficoAvanzato.IndicatoreColore), GraficoAvanzato.IndicatoreSpessore), serie, 1)
            End If
            For i = 1 To numval : serie(i) = VettDatiGiorno(i).IndicatoreMM : Next
            TracciaSerie(g, Penna(GraficoAvanzato.IndicatoreMediaMobileColore, 1, GraficoAvanzato.IndicatoreMediaMobileStile), serie, 1)
            'segnali del TS secondario: la cifra dell'indicatore in SegnaliTS
            For i = ini To fin
                If VettDatiGiorno(i).SegnaliTS > 0 Then
                    ' The secondary system's signal is the digit at position tind of SegnaliTS.
                    ' For example, tind 2 and SegnaliTS 201 give 201 \ 100 = 2, Mod 10 = 2, a
                    ' sell.
                    k = (VettDatiGiorno(i).SegnaliTS \ CInt(10 ^ tind)) Mod 10
                    If k = 1 Then Freccia(g, GraficoAvanzato.TSSecondarioBuyColore, XBarra(i), YIndicatore(VettDatiGiorno(i).Indicatore) + 2, True)
                    If k = 2 Then Freccia(g, GraficoAvanzato.TSSecondarioSellColore, XBarra(i), YIndicatore(VettDatiGiorno(i).Indicatore) - 2, False)
                End If
            Next
            g.ResetClip()
            ' The extremes are labelled 6 pixels inside the top and bottom edges of the indicator
            ' area.
            TestoAsse(g, Format(maxind, "0.00"), yarea - oiy - hind \ 2 + 6, fnt, passi)
            TestoAsse(g, Format(minind, "0.00"), yarea - oiy + hind \ 2 - 6, fnt, passi)
            x = ogx + 4
            Legenda(g, combo1.Text & "  " & Format(indpr, "0.00"), GraficoAvanzato.IndicatoreColore, x, yarea - oiy - hind \ 2 + 2, fnt)
            Legenda(g, "Media " & Format(mmipr, "0.00"), GraficoAvanzato.IndicatoreMediaMobileColore, x, yarea - oiy - hind \ 2 + 2, fnt)
        End If

        '--- area dei volumi
        If maxvol > 0 Then
            g.SetClip(rvol)
            Dim bvol As New SolidBrush(Color.FromArgb(GraficoAvanzato.VolumeColore))
            For i = ini To fin
                ' Each volume bar rises from the zero baseline, YVolume(0), to its value.
                g.FillRectangle(bvol, XBarra(i) - w / 2, YVolume(VettDatiGiorno(i).Volume), w, YVolume(0) - YVolume(VettDatiGiorno(i).Volume))
            Next
            If ParametriATT.GGMediaVolume > 0 Then
                For i = 1 To numval : serie(i) = VettDatiGiorno(i).VolumeMM : Next
                TracciaSerie(g, New Pen(Color.FromArgb(GraficoAvanzato.VolumeMediaMobileColore), GraficoAvanzato.VolumeMediaMobileSpessore), serie, 3)
            End If
            For i = ini To fin
                ' Volume buy arrows sit at the base of the area and sell arrows above the bar.
                If VettDatiGiorno(i).SegnaliVol = 1 Then Freccia(g, GraficoAvanzato.TSSecondarioBuyColore, XBarra(i), YVolume(0) - 11, True)
                If VettDatiGiorno(i).SegnaliVol = 2 Then Freccia(g, GraficoAvanzato.TSSecondarioSellColore, XBarra(i), YVolume(VettDatiGiorno(i).Volume) - 2, False)
            Next
            g.ResetClip()
            TestoAsse(g, Format(maxvol, "#,##0"), yarea - ovy - hvol + 6, fnt, passi)
            x = ogx + 4
            Legenda(g, "Volume " & Format(VettDatiGiorno(ik).Volume, "#,##0"), GraficoAvanzato.VolumeColore, x, yarea - ovy - hvol + 2, fnt)
            If ParametriATT.GGMediaVolume > 0 Then Legenda(g, "Media " & Format(volmpr, "#,##0"), GraficoAvanzato.VolumeMediaMobileColore, x, yarea - ovy - hvol + 2, fnt)
        End If
    End Sub

    ''' <summary>
    ''' Series of the chart over VettDatiGiorno(1..numval): moving averages MediaM1..3 (EMA seeded
    ''' with the plain mean, as everywhere in the program), Bollinger bands, parabolic SAR, volume
    ''' average and volume TS signals (as the alarm on volumes, MMain.TestTradingSystem), DEMA and SMA (as f_DEMA),
    ''' and the equity line of the main TS (-1000000 before its first signal).
    ''' </summary>
    Private Sub CalcolaSerie()
        Dim i, j As Integer
        ' c and vol are 1-based copies of closes and volumes, used by every series below.
        Dim c(numval), vol(numval), m(), s As Single
        For i = 1 To numval
            c(i) = VettDatiGiorno(i).Chiusura
            vol(i) = VettDatiGiorno(i).Volume
        Next
        If ParametriATT.AttivazioneMM1 Then
            m = MediaEsp(c, ParametriATT.GGMediaM1)
            ' Bars before the period are set to 0 so TracciaSerie breaks the line there and
            ' Allarga ignores them. With period 20, bars 1 to 19 are 0 and bar 20 holds the plain
            ' mean.
            For i = 1 To numval : VettDatiGiorno(i).MediaM1 = IIf(i < ParametriATT.GGMediaM1, 0, m(i)) : Next
        End If
        If ParametriATT.AttivazioneMM2 Then
            m = MediaEsp(c, ParametriATT.GGMediaM2)
            For i = 1 To numval : VettDatiGiorno(i).MediaM2 = IIf(i < ParametriATT.GGMediaM2, 0, m(i)) : Next
        End If
        If ParametriATT.AttivazioneMM3 Then
            m = MediaEsp(c, ParametriATT.GGMediaM3)
            For i = 1 To numval : VettDatiGiorno(i).MediaM3 = IIf(i < ParametriATT.GGMediaM3, 0, m(i)) : Next
        End If

        'Bollinger: media semplice di n giorni più e meno k deviazioni standard
        Dim n As Integer = ParametriATT.GGBaseBollinger
        ' The bands use the population deviation, dividing by n. For example, closes 1, 2, 3 with
        ' n 3 give mean 2 and deviation about 0.816, so at 2 deviations the bands are 3.63 and
        ' 0.37. Bars before n, or any n of 1 or less, get 0 and are not drawn.
        For i = 1 To numval
            If n > 1 And i >= n Then
                s = 0
                For j = i - n + 1 To i : s = s + c(j) : Next
                s = s / n
                Dim q As Single = 0
                For j = i - n + 1 To i : q = q + (c(j) - s) ^ 2 : Next
                q = Math.Sqrt(q / n)
                VettDatiGiorno(i).BollingerB1 = s + ParametriATT.NSTDDEVBollinger * q
                VettDatiGiorno(i).BollingerB2 = s - ParametriATT.NSTDDEVBollinger * q
            Else
                VettDatiGiorno(i).BollingerB1 = 0
                VettDatiGiorno(i).BollingerB2 = 0
            End If
        Next

        'Parabolic SAR: accelerazione 0.02 fino a 0.2
        Dim lungo As Boolean = True
        ' SAR starts long on bar 1, with the extreme point at its high and the stop at its low.
        Dim af As Single = 0.02
        Dim ep As Single = VettDatiGiorno(1).Massimo
        Dim sar As Single = VettDatiGiorno(1).Minimo
        VettDatiGiorno(1).PSAR = 0
        For i = 2 To numval
            With VettDatiGiorno(i)
                ' Each bar the stop moves af of the way toward the extreme; for example, stop 10,
                ' extreme 12 and af 0.02 give 10.04.
                sar = sar + af * (ep - sar)
                If lungo Then
                    ' A long stop may not rise above the lows of the previous two bars. On bar 2
                    ' Math.Max(i - 2, 1) makes both of them bar 1.
                    sar = CheckMin(sar, VettDatiGiorno(i - 1).Minimo, VettDatiGiorno(Math.Max(i - 2, 1)).Minimo)
                    If .Minimo < sar Then
                        ' A low under the stop flips to short: the stop jumps to the old extreme,
                        ' the low becomes the new extreme and af resets to 0.02. A new high
                        ' instead raises af by 0.02, capped at 0.2.
                        lungo = False : sar = ep : ep = .Minimo : af = 0.02
                    ElseIf .Massimo > ep Then
                        ep = .Massimo : af = Math.Min(af + 0.02, 0.2)
                    End If
                Else
                    sar = CheckMax(sar, VettDatiGiorno(i - 1).Massimo, VettDatiGiorno(Math.Max(i - 2, 1)).Massimo)
                    If .Massimo > sar Then
                        lungo = True : sar = ep : ep = .Massimo : af = 0.02
                    ElseIf .Minimo < ep Then
                        ep = .Minimo : af = Math.Min(af + 0.02, 0.2)
                    End If
                End If
                .PSAR = sar
            End With
        Next

        'media e segnali dei volumi
        If ParametriATT.GGMediaVolume > 0 Then
            m = MediaEsp(vol, ParametriATT.GGMediaVolume)
            ' stato remembers the last volume signal. A cross above the average gives a buy only
            ' if the last signal was not a buy, and a cross below gives a sell only after a buy.
            Dim stato As Integer = 0
            For i = 1 To numval
                VettDatiGiorno(i).VolumeMM = IIf(i < ParametriATT.GGMediaVolume, 0, m(i))
                VettDatiGiorno(i).SegnaliVol = 0
                If ParametriATT.AttivazioneTSVol And GraficoAvanzato.TSVolumePlot And i > 1 Then
                    If i <= ParametriATT.GGMediaVolume Then
                        ' Bars inside the average's warm-up get -1, which the drawing ignores
                        ' because it tests only 1 and 2.
                        VettDatiGiorno(i).SegnaliVol = -1
                    ElseIf stato <> 1 And vol(i - 1) <= m(i - 1) And vol(i) > m(i) Then
                        VettDatiGiorno(i).SegnaliVol = 1 : stato = 1
                    ElseIf stato = 1 And vol(i - 1) >= m(i - 1) And vol(i) < m(i) Then
                        VettDatiGiorno(i).SegnaliVol = 2 : stato = 2
                    End If
                End If
            Next
        End If

        'DEMA = 2 EMA - EMA dell'EMA, e media semplice SMA, come in f_DEMA
        If VisualDEMA.Checked Then
            n = ParametriATT.GGBaseDEMA
            m = MediaEsp(c, n)
            Dim ee(numval) As Single
            For i = 1 To numval
                ' ee is an EMA of the EMA m with the same factor, seeded by m up to bar n. DEMA is
                ' 2m - ee after bar n and m before it.
                If i >= n And i > 1 Then ee(i) = 2 / (n + 1) * m(i) + (1 - 2 / (n + 1)) * ee(i - 1) Else ee(i) = m(i)
                If i > n Then VettDatiGiorno(i).DEMA = 2 * m(i) - ee(i) Else VettDatiGiorno(i).DEMA = m(i)
                ' n is switched to the SMA period for this pass and restored at its end, so every
                ' pass uses the DEMA period for ee. SMA bars before their period repeat the first
                ' close.
                n = ParametriATT.GGBaseSMA
                If n > 0 And i >= n Then
                    s = 0
                    For j = i - n + 1 To i : s = s + c(j) : Next
                    VettDatiGiorno(i).SMA = s / n
                Else
                    VettDatiGiorno(i).SMA = c(1)
                End If
                n = ParametriATT.GGBaseDEMA
            Next
        End If

        'equity line del TS principale, in punti di prezzo dalla chiusura del primo acquisto
        Dim pos As Integer = 0
        ' The equity line is in price points and starts at the close of the first buy; -1000000
        ' marks bars before it. Example: buy at 100 gives 100; a close of 110 gives 110; a sell at
        ' 115 leaves 115 flat. In long-short mode, a later close of 110 gives 115 + (-1) x (110 -
        ' 115) = 120.
        Dim base As Single = -1000000
        Dim entrata As Single = 0
        For i = 1 To numval
            If VettDatiGiorno(i).SegnaliTS > 0 Then
                If VettDatiGiorno(i).SegnaliTS Mod 10 = 1 Then
                    ' A buy while short first books the short's gain, entry minus this close.
                    If pos = -1 Then base = base + entrata - c(i)
                    If base = -1000000 Then base = c(i)
                    pos = 1 : entrata = c(i)
                ElseIf VettDatiGiorno(i).SegnaliTS Mod 10 = 2 And base <> -1000000 Then
                    If pos = 1 Then base = base + c(i) - entrata
                    pos = 0
                    If GraficoAvanzato.EquityLineLongShort Then pos = -1
                    entrata = c(i)
                End If
            End If
            If base = -1000000 Then
                VettDatiGiorno(i).EquityL = -1000000
            Else
                VettDatiGiorno(i).EquityL = base + pos * (c(i) - entrata)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws one row of ElementiGrafici in the price area: the points in work coordinates (x from
    ''' the date, height from the value), clipped by VerifyLine where a line is cut at the area's
    ''' edges, with the marker of its first point (the one that the tools click on).
    ''' </summary>
    Private Sub DisegnaEntita(ByVal g As Graphics, ByVal riga As DataRow, ByVal chiusure() As Single, ByVal fnt As Font)
        ' Any failing field or conversion is skipped, so a bad row draws what it can instead of
        ' stopping the paint.
        On Error Resume Next
        Dim tipo As String = Trim(riga("Tipo"))
        ' Fibonacci retracements and fans have their own switches, and every other type depends on
        ' EntitaPlot.
        If tipo = "RFIB" Then
            If Not GraficoAvanzato.FibonacciLinePlot Then Exit Sub
        ElseIf tipo = "FGAN" Then
            If Not GraficoAvanzato.FibonacciFanPlot Then Exit Sub
        ElseIf Not GraficoAvanzato.EntitaPlot Then
            Exit Sub
        End If
        Dim rgb As StructColorRGB = LongToRGB(riga("Colore"))
        ' The stored colour is split by LongToRGB; FromArgb with three values makes it fully
        ' opaque.
        Dim col As Color = Color.FromArgb(rgb.r, rgb.g, rgb.b)
        Dim sp As Single = riga("Spessore")
        ' Widths below 1 are raised to 1.
        If sp < 1 Then sp = 1
        Dim p As New Pen(col, sp)
        Dim b As New SolidBrush(col)
        Dim x1, y1, x2, y2, x3, y3, ax, ay, bx, by As Single
        Dim f As Single
        Dim i As Integer
        ' The y values are heights from the bottom, the inverse of YPrezzo, so each drawing call
        ' flips them with yarea - y.
        x1 = XData(riga("DataP1")) : y1 = ogy + (riga("ValoreP1") - minass) / scalayg
        x2 = XData(riga("DataP2")) : y2 = ogy + (riga("ValoreP2") - minass) / scalayg
        x3 = XData(riga("DataP3")) : y3 = ogy + (riga("ValoreP3") - minass) / scalayg
        g.SetClip(New Rectangle(ogx, yarea - ogy - hgra, lgra, hgra))
        Select Case tipo
            Case "LINE", "LPSM", "LALM", "LATU", "LPAR"
                ax = x1 : ay = y1 : bx = x2 : by = y2
                If tipo = "LPSM" Or tipo = "LALM" Then
                    'sbalzo: prolungata fino alla data del terzo punto (e prima del primo, se doppio)
                    If x2 <> x1 Then bx = x3 : by = y1 + (y2 - y1) * (x3 - x1) / (x2 - x1)
                    If tipo = "LALM" And x2 <> x1 Then ax = x1 - (x3 - x2) : ay = y1 - (y2 - y1) * (x3 - x2) / (x2 - x1)
                ElseIf tipo = "LATU" And x2 <> x1 Then
                    'estesa all'infinito
                    ax = ogx : ay = y1 + (y2 - y1) * (ogx - x1) / (x2 - x1)
                    bx = ogx + lgra : by = y1 + (y2 - y1) * (ogx + lgra - x1) / (x2 - x1)
                End If
                VerifyLine(ax, ay, bx, by)
                g.DrawLine(p, ax, yarea - ay, bx, yarea - by)
                If tipo = "LPAR" And x2 <> x1 Then
                    'parallela che passa per il terzo punto
                    ax = x1 : ay = y3 + (y2 - y1) * (x1 - x3) / (x2 - x1)
                    bx = x2 : by = y3 + (y2 - y1) * (x2 - x3) / (x2 - x1)
                    VerifyLine(ax, ay, bx, by)
                    g.DrawLine(p, ax, yarea - ay, bx, yarea - by)
                End If
                'simboli di perforazione delle trendline scelte per l'allarme
                If GraficoAvanzato.SimboliPTLPlot And (Trim(riga("Testo")) = "TRENDLINE" Or Mid(riga("Testo"), 1, 5) = "Cross") And x2 <> x1 Then
                    If Trim(riga("Testo")) = "TRENDLINE" Then g.DrawString("PTL", fnt, b, x2 + 3, yarea - y2 - 14)
                    ' Ceiling turns a fractional index, for a date before the first bar, into a
                    ' whole bar number.
                    Dim i2 As Integer = Math.Ceiling(IndiceData(riga("DataP2")))
                    For i = Math.Max(i2 + 1, numval - numval2 - stepdt + 2) To numval - stepdt
                        ax = ogy + (chiusure(i - 1) - minass) / scalayg
                        bx = ogy + (chiusure(i) - minass) / scalayg
                        ay = y1 + (y2 - y1) * (XBarra(i - 1) - x1) / (x2 - x1)
                        by = y1 + (y2 - y1) * (XBarra(i) - x1) / (x2 - x1)
                        If ax <= ay And bx > by Then Freccia(g, GraficoAvanzato.PTLUpColore, XBarra(i), yarea - by + 4, True)
                        If ax >= ay And bx < by Then Freccia(g, GraficoAvanzato.PTLDownColore, XBarra(i), yarea - by - 4, False)
                    Next
                End If
            Case "LORI"
                ' LORI is horizontal at the first point's height, from half the point spacing left
                ' of it to the second point's x; LVER is the vertical counterpart.
                g.DrawLine(p, x1 - (x2 - x1) / 2, yarea - y1, x2, yarea - y1)
            Case "LVER"
                g.DrawLine(p, x1, yarea - (y1 - (y2 - y1) / 2), x1, yarea - y2)
            Case "LORT"
                ' LORT spans the full width; LVET lifts the clip and spans the full height of the
                ' price area.
                g.DrawLine(p, ogx, yarea - y1, ogx + lgra, yarea - y1)
            Case "LVET"
                g.ResetClip()
                g.DrawLine(p, x1, yarea - ogy - hgra, x1, yarea - ogy)
            Case "RETT"
                g.DrawRectangle(p, Math.Min(x1, x2), yarea - Math.Max(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
            Case "CIRC"
                ' The circle is centred on the first point, with a radius equal to the distance in
                ' pixels to the second.
                f = Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)
                g.DrawEllipse(p, x1 - f, yarea - y1 - f, 2 * f, 2 * f)
            Case "TEXT"
                g.DrawString(riga("Testo"), fnt, b, x1, yarea - y1)
            Case "LABQ"
                g.DrawLine(p, x1 - 6, yarea - y1, x1 + 6, yarea - y1)
                g.DrawString(Format(riga("ValoreP1"), sformv), fnt, b, x1 + 8, yarea - y1 - 7)
            Case "RFIB"
                'ritracciamenti tra il massimo (primo punto) e il minimo (secondo)
                For Each f In New Single() {0, 0.236, 0.382, 0.5, 0.618, 1}
                    ay = y1 + (y2 - y1) * f
                    g.DrawLine(p, Math.Min(x1, x2), yarea - ay, ogx + lgra, yarea - ay)
                    g.DrawString(Format(f * 100, "0.0") & "%  " & Format((ay - ogy) * scalayg + minass, sformv), fnt, b, Math.Min(x1, x2), yarea - ay - 12)
                Next
            Case "FGAN"
                'fan dal minimo (primo punto) per i livelli 38.2, 50 e 61.8 all'altezza del secondo
                If x2 <> x1 Then
                    For Each f In New Single() {0.382, 0.5, 0.618}
                        ' Each ray leaves the first point through the second point's x at a height
                        ' that is fraction f of the way back from the second point to the first,
                        ' and is carried to the right edge.
                        by = y2 - (y2 - y1) * f
                        g.DrawLine(p, x1, yarea - y1, ogx + lgra, yarea - (y1 + (by - y1) * (ogx + lgra - x1) / (x2 - x1)))
                        If GraficoAvanzato.FibonacciFanIncrociatiPlot Then
                            'fan incrociati: dal livello del secondo punto sopra il primo
                            by = y1 + (y2 - y1) * f
                            g.DrawLine(p, x1, yarea - y2, ogx + lgra, yarea - (y2 + (by - y2) * (ogx + lgra - x1) / (x2 - x1)))
                        End If
                    Next
                End If
        End Select
        ' The marker square on the first point has a half side of EntitaDimPoint, at least 1
        ' pixel.
        f = GraficoAvanzato.EntitaDimPoint
        If f < 1 Then f = 1
        g.FillRectangle(b, x1 - f, yarea - y1 - f, 2 * f, 2 * f)
        g.ResetClip()
    End Sub

    ''' <summary>
    ''' EMA of v(1..numval) over gg bars, seeded on bar gg with the plain mean of the first gg
    ''' values; earlier bars copy the first value.
    ''' </summary>
    Private Function MediaEsp(ByVal v() As Single, ByVal gg As Integer) As Single()
        Dim r(numval) As Single
        Dim i, j As Integer
        Dim p As Single
        ' A period below 1 becomes 1, where the factor 2 / 2 = 1 copies the input.
        If gg < 1 Then gg = 1
        For i = 1 To numval
            If i < gg Then
                ' If gg exceeds numval every bar copies v(1), and CalcolaSerie zeroes bars before
                ' the period anyway.
                r(i) = v(1)
            ElseIf i = gg Then
                p = 0
                For j = 1 To gg : p = p + v(j) : Next
                r(i) = p / gg
            Else
                ' The factor is 2 / (gg + 1). For gg 3 it is 0.5, so values 1, 2, 3, 4 give 1, 1,
                ' 2 (the mean) and then 0.5 x 4 + 0.5 x 2 = 3.
                p = 2 / (gg + 1)
                r(i) = p * v(i) + (1 - p) * r(i - 1)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Widens minass..maxass to a non-zero value of a visible series.
    ''' </summary>
    Private Sub Allarga(ByVal v As Single)
        ' Zero counts as not set, so unfilled bars never pull the range down to 0.
        If v = 0 Then Exit Sub
        If v < minass Then minass = v
        If v > maxass Then maxass = v
    End Sub

    ''' <summary>
    ''' Index of the first bar dated on or after d, or numval + 1 past the last; before the first
    ''' bar the index is worked back from the mean calendar days of a bar.
    ''' </summary>
    Private Function IndiceData(ByVal d As Object) As Single
        Dim i As Integer
        If CDate(d) < CDate(VettDatiGiorno(1).Data) Then
            If numval < 2 Then Return 0
            ' Before the first bar the index is extrapolated with the mean days per bar. For
            ' example, 101 bars over 200 days and a date 10 days early give 1 - 10 x 100 / 200 =
            ' -4.
            Return 1 - DateDiff("d", CDate(d), CDate(VettDatiGiorno(1).Data)) * (numval - 1) / DateDiff("d", CDate(VettDatiGiorno(1).Data), CDate(VettDatiGiorno(numval).Data))
        End If
        For i = 1 To numval
            ' A date falling between bars maps to the next later bar.
            If CDate(VettDatiGiorno(i).Data) >= CDate(d) Then Return i
        Next
        Return numval + 1
    End Function

    Private Function XBarra(ByVal i As Single) As Single
        ' Bar ini, the first visible bar, lands one spacing right of the left edge, and the k
        ' empty slots stay past the last bar. Fractional indexes from IndiceData place points
        ' between bars.
        Return ogx + (i - (numval - numval2 - stepdt)) / scalax
    End Function

    Private Function XData(ByVal d As Object) As Single
        Return XBarra(IndiceData(d))
    End Function

    Private Function YPrezzo(ByVal v As Single) As Single
        ' minass sits at height ogy and higher prices rise. With ogy 100, minass 99 and scalayg
        ' 0.1, price 109 is at height 200, screen y yarea - 200.
        Return yarea - (ogy + (v - minass) / scalayg)
    End Function

    Private Function YIndicatore(ByVal v As Single) As Single
        ' minind maps to the bottom edge of the indicator area.
        Return yarea - (oiy - hind / 2 + (v - minind) / scalayi)
    End Function

    Private Function YVolume(ByVal v As Single) As Single
        ' Zero volume sits at height ovy, the bottom of the volume area.
        Return yarea - (ovy + v / scalayv)
    End Function

    ''' <summary>
    ''' Pen of the chart settings: stile 0 solid, 1 dashed (dotted for the grid), 2 dotted.
    ''' </summary>
    Private Function Penna(ByVal argb As Integer, ByVal spessore As Single, ByVal stile As Integer) As Pen
        ' Widths below 1 become 1, and any style other than 1 or 2 stays solid.
        Dim p As New Pen(Color.FromArgb(argb), Math.Max(spessore, 1))
        If stile = 1 Then p.DashStyle = DashStyle.Dash
        If stile = 2 Then p.DashStyle = DashStyle.Dot
        Return p
    End Function

    ''' <summary>
    ''' A round step (1, 2 or 5 times a power of ten) that splits campo in about n parts.
    ''' </summary>
    Private Function Passo(ByVal campo As Single, ByVal n As Integer) As Single
        If n < 1 Then n = 1
        ' The raw part size is split into a mantissa and a power of ten, and the mantissa is
        ' rounded up to 1, 2, 5 or 10. For example, campo 22 and n 7 give 3.14, which becomes step
        ' 5.
        Dim p As Double = campo / n
        Dim m As Double = 10 ^ Math.Floor(Math.Log10(p))
        ' The tests run from the largest threshold down, so each mantissa takes the first bound it
        ' exceeds.
        If p / m > 5 Then Return 10 * m
        If p / m > 2 Then Return 5 * m
        If p / m > 1 Then Return 2 * m
        Return m
    End Function

    ''' <summary>
    ''' Polyline of the visible bars of a price series.
    ''' </summary>
    Private Sub TracciaPrezzo(ByVal g As Graphics, ByVal p As Pen, ByVal v() As Single)
        TracciaSerie(g, p, v, 0)
    End Sub

    ''' <summary>
    ''' Polyline of the visible bars: area 0 prices, 1 indicator, 3 volumes (prices and volumes skip zero
    ''' values, the bars before an average starts).
    ''' </summary>
    Private Sub TracciaSerie(ByVal g As Graphics, ByVal p As Pen, ByVal v() As Single, ByVal tipoarea As Integer)
        Dim punti As New List(Of PointF)
        Dim i As Integer
        Dim y As Single
        ' Only the visible window is drawn. For prices and volumes a zero ends the current piece,
        ' so gaps split the series into separate polylines.
        For i = numval - numval2 - stepdt + 1 To numval - stepdt
            If tipoarea <> 1 And v(i) = 0 Then
                If punti.Count > 1 Then g.DrawLines(p, punti.ToArray())
                punti.Clear()
                Continue For
            End If
            If tipoarea = 0 Then y = YPrezzo(v(i))
            If tipoarea = 1 Then y = YIndicatore(v(i))
            If tipoarea = 3 Then y = YVolume(v(i))
            punti.Add(New PointF(XBarra(i), y))
        Next
        ' A piece with a single point draws nothing, since DrawLines needs at least two.
        If punti.Count > 1 Then g.DrawLines(p, punti.ToArray())
    End Sub

    ''' <summary>
    ''' Horizontal level of the price area from x to the right edge, with its label.
    ''' </summary>
    Private Sub Livello(ByVal g As Graphics, ByVal p As Pen, ByVal v As Single, ByVal testo As String, ByVal x As Single, ByVal fnt As Font)
        ' A zero level is skipped, so unset levels draw nothing.
        If v = 0 Then Exit Sub
        g.DrawLine(p, x, YPrezzo(v), ogx + lgra, YPrezzo(v))
        ' The label is right-aligned 2 pixels inside the right edge and 13 pixels above the line.
        g.DrawString(testo, fnt, New SolidBrush(p.Color), ogx + lgra - g.MeasureString(testo, fnt).Width - 2, YPrezzo(v) - 13)
    End Sub

    ''' <summary>
    ''' Filled triangle pointing up (buy, below the point) or down (sell, above it).
    ''' </summary>
    Private Sub Freccia(ByVal g As Graphics, ByVal argb As Integer, ByVal x As Single, ByVal y As Single, ByVal su As Boolean)
        ' The tip is at (x, y) and the base lies 10 pixels away, 10 pixels wide.
        Dim d As Single = 5
        If su Then
            g.FillPolygon(New SolidBrush(Color.FromArgb(argb)), New PointF() {New PointF(x, y), New PointF(x - d, y + 2 * d), New PointF(x + d, y + 2 * d)})
        Else
            g.FillPolygon(New SolidBrush(Color.FromArgb(argb)), New PointF() {New PointF(x, y), New PointF(x - d, y - 2 * d), New PointF(x + d, y - 2 * d)})
        End If
    End Sub

    ''' <summary>
    ''' Value label on the left and/or right axis, as the settings ask.
    ''' </summary>
    Private Sub TestoAsse(ByVal g As Graphics, ByVal testo As String, ByVal y As Single, ByVal fnt As Font, ByVal b As Brush)
        ' Labels are raised 7 pixels so they sit roughly centred on y. Left labels end 2 pixels
        ' before the axis, and right labels start 2 pixels after it.
        If GraficoAvanzato.AsseYSxTestoPlot Then g.DrawString(testo, fnt, b, ogx - g.MeasureString(testo, fnt).Width - 2, y - 7)
        If GraficoAvanzato.AsseYDxTestoPlot Then g.DrawString(testo, fnt, b, ogx + lgra + 2, y - 7)
    End Sub

    ''' <summary>
    ''' One item of a legend line; x moves on past it.
    ''' </summary>
    Private Sub Legenda(ByVal g As Graphics, ByVal testo As String, ByVal argb As Integer, ByRef x As Single, ByVal y As Single, ByVal fnt As Font)
        g.DrawString(testo, fnt, New SolidBrush(Color.FromArgb(argb)), x, y)
        ' Each item advances x by its measured width plus a 10-pixel gap.
        x = x + g.MeasureString(testo, fnt).Width + 10
    End Sub

#End Region

    ''' <summary>
    ''' Mono tests the arrow of a split button at the top of a vertical tool strip, so the menus of
    ''' the side bar would never open: a click on the arrow opens the menu here.
    ''' </summary>
    Private Sub ToolStrip2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip2.MouseDown
        ' TryCast gives Nothing for anything that is not a split button, so only those items
        ' react.
        Dim it As ToolStripSplitButton = TryCast(ToolStrip2.GetItemAt(e.Location), ToolStripSplitButton)
        ' Only presses at or right of ButtonBounds.Right, the arrow part, open the menu; clicks on
        ' the button face are left to the normal handler.
        If it IsNot Nothing AndAlso e.X >= it.ButtonBounds.Right Then it.ShowDropDown()
    End Sub

End Class
