' Backtests a moving-average trading rule on one security's daily closes read through OleDb, and
' logs each simulated trade. InitDati reads the form's parameters, loads closes for the chosen
' range plus earlier warm-up history, and fills parallel arrays with an EMA, an EMA of that EMA,
' the 2·EMA−smoothed line and a simple average. CalcolaSegnali walks those arrays as a
' cash/invested state machine, marks operations in v_ope, writes the log to listr and saves it to
' a file. calc_Click runs one backtest and SalvaReport exports the series; ricors_Click reuses one
' load for rolling five-year windows. Parameters are read from, and written back to, the Titoli
' row of the current security.
Imports System.Data.OleDb

Public Class f_DEMA

    ''' <summary>
    ''' Date bounds held as Object: dataini/datafin are the backtest range, and
    ''' datademaini/datademafin are the wider range loaded for warm-up, replaced by the first and
    ''' last dates actually returned.
    ''' </summary>
    Private dataini, datafin, datademaini, datademafin As Object
    ''' <summary>
    ''' Hold the combo box indexes captured at load; ricors_Click reads c_intervallo directly
    ''' instead of intervallo.
    ''' </summary>
    Private periodotest, intervallo As Integer
    Private ggdema, ggsma As Integer
    Private pstoploss, trailstopmax, percminimo, percdeltaminsma, percsupersma, percliquidita As Single
    Private comminfixed, comminperc, commoutfixed, commoutperc As Single
    Private capital1, capital2, maxdrawdown As Single
    ''' <summary>
    ''' Gates uscita_Click; Load sets it to 0, which lets the exit handler save and close.
    ''' </summary>
    Private genera As Integer
    Private ngiorni As Integer
    ''' <summary>
    ''' Parallel arrays indexed by trading day in date order: v_lb dates, v_fo closes, then the
    ''' derived averages, and v_ope the 0/1 invested flag written by CalcolaSegnali.
    ''' </summary>
    Private v_lb() As Object
    Private v_fo(), v_ema(), v_dema(), v_ddema(), v_sma() As Single
    Private v_ope() As Integer
    Private calcolosingolo As Integer
    Private valbar As Single
    Private ParametriATT As StructParamAT

    ' ***********************************************************************************************************************
    '                      Sezione di Codice relativa ai PULSANTI della Toolbar e del Menu
    ' ***********************************************************************************************************************

    Private Sub uscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uscita.Click

        ' With genera at 0, Not 0 is True, so the current text box values are saved to Titoli
        ' before the form closes.
        If Not genera Then
            applicaval_Click(Nothing, Nothing)
            Me.Close()
        End If
    End Sub

    ' ***********************************************************************************************************************
    '                           Sezione private Function e private Sub per elaborazione dei dati
    ' ***********************************************************************************************************************

    Private Sub InitDati()
        Dim valema As Single
        Dim rspdati As OleDbDataAdapter
        Dim mdbcomm As OleDbCommand
        Dim dtimp As DataSet
        Dim drimp As DataRow
        Dim dimp As Integer
        Dim miod As Integer

        ' Shows the wait cursor for the query and the loops; it is restored at the end of the
        ' method.
        Cursor.Current = Cursors.WaitCursor
        ' *****************************************************************************
        '                       Recupero Dati Form
        ' *****************************************************************************

        dataini = t_data1.Value
        datafin = t_data2.Value
        ggdema = CInt(Val(t_dema.Text))
        ggsma = CInt(Val(t_sma.Text))
        pstoploss = CSng(Val(t_stoploss.Text))
        trailstopmax = CSng(Val(t_trailingstop.Text))
        percminimo = CSng(Val(t_percminimo.Text))
        percdeltaminsma = CSng(Val(t_deltaperminimo.Text))
        percsupersma = CSng(Val(t_superamsma.Text))
        percliquidita = CSng(Val(t_percliquid.Text))
        comminfixed = CSng(Val(t_comminfisse.Text))
        comminperc = CSng(Val(t_comminperc.Text))
        commoutfixed = CSng(Val(t_commoutfisse.Text))
        commoutperc = CSng(Val(t_commoutperc.Text))
        capital1 = CSng(Val(t_capitale.Text))

        ' *****************************************************************************
        '                       Importazione Dati Data Storica
        ' *****************************************************************************

        miod = CInt(DateDiff("yyyy", CDate(dataini), CDate(datafin)))

        ' Example: 2019-03-01 to 2019-09-01 gives miod 0, so loading starts at 2016-03-01. A span
        ' of two or more years starts one year earlier.
        If miod = 0 Then
            datademaini = DateAdd("yyyy", -3, dataini)
        ElseIf miod = 1 Then
            datademaini = DateAdd("yyyy", -2, dataini)
        ElseIf miod > 1 Then
            datademaini = DateAdd("yyyy", -1, dataini)
        End If
        datademafin = datafin

        ' The #MM/dd/yyyy# literals are Jet/Access date syntax. ORDER BY Data is required because
        ' every average below assumes index i+1 is the next trading day.
        cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
        cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(datademaini, "MM/dd/yyyy") & "# AND Valori.Data<=#"
        cmdsql = cmdsql & Format(datademafin, "MM/dd/yyyy") & "# AND Valori.RNTitolo="
        cmdsql = cmdsql & Trim(Str(rntitolo)) & " ORDER BY Valori.Data "

        mdbcomm = New OleDbCommand()
        mdbcomm.Connection = DBConnessione2
        mdbcomm.CommandType = CommandType.Text
        mdbcomm.CommandText = cmdsql
        rspdati = New OleDbDataAdapter()
        rspdati.SelectCommand = mdbcomm
        dtimp = New DataSet()
        rspdati.Fill(dtimp)

        ' With no rows, ngiorni is set to 0 so no series from a previous call is used.
        If dtimp.Tables(0).Rows.Count > 0 Then

            ' The requested bounds are replaced by the first and last dates actually present,
            ' which may fall on later or earlier trading days.
            datademaini = dtimp.Tables(0).Rows(0).Item(0)
            datademafin = dtimp.Tables(0).Rows(dtimp.Tables(0).Rows.Count - 1).Item(0)
            ngiorni = dtimp.Tables(0).Rows.Count
            ' Arrays are sized 0 To ngiorni, one slot more than the rows. Every loop in this file
            ' stops at ngiorni-1.
            ReDim v_lb(0 To ngiorni)
            ReDim v_fo(0 To ngiorni)
            ReDim v_ema(0 To ngiorni)
            ReDim v_dema(0 To ngiorni)
            ReDim v_ddema(0 To ngiorni)
            ReDim v_sma(0 To ngiorni)
            ReDim v_ope(0 To ngiorni)

            dimp = 0

            For Each drimp In dtimp.Tables(0).Rows
                v_lb(dimp) = drimp.Item("Data")
                v_fo(dimp) = drimp.Item("Chiusura")
                ' Clears the operation flags left by any earlier backtest on this form.
                v_ope(dimp) = 0
                dimp = dimp + 1
            Next
        Else
            ngiorni = 0
        End If

        dtimp = Nothing
        rspdati = Nothing
        mdbcomm = Nothing

        ' *****************************************************************************
        '                    Media Mobile Esponenziale Singola - EMA
        ' *****************************************************************************

        For dimp = 0 To ngiorni - 1
            If dimp > ggdema - 2 Then
                If dimp = ggdema - 1 Then
                    valema = 0
                    For miod = 0 To ggdema - 1
                        valema = valema + v_fo(miod)
                    Next
                    valema = valema / ggdema
                Else
                    ' The smoothing factor is recomputed each day and then reused as the blend
                    ' weight on the next line.
                    valema = 2 / (ggdema + 1)
                    valema = valema * v_fo(dimp) + (1 - valema) * v_ema(dimp - 1)
                End If
            Else
                valema = v_fo(0)
            End If
            v_ema(dimp) = valema
        Next

        ' ******************************************************************************
        '               Media Mobile Esponenziale Doppia Levigata - DEMA
        ' ******************************************************************************

        For dimp = 0 To ngiorni - 1
            If dimp > ggdema - 2 Then
                valema = 2 / (ggdema + 1)
                valema = valema * v_ema(dimp) + (1 - valema) * v_dema(dimp - 1)
            Else
                valema = v_ema(dimp)
            End If
            v_dema(dimp) = valema
        Next

        ' ******************************************************************************
        '               Media Mobile Esponenziale Doppia Pura - DDEMA
        ' ******************************************************************************

        For dimp = 0 To ngiorni - 1
            If dimp > ggdema - 1 Then
                v_ddema(dimp) = (2 * v_ema(dimp)) - v_dema(dimp)
            Else
                v_ddema(dimp) = v_ema(dimp)
            End If
        Next

        ' *****************************************************************************
        '                    Media Mobile Semplice Periodo Settimanale - SMA
        ' *****************************************************************************

        For dimp = 0 To ngiorni - 1
            If dimp > ggsma - 2 Then
                valema = 0
                For miod = dimp - ggsma + 1 To dimp
                    valema = valema + v_fo(miod)
                Next
                valema = valema / ggsma
            Else
                valema = v_fo(0)
            End If
            v_sma(dimp) = valema
        Next

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Simulates trading between data1 and data2 on the arrays filled by InitDati, so InitDati must
    ''' run first. openout is 0 in cash and 1 invested. numprog 0 marks a single run; any other
    ''' value is a backtest number used in the headings and the file name. Results go to listr,
    ''' t_capitale2 and a .dem file.
    ''' </summary>
    Private Sub CalcolaSegnali(ByVal data1 As Object, ByVal data2 As Object, ByVal numprog As Integer)

        Dim openout As Integer
        Dim minrel As Single
        Dim dif1min As Single
        Dim dif2min As Single
        Dim percsupsma As Single
        Dim rendliq As Single
        Dim rendtitolo As Single
        Dim valcomm As Single

        Dim vcapital2 As Single
        Dim drawcapital2 As Single
        Dim quote As Single
        Dim predemai As Object
        Dim i As Integer
        Dim cr As Single
        Dim perice, perici As Single
        Dim giornipf As Integer
        Dim giorniinv As Integer
        Dim nomefile As String
        Dim testache As String

        Cursor.Current = Cursors.WaitCursor
        openout = 0
        ' predemai is the start of the current cash period and feeds the interest accrual.
        ' perice/perici hold the first and last close in the window for the buy-and-hold
        ' comparison.
        predemai = data1
        giornipf = 0
        giorniinv = 0
        perice = 0
        perici = 0
        quote = 0
        drawcapital2 = 0
        minrel = 0
        ' capital2 is the running portfolio value. maxdrawdown starts at the initial capital and
        ' is only lowered after a sale.
        capital2 = capital1
        maxdrawdown = capital2

        If numprog = 0 Then
            listr.Items.Add(Format(data1, "dd/MM/yy") & "  ----- Dati Portafoglio -----")
        Else
            listr.Items.Add(Format(data1, "dd/MM/yy") & "  ----- Dati Portafoglio Backtest N. " & Format(numprog, "000") & " -----")
        End If
        listr.Items.Add("Titolo             = " & l_nomet.Text)
        listr.Items.Add("Data Inizio        = " & Format(data1, "dd/MM/yy"))
        listr.Items.Add("Data Fine          = " & Format(data2, "dd/MM/yy"))
        listr.Items.Add("Giorni Base DEMA   = " & Format(ggdema, "#,##0"))
        listr.Items.Add("Giorni Base SMA    = " & Format(ggsma, "#,##0"))
        listr.Items.Add("Stop Loss          = " & Format(pstoploss, "#,##0.000") & " %")
        listr.Items.Add("Trailing Stop      = " & Format(trailstopmax, "#,##0.000") & " %")
        listr.Items.Add("Recupero da Minimo = " & Format(percminimo, "#,##0.000") & " %")
        listr.Items.Add("Delta Minimo-SMA   = " & Format(percdeltaminsma, "#,##0.000") & " %")
        listr.Items.Add("Delta Titolo-SMA   = " & Format(percsupersma, "#,##0.000") & " %")
        listr.Items.Add("Rendimento Liquid. = " & Format(percliquidita, "#,##0.000") & " %")
        listr.Items.Add("Commiss. Fisse In  = " & Format(comminfixed, "#,##0.000"))
        listr.Items.Add("Commiss. % In      = " & Format(comminperc, "#,##0.000") & " %")
        listr.Items.Add("Commiss. Fisse Out = " & Format(commoutfixed, "#,##0.000"))
        listr.Items.Add("Commiss. % Out     = " & Format(commoutperc, "#,##0.000") & " %")
        listr.Items.Add("Capitale Iniziale  = " & Format(capital1, "#,##0.000"))

        ' Reloads the commission fields from the text boxes. The trade code below also reads the
        ' text boxes directly, so both agree.
        comminfixed = CSng(Val(t_comminfisse.Text))
        comminperc = CSng(Val(t_comminperc.Text))
        commoutfixed = CSng(Val(t_commoutfisse.Text))
        commoutperc = CSng(Val(t_commoutperc.Text))

        For i = 0 To ngiorni - 1

            ' Warm-up days before data1 are skipped here but were still used to compute the
            ' averages.
            If v_lb(i) >= data1 And v_lb(i) <= data2 Then

                If perice = 0 Then perice = v_fo(i)
                perici = v_fo(i)

                ' Cash branch. It counts liquid days and tries the entry rules in a fixed order;
                ' each rule checks openout = 0, so at most one buy happens per day.
                If openout = 0 Then
                    giornipf = giornipf + 1

                    ' minrel is nonzero only after a sale, where it is set to the exit price. It
                    ' then tracks the lowest close while in cash.
                    If minrel <> 0 And v_fo(i) < minrel Then minrel = v_fo(i)
                    ' Buys on the first day only if it exactly matches data1 and the combined line
                    ' is already above the SMA. A data1 that is not a trading day never triggers
                    ' this rule.
                    If v_ddema(i) > v_sma(i) And v_lb(i) = data1 Then

                        openout = 1
                        v_ope(i) = openout

                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto inizio con DEMA superiore a SMA -----")
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        ' Simple interest on the idle cash: capital × rate% × days/365 since
                        ' predemai. Example: 10000 at 2% for 73 days gives 40. After that, the
                        ' fixed commission and then the percentage commission are subtracted.
                        rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(v_lb(i)))))
                        capital2 = capital2 + CSng(rendliq)
                        capital2 = CSng(capital2 - Val(t_comminfisse.Text))
                        valcomm = CSng(capital2 / 100 * Val(t_comminperc.Text))
                        capital2 = capital2 - CSng(valcomm)
                        ' quote is the fractional number of shares bought. vcapital2 keeps the
                        ' invested amount for the stop-loss and return tests, and drawcapital2
                        ' starts the running peak at the entry price.
                        quote = CSng(capital2 / v_fo(i))
                        vcapital2 = CSng(capital2)
                        drawcapital2 = CSng(v_fo(i))
                        predemai = v_lb(i)

                        listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))
                        listr.Items.Add("Capitale investito = " & Format(vcapital2, "#,##0.000"))
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Quote              = " & Format(quote, "#,##0.000"))

                        minrel = 0
                    End If

                    ' Index 0 has no previous day, so the crossover and continuation rules need i
                    ' > 0.
                    If i <> 0 Then

                        ' Crossover entry: the combined line moves from at or below the SMA to
                        ' above it.
                        If v_ddema(i) > v_sma(i) And v_ddema(i - 1) <= v_sma(i - 1) And openout = 0 Then

                            openout = 1
                            v_ope(i) = openout

                            listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Perf. DEMA su SMA -----")
                            listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                            rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(v_lb(i)))))
                            capital2 = capital2 + CSng(rendliq)
                            capital2 = CSng(capital2 - Val(t_comminfisse.Text))
                            valcomm = CSng(capital2 / 100 * Val(t_comminperc.Text))
                            capital2 = capital2 - CSng(valcomm)
                            quote = CSng(capital2 / v_fo(i))
                            vcapital2 = CSng(capital2)
                            drawcapital2 = CSng(v_fo(i))
                            predemai = v_lb(i)

                            listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))
                            listr.Items.Add("Capitale investito = " & Format(vcapital2, "#,##0.000"))
                            listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                            listr.Items.Add("Quote              = " & Format(quote, "#,##0.000"))

                            minrel = 0
                        End If

                        ' Continuation entries, used while the combined line stays above the SMA
                        ' on both days.
                        If v_ddema(i) > v_sma(i) And v_ddema(i - 1) > v_sma(i - 1) Then

                            ' Example with percminimo 3, minrel 50, SMA 48 and percdeltaminsma 2:
                            ' dif1min 51.5 and dif2min 48.96. A close of 52 buys because 52 ≥ 51.5
                            ' and 51.5 ≥ 48.96. While minrel is 0, dif1min is 0, so this rule
                            ' cannot pass against a positive SMA.
                            dif1min = CSng(minrel + (minrel / 100.0 * percminimo))
                            dif2min = CSng(v_sma(i) + (v_sma(i) / 100.0 * percdeltaminsma))
                            percsupsma = CSng(v_sma(i) + (v_sma(i) / 100.0 * percsupersma))

                            If v_fo(i) >= dif1min Then
                                If dif1min >= dif2min And openout = 0 Then

                                    openout = 1
                                    v_ope(i) = openout

                                    listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto % dal Minimo -----")
                                    listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                    rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(v_lb(i)))))
                                    capital2 = capital2 + CSng(rendliq)
                                    capital2 = CSng(capital2 - Val(t_comminfisse.Text))
                                    valcomm = CSng(capital2 / 100 * Val(t_comminperc.Text))
                                    capital2 = capital2 - CSng(valcomm)
                                    quote = CSng(capital2 / v_fo(i))
                                    vcapital2 = CSng(capital2)
                                    drawcapital2 = CSng(v_fo(i))
                                    predemai = v_lb(i)

                                    listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))
                                    listr.Items.Add("Capitale investito = " & Format(vcapital2, "#,##0.000"))
                                    listr.Items.Add("Minimo Relativo    = " & Format(minrel, "#,##0.000"))
                                    listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                    listr.Items.Add("Quote              = " & Format(quote, "#,##0.000"))

                                    minrel = 0

                                End If

                                ' Buys when the close exceeds the SMA by percsupersma percent,
                                ' e.g. SMA 48 and 5% gives 50.4.
                                If v_fo(i) >= percsupsma And openout = 0 Then

                                    openout = 1
                                    v_ope(i) = openout

                                    listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Superamento % SMA -----")
                                    listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                    rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(v_lb(i)))))
                                    capital2 = capital2 + CSng(rendliq)
                                    capital2 = CSng(capital2 - Val(t_comminfisse.Text))
                                    valcomm = CSng(capital2 / 100 * Val(t_comminperc.Text))
                                    capital2 = capital2 - CSng(valcomm)
                                    quote = CSng(capital2 / v_fo(i))
                                    vcapital2 = CSng(capital2)
                                    drawcapital2 = CSng(v_fo(i))
                                    predemai = v_lb(i)

                                    listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))
                                    listr.Items.Add("Capitale investito = " & Format(vcapital2, "#,##0.000"))
                                    listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                    listr.Items.Add("Quote              = " & Format(quote, "#,##0.000"))

                                    minrel = 0
                                End If

                                ' Last fallback: the close is above the combined line itself.
                                If v_fo(i) > v_ddema(i) And openout = 0 Then

                                    openout = 1
                                    v_ope(i) = openout

                                    listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Superamento DEMA -----")
                                    listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                    rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(v_lb(i)))))
                                    capital2 = capital2 + CSng(rendliq)
                                    capital2 = CSng(capital2 - Val(t_comminfisse.Text))
                                    valcomm = CSng(capital2 / 100 * Val(t_comminperc.Text))
                                    capital2 = capital2 - CSng(valcomm)
                                    quote = CSng(capital2 / v_fo(i))
                                    vcapital2 = CSng(capital2)
                                    drawcapital2 = CSng(v_fo(i))
                                    predemai = v_lb(i)

                                    listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))
                                    listr.Items.Add("Capitale investito = " & Format(vcapital2, "#,##0.000"))
                                    listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                    listr.Items.Add("Quote              = " & Format(quote, "#,##0.000"))

                                    minrel = 0
                                End If

                            End If

                        End If

                    End If

                Else

                    ' Invested branch. The position is marked to market each day at quote × close,
                    ' and the running peak close is updated.
                    giorniinv = giorniinv + 1

                    capital2 = CSng(quote * v_fo(i))

                    If drawcapital2 <> 0 And v_fo(i) > drawcapital2 Then drawcapital2 = CSng(v_fo(i))

                    ' Stop loss compares against the invested amount. Example: vcapital2 9980 and
                    ' pstoploss 5 sells when the value falls below 9481.
                    If capital2 < CSng(vcapital2) - (CSng(vcapital2) / 100.0 * pstoploss) Then

                        openout = 0
                        predemai = v_lb(i)
                        v_ope(i) = openout
                        ' Zeroing quote and drawcapital2 makes the trailing-stop test below
                        ' evaluate 0 < 0 and stay false, so one day cannot produce two sales.
                        quote = 0
                        minrel = CSng(v_fo(i))

                        ' Exit costs use the same order as entry: the fixed amount first, then the
                        ' percentage of what remains.
                        capital2 = CSng(capital2 - Val(t_commoutfisse.Text))
                        valcomm = CSng(capital2 / 100 * Val(t_commoutperc.Text))
                        capital2 = capital2 - CSng(valcomm)

                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Vendita Stop Loss -----")
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        cr = capital2 - CSng(vcapital2)
                        cr = CSng(cr / (CSng(vcapital2) / 100.0))
                        listr.Items.Add("Rendimento Operaz. = " & Format(cr, "#,##0.000") & " %")

                        drawcapital2 = 0

                        ' Drawdown is sampled only at sale prices, not at intraday or daily lows
                        ' while invested.
                        If capital2 < maxdrawdown Then maxdrawdown = CSng(capital2)

                    End If

                    ' Trailing stop on the value at the peak close. Example: 100 shares, peak 60
                    ' and trailstopmax 8 sells below 5520.
                    If capital2 < quote * drawcapital2 - (quote * drawcapital2 / 100.0 * trailstopmax) Then

                        openout = 0
                        predemai = v_lb(i)
                        v_ope(i) = openout
                        quote = 0
                        minrel = CSng(v_fo(i))

                        capital2 = CSng(capital2 - Val(t_commoutfisse.Text))
                        valcomm = CSng(capital2 / 100 * Val(t_commoutperc.Text))
                        capital2 = capital2 - CSng(valcomm)

                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Vendita Trailing Stop -----")
                        listr.Items.Add("Massimo Relativo   = " & Format(drawcapital2, "#,##0.000"))
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        cr = capital2 - CSng(vcapital2)
                        cr = CSng(cr / (CSng(vcapital2) / 100.0))
                        listr.Items.Add("Rendimento Operaz. = " & Format(cr, "#,##0.000") & " %")

                        drawcapital2 = 0

                        If capital2 < maxdrawdown Then maxdrawdown = CSng(capital2)

                    End If

                    ' Forced close on data2, needed so the final capital includes exit
                    ' commissions. It fires only if data2 is a loaded date and no stop already
                    ' sold that day. Otherwise the last marked value stands.
                    If v_lb(i) = data2 And openout = 1 Then

                        openout = 0
                        predemai = v_lb(i)
                        v_ope(i) = openout
                        quote = 0
                        capital2 = CSng(capital2 - Val(t_commoutfisse.Text))
                        valcomm = CSng(capital2 / 100 * Val(t_commoutperc.Text))
                        capital2 = capital2 - CSng(valcomm)

                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Vendita virtuale di fine periodo -----")
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        cr = capital2 - CSng(vcapital2)
                        cr = CSng(cr / (CSng(vcapital2) / 100.0))
                        listr.Items.Add("Rendimento Operaz. = " & Format(cr, "#,##0.000") & " %")

                        drawcapital2 = 0

                        If capital2 < maxdrawdown Then maxdrawdown = CSng(capital2)

                    End If

                    ' Records the day's final state: 1 while held, 0 on the day of a sale.
                    v_ope(i) = openout
                End If
            End If
        Next

        ' Cash left idle at the end earns interest up to data2. After the forced close, predemai
        ' equals data2, so this adds nothing.
        If openout = 0 Then

            rendliq = (CSng(capital2 / 100.0 * percliquidita / 365 * DateAndTime.DateDiff(DateInterval.Day, CDate(predemai), CDate(data2))))
            capital2 = capital2 + CSng(rendliq)

            listr.Items.Add("Rend. Liquidità    = " & Format(rendliq, "#,##0.000"))

        End If

        t_capitale2.Text = CStr(capital2)

        ' Returns are percentages of the initial capital. Example: 10000 to 11500 gives 15; a
        ' lowest post-sale value of 9200 gives a drawdown of −8.
        cr = CSng(capital2 - capital1)
        cr = CSng(cr / (capital1 / 100.0))

        maxdrawdown = CSng(maxdrawdown - capital1)
        maxdrawdown = CSng(maxdrawdown / (capital1 / 100.0))

        listr.Items.Add(Format(data2, "dd/MM/yy") & "  ----- Risultati Portafoglio -----")
        listr.Items.Add("Capitale Finale    = " & Format(capital2, "#,##0.000"))
        listr.Items.Add("Rendimento Totale  = " & Format(cr, "#,##0.000") & " %")

        ' Buy-and-hold return from the first to the last close inside the window. The next line
        ' shows how much the strategy beat or lagged it.
        rendtitolo = CSng(((perici - perice) / (perice / 100.0)))
        listr.Items.Add("Rendimento Titolo  = " & Format(rendtitolo, "#,##0.000") & " %")
        listr.Items.Add("Differenza Rend.   = " & Format(cr - rendtitolo, "#,##0.000") & " %")
        listr.Items.Add("Max Drawdown       = " & Format(maxdrawdown, "#,##0.000") & " %")

        ' Share of window days spent in cash. Example: 60 cash and 190 invested gives 24%.
        listr.Items.Add("Perc. Periodo Liq. = " & Format(giornipf / ((giornipf + giorniinv) / 100), "#,##0.000") & " %")

        nomefile = ""
        If Trim(ParametriATT.Ticker6) <> "" Then
            nomefile = Trim(ParametriATT.Ticker6)
        ElseIf Trim(ParametriATT.Ticker3) <> "" Then
            nomefile = Trim(ParametriATT.Ticker3)
        End If

        If numprog = 0 Then
            ' The file name comes from the security name and the window dates. Backtest runs add
            ' the number so rolling windows do not overwrite each other.
            nomefile = path_db & "Export\Ascii\" & Trim(l_nomet.Text) & "_" & Format(data1, "yyMMdd") & "_" & Format(data2, "yyMMdd") & ".dem"
        Else
            nomefile = path_db & "Export\Ascii\" & Trim(l_nomet.Text) & "_Backtest_N" & Format(numprog, "000") & "_" & Format(data1, "yyMMdd") & "_" & Format(data2, "yyMMdd") & ".dem"
        End If

        ' The old file is deleted first, so the append-mode write below leaves only this run's
        ' log.
        If My.Computer.FileSystem.FileExists(nomefile) Then
            Kill(nomefile)
        End If

        testache = ""

        ' Saves every listr line, including the parameter header. Callers clear listr before each
        ' run so one file holds one run.
        For i = 0 To listr.Items.Count - 1
            testache = testache & listr.Items(i).ToString & vbCrLf
        Next

        My.Computer.FileSystem.WriteAllText(nomefile, testache, True)

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Exports all loaded days as comma-separated text, warm-up history included. It must run after
    ''' CalcolaSegnali so the Operazioni column holds the trade flags.
    ''' </summary>
    Private Sub SalvaReport()
        Dim i As Integer
        Dim nomefile As String
        Dim minfog As String

        Cursor.Current = Cursors.WaitCursor

        nomefile = ""
        If Trim(ParametriATT.Ticker6) <> "" Then
            nomefile = Trim(ParametriATT.Ticker6)
        ElseIf Trim(ParametriATT.Ticker3) <> "" Then
            nomefile = Trim(ParametriATT.Ticker3)
        End If

        ' The .ded name uses the form's range fields set by InitDati, not the trimmed loaded
        ' dates.
        nomefile = path_db & "Export\Ascii\" & Trim(l_nomet.Text) & "_" & Format(dataini, "yyMMdd") & "_" & Format(datafin, "yyMMdd") & ".ded"

        If My.Computer.FileSystem.FileExists(nomefile) Then
            Kill(nomefile)
        End If

        minfog = ""

        minfog = "Data,Chiusura,Ema,Dema,DEMA,SMA,Operazioni" & vbCrLf

        For i = 0 To ngiorni - 1
            ' Str always writes a period as the decimal point, so the commas stay unambiguous as
            ' column separators.
            minfog = minfog & Format(v_lb(i), "yyyy/MM/dd") & "," & Trim(Str(v_fo(i))) & "," & Trim(Str(v_ema(i))) & "," & Trim(Str(v_dema(i))) & "," & Trim(Str(v_ddema(i))) & "," & Trim(Str(v_sma(i))) & "," & Trim(Str(v_ope(i))) & vbCrLf
        Next

        My.Computer.FileSystem.WriteAllText(nomefile, minfog, True)

        Cursor.Current = Cursors.Default
    End Sub

    ' ***********************************************************************************************************************
    '                                   Sezione di Codice relativa al Form
    ' ***********************************************************************************************************************

    Private Sub f_DEMA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starting at 0 lets the exit button save and close.
        genera = 0

        c_periodo.Items.Add("1 anno")
        c_periodo.Items.Add("2 anni")
        c_periodo.Items.Add("3 anni")
        c_periodo.Items.Add("4 anni")
        c_periodo.Items.Add("5 anni")
        c_periodo.Items.Add("6 anni")
        c_periodo.Items.Add("7 anni")
        c_periodo.Items.Add("8 anni")
        c_periodo.Items.Add("9 anni")
        c_periodo.Items.Add("10 anni")
        c_periodo.Items.Add("11 anni")
        c_periodo.Items.Add("12 anni")
        c_periodo.Items.Add("13 anni")
        c_periodo.Items.Add("14 anni")
        c_periodo.Items.Add("15 anni")
        c_periodo.Items.Add("16 anni")
        c_periodo.Items.Add("17 anni")
        c_periodo.Items.Add("18 anni")
        c_periodo.Items.Add("19 anni")
        c_periodo.Items.Add("20 anni")
        c_periodo.Items.Add("21 anni")
        c_periodo.Items.Add("22 anni")
        c_periodo.Items.Add("23 anni")
        c_periodo.Items.Add("24 anni")
        c_periodo.Items.Add("25 anni")
        c_periodo.Items.Add("26 anni")
        c_periodo.Items.Add("27 anni")
        c_periodo.Items.Add("28 anni")
        c_periodo.Items.Add("29 anni")
        c_periodo.Items.Add("30 anni")
        ' Index 4 is "5 anni". Setting it fires c_periodo_SelectedIndexChanged before the date
        ' pickers are assigned below, which then overwrite t_data1 anyway.
        c_periodo.SelectedIndex = 4

        c_intervallo.Items.Add("1 mese")
        c_intervallo.Items.Add("2 mesi")
        c_intervallo.Items.Add("3 mesi")
        c_intervallo.Items.Add("4 mesi")
        c_intervallo.Items.Add("5 mesi")
        c_intervallo.Items.Add("6 mesi")
        c_intervallo.Items.Add("7 mesi")
        c_intervallo.Items.Add("8 mesi")
        c_intervallo.Items.Add("9 mesi")
        c_intervallo.Items.Add("10 mesi")
        c_intervallo.Items.Add("11 mesi")
        c_intervallo.Items.Add("12 mesi")
        ' Index 2 is "3 mesi", the default step between rolling backtest windows.
        c_intervallo.SelectedIndex = 2

        dataini = DateAdd(DateInterval.Year, -5, Now.Date)
        datafin = Now.Date
        periodotest = c_periodo.SelectedIndex
        intervallo = c_intervallo.SelectedIndex

        ' With no security selected yet, the chooser dialog is shown before the parameters are
        ' read for rntitolo.
        If rntitolo = 0 Then
            f_scegli.ShowDialog()
        End If

        ParametriATT = ReadParTitolo(rntitolo)

        Me.Text = "Analisi e Backtest DEMA del Titolo " & ParametriATT.Nome & " ..."

        l_nomet.Text = ParametriATT.Nome
        ggdema = ParametriATT.GGBaseDEMA
        ggsma = ParametriATT.GGBaseSMA
        pstoploss = ParametriATT.DemaSL
        trailstopmax = ParametriATT.DemaTRSL
        percminimo = ParametriATT.DemaPercMin
        percdeltaminsma = ParametriATT.DemaPercDelta
        percsupersma = ParametriATT.DemaPercSupSma
        percliquidita = ParametriATT.DemaPercLiquid
        comminfixed = ParametriATT.TSCommissInFisse
        comminperc = ParametriATT.TSCommissInPerc
        commoutfixed = ParametriATT.TSCommissOutFisse
        commoutperc = ParametriATT.TSCommissOutPerc
        ' Initial capital is not stored with the security; each load starts from 10000.
        capital1 = 10000
        capital2 = 0

        t_data1.Value = CDate(dataini)
        t_data2.Value = CDate(datafin)
        t_dema.Text = CStr(ggdema)
        t_sma.Text = CStr(ggsma)
        t_stoploss.Text = CStr(pstoploss)
        t_trailingstop.Text = CStr(trailstopmax)
        t_percminimo.Text = CStr(percminimo)
        t_deltaperminimo.Text = CStr(percdeltaminsma)
        t_superamsma.Text = CStr(percsupersma)
        t_percliquid.Text = CStr(percliquidita)
        t_comminfisse.Text = CStr(comminfixed)
        t_comminperc.Text = CStr(comminperc)
        t_commoutfisse.Text = CStr(commoutfixed)
        t_commoutperc.Text = CStr(commoutperc)
        t_capitale.Text = CStr(capital1)
        t_capitale2.Text = CStr(capital2)

        ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0
    End Sub

    ''' <summary>
    ''' Copies the report text line by line through the list's selected item. The clipboard text is
    ''' replaced on each pass, so it ends with the whole report.
    ''' </summary>
    Private Sub CopiaReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaReport.Click
        Dim i As Integer
        Dim minfog As String

        Clipboard.Clear()

        minfog = ""

        For i = 0 To listr.Items.Count - 1
            listr.SelectedIndex = i
            minfog = minfog & listr.Text & vbCrLf
            Clipboard.SetText(minfog, TextDataFormat.UnicodeText)
        Next

    End Sub

    Private Sub c_periodo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        c_periodo.SelectedIndexChanged

        ' Sets the start date to index+1 years before the current end date. Example: index 4 gives
        ' five years earlier.
        t_data1.Value = CDate(DateAdd("yyyy", 0 - (c_periodo.SelectedIndex + 1), t_data2.Value))

    End Sub

    ''' <summary>
    ''' Saves the current parameters to the outgoing security, lets the user choose another, and
    ''' then reloads that security's parameters.
    ''' </summary>
    Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        scegli.Click

        listr.Items.Clear()
        applicaval_Click(Nothing, Nothing)
        f_scegli.ShowDialog()

        ParametriATT = ReadParTitolo(rntitolo)
        Me.Text = "Analisi e Backtest DEMA del Titolo " & ParametriATT.Nome & " ..."
        l_nomet.Text = ParametriATT.Nome
        ' Only the average lengths and commissions are refreshed here. Stop, trailing and
        ' percentage fields keep their current text, and applicaval_Click will later save that
        ' text to the new security.
        ggdema = ParametriATT.GGBaseDEMA
        ggsma = ParametriATT.GGBaseSMA
        comminfixed = ParametriATT.TSCommissInFisse
        comminperc = ParametriATT.TSCommissInPerc
        commoutfixed = ParametriATT.TSCommissOutFisse
        commoutperc = ParametriATT.TSCommissOutPerc

        t_dema.Text = CStr(ggdema)
        t_sma.Text = CStr(ggsma)
        t_comminfisse.Text = CStr(comminfixed)
        t_comminperc.Text = CStr(comminperc)
        t_commoutfisse.Text = CStr(commoutfixed)
        t_commoutperc.Text = CStr(commoutperc)

        ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0

    End Sub

    ''' <summary>
    ''' Rolling backtest. The series is loaded once for the full form range, then fixed five-year
    ''' windows start every (c_intervallo index + 1) months. Windows ending after datafin are
    ''' skipped. Example: 2010-01-01 to 2020-01-01 with a 3-month step runs windows starting at
    ''' months 0, 3 … 60, which is 21 runs.
    ''' </summary>
    Private Sub ricors_Click(sender As System.Object, e As System.EventArgs) Handles ricors.Click

        Dim i, j, miod As Integer
        Dim inifor, finfor As Object

        listr.Items.Clear()

        InitDati()

        ' DateDiff by month counts month boundaries crossed and bounds the loop over window
        ' starts.
        miod = CInt(DateAndTime.DateDiff(DateInterval.Month, CDate(dataini), CDate(datafin)))

        j = 0
        For i = 0 To miod - 1 Step c_intervallo.SelectedIndex + 1
            inifor = DateAdd(DateInterval.Month, i, CDate(dataini))
            ' The window length is fixed at five years, whatever c_periodo shows. A finfor that
            ' falls on a non-trading day never triggers the forced end-of-period sale.
            finfor = DateAdd(DateInterval.Year, 5, CDate(inifor))

            If finfor <= datafin Then
                ' listr is cleared per window so each numbered .dem file holds one run; the screen
                ' keeps only the last.
                listr.Items.Clear()
                j = j + 1
                CalcolaSegnali(inifor, finfor, j)
            End If
        Next

    End Sub

    ' ***********************************************************************************************************************
    '                      Sezione di Codice relativa ai PULSANTI dell'interfaccia grafica
    ' ***********************************************************************************************************************
    Private Sub calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calc.Click

        ' The order is required: InitDati fills the arrays, CalcolaSegnali writes v_ope into them,
        ' and SalvaReport exports both.
        listr.Items.Clear()

        InitDati()
        CalcolaSegnali(dataini, datafin, 0)
        SalvaReport()
    End Sub

    ''' <summary>
    ''' Writes the current text box values to the Titoli row of the current security. OleDb binds
    ''' "?" placeholders by position, so the AddWithValue order must match the SET list; the
    ''' parameter names are ignored.
    ''' </summary>
    Private Sub applicaval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles applicaval.Click
        Dim mdbcomm As New OleDbCommand()

        With mdbcomm
            .Connection = DBConnessione2
            .CommandType = CommandType.Text

            .CommandText = "UPDATE Titoli SET TSCommissInFisse=?, TSCommissInPerc=?, TSCommissOutFisse=?, TSCommissOutPerc=?, GGBaseDEMA=?, GGBaseSMA=?, DemaSL=?, DemaTRSL=?, DemaPercMin=?, DemaPercDelta=?, DemaPercSupSma=?, DemaPercLiquid=? WHERE RN=" & Trim(Str(rntitolo))
            .Parameters.AddWithValue("@TSCommissInFisse", Val(t_comminfisse.Text))
            .Parameters.AddWithValue("@TSCommissInPerc", Val(t_comminperc.Text))
            .Parameters.AddWithValue("@TSCommissOutFisse", Val(t_commoutfisse.Text))
            .Parameters.AddWithValue("@TSCommissOutPerc", Val(t_commoutperc.Text))
            .Parameters.AddWithValue("@GGBaseDEMA", Val(t_dema.Text))
            .Parameters.AddWithValue("@GGBaseSMA", Val(t_sma.Text))
            .Parameters.AddWithValue("@DemaSL", Val(t_stoploss.Text))
            .Parameters.AddWithValue("@DemaTRSL", Val(t_trailingstop.Text))
            .Parameters.AddWithValue("@DemaPercMin", Val(t_percminimo.Text))
            .Parameters.AddWithValue("@DemaPercDelta", Val(t_deltaperminimo.Text))
            .Parameters.AddWithValue("@DemaPercSupSma", Val(t_superamsma.Text))
            .Parameters.AddWithValue("@DemaPercLiquid", Val(t_percliquid.Text))

            .ExecuteNonQuery()
        End With
        mdbcomm = Nothing

    End Sub

End Class
