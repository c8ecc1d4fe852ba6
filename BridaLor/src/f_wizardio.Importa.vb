' Reads a delimited text file of price rows and stores each row in the Titoli and Valori tables
' through DBConnessione2. ImportaDa first assigns a column role to each of the eleven field
' positions from the combo boxes. It then parses each line with a TextFieldParser and rewrites the
' date text into day/month/year order according to combod. From the previous row of the same
' ticker it fills in missing prices and works out a percentage change. Each kept row is matched to
' a Titoli record by the ticker column chosen in combot, and that record is created only when
' ch_creatit is checked. The row is then inserted into Valori, or the Valori row already stored
' for that record and date is updated, so importing a file again rewrites the same rows.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    Private Sub ImportaDa(ByVal nomefil As String)
        Dim cvote As Integer
        Dim DifferenzaP As Single
        Dim ChiusuraB As Single
        Dim NomeTitoloB As String
        Dim NomepT As String
        Dim arr() As String
        Dim arrd(11) As String
        Dim arrT(10) As String
        Dim k_ticker As Integer
        Dim k_data As Integer
        Dim k_apertura As Integer
        Dim k_max As Integer
        Dim k_min As Integer
        Dim k_close As Integer
        Dim k_vol As Integer
        Dim k_name As Integer
        Dim recatit As OleDbDataAdapter
        Dim cmd As OleDbCommand
        Dim dstit As DataSet
        Dim RNTitolo As Long
        Dim RNValore As Long
        Dim NomeP As String
        Dim i As Integer
        Dim datab As String
        Dim aper As Single
        Dim chius As Single
        Dim max As Single
        Dim min As Single
        Dim volu As String
        ' An empty file name returns at once, so nothing is read and the database is not touched.
        If nomefil = "" Then Exit Sub
        ' Index 11 is the one slot of arrd that the field copy below never writes, because only
        ' fields 0 to 10 are copied. Any role left unmapped therefore reads an empty value: Trim
        ' turns it into "", Val reads that as 0, and an empty ticker falls back to the file name.
        k_ticker = 11
        k_data = 11
        k_apertura = 11
        k_max = 11
        k_min = 11
        k_close = 11
        k_vol = 11
        k_name = 11
        ' Combo boxes combo0 to combo10 describe field positions 0 to 10 of each parsed line, in
        ' that order.
        arrT(0) = combo0.Text
        arrT(1) = combo1.Text
        arrT(2) = combo2.Text
        arrT(3) = combo3.Text
        arrT(4) = combo4.Text
        arrT(5) = combo5.Text
        arrT(6) = combo6.Text
        arrT(7) = combo7.Text
        arrT(8) = combo8.Text
        arrT(9) = combo9.Text
        arrT(10) = combo10.Text
        ' If two combo boxes pick the same role, the higher index wins. The "ignored" labels and "
        ' " leave their position unmapped, so that field is read but never used.
        For i = 0 To 10
            Select Case arrT(i)
                Case "Ticker"
                    k_ticker = i
                Case "Periodo (verrà ignorato)"
                Case "Data"
                    k_data = i
                Case "Ora (verrà ignorata)"
                Case "Apertura"
                    k_apertura = i
                Case "Massimo"
                    k_max = i
                Case "Minimo"
                    k_min = i
                Case "Chiusura"
                    k_close = i
                Case "Volume"
                    k_vol = i
                Case "Open/Interest (verrà ignorato)"
                Case "Descrizione Titolo"
                    k_name = i
                Case " "
            End Select
        Next

        ' The previous close and the previous ticker start empty for each file, so the first row
        ' never gets a percentage change or a carried-over open.
        DifferenzaP = 0
        ChiusuraB = 0
        NomepT = ""
        ' Using disposes the parser even when a database exception escapes the loop. Only
        ' malformed lines are caught inside it.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(nomefil)
            MyReader.TextFieldType = FieldType.Delimited
            ' The delimiter is the text of c_delimit with its surrounding spaces removed.
            MyReader.SetDelimiters(Trim(c_delimit.Text))
            While Not MyReader.EndOfData
                Try
                    arr = MyReader.ReadFields()
                    NomeP = ""
                    ' At most 11 fields are copied, so extra columns in a line are ignored and
                    ' index 11 stays unwritten.
                    For i = 0 To Math.Min(arr.Length, 11) - 1
                        arrd(i) = arr(i)
                    Next
                    ' Only the file name without its folder is used, as the fallback ticker below.
                    Dim fileDetails As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(nomefil)
                    Dim filename As String = fileDetails.Name
                    NomeTitoloB = arrd(k_ticker)
                    If Trim(NomeTitoloB) = "" Or ch_tickname.Checked = True Then
                        ' Drops the last four characters, taken to be the extension. For example,
                        ' "ENI.txt" becomes the ticker "ENI".
                        NomeTitoloB = Mid(filename, 1, Len(filename) - 4)
                    End If
                    ' When the ticker changes from the previous row, the previous close is
                    ' cleared. The change and the open fill-in below then never reach across two
                    ' different tickers.
                    If NomeTitoloB <> NomepT Then ChiusuraB = 0
                    ' Every branch below rewrites the date into day/month/year order with slashes
                    ' and keeps the year at the width it was given. A value one character short of
                    ' full width gets a "0" before its first component, or before the one after a
                    ' leading four-digit year, which assumes that component lost its zero. Shorter
                    ' values become "", and the row is then skipped at the store check. A format not
                    ' listed leaves the text unchanged.
                    datab = arrd(k_data)
                    'controlla formato data
                    Select Case combod.Text
                        ' Example: "1/05/24" has 7 characters, so it becomes "01/05/24" and then
                        ' "05/01/24". A value that already has 8 characters, such as "12/31/24",
                        ' becomes "31/12/24".
                        Case "MM/dd/yy"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 7, 2)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 7, 2)
                            End If
                        Case "MM/dd/yyyy"
                            If Len(datab) = 9 Then
                                datab = "0" & datab
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 7, 4)
                            ElseIf Len(datab) < 9 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 7, 4)
                            End If
                        Case "dd/MM/yy"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 7, 2)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 7, 2)
                            End If
                        Case "dd/MM/yyyy"
                            If Len(datab) = 9 Then
                                datab = "0" & datab
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 7, 4)
                            ElseIf Len(datab) < 9 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 7, 4)
                            End If
                        Case "yy/MM/dd"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 7, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 7, 2) & "/" & Mid(datab, 4, 2) & "/" & Mid(datab, 1, 2)
                            End If
                        Case "yy/dd/MM"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 7, 2) & "/" & Mid(datab, 1, 2)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 4, 2) & "/" & Mid(datab, 7, 2) & "/" & Mid(datab, 1, 2)
                            End If
                        ' Example: "2024/1/05" has 9 characters, so a "0" goes in after "2024/",
                        ' giving "2024/01/05". That text is then rearranged to "05/01/2024".
                        Case "yyyy/MM/dd"
                            If Len(datab) = 9 Then
                                datab = Mid(datab, 1, 5) & "0" & Mid(datab, 6)
                                datab = Mid(datab, 9, 2) & "/" & Mid(datab, 6, 2) & "/" & Mid(datab, 1, 4)
                            ElseIf Len(datab) < 9 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 9, 2) & "/" & Mid(datab, 6, 2) & "/" & Mid(datab, 1, 4)
                            End If
                        Case "yyyy/dd/MM"
                            If Len(datab) = 9 Then
                                datab = Mid(datab, 1, 5) & "0" & Mid(datab, 6)
                                datab = Mid(datab, 6, 2) & "/" & Mid(datab, 9, 2) & "/" & Mid(datab, 1, 4)
                            ElseIf Len(datab) < 9 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 6, 2) & "/" & Mid(datab, 9, 2) & "/" & Mid(datab, 1, 4)
                            End If
                        ' Example: "10524" has 5 characters, so it is padded to "010524" and
                        ' rearranged to "05/01/24".
                        Case "MMddyy"
                            If Len(datab) = 5 Then
                                datab = "0" & datab
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 5, 2)
                            ElseIf Len(datab) < 5 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 5, 2)
                            End If
                        Case "MMddyyyy"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 5, 4)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2) & "/" & Mid(datab, 5, 4)
                            End If
                        Case "ddMMyy"
                            If Len(datab) = 5 Then
                                datab = "0" & datab
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 5, 2)
                            ElseIf Len(datab) < 5 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 5, 2)
                            End If
                        Case "ddMMyyyy"
                            If Len(datab) = 7 Then
                                datab = "0" & datab
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 5, 4)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 1, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 5, 4)
                            End If
                        Case "yyMMdd"
                            If Len(datab) = 5 Then
                                datab = "0" & datab
                                datab = Mid(datab, 5, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2)
                            ElseIf Len(datab) < 5 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 5, 2) & "/" & Mid(datab, 3, 2) & "/" & Mid(datab, 1, 2)
                            End If
                        Case "yyddMM"
                            If Len(datab) = 5 Then
                                datab = "0" & datab
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 5, 2) & "/" & Mid(datab, 1, 2)
                            ElseIf Len(datab) < 5 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 3, 2) & "/" & Mid(datab, 5, 2) & "/" & Mid(datab, 1, 2)
                            End If
                        ' Example: "20240315" is read as the year 2024, month 03 and day 15, and
                        ' it becomes "15/03/2024".
                        Case "yyyyMMdd"
                            If Len(datab) = 7 Then
                                datab = Mid(datab, 1, 4) & "0" & Mid(datab, 5)
                                datab = Mid(datab, 7, 2) & "/" & Mid(datab, 5, 2) & "/" & Mid(datab, 1, 4)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 7, 2) & "/" & Mid(datab, 5, 2) & "/" & Mid(datab, 1, 4)
                            End If
                        Case "yyyyddMM"
                            If Len(datab) = 7 Then
                                datab = Mid(datab, 1, 4) & "0" & Mid(datab, 5)
                                datab = Mid(datab, 5, 2) & "/" & Mid(datab, 7, 2) & "/" & Mid(datab, 1, 4)
                            ElseIf Len(datab) < 7 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 5, 2) & "/" & Mid(datab, 7, 2) & "/" & Mid(datab, 1, 4)
                            End If
                        ' This format accepts only text exactly 9 characters long, such as
                        ' day-month name-two digit year. The text goes through ParseDate and is
                        ' formatted with a four-digit year; any other length blanks the date, and
                        ' the row is skipped.
                        Case "dd-MMM-yy"
                            If Len(datab) = 9 Then
                                datab = Format(ParseDate(datab), "dd/MM/yyyy")
                            Else
                                datab = ""
                            End If
                        ' This branch matches the "yyyy/MM/dd" branch, but the date parts in the
                        ' text are separated by dashes.
                        Case "yyyy-MM-dd"
                            If Len(datab) = 9 Then
                                datab = Mid(datab, 1, 5) & "0" & Mid(datab, 6)
                                datab = Mid(datab, 9, 2) & "/" & Mid(datab, 6, 2) & "/" & Mid(datab, 1, 4)
                            ElseIf Len(datab) < 9 Then
                                datab = ""
                            Else
                                datab = Mid(datab, 9, 2) & "/" & Mid(datab, 6, 2) & "/" & Mid(datab, 1, 4)
                            End If
                    End Select
                    ' ClearValuta runs on the trimmed text and Val reads the number that begins
                    ' the result. Val takes only a period as the decimal sign and stops at the
                    ' first character it cannot use, so "" gives 0 and "1,5" gives 1.
                    aper = Val(ClearValuta(Trim(arrd(k_apertura))))
                    max = Val(ClearValuta(Trim(arrd(k_max))))
                    min = Val(ClearValuta(Trim(arrd(k_min))))
                    chius = Val(ClearValuta(Trim(arrd(k_close))))
                    ' Volume stays as text here and is turned into a number with Val only when it
                    ' is stored.
                    volu = ClearValuta(Trim(arrd(k_vol)))
                    NomeP = ClearPercent(Trim(arrd(k_name)))
                    ' The change compares this row's close, as read from the file, with the stored
                    ' previous close. For example, a previous close of 20 and a close of 21 give
                    ' (21/20)*100-100 = 5. A zero on either side gives 0.
                    If ChiusuraB = 0 Or chius = 0 Then
                        DifferenzaP = 0
                    Else
                        DifferenzaP = (chius / ChiusuraB) * 100 - 100
                    End If

                    ' A missing open is taken from the close, then the low, then the high, and
                    ' last from the previous close of the same ticker. For example, a row with
                    ' only a close of 10 gets an open of 10.
                    If aper = 0 Then
                        If chius = 0 Then
                            If min = 0 Then
                                If max = 0 Then
                                    aper = ChiusuraB
                                Else
                                    aper = max
                                End If
                            Else
                                aper = min
                            End If
                        Else
                            aper = chius
                        End If
                    End If
                    ' Any of low, high or close still at zero then copies the open. A row with any
                    ' single price therefore ends with all four prices set.
                    If min = 0 Then min = aper
                    If max = 0 Then max = aper
                    If chius = 0 Then chius = aper
                    ' The ticker and close are remembered before the skip test, so a header or
                    ' skipped row also becomes the previous row. A skipped row with no prices
                    ' leaves a previous close of 0.
                    NomepT = NomeTitoloB
                    ChiusuraB = chius
                    ' Rows are skipped if the ticker is empty or is the header text "<ticker>" in
                    ' any case. They are also skipped if the date came out empty, or if the close
                    ' is still 0 after the fill-in, meaning the row has no prices and there is no
                    ' previous close.
                    If NomeTitoloB = "" Or LCase(NomeTitoloB) = "<ticker>" Or datab = "" Or chius = 0 Then
                    Else
                        ' The combot choice picks which of the Ticker1 to Ticker6 columns in
                        ' Titoli is matched. Text not in the list leaves cvote at its value from
                        ' an earlier row.
                        Select Case combot.Text
                            Case "Ticker 1"
                                cvote = 1
                            Case "Ticker 2"
                                cvote = 2
                            Case "Ticker 3"
                                cvote = 3
                            Case "Ticker 4"
                                cvote = 4
                            Case "Ticker 5"
                                cvote = 5
                            Case "Ticker 6"
                                cvote = 6
                        End Select

                        RNTitolo = 0
                        cmd = New OleDbCommand
                        cmd.Connection = DBConnessione2
                        cmd.CommandType = CommandType.Text
                        ' The column name is joined into the SQL text, while the ticker value is
                        ' passed as the single positional "?" parameter. With OleDb, the parameter
                        ' name does not matter.
                        cmdsql = "SELECT RN, Nome FROM Titoli WHERE Ticker" & Trim(Str(cvote)) & "=? "
                        cmd.CommandText = cmdsql
                        cmd.Parameters.AddWithValue("@ticker", NomeTitoloB)
                        recatit = New OleDbDataAdapter
                        recatit.SelectCommand = cmd
                        dstit = New DataSet
                        recatit.Fill(dstit)
                        ' Only the first matching Titoli row is used; its Nome is shown in the
                        ' status bar.
                        If dstit.Tables(0).Rows.Count > 0 Then
                            RNTitolo = dstit.Tables(0).Rows(0)(0)
                            frmMain.ToolStripStatusLabel.Text = "Importazione da File ASCII in corso.  Titolo: " + dstit.Tables(0).Rows(0)(1)
                        End If
                        dstit = Nothing
                        recatit = Nothing
                        cmd = Nothing
                        'verifica esistenza titolo nel database empri
                        If RNTitolo = 0 And ch_creatit.Checked Then
                            ' The new record is named after the description column when that
                            ' column has text, and otherwise after the ticker.
                            If Trim(NomeP) <> "" Then
                                NomeP = Trim(NomeP)
                            Else
                                NomeP = Trim(NomeTitoloB)
                            End If
                            cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker" & Trim(Str(cvote)) & ") VALUES (%s, %s, %s, %s) "
                            ' SetParSQL is given cmdsql and the four values in placeholder order
                            ' before cmdsql becomes the command text. The fixed values file the
                            ' new record under Tipo "TITOLI" and Paniere "Titoli Importati".
                            SetParSQL(cmdsql, NomeP, "TITOLI", "Titoli Importati", Trim(NomeTitoloB))
                            cmd = New OleDbCommand
                            With cmd
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            cmd = Nothing
                            frmMain.ToolStripStatusLabel.Text = "Importazione da File ASCII in corso.  Titolo: " & NomeP
                            cmd = New OleDbCommand
                            cmd.Connection = DBConnessione2
                            cmd.CommandType = CommandType.Text
                            ' The largest RN in Titoli is taken as the id of the row just
                            ' inserted. This holds as long as each new Titoli row gets a higher RN
                            ' than all before it.
                            cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                            cmd.CommandText = cmdsql
                            recatit = New OleDbDataAdapter
                            recatit.SelectCommand = cmd
                            dstit = New DataSet
                            recatit.Fill(dstit)
                            If dstit.Tables(0).Rows.Count > 0 Then
                                RNTitolo = dstit.Tables(0).Rows(0)(0)
                            End If
                            dstit = Nothing
                            recatit = Nothing
                            cmd = Nothing
                            ' UpdateDefaultTitoli is called only after a new record has been
                            ' created, with that record's RN.
                            UpdateDefaultTitoli(RNTitolo)
                        End If
                        'inizio ciclo UpDate Valori
                        If RNTitolo <> 0 Then
                            ' The Valori row for this record and date is looked up first, so each
                            ' pair of record and date is kept at most once by this import.
                            RNValore = 0
                            cmd = New OleDbCommand
                            cmd.Connection = DBConnessione2
                            cmd.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            ' The record id and the rewritten day/month/year date text fill the
                            ' numeric and date placeholders.
                            SetParSQL(cmdsql, RNTitolo, datab)
                            cmd.CommandText = cmdsql
                            recatit = New OleDbDataAdapter
                            recatit.SelectCommand = cmd
                            dstit = New DataSet
                            recatit.Fill(dstit)
                            If dstit.Tables(0).Rows.Count > 0 Then
                                RNValore = dstit.Tables(0).Rows(0)(0)
                            End If
                            dstit = Nothing
                            recatit = Nothing
                            cmd = Nothing
                            'verifica se esiste valore
                            If RNValore = 0 Then
                                'inserisce
                                cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                ' A new Valori row stores the filled-in prices, the volume read
                                ' with Val, and the percentage change worked out above.
                                SetParSQL(cmdsql, RNTitolo, datab, aper, min, max, chius, Val(volu), DifferenzaP)
                                cmd = New OleDbCommand
                                With cmd
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                                cmd = Nothing
                            ElseIf RNValore <> 0 Then
                                'aggiorna valore
                                cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                ' When the date is already stored, all price fields, the volume
                                ' and the change are overwritten. A later line in the file with
                                ' the same ticker and date therefore replaces an earlier one.
                                SetParSQL(cmdsql, aper, min, max, chius, Val(volu), DifferenzaP, RNValore)
                                cmd = New OleDbCommand
                                With cmd
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                                cmd = Nothing
                            End If
                        End If
                    End If
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' Only lines the parser cannot split are reported and skipped. Reading then
                    ' goes on with the next line, and the values from earlier rows are kept.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
        End Using
        ' Once the whole file is processed, pending window messages are handled, so the status bar
        ' text set during the loop can be repainted.
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
