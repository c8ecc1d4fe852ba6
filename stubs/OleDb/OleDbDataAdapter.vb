' Stands in for System.Data.OleDb.OleDbDataAdapter (Jet 4.0 provider): Fill reads the SQLite result into a
' DataTable with Jet's column names and types, Update writes the changed rows back through the
' Insert/Update/DeleteCommand, each parameter taking its SourceColumn and SourceVersion from the row.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        ' Jet names a column that the result holds twice "Table.Column"; a placeholder column such as
        ' CDBL(0.0) AS X takes the type of its conversion; Long and AutoNumber come back as Int32.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            If SelectCommand.Connection.Excel Then
                Dim foglio As DataTable = JetExcel.Foglio(SelectCommand.Connection.File, SelectCommand.CommandText)
                foglio.TableName = srcTable
                ' The real adapter fills a table that already has the name srcTable. This stub
                ' adds the sheet as a new table instead, so if the DataSet already holds srcTable,
                ' DataTableCollection.Add throws.
                dataSet.Tables.Add(foglio)
                Return foglio.Rows.Count
            End If
            Dim tipi As New Collections.Generic.Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
            Dim righe As New Collections.Generic.List(Of Object())
            Dim nomi() As String, tipo() As Type
            ' The real adapter opens a closed connection itself and closes it afterwards. This
            ' stub does not, so Open must already have been called. Update behaves the same way
            ' through ExecuteNonQuery.
            Using c As Mono.Data.Sqlite.SqliteCommand = SelectCommand.Prepara(tipi), r As Mono.Data.Sqlite.SqliteDataReader = c.ExecuteReader()
                Dim n As Integer = r.FieldCount
                ReDim nomi(n - 1), tipo(n - 1)
                For i As Integer = 0 To n - 1
                    nomi(i) = Text.RegularExpressions.Regex.Replace(r.GetName(i), ":\d+$", "")  ' SQLite's "RN:1" for a second RN
                    If Not tipi.TryGetValue(nomi(i), tipo(i)) Then tipo(i) = r.GetFieldType(i)
                    If tipo(i) Is GetType(Long) Then tipo(i) = GetType(Integer)
                Next
                Dim doppi = nomi.GroupBy(Function(x) x, StringComparer.OrdinalIgnoreCase).Where(Function(g) g.Count() > 1).Select(Function(g) g.Key).ToList()
                If doppi.Count > 0 Then
                    Dim schema As DataTable = r.GetSchemaTable()
                    For i As Integer = 0 To n - 1
                        If doppi.Contains(nomi(i), StringComparer.OrdinalIgnoreCase) Then nomi(i) = schema.Rows(i)("BaseTableName").ToString() & "." & nomi(i)
                    Next
                End If
                While r.Read()
                    Dim valori(n - 1) As Object
                    For i As Integer = 0 To n - 1
                        Try
                            valori(i) = r.GetValue(i)
                        Catch ex As FormatException
                            valori(i) = r.GetString(i)  ' a date stored as text in another form: the DataColumn converts it
                        End Try
                    Next
                    righe.Add(valori)
                End While
            End Using
            Dim t As DataTable = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            For i As Integer = 0 To nomi.Length - 1
                If Not t.Columns.Contains(nomi(i)) Then t.Columns.Add(nomi(i), tipo(i))
            Next
            For Each valori As Object() In righe
                Dim riga As DataRow = t.NewRow()
                For i As Integer = 0 To nomi.Length - 1
                    riga(nomi(i)) = valori(i)
                Next
                t.Rows.Add(riga)
                riga.AcceptChanges()
            Next
            Return righe.Count
        End Function

        Public Function Update(dataSet As DataSet, srcTable As String) As Integer
            ' An unknown srcTable gives Nothing here, so the next line throws
            ' NullReferenceException. The real adapter throws InvalidOperationException instead.
            Dim t As DataTable = dataSet.Tables(srcTable)
            Dim righe(t.Rows.Count - 1) As DataRow, fatte As Integer = 0
            t.Rows.CopyTo(righe, 0)
            For Each riga As DataRow In righe
                Dim cmd As OleDbCommand, nome As String
                Select Case riga.RowState
                    Case DataRowState.Added : cmd = InsertCommand : nome = "InsertCommand"
                    Case DataRowState.Modified : cmd = UpdateCommand : nome = "UpdateCommand"
                    Case DataRowState.Deleted : cmd = DeleteCommand : nome = "DeleteCommand"
                    Case Else : Continue For
                End Select
                If cmd Is Nothing Then Throw New InvalidOperationException("Update requires a valid " & nome & ".")
                For Each p As OleDbParameter In cmd.Parameters
                    If p.SourceColumn = "" Then Continue For
                    Dim versione As DataRowVersion = p.SourceVersion
                    If riga.RowState = DataRowState.Added Then versione = DataRowVersion.Current
                    If riga.RowState = DataRowState.Deleted Then versione = DataRowVersion.Original
                    p.Value = riga(p.SourceColumn, versione)
                Next
                If cmd.ExecuteNonQuery() = 0 AndAlso riga.RowState <> DataRowState.Added Then
                    Throw New DBConcurrencyException("Concurrency violation: the " & nome & " affected 0 of the expected 1 records.", Nothing, {riga})
                End If
                riga.AcceptChanges()
                fatte += 1
            Next
            Return fatte
        End Function

    End Class

End Namespace
