' Stands in for System.Data.OleDb.OleDbConnection with the Jet 4.0 provider (Microsoft.Jet.OLEDB.4.0),
' which cannot be had here: the .mdb named by "Data Source" is a SQLite file, opened through Mono.Data.Sqlite.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private ReadOnly Stringa As String
        Friend Sqlite As Mono.Data.Sqlite.SqliteConnection
        Private ReadOnly ColonneData As New Collections.Generic.Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

        Shared Sub New()
            Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetFirst))
            Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetNoCase))
        End Sub

        Public Sub New(connectionString As String)
            Stringa = connectionString
        End Sub

        ' The file named by "Data Source", with Windows "\" turned into this system's separator; the
        ' other keys (Provider, Jet OLEDB:Database Password, Engine Type) mean nothing to SQLite.
        Friend Shared Function Percorso(connectionString As String) As String
            Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Return CStr(b("Data Source")).Replace("\"c, Global.System.IO.Path.DirectorySeparatorChar)
        End Function

        ' An Excel workbook (Extended Properties=Excel 8.0) is read by JetExcel when a sheet is selected.
        Friend ReadOnly Property Excel As Boolean
            Get
                Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = Stringa}
                Return b.ContainsKey("Extended Properties") AndAlso CStr(b("Extended Properties")).StartsWith("Excel", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        Friend ReadOnly Property File As String
            Get
                Return Percorso(Stringa)
            End Get
        End Property

        ' A missing file raises SqliteException (a DbException, Err.Number 5) as Jet's missing-file error
        ' does, instead of an empty database being created.
        Public Sub Open()
            If Excel Then Return
            Dim b As New Mono.Data.Sqlite.SqliteConnectionStringBuilder With {.DataSource = Percorso(Stringa), .FailIfMissing = True}
            Sqlite = New Mono.Data.Sqlite.SqliteConnection(b.ConnectionString)
            ColonneData.Clear()
            Sqlite.Open()
        End Sub

        ' Whether "Table.Column" is declared a date, from the file's schema, read once a table.
        Friend Function ColonnaData(nome As String) As Boolean
            Dim t As String = nome.Split("."c)(0), d As Boolean
            If Not ColonneData.ContainsKey(t) Then
                ColonneData(t) = False
                Using c As New Mono.Data.Sqlite.SqliteCommand("PRAGMA table_info([" & t & "])", Sqlite), r As Mono.Data.Sqlite.SqliteDataReader = c.ExecuteReader()
                    While r.Read()
                        ColonneData(t & "." & CStr(r("name"))) = CStr(r("type")).ToUpper().StartsWith("DATE")
                    End While
                End Using
            End If
            Return ColonneData.TryGetValue(nome, d) AndAlso d
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

    End Class

End Namespace
