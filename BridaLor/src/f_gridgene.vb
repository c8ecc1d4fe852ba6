''' <summary>
''' Shows the DatiGenetico rows with TipoTSPr=0 for the security in the shared rntitolo, joined to
''' Titoli for its name and basket, in a grid that LoadGrAllarmi refills on load, on reload and
''' after each delete. The user can delete all these rows, or keep only the ten best of each
''' processing run, and a confirmed click or double-click copies a row's GGMM1 and GGMM2 into
''' f_titoli and saves them there. All queries go through DBConnessione2.
''' </summary>
Public Class f_gridgene
    Private DBComandoTmp As OleDb.OleDbCommand
    Private DBAdapterTmp As OleDb.OleDbDataAdapter
    Private DBResultTmp As DataSet

    Private Sub f_gridgene_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_gridgene_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadGrAllarmi()
    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        LoadGrAllarmi()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        Me.Close()
    End Sub

    Private Sub LoadGrAllarmi()
        ' The wait cursor stays on until the grid is rebound and its columns are sized at the end
        ' of this method.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        DataGridView1.DataSource = Nothing

        ' Rows come newest run first, then grouped by description, with the highest fitness first
        ' in each group; eliminapeggiori depends on this same order.
        cmdsql = "SELECT Titoli.Nome, Titoli.Paniere, DatiGenetico.RNTitolo, DatiGenetico.DataElaborazione AS Data, " & _
                 "DatiGenetico.Descrizione, DatiGenetico.Iterazione, DatiGenetico.Fitness, " & _
                 "DatiGenetico.TSPrGGMediaM1 As GGMM1, DatiGenetico.TSPrGGMediaM2 As GGMM2 " & _
                 "FROM Titoli INNER JOIN DatiGenetico ON Titoli.RN = DatiGenetico.RNTitolo " & _
                 "WHERE (((DatiGenetico.RNTitolo)=" & Str(Trim(rntitolo)) & ") AND ((DatiGenetico.TipoTSPr)=0)) " & _
                 "ORDER BY DatiGenetico.DataElaborazione DESC, DatiGenetico.Descrizione, DatiGenetico.Fitness DESC"

        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet
        ' The table name given here is the one read back when binding the grid.
        DBAdapterTmp.Fill(DBResultTmp, "DatiGenetico")

        DataGridView1.DataSource = DBResultTmp.Tables("DatiGenetico")
        ' The widths address ten columns while the query returns nine, so index 0 is a column
        ' already in the grid and the data columns sit at 1 to 9: 3 is RNTitolo (hidden), and 8
        ' and 9 are GGMM1 and GGMM2.
        DataGridView1.Columns(0).Width = 45
        DataGridView1.Columns(1).Width = 90
        DataGridView1.Columns(2).Width = 60
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).Width = 70
        DataGridView1.Columns(5).Width = 390
        DataGridView1.Columns(6).Width = 60
        DataGridView1.Columns(7).Width = 70
        DataGridView1.Columns(8).Width = 55
        DataGridView1.Columns(9).Width = 55
        DataGridView1.Columns(3).Visible = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        ' A zero from the confirmation dialog means the user declined, so nothing is deleted.
        If SeiSicuroNo("Vuoi cancellare tutti i Risultati presenti ?") = 0 Then Exit Sub

        Dim sqlCmd As New OleDb.OleDbCommand
        With sqlCmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' This removes the DatiGenetico rows of the security with TipoTSPr=0, the ones the
            ' grid shows.
            .CommandText = "DELETE FROM DatiGenetico WHERE RNTitolo=" & Str(Trim(rntitolo)) & " AND TipoTSPr=0"
            .ExecuteNonQuery()
        End With
        sqlCmd = Nothing
        ' Reloads so the grid no longer shows the deleted rows.
        LoadGrAllarmi()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only clicks on column 0 count, which is the column ahead of the query's columns.
        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 AndAlso DataGridView1.CurrentCell.RowIndex >= 0 Then
            If SeiSicuro("Vuoi sovrascrivere i Parametri correnti del Titolo con quelli di questa riga ?") = 0 Then Exit Sub

            ' Values come from the current cell's row, and SaveCampi on f_titoli then persists
            ' them.
            f_titoli.t_tsprggmm1.Text = DataGridView1(8, DataGridView1.CurrentCell.RowIndex).Value
            f_titoli.t_tsprggmm2.Text = DataGridView1(9, DataGridView1.CurrentCell.RowIndex).Value
            f_titoli.SaveCampi()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Unlike the single click, a double-click on any column of a data row copies the values.
        If DataGridView1.Rows.Count > 0 AndAlso DataGridView1.CurrentCell.RowIndex >= 0 AndAlso e.RowIndex >= 0 Then
            If SeiSicuro("Vuoi sovrascrivere i Parametri correnti del Titolo con quelli di questa riga ?") = 0 Then Exit Sub

            f_titoli.t_tsprggmm1.Text = DataGridView1(8, DataGridView1.CurrentCell.RowIndex).Value
            f_titoli.t_tsprggmm2.Text = DataGridView1(9, DataGridView1.CurrentCell.RowIndex).Value
            f_titoli.SaveCampi()
        End If
    End Sub

    Private Sub eliminapeggiori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminapeggiori.Click
        If SeiSicuroNo("Cancellare tutti i record dei Risultati tranne i primi 10 di ogni Elaborazione ?") = 0 Then Exit Sub

        Dim dataattuale As Object, descattuale As String, containext As Integer

        ' The sentinel date and description match no real row, so the first row always starts a
        ' new group.
        dataattuale = #1/1/1950# : descattuale = "xxxxxxxxxx" : containext = 0

        Dim sqlCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand() : sqlCmd.Connection = DBConnessione2 : sqlCmd.CommandType = CommandType.Text
        cmdsql = "SELECT DatiGenetico.RNTitolo, DatiGenetico.TipoTSPr, DatiGenetico.DataElaborazione, DatiGenetico.Descrizione, " & _
                "DatiGenetico.Fitness, DatiGenetico.RN FROM DatiGenetico "
        cmdsql = cmdsql & "WHERE DatiGenetico.RNTitolo=" & Trim(Str(rntitolo)) & " AND DatiGenetico.TipoTSPr=0 " & _
                 "ORDER BY DatiGenetico.DataElaborazione DESC , DatiGenetico.Descrizione, DatiGenetico.Fitness DESC"
        sqlCmd.CommandText = cmdsql
        Dim sqlCmd2 As OleDb.OleDbCommand
        Dim dtadapter As New OleDb.OleDbDataAdapter
        dtadapter.SelectCommand = sqlCmd
        ' The rows are loaded into a DataSet before any delete, so the loop walks this copy while
        ' DELETE commands run against the database.
        Dim ds As New DataSet : dtadapter.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In ds.Tables(0).Rows
                ' A change of date or description marks the first and best row of a new run, which
                ' resets the counter to 0.
                If row.Item("DataElaborazione") <> dataattuale Or row.Item("Descrizione") <> descattuale Then
                    containext = 0 : dataattuale = row.Item("DataElaborazione") : descattuale = row.Item("Descrizione")
                Else
                    containext = containext + 1
                    ' The counter reaches 9 on the tenth row of a group, so deleting starts at the
                    ' eleventh; in a group of 12 rows, rows 11 and 12 are deleted by their RN.
                    If containext > 9 Then
                        cmdsql = "DELETE FROM DatiGenetico WHERE RN=" & Trim(Str(row.Item("RN")))
                        sqlCmd2 = New OleDb.OleDbCommand()
                        With sqlCmd2
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        sqlCmd2 = Nothing
                    Else    'Questo è tra i primi 10 record migliori, lo lascio ma modifico le variabili
                        dataattuale = row.Item("DataElaborazione") : descattuale = row.Item("Descrizione")
                    End If
                End If
            Next
        End If
        ds = Nothing
        dtadapter = Nothing
        sqlCmd = Nothing

        ' Goes through the reload handler to redisplay the pruned results.
        rileggi_Click(Nothing, Nothing)
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' Any error from opening the help page is ignored, so the form stays open.
        On Error Resume Next
        ' The working directory is the root of the drive holding the application folder.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.guida-software.example/guida-online/algoritmi-genetici-per-lottimizzazione-dei-parametri-del-ts", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
