' Shows all the stored daily price rows of one title in a grid and lets the user edit them,
' choosing the title by the shared rntitolo value and reading and writing through an OLE DB
' adapter on DBConnessione2. LoadGrTitoli first reads the title's name for the window caption. It
' then fills a DataSet table "Valori", binds it to DataGridView1 and sets up hand-written update,
' delete and insert commands. The adapter and DataSet stay in form fields, so the save button, the
' reload button and the closing of the form can each write pending grid edits back with Update.
' While the user edits, a changed close recomputes the percentage difference of its own row and of
' the next one, and a fresh row is prefilled with defaults.
Imports System.Data.OleDb

Public Class f_griddati

    ''' <summary>
    ''' Working objects shared by LoadGrTitoli and the save handlers. After a load, the command is
    ''' Nothing, and the adapter and DataSet hold the bound "Valori" table whose pending changes
    ''' Update sends back.
    ''' </summary>
    Dim DBComandoTmp As OleDbCommand
    Dim DBAdapterTmp As OleDbDataAdapter
    Dim DBResultTmp As DataSet

    Private Sub f_griddati_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Drops the references once the form is gone. The save has already run in FormClosing.
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one that chiudi triggers, so pending grid edits are saved
    ''' without pressing salva.
    ''' </summary>
    Private Sub f_griddati_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Any exception from Update lands on the message, including one raised because the adapter
        ' was never built. At that point the close goes on and the unsaved edits are lost.
        On Error GoTo err_salva

        'update dei valori
        DBAdapterTmp.Update(DBResultTmp, "Valori")

        Exit Sub

err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")

    End Sub

    Private Sub f_griddati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' RigaNuovaMono must run before the grid is bound by LoadGrTitoli.
        RigaNuovaMono(DataGridView1) ' Mono: la riga nuova della griglia legata a una tabella non funziona
        LoadGrTitoli()

    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click

        ' Update sends each added, modified or deleted row of "Valori" through the matching
        ' command built in LoadGrTitoli. Any exception shows the message instead of propagating.
        On Error GoTo err_salva

        'update dei valori
        DBAdapterTmp.Update(DBResultTmp, "Valori")

        Exit Sub

err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")

    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click

        ' The save comes first so that edits are not thrown away by the reload. If the save fails,
        ' the jump to the handler also skips LoadGrTitoli, and the grid keeps the user's unsaved
        ' changes.
        On Error GoTo err_salva

        'update dei valori
        DBAdapterTmp.Update(DBResultTmp, "Valori")

        LoadGrTitoli()

        Exit Sub

err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")

    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click

        ' Close raises FormClosing, which saves pending edits.
        Close()

    End Sub

    Public Sub LoadGrTitoli()

        ' imposto il cursore su hour-glass
        ' =================================================
        Cursor.Current = Cursors.WaitCursor
        ' =================================================

        ' Carico la grid dei valori
        '==================================================================================================================

        ' Costruisco il comando
        DBComandoTmp = New OleDbCommand
        ' Str puts a leading space before a positive number, so Trim is needed to build the WHERE
        ' text. For example, rntitolo 42 gives " 42" and then "42".
        DBComandoTmp.Connection = DBConnessione2
        DBComandoTmp.CommandType = CommandType.Text
        cmdsql = "SELECT Nome FROM Titoli WHERE RN=" & Trim(Str(rntitolo))
        DBComandoTmp.CommandText = cmdsql

        ' Creo l'adapter
        DBAdapterTmp = New OleDbDataAdapter
        DBAdapterTmp.SelectCommand = DBComandoTmp
        DBResultTmp = New DataSet

        ' Recupero i dati
        ' =================================================
        DBAdapterTmp.Fill(DBResultTmp)
        ' =================================================
        ' Setto il titolo della finestra
        If DBResultTmp.Tables(0).Rows.Count > 0 Then
            ' If the title has no row, the caption is left as it was.
            Me.Text = "Griglia per l'Edit di tutti i Dati del Titolo:  " + DBResultTmp.Tables(0).Rows(0).Item(0)
        End If

        ' Azzero vecchio comando e vecchio recordset
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
        DBComandoTmp = Nothing
        ' ================================================================================================

        ' Svuoto DataGridView
        DataGridView1.DataSource = Nothing

        ' Leggo i dati
        cmdsql = "SELECT Data, Chiusura, Differenza, Apertura, Minimo, Massimo, Volume, RNTitolo, RN FROM Valori WHERE RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Data"
        ' The grid columns are generated in this SELECT order: 0 Data, 1 Chiusura, 2 Differenza, 3
        ' Apertura, 4 Minimo, 5 Massimo, 6 Volume, 7 RNTitolo, 8 RN. Every index used below for
        ' format, width and visibility depends on this order.
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)

        ' Creo comando x Update e imposto parametri
        Dim cmdsqlUpdate As String = "UPDATE Valori SET " + _
        "Data = @Data, " + _
        "Chiusura = @Chiusura, " + _
        "Differenza = @Differenza, " + _
        "Apertura = @Apertura, " + _
        "Minimo = @Minimo, " + _
        "Massimo = @Massimo, " + _
        "Volume = @Volume, " + _
        "RNTitolo = @RNTitolo " + _
        "WHERE RN = @RN"

        Dim cmdsqlDelete As String = "DELETE FROM Valori WHERE RN = @RN"
        Dim cmdsqlInsert As String = "INSERT INTO Valori (Data, Chiusura, Differenza, Apertura, Minimo, Massimo, Volume, RNTitolo) VALUES (@Data, @Chiusura, @Differenza, @Apertura, @Minimo, @Massimo, @Volume, " + Trim(Str(rntitolo)) + ")"

        ' OLE DB text commands bind parameters by position, not by name. The Add calls must
        ' therefore follow the order of the placeholders in the SQL, with Data through RNTitolo
        ' for the SET list and RN last for the WHERE.
        DBAdapterTmp.UpdateCommand = New OleDbCommand(cmdsqlUpdate, DBConnessione2)
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Data", OleDbType.Date, 8, "Data")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Chiusura", OleDbType.Single, 32, "Chiusura")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Differenza", OleDbType.Single, 32, "Differenza")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Apertura", OleDbType.Single, 32, "Apertura")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Minimo", OleDbType.Single, 32, "Minimo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Massimo", OleDbType.Single, 32, "Massimo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Volume", OleDbType.Single, 32, "Volume")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RNTitolo", OleDbType.Integer, 32, "RNTitolo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")

        ' A row removed in the grid is deleted by its RN key.
        DBAdapterTmp.DeleteCommand = New OleDbCommand(cmdsqlDelete, DBConnessione2)
        DBAdapterTmp.DeleteCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")

        ' In the insert, RNTitolo is written as the literal rntitolo that is current when the grid
        ' is loaded. RN is not in the column list, so the database supplies it.
        DBAdapterTmp.InsertCommand = New OleDbCommand(cmdsqlInsert, DBConnessione2)
        DBAdapterTmp.InsertCommand.Parameters.Add("@Data", OleDbType.Date, 8, "Data")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Chiusura", OleDbType.Single, 32, "Chiusura")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Differenza", OleDbType.Single, 32, "Differenza")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Apertura", OleDbType.Single, 32, "Apertura")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Minimo", OleDbType.Single, 32, "Minimo")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Massimo", OleDbType.Single, 32, "Massimo")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Volume", OleDbType.Single, 32, "Volume")
        DBAdapterTmp.InsertCommand.Parameters.Add("@RNTitolo", OleDbType.Integer, 32, "RNTitolo")
        DBAdapterTmp.InsertCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")

        ' Carico prezzi
        ' =================================================
        Dim ParamContaMovimenti As OleDbParameter = DBAdapterTmp.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
        ParamContaMovimenti.SourceColumn = "RN"
        ParamContaMovimenti.SourceVersion = DataRowVersion.Original

        DBResultTmp = New DataSet

        ' Recupero i dati
        ' =================================================
        DBAdapterTmp.Fill(DBResultTmp, "Valori")
        ' =================================================

        DataGridView1.DataSource = DBResultTmp.Tables.Item("Valori")

        ' Modifico un po' la presentazione ...
        ' ------------------------------------------------------------------------------------------------------
        ' allineamento
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' All headers are right-aligned except the date header, which is set back to the left just
        ' after.
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' testo colonna perc
        DataGridView1.Columns(2).HeaderText = "Diff. %"
        ' formattazione
        DataGridView1.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridView1.Columns(1).DefaultCellStyle.Format = "#,##0.000"
        ' Differenza is a percentage, so its format has no thousands separator.
        DataGridView1.Columns(2).DefaultCellStyle.Format = "0.000"
        DataGridView1.Columns(3).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(4).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(5).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(6).DefaultCellStyle.Format = "#,##0"
        ' larghezza colonne
        DataGridView1.Columns(0).Width = 80
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 70
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns(5).Width = 80
        DataGridView1.Columns(6).Width = 90
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 60
        ' nascondo RN titolo
        DataGridView1.Columns(7).Visible = False
        ' nascondo RN riga
        DataGridView1.Columns(8).Visible = False
        ' ------------------------------------------------------------------------------------------------------

        ' reimposto il cursore di default
        '=======================================
        Cursor.Current = Cursors.Default

        ' Posiziono il current su ultimo rec
        If DataGridView1.Rows.Count > 1 Then
            DataGridView1.ClearSelection()
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Selected = True
            DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.Rows.Count - 2)
        End If


    End Sub

    Private Sub elimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles elimina.Click

        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA DATI STORICI"
        f_elimina.Show()

    End Sub

    ''' <summary>
    ''' Runs after any cell edit, but acts only when the edited cell is the close (column 1).
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim valprec, valcor As Single

        ' colonna differenza
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            ' The first row has no earlier close, so valprec is 0 and its own difference is left
            ' unchanged.
            If DataGridView1.CurrentCell.RowIndex <> 0 Then
                valprec = Val(ClearValuta(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex - 1).Value))
            Else
                valprec = 0
            End If
            valcor = Val(ClearValuta(DataGridView1.CurrentCell.Value))

            ' The difference is the percentage change from the previous close. For example, a
            ' previous close of 10 and a new close of 11 give (11/10 - 1) * 100 = 10.
            If valprec <> 0 Then DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex).Value = (valcor / valprec - 1) * 100

            ' The following row's change uses this close as its base.
            If valcor <> 0 AndAlso DataGridView1.CurrentCell.RowIndex + 1 < DataGridView1.Rows.Count AndAlso Not DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex + 1).IsNewRow AndAlso Not IsDBNull(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex + 1).Value) Then
                DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex + 1).Value = (Val(ClearValuta(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex + 1).Value)) / valcor - 1) * 100
            End If

        End If

    End Sub

    ''' <summary>
    ''' Row painting happens often, but only the current row is touched. Defaults are written only
    ''' when that row is new (Detached or Added) and its close is still empty. Once set, the close
    ''' is no longer DBNull, so the defaults are not applied again.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        If DataGridView1.CurrentRow Is Nothing Then Exit Sub ' Mono: End, Tab o Destra sulle colonne nascoste in fondo lasciano la griglia senza cella corrente
        If DataGridView1.Rows.Count > 1 Then
            If IsDBNull(DataGridView1.CurrentRow.Cells(1).Value) AndAlso TypeOf DataGridView1.CurrentRow.DataBoundItem Is DataRowView AndAlso (CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row.RowState = DataRowState.Detached OrElse CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row.RowState = DataRowState.Added) Then
                ' The defaults are today's date, zero for every price and for the volume, and the
                ' current title's key in the hidden RNTitolo column, so a new row is saved under
                ' this title.
                DataGridView1.CurrentRow.Cells(0).Value = Format(Now, "dd/MM/yyyy")
                DataGridView1.CurrentRow.Cells(1).Value = 0.0
                DataGridView1.CurrentRow.Cells(2).Value = 0.0
                DataGridView1.CurrentRow.Cells(3).Value = 0.0
                DataGridView1.CurrentRow.Cells(4).Value = 0.0
                DataGridView1.CurrentRow.Cells(5).Value = 0.0
                DataGridView1.CurrentRow.Cells(6).Value = 0.0
                DataGridView1.CurrentRow.Cells(7).Value = rntitolo
            End If
        End If

    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click
        ' Errors from opening the help page are ignored. The working directory is the drive root
        ' of the application folder, so an application in "C:\App" gives "C:\".
        On Error Resume Next
        ShellExecute(Handle.ToInt32, vbNullString, "https://help.tradingsoftware.example/guida-online/gestione-e-modifica-dei-titoli", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
