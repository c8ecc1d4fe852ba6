' Shows the operations of the portfolio keyed by rnportafoglio in an editable grid, joined with
' their portfolio and security fields, and writes edits back through an OleDb data adapter.
' LoadGrOper rebuilds the adapter, its UPDATE and DELETE commands and a new DataSet on each call,
' then binds and formats the grid. Every save path uses the form-level adapter and DataSet. The
' refresh button, the filter checkbox and NuovaOper call Update before LoadGrOper, and a failed
' Update skips the reload. Editing Importo, N. Quote or Valore Quota recomputes the related value
' in the same row.
Imports System.Data.OleDb

Public Class f_gridoper

    Dim DBComandoOper As OleDbCommand
    Dim DBAdapterOper As OleDbDataAdapter
    Dim DBResultOper As DataSet

    'variabili per la funz. sort
    Dim msSortCol As String
    Dim mbCtrlKey As Integer
    ''' <summary>
    ''' Holds either an empty string or a condition ending in AND, which LoadGrOper places between
    ''' WHERE and the portfolio condition; it is rebuilt on every load.
    ''' </summary>
    Dim sqlfilt As String

    'annulliamo le variabili globali dei DataSet corrispondenti ed i Data Adapter
    Private Sub f_gridoper_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed runs after FormClosing has already tried the save, so dropping the references
        ' here loses no edits.
        DBResultOper = Nothing
        DBAdapterOper = Nothing
    End Sub

    Private Sub f_gridoper_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'qui facciamo tutto il salvataggio dei record senza controllare nulla in quanto i controlli 
        'possono far fallire il salvataggio ed è bene eseguirli prima di uscire dal form ed in maniera esplicita
        'se vogliamo usare il controllo che ci evidenzia il record anomalo !!!!
        On Error GoTo errore0
        ' Writes any edits the user did not save; on failure only a message is shown and the close
        ' still goes ahead because e.Cancel is never set, so those edits are lost.
        DBAdapterOper.Update(DBResultOper, "Operazioni")       ' Salvataggio delle Operazioni
        Exit Sub
errore0:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub f_gridoper_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Griglia per l'Edit di tutte le Operazioni del Portafoglio:  " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        ' Creates the adapter and DataSet that the other handlers use; until this runs
        ' DBAdapterOper is Nothing.
        LoadGrOper()
    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        On Error GoTo errore1
        ' Saving must come before LoadGrOper, which builds a new DataSet and drops unsaved rows;
        ' if Update fails the jump skips the reload and the edits stay in the grid.
        DBAdapterOper.Update(DBResultOper, "Operazioni")       ' Salvataggio delle Operazioni
        LoadGrOper()
        Exit Sub
