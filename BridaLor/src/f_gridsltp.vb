Imports System.Data.OleDb

''' <summary>
''' Grid editor for the stop loss / take profit levels (table SLeTP) of the security rntitolo,
''' which the caller sets before ShowDialog. Read and saved through DBConnessione2 as in f_griddati.
''' </summary>
Public Class f_gridsltp

    Dim DBAdapterTmp As OleDbDataAdapter
    Dim DBResultTmp As DataSet

    Private Sub f_gridsltp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    ''' <summary>
    ''' Saves pending edits on every close, as f_griddati does. A failed save shows the message and
    ''' the form still closes.
    ''' </summary>
    Private Sub f_gridsltp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error GoTo err_salva
        DBAdapterTmp.Update(DBResultTmp, "SLeTP")
        Exit Sub
err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub f_gridsltp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RigaNuovaMono(DataGridView1) ' Mono: la riga nuova della griglia legata a una tabella non funziona
        LoadGrSLeTP()
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        On Error GoTo err_salva
        DBAdapterTmp.Update(DBResultTmp, "SLeTP")
        Exit Sub
err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    ''' <summary>
    ''' Reloads only after a successful save; on failure the grid keeps the user's edits.
    ''' </summary>
    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        On Error GoTo err_salva
        DBAdapterTmp.Update(DBResultTmp, "SLeTP")
        LoadGrSLeTP()
        Exit Sub
err_salva:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes every level of the security straight in the database, as f_gridoper does for the
    ''' operations; unsaved grid edits are dropped by the reload.
    ''' </summary>
    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        If SeiSicuroNo("Vuoi cancellare tutti gli Stop Loss e Take Profit del Titolo ?") <> 0 Then
            Dim DBRemove As New OleDbCommand
            With DBRemove
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = "DELETE FROM SLeTP WHERE RNTitolo=?"
                .Parameters.Add("@RNTitolo", OleDbType.Integer).Value = CInt(rntitolo)
                .ExecuteNonQuery()
            End With
            DBRemove = Nothing
            LoadGrSLeTP()
        End If
    End Sub

    Public Sub LoadGrSLeTP()

        Cursor.Current = Cursors.WaitCursor

        ' Titolo della finestra con il nome del titolo
        DBAdapterTmp = New OleDbDataAdapter("SELECT Nome FROM Titoli WHERE RN=?", DBConnessione2)
        DBAdapterTmp.SelectCommand.Parameters.Add("@RN", OleDbType.Integer).Value = CInt(rntitolo)
        DBResultTmp = New DataSet
        DBAdapterTmp.Fill(DBResultTmp)
        If DBResultTmp.Tables(0).Rows.Count > 0 Then
            Me.Text = "Griglia per l'Edit degli Stop Loss e Take Profit del Titolo:  " & ChkDBNull(DBResultTmp.Tables(0).Rows(0).Item(0))
        End If

        DataGridView1.DataSource = Nothing

        ' Le colonne della griglia seguono l'ordine della SELECT: 0 Tipo, 1 Valore, 2 Note,
        ' 3 Attivo, 4 Scattato, 5 RNTitolo, 6 RN.
        cmdsql = "SELECT Tipo, Valore, Note, Attivo, Scattato, RNTitolo, RN FROM SLeTP WHERE RNTitolo=? ORDER BY Valore DESC"
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        DBAdapterTmp.SelectCommand.Parameters.Add("@RNTitolo", OleDbType.Integer).Value = CInt(rntitolo)

        ' OleDb lega i parametri per posizione: gli Add seguono l'ordine dei segnaposto.
        DBAdapterTmp.UpdateCommand = New OleDbCommand("UPDATE SLeTP SET Tipo = @Tipo, Valore = @Valore, [Note] = @Note, " & _
            "Attivo = @Attivo, Scattato = @Scattato, RNTitolo = @RNTitolo WHERE RN = @RN", DBConnessione2)
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Tipo", OleDbType.VarChar, 255, "Tipo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Valore", OleDbType.Single, 32, "Valore")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Note", OleDbType.VarChar, 255, "Note")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Attivo", OleDbType.Boolean, 4, "Attivo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Scattato", OleDbType.Boolean, 4, "Scattato")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RNTitolo", OleDbType.Integer, 32, "RNTitolo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN").SourceVersion = DataRowVersion.Original

        DBAdapterTmp.DeleteCommand = New OleDbCommand("DELETE FROM SLeTP WHERE RN = @RN", DBConnessione2)
        DBAdapterTmp.DeleteCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN").SourceVersion = DataRowVersion.Original

        DBAdapterTmp.InsertCommand = New OleDbCommand("INSERT INTO SLeTP (Tipo, Valore, [Note], Attivo, Scattato, RNTitolo) " & _
            "VALUES (@Tipo, @Valore, @Note, @Attivo, @Scattato, @RNTitolo)", DBConnessione2)
        DBAdapterTmp.InsertCommand.Parameters.Add("@Tipo", OleDbType.VarChar, 255, "Tipo")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Valore", OleDbType.Single, 32, "Valore")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Note", OleDbType.VarChar, 255, "Note")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Attivo", OleDbType.Boolean, 4, "Attivo")
        DBAdapterTmp.InsertCommand.Parameters.Add("@Scattato", OleDbType.Boolean, 4, "Scattato")
        DBAdapterTmp.InsertCommand.Parameters.Add("@RNTitolo", OleDbType.Integer, 32, "RNTitolo")

        DBResultTmp = New DataSet
        DBAdapterTmp.Fill(DBResultTmp, "SLeTP")

        ' Le righe nuove appartengono al titolo aperto e nascono attive e non scattate,
        ' come quelle create dal grafico (f_grafse).
        DBResultTmp.Tables("SLeTP").Columns("RNTitolo").DefaultValue = rntitolo
        DBResultTmp.Tables("SLeTP").Columns("Attivo").DefaultValue = True
        DBResultTmp.Tables("SLeTP").Columns("Scattato").DefaultValue = False

        DataGridView1.DataSource = DBResultTmp.Tables("SLeTP")

        DataGridView1.Columns(0).HeaderText = "Tipo (<, <=, >, >=)"
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(1).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(0).Width = 110
        DataGridView1.Columns(1).Width = 90
        DataGridView1.Columns(2).Width = 330
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).Width = 60
        ' nascondo RN titolo e RN riga
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(6).Visible = False

        Cursor.Current = Cursors.Default

    End Sub

End Class
