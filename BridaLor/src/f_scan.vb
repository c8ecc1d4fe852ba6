''' <summary>
''' Scans every title quoted on the date picked in t_dt1 and lists those that pass a set of filters.
''' LoadGrid reads one row per title from Titoli joined with Valori, narrowed by the SQL conditions
''' ComponiQuery builds from the filter list, and binds it to the grid. ElabGrid then reloads each
''' title's recent prices and folds them into candles of the chosen time frame. It writes percentage
''' changes, the indicator chosen in combo1 and two candle pattern flags into the grid, then deletes
''' the rows that fail the value filters checked by TestFiltro. TestValori colours the computed
''' cells by sign, and the globals rntitolo, ascan and scanlistpar carry state to and from other
''' forms.
''' </summary>
Public Class f_scan

    Dim DBComandoTmp As OleDb.OleDbCommand
    ''' <summary>
    ''' Adapter and dataset behind the grid's current data source. Each LoadGrid replaces both, and
    ''' closing the form drops the references.
    ''' </summary>
    Dim DBAdapterTmp As OleDb.OleDbDataAdapter
    Dim DBResultTmp As DataSet

    ''' <summary>
    ''' Per-candle series for one title at a time, used from index 1 to h: open, close, low, high,
    ''' summed volume, indicator output, three scratch series for intermediate indicator steps, and
    ''' summed Differenza. ElabGrid re-dimensions all of them for each title, which also zeroes
    ''' them. The aggregation relies on that, since sums start from 0 and a low or high of 0 counts
    ''' as not set yet.
    ''' </summary>
    Dim v_aper() As Single
    Dim v_chiu() As Single
    Dim v_min() As Single
    Dim v_max() As Single
    Dim v_vol() As Single
    Dim v_ind() As Single
    Dim v_mm1() As Single
    Dim v_mm2() As Single
    Dim v_mm3() As Single
    Dim v_diff() As Single

    Dim sortdir As Integer
    Dim notorder As Integer

    Dim rntitscan As Long
    ''' <summary>
    ''' Holds the global rntitolo while ElabGrid overwrites it with each row's title, so the value
    ''' can be put back when the scan ends.
    ''' </summary>
    Dim rntitlocal As Long
    ''' <summary>
    ''' -1 while the check box is checked and 0 when it is not. It gates both the SQL conditions
    ''' added in LoadGrid and the row removal at the end of ElabGrid, so unchecking it shows every
    ''' title quoted on the date.
    ''' </summary>
    Dim filtroon As Integer
    ''' <summary>
    ''' SQL fragment made of " AND ..." clauses, rebuilt by ComponiQuery from the filter entries
    ''' that mention Titoli. It is empty when no such entry exists, so appending it leaves the date
    ''' condition alone.
    ''' </summary>
    Dim strqueryfilt As String

    Private Sub aggiorna_Click(sender As Object, e As EventArgs) Handles aggiorna.Click

        'metti in relazione l'aggiornamento dei valori filtrati in funzione della scelta del Time Frame Filtro
        framet.Text = "Lista dei Titoli Selezionati:"
        ' The timer tick calls this same handler, so a manual and a timed refresh both rerun the
        ' full query, the per-title computation, the filtering and the colouring.
        LoadGrid()

    End Sub

    Private Sub aggiungi_Click(sender As Object, e As EventArgs) Handles aggiungi.Click
        Dim ws As New f_filtris

        ' Cleared before the dialog opens, so an empty value afterwards adds nothing and a string
        ' left by an earlier call is never added twice.
        scanlistpar = ""
        ws.ShowDialog()
        If scanlistpar <> "" Then
            list1.Items.Add(scanlistpar)
        End If

    End Sub

    Private Sub carica_Click(sender As Object, e As EventArgs) Handles carica.Click
        ' Carica i parametri da file modello

        Dim openFileDialog1 As New OpenFileDialog()
        Dim streader As IO.StreamReader
        Dim file_name As String
        Dim mystring As String

        openFileDialog1.Title = "Carica la Lista dei Filtri correnti su di un Modello ..."
        openFileDialog1.InitialDirectory = path_db & "Modelli"
        openFileDialog1.AddExtension = True
        openFileDialog1.DefaultExt = "mfs"
        openFileDialog1.Multiselect = False
        openFileDialog1.Filter = "File Modello Filtri Scansione (*.mfs)|*.mfs"

        ' Show the Dialog.
        If openFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            file_name = openFileDialog1.FileName

            ' Loading replaces the current filter list instead of merging with it; each line of
            ' the chosen file becomes one entry.
            list1.Items.Clear()

            streader = My.Computer.FileSystem.OpenTextFileReader(file_name)

            While Not streader.EndOfStream
                Try
                    mystring = streader.ReadLine
                    ' Each line is trimmed before it is added, so the substring tests in
                    ' ComponiQuery and TestFiltro see no stray spaces at the ends. A blank line
                    ' becomes an empty entry that neither of them matches.
                    list1.Items.Add(Trim(mystring))
                Catch ex As FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
            ' The reader is closed only after the loop finishes; the file stays open while the
            ' lines are read.
            streader.Close()
        End If

    End Sub

    Private Sub check1_CheckStateChanged(sender As Object, e As EventArgs) Handles check1.CheckStateChanged
        If check1.CheckState = CheckState.Checked Then
            ' The flag takes effect on the next refresh, since it is only read by LoadGrid and
            ' ElabGrid.
            filtroon = -1
        Else
            filtroon = 0
        End If
    End Sub

    Private Sub elimina_Click(sender As Object, e As EventArgs) Handles elimina.Click
        'Rimuovi dalla lista la voce selezionata

        If list1.Items.Count > 0 Then
            If list1.SelectedItems.Count > 0 Then
                ' Removal asks for confirmation and acts only on the selected entry; the
                ' double-click handler on the list does the same.
                If MsgBox("Rimuovere  " & list1.SelectedItem & "  dalla lista dei Filtri?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    list1.Items.Remove(list1.SelectedItem)
                End If
            End If
        End If

    End Sub

    Private Sub f_scan_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Libera le risorse

        ascan = 0
        ' ascan is set to 0 when the form closes, while Load and the chart-opening handlers set it
        ' to 1. The dataset and adapter references are dropped together.
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing

    End Sub

    Private Sub f_scan_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'riempi gli item delle Combo
        combo2.Items.Add("Giorno")
        combo2.Items.Add("Settimana")
        combo2.Items.Add("1 Mese")
        combo2.Items.Add("3 Mesi")
        combo2.Items.Add("Anno")
        ' The position of each entry is the value ElabGrid tests: 0 daily, 1 weekly, 2 monthly, 3
        ' quarterly, 4 yearly. Reordering them changes both the candle grouping and the lookback
        ' multiplier.
        combo2.SelectedIndex = 0

        ' ElabGrid branches on these positions: 0 RSI, 1 ROC, 2 MACD, 3 Pista Ciclica, 4
        ' stochastic, 5 OBV, 6 historical volatility, 7 ADX. Position 3 also makes the history
        ' query reach further back. The form starts on the stochastic.
        combo1.Items.Add("RSI")
        combo1.Items.Add("ROC")
        combo1.Items.Add("MACD")
        combo1.Items.Add("Pista Ciclica")
        combo1.Items.Add("Stocastico")
        combo1.Items.Add("OBV")
        combo1.Items.Add("Volatilità Storica")
        combo1.Items.Add("ADX")
        combo1.SelectedIndex = 4

        ' Number of candles back used by the multi-frame change column; the TextChanged handler
        ' forces it back to 5 whenever it reads as zero.
        t_ngg.Text = "5"

        rntitscan = 0
        strqueryfilt = ""

        filtroon = -1
        ' Filtering starts on, and the check box is set to match filtroon.
        check1.CheckState = CheckState.Checked

        ascan = 1
        ' notorder is -1 only while the date picker is set to today's date and returns to 0 right
        ' after.
        sortdir = 2
        notorder = -1

        t_dt1.Value = Now.Date
        notorder = 0

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid: one row per title quoted on t_dt1, then ElabGrid computes every
    ''' derived column and removes filtered rows, and TestValori colours the result. It is called by
    ''' the refresh button, the timer through that button's handler, and the five preset buttons.
    ''' The wait cursor is set at the start and reset at the end.
    ''' </summary>
    Public Sub LoadGrid()

        'Componi Query
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The old table is detached and the grid hidden while the new data is bound, formatted and
        ' computed. The grid becomes visible again only after ElabGrid and TestValori have run.
        DataGridView1.DataSource = Nothing
        DataGridView1.Visible = False

        ' ComponiQuery must run before the statement is built, because it refills strqueryfilt
        ' from the current list. With filtering off the same query is used without the extra
        ' conditions.
        If filtroon <> 0 Then
            ComponiQuery()
            ' CDBL(0.0) and CINT(0) add writable Double and Integer columns to the table for
            ' ElabGrid to fill. The date literal uses the month/day/year order that Jet/Access SQL
            ' expects between # signs, whatever the regional settings. The result is sorted by
            ' type, basket and name.
            cmdsql = "SELECT Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Valori.Data, Valori.Chiusura, Valori.Differenza, CDBL(0.0) AS Diff5gg, Valori.Volume, CDBL(0.0) AS DiffVol, CDBL(0.0) AS Indic, Titoli.RN, Titoli.AttivazioneMM1, CINT(0) AS CSHammer, CINT(0) AS HADoji " & _
            "FROM Titoli INNER JOIN Valori ON Titoli.RN = Valori.RNTitolo " & _
            "WHERE (((Valori.Data)=#" & Format(t_dt1.Value, "MM/dd/yyyy") & "#))" & _
            strqueryfilt & " ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        Else
            cmdsql = "SELECT Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Valori.Data, Valori.Chiusura, Valori.Differenza, CDBL(0.0) AS Diff5gg, Valori.Volume, CDBL(0.0) AS DiffVol, CDBL(0.0) AS Indic, Titoli.RN, Titoli.AttivazioneMM1, CINT(0) AS CSHammer, CINT(0) AS HADoji " & _
            "FROM Titoli INNER JOIN Valori ON Titoli.RN = Valori.RNTitolo " & _
            "WHERE (((Valori.Data)=#" & Format(t_dt1.Value, "MM/dd/yyyy") & "#)) ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        End If

        ' DBConnessione2 is expected to be open already; the adapter fills a new dataset whose
        ' table "Valori" becomes the grid's data source.
        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet()
        DBAdapterTmp.Fill(DBResultTmp, "Valori")
        DataGridView1.DataSource = DBResultTmp.Tables("Valori")

        ' Grid index 0 is a column ahead of the query fields, so each field sits one index to the
        ' right: 5 Chiusura, 6 Differenza, 7 Diff5gg, 8 Volume, 9 DiffVol, 10 Indic, 11 RN, 12
        ' AttivazioneMM1, 13 CSHammer, 14 HADoji. ElabGrid, TestFiltro and TestValori use the same
        ' numbering. The multi-frame header shows the current count from t_ngg.
        DataGridView1.Columns(5).HeaderCell.Value = "Chiusura"
        DataGridView1.Columns(6).HeaderCell.Value = "Diff.%"
        DataGridView1.Columns(7).HeaderCell.Value = "Diff.% " & Trim(t_ngg.Text) & " T.Frame"
        DataGridView1.Columns(8).HeaderCell.Value = "Volume"
        DataGridView1.Columns(9).HeaderCell.Value = "Diff.% Vol."
        DataGridView1.Columns(10).HeaderCell.Value = "Indicatore"
        DataGridView1.Columns(13).HeaderCell.Value = "Candlestick Hammer"
        DataGridView1.Columns(14).HeaderCell.Value = "H.A. Doji"

        DataGridView1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Display formats only: close and indicator with three decimals, percentages with two,
        ' volume as an integer. The stored values keep full precision.
        DataGridView1.Columns(5).DefaultCellStyle.Format = "0.000"
        DataGridView1.Columns(6).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(7).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "0"
        DataGridView1.Columns(9).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(10).DefaultCellStyle.Format = "0.000"

        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 60
        DataGridView1.Columns(2).Width = 80
        DataGridView1.Columns(3).Width = 200
        DataGridView1.Columns(4).Width = 70
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).Width = 50
        DataGridView1.Columns(7).Width = 90
        DataGridView1.Columns(8).Width = 70
        DataGridView1.Columns(9).Width = 80
        DataGridView1.Columns(10).Width = 70
        DataGridView1.Columns(11).Width = 100
        DataGridView1.Columns(12).Width = 100
        DataGridView1.Columns(13).Width = 70
        DataGridView1.Columns(14).Width = 70

        ' RN and AttivazioneMM1 are hidden but stay in the grid; RN in column 11 is read by
        ' ElabGrid and by both click handlers to identify the title.
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False

        'elabora la griglia
        ElabGrid()
        ' TestValori runs after ElabGrid so the colours follow the computed values and only the
        ' rows left after filtering are coloured.
        TestValori()

        DataGridView1.Visible = True

        If DataGridView1.RowCount > 0 Then
            ' The count shown is the number of visible rows after filtering.
            l_titoli.Text = "Lista dei Titoli Selezionati (" & Trim(Str(DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Visible))) & "):"
        Else
            l_titoli.Text = "Lista dei Titoli Selezionati:                                                "
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the computed columns for every grid row and then, when filtering is on, deletes the
    ''' rows that fail TestFiltro. For each title it reads the title's parameters, loads enough
    ''' price history to cover the longest indicator period in the chosen time frame, builds candles
    ''' and computes the values. The grid column 11 must hold the title's RN, and the placeholder
    ''' columns must exist, which LoadGrid guarantees. The sort handler also calls it, so it must
    ''' tolerate a table that has already been filtered.
    ''' </summary>
    Public Sub ElabGrid()

        Dim v_ind_t As Single

        Dim DBComando3 As OleDb.OleDbCommand
        Dim DBAdapter3 As OleDb.OleDbDataAdapter
        Dim tDB3 As DataSet
        Dim oRRT As DataRow

        Dim i, j, nr As Integer
        Dim h, l As Long
        Dim t3 As Object
        Dim val_1, val_2, val_3, val_4 As Single
        Dim var_1, var_2, curr_ind, curr_vol, last_ind, last_vol As Single
        Dim ActParam As StructParamAT
        Dim variab1, variab2 As Single
        Dim intervob As Integer
        Dim dataprecedente As Object
        Dim ultdata As Long
        Dim corpocandela, codacandela, ombracandela, prezzomax, prezzomin, aprom, chiudiprom, minhammer As Single
        Dim prezzominresult As Single

        ' Any runtime error inside this method skips the failing statement and execution continues
        ' with the next one. A bad row therefore leaves stale or default values in its cells
        ' instead of stopping the scan.
        On Error Resume Next

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' rntitolo is a global that ReadParTitolo and other forms may read; it is set to each
        ' row's title during the loop and restored at the end.
        rntitlocal = rntitolo
        framet.Text = "Lista dei Titoli Selezionati:"

        If DataGridView1.RowCount > 0 Then

            For nr = 0 To DataGridView1.RowCount - 1

                rntitolo = Val(DataGridView1(11, nr).Value)

                ActParam = ReadParTitolo(rntitolo)
                ' Lookback starts at a minimum of 26 bars and grows to the largest period among
                ' the title's indicator parameters, so any chosen indicator has enough bars.
                intervob = 26

                If ActParam.GGBaseRSI > intervob Then
                    intervob = ActParam.GGBaseRSI
                End If
                If ActParam.GGBaseROC > intervob Then
                    intervob = ActParam.GGBaseROC
                End If
                If ActParam.GGPistaC > intervob Then
                    intervob = ActParam.GGPistaC
                End If
                If ActParam.GGBaseStocastico > intervob Then
                    intervob = ActParam.GGBaseStocastico
                End If
                If ActParam.GGBaseVolatilita > intervob Then
                    intervob = ActParam.GGBaseVolatilita
                End If
                If ActParam.GGBaseADX > intervob Then
                    intervob = ActParam.GGBaseADX
                End If

                ' The bar count is converted into trading days for the time frame: ×5 for weeks,
                ' ×22 for months, ×66 for quarters, ×255 for years. Daily keeps the count as is.
                If combo2.SelectedIndex = 1 Then
                    'Su 1 settimana
                    intervob = intervob * 5
                Else
                    If combo2.SelectedIndex = 2 Then
                        'Su 1 mese
                        intervob = intervob * 22
                    Else
                        If combo2.SelectedIndex = 3 Then
                            'Su 3 mesi
                            intervob = intervob * 66
                        Else
                            If combo2.SelectedIndex = 4 Then
                                'Su 1 anno
                                intervob = intervob * 255
                            End If
                        End If
                    End If
                End If
                ' The start date goes back intervob\5 weeks plus 2, or plus 30 for Pista Ciclica.
                ' Example: daily with intervob 26 gives 26\5 = 5, so 7 weeks back, or 35 weeks for
                ' Pista Ciclica. Weekly with 26 gives 130, so 26 + 2 = 28 weeks back.
                If combo1.SelectedIndex = 3 Then
                    dataprecedente = DateAdd("ww", -(intervob \ 5) - 30, t_dt1.Value)
                Else
                    dataprecedente = DateAdd("ww", -(intervob \ 5) - 2, t_dt1.Value)
                End If

                t3 = t_dt1.Value

                ' History for one title from the start date up to the scan date, ordered by date.
                ' The candle building below depends on the date order and on the column positions:
                ' 0 date, 1 close, 2 volume, 3 Differenza, 4 low, 5 high, 7 open.
                cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.Minimo, Valori.Massimo, Valori.RNTitolo, Valori.Apertura FROM Valori "
                cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(dataprecedente, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t3, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data "

                DBComando3 = New OleDb.OleDbCommand
                With DBComando3
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With

                DBAdapter3 = New OleDb.OleDbDataAdapter
                DBAdapter3.SelectCommand = DBComando3

                tDB3 = New DataSet
                DBAdapter3.Fill(tDB3)

                ' A title with no history in the range keeps the values that came from the query:
                ' Differenza in column 6 and zeros in the other computed columns.
                If tDB3.Tables(0).Rows.Count <> 0 Then

                    ' calcola valori aggregati
                    h = tDB3.Tables(0).Rows.Count

                    ' Sized to the number of daily rows, which is an upper bound on the number of
                    ' candles, so every aggregated index fits. ReDim without Preserve also resets
                    ' every series to zero for this title.
                    ReDim v_aper(h)
                    ReDim v_chiu(h)
                    ReDim v_min(h)
                    ReDim v_max(h)
                    ReDim v_vol(h)
                    ReDim v_ind(h)
                    ReDim v_mm1(h)
                    ReDim v_mm2(h)
                    ReDim v_mm3(h)
                    ReDim v_diff(h)

                    If combo2.SelectedIndex = 1 Then
                        'Candele Settimanali

                        l = 1
                        i = 1
                        ' Weekly candles: DateDiff in weeks from a fixed origin, with Monday as
                        ' the first day, gives the same number to every day of a Monday-to-Sunday
                        ' week. A change of that number starts a new candle, whose open is the
                        ' open of its first day.
                        ultdata = DateDiff("ww", #1/1/1900#, tDB3.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)
                        v_aper(l) = tDB3.Tables(0).Rows(0).Item(7)

                        For Each oRRT In tDB3.Tables(0).Rows
                            If ultdata <> DateDiff("ww", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday) Then
                                ultdata = DateDiff("ww", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday)
                                l = l + 1
                                v_aper(l) = oRRT.Item(7)
                            End If
                            ' Low and high keep the extreme of the period, with 0 meaning no value
                            ' yet. A genuine low of 0 therefore counts as unset and is replaced by
                            ' the next day's low.
                            If v_min(l) = 0 Or oRRT.Item(4) < v_min(l) Then v_min(l) = oRRT.Item(4)
                            If v_max(l) = 0 Or oRRT.Item(5) > v_max(l) Then v_max(l) = oRRT.Item(5)
                            ' The close is overwritten day by day, so it ends as the last day's
                            ' close. Volume and Differenza are summed over the period.
                            v_chiu(l) = oRRT.Item(1)
                            v_vol(l) = v_vol(l) + oRRT.Item(2)
                            v_diff(l) = v_diff(l) + oRRT.Item(3)

                            i = i + 1
                        Next
                        ' h now counts candles instead of daily rows. Example: 23 daily rows
                        ' spread over five Monday-based weeks give h = 5.
                        h = l

                    Else
                        If combo2.SelectedIndex = 2 Then
                            'Candele Mensili

                            l = 1
                            i = 1
                            ' Monthly candles use the same grouping with month numbers. For
                            ' months, quarters and years the first-day-of-week argument does not
                            ' change the count.
                            ultdata = DateDiff("m", #1/1/1900#, tDB3.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)
                            v_aper(l) = tDB3.Tables(0).Rows(0).Item(7)

                            For Each oRRT In tDB3.Tables(0).Rows
                                If ultdata <> DateDiff("m", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday) Then
                                    ultdata = DateDiff("m", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday)
                                    l = l + 1
                                    v_aper(l) = oRRT.Item(7)
                                End If
                                If v_min(l) = 0 Or oRRT.Item(4) < v_min(l) Then v_min(l) = oRRT.Item(4)
                                If v_max(l) = 0 Or oRRT.Item(5) > v_max(l) Then v_max(l) = oRRT.Item(5)
                                v_chiu(l) = oRRT.Item(1)
                                v_vol(l) = v_vol(l) + oRRT.Item(2)
                                v_diff(l) = v_diff(l) + oRRT.Item(3)

                                i = i + 1
                            Next
                            h = l

                        Else
                            If combo2.SelectedIndex = 3 Then
                                'Candele Trimestrali

                                l = 1
                                i = 1
                                ' Quarterly grouping: the period number changes on calendar
                                ' quarter boundaries.
                                ultdata = DateDiff("q", #1/1/1900#, tDB3.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)
                                v_aper(l) = tDB3.Tables(0).Rows(0).Item(7)

                                For Each oRRT In tDB3.Tables(0).Rows
                                    If ultdata <> DateDiff("q", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday) Then
                                        ultdata = DateDiff("q", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday)
                                        l = l + 1
                                        v_aper(l) = oRRT.Item(7)
                                    End If
                                    If v_min(l) = 0 Or oRRT.Item(4) < v_min(l) Then v_min(l) = oRRT.Item(4)
                                    If v_max(l) = 0 Or oRRT.Item(5) > v_max(l) Then v_max(l) = oRRT.Item(5)
                                    v_chiu(l) = oRRT.Item(1)
                                    v_vol(l) = v_vol(l) + oRRT.Item(2)
                                    v_diff(l) = v_diff(l) + oRRT.Item(3)

                                    i = i + 1
                                Next
                                h = l

                            Else
                                If combo2.SelectedIndex = 4 Then
                                    'Candele annuali
                                    l = 1
                                    i = 1
                                    ' Yearly grouping: a new candle starts with each calendar
                                    ' year.
                                    ultdata = DateDiff("yyyy", #1/1/1900#, tDB3.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)
                                    v_aper(l) = tDB3.Tables(0).Rows(0).Item(7)

                                    For Each oRRT In tDB3.Tables(0).Rows
                                        If ultdata <> DateDiff("yyyy", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday) Then
                                            ultdata = DateDiff("yyyy", #1/1/1900#, oRRT.Item(0), FirstDayOfWeek.Monday)
                                            l = l + 1
                                            v_aper(l) = oRRT.Item(7)
                                        End If
                                        If v_min(l) = 0 Or oRRT.Item(4) < v_min(l) Then v_min(l) = oRRT.Item(4)
                                        If v_max(l) = 0 Or oRRT.Item(5) > v_max(l) Then v_max(l) = oRRT.Item(5)
                                        v_chiu(l) = oRRT.Item(1)
                                        v_vol(l) = v_vol(l) + oRRT.Item(2)
                                        v_diff(l) = v_diff(l) + oRRT.Item(3)

                                        i = i + 1
                                    Next
                                    h = l
                                Else
                                    'Candele daily
                                    i = 1
                                    ' Daily: rows are copied one to one, so h stays equal to the
                                    ' number of rows returned.
                                    For Each oRRT In tDB3.Tables(0).Rows
                                        v_chiu(i) = oRRT.Item(1)
                                        v_vol(i) = oRRT.Item(2)
                                        v_diff(i) = oRRT.Item(3)
                                        v_min(i) = oRRT.Item(4)
                                        v_max(i) = oRRT.Item(5)
                                        v_aper(i) = oRRT.Item(7)
                                        i = i + 1
                                    Next
                                End If

                            End If

                        End If

                    End If

                    'Implementazione logica Test su Candela Martello !

                    If v_chiu(h) > v_aper(h) Then
                        'candele bialzista
                        'calcola delle corpo codazze e ombra
                        codacandela = Math.Abs(v_aper(h) - v_min(h))
                        corpocandela = Math.Abs(v_chiu(h) - v_aper(h))
                        ombracandela = Math.Abs(v_max(h) - v_chiu(h))
                    Else
                        'candela ribassista
                        codacandela = Math.Abs(v_chiu(h) - v_min(h))
                        corpocandela = Math.Abs(v_aper(h) - v_chiu(h))
                        ombracandela = Math.Abs(v_max(h) - v_aper(h))
                    End If

                    ' Hammer test on the last candle. The tail is the distance from the body's
                    ' lower end to the low, the shadow from the body's upper end to the high. The
                    ' flag is set when one of them exceeds three bodies while the other is under a
                    ' third of it; And binds tighter than Or here. Example: open 10, close 10.2,
                    ' low 9, high 10.25 give tail 1, body 0.2, shadow 0.05, so 1 > 0.6 and 0.05 <
                    ' 0.33, and the flag is 1.
                    If codacandela > corpocandela * 3 And ombracandela < (codacandela / 3) Or ombracandela > corpocandela * 3 And codacandela < ombracandela / 3 Then
                        DataGridView1(13, nr).Value = 1
                    Else
                        DataGridView1(13, nr).Value = 0
                    End If

                    'Implementazione logica su Candela Doji Heikin Ashi
                    If h > 4 Then

                        ' Heikin Ashi chain over the last four candles, which is why more than
                        ' four are required (otherwise column 14 keeps 0). Each val_n is the
                        ' candle's average of open, high, low and close, e.g. (10+12+9+11)/4 =
                        ' 10.5. The chain is seeded with the real open of candle h-3.
                        val_1 = (v_aper(h - 3) + v_max(h - 3) + v_min(h - 3) + v_chiu(h - 3)) / 4

                        aprom = v_aper(h - 3)

                        If aprom <= 0 Then
                            aprom = v_aper(h - 3)
                        End If

                        val_2 = (v_aper(h - 2) + v_max(h - 2) + v_min(h - 2) + v_chiu(h - 2)) / 4

                        ' Each step averages the previous smoothed open with the previous candle's
                        ' four-price average. A result of zero or less is replaced by the real
                        ' open of the candle it belongs to.
                        chiudiprom = (aprom + val_1) / 2

                        If chiudiprom <= 0 Then
                            chiudiprom = v_aper(h - 2)
                        End If

                        val_3 = (v_aper(h - 1) + v_max(h - 1) + v_min(h - 1) + v_chiu(h - 1)) / 4

                        prezzomin = (chiudiprom + val_2) / 2

                        If prezzomin <= 0 Then
                            prezzomin = v_aper(h - 1)
                        End If

                        val_4 = (v_aper(h) + v_max(h) + v_min(h) + v_chiu(h)) / 4

                        ' prezzominresult is the smoothed open of the last candle and val_4 its
                        ' four-price average; the doji test compares these two.
                        prezzominresult = (prezzomin + val_3) / 2

                        If prezzominresult <= 0 Then
                            prezzominresult = v_aper(h)
                        End If

                        ' prezzomax becomes the largest of the real high, the smoothed open and
                        ' the average. With ties more than one branch matches, and the last one
                        ' taken gives the same value.
                        If v_max(h) >= prezzominresult And v_max(h) >= val_4 Then
                            prezzomax = v_max(h)
                        End If
                        If prezzominresult >= v_max(h) And prezzominresult >= val_4 Then
                            prezzomax = prezzominresult
                        End If
                        If val_4 >= v_max(h) And val_4 >= prezzominresult Then
                            prezzomax = val_4
                        End If

                        ' minhammer is likewise the smallest of the real low, the smoothed open
                        ' and the average.
                        If v_min(h) <= prezzominresult And v_min(h) <= val_4 Then
                            minhammer = v_min(h)
                        End If
                        If prezzominresult <= v_min(h) And prezzominresult <= val_4 Then
                            minhammer = prezzominresult
                        End If
                        If val_4 <= v_min(h) And val_4 <= prezzominresult Then
                            minhammer = val_4
                        End If

                        ' Regardless of their names, ombracandela here is the lower shadow (body
                        ' bottom to low), codacandela the body and corpocandela the upper shadow
                        ' (body top to high), whichever of open or average is on top.
                        If val_4 > prezzominresult Then
                            ombracandela = Math.Abs(prezzominresult - minhammer)
                            codacandela = Math.Abs(val_4 - prezzominresult)
                            corpocandela = Math.Abs(prezzomax - val_4)
                        Else
                            ombracandela = Math.Abs(val_4 - minhammer)
                            codacandela = Math.Abs(prezzominresult - val_4)
                            corpocandela = Math.Abs(prezzomax - prezzominresult)
                        End If

                        ' Flag 1 when both shadows exceed eight bodies and the upper one lies
                        ' between 0.2 and 1.2 times the lower. Example: smoothed open 10, average
                        ' 10.01, low 9.9, high 10.1 give body 0.01, lower 0.1, upper 0.09, which
                        ' passes every test.
                        If ombracandela > codacandela * 8 And corpocandela > codacandela * 8 And corpocandela > ombracandela * 0.2 And corpocandela < ombracandela * 1.2 Then
                            DataGridView1(14, nr).Value = 1
                        Else
                            DataGridView1(14, nr).Value = 0
                        End If

                    End If

                    ' valori vari
                    last_ind = v_chiu(h)
                    last_vol = v_vol(h)

                    ' With a single candle there is no previous close or volume, and the zeros
                    ' make both changes below come out as 0.
                    If h > 1 Then
                        curr_ind = v_chiu(h - 1)
                        curr_vol = v_vol(h - 1)
                    Else
                        curr_ind = 0
                        curr_vol = 0
                    End If

                    ' Percentage change of the last close over the previous one: 10.5 after 10
                    ' gives (10.5/10 - 1) × 100 = 5. A zero on either side gives 0 instead of
                    ' dividing.
                    If curr_ind <> 0 And last_ind <> 0 Then
                        v_ind_t = (last_ind / curr_ind - 1) * 100
                    Else
                        v_ind_t = 0
                    End If

                    ' Column 6 first holds Differenza from the query; here it is overwritten with
                    ' the change between the last two candles of the chosen time frame.
                    DataGridView1(6, nr).Value = v_ind_t

                    If curr_vol <> 0 And last_vol <> 0 Then
                        v_ind_t = (last_vol / curr_vol - 1) * 100
                    Else
                        v_ind_t = 0
                    End If

                    ' Same calculation on volumes, written to the volume change column.
                    DataGridView1(9, nr).Value = v_ind_t

                    ' Change over the number of candles typed in t_ngg. Example: with 5 and h = 12
                    ' the last close is compared with candle 7. When h is not larger than that
                    ' count the result is 0.
                    If h > Val(t_ngg.Text) Then
                        curr_ind = v_chiu(h - Val(t_ngg.Text))
                    Else
                        curr_ind = 0
                    End If

                    If curr_ind <> 0 And last_ind <> 0 Then
                        v_ind_t = (last_ind / curr_ind - 1) * 100
                    Else
                        v_ind_t = 0
                    End If

                    DataGridView1(7, nr).Value = v_ind_t

                    If combo1.SelectedIndex = 0 Then

                        ' RSI
                        For i = 1 To h
                            ' RSI over GGBaseRSI changes: gains and losses between consecutive
                            ' closes in the window are summed separately. Bars up to the period
                            ' get 0. The smallest index read is i - GGBaseRSI, which stays at 1 or
                            ' above because i exceeds the period.
                            If i > ActParam.GGBaseRSI Then
                                var_2 = 0
                                var_1 = 0
                                For j = 1 To ActParam.GGBaseRSI
                                    'calcola le codazze delle candele
                                    If v_chiu(i - ActParam.GGBaseRSI + j) - v_chiu(i - ActParam.GGBaseRSI + j - 1) > 0 Then
                                        'allora è una candela al rialzo
                                        'somma le differenze al numeratore totale
                                        var_2 = var_2 + v_chiu(i - ActParam.GGBaseRSI + j) - v_chiu(i - ActParam.GGBaseRSI + j - 1)
                                    Else
                                        If v_chiu(i - ActParam.GGBaseRSI + j) - v_chiu(i - ActParam.GGBaseRSI + j - 1) < 0 Then
                                            'allora è una candela al ribasso
                                            'somma le differenze al denominatore totale
                                            var_1 = var_1 + Math.Abs(v_chiu(i - ActParam.GGBaseRSI + j) - v_chiu(i - ActParam.GGBaseRSI + j - 1))
                                        End If
                                    End If
                                Next
                                ' Only gains gives 100, only losses 0, and a flat window 50.
                                ' Otherwise 100 - 100/(1 + gains/losses): gains 6 and losses 2
                                ' give 100 - 100/4 = 75.
                                If var_2 <> 0 And var_1 = 0 Then
                                    v_ind(i) = 100
                                Else
                                    If var_2 = 0 And var_1 <> 0 Then
                                        v_ind(i) = 0
                                    Else
                                        If var_2 <> 0 And var_1 <> 0 Then
                                            v_ind(i) = 100 - (100 / (1 + var_2 / var_1))
                                        Else
                                            If var_2 = 0 And var_1 = 0 Then
                                                v_ind(i) = 50
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                v_ind(i) = 0
                            End If
                        Next

                        ' Only the last candle's value is shown; the earlier values serve only the
                        ' recursive indicators.
                        DataGridView1(10, nr).Value = v_ind(h)

                    Else
                        If combo1.SelectedIndex = 1 Then

                            'Indice ROC
                            For i = 1 To h
                                If i > ActParam.GGBaseROC Then
                                    ' ROC: percentage change of the close over GGBaseROC candles,
                                    ' e.g. 11 against 10 gives 10. Bars up to the period get 0.
                                    v_ind(i) = 100 * (v_chiu(i) - v_chiu(i - ActParam.GGBaseROC)) / v_chiu(i - ActParam.GGBaseROC)
                                Else
                                    v_ind(i) = 0
                                End If
                            Next

                            DataGridView1(10, nr).Value = v_ind(h)
                        Else
                            If combo1.SelectedIndex = 2 Then
                                'Indice MACD
                                'pre-calcola medie mobili 12 e 26 gg
                                'calcolo MM26gg
                                For i = 1 To h
                                    ' MACD with fixed lengths, independent of the title's
                                    ' parameters. The 26 average holds the first close up to bar
                                    ' 25, is the plain mean of closes 1 to 26 at bar 26, then
                                    ' follows an exponential average with weight 2/27. The 12
                                    ' average works the same way with weight 2/13.
                                    If i > 25 Then
                                        If i = 26 Then
                                            variab1 = 0
                                            For j = 1 To 26
                                                variab1 = variab1 + v_chiu(j)
                                            Next
                                            variab1 = variab1 / 26
                                            v_mm1(i) = variab1
                                        Else
                                            variab1 = 2 / 27
                                            v_mm1(i) = variab1 * v_chiu(i) + (1 - variab1) * v_mm1(i - 1)
                                        End If
                                    Else
                                        v_mm1(i) = v_chiu(1)
                                    End If
                                Next

                                'calcolo MM12 gg
                                For i = 1 To h
                                    If i > 11 Then
                                        If i = 12 Then
                                            variab1 = 0
                                            For j = 1 To 12
                                                variab1 = variab1 + v_chiu(j)
                                            Next
                                            variab1 = variab1 / 12
                                            v_mm2(i) = variab1
                                        Else
                                            variab1 = 2 / 13
                                            v_mm2(i) = variab1 * v_chiu(i) + (1 - variab1) * v_mm2(i - 1)
                                        End If
                                    Else
                                        v_mm2(i) = v_chiu(1)
                                    End If
                                Next
                                ' The indicator is the short average minus the long one; it is
                                ' positive when recent closes run above the longer average.
                                For i = 1 To h
                                    v_ind(i) = v_mm2(i) - v_mm1(i)
                                Next

                                DataGridView1(10, nr).Value = v_ind(h)
                            Else
                                If combo1.SelectedIndex = 3 Then

                                    ' Pista Ciclica
                                    'calcola la Media Mobile g_c
                                    For i = 1 To h
                                        ' Pista Ciclica: for bars past GGPistaC each value blends
                                        ' the close, weighted 2/(GGPistaC+1), with the previous
                                        ' value. Earlier bars hold the first close, which is where
                                        ' the recursion starts.
                                        If i > ActParam.GGPistaC Then
                                            If i = ActParam.GGPistaC Then
                                                variab1 = 0
                                                For j = 1 To ActParam.GGPistaC
                                                    variab1 = variab1 + v_chiu(i - ActParam.GGPistaC + j - 1)
                                                Next
                                                variab1 = variab1 / ActParam.GGPistaC
                                                v_ind(i) = variab1
                                            Else
                                                variab1 = v_ind(i - 1)
                                                variab1 = v_chiu(i) * 2 / (ActParam.GGPistaC + 1) + variab1 * (1 - 2 / (ActParam.GGPistaC + 1))
                                                v_ind(i) = variab1
                                            End If
                                        Else
                                            v_ind(i) = v_chiu(1)
                                        End If
                                    Next

                                    For i = 1 To h
                                        If i > ActParam.GGPistaC Then
                                            ' Distance of the close from that average as a
                                            ' percentage of the close: close 105 with average 100
                                            ' gives 100 × 5/105 ≈ 4.76. Bars up to the period get
                                            ' 0.
                                            v_ind(i) = 100 * (v_chiu(i) - v_ind(i)) / v_chiu(i)
                                        Else
                                            v_ind(i) = 0
                                        End If
                                    Next

                                    DataGridView1(10, nr).Value = v_ind(h)
                                Else
                                    If combo1.SelectedIndex = 4 Then

                                        ' Stocastico Lento
                                        'calcola %K di base
                                        For i = 1 To h
                                            ' Stochastic built on closes only, not on highs and
                                            ' lows. For bars past GGBaseStocastico, %K = 100 ×
                                            ' (close - lowest close)/(highest - lowest) over the
                                            ' window; earlier bars get the neutral 50.
                                            If i > ActParam.GGBaseStocastico Then
                                                var_2 = 0
                                                ' Start values for the search: the maximum starts at
                                                ' 0 and the minimum at 10000000, so any close in the
                                                ' window replaces them.
                                                var_1 = 10000000
                                                For j = 1 To ActParam.GGBaseStocastico
                                                    'calcola il chiusura x minimo e massimo dei g_k
                                                    If v_chiu(i - ActParam.GGBaseStocastico + j) > var_2 Then var_2 = v_chiu(i - ActParam.GGBaseStocastico + j)
                                                    If v_chiu(i - ActParam.GGBaseStocastico + j) < var_1 Then var_1 = v_chiu(i - ActParam.GGBaseStocastico + j)
                                                Next
                                                ' A flat window would divide by zero, so %K repeats
                                                ' the previous bar's value. Example: window range 10
                                                ' to 12 with close 11.5 gives 75.
                                                If var_2 - var_1 <> 0 Then
                                                    v_mm1(i) = 100 * (v_chiu(i) - var_1) / (var_2 - var_1)
                                                Else
                                                    v_mm1(i) = v_mm1(i - 1)
                                                End If
                                            Else
                                                v_mm1(i) = 50
                                            End If
                                        Next
                                        ' Slow line: at bar 3 the mean of the first three %K
                                        ' values, afterwards an equal-weight blend of the current
                                        ' %K and the previous slow value. The first two bars hold
                                        ' the first %K.
                                        For i = 1 To h
                                            If i > 2 Then
                                                If i = 3 Then
                                                    variab1 = 0
                                                    For j = 1 To 3
                                                        variab1 = variab1 + v_mm1(j)
                                                    Next
                                                    variab1 = variab1 / 3
                                                    v_ind(i) = variab1
                                                Else
                                                    variab1 = 0.5
                                                    v_ind(i) = variab1 * v_mm1(i) + (1 - variab1) * v_ind(i - 1)
                                                End If
                                            Else
                                                v_ind(i) = v_mm1(1)
                                            End If
                                        Next

                                        DataGridView1(10, nr).Value = v_ind(h)
                                    Else
                                        If combo1.SelectedIndex = 5 Then

                                            ' OBV
                                            For i = 1 To h
                                                If i > 1 Then
                                                    ' OBV in millions: the previous total gains or loses
                                                    ' the candle's volume divided by 1,000,000,
                                                    ' following the sign of the close change. An
                                                    ' unchanged close keeps the total. Example: close up
                                                    ' on 2,500,000 shares adds 2.5. The series starts
                                                    ' from 0 at the first candle.
                                                    If Math.Abs(v_chiu(i) - v_chiu(i - 1)) <> 0 Then
                                                        v_ind(i) = v_ind(i - 1) + (v_chiu(i) - v_chiu(i - 1)) / Math.Abs(v_chiu(i) - v_chiu(i - 1)) * (v_vol(i) / 1000000)
                                                    Else
                                                        v_ind(i) = v_ind(i - 1)
                                                    End If

                                                Else
                                                    v_ind(i) = 0
                                                End If
                                            Next

                                            DataGridView1(10, nr).Value = v_ind(h)
                                        Else
                                            If combo1.SelectedIndex = 6 Then

                                                'Volatilità
                                                'calcola prima la media delle differenze percentuali
                                                For i = 1 To h
                                                    ' Historical volatility on Differenza, which for
                                                    ' longer candles is the sum over the period. First,
                                                    ' the mean of the last GGBaseVolatilita values is
                                                    ' computed for each bar; bars before a full window
                                                    ' take the first value.
                                                    If i > (ActParam.GGBaseVolatilita - 1) Then
                                                        variab1 = 0
                                                        For j = (i - ActParam.GGBaseVolatilita + 1) To i
                                                            variab1 = variab1 + v_diff(j)
                                                        Next
                                                        variab1 = variab1 / ActParam.GGBaseVolatilita
                                                        v_mm1(i) = variab1
                                                    Else
                                                        v_mm1(i) = v_diff(1)
                                                    End If
                                                Next

                                                For i = 1 To h
                                                    If i > (ActParam.GGBaseVolatilita - 1) Then
                                                        variab1 = 0
                                                        For j = (i - ActParam.GGBaseVolatilita + 1) To i
                                                            ' Each squared term subtracts v_mm1(j), the mean of
                                                            ' the window that ends at j, not the mean at i.
                                                            variab1 = variab1 + (v_diff(j) - v_mm1(j)) ^ 2
                                                        Next
                                                        variab1 = variab1 / (ActParam.GGBaseVolatilita - 0)
                                                        ' The root of the mean squared deviation is
                                                        ' multiplied by the square root of 252. Bars without
                                                        ' a full window carry the first-window value from
                                                        ' the previous loop.
                                                        v_ind(i) = (Math.Sqrt(variab1) * Math.Sqrt(252))
                                                    Else
                                                        v_ind(i) = v_mm1(i)
                                                    End If
                                                Next

                                                DataGridView1(10, nr).Value = v_ind(h)
                                            Else
                                                If combo1.SelectedIndex = 7 Then

                                                    ' ADX
                                                    'Step 0 calcola per ogni candela il valore dei Movimenti Direzionali Positivo e Negativo
                                                    For i = 1 To h
                                                        If i <> 1 Then
                                                            'definisce il movimento direzionale
                                                            variab1 = v_max(i) - v_max(i - 1)
                                                            If Math.Abs(v_min(i) - v_min(i - 1)) > Math.Abs(variab1) Then
                                                                variab1 = v_min(i) - v_min(i - 1)
                                                            End If
                                                            If variab1 > 0 Then
                                                                v_mm1(i) = Math.Abs(variab1)
                                                                v_mm2(i) = 0
                                                            Else
                                                                v_mm2(i) = Math.Abs(variab1)
                                                                v_mm1(i) = 0
                                                            End If
                                                            ' True range: the largest of high minus low and the
                                                            ' distances of high and low from the previous close.
                                                            ' The first bar has no previous close and gets zeros
                                                            ' throughout.
                                                            v_mm3(i) = Math.Abs(v_max(i) - v_min(i))
                                                            If Math.Abs(v_max(i) - v_chiu(i - 1)) > v_mm3(i) Then
                                                                v_mm3(i) = Math.Abs(v_max(i) - v_chiu(i - 1))
                                                            End If
                                                            If Math.Abs(v_min(i) - v_chiu(i - 1)) > v_mm3(i) Then
                                                                v_mm3(i) = Math.Abs(v_min(i) - v_chiu(i - 1))
                                                            End If
                                                        Else
                                                            v_mm1(i) = 0
                                                            v_mm2(i) = 0
                                                            v_mm3(i) = 0
                                                        End If
                                                    Next
                                                    For i = 1 To h
                                                        ' Both directional moves become percentages of the
                                                        ' true range; a zero range gives 0 for both instead
                                                        ' of dividing.
                                                        If v_mm3(i) <> 0 Then
                                                            variab1 = (v_mm1(i) / v_mm3(i)) * 100
                                                            v_mm1(i) = variab1
                                                            variab2 = (v_mm2(i) / v_mm3(i)) * 100
                                                            v_mm2(i) = variab2
                                                        Else
                                                            v_mm1(i) = 0
                                                            v_mm2(i) = 0
                                                        End If
                                                    Next
                                                    'step 1 calcola le Direcional Indicator
                                                    For i = 1 To h
                                                        ' Smoothing runs in place in ascending order. At a
                                                        ' bar past the period, v_mm1(i) still holds its raw
                                                        ' value while v_mm1(i-1) already holds the smoothed
                                                        ' one, weighted 2/(GGBaseADX+1). Bars before the
                                                        ' period take the value at index 1.
                                                        If i > (ActParam.GGBaseADX - 1) Then
                                                            If i = ActParam.GGBaseADX Then
                                                                variab1 = 0
                                                                For j = 1 To ActParam.GGBaseADX
                                                                    variab1 = variab1 + v_mm1(j)
                                                                Next
                                                                variab1 = variab1 / ActParam.GGBaseADX
                                                                v_mm1(i) = variab1
                                                            Else
                                                                variab1 = 2 / (ActParam.GGBaseADX + 1)
                                                                v_mm1(i) = variab1 * v_mm1(i) + (1 - variab1) * v_mm1(i - 1)
                                                            End If
                                                        Else
                                                            v_mm1(i) = v_mm1(1)
                                                        End If
                                                    Next
                                                    For i = 1 To h
                                                        If i > (ActParam.GGBaseADX - 1) Then
                                                            If i = ActParam.GGBaseADX Then
                                                                variab1 = 0
                                                                For j = 1 To ActParam.GGBaseADX
                                                                    variab1 = variab1 + v_mm2(j)
                                                                Next
                                                                variab1 = variab1 / ActParam.GGBaseADX
                                                                v_mm2(i) = variab1
                                                            Else
                                                                variab1 = 2 / (ActParam.GGBaseADX + 1)
                                                                v_mm2(i) = variab1 * v_mm2(i) + (1 - variab1) * v_mm2(i - 1)
                                                            End If
                                                        Else
                                                            v_mm2(i) = v_mm2(1)
                                                        End If
                                                    Next

                                                    'step 2 calcola il Directional Movement Index Indicator
                                                    For i = 1 To h
                                                        variab1 = v_mm1(i)
                                                        variab2 = v_mm2(i)
                                                        ' DX: the gap between the two smoothed directional
                                                        ' lines over their sum, in percent. Example: 30 and
                                                        ' 10 give 20/40 × 100 = 50. Bars before the period,
                                                        ' or with both lines at 0, take the value at index
                                                        ' 1.
                                                        If i > (ActParam.GGBaseADX - 1) And (variab1 + variab2) <> 0 Then
                                                            v_ind(i) = (Math.Abs(variab1 - variab2) / (variab1 + variab2)) * 100
                                                        Else
                                                            v_ind(i) = v_ind(1)
                                                        End If
                                                    Next

                                                    'step 3 Calcola infine ADX!
                                                    For i = 1 To h
                                                        ' ADX: the DX series is smoothed in place with the
                                                        ' same scheme and weight as the directional lines.
                                                        If i > (ActParam.GGBaseADX - 1) Then
                                                            If i = ActParam.GGBaseADX Then
                                                                variab1 = 0
                                                                For j = 1 To ActParam.GGBaseADX
                                                                    variab1 = variab1 + v_ind(j)
                                                                Next
                                                                variab1 = variab1 / ActParam.GGBaseADX
                                                                v_ind(i) = variab1
                                                            Else
                                                                variab1 = 2 / (ActParam.GGBaseADX + 1)
                                                                v_ind(i) = variab1 * v_ind(i) + (1 - variab1) * v_ind(i - 1)
                                                            End If
                                                        Else
                                                            v_ind(i) = v_ind(1)
                                                        End If
                                                    Next

                                                    DataGridView1(10, nr).Value = v_ind(h)

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If

                ' Command, adapter and dataset are recreated for every title, and the references
                ' are dropped here before the next one.
                tDB3 = Nothing
                DBAdapter3 = Nothing
                DBComando3 = Nothing
            Next

            ' Filtering runs only after every row has its computed values, because TestFiltro
            ' compares the grid cells, not the database fields.
            If filtroon <> 0 Then
                For i = 0 To DataGridView1.RowCount - 1
                    ' Tag 0 marks rows to keep and 1 rows to delete, so testing is finished before
                    ' any deletion shifts the row indexes.
                    If TestFiltro(i) <> 0 Then
                        DataGridView1.Rows(i).Tag = 0
                    Else
                        DataGridView1.Rows(i).Tag = 1
                    End If
                Next
                DataGridView1.ClearSelection()
                i = 0
                ' i advances only when a row is kept; after a deletion the next row moves into the
                ' same index.
                While i <= DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Tag = 1 Then
                        ' The grid is bound to a table, whose current row (one while any is left) cannot be hidden: the row leaves the table's view.
                        CType(DataGridView1.Rows(i).DataBoundItem, DataRowView).Delete()
                    Else
                        i = i + 1
                    End If
                End While
                DataGridView1.Refresh()
            End If

        End If

        ' Puts back the title that was current before the scan, whatever ran in the loop.
        rntitolo = rntitlocal
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub list1_DoubleClick(sender As Object, e As EventArgs) Handles list1.DoubleClick
        'Rimuovi con doppio click dalla lista la voce selezionata

        If list1.Items.Count > 0 Then
            If list1.SelectedItems.Count > 0 Then
                ' Double-click removal behaves the same as the delete button, with confirmation.
                If MsgBox("Rimuovere  " & list1.SelectedItem & "  dalla lista dei Filtri?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    list1.Items.Remove(list1.SelectedItem)
                End If
            End If
        End If

    End Sub

    Private Sub refreshlab_Click(sender As Object, e As EventArgs) Handles refreshlab.Click

        ' Proposes the current refresh interval, or 45 seconds when none is set yet.
        Dim nttmp As String = Trim(Str(nsecscan))

        If nsecscan = 0 Then nttmp = "45"
        nttmp = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", nttmp)
        ' An out-of-range answer gets one more prompt; whatever comes back is then clamped.
        If Val(nttmp) < 5 Or Val(nttmp) > 60 Then
            nttmp = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", nttmp)
        End If
        nsecscan = Val(nttmp)
        ' Clamping keeps the interval within 5 to 60 seconds: an answer of 3 becomes 5, and text
        ' that Val reads as 0 also becomes 5.
        If nsecscan < 5 Then nsecscan = 5
        If nsecscan > 60 Then nsecscan = 60

        ' Timer interval in milliseconds. Starting the timer swaps the start button for the stop
        ' button; stopagg reverses both.
        timer1.Interval = nsecscan * 1000
        refreshlab.Visible = False
        stopagg.Visible = True
        timer1.Enabled = True


    End Sub

    Private Sub salva_Click(sender As Object, e As EventArgs) Handles salva.Click
        'Salva dalla lista per il modello delle preferenze

        Dim savefiledi1 As New SaveFileDialog()
        Dim nt As Integer
        Dim file_name, toout As String

        savefiledi1.Title = "Salva la Lista dei Filtri correnti su di un Modello ..."
        savefiledi1.InitialDirectory = path_db & "Modelli"
        savefiledi1.AddExtension = True
        savefiledi1.DefaultExt = "mfs"
        savefiledi1.OverwritePrompt = True
        savefiledi1.Filter = "File Modello Filtri Scansione (*.mfs)|*.mfs"

        ' Show the Dialog.
        If savefiledi1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            file_name = savefiledi1.FileName

            ' The existing file is deleted first because WriteAllText is called with append set to
            ' True and would otherwise add to the old content.
            If My.Computer.FileSystem.FileExists(file_name) Then
                Kill(file_name)
            End If

            toout = ""
            For nt = 0 To list1.Items.Count - 1
                ' One entry per line, trimmed, each ending with CR LF; carica reads this same
                ' layout back.
                toout = toout & Trim(list1.Items(nt).ToString) & Chr(13) & Chr(10)
            Next
            My.Computer.FileSystem.WriteAllText(file_name, toout, True)
        End If

    End Sub

    Private Sub stopagg_Click(sender As Object, e As EventArgs) Handles stopagg.Click
        refreshlab.Visible = True
        stopagg.Visible = False
        timer1.Enabled = False
    End Sub

    Private Sub svuota_Click(sender As Object, e As EventArgs) Handles svuota.Click
        list1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Builds the SQL part of the filter. Entries that mention "Titoli." once are appended as " AND
    ''' entry"; entries that mention it twice or more are wrapped in parentheses, so an OR inside
    ''' them stays grouped. Entries without "Titoli." are left to TestFiltro. Example:
    ''' "Titoli.Tipo='A' OR Titoli.Tipo='B'" becomes " AND (Titoli.Tipo='A' OR Titoli.Tipo='B')".
    ''' </summary>
    Public Sub ComponiQuery()
        ' Compone la Query di scansione in base ai filtri specificati

        Dim nt, po1, po2 As Integer

        strqueryfilt = ""

        For nt = 0 To list1.Items.Count - 1
            ' The entry is read through list1.Text, which requires selecting it; the loop leaves
            ' the last entry selected.
            list1.SelectedIndex = nt
            po1 = InStr(1, list1.Text, "Titoli.")
            po2 = InStr(po1 + 1, list1.Text, "Titoli.")
            If po1 > 0 And po2 = 0 Then
                strqueryfilt = strqueryfilt & " AND " & list1.Text
            Else
                If po1 > 0 And po2 > 0 Then
                    strqueryfilt = strqueryfilt & " AND (" & list1.Text & ")"
                End If
            End If
        Next

    End Sub

    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick

        aggiorna_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Returns -1 when grid row i satisfies every value filter in the list and 0 at the first one
    ''' it fails, where the loop stops. Entries it does not recognise, or whose operator is none of
    ''' &gt;, &gt;=, &lt;, &lt;= and =, leave the result unchanged. An empty list therefore keeps
    ''' every row.
    ''' </summary>
    Public Function TestFiltro(ByVal i As Integer) As Integer
        ' Esegue Filtro

        Dim nt As Integer
        Dim val1, oper1, val2 As String

        Dim risult As Integer

        risult = -1

        For nt = 0 To list1.Items.Count - 1
            list1.SelectedIndex = nt

            ' The order of the substring tests matters, since the first match decides which column
            ' is compared. The Mid start positions assume the "Valori." prefix: "Valori.Valore" is
            ' 13 characters, so the operator starts at 14.
            If InStr(1, list1.Text, "Valore") > 0 Then
                val1 = DataGridView1(5, i).Value
                ' Example: "Valori.Valore>=12.5" gives operator ">=" and value "12.5", compared
                ' with the close in column 5.
                oper1 = ExtractOper(Mid(list1.Text, 14, Len(list1.Text)))
                val2 = ExtractValor(Mid(list1.Text, 14, Len(list1.Text)))
                If oper1 = ">" Then
                    If Val(val1) > Val(val2) Then
                        risult = -1
                    Else
                        risult = 0
                        Exit For
                    End If
                Else
                    If oper1 = ">=" Then
                        If Val(val1) >= Val(val2) Then
                            risult = -1
                        Else
                            risult = 0
                            Exit For
                        End If
                    Else
                        If oper1 = "<" Then
                            If Val(val1) < Val(val2) Then
                                risult = -1
                            Else
                                risult = 0
                                Exit For
                            End If
                        Else
                            If oper1 = "<=" Then
                                If Val(val1) <= Val(val2) Then
                                    risult = -1
                                Else
                                    risult = 0
                                    Exit For
                                End If
                            Else
                                If oper1 = "=" Then
                                    If Val(val1) = Val(val2) Then
                                        risult = -1
                                    Else
                                        risult = 0
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' "Valori.Differenza%" is 18 characters, so the condition starts at 19; the value
                ' compared is the computed change in column 6.
                If InStr(1, list1.Text, "Differenza%") > 0 Then
                    val1 = DataGridView1(6, i).Value
                    oper1 = ExtractOper(Mid(list1.Text, 19, Len(list1.Text)))
                    val2 = ExtractValor(Mid(list1.Text, 19, Len(list1.Text)))
                    If oper1 = ">" Then
                        If Val(val1) > Val(val2) Then
                            risult = -1
                        Else
                            risult = 0
                            Exit For
                        End If
                    Else
                        If oper1 = ">=" Then
                            If Val(val1) >= Val(val2) Then
                                risult = -1
                            Else
                                risult = 0
                                Exit For
                            End If
                        Else
                            If oper1 = "<" Then
                                If Val(val1) < Val(val2) Then
                                    risult = -1
                                Else
                                    risult = 0
                                    Exit For
                                End If
                            Else
                                If oper1 = "<=" Then
                                    If Val(val1) <= Val(val2) Then
                                        risult = -1
                                    Else
                                        risult = 0
                                        Exit For
                                    End If
                                Else
                                    If oper1 = "=" Then
                                        If Val(val1) = Val(val2) Then
                                            risult = -1
                                        Else
                                            risult = 0
                                            Exit For
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' "Valori.Diff%5gg" is 15 characters, so the condition starts at 16. This
                    ' entry compares column 7, the change over the number of candles typed in
                    ' t_ngg, whatever that number is.
                    If InStr(1, list1.Text, "Diff%5gg") > 0 Then
                        val1 = DataGridView1(7, i).Value
                        oper1 = ExtractOper(Mid(list1.Text, 16, Len(list1.Text)))
                        val2 = ExtractValor(Mid(list1.Text, 16, Len(list1.Text)))
                        If oper1 = ">" Then
                            If Val(val1) > Val(val2) Then
                                risult = -1
                            Else
                                risult = 0
                                Exit For
                            End If
                        Else
                            If oper1 = ">=" Then
                                If Val(val1) >= Val(val2) Then
                                    risult = -1
                                Else
                                    risult = 0
                                    Exit For
                                End If
                            Else
                                If oper1 = "<" Then
                                    If Val(val1) < Val(val2) Then
                                        risult = -1
                                    Else
                                        risult = 0
                                        Exit For
                                    End If
                                Else
                                    If oper1 = "<=" Then
                                        If Val(val1) <= Val(val2) Then
                                            risult = -1
                                        Else
                                            risult = 0
                                            Exit For
                                        End If
                                    Else
                                        If oper1 = "=" Then
                                            If Val(val1) = Val(val2) Then
                                                risult = -1
                                            Else
                                                risult = 0
                                                Exit For
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' "Valori.Volume" is 13 characters, so the condition starts at 14;
                        ' compared with column 8.
                        If InStr(1, list1.Text, "Volume") > 0 Then
                            val1 = DataGridView1(8, i).Value
                            oper1 = ExtractOper(Mid(list1.Text, 14, Len(list1.Text)))
                            val2 = ExtractValor(Mid(list1.Text, 14, Len(list1.Text)))
                            If oper1 = ">" Then
                                If Val(val1) > Val(val2) Then
                                    risult = -1
                                Else
                                    risult = 0
                                    Exit For
                                End If
                            Else
                                If oper1 = ">=" Then
                                    If Val(val1) >= Val(val2) Then
                                        risult = -1
                                    Else
                                        risult = 0
                                        Exit For
                                    End If
                                Else
                                    If oper1 = "<" Then
                                        If Val(val1) < Val(val2) Then
                                            risult = -1
                                        Else
                                            risult = 0
                                            Exit For
                                        End If
                                    Else
                                        If oper1 = "<=" Then
                                            If Val(val1) <= Val(val2) Then
                                                risult = -1
                                            Else
                                                risult = 0
                                                Exit For
                                            End If
                                        Else
                                            If oper1 = "=" Then
                                                If Val(val1) = Val(val2) Then
                                                    risult = -1
                                                Else
                                                    risult = 0
                                                    Exit For
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' "Valori.Diff%Vol" is 15 characters; compared with the volume change
                            ' in column 9.
                            If InStr(1, list1.Text, "Diff%Vol") > 0 Then
                                val1 = DataGridView1(9, i).Value
                                oper1 = ExtractOper(Mid(list1.Text, 16, Len(list1.Text)))
                                val2 = ExtractValor(Mid(list1.Text, 16, Len(list1.Text)))
                                If oper1 = ">" Then
                                    If Val(val1) > Val(val2) Then
                                        risult = -1
                                    Else
                                        risult = 0
                                        Exit For
                                    End If
                                Else
                                    If oper1 = ">=" Then
                                        If Val(val1) >= Val(val2) Then
                                            risult = -1
                                        Else
                                            risult = 0
                                            Exit For
                                        End If
                                    Else
                                        If oper1 = "<" Then
                                            If Val(val1) < Val(val2) Then
                                                risult = -1
                                            Else
                                                risult = 0
                                                Exit For
                                            End If
                                        Else
                                            If oper1 = "<=" Then
                                                If Val(val1) <= Val(val2) Then
                                                    risult = -1
                                                Else
                                                    risult = 0
                                                    Exit For
                                                End If
                                            Else
                                                If oper1 = "=" Then
                                                    If Val(val1) = Val(val2) Then
                                                        risult = -1
                                                    Else
                                                        risult = 0
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' "Valori.Indicatore" is 17 characters, so the condition starts at
                                ' 18. Example: "Valori.Indicatore>=80" with an indicator of 75.3
                                ' fails, and the row is removed.
                                If InStr(1, list1.Text, "Indicatore") > 0 Then
                                    val1 = DataGridView1(10, i).Value
                                    oper1 = ExtractOper(Mid(list1.Text, 18, Len(list1.Text)))
                                    val2 = ExtractValor(Mid(list1.Text, 18, Len(list1.Text)))
                                    If oper1 = ">" Then
                                        If Val(val1) > Val(val2) Then
                                            risult = -1
                                        Else
                                            risult = 0
                                            Exit For
                                        End If
                                    Else
                                        If oper1 = ">=" Then
                                            If Val(val1) >= Val(val2) Then
                                                risult = -1
                                            Else
                                                risult = 0
                                                Exit For
                                            End If
                                        Else
                                            If oper1 = "<" Then
                                                If Val(val1) < Val(val2) Then
                                                    risult = -1
                                                Else
                                                    risult = 0
                                                    Exit For
                                                End If
                                            Else
                                                If oper1 = "<=" Then
                                                    If Val(val1) <= Val(val2) Then
                                                        risult = -1
                                                    Else
                                                        risult = 0
                                                        Exit For
                                                    End If
                                                Else
                                                    If oper1 = "=" Then
                                                        If Val(val1) = Val(val2) Then
                                                            risult = -1
                                                        Else
                                                            risult = 0
                                                            Exit For
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    ' The pattern flags only honour "="; any other operator leaves
                                    ' the result as it was.
                                    If InStr(1, list1.Text, "CSHammer") > 0 Then
                                        val1 = DataGridView1(13, i).Value
                                        oper1 = ExtractOper(Mid(list1.Text, 16, Len(list1.Text)))
                                        val2 = ExtractValor(Mid(list1.Text, 16, Len(list1.Text)))
                                        If oper1 = "=" Then
                                            If Val(val1) = Val(val2) Then
                                                risult = -1
                                            Else
                                                risult = 0
                                                Exit For
                                            End If
                                        End If
                                    Else
                                        If InStr(1, list1.Text, "HADoji") > 0 Then
                                            val1 = DataGridView1(14, i).Value
                                            oper1 = ExtractOper(Mid(list1.Text, 14, Len(list1.Text)))
                                            val2 = ExtractValor(Mid(list1.Text, 14, Len(list1.Text)))
                                            If oper1 = "=" Then
                                                If Val(val1) = Val(val2) Then
                                                    risult = -1
                                                Else
                                                    risult = 0
                                                    Exit For
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Next

        ' -1 means keep, which ElabGrid maps to Tag 0.
        Return risult

    End Function

    ''' <summary>
    ''' Concatenates every &gt;, &lt; and = in the string in order of appearance: "&gt;=80" gives
    ''' "&gt;=". Two-character operators work only because their characters are adjacent in the
    ''' entry.
    ''' </summary>
    Public Function ExtractOper(ByVal strformula As String) As String
        ' Estrae l'operatore della formula 1 dalla formula letta come stringa

        Dim zz As Integer
        Dim strc As String
        Dim outst As String

        outst = ""
        For zz = 1 To Len(strformula)
            strc = Mid(strformula, zz, 1)
            If strc = ">" Or strc = "<" Or strc = "=" Then
                outst = outst & strc
            End If
        Next

        Return outst

    End Function

    ''' <summary>
    ''' Returns the string with every &gt;, &lt; and = removed: "&gt;=80" gives "80". Spaces and
    ''' other characters stay, and Val ignores spaces when the value is compared.
    ''' </summary>
    Public Function ExtractValor(ByVal strformula As String) As String
        ' Estrae il valore della formula 1 dalla formula letta come stringa

        Dim zz As Integer
        Dim strc As String
        Dim outst As String

        outst = ""
        For zz = 1 To Len(strformula)
            strc = Mid(strformula, zz, 1)
            If strc = ">" Or strc = "<" Or strc = "=" Then
                'nulla da fare
            Else
                outst = outst & strc
            End If
        Next

        Return outst

    End Function

    Private Sub t_ngg_TextChanged(sender As Object, e As EventArgs) Handles t_ngg.TextChanged
        ' Minnimo Un Giorno ...

        If Val(t_ngg.Text) = 0 Then
            ' Assigning the text fires this handler again, but Val("5") is not 0, so it stops
            ' there. Clearing the box or typing text that Val reads as 0 resets it at once.
            t_ngg.Text = "5"
        End If

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Handler della griglia ScanF

        Dim f_g As f_grafse

        ' Only a click on the content of column 0 opens the chart; the title is taken from column
        ' 11 of the current cell's row.
        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            rntitolo = DataGridView1(11, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 1
            f_g = New f_grafse
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then
                f_g.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop <> 0 Then
                f_g.TopMost = True
            Else
                f_g.TopMost = False
            End If
            ' rntitolo, ascan and windowsMove are globals set before the chart form is shown.
            ' PreferenzeGenerali decides whether it opens inside the main window and whether it
            ' stays on top.
            windowsMove = -1
            f_g.Show()
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Handler della griglia ScanF

        Dim f_g As f_grafse

        ' The row index check keeps a header double click from opening a chart.
        If DataGridView1.Rows.Count > 0 And e.RowIndex >= 0 Then
            rntitolo = DataGridView1(11, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 1
            f_g = New f_grafse
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then
                f_g.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop <> 0 Then
                f_g.TopMost = True
            Else
                f_g.TopMost = False
            End If
            windowsMove = -1
            f_g.Show()
        End If

    End Sub

    ''' <summary>
    ''' Colours the four computed change and indicator columns by sign: positive aqua, negative
    ''' light salmon, zero pale green. Val turns each cell value into a number before the test.
    ''' </summary>
    Private Sub TestValori()
        Dim nr As Integer

        If DataGridView1.RowCount > 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            For nr = 0 To DataGridView1.RowCount - 1
                'calcola il valore indicato
                If Val(DataGridView1(6, nr).Value) > 0 Then
                    DataGridView1(6, nr).Style.BackColor = Color.Aqua
                Else
                    If Val(DataGridView1(6, nr).Value) < 0 Then
                        DataGridView1(6, nr).Style.BackColor = Color.LightSalmon
                    Else
                        If Val(DataGridView1(6, nr).Value) = 0 Then
                            DataGridView1(6, nr).Style.BackColor = Color.PaleGreen
                        End If
                    End If
                End If
                If Val(DataGridView1(7, nr).Value) > 0 Then
                    DataGridView1(7, nr).Style.BackColor = Color.Aqua
                Else
                    If Val(DataGridView1(7, nr).Value) < 0 Then
                        DataGridView1(7, nr).Style.BackColor = Color.LightSalmon
                    Else
                        If Val(DataGridView1(7, nr).Value) = 0 Then
                            DataGridView1(7, nr).Style.BackColor = Color.PaleGreen
                        End If
                    End If
                End If
                If Val(DataGridView1(9, nr).Value) > 0 Then
                    DataGridView1(9, nr).Style.BackColor = Color.Aqua
                Else
                    If Val(DataGridView1(9, nr).Value) < 0 Then
                        DataGridView1(9, nr).Style.BackColor = Color.LightSalmon
                    Else
                        If Val(DataGridView1(9, nr).Value) = 0 Then
                            DataGridView1(9, nr).Style.BackColor = Color.PaleGreen
                        End If
                    End If
                End If
                If Val(DataGridView1(10, nr).Value) > 0 Then
                    DataGridView1(10, nr).Style.BackColor = Color.Aqua
                Else
                    If Val(DataGridView1(10, nr).Value) < 0 Then
                        DataGridView1(10, nr).Style.BackColor = Color.LightSalmon
                    Else
                        If Val(DataGridView1(10, nr).Value) = 0 Then
                            DataGridView1(10, nr).Style.BackColor = Color.PaleGreen
                        End If
                    End If
                End If
            Next
            ' Lets pending messages be processed so the new colours are painted before the cursor
            ' is reset.
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' After the user sorts the grid, values, filtering and colours are all rebuilt for the new row
    ''' order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        ElabGrid()
        TestValori()

    End Sub

    ''' <summary>
    ''' Colours are applied again once the form is first displayed.
    ''' </summary>
    Private Sub f_scan_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TestValori()
    End Sub

    Private Sub SelezionaT1_Click(sender As Object, e As EventArgs) Handles SelezionaT1.Click

        ' Each preset replaces the whole filter list with one grid-side condition and refreshes at
        ' once. It only filters while the filter check box is checked. This one keeps titles whose
        ' change over the t_ngg candles exceeds 3%.
        list1.Items.Clear()
        list1.Items.Add("Valori.Diff%5gg>3")
        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()
    End Sub

    Private Sub SelezionaT2_Click(sender As Object, e As EventArgs) Handles SelezionaT2.Click

        list1.Items.Clear()
        ' Keeps titles whose chosen indicator is 80 or more; the threshold applies to whichever
        ' indicator combo1 selects.
        list1.Items.Add("Valori.Indicatore>=80")
        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()
    End Sub

    Private Sub SelezionaT3_Click(sender As Object, e As EventArgs) Handles SelezionaT3.Click

        list1.Items.Clear()
        ' Keeps titles whose chosen indicator is 20 or less.
        list1.Items.Add("Valori.Indicatore<=20")
        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()
    End Sub

    Private Sub SelezionaT4_Click(sender As Object, e As EventArgs) Handles SelezionaT4.Click

        list1.Items.Clear()
        ' Keeps titles whose last candle passed the hammer test.
        list1.Items.Add("Valori.CSHammer=1")
        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()
    End Sub

    Private Sub SelezionaT5_Click(sender As Object, e As EventArgs) Handles SelezionaT5.Click

        list1.Items.Clear()
        ' Keeps titles whose Heikin Ashi test set the doji flag, which needs more than four
        ' candles.
        list1.Items.Add("Valori.HADoji=1")
        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()
    End Sub

    Private Sub UnDockWindow_Click(sender As Object, e As EventArgs) Handles UnDockWindow.Click
        ' Undock della Finestra

        On Error Resume Next
        ' Errors while detaching are ignored, so the form ends up without an MDI parent either
        ' way; the dock handler sets frmMain back as parent.
        SganciaMdi(Me)
        Me.MdiParent = Nothing

    End Sub

    Private Sub DockWindow_Click(sender As Object, e As EventArgs) Handles DockWindow.Click
        ' Dock della Finestra

        On Error Resume Next
        Me.MdiParent = frmMain

    End Sub

    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click

        On Error Resume Next

        ' Opens the online help page through the shell, using the root of the drive the
        ' application runs from as the working directory.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.helpdocs.example/guida-online/scansione-parametrica-dei-titoli-in-archivio", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub
End Class
