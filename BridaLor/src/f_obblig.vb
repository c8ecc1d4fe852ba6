' Shows bonds from the Titoli table and, for each one, works out a valuation and yield from its
' latest price on or before the date in t_dt1. LoadGrid binds the bond list, with extra zero and
' date placeholder columns, to DataGridView1 and leaves the grid hidden. ElabGrid then fills those
' placeholders row by row from the Valori table and makes the grid visible again, so LoadGrid must
' always run before it. Activation runs both in that order. The refresh button, the timer and a
' user sort rerun only ElabGrid. Clicking a row passes its RN to f_grafse through the shared
' rntitolo and ascan values. cmdsql and DBConnessione2 are also shared with the rest of the
' program.
Option Explicit On
Imports MetaStock
Imports System.Data.OleDb

Public Class f_obblig
    Dim DBComandoTmp As OleDbCommand
    ''' <summary>
    ''' The adapter and DataSet stay as fields because the table they fill is the grid's DataSource
    ''' until the form closes.
    ''' </summary>
    Dim DBAdapterTmp As OleDbDataAdapter
    Dim DBResultTmp As DataSet
    Dim noloadgr As Integer

    Private Sub aggiorna_Click(sender As Object, e As EventArgs) Handles aggiorna.Click
        ' The manual refresh recalculates the existing rows in place and does not reload the bond
        ' list.
        ElabGrid()
    End Sub

    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        ' Each tick repeats the manual refresh at the interval chosen in refreshlab_Click.
        aggiorna_Click(Nothing, Nothing)
    End Sub

    Private Sub refreshlab_Click(sender As Object, e As EventArgs) Handles refreshlab.Click
        Dim a As String
        a = Trim(Str(nsecscan))
        ' A stored interval of 0 means none has been set yet, so 45 seconds is offered as the
        ' default.
        If nsecscan = 0 Then a = "45"
        a = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", _
               "Temporizzazione Aggiornamento Ciclico ...", a)
        ' Only one retry is offered. Anything still out of range is clamped below, and a
        ' non-numeric reply gives Val 0, which becomes 5.
        If Val(a) < 5 Or Val(a) > 60 Then
            a = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", _
                   "Temporizzazione Aggiornamento Ciclico ...", a)
        End If
        nsecscan = Val(a)
        If nsecscan < 5 Then nsecscan = 5
        If nsecscan > 60 Then nsecscan = 60
        ' Timer.Interval is in milliseconds; for example, 30 seconds gives 30000.
        timer1.Interval = nsecscan * 1000
        ' The start and stop controls swap visibility, so only the action that makes sense in the
        ' current state is shown.
        refreshlab.Visible = False
        stopagg.Visible = True
        timer1.Enabled = True
    End Sub
    
    Private Sub stopagg_Click(sender As Object, e As EventArgs) Handles stopagg.Click
        refreshlab.Visible = True
        stopagg.Visible = False
        timer1.Enabled = False
    End Sub

    Private Sub f_obblig_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Activated fires every time the form regains focus, so the list is reloaded and
        ' recalculated each time, not only on first display.
        LoadGrid()
        aggiorna_Click(Nothing, Nothing)
    End Sub

    Private Sub f_obblig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Resets the shared ascan value that the row click handlers set to 5.
        ascan = 0
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_obblig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Today's date is the default cut-off. ElabGrid uses the latest price dated on or before
        ' this value.
        t_dt1.Value = Now.Date
    End Sub

    Public Sub LoadGrid()
        Cursor.Current = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        DataGridView1.Visible = False
        ' The CDATE and CDBL placeholders give the extra columns Date and Double types, so
        ' ElabGrid can later write dates and numbers into the bound table.
        cmdsql = "SELECT Mercato, Paese, Tipo, Paniere, Nome, Scadenza, Rendimento, Cedola, LottoMin, Valuta, CDATE(#01/01/2000#) AS DataVal, CDBL(0.0) AS Valore, CDBL(0.0) AS ValDiff, CDBL(0.0) AS AnniScad, CDBL(0.0) AS DeltaScad, CDBL(0.0) AS DeltaScadPer, CDBL(0.0) AS RendTot, CDBL(0.0) AS RendAnno, CDBL(0.0) AS SovraRendAnn, Titoli.RN "
        ' Rows whose Scadenza equals 01/01/2100 are left out of the list.
        cmdsql += "FROM Titoli WHERE Scadenza <> #01/01/2100#"
        cmdsql += "ORDER BY Mercato, Paese, Tipo, Paniere, Scadenza, Rendimento "
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")
        ' The grid indexes used from here on sit one past the query's field order: Scadenza is
        ' column 6, Rendimento is 7, the placeholders are 11 to 19, and RN is 20. Column 0 is the
        ' one the content-click handler reacts to.
        DataGridView1.DataSource = DBResultTmp.Tables("Titoli")
        '
        DataGridView1.Columns(7).DefaultCellStyle.BackColor = Color.PaleGreen
        ' The quoted '%' is a literal suffix and does not scale by 100, so a stored 4.5 shows as
        ' "4.50%".
        DataGridView1.Columns(7).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(11).DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridView1.Columns(12).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(13).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(14).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(15).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(16).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(17).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(18).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(19).DefaultCellStyle.Format = "0.00'%'"
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' RN stays hidden, but ElabGrid and both click handlers read it to identify the bond.
        DataGridView1.Columns(20).Visible = False
        DataGridView1.Columns(6).HeaderCell.Value = "Data Scadenza"
        DataGridView1.Columns(7).HeaderCell.Value = "Rend. Nomin. Annuo"
        DataGridView1.Columns(8).HeaderCell.Value = "Cedola"
        DataGridView1.Columns(9).HeaderCell.Value = "Lotto Minimo"
        DataGridView1.Columns(10).HeaderCell.Value = "Valuta"
        DataGridView1.Columns(11).HeaderCell.Value = "Data Valore"
        DataGridView1.Columns(12).HeaderCell.Value = "Valore Attuale"
        DataGridView1.Columns(13).HeaderCell.Value = "Diff. sul Valore Prec."
        DataGridView1.Columns(14).HeaderCell.Value = "Num. Anni a Scad."
        DataGridView1.Columns(15).HeaderCell.Value = "Delta Valore a Scad."
        DataGridView1.Columns(16).HeaderCell.Value = "Rend. Nomin. a Scad."
        DataGridView1.Columns(17).HeaderCell.Value = "Rend. Effettivo a Scad."
        DataGridView1.Columns(18).HeaderCell.Value = "Rend. Annuo Effettivo"
        DataGridView1.Columns(19).HeaderCell.Value = "Extra Rend. Annuo"
        '
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 50
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(5).Width = 120
        DataGridView1.Columns(6).Width = 70
        DataGridView1.Columns(7).Width = 40
        DataGridView1.Columns(8).Width = 45
        DataGridView1.Columns(9).Width = 40
        DataGridView1.Columns(10).Width = 40
        DataGridView1.Columns(11).Width = 70
        DataGridView1.Columns(12).Width = 50
        DataGridView1.Columns(13).Width = 50
        DataGridView1.Columns(14).Width = 45
        DataGridView1.Columns(15).Width = 50
        DataGridView1.Columns(16).Width = 50
        DataGridView1.Columns(17).Width = 50
        DataGridView1.Columns(18).Width = 50
        DataGridView1.Columns(19).Width = 50
        DataGridView1.Columns(20).Width = 30
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each row, reads the latest Valori price up to the t_dt1 date and derives the yield
    ''' columns from it. Example: Rendimento 3, price 95 and 1460 days to maturity give 4 years, a
    ''' price gap of 5, coupon income of 12, a total of 17, 4.25 per year and an extra of 1.25.
    ''' </summary>
    Public Sub ElabGrid()
        Cursor.Current = Cursors.WaitCursor
        DataGridView1.Visible = False
        ' The loop reuses the shared rntitolo as its working id, so the caller's value is saved
        ' here and restored after the loop.
        Dim rntitlocal As Long = rntitolo
        If DataGridView1.RowCount >= 1 Then
            For i As Integer = 0 To DataGridView1.RowCount - 1
                Dim anniscad As Single = 0
                rntitolo = DataGridView1.Item(20, i).Value
                Dim scadenza = DataGridView1.Item(6, i).Value
                Dim rendnom As Single = DataGridView1.Item(7, i).Value
                Dim datacorr = t_dt1.Value
                cmdsql = "SELECT TOP 1 Valori.Data, Valori.Chiusura, Valori.RNTitolo, Valori.Differenza FROM Valori "
                ' OleDb parameters are matched by position, not by name, so the two Add calls must
                ' stay in the same order as the question marks.
                cmdsql += "WHERE Valori.Data<=? AND Valori.RNTitolo=? ORDER BY Valori.Data DESC "
                Dim dbcomand As OleDbCommand
                Dim dblmp As OleDbDataAdapter
                Dim dbds As DataSet
                dbcomand = New OleDbCommand
                With dbcomand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .Parameters.Add("@Data", OleDbType.Date).Value = CDate(datacorr).Date
                    .Parameters.Add("@RNTitolo", OleDbType.Integer).Value = rntitolo
                End With
                dblmp = New OleDbDataAdapter
                dblmp.SelectCommand = dbcomand
                dbds = New DataSet
                dblmp.Fill(dbds)
                ' When a bond has no price on or before the date, its row keeps its earlier
                ' contents: the zero and 01/01/2000 placeholders from LoadGrid, or results from a
                ' previous run.
                If dbds.Tables(0).Rows.Count <> 0 Then
                    Dim dataval = dbds.Tables(0).Rows(0).Item(0)
                    Dim valattual As Single = dbds.Tables(0).Rows(0).Item(1)
                    Dim diffval As Single = dbds.Tables(0).Rows(0).Item(3)
                    ' The day count divided by 365 ignores leap days. The same date as maturity
                    ' gives 0, and the Single division below then yields Infinity or NaN instead
                    ' of raising an error. A maturity already past gives a negative number of
                    ' years.
                    anniscad = DateDiff("d", dataval, scadenza) / 365
                    ' This is the gain or loss of converging to 100 at maturity. It is positive
                    ' below 100 and negative above.
                    Dim deltaScadPer As Single = 100 - valattual
                    ' The nominal yield is multiplied by the remaining years, giving the total
                    ' coupon income in percentage points.
                    Dim deltaScadet As Single = anniscad * rendnom
                    Dim rendtot As Single = deltaScadet + (100 - valattual)
                    Dim rendanno As Single = rendtot / anniscad
                    Dim sovrarendanno As Single = rendanno - rendnom
                    ' The three branches write the same values and differ only in colour: aqua
                    ' below 100, salmon above 100, and pale green at exactly 100.
                    If valattual < 100 Then
                        DataGridView1.Item(11, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(11, i).Value = dataval
                        DataGridView1.Item(12, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(12, i).Value = valattual
                        DataGridView1.Item(13, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(13, i).Value = diffval
                        DataGridView1.Item(14, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(14, i).Value = anniscad
                        DataGridView1.Item(15, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(15, i).Value = deltaScadPer
                        DataGridView1.Item(16, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(16, i).Value = deltaScadet
                        DataGridView1.Item(17, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(17, i).Value = rendtot
                        DataGridView1.Item(18, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(18, i).Value = rendanno
                        DataGridView1.Item(19, i).Style.BackColor = Color.Aqua
                        DataGridView1.Item(19, i).Value = sovrarendanno
                    ElseIf valattual > 100 Then
                        DataGridView1.Item(11, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(11, i).Value = dataval
                        DataGridView1.Item(12, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(12, i).Value = valattual
                        DataGridView1.Item(13, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(13, i).Value = diffval
                        DataGridView1.Item(14, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(14, i).Value = anniscad
                        DataGridView1.Item(15, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(15, i).Value = deltaScadPer
                        DataGridView1.Item(16, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(16, i).Value = deltaScadet
                        DataGridView1.Item(17, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(17, i).Value = rendtot
                        DataGridView1.Item(18, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(18, i).Value = rendanno
                        DataGridView1.Item(19, i).Style.BackColor = Color.LightSalmon
                        DataGridView1.Item(19, i).Value = sovrarendanno
                    Else
                        DataGridView1.Item(11, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(11, i).Value = dataval
                        DataGridView1.Item(12, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(12, i).Value = valattual
                        DataGridView1.Item(13, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(13, i).Value = diffval
                        DataGridView1.Item(14, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(14, i).Value = anniscad
                        DataGridView1.Item(15, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(15, i).Value = deltaScadPer
                        DataGridView1.Item(16, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(16, i).Value = deltaScadet
                        DataGridView1.Item(17, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(17, i).Value = rendtot
                        DataGridView1.Item(18, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(18, i).Value = rendanno
                        DataGridView1.Item(19, i).Style.BackColor = Color.PaleGreen
                        DataGridView1.Item(19, i).Value = sovrarendanno
                    End If
                    '
                    Application.DoEvents()
                    '
                End If
                dbds = Nothing
                dblmp = Nothing
                dbcomand = Nothing
            Next
        End If
        rntitolo = rntitlocal
        ' This also reveals the grid that LoadGrid left hidden.
        DataGridView1.Visible = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The bond is taken from the current cell's row. The RowIndex check skips double-clicks on the
    ''' column header.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count > 0 And e.RowIndex >= 0 Then
            rntitolo = DataGridView1.Item(20, DataGridView1.CurrentCell.RowIndex).Value
            ' The shared rntitolo and ascan are set before f_grafse is created. Each click opens a
            ' new instance.
            ascan = 5
            Dim a = New f_grafse
            ' User preferences decide whether the chart becomes an MDI child of frmMain and
            ' whether it stays on top.
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then a.MdiParent = frmMain
            If PreferenzeGenerali.GraficoOnTop <> 0 Then a.TopMost = True Else a.TopMost = False
            windowsMove = -1
            a.Show()
        End If
    End Sub

    ''' <summary>
    ''' Reruns the calculation after the user sorts, so values and cell colours are rebuilt for the
    ''' new row order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        ElabGrid()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only content clicks in column 0 open the chart. The body matches the double-click
        ' handler.
        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            rntitolo = DataGridView1.Item(20, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 5
            Dim a = New f_grafse
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then a.MdiParent = frmMain
            If PreferenzeGenerali.GraficoOnTop <> 0 Then a.TopMost = True Else a.TopMost = False
            windowsMove = -1
            a.Show()
        End If
    End Sub

    Private Sub f_obblig_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub DockWindow_Click(sender As Object, e As EventArgs) Handles DockWindow.Click
        ' Any error from reparenting is ignored, so a failed dock leaves the form as it was.
        On Error Resume Next
        Me.MdiParent = frmMain
    End Sub

    Private Sub UnDockWindow_Click(sender As Object, e As EventArgs) Handles UnDockWindow.Click
        On Error Resume Next
        ' SganciaMdi runs before MdiParent is cleared, while the form is still attached to
        ' frmMain.
        SganciaMdi(Me)
        Me.MdiParent = Nothing
    End Sub
    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click
        On Error Resume Next
        Dim FORM_HANDLE As IntPtr = Me.Handle
        Dim DO_IT As Integer
        DO_IT = FORM_HANDLE.ToInt32
        Dim SO_FILE As String
        Dim CARTELLA As String
        SO_FILE = "https://www.produttore.example/guida-online/analisi-automatica-dei-titoli-obbligazionari"
        ' The working directory is the root of the drive the program runs from; for example, an
        ' install under D:\ gives "D:\".
        CARTELLA = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ' ShellExecute receives the form's handle as an Int32 and opens the online help page with
        ' the shell's default handler.
        ShellExecute(DO_IT, Nothing, SO_FILE, Nothing, CARTELLA, SW_SHOWNORMAL)
    End Sub

End Class
