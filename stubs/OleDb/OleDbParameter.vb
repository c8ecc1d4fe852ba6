' Stands in for System.Data.OleDb.OleDbParameter and OleDbParameterCollection (Jet 4.0 provider): values are
' bound to SQLite by position, in the order added, the way Jet binds them whatever their names.
Namespace Global.System.Data.OleDb

    Public Class OleDbParameter

        Friend Nome As String
        Friend Tipo As OleDbType
        Public Property Value As Object
        Public Property SourceColumn As String = ""
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current

        ' The value as stored in SQLite: converted to the declared type, dates as JetSql.FormatoData text,
        ' Yes/No as Jet's -1/0.
        Friend Function ValoreSqlite() As Object
            Dim v As Object = Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Select Case Tipo
                Case OleDbType.Date : v = CDate(v)
                Case OleDbType.Boolean : v = CBool(v)
                Case OleDbType.Integer : v = CInt(v)
                Case OleDbType.Single : v = CSng(v)
                Case OleDbType.Char, OleDbType.VarChar : v = CStr(v)
            End Select
            If TypeOf v Is Date Then Return CDate(v).ToString(JetSql.FormatoData)
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            Return v
        End Function

    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of OleDbParameter)

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(parameterName, oleDbType, 0, "")
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer, sourceColumn As String) As OleDbParameter
            Dim p As New OleDbParameter With {.Nome = parameterName, .Tipo = oleDbType, .SourceColumn = sourceColumn}
            Add(p)
            Return p
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Nome = parameterName, .Value = value}
            Add(p)
            Return p
        End Function

    End Class

End Namespace
