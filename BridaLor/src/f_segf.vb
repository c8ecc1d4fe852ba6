''' <summary>
''' Shows the securities of the selected portfolio in a grid and computes technical signals for each
''' one. LoadGrid queries the portfolio's securities, with placeholder columns for the results.
''' ElabGrid then reads each security's closing prices over a three-year window ending at the chosen
''' date and computes RSI, ROC, MACD, a cycle track (PC), a stochastic oscillator and a two-average
''' crossover. It writes text labels, colours, arrow images and "0"/"1"/"2" flags into the grid.
''' EsportaHtlm later reads those flags to build an HTML report. The rows must be loaded before they
''' can be computed, and the shared rntitolo is saved and restored around the per-row loop.
''' </summary>
Public Class f_segf

    Dim DBComandoTmp As OleDb.OleDbCommand
    ''' <summary>
    ''' Adapter and dataset behind the grid. The grid's DataSource is the "Titoli" table inside
    ''' DBResultTmp, so every value ElabGrid writes to a cell goes into that table. LoadGrid
    ''' replaces both objects on each reload, and FormClosed releases them.
    ''' </summary>
    Dim DBAdapterTmp As OleDb.OleDbDataAdapter
    Dim DBResultTmp As DataSet

    ''' <summary>
    ''' Per-bar dates for the current security. Like the other v_ arrays, it is resized by ReDim to
    ''' nbead+1 slots and filled from index 1, oldest first, so index nbead is the most recent bar
    ''' and index 0 keeps its default value.
    ''' </summary>
    Dim v_data() As Object
    ''' <summary>
    ''' Closing prices, one per bar in ascending date order. Every indicator in ElabGrid is computed
    ''' from this array alone, so highs and lows never enter the calculations.
    ''' </summary>
    Dim v_chiu() As Single
    ''' <summary>
    ''' Per-bar values copied from the Differenza column of Valori.
    ''' </summary>
    Dim v_diff() As Single
    ''' <summary>
    ''' Working series for whichever indicator ElabGrid is computing. It is overwritten in turn by
    ''' RSI, ROC, MACD, PC and stochastic, so each block must finish with its own values before the
    ''' next block starts writing.
    ''' </summary>
    Dim v_ind() As Single
    ''' <summary>
    ''' Signal line paired with v_ind: an exponential average of the current indicator. It is
    ''' rebuilt for each indicator and compared with v_ind on the last two bars to detect
    ''' crossovers.
    ''' </summary>
    Dim v_indm() As Single
    ''' <summary>
    ''' Scratch series: the slow MACD average, then the raw stochastic %K, then the first
    ''' primary-system average. Each use fills it completely before reading it back.
    ''' </summary>
    Dim v_mm1() As Single
    ''' <summary>
    ''' Scratch series: the fast MACD average, later the second primary-system average.
    ''' </summary>
    Dim v_mm2() As Single
    Dim v_mm3() As Single
    ''' <summary>
    ''' Primary trading-system state per bar: -1 during the warm-up bars, 1 on a bar where the first
    ''' average crosses above the second, 2 on a bar where it crosses below, and 0 elsewhere.
    ''' </summary>
    Dim v_sts() As Integer
    Dim sortdir As Integer
    ''' <summary>
    ''' Guard for the one-time load in Activated. Load sets it to 0; after the first activation it
    ''' becomes -1. Integer Not is bitwise, so Not 0 = -1 (true) and Not -1 = 0 (false).
    ''' </summary>
    Dim noloadgr As Integer


    ''' <summary>
    ''' Recomputes the indicators for the rows already in the grid without querying the portfolio
    ''' again. The timer and the load paths reuse this handler.
    ''' </summary>
    Private Sub aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiorna.Click
        ElabGrid()
    End Sub

    ''' <summary>
    ''' Each tick runs the same recomputation as the button, at the interval chosen in
    ''' refreshlab_Click.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        aggiorna_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Starts the periodic refresh. The prompt proposes the last interval, or 45 seconds when none
    ''' has been set yet. An out-of-range answer gets one more prompt, and whatever follows is
    ''' clamped.
    ''' </summary>
    Private Sub refreshlab_Click(sender As Object, e As EventArgs) Handles refreshlab.Click
        Dim scsec As String = Trim(Str(nsecscan))
        If nsecscan = 0 Then scsec = "45"
        scsec = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", scsec)
        ' Val returns 0 for non-numeric text or for the empty string a cancelled InputBox returns,
        ' so such answers fall into the retry prompt.
        If Val(scsec) < 5 Or Val(scsec) > 60 Then
            scsec = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", scsec)
        End If
        ' Clamping after the second prompt bounds the result whatever the user types: "3" becomes
        ' 5, "90" becomes 60, and "abc" gives Val 0 and becomes 5.
        nsecscan = Val(scsec)
        If nsecscan < 5 Then nsecscan = 5
        If nsecscan > 60 Then nsecscan = 60
        ' Timer intervals are in milliseconds, so 45 seconds gives 45000.
        timer1.Interval = nsecscan * 1000
        ' Swaps the start and stop controls, so only the action that applies to the current timer
        ' state is offered.
        refreshlab.Visible = False
        stopagg.Visible = True
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops the cycle and restores the start control. nsecscan is left unchanged, so the next
    ''' start proposes the same interval.
    ''' </summary>
    Private Sub stopagg_Click(sender As Object, e As EventArgs) Handles stopagg.Click
        refreshlab.Visible = True
        stopagg.Visible = False
        timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so noloadgr limits the automatic load to
    ''' the first activation. If no portfolio is chosen yet, the picker opens. If it still returns
    ''' 0, nothing loads and the guard is set anyway, so later activations do not prompt again; the
    ''' scegli button stays available.
    ''' </summary>
    Private Sub f_segf_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Not noloadgr Then
            If rnportafoglio = 0 Then
                f_openport.ShowDialog()
            End If
            If rnportafoglio <> 0 Then
                l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
                ' LoadGrid must run before the recomputation, because ElabGrid only works on rows
                ' that are already in the grid.
                LoadGrid()
                aggiorna_Click(Nothing, Nothing)
            End If
            noloadgr = -1
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared ascan value and releases the grid's adapter and dataset when the form
    ''' closes.
    ''' </summary>
    Private Sub f_segf_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ascan = 0

        DBResultTmp = Nothing
        DBAdapterTmp = Nothing

    End Sub

    Private Sub f_segf_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The two note checkboxes become visible only for one specific value of utente. They are
        ' checked for every user, so when they stay hidden the export always includes both sets of
        ' notes.
        If utente = "Mario Rossi" Then
            ck_note.Visible = True
            ck_note2.Visible = True
        End If
        ck_note.CheckState = CheckState.Checked
        ck_note2.CheckState = CheckState.Checked
        ' Arms the one-time load in Activated, which runs after Load.
        noloadgr = 0

        ' The chosen date is the last day of the price window in ElabGrid, so by default the
        ' latest bar is today's or the most recent one before it.
        t_dt1.Value = Now.Date

    End Sub

    ''' <summary>
    ''' Reloads the portfolio's securities into the grid and sets its headers, formats and widths.
    ''' Each call builds a new adapter and dataset, so values computed earlier are discarded until
    ''' ElabGrid runs again.
    ''' </summary>
    Sub LoadGrid()

        Cursor.Current = Cursors.WaitCursor


        ' Unbinding and hiding the grid while it is rebuilt avoids repainting it for each of the
        ' column changes that follow.
        DataGridView1.DataSource = Nothing
        DataGridView1.Visible = False

        ' The constant expressions (' ' AS DataVal, CDBL(0.0) AS Valore, the ' ' indicator texts,
        ' the '0' flags) give the table writable columns of the right type for ElabGrid to fill.
        ' The portfolio number is concatenated directly into the WHERE clause, and ORDER BY NP
        ' sets the initial row order that the export's grouping follows.
        cmdsql = "SELECT TitoliPortafoglio.NP, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, ' ' AS DataVal, CDBL(0.0) AS Valore, CDBL(0.0) AS Diff, " & _
            "' ' AS RSI, ' ' AS ROC, ' ' AS MACD, ' ' AS PC, ' ' AS Stok, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RN, Titoli.FlagTrading, Titoli.OperativitaBreve, Titoli.NoteBreve, Titoli.OperativitaLungo, Titoli.NoteLungo, Titoli.Ticker1, " & _
            "'0' AS Irsi, '0' AS Iroc, '0' AS Imacd, '0' AS Ipc, '0' AS Istok, '0' AS Its " & _
            "FROM Titoli INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo WHERE (((TitoliPortafoglio.RNPortafoglio)=" & rnportafoglio & ")) ORDER BY TitoliPortafoglio.NP"

        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet()
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")

        ' The column indices below line up with the query fields when the seven columns 0-6 come
        ' first. Query field k then appears at grid index k+7: NP (k=0) at 7, RNTitolo (k=13) at
        ' 20, and the flags Irsi..Its (k=21-26) at 28-33.
        DataGridView1.DataSource = DBResultTmp.Tables("Titoli")

        DataGridView1.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Valore shows three decimals and Diff.% two. Only the display changes; the stored Double
        ' keeps its full value.
        DataGridView1.Columns(12).DefaultCellStyle.Format = "0.000"
        DataGridView1.Columns(13).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Hides the keys, the trading flag and the six signal flags. They stay in the table
        ' because ElabGrid reads RNTitolo from column 20 and EsportaHtlm reads the flags from
        ' columns 28-33.
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(19).Visible = False
        DataGridView1.Columns(20).Visible = False
        DataGridView1.Columns(21).Visible = False
        DataGridView1.Columns(22).Visible = False
        DataGridView1.Columns(28).Visible = False
        DataGridView1.Columns(29).Visible = False
        DataGridView1.Columns(30).Visible = False
        DataGridView1.Columns(31).Visible = False
        DataGridView1.Columns(32).Visible = False
        DataGridView1.Columns(33).Visible = False

        ' Columns 1-6 are the image columns that hold the crossover arrows. Their headers name the
        ' indicator each arrow belongs to, with TS for the primary system.
        DataGridView1.Columns(1).HeaderCell.Value = "RSI"
        DataGridView1.Columns(2).HeaderCell.Value = "ROC"
        DataGridView1.Columns(3).HeaderCell.Value = "MACD"
        DataGridView1.Columns(4).HeaderCell.Value = "PC"
        DataGridView1.Columns(5).HeaderCell.Value = "Stok"
        DataGridView1.Columns(6).HeaderCell.Value = "TS"

        DataGridView1.Columns(11).HeaderCell.Value = "Data"
        DataGridView1.Columns(12).HeaderCell.Value = "Valore"
        DataGridView1.Columns(13).HeaderCell.Value = "Diff.%"
        DataGridView1.Columns(14).HeaderCell.Value = "RSI"
        DataGridView1.Columns(15).HeaderCell.Value = "ROC"
        DataGridView1.Columns(16).HeaderCell.Value = "MACD"
        DataGridView1.Columns(17).HeaderCell.Value = "PC"
        DataGridView1.Columns(18).HeaderCell.Value = "Stok"

        DataGridView1.Columns(23).HeaderCell.Value = "Operatività a Breve"
        DataGridView1.Columns(24).HeaderCell.Value = "Note di Breve Periodo"
        DataGridView1.Columns(25).HeaderCell.Value = "Operatività a Lungo"
        DataGridView1.Columns(26).HeaderCell.Value = "Note di Lungo Periodo"
        DataGridView1.Columns(27).HeaderCell.Value = "Ticker1"


        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 30
        DataGridView1.Columns(2).Width = 30
        DataGridView1.Columns(3).Width = 30
        DataGridView1.Columns(4).Width = 30
        DataGridView1.Columns(5).Width = 30
        DataGridView1.Columns(6).Width = 30
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 50
        DataGridView1.Columns(9).Width = 70
        DataGridView1.Columns(10).Width = 140
        DataGridView1.Columns(11).Width = 70
        DataGridView1.Columns(12).Width = 60
        DataGridView1.Columns(13).Width = 40
        DataGridView1.Columns(14).Width = 60
        DataGridView1.Columns(15).Width = 60
        DataGridView1.Columns(16).Width = 60
        DataGridView1.Columns(17).Width = 60
        DataGridView1.Columns(18).Width = 60
        DataGridView1.Columns(23).Width = 120
        DataGridView1.Columns(24).Width = 230
        DataGridView1.Columns(25).Width = 120
        DataGridView1.Columns(26).Width = 230
        DataGridView1.Columns(27).Width = 100


        DataGridView1.Visible = True

        ' The count shown is RowCount minus one. ElabGrid replaces this label with the plain text
        ' as soon as it runs.
        If DataGridView1.RowCount > 0 Then
            l_titoli.Text = "Lista dei Titoli Selezionati (" & Trim(Str(DataGridView1.RowCount - 1)) & "):"
        Else
            l_titoli.Text = "Lista dei Titoli Selezionati:"
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lets the user switch portfolio. The grid is reloaded and recomputed straight after the
    ''' picker closes, even if the selection did not change.
    ''' </summary>
    Private Sub scegli_Click(sender As Object, e As EventArgs) Handles scegli.Click

        f_openport.ShowDialog()

        LoadGrid()

        aggiorna_Click(Nothing, Nothing)

        ' The label is read from the preferences after the picker has run, so it shows the
        ' portfolio name the picker left there.
        l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio

    End Sub

    ''' <summary>
    ''' Recomputes every grid row from its stored price history. For each row it reads the
    ''' security's parameters and closes, fills the date, price and daily-change cells, then runs
    ''' the indicator blocks in a fixed order because they share the v_ arrays. Each block labels
    ''' the latest value and, when the secondary system is enabled, marks a crossover of indicator
    ''' and signal on the last bar with an image and a flag.
    ''' </summary>
    Public Sub ElabGrid()

        Cursor.Current = Cursors.WaitCursor

        Dim bm As System.Drawing.Bitmap
        Dim cell As DataGridViewImageCell
        Dim i As Integer

        ' rntitolo is a shared value that the loop overwrites for each row. It is saved here and
        ' restored at the end so that callers see the same selected security as before.
        Dim rntitlocal As Long = rntitolo

        l_titoli.Text = "Lista dei Titoli Selezionati:"

        ' Runs when the grid has rows.
        If DataGridView1.RowCount > 0 Then

            ' The loop covers every row index, including the last one. The clearing step below is
            ' guarded by IsNewRow, but the rest of the body runs for every index.
            For r As Integer = 0 To (DataGridView1.RowCount - 1)

                Dim DbaTmp As OleDb.OleDbDataAdapter
                Dim DbCmdTmp As OleDb.OleDbCommand
                Dim DbrTmp As DataSet
                Dim RwTmp As DataRow
                Dim var3 As Single
                Dim BMax As Single
                Dim BMin As Single
                Dim idx As Integer
                Dim nbead As Long
                Dim Flip As Integer

                ' Column 20 holds RNTitolo, which keys both the parameter lookup and the price
                ' query.
                rntitolo = DataGridView1(20, r).Value

                ' Clears the signal images 1 to 6 and the flags 28 to 33 before this run sets them.
                If Not DataGridView1.Rows(r).IsNewRow Then
                    For c As Integer = 1 To 6
                        ' Each run assigns fresh bitmaps from My.Resources, so the previous images
                        ' are disposed before being replaced. Otherwise every timer cycle would
                        ' leave six images per row undisposed. The flag offset maps image column c
                        ' to flag column c+27, so 1 goes to 28 and 6 to 33.
                        If TypeOf DataGridView1(c, r).Value Is System.Drawing.Image Then DirectCast(DataGridView1(c, r).Value, System.Drawing.Image).Dispose()
                        DataGridView1(c, r).Value = Nothing
                        DataGridView1(c + 27, r).Value = "0"
                    Next
                End If
                ' Periods, thresholds and switches for this security drive every block below. The
                ' GG fields set window lengths, and the TSSec fields set the percentage thresholds
                ' for the secondary arrows.
                Dim tparam As StructParamAT = ReadParTitolo(rntitolo)

                ' Read Data of Minimum Date
                Dim DataMin As Object = DateAdd("yyyy", -3, t_dt1.Value)
                Dim DataMed As Object = t_dt1.Value

                ' The dates go into #...# literals in MM/dd/yyyy order, the form Jet/Access SQL
                ' reads as month/day regardless of the machine's locale. Ascending order by date
                ' is what lets index nbead stand for the latest close.
                cmdsql = "SELECT Valori.Data, Valori.Apertura, Valori.Minimo, Valori.Massimo, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.RNTitolo FROM Valori " & _
                "WHERE Valori.Data>=#" & Format(DataMin, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(DataMed, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data "

                DbCmdTmp = New OleDb.OleDbCommand()
                With DbCmdTmp
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With

                DbaTmp = New OleDb.OleDbDataAdapter()
                DbaTmp.SelectCommand = DbCmdTmp

                DbrTmp = New DataSet()
                DbaTmp.Fill(DbrTmp)

                ' A security with no prices in the window skips every calculation. Its images and
                ' flags stay cleared, and the other cells keep whatever they held before.
                If Not DbrTmp.Tables(0).Rows.Count = 0 Then

                    nbead = DbrTmp.Tables(0).Rows.Count

                    ' ReDim(n) in VB gives indices 0..n, so 750 price rows make 751 slots, with
                    ' 1..750 used and slot 0 left at its default.
                    ReDim v_data(nbead)
                    ReDim v_chiu(nbead)
                    ReDim v_diff(nbead)
                    ReDim v_ind(nbead)
                    ReDim v_indm(nbead)
                    ReDim v_mm1(nbead)
                    ReDim v_mm2(nbead)
                    ReDim v_mm3(nbead)
                    ReDim v_sts(nbead)

                    idx = 1

                    ' Copies the rows into the 1-based arrays. Item(0) is Data, Item(4) Chiusura
                    ' and Item(6) Differenza, following the SELECT list.
                    For Each RwTmp In DbrTmp.Tables(0).Rows

                        v_data(idx) = RwTmp.Item(0)
                        v_chiu(idx) = RwTmp.Item(4)
                        v_diff(idx) = RwTmp.Item(6)

                        If v_chiu(idx) < BMin And v_chiu(idx) <> 0 Then
                            BMin = v_chiu(idx)
                        End If

                        If v_chiu(idx) > BMax Then
                            BMax = v_chiu(idx)
                        End If

                        idx = idx + 1

                    Next

                    ' The last bar supplies the displayed date and value. The pale-yellow back
                    ' colour marks cells filled by this method.
                    DataGridView1(11, r).Value = v_data(nbead)
                    DataGridView1(11, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)

                    DataGridView1(12, r).Value = v_chiu(nbead)
                    DataGridView1(12, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)

                    Dim ValT As Single = v_chiu(nbead)
                    Dim ValY As Single
                    ' With a single price row there is no previous close. ValY is then 0, and the
                    ' change below falls back to 0.
                    If nbead > 1 Then ValY = v_chiu(nbead - 1) Else ValY = 0
                    Dim Diff1 As Single

                    ' The daily change is the percent move from the previous close. For example,
                    ' 10.00 to 10.50 gives (10.5/10 - 1) * 100 = 5. A zero on either side yields 0
                    ' instead of a division by zero or a -100.
                    If ValY <> 0 And ValT <> 0 Then
                        Diff1 = (ValT / ValY - 1) * 100
                    Else
                        Diff1 = 0
                    End If

                    DataGridView1(13, r).Value = Diff1

                    ' Colours by sign: aqua for a rise, light salmon for a fall, pale green for no
                    ' change.
                    If DataGridView1(13, r).Value > 0 Then
                        DataGridView1(13, r).Style.BackColor = Color.Aqua
                    Else
                        If DataGridView1(13, r).Value < 0 Then
                            DataGridView1(13, r).Style.BackColor = Color.LightSalmon
                        Else
                            If DataGridView1(13, r).Value = 0 Then
                                DataGridView1(13, r).Style.BackColor = Color.PaleGreen
                            End If
                        End If
                    End If

                    ' Calcola indicatori RSI
                    For idx = 1 To nbead
                        ' RSI over the last GGBaseRSI changes: gains go into Inc and losses into
                        ' Dec, and RSI = 100 - 100/(1 + Inc/Dec). With a 14-bar window, Inc = 6
                        ' and Dec = 3 give 100 - 100/3 ≈ 66.7. A window of only gains gives 100,
                        ' only losses 0, and no movement 50. Bars up to the period length stay at
                        ' 0.
                        If idx > tparam.GGBaseRSI Then
                            Dim Inc As Single = 0
                            Dim Dec As Single = 0
                            For i = 1 To tparam.GGBaseRSI
                                ' The offsets walk the window from idx-GG+1 to idx, each time
                                ' comparing a close with the one before. For idx = 15 and GG = 14,
                                ' the pairs run from (2,1) to (15,14).
                                If v_chiu(idx - tparam.GGBaseRSI + i) - v_chiu(idx - tparam.GGBaseRSI + i - 1) > 0 Then
                                    Inc = Inc + (v_chiu(idx - tparam.GGBaseRSI + i) - v_chiu(idx - tparam.GGBaseRSI + i - 1))
                                ElseIf v_chiu(idx - tparam.GGBaseRSI + i) - v_chiu(idx - tparam.GGBaseRSI + i - 1) < 0 Then
                                    Dec = Dec + Math.Abs(v_chiu(idx - tparam.GGBaseRSI + i) - v_chiu(idx - tparam.GGBaseRSI + i - 1))
                                End If
                            Next
                            If Inc <> 0 And Dec = 0 Then
                                v_ind(idx) = 100
                            ElseIf Inc = 0 And Dec <> 0 Then
                                v_ind(idx) = 0
                            ElseIf Inc <> 0 And Dec <> 0 Then
                                v_ind(idx) = 100 - (100 / (1 + (Inc / Dec)))
                            ElseIf Inc = 0 And Dec = 0 Then
                                v_ind(idx) = 50
                            End If
                        Else
                            v_ind(idx) = 0
                        End If
                    Next

                    ' The four ranges cover every value: 20 or below is Ipervend., 80 or above is
                    ' Ipercompr., 50 up to 80 is Comprato, and between 20 and 50 is Venduto.
                    If v_ind(nbead) <= 20 Then
                        DataGridView1(14, r).Style.BackColor = Color.LightSalmon
                        DataGridView1(14, r).Value = "Ipervend."
                    ElseIf v_ind(nbead) >= 80 Then
                        DataGridView1(14, r).Style.BackColor = Color.Aqua
                        DataGridView1(14, r).Value = "Ipercompr."
                    ElseIf v_ind(nbead) >= 50 And v_ind(nbead) < 80 Then
                        DataGridView1(14, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(14, r).Value = "Comprato"
                    ElseIf v_ind(nbead) < 50 And v_ind(nbead) > 20 Then
                        DataGridView1(14, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(14, r).Value = "Venduto"
                    End If

                    ' Builds the signal line with a period of N = GGMediaMRSI. Bars before N copy
                    ' v_ind(1). Bar N is seeded with the simple mean of v_ind(1..N), which
                    ' includes the zero warm-up RSI values. Later bars use an EMA with alpha
                    ' 2/(N+1). For N = 9, alpha = 0.2, so each value is 0.2*RSI + 0.8*previous.
                    For idx = 1 To nbead
                        If idx > (tparam.GGMediaMRSI - 1) Then
                            If idx = tparam.GGMediaMRSI Then
                                var3 = 0
                                For i = 1 To tparam.GGMediaMRSI
                                    var3 = var3 + v_ind(i)
                                Next
                                var3 = var3 / tparam.GGMediaMRSI
                                v_indm(idx) = var3
                            Else
                                var3 = 2 / (tparam.GGMediaMRSI + 1)
                                v_indm(idx) = var3 * v_ind(idx) + (1 - var3) * v_indm(idx - 1)
                            End If
                        Else
                            v_indm(idx) = v_ind(1)
                        End If
                    Next

                    ' The indicator chosen as the preferred trading system gets a pink image cell;
                    ' the others get light cyan.
                    If tparam.PreferenzaTS = "RSI" Then
                        DataGridView1(1, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                    Else
                        DataGridView1(1, r).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                    End If

                    ' A crossover on the last bar sets an arrow when the secondary system is
                    ' enabled. Indicator rising through its signal gives sup2 and flag "1";
                    ' falling through gives giup2 and flag "2". Both images come from the
                    ' program's resources. When nbead is 1, index 0 takes part in the comparison;
                    ' it holds the default 0.
                    If tparam.AttivazioneTSSec Then
                        If v_ind(nbead - 1) < v_indm(nbead - 1) And v_ind(nbead) > v_indm(nbead) Then
                            ' The crossover counts only away from the middle: the signal must be
                            ' at least 50 + p/2, or RSI at most 50 - p/2, where p is
                            ' TSSecSogliaPercRSI. With p = 40 that means a signal of 70 or more,
                            ' or an RSI of 30 or less.
                            If Math.Abs(v_indm(nbead)) >= 50 + (tparam.TSSecSogliaPercRSI / 100) * 50 Or Math.Abs(v_ind(nbead)) <= 50 - (tparam.TSSecSogliaPercRSI / 100) * 50 Then
                                bm = My.Resources.sup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(1), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(28, r).Value = "1"
                            End If
                        ElseIf v_ind(nbead - 1) > v_indm(nbead - 1) And v_ind(nbead) < v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= 50 + (tparam.TSSecSogliaPercRSI / 100) * 50 Or Math.Abs(v_ind(nbead)) <= 50 - (tparam.TSSecSogliaPercRSI / 100) * 50 Then
                                bm = My.Resources.giup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(1), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(28, r).Value = "2"
                            End If
                        End If
                    End If

                    ' Calcola indicatori ROC

                    BMin = 100000000
                    BMax = 0

                    For idx = 1 To nbead
                        If idx > tparam.GGBaseROC Then
                            ' ROC is the percent change over GGBaseROC bars. For example, a close
                            ' of 110 against 100 ten bars earlier gives 10. The first GGBaseROC
                            ' bars are set to 0, and the range scan ignores them through the <> 0
                            ' test.
                            v_ind(idx) = 100 * (v_chiu(idx) - v_chiu(idx - tparam.GGBaseROC)) / v_chiu(idx - tparam.GGBaseROC)
                        Else
                            v_ind(idx) = 0
                        End If
                        If v_ind(idx) < BMin And v_ind(idx) <> 0 Then
                            BMin = v_ind(idx)
                        End If
                        If v_ind(idx) > BMax Then
                            BMax = v_ind(idx)
                        End If
                    Next

                    ' The labels are relative to this security's own history. With BMin = -15 and
                    ' BMax = 12, the cutoffs are -10 and 8: -10 or below is Ipervend., 8 or above
                    ' Ipercompr., 0 up to 8 Comprato, and between -10 and 0 Venduto.
                    If v_ind(nbead) <= (BMin * 2 / 3) Then
                        DataGridView1(15, r).Style.BackColor = Color.LightSalmon
                        DataGridView1(15, r).Value = "Ipervend."
                    ElseIf v_ind(nbead) >= (BMax * 2 / 3) Then
                        DataGridView1(15, r).Style.BackColor = Color.Aqua
                        DataGridView1(15, r).Value = "Ipercompr."
                    ElseIf v_ind(nbead) >= 0 And v_ind(nbead) < (BMax * 2 / 3) Then
                        DataGridView1(15, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(15, r).Value = "Comprato"
                    ElseIf v_ind(nbead) < 0 And v_ind(nbead) > (BMin * 2 / 3) Then
                        DataGridView1(15, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(15, r).Value = "Venduto"
                    End If

                    ' The same seeded EMA signal as for RSI, with period GGMediaMROC. The range
                    ' scan continues over the signal values without a reset, so BMin and BMax end
                    ' up covering both the indicator and its signal.
                    For idx = 1 To nbead
                        If idx > (tparam.GGMediaMROC - 1) Then
                            If idx = tparam.GGMediaMROC Then
                                var3 = 0
                                For i = 1 To tparam.GGMediaMROC
                                    var3 = var3 + v_ind(i)
                                Next
                                var3 = var3 / tparam.GGMediaMROC
                                v_indm(idx) = var3
                            Else
                                var3 = 2 / (tparam.GGMediaMROC + 1)
                                v_indm(idx) = var3 * v_ind(idx) + (1 - var3) * v_indm(idx - 1)
                            End If
                        Else
                            v_indm(idx) = v_ind(1)
                        End If
                        If v_indm(idx) < BMin And v_indm(idx) <> 0 Then
                            BMin = v_indm(idx)
                        End If
                        If v_indm(idx) > BMax Then
                            BMax = v_indm(idx)
                        End If
                    Next

                    If tparam.PreferenzaTS = "ROC" Then
                        DataGridView1(2, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                    Else
                        DataGridView1(2, r).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                    End If

                    If tparam.AttivazioneTSSec Then
                        If v_ind(nbead - 1) < v_indm(nbead - 1) And v_ind(nbead) > v_indm(nbead) Then
                            ' The arrow requires the signal's magnitude to reach
                            ' TSSecSogliaPercROC percent of the widest positive value seen. With p
                            ' = 50 and BMax = 12, |signal| must be at least 6.
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercROC / 100) * BMax Then
                                bm = My.Resources.sup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(2), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(29, r).Value = "1"
                            End If
                        ElseIf v_ind(nbead - 1) > v_indm(nbead - 1) And v_ind(nbead) < v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercROC / 100) * BMax Then
                                bm = My.Resources.giup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(2), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(29, r).Value = "2"
                            End If
                        End If
                    End If

                    ' Calcola indicatori MACD
                    BMin = 100000000
                    BMax = 0

                    ' Slow MACD average: bars up to 25 copy the first close, bar 26 holds the
                    ' simple mean of closes 1-26, and later bars use an EMA with alpha 2/27.
                    For idx = 1 To nbead
                        If idx > 25 Then
                            If idx = 26 Then
                                var3 = 0
                                For i = 1 To 26
                                    var3 = var3 + v_chiu(i)
                                Next
                                var3 = var3 / 26
                                v_mm1(idx) = var3
                            Else
                                var3 = 2 / 27
                                v_mm1(idx) = var3 * v_chiu(idx) + (1 - var3) * v_mm1(idx - 1)
                            End If
                        Else
                            v_mm1(idx) = v_chiu(1)
                        End If

                    Next
                    ' Fast MACD average: the same scheme with 12 bars and alpha 2/13. Before bar
                    ' 12 both averages equal the first close, so the MACD there is exactly 0.
                    For idx = 1 To nbead
                        If idx > 11 Then
                            If idx = 12 Then
                                var3 = 0
                                For i = 1 To 12
                                    var3 = var3 + v_chiu(i)
                                Next
                                var3 = var3 / 12
                                v_mm2(idx) = var3
                            Else
                                var3 = 2 / 13
                                v_mm2(idx) = var3 * v_chiu(idx) + (1 - var3) * v_mm2(idx - 1)
                            End If
                        Else
                            v_mm2(idx) = v_chiu(1)
                        End If
                    Next
                    ' MACD is the fast average minus the slow one. It is positive when recent
                    ' closes lie above the longer trend.
                    For idx = 1 To nbead
                        v_ind(idx) = v_mm2(idx) - v_mm1(idx)
                        If v_ind(idx) < BMin And v_ind(idx) <> 0 Then
                            BMin = v_ind(idx)
                        End If
                        If v_ind(idx) > BMax Then
                            BMax = v_ind(idx)
                        End If
                    Next

                    ' Signal line for MACD with period GGMediaMMACD, seeded and smoothed as for
                    ' the other indicators. BMin and BMax keep widening over these values too.
                    For idx = 1 To nbead
                        If idx > (tparam.GGMediaMMACD - 1) Then
                            If idx = tparam.GGMediaMMACD Then
                                var3 = 0
                                For i = 1 To tparam.GGMediaMMACD
                                    var3 = var3 + v_ind(i)
                                Next
                                var3 = var3 / tparam.GGMediaMMACD
                                v_indm(idx) = var3
                            Else
                                var3 = 2 / (tparam.GGMediaMMACD + 1)
                                v_indm(idx) = var3 * v_ind(idx) + (1 - var3) * v_indm(idx - 1)
                            End If
                        Else
                            v_indm(idx) = v_ind(1)
                        End If
                        If v_indm(idx) < BMin And v_indm(idx) <> 0 Then
                            BMin = v_indm(idx)
                        End If
                        If v_indm(idx) > BMax Then
                            BMax = v_indm(idx)
                        End If
                    Next


                    ' The label first checks for a crossover on the last bar. A drop to or below
                    ' the signal from above is Storno, and a rise above it from at or below is
                    ' Rimbalzo. Otherwise the last bar's side of the signal gives Ribassista or
                    ' Rialzista. The four conditions cover every case.
                    If v_ind(nbead) <= v_indm(nbead) And v_ind(nbead - 1) > v_indm(nbead - 1) Then
                        DataGridView1(16, r).Style.BackColor = Color.LightSalmon
                        DataGridView1(16, r).Value = "Storno"
                    ElseIf v_ind(nbead) > v_indm(nbead) And v_ind(nbead - 1) <= v_indm(nbead - 1) Then
                        DataGridView1(16, r).Style.BackColor = Color.Aqua
                        DataGridView1(16, r).Value = "Rimbalzo"
                    ElseIf v_ind(nbead) <= v_indm(nbead) Then
                        DataGridView1(16, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(16, r).Value = "Ribassista"
                    ElseIf v_ind(nbead) > v_indm(nbead) Then
                        DataGridView1(16, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(16, r).Value = "Rialzista"
                    End If

                    If tparam.PreferenzaTS = "MACD" Then
                        DataGridView1(3, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                    Else
                        DataGridView1(3, r).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                    End If

                    If tparam.AttivazioneTSSec Then
                        ' Unlike the other indicators, the MACD arrows accept equality on the
                        ' starting side: <= before and > after for the rise, > before and <= after
                        ' for the fall. This matches the label test above.
                        If v_ind(nbead - 1) <= v_indm(nbead - 1) And v_ind(nbead) > v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercMACD / 100) * BMax Then
                                bm = My.Resources.sup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(3), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(30, r).Value = "1"
                            End If
                        ElseIf v_ind(nbead - 1) > v_indm(nbead - 1) And v_ind(nbead) <= v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercMACD / 100) * BMax Then
                                bm = My.Resources.giup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(3), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(30, r).Value = "2"
                            End If
                        End If
                    End If

                    ' Calcola indicatori PC
                    BMin = 100000000
                    BMax = 0

                    ' PC average with N = GGPistaC: bars up to N hold the first close, and each
                    ' later bar applies an EMA with alpha 2/(N+1) starting from that value. With N
                    ' = 20, alpha ≈ 0.095.
                    For idx = 1 To nbead
                        If idx > tparam.GGPistaC Then
                            If idx = tparam.GGPistaC Then
                                var3 = 0
                                For i = 1 To tparam.GGPistaC
                                    var3 = var3 + v_chiu(idx - tparam.GGPistaC + i - 1)
                                Next
                                var3 = var3 / tparam.GGPistaC
                                v_ind(idx) = var3
                            Else
                                var3 = v_ind(idx - 1)
                                var3 = v_chiu(idx) * 2 / (tparam.GGPistaC + 1) + var3 * (1 - 2 / (tparam.GGPistaC + 1))
                                v_ind(idx) = var3
                            End If
                        Else
                            v_ind(idx) = v_chiu(1)
                        End If
                    Next
                    ' Turns the average into the percent distance of the close above it. A close
                    ' of 102 over an average of 100 gives 100*2/102 ≈ 1.96. Updating in place
                    ' works because each step reads only the average at its own index, and the
                    ' first N bars become 0.
                    For idx = 1 To nbead
                        If idx > tparam.GGPistaC Then
                            v_ind(idx) = 100 * (v_chiu(idx) - v_ind(idx)) / v_chiu(idx)
                        Else
                            v_ind(idx) = 0
                        End If
                        If v_ind(idx) < BMin And v_ind(idx) <> 0 Then
                            BMin = v_ind(idx)
                        End If
                        If v_ind(idx) > BMax Then
                            BMax = v_ind(idx)
                        End If
                    Next

                    ' Either extreme is labelled Eccesso, with a different colour per side;
                    ' everything between the two 2/3 cutoffs is Normale.
                    If v_ind(nbead) <= BMin * 2 / 3 Then
                        DataGridView1(17, r).Style.BackColor = Color.LightSalmon
                        DataGridView1(17, r).Value = "Eccesso"
                    ElseIf v_ind(nbead) >= BMax * 2 / 3 Then
                        DataGridView1(17, r).Style.BackColor = Color.Aqua
                        DataGridView1(17, r).Value = "Eccesso"
                    ElseIf v_ind(nbead) >= 0 And v_ind(nbead) < BMax * 2 / 3 Then
                        DataGridView1(17, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(17, r).Value = "Normale"
                    ElseIf v_ind(nbead) < 0 And v_ind(nbead) > BMin * 2 / 3 Then
                        DataGridView1(17, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(17, r).Value = "Normale"
                    End If

                    ' Signal line for PC with period GGMediaPistaC, seeded and smoothed as before,
                    ' while BMin and BMax keep growing.
                    For idx = 1 To nbead
                        If idx > (tparam.GGMediaPistaC - 1) Then
                            If idx = tparam.GGMediaPistaC Then
                                var3 = 0
                                For i = 1 To tparam.GGMediaPistaC
                                    var3 = var3 + v_ind(i)
                                Next
                                var3 = var3 / tparam.GGMediaPistaC
                                v_indm(idx) = var3
                            Else
                                var3 = 2 / (tparam.GGMediaPistaC + 1)
                                v_indm(idx) = var3 * v_ind(idx) + (1 - var3) * v_indm(idx - 1)
                            End If
                        Else
                            v_indm(idx) = v_ind(1)
                        End If
                        If v_indm(idx) < BMin And v_indm(idx) <> 0 Then
                            BMin = v_indm(idx)
                        End If
                        If v_indm(idx) > BMax Then
                            BMax = v_indm(idx)
                        End If
                    Next

                    If tparam.PreferenzaTS = "Pista Ciclica" Then
                        DataGridView1(4, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                    Else
                        DataGridView1(4, r).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                    End If

                    If tparam.AttivazioneTSSec Then
                        If v_ind(nbead - 1) < v_indm(nbead - 1) And v_ind(nbead) > v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercPC / 100) * BMax Then
                                bm = My.Resources.sup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(4), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(31, r).Value = "1"
                            End If
                        ElseIf v_ind(nbead - 1) > v_indm(nbead - 1) And v_ind(nbead) < v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercPC / 100) * BMax Then
                                bm = My.Resources.giup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(4), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(31, r).Value = "2"
                            End If
                        End If
                    End If

                    ' Calcola indicatori Stocastico
                    For idx = 1 To nbead
                        ' Raw %K from closes only: var3 becomes the highest close and Pmin the
                        ' lowest in the last GGBaseStocastico bars. %K = 100*(close - low)/(high -
                        ' low); for example, high 120, low 100 and close 115 give 75. A flat
                        ' window repeats the previous %K, and bars up to the period length are 50.
                        If idx > tparam.GGBaseStocastico Then
                            var3 = 0
                            Dim Pmin As Single = 10000000
                            For i = 1 To tparam.GGBaseStocastico
                                If v_chiu(idx - tparam.GGBaseStocastico + i) > var3 Then
                                    var3 = v_chiu(idx - tparam.GGBaseStocastico + i)
                                End If
                                If v_chiu(idx - tparam.GGBaseStocastico + i) < Pmin Then
                                    Pmin = v_chiu(idx - tparam.GGBaseStocastico + i)
                                End If
                            Next
                            If var3 - Pmin <> 0 Then
                                v_mm1(idx) = 100 * (v_chiu(idx) - Pmin) / (var3 - Pmin)
                            Else
                                v_mm1(idx) = v_mm1(idx - 1)
                            End If
                        Else
                            v_mm1(idx) = 50
                        End If
                    Next
                    ' Smooths %K into v_ind. Bar 3 holds the mean of the first three values, and
                    ' after that each bar takes half the new %K and half the previous value, which
                    ' is an EMA of period 3 since 2/(3+1) = 0.5.
                    For idx = 1 To nbead
                        If idx > 2 Then
                            If idx = 3 Then
                                var3 = 0
                                For i = 1 To 3
                                    var3 = var3 + v_mm1(i)
                                Next
                                var3 = var3 / 3
                                v_ind(idx) = var3
                            Else
                                var3 = 0.5
                                v_ind(idx) = var3 * v_mm1(idx) + (1 - var3) * v_ind(idx - 1)
                            End If
                        Else
                            v_ind(idx) = v_mm1(1)
                        End If
                    Next

                    ' Same bands as RSI: 20 or below Ipervend., 80 or above Ipercompr., 50 up to
                    ' 80 Comprato, between 20 and 50 Venduto.
                    If v_ind(nbead) <= 20 Then
                        DataGridView1(18, r).Style.BackColor = Color.LightSalmon
                        DataGridView1(18, r).Value = "Ipervend."
                    ElseIf v_ind(nbead) >= 80 Then
                        DataGridView1(18, r).Style.BackColor = Color.Aqua
                        DataGridView1(18, r).Value = "Ipercompr."
                    ElseIf v_ind(nbead) >= 50 And v_ind(nbead) < 80 Then
                        DataGridView1(18, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(18, r).Value = "Comprato"
                    ElseIf v_ind(nbead) < 50 And v_ind(nbead) > 20 Then
                        DataGridView1(18, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                        DataGridView1(18, r).Value = "Venduto"
                    End If

                    ' Signal line for the smoothed stochastic with period GGMediaStocastico.
                    For idx = 1 To nbead
                        If idx > (tparam.GGMediaStocastico - 1) Then
                            If idx = tparam.GGMediaStocastico Then
                                var3 = 0
                                For i = 1 To tparam.GGMediaStocastico
                                    var3 = var3 + v_ind(i)
                                Next
                                var3 = var3 / tparam.GGMediaStocastico
                                v_indm(idx) = var3
                            Else
                                var3 = 2 / (tparam.GGMediaStocastico + 1)
                                v_indm(idx) = var3 * v_ind(idx) + (1 - var3) * v_indm(idx - 1)
                            End If
                        Else
                            v_indm(idx) = v_ind(1)
                        End If
                    Next

                    If tparam.PreferenzaTS = "Stocastico" Then
                        DataGridView1(5, r).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                    Else
                        DataGridView1(5, r).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                    End If

                    If tparam.AttivazioneTSSec Then
                        ' Marks a stochastic crossover on the last bar in image column 5 and flag
                        ' column 32, with the same rise and fall images as the other indicators.
                        If v_ind(nbead - 1) < v_indm(nbead - 1) And v_ind(nbead) > v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercPC / 100) * BMax Then
                                bm = My.Resources.sup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(5), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(32, r).Value = "1"
                            End If
                        ElseIf v_ind(nbead - 1) > v_indm(nbead - 1) And v_ind(nbead) < v_indm(nbead) Then
                            If Math.Abs(v_indm(nbead)) >= (tparam.TSSecSogliaPercPC / 100) * BMax Then
                                bm = My.Resources.giup2
                                cell = DirectCast(DataGridView1.Rows(r).Cells(5), DataGridViewImageCell)
                                cell.Value = bm
                                DataGridView1(32, r).Value = "2"
                            End If
                        End If
                    End If

                    ' ** Calcola il TS Primario **

                    If tparam.AttivazioneTSPr Then

                        ' The primary system compares two EMAs of the close with periods
                        ' TSPrGGMediaM1 and TSPrGGMediaM2, each seeded at its period by a simple
                        ' mean. Bar 1 is set here because the state loop starts at bar 2.
                        v_sts(1) = -1

                        For idx = 1 To nbead
                            If idx > (tparam.TSPrGGMediaM1 - 1) Then
                                If idx = tparam.TSPrGGMediaM1 Then
                                    var3 = 0
                                    For i = 1 To tparam.TSPrGGMediaM1
                                        var3 = var3 + v_chiu(i)
                                    Next
                                    var3 = var3 / tparam.TSPrGGMediaM1
                                    v_mm1(idx) = var3
                                Else
                                    var3 = 2 / (tparam.TSPrGGMediaM1 + 1)
                                    v_mm1(idx) = var3 * v_chiu(idx) + (1 - var3) * v_mm1(idx - 1)
                                End If
                            Else
                                v_mm1(idx) = v_chiu(1)
                            End If
                        Next

                        For idx = 1 To nbead
                            If idx > (tparam.TSPrGGMediaM2 - 1) Then
                                If idx = tparam.TSPrGGMediaM2 Then
                                    var3 = 0
                                    For i = 1 To tparam.TSPrGGMediaM2
                                        var3 = var3 + v_chiu(i)
                                    Next
                                    var3 = var3 / tparam.TSPrGGMediaM2
                                    v_mm2(idx) = var3
                                Else
                                    var3 = 2 / (tparam.TSPrGGMediaM2 + 1)
                                    v_mm2(idx) = var3 * v_chiu(idx) + (1 - var3) * v_mm2(idx - 1)
                                End If
                            Else
                                v_mm2(idx) = v_chiu(1)
                            End If
                        Next

                        ' m1 is the longer of the two periods, so no crossing is judged before
                        ' both averages have been seeded. With periods 5 and 20, bars up to 20 are
                        ' marked -1.
                        Dim m1 As Integer = tparam.TSPrGGMediaM1
                        If m1 < tparam.TSPrGGMediaM2 Then m1 = tparam.TSPrGGMediaM2
                        Flip = 0

                        For idx = 2 To nbead
                            If idx <= m1 Then
                                v_sts(idx) = -1
                            Else
                                ' Flip alternates the search. From the start (0) or after a fall
                                ' (2), only a rise of the first average above the second counts.
                                ' After a rise (1), only a fall below counts. ReDim left the later
                                ' slots at 0, so a crossing bar becomes 1 or 2 and every other bar
                                ' stays 0.
                                If Flip = 2 Or Flip = 0 Then
                                    If v_mm1(idx - 1) <= v_mm2(idx - 1) And v_mm1(idx) > v_mm2(idx) Then
                                        v_sts(idx) = v_sts(idx) + 1
                                        Flip = 1
                                    End If
                                ElseIf Flip = 1 Then
                                    If v_mm1(idx - 1) >= v_mm2(idx - 1) And v_mm1(idx) < v_mm2(idx) Then
                                        v_sts(idx) = v_sts(idx) + 2
                                        Flip = 2
                                    End If
                                End If
                            End If
                        Next

                    End If

                    ' *************************************************

                    If v_sts(nbead) = 2 Then
                        bm = My.Resources.giup
                        cell = DirectCast(DataGridView1.Rows(r).Cells(6), DataGridViewImageCell)
                        cell.Value = bm
                        DataGridView1(33, r).Value = "2"
                    ElseIf v_sts(nbead) = 1 Then
                        bm = My.Resources.sup
                        cell = DirectCast(DataGridView1.Rows(r).Cells(6), DataGridViewImageCell)
                        cell.Value = bm
                        DataGridView1(33, r).Value = "1"
                    End If
                End If

                ' Puts the per-row working values back to their starting state and drops the
                ' temporary data objects before the next row.
                BMin = 100000000
                BMax = 0
                nbead = 0

                DbrTmp = Nothing
                DbaTmp = Nothing
                DbCmdTmp = Nothing

            Next

            ' Repaints the grid once after all rows are done. DoEvents also lets queued messages
            ' such as clicks or timer ticks run before this method returns.
            DataGridView1.Refresh()
            Application.DoEvents()

        End If

        ' Restores the rntitolo saved at the start, overwriting the value of the last processed
        ' row.
        rntitolo = rntitlocal

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a chart window for the row that holds the current cell. rntitolo and ascan = 3 are set
    ''' before the form is created, and the preferences decide whether it is an MDI child and stays
    ''' on top. A double-click on a header (RowIndex -1) is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count > 0 And e.RowIndex >= 0 Then
            rntitolo = DataGridView1(20, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 3
            Dim f_newscan As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild Then
                f_newscan.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop Then
                f_newscan.TopMost = True
            Else
                f_newscan.TopMost = False
            End If
            windowsMove = True
            f_newscan.Show()
        End If
    End Sub

    ''' <summary>
    ''' Sorting rearranges the rows, so every row is recomputed after the user sorts.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ElabGrid()
    End Sub

    ''' <summary>
    ''' A click on the content of column 0 opens the same chart window as a double-click, for the
    ''' row with the current cell.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            rntitolo = DataGridView1(20, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 3
            Dim f_newscan As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild Then
                f_newscan.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop Then
                f_newscan.TopMost = True
            Else
                f_newscan.TopMost = False
            End If
            windowsMove = True
            f_newscan.Show()
        End If

    End Sub

    Private Sub esporta_Click(sender As Object, e As EventArgs) Handles esporta.Click

        ' Errors inside the export calls are ignored here; EsportaHtlm reports its own write
        ' failures.
        On Error Resume Next

        ' One specific value of utente produces three files (types 1, 2 and 3) that differ in
        ' their link cells and names. Every other user gets the single type 0 file, which has no
        ' links.
        If utente = "Mario Rossi" Then

            EsportaHtlm(1)
            EsportaHtlm(2)
            EsportaHtlm(3)

        Else

            EsportaHtlm(0)

        End If

    End Sub

    ''' <summary>
    ''' Builds an HTML fragment from the grid and writes it to disk. The fragment has no html or
    ''' body wrapper: there is a spacing paragraph, one table per run of consecutive rows sharing
    ''' the value in column 9, and a closing paragraph. Each data row has the date, the name, the
    ''' short and long term texts with optional chart links, and six signal icons taken from the
    ''' hidden flag columns.
    ''' </summary>
    Private Sub EsportaHtlm(flagtipo As Integer)

        On Error Resume Next

        Dim nomefileHTML$, testofileHTML$

        ' A string holding one double-quote character, concatenated around every attribute value
        ' in the markup.
        Dim apici$ = """"
        Dim titocorr$, Tic3$
        Dim bgcolored$
        Dim irsi%, iroc%, imacd%, ipc%, istok%, its%
        Dim ioper$, ioper2$, noteb$, notel$


        titocorr = ""

        bgcolored = "#FFFFFF"
        Dim subcm, subcm2, subcm3, frazi As String

        testofileHTML = ""

        ' The file name is the portfolio name, an underscore, the current date as yyyyMMdd and
        ' ".htm" in the Export\Html folder under path_db. Types 0 and 1 write the same name, type
        ' 2 adds _N and type 3 adds _C, so a type 1 export overwrites a type 0 file from the same
        ' day.
        If flagtipo = 0 Then

            nomefileHTML = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & ".htm"

        Else

            If flagtipo = 1 Then

                nomefileHTML = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & ".htm"

            Else

                If flagtipo = 2 Then

                    nomefileHTML = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & "_N.htm"

                Else

                    If flagtipo = 3 Then

                        nomefileHTML = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & "_C.htm"

                    End If

                End If

            End If

        End If

        Dim idx As Integer

        testofileHTML = "<p style=" & apici & "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & apici & " class=" & apici & "PaginaTestoGrandeBlu" & _
        apici & ">&nbsp;" & vbCrLf

        ' Same rule as ElabGrid: only a grid with rows.
        If DataGridView1.RowCount > 0 Then

            For idx = 0 To (DataGridView1.RowCount - 1)

                ' Column 8 is Tipo, 9 Paniere (the grouping key and table title), 10 Nome and 11
                ' the latest date, formatted as day/month for the first cell.
                frazi = DataGridView1(8, idx).Value
                subcm2 = DataGridView1(9, idx).Value
                subcm3 = DataGridView1(10, idx).Value
                subcm = Format(CDate(DataGridView1(11, idx).Value), "dd/MM")

                ' ioper
                ioper = DataGridView1(23, idx).Value
                noteb = DataGridView1(24, idx).Value
                ioper2 = DataGridView1(25, idx).Value
                notel = DataGridView1(26, idx).Value
                Tic3 = DataGridView1(27, idx).Value

                ' An unchecked box removes both the operation text and its note, so the matching
                ' link cell below also comes out empty.
                If ck_note.CheckState = CheckState.Unchecked Then
                    ioper = ""
                    noteb = ""
                End If
                If ck_note2.CheckState = CheckState.Unchecked Then
                    ioper2 = ""
                    notel = ""
                End If

                ' Turns the flags written by ElabGrid into numbers: "1" for a rising crossover,
                ' "2" for a falling one, and any other content, including the initial "0", becomes
                ' 0.
                If DataGridView1(28, idx).Value = "1" Then
                    irsi = 1
                Else
                    If DataGridView1(28, idx).Value = "2" Then
                        irsi = 2
                    Else
                        irsi = 0
                    End If
                End If

                If DataGridView1(29, idx).Value = "1" Then
                    iroc% = 1
                Else
                    If DataGridView1(29, idx).Value = "2" Then
                        iroc = 2
                    Else
                        iroc = 0
                    End If
                End If

                If DataGridView1(30, idx).Value = "1" Then
                    imacd = 1
                Else
                    If DataGridView1(30, idx).Value = "2" Then
                        imacd = 2
                    Else
                        imacd = 0
                    End If
                End If

                If DataGridView1(31, idx).Value = "1" Then
                    ipc = 1
                Else
                    If DataGridView1(31, idx).Value = "2" Then
                        ipc = 2
                    Else
                        ipc = 0
                    End If
                End If

                If DataGridView1(32, idx).Value = "1" Then
                    istok = 1
                Else
                    If DataGridView1(32, idx).Value = "2" Then
                        istok = 2
                    Else
                        istok = 0
                    End If
                End If

                If DataGridView1(33, idx).Value = "1" Then
                    its = 1
                Else
                    If DataGridView1(33, idx).Value = "2" Then
                        its = 2
                    Else
                        its = 0
                    End If
                End If

                ' A new table starts whenever column 9 differs from the previous row, so only
                ' consecutive rows share a table. The load order groups them by NP, but after a
                ' user sort the values A, A, B, A produce three tables. Before the first table
                ' nothing needs closing because titocorr is still empty.
                If Not Trim(subcm2) = Trim(titocorr) Then

                    If Not Trim(titocorr) = "" Then

                        testofileHTML = testofileHTML & "</table>" & vbCrLf
                        testofileHTML = testofileHTML & "<p style=" & apici & "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & apici & " class=" & apici & "PaginaTestoGrandeBlu" & _
                        apici & ">&nbsp;" & vbCrLf

                    End If

                    testofileHTML = testofileHTML & "<table border=" & apici & "0" & apici & " width=" & apici & "98%" & apici & " cellspacing=" & apici & "1" & apici & ">" & vbCrLf

                    testofileHTML = testofileHTML & "  <tr>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "103%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & " colspan=" & apici & "12" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">" & subcm2 & "</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "  </tr>" & vbCrLf

                    testofileHTML = testofileHTML & "  <tr>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & "><b>Data</b></font></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "25%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Titolo/Indice</font></b></td>" & vbCrLf

                    ' ioper
                    testofileHTML = testofileHTML & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Operativit&agrave;" & vbCrLf
                    testofileHTML = testofileHTML & "      a Breve</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Graf.</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Operativit&agrave;" & vbCrLf
                    testofileHTML = testofileHTML & "      a Lungo</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Graf.</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Rsi</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Roc</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Macd</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">PC</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Stok</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">TS</font></b></td>" & vbCrLf
                    testofileHTML = testofileHTML & "  </tr>" & vbCrLf
                    ' Row shading restarts from white in each table.
                    bgcolored = "#FFFFFF"

                End If

                titocorr = subcm2

                testofileHTML = testofileHTML & "  <tr>" & vbCrLf
                testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & ">" & vbCrLf
                testofileHTML = testofileHTML & "                                                      <font color=" & apici & "#000080" & apici & " size=" & apici & "1" & apici & " face=" & apici & "Arial" & apici & ">" & subcm & "</font></td>" & vbCrLf
                testofileHTML = testofileHTML & "    <td width=" & apici & "25%" & apici & " bgcolor=" & apici & bgcolored & apici & "><font color=" & apici & "#000080" & apici & " size=" & apici & "1" & apici & " face=" & apici & "Arial" & apici & ">" & subcm3 & "</font></td>" & vbCrLf
                testofileHTML = testofileHTML & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & bgcolored & apici & "><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & _
                apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & ioper & "&nbsp;&nbsp;</font><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & _
                apici & " align=" & apici & "left" & apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & noteb & "</font></td>" & vbCrLf

                ' The short-term link cell stays empty when there is no operation text or for type
                ' 0. Type 1 links to a script call on a relative _6M image, type 2 to a fixed
                ' page, and type 3 to an absolute _6M image address.
                If Trim(ioper) = "" Or (Not Trim(ioper) = "" And flagtipo = 0) Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If Not Trim(ioper) = "" And flagtipo = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "javascript:Openme2('Analisi/" & Tic3 & "_6M.gif')" & apici & "><img border=" & apici & "0" & apici & " src=" & _
                        apici & "Images/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                    Else
                        If Not Trim(ioper) = "" And flagtipo = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "http://www.segnalititoli.example/segnalioperativi.htm" & apici & "><img border=" & _
                            apici & "0" & apici & " src=" & apici & "Images/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                        Else
                            If Not Trim(ioper) = "" And flagtipo = 3 Then
                                testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "http://www.segnalititoli.example/AnalisiC/" & Tic3 & "_6M.gif" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/graph1.gif" & apici & " alt=" & _
                                apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                            End If
                        End If
                    End If
                End If

                ' ioper2
                testofileHTML = testofileHTML & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & bgcolored & apici & "><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & _
                ">" & "<font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & ioper2 & "&nbsp;&nbsp;</font><p style=" & apici & _
                "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & ">" & "<font face=" & apici & "Arial" & apici & " size=" & apici & "1" & _
                apici & " color=" & apici & "#000080" & apici & ">" & notel & "</font></td>" & vbCrLf

                ' Same rule for the long-term text, with _1A images in place of _6M.
                If Trim(ioper2) = "" Or (Not Trim(ioper2) = "" And flagtipo = 0) Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If Not Trim(ioper2) = "" And flagtipo = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "javascript:Openme2('Analisi/" & Tic3 & "_1A.gif')" & apici & "><img border=" & apici & "0" & apici & " src=" & _
                        apici & "Images/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                    Else
                        If Not Trim(ioper2) = "" And flagtipo = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "http://www.segnalititoli.example/segnalioperativi.htm" & apici & "><img border=" & _
                            apici & "0" & apici & " src=" & apici & "Images/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                        Else
                            If Not Trim(ioper2) = "" And flagtipo = 3 Then
                                testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><a href=" & apici & "http://www.segnalititoli.example/AnalisiC/" & Tic3 & "_1A.gif" & apici & "><img border=" & _
                                apici & "0" & apici & " src=" & apici & "Images/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                            End If
                        End If
                    End If
                End If

                ' Each secondary flag becomes an empty cell, the rising icon so_tss1 or the
                ' falling icon so_tss2. The five indicators use the same cell markup in the same
                ' column order as the headers.
                If irsi = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If irsi = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If irsi = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & _
                            apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                If iroc = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If iroc = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If iroc = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & _
                            apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                If imacd = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If imacd = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If imacd = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                            apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                If ipc = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If ipc = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If ipc = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                            apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                If istok = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If istok = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If istok = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                            apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                ' The primary-system column uses its own pair of images: so_tsa1 for a rise and
                ' so_tsv1 for a fall.
                If its = 0 Then
                    testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "></td>" & vbCrLf
                Else
                    If its = 1 Then
                        testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tsa1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                        apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                    Else
                        If its = 2 Then
                            testofileHTML = testofileHTML & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & bgcolored & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "Images/so_tsv1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & _
                            apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                        End If
                    End If
                End If

                testofileHTML = testofileHTML & "  </tr>" & vbCrLf

                ' Alternates white and light cyan between consecutive rows of a table.
                If bgcolored = "#FFFFFF" Then
                    bgcolored = "#C8FFFF"
                Else
                    bgcolored = "#FFFFFF"
                End If

                ' The last table is closed after the final row, because no later row will trigger
                ' the group-break close.
                If idx = DataGridView1.RowCount - 1 Then
                    testofileHTML = testofileHTML & "</table>" & vbCrLf
                End If

            Next

        End If

        ' A closing spacing paragraph is added even when the grid has no rows, so an empty export
        ' still writes a small file.
        testofileHTML = testofileHTML & "<p style=" & apici & _
        "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & _
        apici & " class=" & apici & "PaginaTestoGrandeBlu" & apici & ">&nbsp;" & vbCrLf

        ' Clearing Err here makes the check below report only failures from the existence test,
        ' the deletion or the write, not from a cell conversion earlier in the loop.
        Err.Clear()
        If My.Computer.FileSystem.FileExists(nomefileHTML) Then
            Kill(nomefileHTML)
        End If

        ' The existing file was deleted just before, so writing in append mode still produces a
        ' file holding only this export.
        My.Computer.FileSystem.WriteAllText(nomefileHTML, testofileHTML, True)
        ' With errors resumed, a failed write shows up only through Err. The message gives the
        ' target path and the error description.
        If Err.Number <> 0 Then
            MsgBox("Impossibile scrivere il file " & nomefileHTML & vbCrLf & Err.Description, MsgBoxStyle.Exclamation)
            Err.Clear()
        End If

        ' Restores the normal cursor.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Docks the form inside the main MDI window; an error in the assignment is ignored.
    ''' </summary>
    Private Sub DockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockWindow.Click
        On Error Resume Next
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' SganciaMdi runs before the parent is cleared, and errors in either step are ignored.
    ''' </summary>
    Private Sub UnDockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnDockWindow.Click
        On Error Resume Next
        SganciaMdi(Me)
        Me.MdiParent = Nothing
    End Sub

    ''' <summary>
    ''' Opens the online help page for this window through the shell, using the form's handle as
    ''' owner.
    ''' </summary>
    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click

        On Error Resume Next

        Dim hwndx As IntPtr
        hwndx = Me.Handle

        ' The handle is narrowed to an Integer to match the hwnd parameter the ShellExecute call
        ' takes here.
        Dim hwnd% = hwndx.ToInt32

        Dim lpOperation$ = Nothing
        Dim lpFile$ = "https://www.guidaprogramma.example/guida-online-di-miroto-trader/sistema-esperto-di-analisi-del-portafoglio"
        Dim lpParameters$ = Nothing
        ' The working directory is the root of the drive holding the program: the first character
        ' of its folder plus ":\". For a program under C:\ this gives "C:\".
        Dim lpDirectory$ = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"

        ' Show command SW_SHOWNORMAL opens the window normally. A null operation uses the default verb for the
        ' address.
        ShellExecute(hwnd, lpOperation, lpFile, lpParameters, lpDirectory, SW_SHOWNORMAL)

    End Sub

End Class