errore1:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        ' Close raises FormClosing, which saves pending edits.
        Me.Close()
    End Sub

    Private Sub LoadGrOper()

        Dim CMDbuilder As OleDbCommandBuilder
        Dim sqlupd As String


        Cursor.Current = Cursors.WaitCursor
        Me.Text = "Griglia per l'Edit di tutte le Operazioni del Portafoglio:  " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        DataGridView1.DataSource = Nothing

        ' Unchecked shows only rows with RNOperazione=0 whose Tipo is not 'V'; checked removes
        ' that condition.
        If VisualizzaTutte.CheckState = CheckState.Checked Then
            sqlfilt = ""
        Else
            sqlfilt = " Operazioni.RNOperazione=0 AND Operazioni.Tipo<>'V' AND"
        End If

        ' With the box unchecked and rnportafoglio 7 the clause reads "WHERE
        ' Operazioni.RNOperazione=0 AND Operazioni.Tipo<>'V' AND Operazioni.RNPortafoglio=7"; with
        ' it checked, "WHERE Operazioni.RNPortafoglio=7". The order of the 21 fields fixes the
        ' column indexes 0 to 20 used below and in CellEndEdit.
        cmdsql = "SELECT Portafogli.Gestore AS GestorePortafoglio, Portafogli.Nome AS NomePortafoglio, " & _
            "Portafogli.Tipologia, Portafogli.Analisi, Titoli.RN, Titoli.Tipo AS TipoTitoli, Titoli.Paniere, " & _
            "Titoli.Nome, Operazioni.RN, Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, " & _
            "Operazioni.Tipo, Operazioni.Descrizione, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, " & _
            "Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.TipoAcquisto " & _
            "FROM Portafogli INNER JOIN (Titoli INNER JOIN Operazioni ON Titoli.RN = Operazioni.RNTitolo) ON " & _
            "Portafogli.RN = Operazioni.RNPortafoglio " & _
            "WHERE" & sqlfilt & " Operazioni.RNPortafoglio=" & rnportafoglio & _
            " ORDER BY Portafogli.Gestore, Portafogli.Nome, Operazioni.DtQuota"

        DBAdapterOper = New OleDbDataAdapter(cmdsql, DBConnessione2)

        ' Only Data, Importo, Quote, ValQuota and DtQuota are written back; edits in other visible
        ' columns, such as the portfolio or security names, are not stored by Update.
        sqlupd = "UPDATE Operazioni SET Data = @Data, Importo = @Importo, Quote = @Quote, ValQuota = @ValQuota, " & _
            "DtQuota = @DtQuota " & _
            "WHERE Operazioni.RN = @Operazioni.RN"

        DBAdapterOper.UpdateCommand = New OleDbCommand(sqlupd, DBConnessione2)
        ' OleDb binds parameters by position, not by name, so these Add calls must follow the
        ' order of the placeholders in sqlupd, with the key last.
        DBAdapterOper.UpdateCommand.Parameters.Add("@Data", OleDbType.Date, 8, "Data")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Importo", OleDbType.Single, 32, "Importo")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Quote", OleDbType.Single, 32, "Quote")
        DBAdapterOper.UpdateCommand.Parameters.Add("@ValQuota", OleDbType.Single, 32, "ValQuota")
        DBAdapterOper.UpdateCommand.Parameters.Add("@DtQuota", OleDbType.Date, 8, "DtQuota")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Operazioni.RN", OleDbType.Integer, 32, "Operazioni.RN")

        DBAdapterOper.DeleteCommand = New OleDbCommand( _
          "DELETE FROM Operazioni WHERE Operazioni.RN = @Operazioni.RN", DBConnessione2)
        DBAdapterOper.DeleteCommand.Parameters.Add("@Operazioni.RN", OleDbType.Integer, 32, "Operazioni.RN")

        Dim param4 As OleDbParameter
        ' Parameters(5) is the sixth parameter, the WHERE key; reading its Original version
        ' matches the row by the key as it was loaded.
        param4 = DBAdapterOper.UpdateCommand.Parameters(5)
        param4.SourceColumn = "Operazioni.RN"
        param4.SourceVersion = DataRowVersion.Original

        DBResultOper = New DataSet
        ' The table name must match the one passed to every Update call.
        DBAdapterOper.Fill(DBResultOper, "Operazioni")
        DataGridView1.DataSource = DBResultOper.Tables("Operazioni")

        ' Widths and headers are set by position, so any change to the SELECT field list shifts
        ' them.
        DataGridView1.Columns(0).Width = 125
        DataGridView1.Columns(1).Width = 125
        DataGridView1.Columns(2).Width = 70
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 30
        DataGridView1.Columns(5).Width = 90
        DataGridView1.Columns(6).Width = 110
        DataGridView1.Columns(7).Width = 155
        DataGridView1.Columns(8).Width = 30
        DataGridView1.Columns(9).Width = 80
        DataGridView1.Columns(10).Width = 30
        DataGridView1.Columns(11).Width = 30
        DataGridView1.Columns(12).Width = 50
        DataGridView1.Columns(13).Width = 120
        DataGridView1.Columns(14).Width = 70
        DataGridView1.Columns(15).Width = 80
        DataGridView1.Columns(16).Width = 100
        DataGridView1.Columns(17).Width = 90
        DataGridView1.Columns(18).Width = 30
        DataGridView1.Columns(19).Width = 90
        DataGridView1.Columns(20).Width = 90

        DataGridView1.Columns(0).HeaderText = "Gestore Portafoglio"
        DataGridView1.Columns(1).HeaderText = "Nome Portafoglio"
        DataGridView1.Columns(2).HeaderText = "Tipologia"
        DataGridView1.Columns(3).HeaderText = "Analisi"
        DataGridView1.Columns(4).HeaderText = "RN"
        DataGridView1.Columns(5).HeaderText = "Tipo Titolo"
        DataGridView1.Columns(6).HeaderText = "Paniere Titolo"
        DataGridView1.Columns(7).HeaderText = "Nome Titolo"
        DataGridView1.Columns(8).HeaderText = "RN"
        DataGridView1.Columns(9).HeaderText = "Data"
        DataGridView1.Columns(10).HeaderText = "RN Portafoglio"
        DataGridView1.Columns(11).HeaderText = "RN Titolo"
        DataGridView1.Columns(12).HeaderText = "Tipo"
        DataGridView1.Columns(13).HeaderText = "Descrizione"
        DataGridView1.Columns(14).HeaderText = "Importo"
        DataGridView1.Columns(15).HeaderText = "N. Quote"
        DataGridView1.Columns(16).HeaderText = "Valore Quota"
        DataGridView1.Columns(17).HeaderText = "Data Quota"
        DataGridView1.Columns(18).HeaderText = "RN Operazione"
        DataGridView1.Columns(19).HeaderText = "Data Acquisto"
        DataGridView1.Columns(20).HeaderText = "Tipo Acquisto"

        ' Left-aligns the three date columns: Data, Data Quota and Data Acquisto.
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Importo, N. Quote and Valore Quota show three decimals with group separators, for
        ' example 1234.5 as 1,234.500 under an English culture.
        DataGridView1.Columns(14).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(15).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(16).DefaultCellStyle.Format = "#,##0.000"

        ' Key and code columns are hidden but stay in the table, so Update can still read
        ' Operazioni.RN at index 8.
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(8).Visible = False
        DataGridView1.Columns(10).Visible = False
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(19).Visible = False
        DataGridView1.Columns(20).Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        Dim rispostaS As Integer
        ' A nonzero answer from SeiSicuroNo is taken as consent.
        rispostaS = SeiSicuroNo("Vuoi cancellare tutte le Operazioni del Portafoglio ?")
        If rispostaS <> 0 Then
            Dim DBRemove As New OleDbCommand
            With DBRemove
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                ' Runs directly on the database rather than through the DataSet, so unsaved grid
                ' edits are not written first and are dropped by the reload that follows.
                .CommandText = "DELETE FROM Operazioni WHERE RNPortafoglio=" & Trim(Str(rnportafoglio))
                .ExecuteNonQuery()
            End With
            DBRemove = Nothing
            'RECORD DEL FILE OPERAZIONI (ELIMINO RECORD)
            LoadGrOper()

        End If
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        On Error GoTo errore1
        ' Saves without reloading, so the grid keeps the same DataSet.
        DBAdapterOper.Update(DBResultOper, "Operazioni")      ' Salvataggio delle Operazioni
        Exit Sub
