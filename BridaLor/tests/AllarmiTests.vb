Imports System.Reflection

''' <summary>
''' Alarms: the five tests of the Allarmi menu, the fired-alarm list, re-arming stop-loss and
''' take-profit.
''' </summary>
Public Class AllarmiTests

    ' A security of type Azioni in basket P1, with the given extra columns; gives back its RN.
    Private Shared Function Titolo(ByVal nome As String, Optional ByVal campi As String = "", Optional ByVal valori As String = "") As Integer
        ' The campi and valori texts are appended to the column and value lists, so each starts
        ' with a comma and they match in count, as in ", AllarmeSL, AllarmeTP" with ", -1, -1".
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere" & campi & ") VALUES (?, 'Azioni', 'P1'" & valori & ")", nome)
        ' The new security's RN is taken as the highest RN in Titoli, which holds while each
        ' insert gets a larger RN than the ones before.
        Return CInt(Leggi("SELECT RN FROM Titoli ORDER BY RN DESC").Rows(0)(0))
    End Function

    ' One daily row per close, the last one today.
    Private Shared Sub Prezzi(ByVal rn As Integer, ByVal chiusure() As Single, Optional ByVal massimi() As Single = Nothing, Optional ByVal volumi() As Single = Nothing)
        ' The row dates end on today: with 5 closes, i = 0 is dated 4 days ago and i = 4 today.
        Dim n As Integer = chiusure.Length
        For i As Integer = 0 To n - 1
            ' Open, low and close all take the close. The high comes from massimi and the volume
            ' from volumi when given, otherwise the close and 1000.
            Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, 0)", rn, Today.AddDays(i - n + 1), chiusure(i), chiusure(i),
                   If(massimi Is Nothing, chiusure(i), massimi(i)), chiusure(i), If(volumi Is Nothing, 1000.0F, volumi(i)))
        Next
    End Sub

    ''' <summary>
    ''' Builds n copies of v and overwrites the tail with ultimi. For example, Serie(5, 10, 9.5)
    ''' gives 10, 10, 10, 10, 9.5. More values in ultimi than n makes the copy index negative and
    ''' the copy fails.
    ''' </summary>
    Private Shared Function Serie(ByVal n As Integer, ByVal v As Single, ParamArray ultimi() As Single) As Single()
        Dim s() As Single = Enumerable.Repeat(v, n).ToArray()
        ultimi.CopyTo(s, n - ultimi.Length)
        Return s
    End Function

    ''' <summary>
    ''' Each level is stored active (Attivo -1). Scattato defaults to 0, not fired; the reset test
    ''' passes -1 to store a fired level.
    ''' </summary>
    Private Shared Sub Livello(ByVal rn As Integer, ByVal tipo As String, ByVal valore As Single, ByVal nota As String, Optional ByVal scattato As Integer = 0)
        Esegui("INSERT INTO SLeTP (RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) VALUES (?, ?, ?, ?, -1, ?)", rn, tipo, valore, nota, scattato)
    End Sub

    ' A trendline drawn from 20 (29 days ago) to 15 (19 days ago): 20 - 0.5 a quote row.
    Private Shared Sub Trendline(ByVal rn As Integer)
        ' With one quote row a day, the line loses 0.5 a day, so it is at 20 - 0.5 × 28 = 6
        ' yesterday and 5.5 today. P3 carries a fixed date and 0.
        Esegui("INSERT INTO ElementiGrafici (RNTitolo, Tipo, DataP1, ValoreP1, DataP2, ValoreP2, DataP3, ValoreP3, Testo, Colore, Spessore, TipoVisualizzazione) VALUES (?, 'L', ?, 20, ?, 15, ?, 0, 'TRENDLINE', 0, 1, 0)",
               rn, Today.AddDays(-29), Today.AddDays(-19), New Date(1800, 1, 1))
    End Sub

    ' "Tipo Nome Valore" of each fired alarm, in the order of their RN.
    Private Shared Function Scattati() As String()
        Dim l As New List(Of String)
        ' The inner join drops any alarm whose security row is missing. The order by Allarmi.RN
        ' keeps the firing order.
        For Each r As DataRow In Leggi("SELECT Allarmi.Tipo, Titoli.Nome, Allarmi.Valore FROM Allarmi INNER JOIN Titoli ON Titoli.RN = Allarmi.RNTitolo ORDER BY Allarmi.RN").Rows
            l.Add(r(0) & " " & r(1) & " " & r(2))
        Next
        Return l.ToArray()
    End Function

    Private Shared Function Avvisi() As f_alarm()
        ' The open f_alarm windows come back in the order of OpenForms, so index 0 is the first
        ' window still open.
        Return Application.OpenForms.OfType(Of f_alarm).ToArray()
    End Function

    Private Shared Function Principale(ByVal visualizza As Integer) As frmMain
        ' Both preferences are set before the form is shown, so the menu handlers read these
        ' values. With AllarmiVisualizzaTutti 1, fired alarms open an f_alarm window each; the
        ' trading-system test passes 0 and sees none.
        PreferenzeGenerali.AllarmiVisualizzaTutti = visualizza
        PreferenzeGenerali.AllarmiApriGrigliaScattati = 1
        Dim f As frmMain = Forms.frmMain
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub IlTestStopLossETakeProfitAvvisaEApreIlGraficoDalTitolo()
        Avvia()
        ' ALFA closes at 9.5 today, so <= 9.5 fires and > 12 does not. BETA closes at 20, so >= 20
        ' fires and < 20 does not.
        Dim alfa As Integer = Titolo("ALFA", ", AllarmeSL, AllarmeTP", ", -1, -1")
        Prezzi(alfa, Serie(5, 10, 9.5F))
        Livello(alfa, "<=", 9.5F, "Supporto ALFA")
        Livello(alfa, ">", 12, "Resistenza ALFA")
        Dim beta As Integer = Titolo("BETA", ", AllarmeSL, AllarmeTP", ", -1, -1")
        Prezzi(beta, Serie(5, 20))
        Livello(beta, ">=", 20, "Obiettivo BETA")
        Livello(beta, "<", 20, "Stop BETA")
        ' Without AllarmeSL the level is not tested.
        Dim gamma As Integer = Titolo("GAMMA", ", AllarmeSL, AllarmeTP", ", 0, -1")
        Prezzi(gamma, Serie(5, 50))
        Livello(gamma, "<=", 100, "Stop GAMMA")
        Dim f As frmMain = Principale(1)

        f.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        Assert.Equal({"Stop Loss ALFA 9.5", "Take Profit BETA 20"}, Scattati())
        ' The Scattato flags of the five levels, in RN order: only the two levels that fired are
        ' set.
        Assert.Equal({True, False, True, False, False}, Leggi("SELECT Scattato FROM SLeTP ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) CBool(r(0))))
        Assert.Equal({"Allarme Stop Loss  Supporto ALFA  scattato sul Titolo:  ALFA  al Valore:  9.5 !!!", "Allarme Take Profit  Obiettivo BETA  scattato sul Titolo:  BETA  al Valore:  20 !!!"},
                     Avvisi().Select(Function(a) a.msgtext.Text))
        Assert.True(Forms.f_gridalarm.Visible)
        Assert.Equal(2, Forms.f_gridalarm.DataGridView1.Rows.Count)

        ' A fired level is not tested again.
        f.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        Assert.Equal(2, Scattati().Length)

        ' Opening the chart from the first alarm window closes that window, so one window is left.
        ' Tutti then closes the rest while the chart stays open.
        Avvisi()(0).apri.PerformClick()
        Assert.Equal({"ALFA  [P1]"}, Application.OpenForms.OfType(Of f_grafse).Select(Function(g) g.Text))
        Assert.Equal(1, Avvisi().Length)
        Avvisi()(0).tutti.PerformClick()
        Assert.Empty(Avvisi())
        Assert.Single(Application.OpenForms.OfType(Of f_grafse))
    End Sub

    <Fact>
    Public Sub IlTestDelleTrendlineSegnaLePerforazioniDiOggi()
        Avvia()
        ' The line is at 6 on the previous row and at 5.5 on the last.
        Dim su As Integer = Titolo("DELTA", ", AllarmePerfUp", ", -1")
        ' DELTA goes from 5, under the line's 6, to 7, over today's 5.5: Cross-Up. EPSILON's 5.4
        ' stays under 5.5. ZETA goes from 9, over 6, to 5, under 5.5: Cross-Down.
        Prezzi(su, Serie(30, 5, 7))
        Trendline(su)
        Dim sotto As Integer = Titolo("EPSILON", ", AllarmePerfUp", ", -1")
        Prezzi(sotto, Serie(30, 5, 5.4F))
        Trendline(sotto)
        Dim giu As Integer = Titolo("ZETA", ", AllarmePerfDown", ", -1")
        Prezzi(giu, Serie(30, 9, 5))
        Trendline(giu)
        Dim f As frmMain = Principale(1)

        ' Answering Yes runs the test on today's values only.
        Assert.Equal({"Vuoi eseguire il test solo per i valori odierni ?  Rispondi No per eseguire il test per gli ultimi N. giorni."},
                     Messaggi(Sub() f.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.PerformClick(), DialogResult.Yes))
        Assert.Equal({"Cross-Up DELTA 7", "Cross-Down ZETA 5"}, Scattati())
        ' The three lines were all stored as TRENDLINE. The broken ones get their text rewritten
        ' with the kind of crossing and today's date, while EPSILON's keeps its text.
        Assert.Equal({"Cross-Up " & Format(Today, "dd/MM/yyyy"), "TRENDLINE", "Cross-Down " & Format(Today, "dd/MM/yyyy")},
                     Leggi("SELECT Testo FROM ElementiGrafici ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Assert.Equal("Allarme Perforazione Trendline al Rialzo scattato sul Titolo:  DELTA  al Valore:  7 !!!", Avvisi()(0).msgtext.Text)
    End Sub

    <Fact>
    Public Sub IlTestDelleTrendlineSugliUltimiGiorniNonSpostaLaDataSottoMono()
        Avvia()
        Dim su As Integer = Titolo("DELTA", ", AllarmePerfUp", ", -1")
        Prezzi(su, Serie(30, 5, 7))
        Trendline(su)
        ' ETA broke its line two days ago.
        Dim prima As Integer = Titolo("ETA", ", AllarmePerfUp", ", -1")
        ' ETA's last three closes are 12, well over the line's 6.5 two days ago, so its crossing
        ' is not on today's candle.
        Prezzi(prima, Serie(30, 5, 12, 12, 12))
        Trendline(prima)
        Dim f As frmMain = Principale(0)
        Dim oggi As Date = Today
        ' The days-back dialog is modal and blocks PerformClick, so a timer checks every 50 ms for
        ' it, types 3 days in its first TextBox and closes it with OK.
        Dim giorni As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler giorni.Tick, Sub()
                                    For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Test sulle perforazioni delle Trendline ...").ToList()
                                        d.Controls.OfType(Of TextBox).First().Text = "3"
                                        d.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        giorni.Start()

        ' Answering No asks for the test over the last N days.
        Dim testi As List(Of String) = Messaggi(Sub() f.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.PerformClick(), DialogResult.No)
        giorni.Stop()
        ' Mono's VB runtime refuses to set the system date (Today = throws): the user is told, and
        ' no pass tests today's closes in place of the days back.
        Assert.Equal(oggi, Today)
        Assert.Contains("Impossibile modificare la data di sistema: il test sugli ultimi N. giorni non è stato eseguito.", testi)
        ' Not even DELTA, which crosses today, is reported. This shows that after the failed date
        ' change no pass is run on today's closes.
        Assert.Empty(Scattati())
    End Sub

    <Fact>
    Public Sub IlTestDeiTradingSystemAvvisaGliIncrociDellUltimaCandela()
        Avvia()
        Dim ts As String = ", AttivazioneTSPr, TSPrGGMediaM1, TSPrGGMediaM2"
        ' A falling series: 40, 39.5, and so on down to 25.5 on the 30th candle.
        Dim calo() As Single = Enumerable.Range(0, 30).Select(Function(i) CSng(40 - 0.5 * i)).ToArray()
        ' The EMA of 3 crosses the EMA of 10 upwards on the last candle.
        Dim acquisto As Integer = Titolo("ETA", ts, ", -1, 3, 10")
        ' Twenty-nine falling closes, then a jump to 40, lift the 3-day EMA over the 10-day EMA on
        ' the last candle: TS-Buy at 40.
        Prezzi(acquisto, calo.Take(29).Concat({40.0F}).ToArray())
        ' Securities with no quotes take nothing from the one before them.
        Titolo("ETB", ts, ", -1, 3, 10")
        ' Crossed upwards three candles ago.
        Dim prima As Integer = Titolo("THETA", ts, ", -1, 3, 10")
        ' THETA's jump to 40 happens on the fourth candle from the end, so the crossing is three
        ' candles old and gives no alarm.
        Prezzi(prima, calo.Take(26).Concat(Serie(4, 40)).ToArray())
        ' Up from candle 15, then down across on the last one.
        Dim vendita As Integer = Titolo("IOTA", ts, ", -1, 3, 10")
        ' IOTA falls to 33, then climbs from 34 to 47, then drops to 30 on the last candle, taking
        ' the 3-day EMA back under the 10-day EMA: TS-Sell at 30.
        Prezzi(vendita, calo.Take(15).Concat(Enumerable.Range(15, 14).Select(Function(i) CSng(i + 19))).Concat({30.0F}).ToArray())
        Dim f As frmMain = Principale(0)

        f.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.PerformClick()
        Assert.Equal({"TS-Buy ETA 40", "TS-Sell IOTA 30"}, Scattati())
        ' With AllarmiVisualizzaTutti off no window opens, but the list does.
        Assert.Empty(Avvisi())
        Assert.True(Forms.f_gridalarm.Visible)
    End Sub

    <Fact>
    Public Sub IlTestDelTrailingStopGuardaIMassimiDegliUltimiGiorni()
        Avvia()
        Dim tsl As String = ", AllarmeTSL, TSLSoglia, TSLNumGG"
        ' The high of 60 is older than the last 10 days: the stop is 50 - 8% = 46.
        Dim massimi() As Single = Serie(30, 48) : massimi(15) = 60 : massimi(25) = 50
        ' IOTA closes at 45.5, below 46, and fires. KAPPA closes exactly at 46, which is not below
        ' the stop, and does not fire.
        Dim sotto As Integer = Titolo("IOTA", tsl, ", -1, 8, 10")
        Prezzi(sotto, Serie(30, 48, 45.5F), massimi)
        Dim pari As Integer = Titolo("KAPPA", tsl, ", -1, 8, 10")
        Prezzi(pari, Serie(30, 48, 46), massimi)
        Dim f As frmMain = Principale(1)

        f.TestTrailinStopLoss.PerformClick()
        Assert.Equal({"Trail Stop Loss IOTA 45.5"}, Scattati())
        Assert.Equal("Allarme Segnale Trailing Stop Loss scattato sul Titolo:  IOTA  al Valore:  45.5 !!!", Avvisi().Single().msgtext.Text)
    End Sub

    <Fact>
    Public Sub IlTestDelTSVolumiConfrontaIlVolumeConLaSuaMedia()
        Avvia()
        Dim vol As String = ", AttivazioneTSVol, GGMediaVolume"
        ' LAMBDA trades 5000 today against a 5-day average pulled up by it but still lower:
        ' TSVol-Buy. LAMBDB has no quotes. MU falls back to 1000, under its average: TSVol-Sell.
        ' NU's flat 1000 gives no signal.
        Dim picco As Integer = Titolo("LAMBDA", vol, ", -1, 5")
        Prezzi(picco, Serie(30, 10), Nothing, Serie(30, 1000, 5000))
        Titolo("LAMBDB", vol, ", -1, 5")
        ' Up across the average the day before, back under it on the last day.
        Dim rientro As Integer = Titolo("MU", vol, ", -1, 5")
        Prezzi(rientro, Serie(30, 10), Nothing, Serie(30, 1000, 5000, 1000))
        ' Equal to its average is not above it.
        Dim piatto As Integer = Titolo("NU", vol, ", -1, 5")
        Prezzi(piatto, Serie(30, 10), Nothing, Serie(30, 1000))
        Dim f As frmMain = Principale(0)

        f.TestTSVolumi.PerformClick()
        Assert.Equal({"TSVol-Buy LAMBDA 5000", "TSVol-Sell MU 1000"}, Scattati())
    End Sub

    <Fact>
    Public Sub LaListaDegliAllarmiFiltraApreIlGraficoECancella()
        Avvia()
        Dim alfa As Integer = Titolo("ALFA")
        Dim beta As Integer = Titolo("BETA")
        Dim allarme As String = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (?, ?, ?, ?, ?, 'n', -1)"
        Esegui(allarme, Today.AddDays(-3), Today.AddDays(-3).AddHours(9), "Stop Loss", alfa, 9.5F)
        Esegui(allarme, Today, Today.AddHours(9), "Take Profit", beta, 20)
        Esegui(allarme, Today, Today.AddHours(10), "Cross-Up", alfa, 7)
        Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (4, ?, 1)", beta)
        Dim f As frmMain = Principale(0)
        ' Setting rnportafoglio to 4, where BETA is held, makes the "Portafoglio Corrente" filter
        ' show BETA's alarm.
        rnportafoglio = 4
        f.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.PerformClick()
        Dim g As f_gridalarm = Forms.f_gridalarm
        ' Grid cells 1 and 6 hold the name and the alarm type. The grid lists the newest alarm
        ' first: today 10:00, today 9:00, then 3 days ago.
        Dim righe = Function() g.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(6).Value).ToArray()

        Assert.Same(f, g.MdiParent)
        Assert.Equal({"ALFA Cross-Up", "BETA Take Profit", "ALFA Stop Loss"}, righe())
        ' Each array pairs a filter with the rows it must leave. "TS Vendita" matches none of the
        ' three alarms.
        For Each c In {({"Scattati Oggi", "ALFA Cross-Up", "BETA Take Profit"}), ({"Stop Loss", "ALFA Stop Loss"}), ({"Perforazione TL Rialzo", "ALFA Cross-Up"}),
                        ({"Portafoglio Corrente", "BETA Take Profit"}), ({"TS Vendita"})}
            g.ComboFiltro.SelectedItem = c(0)
            Assert.Equal(c.Skip(1), righe())
        Next

        g.ComboFiltro.SelectedItem = "Tutti"
        g.DataGridView1.CurrentCell = g.DataGridView1(2, 1)
        ' OnCellDoubleClick is protected, so reflection calls it to act as a double click on row
        ' 1, BETA's alarm.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.DataGridView1, {New DataGridViewCellEventArgs(2, 1)})
        Assert.Equal({"BETA  [P1]"}, Application.OpenForms.OfType(Of f_grafse).Select(Function(x) x.Text))

        ' Answering No leaves all three alarms in place.
        Assert.Equal({"Vuoi cancellare tutti gli Allarmi scattati ?"}, Messaggi(Sub() g.elimina.PerformClick(), DialogResult.No))
        Assert.Equal(3, righe().Length)
        Messaggi(Sub() g.elimina.PerformClick(), DialogResult.Yes)
        Assert.Empty(righe())
        Assert.Empty(Scattati())
    End Sub

    <Fact>
    Public Sub LaListaDegliAllarmiSiSganciaESiRiagganciaAllaFinestraPrincipale()
        Avvia()
        Dim f As frmMain = Principale(0)
        f.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.PerformClick()
        Dim g As f_gridalarm = Forms.f_gridalarm

        ' The same undock and dock round is run twice to show it can be repeated. No step may show
        ' a message, not even moving the undocked window.
        For Each giro As Integer In {1, 2}
            Assert.Empty(Messaggi(Sub() g.UnDockWindow.PerformClick()))
            Assert.False(g.IsMdiChild)
            Assert.True(g.Visible)
            Assert.False(g.DockWindow.Checked)
            Assert.Empty(Messaggi(Sub() g.Left += 10))
            Assert.Empty(Messaggi(Sub() g.DockWindow.PerformClick()))
            Assert.Same(f, g.MdiParent)
            Assert.False(g.UnDockWindow.Checked)
        Next
        g.UnDockWindow.PerformClick()
        ascan = 2
        ' Closing the undocked list brings ascan from 2 to 0.
        Assert.Empty(Messaggi(Sub() g.chiudi.PerformClick()))
        Assert.Equal(0, ascan)
    End Sub

    <Fact>
    Public Sub ReimpostaSLTPRiportaOgniLivelloAllUltimaChiusura()
        Avvia()
        Dim alfa As Integer = Titolo("ALFA")
        Prezzi(alfa, Serie(3, 10))
        ' The last close is 10. A level on the wrong side of it flips type and gets a standard
        ' note: a and b above become resistances, c at exactly 10 and d below become supports. The
        ' e and f levels, already on the right side, keep type and note. All are reset to not
        ' fired.
        Livello(alfa, "<", 12, "a", -1)
        Livello(alfa, "<=", 11, "b")
        Livello(alfa, ">", 10, "c", -1)
        Livello(alfa, ">=", 9, "d")
        Livello(alfa, "<", 8, "e", -1)
        Livello(alfa, ">", 13, "f", -1)
        ' A level whose security has no quotes is left as it is.
        Livello(Titolo("SENZA"), ">", 5, "g", -1)
        Dim f As frmMain = Principale(0)

        f.ReimpostaGliAllarmiStopLossToolStripMenuItem.PerformClick()
        Assert.Equal({"> Perforazione al Rialzo della Resistenza False", ">= Raggiungimento o Superamento della Resistenza False", "< Perforazione al Ribasso del Supporto False",
                      "<= Raggiungimento o Rottura del Supporto False", "< e False", "> f False", "> g True"},
                     Leggi("SELECT Tipo, [Note], Scattato FROM SLeTP ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
    End Sub

End Class
