Imports System.Reflection

''' <summary>
''' The Analisi jobs: the advanced scan with its rules, the bond analysis, the relative strength,
''' the DEMA analysis and backtest, the genetic optimiser of the main trading system.
''' </summary>
Public Class AnalisiTests

    ' A security of basket P1 with one row a day, the last one today: open at the previous close, low
    ' and high 1% around; extra columns and their values as text. Gives back its RN.
    Private Shared Function Titolo(ByVal nome As String, ByVal tipo As String, ByVal chiusure() As Double, Optional ByVal campi As String = "", Optional ByVal valori As String = "") As Integer
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, GGBaseRSI, GGBaseROC, GGPistaC, GGBaseStocastico, GGBaseVolatilita, GGBaseADX" & campi & ") VALUES (?, ?, 'P1', ?, 14, 12, 20, 14, 20, 14" & valori & ")", nome, tipo, UCase(nome))
        Dim rn As Integer = CInt(Leggi("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        Dim n As Integer = chiusure.Length
        For i As Integer = 0 To n - 1
            Dim a As Double = chiusure(Math.Max(i - 1, 0))
            Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, 0)", rn, Today.AddDays(i - n + 1),
                   a, Math.Min(a, chiusure(i)) * 0.99, Math.Max(a, chiusure(i)) * 1.01, chiusure(i), 1000 + 10 * i)
        Next
        Return rn
    End Function

    Private Shared Function Serie(ByVal n As Integer, ByVal f As Func(Of Integer, Double)) As Double()
        Return Enumerable.Range(0, n).Select(f).ToArray()
    End Function

    Private Shared Function Principale() As frmMain
        Dim f As frmMain = Forms.frmMain
        f.Show()
        Return f
    End Function

    Private Shared Sub DoppioClic(ByVal g As DataGridView, ByVal riga As Integer)
        g.CurrentCell = g(1, riga)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(1, riga)})
    End Sub

    Private Shared Function Grafico() As f_grafse
        Return Application.OpenForms.OfType(Of f_grafse).Single()
    End Function

    ' The names (grid column 3) of the rows that the scan shows.
    Private Shared Function Visibili(ByVal s As f_scan) As String()
        Return s.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells(3).Value)).ToArray()
    End Function

    ' Adds a rule through f_filtris: column (index of its list), operator, value.
    Private Shared Function Regola(ByVal s As f_scan, ByVal colonna As Integer, ByVal operatore As String, ByVal valore As String) As List(Of String)
        Dim testi As New List(Of String)
        Dialoghi(Sub() s.aggiungi.PerformClick(),
                 Sub(w)
                     Dim d As f_filtris = CType(w, f_filtris)
                     d.lista1.SelectedIndex = colonna : d.ope1.Text = operatore : d.text1.Text = valore
                     testi.AddRange(Messaggi(Sub() d.ok.PerformClick()))
                     If d.Visible Then d.annulla.PerformClick()
                 End Sub)
        Return testi
    End Function

    <Fact>
    Public Sub LaScansioneFiltraITitoliEIlGraficoScorreLaLista()
        Avvia()
        For Each nome As String In {"Alfa", "Beta"}
            Titolo(nome, "Azioni", Serie(40, Function(i) 20 - 0.1 * i))
        Next
        For Each nome As String In {"Delta", "Epsilon", "Zeta"}
            Titolo(nome, "Azioni", Serie(40, Function(i) 10 + 0.1 * i))
        Next
        Titolo("BTP", "Obbligazioni", Serie(40, Function(i) 90 + i))
        Principale().Scan.PerformClick()
        Dim s As f_scan = CType(handlerScan, f_scan)
        Assert.Empty(Regola(s, 0, "=", "Azioni"))
        Assert.Empty(Regola(s, 5, ">", "0"))
        Assert.Equal({"Titoli.Tipo='Azioni'", "Valori.Diff%5gg>0"}, s.list1.Items.Cast(Of String))
        s.aggiorna.PerformClick()
        Assert.Equal({"Delta", "Epsilon", "Zeta"}, Visibili(s))
        Assert.Equal("Lista dei Titoli Selezionati (3):", s.l_titoli.Text)
        ' Delta: 13.9 today against 13.4 five days ago; the stochastic of a steady rise tops at 100.
        Assert.Equal(3.73, Math.Round(CDbl(s.DataGridView1(7, 0).Value), 2))
        Assert.Equal(100, Math.Round(CDbl(s.DataGridView1(10, 0).Value), 2))

        DoppioClic(s.DataGridView1, 0)
        s.DataGridView1.Refresh()
        Dim g As f_grafse = Grafico()
        Assert.Equal("Delta  [P1]", g.Text)
        Dim passi As New List(Of String)
        For Each b As ToolStripButton In {g.Successivo, g.Successivo, g.Successivo, g.Precedente, g.Precedente, g.Precedente}
            b.PerformClick()
            passi.Add(g.Text)
        Next
        Assert.Equal({"Epsilon  [P1]", "Zeta  [P1]", "Zeta  [P1]", "Epsilon  [P1]", "Delta  [P1]", "Delta  [P1]"}, passi)
        g.Close()
    End Sub

    <Fact>
    Public Sub LaScansioneNascondeOgniRigaCheNonPassaLeRegole()
        Avvia()
        Titolo("Alfa", "Azioni", Serie(40, Function(i) 10 + 0.1 * i))
        Titolo("BOT 2025", "Obbligazioni", Serie(40, Function(i) 99 + 0.01 * i))
        Titolo("BOT 2027", "Obbligazioni", Serie(40, Function(i) 99 - 0.01 * i))
        Principale().Scan.PerformClick()
        Dim s As f_scan = CType(handlerScan, f_scan)
        ' Two rows, the last one failing.
        Regola(s, 0, "=", "Obbligazioni")
        Regola(s, 5, ">", "0")
        s.aggiorna.PerformClick()
        Assert.Equal({"BOT 2025"}, Visibili(s))
        Assert.Equal("Lista dei Titoli Selezionati (1):", s.l_titoli.Text)
        Assert.Equal(Drawing.Color.Aqua, s.DataGridView1(7, 0).Style.BackColor)
        ' Three rows, all failing.
        s.svuota.PerformClick()
        Regola(s, 5, ">", "50")
        s.aggiorna.PerformClick()
        Assert.Empty(Visibili(s))
        Assert.Equal("Lista dei Titoli Selezionati:", s.l_titoli.Text.TrimEnd())
        ' One row, failing.
        s.svuota.PerformClick()
        Regola(s, 0, "=", "Azioni")
        Regola(s, 5, "<", "0")
        s.aggiorna.PerformClick()
        Assert.Empty(Visibili(s))
    End Sub

    <Fact>
    Public Sub LeRegoleSiControllanoSiTolgonoESiSalvanoSuModello()
        Dim d As String = Avvia()
        Titolo("O'Neil", "Azioni", Serie(10, Function(i) 10))
        Titolo("Beta", "Azioni", Serie(10, Function(i) 10))
        Principale().Scan.PerformClick()
        Dim s As f_scan = CType(handlerScan, f_scan)
        ' A number with a comma is refused; a quote in a text is doubled.
        Assert.Equal({"Valore non valido per la colonna selezionata."}, Regola(s, 3, ">", "1,5"))
        Assert.Empty(s.list1.Items)
        Regola(s, 2, "=", "O'Neil")
        Regola(s, 3, ">=", "9.5")
        Assert.Equal({"Titoli.Nome='O''Neil'", "Valori.Valore>=9.5"}, s.list1.Items.Cast(Of String))
        s.aggiorna.PerformClick()
        Assert.Equal({"O'Neil"}, Visibili(s))

        Dialoghi(Sub() s.salva.PerformClick(), Sub(w) ScegliFile(w, "regole.mfs"))
        Assert.Equal({"Titoli.Nome='O''Neil'", "Valori.Valore>=9.5", ""}, File.ReadAllText(Path.Combine(d, "Modelli", "regole.mfs")).Split({vbCrLf}, StringSplitOptions.None))
        s.svuota.PerformClick()
        Assert.Empty(s.list1.Items)
        Dialoghi(Sub() s.carica.PerformClick(), Sub(w) ScegliFile(w, "regole.mfs"))
        Assert.Equal({"Titoli.Nome='O''Neil'", "Valori.Valore>=9.5"}, s.list1.Items.Cast(Of String))
        ' Removing asks first: No keeps the rule, Yes removes it.
        s.list1.SelectedIndex = 0
        Assert.Equal({"Rimuovere  Titoli.Nome='O''Neil'  dalla lista dei Filtri?"}, Messaggi(Sub() s.elimina.PerformClick(), DialogResult.No))
        Messaggi(Sub() s.elimina.PerformClick(), DialogResult.Yes)
        Assert.Equal({"Valori.Valore>=9.5"}, s.list1.Items.Cast(Of String))
        s.aggiorna.PerformClick()
        Assert.Equal({"Beta", "O'Neil"}, Visibili(s))
    End Sub

    <Fact>
    Public Sub IndicatoriCandeleEPeriodiDellaScansioneSuSerieNote()
        Avvia()
        Titolo("Sale", "Azioni", Serie(40, Function(i) 10 + 0.1 * i))
        Titolo("Scende", "Azioni", Serie(40, Function(i) 20 - 0.1 * i))
        Dim martello As Integer = Titolo("Martello", "Azioni", Serie(40, Function(i) 10))
        ' Today's candle: open 10, close 10.02, high 10.05, low 9: a long lower shadow under a small body.
        Esegui("UPDATE Valori SET Apertura=10, Massimo=10.05, Minimo=9, Chiusura=10.02 WHERE RNTitolo=? AND Data=?", martello, Today)
        Principale().Scan.PerformClick()
        Dim s As f_scan = CType(handlerScan, f_scan)
        Dim colonna = Function(c As Integer) s.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) Math.Round(CDbl(r.Cells(c).Value), 3)).ToArray()
        ' Rows: Martello, Sale, Scende. RSI: 100 on gains only (Martello's last 0.02), 0 on losses only.
        s.combo1.SelectedIndex = 0
        s.aggiorna.PerformClick()
        Assert.Equal({100.0, 100, 0}, colonna(10))
        ' ROC over 12 days: 13.9 against 12.7.
        s.combo1.SelectedIndex = 1
        s.aggiorna.PerformClick()
        Assert.Equal(9.449, colonna(10)(1))
        Assert.Equal({1.0, 0, 0}, colonna(13))
        s.SelezionaT4.PerformClick()
        Assert.Equal({"Martello"}, Visibili(s))
        s.combo1.SelectedIndex = 0
        s.SelezionaT3.PerformClick()
        Assert.Equal({"Scende"}, Visibili(s))
        ' Weekly candles: today's close against the last close before this week's Monday.
        s.list1.Items.Clear()
        s.combo2.SelectedIndex = 1
        s.aggiorna.PerformClick()
        Dim lunedi As Integer = (CInt(Today.DayOfWeek) + 6) Mod 7
        Assert.Equal(Math.Round((13.9 / (10 + 0.1 * (38 - lunedi)) - 1) * 100, 2), Math.Round(colonna(6)(1), 2))
    End Sub

    ' A bond of basket BTP: nominal yield, maturity (a date, or text as the master-file import binds
    ' it), one price on 15/03/2024 unless prezzo is 0.
    Private Shared Function Obbligazione(ByVal nome As String, ByVal rendimento As Double, ByVal scadenza As Object, ByVal prezzo As Double, Optional ByVal tipo As String = "Obbligazioni") As Integer
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Mercato, Paese, Rendimento, Scadenza) VALUES (?, ?, 'BTP', 'MOT', 'IT', ?, ?)", nome, tipo, rendimento, scadenza)
        Dim rn As Integer = CInt(Leggi("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        If prezzo <> 0 Then Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (?, ?, ?, 0.5)", rn, New Date(2024, 3, 15), prezzo)
        Return rn
    End Function

    <Fact>
    Public Sub LAnalisiObbligazionariaCalcolaIRendimentiEApreIGrafici()
        Avvia()
        Obbligazione("BTP 2026", 3, New Date(2026, 3, 15), 98)
        Obbligazione("BTP 2027", 5, "15/03/2027", 95)
        Obbligazione("BTP 2028", 4, New Date(2028, 3, 14), 104)
        Obbligazione("CCT senza prezzi", 2, New Date(2025, 1, 1), 0)
        Obbligazione("Azione", 0, New Date(2100, 1, 1), 10, "Azioni")
        Obbligazione("Azione importata", 0, "01/01/2100", 10, "Azioni")
        Principale().ObbligButton.PerformClick()
        Dim o As f_obblig = CType(handlerObblig, f_obblig)
        o.aggiorna.PerformClick()
        Dim g As DataGridView = o.DataGridView1
        ' Ordered by maturity, text ones too; what matures on 01/01/2100 is no bond.
        Assert.Equal({"CCT senza prezzi", "BTP 2026", "BTP 2027", "BTP 2028"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(5).Value)))
        ' Years, price to par, nominal to maturity, total, annual, over the nominal: 98 at 3% for 2 years
        ' gives 2 + 6 = 8, 4 a year, 1 over.
        Dim riga = Function(i As Integer) Enumerable.Range(12, 8).Select(Function(k) Math.Round(CDbl(g(k, i).Value), 3)).ToArray()
        Assert.Equal({98, 0.5, 2, 2, 6, 8, 4, 1}, riga(1))
        Assert.Equal({95, 0.5, 3, 5, 15, 20, 6.667, 1.667}, riga(2))
        Assert.Equal({104, 0.5, 4, -4, 16, 12, 3, -1}, riga(3))
        Assert.Equal({0.0, 0, 0, 0, 0, 0, 0, 0}, riga(0))
        Assert.Equal({Drawing.Color.Aqua, Drawing.Color.LightSalmon}, {g(18, 1).Style.BackColor, g(18, 3).Style.BackColor})
        Assert.Equal(New Date(2024, 3, 15), g(11, 2).Value)

        DoppioClic(g, 1)
        Dim c As f_grafse = Grafico()
        Assert.Equal("BTP 2026  [BTP]", c.Text)
        c.Successivo.PerformClick()
        Assert.Equal("BTP 2027  [BTP]", c.Text)
        c.Precedente.PerformClick()
        c.Precedente.PerformClick()
        Assert.Equal("CCT senza prezzi  [BTP]", c.Text)
        c.Close()
    End Sub

    <Fact>
    Public Sub LaForzaRelativaScriveLaSerieFRInValutaESulBenchmark()
        Avvia()
        ' The currency lacks yesterday's quote (the day before's holds), changes today; so does the benchmark.
        Dim valuta As Integer = Titolo("Dollaro", "Valute", Serie(10, Function(i) If(i = 9, 2.2, 2)))
        Esegui("DELETE FROM Valori WHERE RNTitolo=? AND Data=?", valuta, Today.AddDays(-1))
        Dim indice As Integer = Titolo("Indice", "Indici", Serie(10, Function(i) If(i = 9, 110, 100)))
        Dim alfa As Integer = Titolo("Alfa", "Azioni", Serie(10, Function(i) 10 + i), ", CalcolaFR, GGForzaRelativa, RNValuta, RNBenchmark", ", -1, 5, " & valuta & ", " & indice)
        ' Flagged, with no price in its days: its series is made, empty.
        Titolo("Beta", "Azioni", {}, ", CalcolaFR, GGForzaRelativa, RNValuta, RNBenchmark", ", -1, 5, 0, 0")
        Dim f As frmMain = Principale()
        f.AnalisiForzaRelativa.PerformClick()
        Dim t As DataTable = Leggi("SELECT RN, Nome, Tipo, Paniere, Commento FROM Titoli WHERE Ticker1 LIKE 'FR_%' ORDER BY Ticker1")
        Assert.Equal({"FR Alfa", "Azioni", "Forza Relativa", "Serie Calcolata Automaticamente"}, t.Rows(0).ItemArray.Skip(1))
        Assert.Equal("FR Beta", t.Rows(1)("Nome"))
        Assert.Equal(0, Leggi("SELECT COUNT(*) FROM Valori WHERE RNTitolo=" & CInt(t.Rows(1)("RN"))).Rows(0)(0))
        ' Close x currency / benchmark over the last 5 days, the first one 100: 14 x 2 / 100 = 0.28 is 100,
        ' 15 x 2 / 100 = 0.30 is 107.143, ... 19 x 2.2 / 110 = 0.38 is 135.714.
        Dim fr = Function() Leggi("SELECT Data, Chiusura, Differenza, Apertura, Volume FROM Valori WHERE RNTitolo=" & CInt(t.Rows(0)("RN")) & " ORDER BY Data").Rows.Cast(Of DataRow)
        Assert.Equal(Today.AddDays(-5), fr()(0)(0))
        Assert.Equal({100, 107.143, 114.286, 121.429, 128.571, 135.714}, fr().Select(Function(r) Math.Round(CDbl(r(1)), 3)))
        Assert.Equal({0, 7.143, 6.667, 6.25, 5.882, 5.556}, fr().Select(Function(r) Math.Round(CDbl(r(2)), 3)))
        Assert.Equal({135.714, 1090}, fr().Last().ItemArray.Skip(3).Select(Function(v) Math.Round(CDbl(v), 3)))
        ' Run again on a new close: the same series is updated.
        Esegui("UPDATE Valori SET Chiusura=20 WHERE RNTitolo=? AND Data=?", alfa, Today)
        f.ForzaRelativaButton.PerformClick()
        Assert.Equal(2, Leggi("SELECT COUNT(*) FROM Titoli WHERE Ticker1 LIKE 'FR_%'").Rows(0)(0))
        Assert.Equal(6, fr().Count())
        Assert.Equal(142.857, Math.Round(CDbl(fr().Last()(1)), 3))
    End Sub

    ' The DEMA parameters of a security: DEMA 10 days, SMA 5, stop loss 8%, trailing stop 10%, the
    ' rest and the commissions 0.
    Private Const ParametriDEMA As String = ", GGBaseDEMA, GGBaseSMA, DemaSL, DemaTRSL, DemaPercMin, DemaPercDelta, DemaPercSupSma, DemaPercLiquid, TSCommissInFisse, TSCommissInPerc, TSCommissOutFisse, TSCommissOutPerc"

    Private Shared Function DEMA() As f_DEMA
        Return Application.OpenForms.OfType(Of f_DEMA).Single()
    End Function

    <Fact>
    Public Sub IlDEMACompraAllIncrocioVendeAlloStopLossEScriveIFile()
        Dim d As String = Avvia()
        ' 30 days at 10, 10 at 12, 3 at 10.5: DEMA (2 EMA - EMA of EMA) 10.661 crosses SMA 10.4 on the
        ' first 12; 10.5 is 12.5% down, past the 8% stop loss.
        rntitolo = Titolo("Alfa", "Azioni", Serie(43, Function(i) If(i < 30, 10, If(i < 40, 12, 10.5))), ParametriDEMA, ", 10, 5, 8, 10, 3, 1, 2, 0, 0, 0, 0, 0")
        Principale().AnalisiDEMAButton.PerformClick()
        Dim f As f_DEMA = DEMA()
        Assert.Equal({"Alfa", "10", "5", "8"}, {f.l_nomet.Text, f.t_dema.Text, f.t_sma.Text, f.t_stoploss.Text})
        f.t_data1.Value = Today.AddDays(-42)
        f.t_data2.Value = Today
        f.calc.PerformClick()
        Dim report As String() = f.listr.Items.Cast(Of String).ToArray()
        Dim giorno = Function(i As Integer) Format(Today.AddDays(i - 42), "dd/MM/yy")
        Assert.Equal(giorno(30) & "  ----- Operazione di Acquisto Perf. DEMA su SMA -----", report(17))
        Assert.Equal({"Prezzo             = 12.000", "Quote              = 833.333"}, report.Skip(21).Take(2))
        Assert.Equal({giorno(40) & "  ----- Operazione di Vendita Stop Loss -----", "Prezzo             = 10.500", "Capitale           = 8,750.000", "Rendimento Operaz. = -12.500 %"}, report.Skip(23).Take(4))
        Assert.Equal({"Capitale Finale    = 8,750.000", "Rendimento Totale  = -12.500 %", "Rendimento Titolo  = 5.000 %", "Differenza Rend.   = -17.500 %", "Max Drawdown       = -12.500 %", "Perc. Periodo Liq. = 76.744 %"}, report.Skip(report.Length - 6))
        Assert.Equal("8750", f.t_capitale2.Text)
        Dim nome As String = Path.Combine(d, "Export", "Ascii", "Alfa_" & Format(Today.AddDays(-42), "yyMMdd") & "_" & Format(Today, "yyMMdd"))
        Assert.Equal(String.Join(vbCrLf, report) & vbCrLf, File.ReadAllText(nome & ".dem"))
        ' One line a day: close, EMA, EMA of EMA, DEMA, SMA, 1 while invested.
        Dim ded() As String = File.ReadAllLines(nome & ".ded")
        Assert.Equal(44, ded.Length)
        Assert.Equal("Data,Chiusura,Ema,Dema,DEMA,SMA,Operazioni", ded(0))
        Assert.StartsWith(Format(Today.AddDays(-12), "yyyy/MM/dd") & ",12,10.3636", ded(31))
        Assert.EndsWith(",10.4,1", ded(31))
        Assert.Equal(10, ded.Count(Function(l) l.EndsWith(",1")))

        f.CopiaReport.PerformClick()
        Assert.Equal(String.Join(vbCrLf, report) & vbCrLf, Clipboard.GetText())
        f.t_sma.Text = "7"
        f.t_trailingstop.Text = "12.5"
        f.applicaval.PerformClick()
        Assert.Equal({7.0, 12.5, 8}, Leggi("SELECT GGBaseSMA, DemaTRSL, DemaSL FROM Titoli WHERE RN=" & rntitolo).Rows(0).ItemArray.Select(Function(v) CDbl(v)))
        f.Close()
    End Sub

    <Fact>
    Public Sub IlBacktestDEMAProvaFinestreDiCinqueAnniAPassiDiTreMesi()
        Dim d As String = Avvia()
        ' Five years and 7 months of days: windows starting at months 0, 3 and 6 end in time.
        Dim n As Integer = (Today - Today.AddMonths(-67)).Days + 1
        rntitolo = Titolo("Beta", "Azioni", Serie(n, Function(i) 20 + 5 * Math.Sin(i / 30)), ParametriDEMA, ", 10, 5, 8, 10, 3, 1, 2, 0, 0, 0, 0, 0")
        Principale().AnalisiDEMAButton.PerformClick()
        Dim f As f_DEMA = DEMA()
        f.t_data1.Value = Today.AddMonths(-67)
        f.ricors.PerformClick()
        Dim nomi() As String = Directory.GetFiles(Path.Combine(d, "Export", "Ascii")).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray()
        Dim inizio = Function(m As Integer) Today.AddMonths(-67 + m)
        Assert.Equal({0, 3, 6}.Select(Function(m, k) "Beta_Backtest_N00" & (k + 1) & "_" & Format(inizio(m), "yyMMdd") & "_" & Format(inizio(m).AddYears(5), "yyMMdd") & ".dem"), nomi)
        Assert.StartsWith(Format(inizio(6), "dd/MM/yy") & "  ----- Dati Portafoglio Backtest N. 003 -----", File.ReadAllText(Path.Combine(d, "Export", "Ascii", nomi(2))).TrimStart(ChrW(&HFEFF)))
        Assert.Equal("Data Fine          = " & Format(inizio(6).AddYears(5), "dd/MM/yy"), f.listr.Items(3))
        f.Close()
    End Sub

    ' The genetic optimiser of the security on screen in the archive, on the days from giorni ago to today.
    Private Shared Function Genetico(ByVal giorni As Integer) As f_genetico
        Dim t As f_titoli = Forms.f_titoli
        t.Show()
        Clicca(t.ElaboraGenetico)
        Dim g As f_genetico = Application.OpenForms.OfType(Of f_genetico).Single()
        g.t_ini.Text = Format(Today.AddDays(-giorni), "dd/MM/yyyy")
        g.t_fin.Text = Format(Today, "dd/MM/yyyy")
        Return g
    End Function

    Private Shared Function Risultati() As DataRow()
        Return Leggi("SELECT Descrizione, Iterazione, Fitness, TSPrGGMediaM1, TSPrGGMediaM2 FROM DatiGenetico WHERE RNTitolo=" & rntitolo & " ORDER BY Fitness DESC").Rows.Cast(Of DataRow).ToArray()
    End Function

    <Fact>
    Public Sub LAlgoritmoGeneticoCercaLeMedieLeRegistraELeApplica()
        Dim d As String = Avvia()
        rntitolo = Titolo("Alfa", "Azioni", Serie(200, Function(i) 20 + 5 * Math.Sin(i / 10)), ", TSPrGGMediaM1, TSPrGGMediaM2", ", 5, 20")
        Dim g As f_genetico = Genetico(199)
        Assert.Equal({"5", "20", "500", "30", "0.8", "0.01", "3000"}, {g.t_parres4.Text, g.t_parres5.Text, g.t_popol.Text, g.t_gener.Text, g.t_xover.Text, g.t_mutat.Text, g.t_capitale.Text})
        g.t_popol.Text = "10"
        g.t_gener.Text = "4"
        g.t_parub4.Text = "20" : g.t_parlb5.Text = "21" : g.t_parub5.Text = "60"
        g.ricors.PerformClick()
        Dim r() As DataRow = Risultati()
        Dim periodo As String = Format(Today.AddDays(-199), "dd/MM/yy") & "-" & Format(Today, "dd/MM/yy")
        Assert.All(r, Sub(x) Assert.Equal(periodo & " Pop.=10 Gen.=4 P.C.=0.8 P.M.=0.01 Cap.=3000 Eq.L.=S", x(0)))
        ' The best pair found is kept to the end and shown; its fitness is the final capital.
        Assert.Equal(CDbl(r(0)(2)), Val(g.t_capitale2.Text), 3)
        Assert.Contains(r, Function(x) CDbl(x(2)) = CDbl(r(0)(2)) AndAlso x(3) = Val(g.t_parres4.Text) AndAlso x(4) = Val(g.t_parres5.Text))
        Assert.Equal("Simulation completed", g.listr.Items(g.listr.Items.Count - 3))
        Dim registro As String = File.ReadAllText(Directory.GetFiles(Path.Combine(d, "LogGenetico"), "Alfa_*.log").Single())
        For Each riga As String In {"Titolo: Alfa", "Limiti MM2: 21 - 60", "POPSIZE:  10", "Simulation completed", "Best fitness = " & g.t_capitale2.Text}
            Assert.Contains(riga, registro)
        Next

        g.applicaval.PerformClick()
        Assert.Equal({Val(g.t_parres4.Text), Val(g.t_parres5.Text)}, Leggi("SELECT TSPrGGMediaM1, TSPrGGMediaM2 FROM Titoli WHERE RN=" & rntitolo).Rows(0).ItemArray.Select(Function(v) CDbl(v)))
        Dim righe As Integer
        Dialoghi(Sub() g.grigliadati.PerformClick(),
                 Sub(w)
                     Dim l As f_gridgene = CType(w, f_gridgene)
                     righe = l.DataGridView1.Rows.Count
                     Messaggi(Sub() l.elimina.PerformClick(), DialogResult.Yes)
                     l.chiudi.PerformClick()
                 End Sub)
        Assert.Equal(r.Length, righe)
        Assert.Empty(Risultati())
        g.CopiaReport.PerformClick()
        Assert.EndsWith(g.listr.Items(g.listr.Items.Count - 1) & vbCrLf, Clipboard.GetText())
        ' Closing keeps the commissions of the window.
        g.t_parlb11.Text = "0.15"
        g.uscita.PerformClick()
        Assert.Equal({0, 0.15, 0, 0.2}, Leggi("SELECT TSCommissInFisse, TSCommissInPerc, TSCommissOutFisse, TSCommissOutPerc FROM Titoli WHERE RN=" & rntitolo).Rows(0).ItemArray.Select(Function(v) Math.Round(CDbl(v), 3)))
    End Sub

    <Fact>
    Public Sub LaFitnessDelleDueMedieEGliOperatoriGenetici()
        Avvia()
        ' Averages of 1 and 3 days: the 1-day one crosses up at the first 12 (over 11), down at the first 9
        ' (under 10.44). Without commissions but the minimum of 2 a side: 998 / 12 = 83.17 units, 3 lost
        ' each: 1000 - 249.5.
        rntitolo = Titolo("Alfa", "Azioni", {10, 10, 10, 10, 10, 12, 12, 12, 12, 9, 9, 9})
        Dim g As f_genetico = Genetico(11)
        g.t_capitale.Text = "1000"
        g.t_parres4.Text = "0" : g.t_parres5.Text = "0"
        Assert.Equal({"Parametri nulli !!!  Reinserire per poter calcolare la Fitness."}, Messaggi(Sub() g.calc.PerformClick()))
        g.t_parres4.Text = "1" : g.t_parres5.Text = "3"
        g.calc.PerformClick()
        Assert.Equal(750.5, Math.Round(Val(g.t_capitale2.Text), 2))
        Assert.Equal({" 1             " & Format(Today.AddDays(-2), "dd/MM/yy") & "          -25.35", "Percentuale Totale di Rendimento:  -24.95"}, g.listr.Items.Cast(Of String).Skip(2).Take(2))
        Assert.Contains("Percentuale Periodo di Liquidità:  58.33 %", g.listr.Items.Cast(Of String))

        ' Bounds of one value each: every member is (3, 1) put in order as (1, 3), with that fitness.
        g.t_popol.Text = "6" : g.t_gener.Text = "3"
        g.t_parlb4.Text = "3" : g.t_parub4.Text = "3" : g.t_parlb5.Text = "1" : g.t_parub5.Text = "1"
        g.ricors.PerformClick()
        Assert.Equal({0, 750.5, 1, 3}, Risultati().Single().ItemArray.Skip(1).Select(Function(v) Math.Round(CDbl(v), 2)))
        ' Crossing and mutating at every draw, the periods stay within their bounds, the shorter first.
        g.t_xover.Text = "1" : g.t_mutat.Text = "1"
        g.t_parlb4.Text = "6" : g.t_parub4.Text = "9" : g.t_parlb5.Text = "1" : g.t_parub5.Text = "4"
        g.ricors.PerformClick()
        Dim r() As DataRow = Risultati().Where(Function(x) CStr(x(0)).Contains("P.M.=1")).ToArray()
        Assert.NotEmpty(r)
        Assert.All(r, Sub(x) Assert.InRange(CInt(x(3)), 1, 4))
        Assert.All(r, Sub(x) Assert.InRange(CInt(x(4)), 6, 9))
        g.uscita.PerformClick()
    End Sub

End Class