errore1:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub VisualizzaTutte_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisualizzaTutte.CheckStateChanged
        On Error GoTo errore1
        ' LoadGrOper reads the new checkbox state, so the reload applies the changed filter; on a
        ' failed save the grid keeps its previous rows.
        DBAdapterOper.Update(DBResultOper, "Operazioni")       ' Salvataggio delle Operazioni
        LoadGrOper()
        Exit Sub
errore1:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    ''' <summary>
    ''' Picks the formula by the current cell's column. Editing Importo (14) sets Valore Quota (16)
    ''' to Importo / N. Quote, and editing Valore Quota (16) or N. Quote (15) sets Importo to Valore
    ''' Quota × N. Quote. Example: Importo 1000 with 40 quotes gives 25; changing the quotes to 50
    ''' then gives Importo 1250. Each cell passes through ClearValuta and then Val, which reads the
    ''' leading number of a string.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        'NON USARE MMain.CalcQuote IN QUANTO IL CALCOLO QUOTE TIENE CONTO DEL FATTO CHE UNA DELLE DUE
        'VARIABILI POTREBBE ESSERE NULL MENTRE QUI SONO ENTRAMBE USATE NEL CALCOLO E NON DEVONO ESSERE NULL
        If DataGridView1.CurrentCell.ColumnIndex = 14 Then
            'importo / nq
            Me.DataGridView1(16, Me.DataGridView1.CurrentCell.RowIndex).Value = (Val(ClearValuta(Me.DataGridView1(14, Me.DataGridView1.CurrentCell.RowIndex).Value)) / Val(ClearValuta(Me.DataGridView1(15, Me.DataGridView1.CurrentCell.RowIndex).Value)))
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 16 Then
            'vq * nq
            Me.DataGridView1(14, Me.DataGridView1.CurrentCell.RowIndex).Value = (Val(ClearValuta(Me.DataGridView1(16, Me.DataGridView1.CurrentCell.RowIndex).Value)) * Val(ClearValuta(Me.DataGridView1(15, Me.DataGridView1.CurrentCell.RowIndex).Value)))
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 15 Then
            'vq * nq
            Me.DataGridView1(14, Me.DataGridView1.CurrentCell.RowIndex).Value = (Val(ClearValuta(Me.DataGridView1(16, Me.DataGridView1.CurrentCell.RowIndex).Value)) * Val(ClearValuta(Me.DataGridView1(15, Me.DataGridView1.CurrentCell.RowIndex).Value)))
        End If
    End Sub

    ''' <summary>
    ''' Exits without any message when rnportafoglio is 0, before saving or opening any dialog.
    ''' </summary>
    Private Sub NuovaOper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovaOper.Click
        On Error GoTo errore1
        'Crea una nuova operazione di acquisto. Presuppone già selezionato il Portafoglio
        If rnportafoglio = 0 Then Exit Sub
        ' Saving here keeps pending edits, since the LoadGrOper call at the end rebuilds the
        ' DataSet.
        DBAdapterOper.Update(DBResultOper, "Operazioni")       ' Salvataggio delle Operazioni
        'ora richiama un form di acquisto in cui inserire i dati del titolo e dell'operazione
        f_scegli.ShowDialog()
        ' Checked after f_scegli closes; a zero rntitolo stops before the purchase form opens.
        If rntitolo = 0 Then Exit Sub
        ' dtoperaz and pzoperaz are set to the current time and zero just before f_acquisto is
        ' shown.
        dtoperaz = Now
        pzoperaz = 0
        Dim pfa As New f_acquisto
        pfa.ShowDialog()
        ' Reloads so that rows added through the dialogs appear in the grid.
        LoadGrOper()
        Exit Sub
errore1:
        PrintMsg("Errore nella digitazione dei dati, salvataggio dei record non eseguito !!!")
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' Any failure to open the help page is ignored.
        On Error Resume Next
        ' The working directory is the root of the application's drive, e.g. "C:\" when running
        ' from C:. The last argument SW_SHOWNORMAL shows the window normally.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://help.example/guida-online/operazioni-buysell-e-analisi-rendimenti-portafoglio", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

End Class
