' Stands in for Jet 4.0's Excel ISAM (a connection with "Extended Properties=Excel 8.0"), part of the OleDb
' stand-in: "SELECT * FROM [Sheet$]" reads that sheet of the workbook with ExcelDataReader (.xls or .xlsx); as
' Jet does by default (HDR=Yes), the first row names the columns and the rows below it are the data.
Namespace Global.System.Data.OleDb

    Friend Module JetExcel

        Friend Function Foglio(file As String, sql As String) As DataTable
            Dim nome As String = Text.RegularExpressions.Regex.Match(sql, "\[(.*)\$\]").Groups(1).Value
            ' Shared as Jet opens it, so that a workbook that Excel keeps open can be read.
            Using s As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                  r As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(s)
                Do
                    If String.Equals(r.Name, nome, StringComparison.OrdinalIgnoreCase) Then
                        Dim t As New DataTable
                        If r.Read() Then
                            For i As Integer = 0 To r.FieldCount - 1
                                ' A blank or repeated heading is named F1, F2, ... after its column, as Jet names it.
                                Dim c As String = Convert.ToString(r.GetValue(i)).Trim()
                                If c = "" OrElse t.Columns.Contains(c) Then c = "F" & (i + 1)
                                t.Columns.Add(c, GetType(Object))
                            Next
                        End If
                        While r.Read()
                            Dim v(t.Columns.Count - 1) As Object
                            For i As Integer = 0 To v.Length - 1
                                v(i) = If(r.GetValue(i), DBNull.Value)
                            Next
                            t.Rows.Add(v)
                        End While
                        Return t
                    End If
                Loop While r.NextResult()
            End Using
            Throw New ArgumentException("The Microsoft Jet database engine could not find the object '" & nome & "$'.")
        End Function

    End Module

End Namespace
