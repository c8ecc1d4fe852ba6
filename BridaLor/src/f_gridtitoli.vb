' Shows every row of the Titoli table in an editable grid and writes edits back through an OleDb
' data adapter. LoadGrTitoli builds the adapter, its parameterized UPDATE command and a new
' DataSet, fills the grid and sets up its columns; every handler then shares the two class fields
' holding the adapter and DataSet. The save, reload, properties, form-switch and closing paths
' each call Update on that adapter first and show an error message if it throws. The search button
' opens a selection dialog and then moves the grid to the row whose RN matches MMain.rntitolo.
' FormClosing saves before FormClosed drops the references, so that order must hold.
Imports System.Data.OleDb
Public Class f_gridtitoli
    Dim DBComandoTmp As OleDbCommand
    ''' <summary>
    ''' DBAdapterTmp and DBResultTmp are both replaced on each LoadGrTitoli call, and every Update
    ''' relies on them coming from the same load, because the adapter writes back the "Titoli" table
    ''' of that DataSet.
    ''' </summary>
    Dim DBAdapterTmp As OleDbDataAdapter
    Dim DBResultTmp As DataSet

    ''' <summary>
    ''' Runs after FormClosing, so the references are cleared only after the final save has been
    ''' attempted.
    ''' </summary>
    Private Sub f_gridtitoli_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_gridtitoli_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' On a failed save the message is shown but the close goes ahead, since e.Cancel is never
        ' set.
        On Error GoTo fine
        fscegli = 0
        ' Update runs one UPDATE for each row whose state is Modified and then accepts the
        ' changes, so a second call right after writes nothing.
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        Exit Sub
fine:
        PrintMsg("Errore nel salvataggio dei record !!!")
    End Sub

    Private Sub f_gridtitoli_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadGrTitoli()
    End Sub


    ''' <summary>
    ''' Saves pending grid edits without reloading the grid.
    ''' </summary>
    Private Sub salva_Click(sender As System.Object, e As System.EventArgs) Handles salva.Click
        On Error GoTo fine
        fscegli = 0
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        Exit Sub
fine:
        PrintMsg("Errore nel salvataggio dei record !!!")
    End Sub

    Private Sub titoli_Click(sender As System.Object, e As System.EventArgs) Handles titoli.Click
        On Error GoTo fine
        fscegli = 0
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        ' Reached only if the save succeeded; a failed save jumps to fine, which leaves this form
        ' open and f_titoli not shown.
        f_titoli.MdiParent = frmMain
        f_titoli.Show()
        ' Closing raises FormClosing, which calls Update again; the changes were just accepted, so
        ' that second call writes nothing.
        Me.Close()
        Exit Sub
fine:
        PrintMsg("Errore nel salvataggio dei record !!!")

    End Sub

    Private Sub rileggi_Click(sender As System.Object, e As System.EventArgs) Handles rileggi.Click
        On Error GoTo fine
        fscegli = 0
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        ' If the save above fails, the reload is skipped, so the unsaved edits stay in the grid
        ' instead of being replaced by the database contents.
        LoadGrTitoli()
        Exit Sub
