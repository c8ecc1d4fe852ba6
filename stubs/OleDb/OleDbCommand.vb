' Stands in for System.Data.OleDb.OleDbCommand (Jet 4.0 provider): the Jet SQL text is translated by JetSql
' and run by SQLite on the connection's file.
Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandText As String
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As Mono.Data.Sqlite.SqliteCommand = Prepara(Nothing)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c As Mono.Data.Sqlite.SqliteCommand = Prepara(Nothing)
                Return c.ExecuteScalar()
            End Using
        End Function

        ' Every marker is "?" after the translation; parameters are bound in the order added, and
        ' those beyond the markers are left unused by SQLite. Text bound to a Date column is read as a
        ' date, as Jet reads it by the regional settings, and stored as the dates are.
        Friend Function Prepara(tipi As Collections.Generic.Dictionary(Of String, Type)) As Mono.Data.Sqlite.SqliteCommand
            Dim sql As String = JetSql.Traduci(CommandText, tipi)
            Dim c As New Mono.Data.Sqlite.SqliteCommand(sql, Connection.Sqlite)
            c.CommandTimeout = CommandTimeout
            Dim colonne As Collections.Generic.List(Of String) = JetSql.Segnaposti(sql)
            Dim d As Date
            For k As Integer = 0 To Parameters.Count - 1
                Dim v As Object = Parameters(k).ValoreSqlite()
                If TypeOf v Is String AndAlso k < colonne.Count AndAlso Connection.ColonnaData(colonne(k)) AndAlso Date.TryParse(CStr(v), d) Then v = d.ToString(JetSql.FormatoData)
                c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
            Next
            Return c
        End Function

    End Class

End Namespace
