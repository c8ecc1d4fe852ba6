Imports System.Globalization

''' <summary>
''' Each test that uses the fake server builds its own with Using. The server is disposed at the end
''' of the test, so its listener and port are released before the next test starts.
''' </summary>
Public Class YahooTests

    ''' <summary>
    ''' A small Yahoo on 127.0.0.1: /v8/finance/chart/TICKER?period1=..&amp;period2=.. answers the v8
    ''' chart JSON of the prices given for that ticker inside the period, on one line as Yahoo does;
    ''' an unknown ticker gets Yahoo's 404 "Not Found".
    ''' </summary>
    Private Class Yahoo
        Implements IDisposable
        ''' <summary>
        ''' The listener is shared between the constructor, the serving thread and Dispose. Closing
        ''' it makes the pending GetContext call throw, and that ends the serving loop.
        ''' </summary>
        ReadOnly ascolto As New Net.HttpListener
        ''' <summary>
        ''' Keyed by ticker. Each row is {Unix seconds, open, high, low, close, volume}, with
        ''' Nothing for a missing value. Giorno fills it, and Pagina reads it on the serving thread.
        ''' The tests add every day before they click a download.
        ''' </summary>
        ReadOnly prezzi As New Dictionary(Of String, List(Of Object()))
        ReadOnly Property Indirizzo As String

        Sub New()
            ' Port 0 lets the system pick a free loopback port. The TcpListener is opened only to
            ' learn that number and is stopped before HttpListener takes the port.
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Indirizzo = "http://127.0.0.1:" & CType(l.LocalEndpoint, Net.IPEndPoint).Port & "/v8/finance/chart/"
            l.Stop()
            ' Len minus 17 cuts the trailing "v8/finance/chart/", which is exactly 17 characters.
            ' The prefix is left as the scheme, host and port with a closing slash, which
            ' HttpListener requires, so every path on that port reaches Servi.
            ascolto.Prefixes.Add(Mid(Indirizzo, 1, Len(Indirizzo) - 17))
            ascolto.Start()
            ' A background thread does not keep the test process alive if Dispose is never
            ' reached.
            Dim t As New Threading.Thread(AddressOf Servi) With {.IsBackground = True}
            t.Start()
        End Sub

        ''' <summary>A day of ticker: open, high, low, close (Nothing is Yahoo's null), volume.</summary>
        Sub Giorno(ByVal ticker As String, ByVal giorno As Date, ByVal apertura As Object, ByVal massimo As Object, ByVal minimo As Object, ByVal chiusura As Object, ByVal volume As Object)
            If Not prezzi.ContainsKey(ticker) Then prezzi(ticker) = New List(Of Object())
            ' A day is stored as the seconds from the Unix epoch to 08:00 of that date, not to
            ' midnight. For example, a date whose midnight is 1000 seconds after the epoch is
            ' stored as 1000 + 28800.
            prezzi(ticker).Add({CLng((giorno.Date.AddHours(8) - New Date(1970, 1, 1)).TotalSeconds), apertura, massimo, minimo, chiusura, volume})
        End Sub

        Private Sub Servi()
            Do
                Dim c As Net.HttpListenerContext
                Try
                    ' GetContext blocks until a request comes in. Any exception, including the one
                    ' raised after Dispose closes the listener, ends the loop, and with it the
                    ' thread.
                    c = ascolto.GetContext()
                Catch
                    Exit Do
                End Try
                ' "/v8/finance/chart/" is 18 characters, so the ticker starts at character 19. For
                ' example, "/v8/finance/chart/UCG.MI" gives "UCG.MI".
                Dim ticker As String = Mid(c.Request.Url.AbsolutePath, 19)
                Dim corpo As String = Pagina(ticker, CLng(c.Request.QueryString("period1")), CLng(c.Request.QueryString("period2")))
                ' Pagina returns Nothing only for a ticker with no rows. That case gets status 404
                ' with the error body, while a known ticker with no days in the period still gets
                ' 200 and empty arrays.
                If corpo Is Nothing Then
                    c.Response.StatusCode = 404
                    corpo = "{""chart"":{""result"":null,""error"":{""code"":""Not Found"",""description"":""No data found, symbol may be delisted""}}}"
                End If
                Dim b As Byte() = Text.Encoding.UTF8.GetBytes(corpo)
                c.Response.ContentType = "application/json;charset=utf-8"
                c.Response.OutputStream.Write(b, 0, b.Length)
                c.Response.Close()
            Loop
        End Sub

        ''' <summary>The v8 chart JSON of the days of ticker from period1 to before period2, in order; Nothing for an unknown ticker.</summary>
        Function Pagina(ByVal ticker As String, ByVal period1 As Long, ByVal period2 As Long) As String
            If Not prezzi.ContainsKey(ticker) Then Return Nothing
            ' The period is half-open: a row is kept when its timestamp is at least period1 and
            ' less than period2. Rows are sorted by timestamp, so the arrays come out in date
            ' order whatever order Giorno was called in.
            Dim giorni = prezzi(ticker).Where(Function(g) g(0) >= period1 And g(0) < period2).OrderBy(Function(g) g(0)).ToList()
            ' Builds the JSON array for column i of the kept rows. Nothing becomes the literal
            ' null, and the invariant culture keeps a dot as the decimal separator, so 3.15 stays
            ' "3.15" on any machine.
            Dim serie = Function(i As Integer) "[" & String.Join(",", giorni.Select(Function(g) If(g(i) Is Nothing, "null", Convert.ToString(g(i), CultureInfo.InvariantCulture)))) & "]"
            ' The close series is written twice, once as close and once as adjclose, so adjusted
            ' and unadjusted closes always agree in these replies.
            Return "{""chart"":{""result"":[{""meta"":{""currency"":""EUR"",""symbol"":""" & ticker & """,""firstTradeDate"":942652800,""dataGranularity"":""1d"",""range"":"""",""validRanges"":[""1d"",""5d"",""1mo"",""max""]},""timestamp"":" & serie(0) &
                ",""indicators"":{""quote"":[{""open"":" & serie(1) & ",""high"":" & serie(2) & ",""low"":" & serie(3) & ",""close"":" & serie(4) & ",""volume"":" & serie(5) & "}],""adjclose"":[{""adjclose"":" & serie(4) & "}]}}],""error"":null}}"
        End Function

        Sub Dispose() Implements IDisposable.Dispose
            ascolto.Close()
        End Sub
    End Class

    ' The program with a list "AZIONI Banche" of two tickers that the server knows and one that it
    ' does not, the download address pointed at the server and the historical period from a month
    ' ago; gives back the main window.
    Private Shared Function Prepara(ByVal y As Yahoo) As frmMain
        Avvia()
        ' Each list line is "ticker;name". The third ticker has no rows in the server, so it gets
        ' the 404 reply.
        File.WriteAllLines(path_db & "Liste Titoli Yahoo\AZIONI Banche.lis", {"ISP.MI;Intesa Sanpaolo", "UCG.MI;Unicredit", "XXX.MI;Sconosciuto"})
        PreferenzeGenerali.YahooAvanzateWebStoriciP1 = y.Indirizzo
        ' The download period starts 30 days back, so a day added 40 days back is outside it and
        ' must not be stored.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = Today.AddDays(-30)
        Dim f As frmMain = Forms.frmMain
        f.Show()
        Application.DoEvents()
        ' Choosing the list by its text only after the form is shown and has processed its
        ' messages.
        f.c_EODlista.SelectedItem = "AZIONI Banche"
        Return f
    End Function

    ' The rows of Valori of a ticker, by date: Data, Apertura, Massimo, Minimo, Chiusura, Volume,
    ' Differenza.
    Private Shared Function Valori(ByVal ticker As String) As Object()()
        ' Numbers are rounded to 4 decimals and dates are kept as they are. This lets the tests
        ' compare rows with exact Double literals such as 3.1746.
        Return Leggi("SELECT Data, Apertura, Massimo, Minimo, Chiusura, Volume, Differenza FROM Valori INNER JOIN Titoli ON Valori.RNTitolo = Titoli.RN WHERE Ticker3 = '" & ticker & "' ORDER BY Data").Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray.Select(Function(v) If(TypeOf v Is Date, v, CObj(Math.Round(CDbl(v), 4)))).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub ScaricaGliStoriciDaYahooPerOgniTitoloDellaLista()
        Using y As New Yahoo
            Dim f As frmMain = Prepara(y)
            y.Giorno("ISP.MI", Today.AddDays(-40), 2.9, 3.0, 2.8, 2.95, 900)
            y.Giorno("ISP.MI", Today.AddDays(-10), 3.1, 3.2, 3.0, 3.15, 1000)
            y.Giorno("ISP.MI", Today.AddDays(-9), 3.15, 3.3, 3.1, 3.25, 2000)
            y.Giorno("UCG.MI", Today.AddDays(-9), 30.5, 31, 30, 30.8, 500)
            f.StoricalDownload.PerformClick()
            ' Differenza is the change of the close from the previous stored close, as a
            ' percentage. For the second row, (3.25 − 3.15) / 3.15 × 100 = 3.1746. The first row
            ' has no earlier close and gets 0.
            Assert.Equal({New Object() {Today.AddDays(-10), 3.1, 3.2, 3.0, 3.15, 1000.0, 0.0}, New Object() {Today.AddDays(-9), 3.15, 3.3, 3.1, 3.25, 2000.0, 3.1746}}, Valori("ISP.MI"))
            Assert.Equal({New Object() {Today.AddDays(-9), 30.5, 31.0, 30.0, 30.8, 500.0, 0.0}}, Valori("UCG.MI"))
            Assert.Empty(Valori("XXX.MI"))
            ' Every list entry gets a Titoli row, including the unknown ticker. Tipo and Paniere
            ' come from splitting the list name "AZIONI Banche" into two words.
            Assert.Equal({"Intesa Sanpaolo AZIONI Banche", "Unicredit AZIONI Banche", "Sconosciuto AZIONI Banche"}, Leggi("SELECT Nome, Tipo, Paniere FROM Titoli ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
            Dim stato As f_status = Application.OpenForms.OfType(Of f_status).Single()
            Assert.EndsWith("Fine Elaborazione !", stato.listr.Items(stato.listr.Items.Count - 1))
            ' Downloaded pages must not be left in the Temp folder once the run ends.
            Assert.Empty(Directory.GetFiles(path_db & "Temp"))
        End Using
    End Sub

    <Fact>
    Public Sub InterrompiFermaGliStoriciDopoIlTitoloInCorso()
        Using y As New Yahoo
            Dim f As frmMain = Prepara(y)
            y.Giorno("ISP.MI", Today.AddDays(-9), 3.15, 3.3, 3.1, 3.25, 2000)
            y.Giorno("UCG.MI", Today.AddDays(-9), 30.5, 31, 30, 30.8, 500)
            ' Interrompi while the first security is in progress.
            AddHandler f.ToolStripStatusLabel.TextChanged, Sub()
                                                              ' The handler fires on every status change, but acts
                                                              ' only when the first security's processing message
                                                              ' appears. It then presses OK_Button on the status
                                                              ' window, and the asserts show this interrupts the
                                                              ' run.
                                                              If f.ToolStripStatusLabel.Text = "Elaborazione del Titolo: Intesa Sanpaolo" Then Application.OpenForms.OfType(Of f_status).Single().OK_Button.PerformClick()
                                                          End Sub
            f.StoricalDownload.PerformClick()
            ' The security in progress when the button is pressed is still completed with its one
            ' row, and the next one is never fetched.
            Assert.Single(Valori("ISP.MI"))
            Assert.Empty(Valori("UCG.MI"))
            Dim stato As f_status = Application.OpenForms.OfType(Of f_status).Single()
            Assert.EndsWith("Caricamento interrotto dall'Utente !", stato.listr.Items(stato.listr.Items.Count - 1))
        End Using
    End Sub

    <Fact>
    Public Sub ScaricaIDatiOdierniDaYahooPerLaListaScelta()
        Using y As New Yahoo
            Dim f As frmMain = Prepara(y)
            Esegui("INSERT INTO Titoli (Nome, Ticker3) VALUES ('Vecchio nome', 'ISP.MI')")
            ' The date goes in through the ? parameter, not as text. The close of 3 on day −5 is
            ' the base used for the −2 row's change.
            Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (1, ?, 3)", Today.AddDays(-5))
            Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (1, ?, 9)", Today.AddDays(-1))
            y.Giorno("ISP.MI", Today.AddDays(-5), 2.9, 3.0, 2.8, 2.95, 900)
            y.Giorno("ISP.MI", Today.AddDays(-2), 3.1, 3.2, 3.0, 3.15, 1000)
            y.Giorno("ISP.MI", Today.AddDays(-1), 3.15, 3.3, 3.1, 3.3, 2000)
            y.Giorno("UCG.MI", Today.AddDays(-1), 30.5, 31, 30, 30.8, 500)
            Dim testi As List(Of String) = Messaggi(Sub() f.EODDownload.PerformClick())
            Assert.StartsWith("In questo download", testi(0))
            ' After the first message, the only other text expected is the end-of-download one, so
            ' the unknown ticker's 404 adds no message of its own.
            Assert.Equal({"Fine Download file CSV YahooEOD"}, testi.Skip(1))
            ' The last three days only; the day already stored is updated, not doubled.
            Assert.Equal({New Object() {Today.AddDays(-5), 0.0, 0.0, 0.0, 3.0, 0.0, 0.0}, New Object() {Today.AddDays(-2), 3.1, 3.2, 3.0, 3.15, 1000.0, 5.0}, New Object() {Today.AddDays(-1), 3.15, 3.3, 3.1, 3.3, 2000.0, 4.7619}}, Valori("ISP.MI"))
            Assert.Equal({New Object() {Today.AddDays(-1), 30.5, 31.0, 30.0, 30.8, 500.0, 0.0}}, Valori("UCG.MI"))
            ' The name is overwritten from the list, not kept from the existing row.
            Assert.Equal("Intesa Sanpaolo", Leggi("SELECT Nome FROM Titoli WHERE Ticker3 = 'ISP.MI'").Rows(0)(0))
        End Using
    End Sub

    ' Lets the program's timers run for ms milliseconds and one whole tick of its clock at least (a
    ' handler added here runs after the program's own); gives back the runs of the end-of-day
    ' download that they started.
    Private Shared Function Scaricamenti(ByVal ms As Integer) As Integer
        Dim scatti As Integer = 0
        ' The handler is added after the program's own, so when scatti becomes nonzero the
        ' program's Tick handler has already run at least once.
        AddHandler Forms.frmMain.timer1.Tick, Sub() scatti += 1
        Dim fine As Date = Now.AddMilliseconds(ms)
        Return Messaggi(Sub()
                            ' The loop waits for ms to pass and for at least one tick. If no tick
                            ' comes, it gives up one minute after the deadline.
                            Do While Now < fine OrElse (scatti = 0 AndAlso Now < fine.AddMinutes(1))
                                Application.DoEvents()
                            Loop
                        End Sub).Where(Function(m) m.StartsWith("In questo download")).Count()
    End Function

    <Fact>
    Public Sub IlDownloadOdiernoSiRipeteOgniNMinutiEOgniGiornoAllOraNeiLimitiDellePreferenze()
        Using y As New Yahoo
            Dim f As frmMain = Prepara(y)
            y.Giorno("ISP.MI", Today, 3.1, 3.2, 3.0, 3.15, 1000)
            ' A 100 ms clock makes ticks frequent enough for the short waits in Scaricamenti.
            f.timer1.Interval = 100
            f.timer1.Start()
            f.RipetiCiclicamenteIlDownloadToolStripMenuItem.PerformClick()
            f.t_EODminuti.Text = "2"
            Assert.True(f.EODCicla.Checked)
            ' −1 is how True is stored in these preferences.
            Assert.Equal(-1, PreferenzeGenerali.YahooTemporizzaCicla)
            Assert.Equal(2.0F, PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
            PreferenzeGenerali.YahooTemporizzaLimitaFeriali = 0
            ' A time window that leaves out now, as the preferences' page writes it.
            PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = 1
            ' The window runs from one to two hours ahead, so the current time is outside it.
            PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle = Format(Now.AddHours(1), "HH:mm")
            PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = Format(Now.AddHours(2), "HH:mm")
            ' Putting the last launch three minutes back means the two-minute repeat interval has
            ' already passed, so only the time window can hold the download back.
            oralancio = Now.AddMinutes(-3)
            Assert.Equal(0, Scaricamenti(500))
            PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = 0
            ' With the window off, one run is expected within the second. The server has a single
            ' day for today, so only one row is stored.
            Assert.Equal(1, Scaricamenti(1000))
            Assert.Single(Valori("ISP.MI"))
            ' Daily at a time: once in that minute, on weekdays.
            f.RipetiCiclicamenteIlDownloadToolStripMenuItem.PerformClick()
            Assert.False(f.EODCicla.Checked)
            ' If too few seconds are left in this minute, waiting moves past its end. This keeps
            ' the time written below the same minute as the whole one-second wait that follows.
            If Now.Second > 55 Then Threading.Thread.Sleep(5000)
            PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = 1
            PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = Format(Now, "HH:mm")
            ' The daily launch is expected once on a weekday and not at all on Saturday or Sunday,
            ' because weekday limits were left on.
            Assert.Equal(If(Weekday(Now) = vbSaturday Or Weekday(Now) = vbSunday, 0, 1), Scaricamenti(1000))
        End Using
    End Sub

    <Fact>
    Public Sub DopoLAggiornamentoGiranoIControlliScelti()
        Using y As New Yahoo
            Dim f As frmMain = Prepara(y)
            ' From the preferences' defaults (stop loss and trendline tests on) to the other three.
            f.EODTestSLTP.PerformClick()
            f.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.PerformClick()
            f.EODTestTS.PerformClick()
            f.EffettuaIlTestSuiTrailingStopToolStripMenuItem.PerformClick()
            f.EODTestTSVol.PerformClick()
            Assert.Equal({False, False, True, True, True}, {f.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked, f.EODTestPTL.Checked, f.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked, f.EODTestTSL.Checked, f.EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked})
            ' In these preferences 0 is off and −1 is on.
            Assert.Equal({0, 0, -1, -1, -1}, {PreferenzeGenerali.YahooAzioniTestSLTP, PreferenzeGenerali.YahooAzioniTestPTL, PreferenzeGenerali.YahooAzioniTestTSPr, PreferenzeGenerali.YahooAzioniTestTSL, PreferenzeGenerali.YahooAzioniTestTSVol})
            Dim stato As New List(Of String)
            AddHandler f.ToolStripStatusLabel.TextChanged, Sub() stato.Add(f.ToolStripStatusLabel.Text)
            Messaggi(Sub() f.EODDownload.PerformClick())
            ' Only the three chosen tests report a status message starting with "Test ", and in
            ' this order. The two that were turned off report none.
            Assert.Equal({"Test del Trading System Principale ...", "Test di tutti i Trailing Stop Loss attivi in corso ...", "Test di tutti i TS sui Volumi attivi in corso ..."}, stato.Where(Function(m) m.StartsWith("Test ")))
        End Using
    End Sub

    <Fact>
    Public Sub LaRispostaV8SenzaAperturaMassimoMinimoPrendeLaChiusuraESenzaChiusuraSaltaIlGiorno()
        Using y As New Yahoo
            Avvia()
            y.Giorno("ENI.MI", Today.AddDays(-3), Nothing, Nothing, Nothing, 14.2, Nothing)
            y.Giorno("ENI.MI", Today.AddDays(-2), 14.0, Nothing, Nothing, 14.5, 100)
            y.Giorno("ENI.MI", Today.AddDays(-1), 14.5, 14.9, 14.4, Nothing, 100)
            ' The page covers every day, with the period from 0 to Long.MaxValue. It is written
            ' straight to the Temp file that the parser reads, so no HTTP request is made in this
            ' test.
            File.WriteAllText(path_db & "Temp\YAHOOST_ENI.MI.TXT", y.Pagina("ENI.MI", 0, Long.MaxValue))
            ReadPageTitoliYahooSt(path_db & "Temp\YAHOOST_ENI.MI.TXT", "Energia", "Eni", "ENI.MI")
            ' Day −3 has only a close, so open, high and low take 14.2 and volume becomes 0. Day
            ' −2 has an open but no high or low, and those take the open, 14.0; its change is
            ' (14.5 − 14.2) / 14.2 × 100 = 2.1127. Day −1 has no close and is skipped.
            Assert.Equal({New Object() {Today.AddDays(-3), 14.2, 14.2, 14.2, 14.2, 0.0, 0.0}, New Object() {Today.AddDays(-2), 14.0, 14.0, 14.0, 14.5, 100.0, 2.1127}}, Valori("ENI.MI"))
            ' When a page is read directly, Tipo is set to "TITOLI" and Paniere is the group name
            ' passed in.
            Assert.Equal("Eni TITOLI Energia", String.Join(" ", Leggi("SELECT Nome, Tipo, Paniere FROM Titoli").Rows(0).ItemArray))
        End Using
    End Sub

    <Fact>
    Public Sub UnaDataGiornoMeseAnnoConIlMeseDiUnaCifraTieneIlMese()
        Avvia()
        ' The string is read as day first, then month, so the single-digit 5 is taken as the
        ' month.
        Assert.Equal(New Date(2021, 5, 7), CDate(ParseDate("7-5-2021")))
    End Sub

End Class
