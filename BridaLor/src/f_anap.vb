''' <summary>
''' Shows, for the current portfolio, one grid row per security with purchase operations, priced at
''' the last close on or before the date in t_dt1. Each row gets invested amount, units, margin,
''' current value and total and annualised percentage returns, and the bottom text boxes get
''' portfolio totals. LoadGrid builds the rows from Titoli and Operazioni with zero placeholders;
''' ElabGrid then queries Valori and Operazioni per row and writes the figures into those cells, so
''' LoadGrid must run first. ElabGrid is reached from the refresh button, the repeating timer,
''' sorting, first activation and portfolio change, and the elabincorso flag blocks re-entry. A
''' click on a row sets the shared rntitolo and opens an f_grafse window for that security.
''' </summary>
Public Class f_anap

	'Dati "Connessione Locale PORTAFOGLIO/TITOLI/VALORI":
	Dim DBComandoTmp As OleDb.OleDbCommand
	''' <summary>
	''' Adapter and DataSet behind DataGridView1, replaced by each LoadGrid and released when the
	''' form closes.
	''' </summary>
	Dim DBAdapterTmp As OleDb.OleDbDataAdapter
	Dim DBResultTmp As DataSet

	''' <summary>
	''' Running count written into the "N." column; it is reset at the start of each ElabGrid, so
	''' rows are numbered in their current grid order.
	''' </summary>
	Dim nserie As Integer
	''' <summary>
	''' Holds the shared rntitolo while ElabGrid overwrites it row by row, so the caller's value can
	''' be put back at the end.
	''' </summary>
	Dim rntitlocal As Long
	''' <summary>
	''' Integer used as a flag. 0 means the first activation has not been handled yet; True stores
	''' -1, so Not noloadgr becomes 0 and the load block is skipped on later activations.
	''' </summary>
	Dim noloadgr As Integer
	''' <summary>
	''' Set while ElabGrid runs. Application.DoEvents inside its loop lets timer ticks, sorting or
	''' button clicks arrive mid-run, and this flag turns those nested calls into no-ops.
	''' </summary>
	Dim elabincorso As Boolean

	Private Sub aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiorna.Click

        ElabGrid()

    End Sub

	''' <summary>
	''' Each tick recalculates the figures of the rows already loaded. It does not reload the row
	''' list.
	''' </summary>
	Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick

		aggiorna_Click(Nothing, Nothing)

	End Sub

	''' <summary>
	''' Starts automatic refresh. The interval is asked for once, then asked again once if out of
	''' range, and finally clamped. For example, typing 2 twice gives 5 seconds, and text that Val
	''' reads as 0 also gives 5.
	''' </summary>
	Private Sub refreshlab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshlab.Click

		Dim intervallo As String

		intervallo = Trim(Str(nsecscan))
		' When no interval has been set yet (shared nsecscan is 0), the prompt suggests 45
		' seconds.
		If nsecscan = 0 Then intervallo = "45"
		intervallo = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", intervallo)
		If Val(intervallo) < 5 Or Val(intervallo) > 60 Then
			intervallo = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", intervallo)
		End If
		nsecscan = Val(intervallo)
		If nsecscan < 5 Then nsecscan = 5
		If nsecscan > 60 Then nsecscan = 60
		' The Timer interval is in milliseconds, so 45 seconds becomes 45000.
		timer1.Interval = nsecscan * 1000
		' The two buttons swap visibility, so only the action that fits the current timer state is
		' offered.
		refreshlab.Visible = False
		stopagg.Visible = True
		timer1.Enabled = True

	End Sub

	Private Sub stopagg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopagg.Click

		refreshlab.Visible = True
		stopagg.Visible = False
		timer1.Enabled = False

	End Sub

	''' <summary>
	''' Runs only on the first activation. If no portfolio is selected, the selection dialog is
	''' shown first. If the user still picks none, the grid stays empty, but the flag is set anyway
	''' and the dialog is not offered again on later activations.
	''' </summary>
	Private Sub f_anap_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

		If Not noloadgr Then
			If rnportafoglio = 0 Then f_openport.ShowDialog()
			If rnportafoglio <> 0 Then
				l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
				LoadGrid()
				aggiorna_Click(Nothing, Nothing)
			End If
			noloadgr = True
		End If

	End Sub

	Private Sub f_anap_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Resets the shared ascan, which the row clicks set to 4 before opening a chart window.
		ascan = 0
		DBResultTmp = Nothing
		DBAdapterTmp = Nothing

	End Sub

	Private Sub f_anap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		noloadgr = False
		' The reference date defaults to today. ElabGrid prices each security at its last close on
		' or before this date.
		t_dt1.Value = Now.Date
		' Places the totals strip 130 pixels above the form's bottom edge, with the label 2 pixels
		' lower. f_anap_Resize repeats these values so the strip stays in place when the form is
		' resized.
		Label1.Top = Me.Height - 128
		t_importo.Top = Me.Height - 130
		t_quote.Top = Me.Height - 130
		t_margine.Top = Me.Height - 130
		t_capitale.Top = Me.Height - 130
		t_perctot.Top = Me.Height - 130
		t_percann.Top = Me.Height - 130
		DockWindow.Top = Me.Height - 130
		UnDockWindow.Top = Me.Height - 130

	End Sub

	''' <summary>
	''' Rebuilds the grid rows for rnportafoglio. Numeric columns are created as zero placeholders
	''' through CINT/CDBL, so ElabGrid can overwrite them and the cells take the number formats set
	''' below.
	''' </summary>
	Sub LoadGrid()

		Cursor.Current = Cursors.WaitCursor
		DataGridView1.DataSource = Nothing
		DataGridView1.Visible = False

		' The query returns 15 fields, which sit at grid indices 1 to 15 after column 0. So NS is
		' 1, DataIni is 2, the amounts are 6 to 11 and Titoli.RN is 13, which is the index every
		' handler reads to get the security.
		cmdsql = "SELECT CINT(0) AS NS, ' ' AS DataIni, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, CDBL(0.0) AS PImporto, CDBL(0.0) AS NQuote, CDBL(0.0) AS Margine, CDBL(0.0) AS Capitale, CDBL(0.0) AS RendN, CDBL(0.0) AS RendAnn, Operazioni.RNPortafoglio, Titoli.RN, Operazioni.RNOperazione, Operazioni.Tipo "
		cmdsql = cmdsql & "FROM Titoli INNER JOIN Operazioni ON Titoli.RN = Operazioni.RNTitolo "
		' Grouping on every selected key field collapses a security's several purchases into one
		' row. HAVING then keeps only purchases ('A') with RNOperazione 0 in this portfolio.
		cmdsql = cmdsql & "GROUP BY Titoli.Paniere, Titoli.Tipo, Operazioni.RNPortafoglio, Titoli.Nome, Titoli.RN, Operazioni.RNOperazione, Operazioni.Tipo "
		cmdsql = cmdsql & "HAVING (((Operazioni.RNPortafoglio)=" & Trim(Str(rnportafoglio)) & ") AND (Operazioni.Tipo)='A' AND ((Operazioni.RNOperazione)=0))"
		cmdsql = cmdsql & "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome "

		' Access SQL runs over the shared DBConnessione2 connection, and the table is named
		' "Titoli" inside the DataSet.
		DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
		DBResultTmp = New DataSet()
		DBAdapterTmp.Fill(DBResultTmp, "Titoli")
		DataGridView1.DataSource = DBResultTmp.Tables("Titoli")

		' Columns 6 to 11 hold the amounts: right-aligned headers and cells, three decimals with
		' grouping for money and units, two decimals for the percentages.
		DataGridView1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

		DataGridView1.Columns(6).DefaultCellStyle.Format = "#,##0.000"
		DataGridView1.Columns(7).DefaultCellStyle.Format = "#,##0.000"
		DataGridView1.Columns(8).DefaultCellStyle.Format = "#,##0.000"
		DataGridView1.Columns(9).DefaultCellStyle.Format = "#,##0.000"
		DataGridView1.Columns(10).DefaultCellStyle.Format = "0.00"
		DataGridView1.Columns(11).DefaultCellStyle.Format = "0.00"

		DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		DataGridView1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

		' Columns 12 to 15 carry keys and the operation type, which the handlers need but the user
		' does not.
		DataGridView1.Columns(12).Visible = False
		DataGridView1.Columns(13).Visible = False
		DataGridView1.Columns(14).Visible = False
		DataGridView1.Columns(15).Visible = False

		DataGridView1.Columns(1).HeaderCell.Value = "N."
		DataGridView1.Columns(2).HeaderCell.Value = "Inizio"
		DataGridView1.Columns(6).HeaderCell.Value = "Importo"
		DataGridView1.Columns(7).HeaderCell.Value = "Quote"
		DataGridView1.Columns(8).HeaderCell.Value = "Margine"
		DataGridView1.Columns(9).HeaderCell.Value = "Capitale"
		DataGridView1.Columns(10).HeaderCell.Value = "% Totale"
		DataGridView1.Columns(11).HeaderCell.Value = "% Annua"

		DataGridView1.Columns(0).Width = 30
		DataGridView1.Columns(1).Width = 30
		DataGridView1.Columns(2).Width = 60
		DataGridView1.Columns(3).Width = 60
		DataGridView1.Columns(4).Width = 80
		DataGridView1.Columns(5).Width = 150
		DataGridView1.Columns(6).Width = 90
		DataGridView1.Columns(7).Width = 80
		DataGridView1.Columns(8).Width = 80
		DataGridView1.Columns(9).Width = 90
		DataGridView1.Columns(10).Width = 80
		DataGridView1.Columns(11).Width = 80
		DataGridView1.Columns(12).Width = 30
		DataGridView1.Columns(13).Width = 30
		DataGridView1.Columns(14).Width = 30
		DataGridView1.Columns(15).Width = 30

		DataGridView1.Visible = True
		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' The grid is reloaded and recalculated after the dialog whatever the user chose there, and
	''' the label shows the last portfolio name stored in the preferences.
	''' </summary>
	Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click

		f_openport.ShowDialog()
		LoadGrid()
		aggiorna_Click(Nothing, Nothing)
		l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio

	End Sub

    ''' <summary>
    ''' Fills the placeholder cells of every row. For each security it reads the last close on or
    ''' before t_dt1, then sums its buy and sell operations against that price. Row figures are
    ''' accumulated into the portfolio totals shown in the text boxes.
    ''' </summary>
    Sub ElabGrid()

        Dim commsuap As Single
        Dim daoT As OleDb.OleDbDataAdapter
        Dim ComandoT As OleDb.OleDbCommand
        Dim dtsT As DataSet
        Dim Myrow As DataRow
        Dim dtinit, dtquota, datafinale, datainiziale2, datainiziale As Object
        Dim icont As Integer
        Dim i As Integer
        Dim percanntot, rendannpercot, perctot, rendnpercmot, rendannpercmot, rendnpercot As Single
        Dim numS As Integer
        Dim capitaletote, pimportot, margineot, nquotetot, capitaletot As Single
        Dim importotot, marginetot, quotetot As Single
        Dim valuta, valoreserieit, valcalc As Single

        If elabincorso Then Exit Sub
        elabincorso = True
        Cursor.Current = Cursors.WaitCursor
        ' rntitolo is shared and is overwritten for each row below. It is restored just before the
        ' flag is cleared.
        rntitlocal = rntitolo
        nserie = 0
        importotot = 0  'Importo totale del Portafoglio
        quotetot = 0
        marginetot = 0
        capitaletot = 0
        perctot = 0
        percanntot = 0
        rendannpercot = 0
        ' Starts at today so that the earliest DtQuota of any row's first operation replaces it.
        ' That earliest date is the start of the portfolio's annualisation period.
        datainiziale = Now.Date

        If DataGridView1.RowCount >= 1 Then

            For i = 0 To DataGridView1.RowCount - 1

                pimportot = 0
                nquotetot = 0
                margineot = 0
                capitaletote = 0
                rendnpercot = 0
                rendnpercmot = 0
                rendannpercmot = 0
                ' Column 13 is Titoli.RN, the key of the security used by both queries below.
                rntitolo = DataGridView1.Item(13, i).Value
                '-----------------------------
                'Ricava il valore dell"ultima quotazione del Titolo:
                dtinit = Me.t_dt1.Value
                cmdsql = "SELECT TOP 1 Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
                ' Access date literals use #MM/dd/yyyy#. TOP 1 with descending order gives the
                ' latest close not after the reference date.
                cmdsql = cmdsql & "WHERE Valori.Data<=#" & Format(dtinit, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data DESC "
                ComandoT = New OleDb.OleDbCommand()
                With ComandoT
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                daoT = New OleDb.OleDbDataAdapter()
                daoT.SelectCommand = ComandoT
                dtsT = New DataSet()
                daoT.Fill(dtsT)
                If dtsT.Tables(0).Rows.Count <> 0 Then
                    datafinale = dtsT.Tables(0).Rows(0).Item(0) 'Data ultima quotazione.
                    datainiziale2 = datafinale
                    valoreserieit = dtsT.Tables(0).Rows(0).Item(1) 'Prezzo ultima quotazione.
                Else
                    ' Without a close on or before the reference date the row is left empty.
                    DataGridView1.Item(1, i).Value = 0
                    DataGridView1.Item(2, i).Value = " "
                    For icont = 6 To 11
                        DataGridView1.Item(icont, i).Value = 0
                        DataGridView1.Item(icont, i).Style.BackColor = Color.Empty
                    Next
                    ' Continue For skips the rest of the row, including DoEvents, and the row does
                    ' not advance nserie, so numbering skips securities without a close.
                    Continue For
                End If
                dtsT = Nothing
                daoT = Nothing
                ComandoT = Nothing
                '-----------------------------
                cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, Operazioni.Tipo, Operazioni.Descrizione, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.TipoAcquisto, Operazioni.SpeseOut, Operazioni.CommissioneOut1 ,Operazioni.CommissioneOut2, Operazioni.CommissioneOut3 "
                ' Both buys ('A') and sells ('S') are summed, oldest first, so the first row read
                ' is the start of the position.
                cmdsql = cmdsql & "FROM Operazioni WHERE Operazioni.RNPortafoglio=" & Trim(Str(rnportafoglio)) & " AND Operazioni.RNTitolo=" & Trim(Str(rntitolo)) & " AND (Operazioni.Tipo='A' OR Operazioni.Tipo='S') AND Operazioni.RNOperazione=0 ORDER BY Operazioni.Data"
                ComandoT = New OleDb.OleDbCommand()
                With ComandoT
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                daoT = New OleDb.OleDbDataAdapter()
                daoT.SelectCommand = ComandoT
                dtsT = New DataSet()
                daoT.Fill(dtsT)
                If dtsT.Tables(0).Rows.Count <> 0 Then
                    icont = 0
                    For Each Myrow In dtsT.Tables(0).Rows
                        icont = icont + 1
                        valuta = Myrow("ValQuota")
                        dtquota = Myrow("DtQuota")
                        ' Only the first operation sets the row's start date (datainiziale2), its
                        ' number and its "Inizio" date from Operazioni.Data.
                        If icont = 1 Then
                            datainiziale2 = dtquota	 'Data Inizio di ogni corso.
                            If dtquota < datainiziale Then datainiziale = dtquota
                        End If
                        If icont = 1 Then
                            nserie = nserie + 1
                            DataGridView1.Item(1, i).Value = nserie
                            DataGridView1.Item(2, i).Value = Myrow("Data")
                        End If
                        valcalc = Myrow("Importo")
                        pimportot = pimportot + valcalc
                        valcalc = Myrow("Quote")
                        nquotetot = nquotetot + valcalc
                        ' Margin of one operation is units times the reference close minus the
                        ' amount paid. Summing Importo, Quote, margin and value over all
                        ' operations gives the row's columns 6 to 9.
                        valcalc = ((Myrow("Quote") * valoreserieit) - Myrow("Importo"))
                        margineot = margineot + valcalc
                        valcalc = (Myrow("Quote") * valoreserieit)
                        capitaletote = capitaletote + valcalc
                        If valuta <> 0 Then valcalc = ((valoreserieit / valuta) - 1) * 100
                        rendnpercot = rendnpercot + valcalc
                        ' The annualised figures below divide by the days between DtQuota and the
                        ' last quote date. When these dates are equal the annual figures of this
                        ' row are skipped here, before that division by zero, and the loop goes on.
                        If dtquota = datafinale Then
                            Continue For
                        End If
                        ' Annualised return of one operation: percentage change from ValQuota to
                        ' the close, divided by the days between DtQuota and the close date, times
                        ' 365. For example, 10% over 730 days gives 5.
                        If valuta <> 0 Then valcalc = (((valoreserieit / valuta) - 1) * 100) / DateDiff("d", dtquota, datafinale) * 365
                        rendnpercmot = rendnpercmot + valcalc
                        commsuap = 0
                        ' Exit commission percentage by purchase type. LOAD has none. NO LOAD
                        ' picks CommissioneOut1, 2 or 3 for holding periods up to 365, 730 or 1095
                        ' days from DtAcquisto to the close date, and 0 beyond that. For example,
                        ' 400 days uses CommissioneOut2.
                        If Myrow("TipoAcquisto") = "LOAD" Then
                            commsuap = 0
                        ElseIf Myrow("TipoAcquisto") = "NO LOAD" Then
                            numS = DateDiff("d", Myrow("DtAcquisto"), datafinale)
                            If numS <= 365 Then
                                commsuap = Myrow("CommissioneOut1")
                            ElseIf (numS > 365 And numS <= 730) Then
                                commsuap = Myrow("CommissioneOut2")
                            ElseIf (numS > 730 And numS <= 1095) Then
                                commsuap = Myrow("CommissioneOut3")
                            End If
                        End If
                        ' Net value is units times the close, less the commission percentage of
                        ' that value, less SpeseOut. Its annualised return on Importo follows. For
                        ' example, 10 units at 12 with 2% and 4 of costs give 113.6, which is
                        ' 13.6% on 100, then scaled by 365 over the days held.
                        valcalc = (((((Myrow("Quote") * valoreserieit) - ((Myrow("Quote") * valoreserieit) / 100) * commsuap - Myrow("SpeseOut")) / Myrow("Importo") - 1) * 100) / DateDiff("d", dtquota, datafinale)) * 365
                        rendannpercmot = rendannpercmot + valcalc
                    Next
                    ' Invested amount and units are shown green. Margin and the return columns
                    ' turn aqua when strictly positive and salmon at zero or below.
                    DataGridView1.Item(6, i).Style.BackColor = Color.PaleGreen
                    DataGridView1.Item(6, i).Value = pimportot	 'Importo del Titolo
                    DataGridView1.Item(7, i).Style.BackColor = Color.PaleGreen
                    DataGridView1.Item(7, i).Value = nquotetot	 'Quote del Titolo
                    If margineot > 0 Then
                        DataGridView1.Item(8, i).Style.BackColor = Color.Aqua
                    Else
                        DataGridView1.Item(8, i).Style.BackColor = Color.LightSalmon
                    End If
                    DataGridView1.Item(8, i).Value = margineot	 'Margine del Titolo
                    DataGridView1.Item(9, i).Style.BackColor = Color.PaleGreen
                    DataGridView1.Item(9, i).Value = capitaletote	'Valore Corrente (Quote * ValoreSerieIt) del Titolo
                    ' Because each margin is value minus amount, capital minus margin equals the
                    ' summed Importo. The row's total return is therefore capital over cost. For
                    ' example, cost 1000 and capital 1100 give 10.00.
                    valuta = capitaletote - margineot
                    valoreserieit = capitaletote
                    If valuta <> 0 Then valcalc = ((valoreserieit / valuta) - 1) * 100
                    rendnpercot = valcalc

                    ' Annualises the row return over the days from its first operation's DtQuota
                    ' to the close date. When those dates match, the per-operation sum from the
                    ' loop is shown instead.
                    If datainiziale2 <> datafinale Then
                        If valuta <> 0 Then valcalc = ((valoreserieit / valuta) - 1) * 100 / DateDiff("d", datainiziale2, datafinale) * 365
                        rendnpercmot = valcalc
                    End If
                    If rendnpercot > 0 Then
                        DataGridView1.Item(10, i).Style.BackColor = Color.Aqua
                    Else
                        DataGridView1.Item(10, i).Style.BackColor = Color.LightSalmon
                    End If
                    DataGridView1.Item(10, i).Value = rendnpercot	 'Perc. di rendimento Aritmetico totale
                    If rendnpercmot > 0 Then
                        DataGridView1.Item(11, i).Style.BackColor = Color.Aqua
                    Else
                        DataGridView1.Item(11, i).Style.BackColor = Color.LightSalmon
                    End If
                    DataGridView1.Item(11, i).Value = rendnpercmot	 'Perc. di rendimento Aritmetico annuo

                    ' Portfolio totals add the row figures. The two percentages are recomputed
                    ' below from the summed capital and margin.
                    importotot = importotot + pimportot
                    quotetot = quotetot + nquotetot
                    marginetot = marginetot + margineot
                    capitaletot = capitaletot + capitaletote
                    perctot = perctot + rendnpercot
                    percanntot = percanntot + rendnpercmot
                End If
                dtsT = Nothing
                daoT = Nothing
                ComandoT = Nothing
                '-----------------------------
                Application.DoEvents()
            Next i

            t_importo.BackColor = Color.PaleGreen
            t_importo.Text = Format(importotot, "#,##0.000")
            t_quote.BackColor = Color.PaleGreen
            t_quote.Text = Format(quotetot, "#,##0.000")
            If marginetot > 0 Then
                t_margine.BackColor = Color.Aqua
            Else
                t_margine.BackColor = Color.LightSalmon
            End If
            t_margine.Text = Format(marginetot, "#,##0.000")
            t_capitale.BackColor = Color.PaleGreen
            t_capitale.Text = Format(capitaletot, "#,##0.000")
            '--------------
            valuta = capitaletot - marginetot
            ' Portfolio return uses the same cost formula as the rows. Here datafinale is the
            ' close date of the last row processed that had a close.
            valoreserieit = capitaletot
            If valuta <> 0 Then valcalc = ((valoreserieit / valuta) - 1) * 100
            perctot = valcalc
            '-----------

            If datainiziale <> datafinale Then
                ' Annualised over the days from the earliest first DtQuota of all rows to that
                ' close date. When the two dates coincide, the sum of the row percentages stays in
                ' percanntot.
                If valuta <> 0 Then valcalc = ((valoreserieit / valuta) - 1) * 100 / DateDiff("d", datainiziale, datafinale) * 365
                percanntot = valcalc
            End If
            '-----------

            If perctot > 0 Then
                t_perctot.BackColor = Color.Aqua
            Else
                t_perctot.BackColor = Color.LightSalmon
            End If
            t_perctot.Text = Format(perctot, "0.00")
            If percanntot > 0 Then
                t_percann.BackColor = Color.Aqua
            Else
                t_percann.BackColor = Color.LightSalmon
            End If
            t_percann.Text = Format(percanntot, "0.00")
        End If
        ' The caller's rntitolo is put back and elabincorso is cleared, so the next refresh, tick
        ' or sort can run.
        rntitolo = rntitlocal
        Cursor.Current = Cursors.Default
        elabincorso = False

    End Sub

	''' <summary>
	''' Opens an f_grafse window for the security of the current row. rntitolo, ascan and
	''' windowsMove are shared values set before Show. The preferences decide whether the window is
	''' an MDI child of frmMain and whether it stays on top.
	''' </summary>
	Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

		' Header double-clicks give RowIndex -1 and are ignored.
		If DataGridView1.Rows.Count <= 0 Or e.RowIndex < 0 Then Exit Sub

		rntitolo = DataGridView1.Item(13, DataGridView1.CurrentCell.RowIndex).Value
		ascan = 4
		Dim f_grsetb As New f_grafse
		If PreferenzeGenerali.GraficoMDIChild Then f_grsetb.MdiParent = frmMain
		If PreferenzeGenerali.GraficoOnTop Then
			f_grsetb.TopMost = True
		Else
			f_grsetb.TopMost = False
		End If
		windowsMove = -1
		f_grsetb.Show()

	End Sub

	''' <summary>
	''' Sorting reorders rows, so the recalculation renumbers the "N." column and reapplies the
	''' per-cell colours in the new order.
	''' </summary>
	Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted

		ElabGrid()

	End Sub

	Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

		If DataGridView1.Rows.Count <= 0 Then Exit Sub

		' Only column 0, which sits in front of the query fields, opens the window. The row comes
		' from CurrentCell rather than from e.RowIndex.
		If e.ColumnIndex = 0 Then
			rntitolo = DataGridView1.Item(13, DataGridView1.CurrentCell.RowIndex).Value
			ascan = 4
			Dim f_grsetbis As New f_grafse
			If PreferenzeGenerali.GraficoMDIChild Then f_grsetbis.MdiParent = frmMain
			If PreferenzeGenerali.GraficoOnTop Then
				f_grsetbis.TopMost = True
			Else
				f_grsetbis.TopMost = False
			End If
            windowsMove = -1
            f_grsetbis.Show()
		End If

	End Sub

	''' <summary>
	''' Keeps the totals strip at the same distance from the bottom edge as set in f_anap_Load.
	''' </summary>
	Private Sub f_anap_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

		Label1.Top = Me.Height - 128
		t_importo.Top = Me.Height - 130
		t_quote.Top = Me.Height - 130
		t_margine.Top = Me.Height - 130
		t_capitale.Top = Me.Height - 130
		t_perctot.Top = Me.Height - 130
		t_percann.Top = Me.Height - 130
		DockWindow.Top = Me.Height - 130
		UnDockWindow.Top = Me.Height - 130

    End Sub

	Private Sub DockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockWindow.Click

		' If reparenting fails, the error is skipped and the form stays as it is.
		On Error Resume Next
		Me.MdiParent = frmMain

	End Sub

	Private Sub UnDockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnDockWindow.Click

		On Error Resume Next
		' SganciaMdi runs before the MDI parent is cleared, so it still sees the form as a child.
		SganciaMdi(Me)
		Me.MdiParent = Nothing
	End Sub

	Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click

		' Errors from launching the help page are ignored, and the return code in ret is not used.
		On Error Resume Next
		Dim ret As Integer

		' The help page opens through the shell. The working folder is the root of the program's
		' drive, for example "C:\", and SW_SHOWNORMAL is the normal show-window flag.
		ret = ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.help-site.example/guida-online/operazioni-buysell-e-analisi-rendimenti-portafoglio", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

End Class
