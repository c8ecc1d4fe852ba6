' Shows the stored alarms joined to their securities in a grid, filtered by the choice in
' ComboFiltro. LoadGrAllarmi builds the SQL for that filter in the shared cmdsql, fills a DataSet
' over DBConnessione2 and lays out the grid's columns; loading, the refresh button, a filter
' change and deleting all alarms each end by calling it. Clicking column 0 or double-clicking a
' row puts that row's security id in rntitolo and opens an f_grafse form. Two mutually exclusive
' menu checks move the form in and out of frmMain as an MDI child.
Imports System.Data.OleDb

Public Class f_gridalarm

    Dim DBComandoTmp As OleDbCommand
    Dim DBAdapterTmp As OleDbDataAdapter

    Dim DBResultTmp As DataSet

    ''' <summary>
    ''' Drops the references to the adapter and the filled DataSet when the form closes, and resets
    ''' the shared ascan flag.
    ''' </summary>
    Private Sub f_gridalarm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ascan = False
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_gridalarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors from LoadGrAllarmi are not caught there, so they come back here and are skipped
        ' as well, leaving the form open with an empty or partly set-up grid.
        On Error Resume Next
        ' Setting these checks fires their CheckStateChanged handlers, which reapply the same
        ' docking state; assigning a value a check already has raises no event, so the two
        ' handlers do not keep triggering each other.
        If Me.IsMdiChild = False Then
            DockWindow.Checked = False
            UnDockWindow.Checked = True
        Else
            DockWindow.Checked = True
            UnDockWindow.Checked = False
        End If

        ' Setting the index raises SelectedIndexChanged only when it actually changes, so the grid
        ' may be loaded here and again by the explicit call below; that call makes sure at least
        ' one load happens.
        ComboFiltro.SelectedIndex = 0

        LoadGrAllarmi()
    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        LoadGrAllarmi()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the query for the current filter and binds the result, with a wait cursor shown while
    ''' it runs.
    ''' </summary>
    Sub LoadGrAllarmi()
        Cursor.Current = Cursors.WaitCursor
        ' The grid is unbound first so it never shows the old table while the new one is being
        ' fetched.
        DataGridView1.DataSource = Nothing


        ' Every branch selects the same nine columns and sorts newest first by date and time, then
        ' by Tipo, Paniere and Nome, then by highest Valore. Filter text that matches no case
        ' leaves cmdsql unchanged, so whatever query it last held runs again.
        Select Case ComboFiltro.Text
            Case "Tutti"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            ' Adds a join through TitoliPortafoglio to keep only securities in the portfolio
            ' numbered rnportafoglio. Str puts a leading space before a non-negative number, so
            ' Str(7) gives " 7", and Trim turns it into "7".
            Case "Portafoglio Corrente"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo AS Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM (Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo) " + _
                    "INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo WHERE (((TitoliPortafoglio.RNPortafoglio)=" + _
                        Trim(Str(rnportafoglio)) + ")) ORDER BY Allarmi.Data DESC , Allarmi.Ora DESC , Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC"

            ' DATE() is evaluated by the database, so only alarms whose Data equals the current
            ' date match.
            Case "Scattati Oggi"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Data=DATE() " + _
                    "ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "Stop Loss"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='Stop Loss' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "Take Profit"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='Take Profit' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            ' The menu wording is mapped onto the codes stored in Allarmi.Tipo, such as 'Cross-Up'
            ' here and 'Cross-Down', 'TS-Buy', 'TS-Sell' and 'Trail Stop Loss' below.
            Case "Perforazione TL Rialzo"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='Cross-Up' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "Perforazione TL Ribasso"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='Cross-Down' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "TS Acquisto"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='TS-Buy' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "TS Vendita"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='TS-Sell' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "Trailing Stop Loss"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, " + _
                    "Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo WHERE Allarmi.Tipo='Trail Stop Loss' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, " + _
                    "Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "


        End Select

        '*********************************************
        ' ESEGUO LA QUERY

        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet
        ' A new DataSet is created on every call, so repeated refreshes never add rows to an
        ' earlier result.
        DBAdapterTmp.Fill(DBResultTmp, "Allarmi")

        DataGridView1.DataSource = DBResultTmp.Tables("Allarmi")

        ' The query returns nine columns, so index 9 can only exist if the grid holds one extra
        ' column in front of them. With that layout, index 5 is Ora, shown here as a time, and
        ' index 9 is Titoli.RN.
        DataGridView1.Columns(5).DefaultCellStyle.Format = "HH:mm:ss"


        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 200
        DataGridView1.Columns(2).Width = 55
        DataGridView1.Columns(3).Width = 140
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).Width = 70
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 200

        DataGridView1.Columns(9).Width = 60
        ' The id column stays in the grid, hidden, because the click handlers read the security id
        ' from it.
        DataGridView1.Columns(9).Visible = False

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click

        ' A return value of 0 from the confirmation means the user declined, so nothing is
        ' deleted.
        If MMain.SeiSicuroNo("Vuoi cancellare tutti gli Allarmi scattati ?") = 0 Then
            Exit Sub
        End If


        ' Declared locally, so it shadows the class field of the same name. The statement below
        ' has no WHERE clause and removes every row in Allarmi, whatever filter is selected.
        Dim DBComandoTmp As New OleDbCommand

        With DBComandoTmp
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Allarmi"
            .ExecuteNonQuery()
        End With
        DBComandoTmp = Nothing


        ' Reloading afterwards leaves the grid empty, in step with the table.
        LoadGrAllarmi()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only clicks on column 0 open the chart. The row comes from CurrentCell rather than from
        ' e.RowIndex.
        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            ' The security id is read from hidden column 9 and stored in the shared rntitolo
            ' before the chart form is created and shown.
            rntitolo = CLng(DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex).Value)

            ascan = 2
            Dim f As New f_grafse
            ' The chart's docking and always-on-top state follow the general preferences, not this
            ' form's own docking.
            If PreferenzeGenerali.GraficoMDIChild Then f.MdiParent = frmMain
            If PreferenzeGenerali.GraficoOnTop Then f.TopMost = True Else f.TopMost = False

            windowsMove = True
            f.Show()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click on the header row gives a RowIndex of -1, and this check excludes it.
        If DataGridView1.Rows.Count > 0 And e.RowIndex >= 0 Then
            rntitolo = CLng(DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex).Value)

            ascan = 2
            Dim f As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild Then f.MdiParent = frmMain
            If PreferenzeGenerali.GraficoOnTop Then f.TopMost = True Else f.TopMost = False

            windowsMove = True
            f.Show()
        End If
    End Sub

    Private Sub DockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged
        On Error Resume Next
        ' Undocking first passes the form to SganciaMdi and then clears MdiParent, and the
        ' opposite check is updated to keep the pair mutually exclusive.
        If DockWindow.Checked = True Then
            Me.MdiParent = frmMain
            UnDockWindow.Checked = False
        Else
            SganciaMdi(Me)
            Me.MdiParent = Nothing
            UnDockWindow.Checked = True
        End If
    End Sub

    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged
        On Error Resume Next
        ' Mirror of the DockWindow handler. Each one sets the other's check, and the event stops
        ' there because the other handler finds the state already matching.
        If UnDockWindow.Checked = True Then
            SganciaMdi(Me)
            Me.MdiParent = Nothing
            DockWindow.Checked = False
        Else
            Me.MdiParent = frmMain
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub ComboFiltro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFiltro.SelectedIndexChanged
        ' Errors raised while reloading for a new filter are ignored, so a failed query leaves the
        ' grid unbound.
        On Error Resume Next
        LoadGrAllarmi()
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' Opens the online help page with the shell's default handler; any failure to launch is
        ' silently skipped.
        On Error Resume Next

        ' The working directory is the root of the application's drive. For example, "D:\App\Bin"
        ' gives "D:\". SW_SHOWNORMAL is the show-window command.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.help-portal.example/guida-online/gestione-di-tutti-gli-allarmi", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

End Class