fine:
        PrintMsg("Errore nel salvataggio dei record !!!")
    End Sub

    Private Sub chiudi_Click(sender As System.Object, e As System.EventArgs) Handles chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each call builds a new adapter, UPDATE command and DataSet, so any edit not yet saved is
    ''' discarded; that is why the callers save first.
    ''' </summary>
    Private Sub LoadGrTitoli()
        Cursor.Current = Cursors.WaitCursor
        ' Detaches the grid from the previous table before that table is replaced.
        DataGridView1.DataSource = Nothing
        ' The SELECT column order fixes the grid column indexes used below. For example,
        ' TickerIsin is eighth, so its index is 7, and RN is last at index 48; adding or moving a
        ' column here shifts every later index.
        cmdsql = "SELECT Tipo, Paniere, Nome, Emittente, Mercato, Valuta, Paese, TickerIsin, Ticker1, Ticker2, Ticker3, Ticker4, Ticker5, Ticker6, TickerBloomberg, Commento, Rendimento, Cedola, Scadenza, LottoMin, Rating, AttivazioneMM1, GGMediaM1, AttivazioneMM2, GGMediaM2, AttivazioneMM3, GGMediaM3, GGMediaVolume, GGBaseBollinger, NSTDDEVBollinger, PreferenzaTS, "
        cmdsql = cmdsql & "AllarmeSL, AllarmeTP, AllarmePerfUp, AllarmePerfDown, AllarmeTSPr, AllarmeTSSec, Aux1, FlagTrading, NoteBreve, NoteLungo, OperativitaBreve, OperativitaLungo, TipoMetastock, FileMetastock, AllarmeTSL, TSLSoglia, TSLNumGG, RN FROM Titoli ORDER BY Tipo, Paniere, Nome "
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        Dim sql_Update As String
        sql_Update = "UPDATE Titoli SET Tipo = @Tipo, Paniere = @Paniere, Nome = @Nome, Emittente = @Emittente, Mercato = @Mercato, Valuta = @Valuta, Paese = @Paese, TickerIsin = @TickerIsin, Ticker1 = @Ticker1, Ticker2 = @Ticker2, Ticker3 = @Ticker3, Ticker4 = @Ticker4, Ticker5 = @Ticker5, Ticker6 = @Ticker6, TickerBloomberg = @TickerBloomberg, Commento = @Commento, Rendimento = @Rendimento, Cedola = @Cedola, Scadenza = @Scadenza, LottoMin = @LottoMin, Rating = @Rating, "
        sql_Update = sql_Update & "AttivazioneMM1 = @AttivazioneMM1, GGMediaM1 = @GGMediaM1, AttivazioneMM2 = @AttivazioneMM2, GGMediaM2 = @GGMediaM2, AttivazioneMM3 = @AttivazioneMM3, GGMediaM3 = @GGMediaM3, GGMediaVolume = @GGMediaVolume, "
        sql_Update = sql_Update & "GGBaseBollinger = @GGBaseBollinger, NSTDDEVBollinger = @NSTDDEVBollinger, PreferenzaTS = @PreferenzaTS, AllarmeSL = @AllarmeSL, AllarmeTP = @AllarmeTP, AllarmePerfUp = @AllarmePerfUp, AllarmePerfDown = @AllarmePerfDown, "
        sql_Update = sql_Update & "AllarmeTSPr = @AllarmeTSPr, AllarmeTSSec = @AllarmeTSSec, Aux1 = @Aux1, FlagTrading = @FlagTrading, NoteBreve = @NoteBreve, NoteLungo = @NoteLungo, OperativitaBreve = @OperativitaBreve, OperativitaLungo = @OperativitaLungo, TipoMetastock = @TipoMetastock, FileMetastock = @FileMetastock, AllarmeTSL = @AllarmeTSL, TSLSoglia = @TSLSoglia, TSLNumGG = @TSLNumGG WHERE RN = @RN"
        ' OleDb binds parameters by position, not by name, so the Add calls below must follow the
        ' order of the placeholders in sql_Update.
        DBAdapterTmp.UpdateCommand = New OleDbCommand(sql_Update, DBConnessione2)
        ' The last argument ties each parameter to a DataTable column, so during Update each row's
        ' current value is read from that column.
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Tipo", OleDbType.Char, 20, "Tipo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Paniere", OleDbType.Char, 60, "Paniere")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Nome", OleDbType.Char, 60, "Nome")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Emittente", OleDbType.Char, 40, "Emittente")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Mercato", OleDbType.Char, 5, "Mercato")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Valuta", OleDbType.Char, 5, "Valuta")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Paese", OleDbType.Char, 5, "Paese")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TickerIsin", OleDbType.Char, 15, "TickerIsin")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker1", OleDbType.Char, 30, "Ticker1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker2", OleDbType.Char, 30, "Ticker2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker3", OleDbType.Char, 30, "Ticker3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker4", OleDbType.Char, 30, "Ticker4")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker5", OleDbType.Char, 30, "Ticker5")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker6", OleDbType.Char, 30, "Ticker6")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TickerBloomberg", OleDbType.Char, 15, "TickerBloomberg")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Commento", OleDbType.Char, 60, "Commento")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Rendimento", OleDbType.Single, 32, "Rendimento")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Cedola", OleDbType.Single, 32, "Cedola")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Scadenza", OleDbType.Date, 8, "Scadenza")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@LottoMin", OleDbType.Integer, 4, "LottoMin")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Rating", OleDbType.Char, 15, "Rating")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM1", OleDbType.Boolean, 4, "AttivazioneMM1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM1", OleDbType.Integer, 4, "GGMediaM1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM2", OleDbType.Boolean, 4, "AttivazioneMM2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM2", OleDbType.Integer, 4, "GGMediaM2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM3", OleDbType.Boolean, 4, "AttivazioneMM3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM3", OleDbType.Integer, 4, "GGMediaM3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaVolume", OleDbType.Integer, 4, "GGMediaVolume")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGBaseBollinger", OleDbType.Integer, 4, "GGBaseBollinger")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NSTDDEVBollinger", OleDbType.Integer, 4, "NSTDDEVBollinger")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@PreferenzaTS", OleDbType.Char, 20, "PreferenzaTS")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeSL", OleDbType.Boolean, 4, "AllarmeSL")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTP", OleDbType.Boolean, 4, "AllarmeTP")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmePerfUp", OleDbType.Boolean, 4, "AllarmePerfUp")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmePerfDown", OleDbType.Boolean, 4, "AllarmePerfDown")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSPr", OleDbType.Boolean, 4, "AllarmeTSPr")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSSec", OleDbType.Boolean, 4, "AllarmeTSSec")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Aux1", OleDbType.Char, 30, "Aux1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@FlagTrading", OleDbType.Boolean, 4, "FlagTrading")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NoteBreve", OleDbType.VarChar, 10000, "NoteBreve")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NoteLungo", OleDbType.VarChar, 10000, "NoteLungo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@OperativitaBreve", OleDbType.Char, 30, "OperativitaBreve")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@OperativitaLungo", OleDbType.Char, 30, "OperativitaLungo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TipoMetastock", OleDbType.Boolean, 4, "TipoMetastock")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@FileMetastock", OleDbType.Char, 255, "FileMetastock")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSL", OleDbType.Boolean, 4, "AllarmeTSL")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TSLSoglia", OleDbType.Single, 32, "TSLSoglia")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TSLNumGG", OleDbType.Integer, 4, "TSLNumGG")
        ' This is the 49th parameter and matches the RN placeholder in the WHERE clause, which
        ' picks the database row to overwrite.
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")

        ' Adds one more RN parameter; at update time its value comes from the row's original
        ' version, the RN as it was loaded before any edit.
        Dim param1 As OleDbParameter = DBAdapterTmp.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
        param1.SourceColumn = "RN"
        param1.SourceVersion = DataRowVersion.Original
        DBResultTmp = New DataSet
        ' Fill creates the Titoli table with its columns in SELECT order, and the grid generates
        ' its columns in that same order.
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")
        DataGridView1.DataSource = DBResultTmp.Tables("Titoli")
        ' Index 7 is TickerIsin, 14 is TickerBloomberg, 15 is Commento, 30 is PreferenzaTS and 37
        ' is Aux1; only their header text changes.
        DataGridView1.Columns.Item(7).HeaderText = "Codice ISIN"
        DataGridView1.Columns.Item(14).HeaderText = "Ticker Miroto"
        DataGridView1.Columns.Item(15).HeaderText = "Asset Class"
        DataGridView1.Columns.Item(30).HeaderText = "Indicatore Preferito"
        DataGridView1.Columns.Item(37).HeaderText = "Modello Grafico Preferito"
        DataGridView1.Columns.Item(0).Width = 80
        DataGridView1.Columns.Item(1).Width = 180
        DataGridView1.Columns.Item(2).Width = 200
        DataGridView1.Columns.Item(3).Width = 100
        DataGridView1.Columns.Item(4).Width = 50
        DataGridView1.Columns.Item(5).Width = 50
        DataGridView1.Columns.Item(6).Width = 50
        DataGridView1.Columns.Item(7).Width = 90
        DataGridView1.Columns.Item(8).Width = 90
        DataGridView1.Columns.Item(9).Width = 90
        DataGridView1.Columns.Item(10).Width = 90
        DataGridView1.Columns.Item(11).Width = 90
        DataGridView1.Columns.Item(12).Width = 90
        DataGridView1.Columns.Item(13).Width = 90
        DataGridView1.Columns.Item(14).Width = 90
        DataGridView1.Columns.Item(15).Width = 150
        DataGridView1.Columns.Item(20).Width = 100
        DataGridView1.Columns.Item(30).Width = 180
        DataGridView1.Columns.Item(37).Width = 200
        DataGridView1.Columns.Item(39).Width = 255
        DataGridView1.Columns.Item(40).Width = 255
        DataGridView1.Columns.Item(41).Width = 120
        DataGridView1.Columns.Item(42).Width = 120
        DataGridView1.Columns.Item(44).Width = 300
        ' Index 48 is RN; it is hidden from view, but CercaRNTitolo still reads it to set
        ' MMain.rntitolo.
        DataGridView1.Columns.Item(48).Width = 60
        DataGridView1.Columns.Item(48).Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub elimina_Click(sender As System.Object, e As System.EventArgs) Handles elimina.Click
        ' Opens the delete form without saving first, so grid edits are still pending while it is
        ' shown.
        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()
    End Sub

    Private Sub cerca_Click(sender As System.Object, e As System.EventArgs) Handles cerca.Click
        ' ShowDialog blocks until the dialog closes, so the search uses whatever MMain.rntitolo
        ' holds at that point.
        f_scegli.ShowDialog()
        CercaRNTitolo()
    End Sub

    Private Sub CercaRNTitolo()
        ' This guard protects the fallback branch, which indexes row 0 and would fail on an empty
        ' grid.
        If DataGridView1.Rows.Count > 0 Then
            Dim drow() As DataRow
            ' DataSource is typed Object, so Select is late-bound to DataTable.Select. Str puts a
            ' leading space before positive numbers and Trim removes it, so for rntitolo 25 the
            ' filter is "RN = 25".
            drow = DataGridView1.DataSource.Select("RN = " & Trim(Str(MMain.rntitolo)))
            If drow.Length > 0 Then
                DataGridView1.ClearSelection()
                ' The found DataRow is turned into a grid row index; that row is then selected and
                ' made current, which scrolls it into view.
                Dim rigaGriglia As Integer = IndiceRigaGriglia(DataGridView1, drow(0))
                DataGridView1.Rows(rigaGriglia).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, rigaGriglia)
            Else
                ' When no row has that RN, the first row is selected and its RN, read from hidden
                ' column 48, is stored back, so MMain.rntitolo names a row that exists.
                DataGridView1.ClearSelection()
                DataGridView1.Rows(0).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                MMain.rntitolo = DataGridView1.Item(48, 0).Value
            End If
        End If
    End Sub

    Private Sub proprieta_Click(sender As System.Object, e As System.EventArgs) Handles proprieta.Click
        On Error GoTo fine
        ' A new properties form is created each time, and ShowDialog makes the reload below wait
        ' until that form closes.
        Dim fproprieta As New f_proptitoli
        fscegli = 0
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        fproprieta.ShowDialog()
        ' Reloads so that changes written to Titoli while the dialog was open appear in the grid.
        LoadGrTitoli()
        Exit Sub
fine:
        PrintMsg("Errore nel salvataggio dei record !!!")
    End Sub

    Private Sub aiuto_Click(sender As System.Object, e As System.EventArgs) Handles aiuto.Click
        ' Any error while building the arguments or calling ShellExecute is ignored, so the help
        ' button does nothing visible when it fails.
        On Error Resume Next
        Dim winHandle As System.IntPtr = Me.Handle
        Dim hwnd As Integer = winHandle.ToInt32
        Dim OpenPath As String = Nothing
        Dim pathfile As String = "https://www.guida-titoli.example/gestione-e-modifica-dei-titoli"
        Dim UrlSite As String = Nothing
        ' The working directory is the root of the drive the application runs from; for an
        ' application path starting with "D:\" it is "D:\".
        Dim drive As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ' A Nothing verb runs the default action for the address, opening it in the default
        ' browser. SW_SHOWNORMAL shows the window normally.
        ShellExecute(hwnd, OpenPath, pathfile, UrlSite, drive, SW_SHOWNORMAL)
    End Sub


End Class
