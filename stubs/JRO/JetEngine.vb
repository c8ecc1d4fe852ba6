' Stands in for JRO (Microsoft Jet and Replication Objects) JetEngine: CompactDatabase compacts the SQLite file
' named by the source connection string into the file named by the destination one (SQLite's VACUUM INTO).
Namespace Global.JRO

    Public Class JetEngine

        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim sorgente As New System.Data.OleDb.OleDbConnection(SourceConnection)
            sorgente.Open()
            Try
                Using c As New Mono.Data.Sqlite.SqliteCommand("VACUUM INTO ?", sorgente.Sqlite)
                    c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = System.Data.OleDb.OleDbConnection.Percorso(Destconnection)})
                    c.ExecuteNonQuery()
                End Using
            Finally
                sorgente.Close()
            End Try
        End Sub

    End Class

End Namespace
