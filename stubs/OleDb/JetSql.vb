' Stands in for the Jet 4.0 SQL dialect (Microsoft.Jet.OLEDB.4.0), part of the OleDb stand-in: turns the Jet
' SQL that the program sends into SQLite's, and supplies Jet's First() aggregate and its text order (JetNoCase).
Namespace Global.System.Data.OleDb

    Friend Module JetSql

        ' Dates are kept as text in this form, which sorts and compares as the dates do.
        Friend Const FormatoData As String = "yyyy-MM-dd HH:mm:ss"

        ' Outside the '...' strings: CINT/CDBL/CDATE(x) AS name -> (x) AS name, noting the name's type in
        ' tipi; #MM/dd/yyyy [HH:mm:ss]# and DATE() -> date text; UCASE -> UPPER; True/False -> -1/0;
        ' the column Default -> [Default]; @name markers -> ?. Then SELECT TOP n ... -> SELECT ... LIMIT n.
        Friend Function Traduci(sql As String, tipi As Collections.Generic.Dictionary(Of String, Type)) As String
            Dim op As Text.RegularExpressions.RegexOptions = Text.RegularExpressions.RegexOptions.IgnoreCase
            Dim parti() As String = Text.RegularExpressions.Regex.Split(sql, "('(?:[^']|'')*')")
            For k As Integer = 0 To parti.Length - 1 Step 2
                Dim s As String = parti(k)
                s = Text.RegularExpressions.Regex.Replace(s, "\b(CINT|CDBL|CDATE)\s*\(([^()]*)\)(\s+AS\s+(\w+))?",
                    Function(m)
                        If tipi IsNot Nothing AndAlso m.Groups(4).Success Then
                            tipi(m.Groups(4).Value) = If(m.Groups(1).Value.ToUpper() = "CINT", GetType(Short), If(m.Groups(1).Value.ToUpper() = "CDBL", GetType(Double), GetType(Date)))
                        End If
                        Return "(" & m.Groups(2).Value & ")" & m.Groups(3).Value
                    End Function, op)
                s = Text.RegularExpressions.Regex.Replace(s, "#([^#]*)#",
                    Function(m) " '" & Date.ParseExact(m.Groups(1).Value.Trim(), {"M/d/yyyy", "M/d/yyyy H:m:s"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None).ToString(FormatoData) & "' ")
                s = Text.RegularExpressions.Regex.Replace(s, "\bDATE\s*\(\s*\)", " '" & Today.ToString(FormatoData) & "' ", op)
                s = Text.RegularExpressions.Regex.Replace(s, "\bUCASE\s*\(", "UPPER(", op)
                s = Text.RegularExpressions.Regex.Replace(s, "\bTrue\b", "-1", op)
                s = Text.RegularExpressions.Regex.Replace(s, "\bFalse\b", "0", op)
                s = Text.RegularExpressions.Regex.Replace(s, "(?<!\[)\bDefault\b", "[Default]", op)
                parti(k) = Text.RegularExpressions.Regex.Replace(s, "@[\w.]+", "?")
            Next
            sql = String.Concat(parti)
            Dim top As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s", op)
            If top.Success Then sql = "SELECT " & sql.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
            Return sql
        End Function

        ' The column that each "?" of the translated SQL stands for, as "Table.Column" ("" if none): in
        ' INSERT INTO T (a, b) VALUES (?, ?) by position, elsewhere the column set to or compared with it
        ' (a=?, T.a<=?), of the table named first when unqualified.
        Friend Function Segnaposti(sql As String) As Collections.Generic.List(Of String)
            Dim op As Text.RegularExpressions.RegexOptions = Text.RegularExpressions.RegexOptions.IgnoreCase
            Dim l As New Collections.Generic.List(Of String)
            sql = Text.RegularExpressions.Regex.Replace(sql, "'(?:[^']|'')*'", "''")
            Dim tabella As String = Text.RegularExpressions.Regex.Match(sql, "\b(?:INTO|UPDATE|FROM)\s+\[?(\w+)", op).Groups(1).Value
            Dim ins As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*INSERT\s+INTO\s+\S+\s*\(([^)]*)\)\s*VALUES\s*\(([^)]*)\)", op)
            If ins.Success Then
                Dim c() As String = ins.Groups(1).Value.Split(","c), v() As String = ins.Groups(2).Value.Split(","c)
                For i As Integer = 0 To v.Length - 1
                    If v(i).Trim() = "?" Then l.Add(If(c.Length = v.Length, tabella & "." & c(i).Trim(" "c, "["c, "]"c), ""))
                Next
                Return l
            End If
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(sql, "(?:(\w+)\.)?\[?(\w+)\]?\s*(?:=|<>|<=|>=|<|>)\s*\?|\?")
                l.Add(If(m.Groups(2).Success, If(m.Groups(1).Success, m.Groups(1).Value, tabella) & "." & m.Groups(2).Value, ""))
            Next
            Return l
        End Function

    End Module

    ' Jet's First(x): the value of x in the first row of the group.
    <Mono.Data.Sqlite.SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=Mono.Data.Sqlite.FunctionType.Aggregate)>
    Friend Class JetFirst
        Inherits Mono.Data.Sqlite.SqliteFunction

        Public Overrides Sub [Step](args() As Object, stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub

        Public Overrides Function Final(contextData As Object) As Object
            Return contextData
        End Function

    End Class

    ' Jet's text order and comparison in place of SQLite's NOCASE, which the text columns name: the current
    ' culture's, case ignored, passing over apostrophes and hyphens as the sorted lists do.
    <Mono.Data.Sqlite.SqliteFunction(Name:="NOCASE", FuncType:=Mono.Data.Sqlite.FunctionType.Collation)>
    Friend Class JetNoCase
        Inherits Mono.Data.Sqlite.SqliteFunction

        Public Overrides Function Compare(param1 As String, param2 As String) As Integer
            Return String.Compare(param1, param2, StringComparison.CurrentCultureIgnoreCase)
        End Function

    End Class

End Namespace
