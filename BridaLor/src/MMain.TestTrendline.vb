' Checks saved chart lines and SLeTP levels against the closing prices stored in the database
' reached through DBConnessione2. TestTrendline takes each trendline whose security has a break
' alarm enabled and extends the line across the daily closes since its first point. When the last
' close crosses the line, it records the event three ways: it retitles the chart element, inserts
' a row into Allarmi and shows a message. ReimpostaSLTP rewrites the comparison operator of each
' SLeTP level so that it points toward the level from the current price, and clears the level's
' triggered flag. Both methods share the module-level cmdsql and call ValBarraAvanzamento once per
' row read.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars
Imports VB = Microsoft.VisualBasic

Imports System.Data.OleDb

Imports JRO
Imports Ionic.Zip

Partial Module MMain


    '------------------------------------------------------------------------------------------------------
    ' GESTIONE TRENDLINE ALL-TIME
    '------------------------------------------------------------------------------------------------------

    Public Sub TestTrendline()
        ' Errors do not reach the caller: a failing statement is skipped and execution carries on
        ' with the next one.
        On Error Resume Next

        'Impostazione del Comando per estrarre i dati dei Titoli del Paniere che sono dotati di Trendline

        Dim cmd1 As OleDb.OleDbCommand = New OleDbCommand()
        cmd1.Connection = DBConnessione2
        cmd1.CommandType = CommandType.Text
        ' Both tables contribute RN and Tipo columns, which is why rows are later read by the
        ' qualified names Titoli.RN and ElementiGrafici.RN. Dates go inside # in MM/dd/yyyy order
        ' because Access SQL reads # literals month first whatever the locale. Only lines still
        ' labelled TRENDLINE, whose second point is today or earlier, on securities with at least
        ' one break alarm set, are selected.
        cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.AllarmePerfUp, Titoli.AllarmePerfDown, Titoli.RN, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.Tipo, ElementiGrafici.Testo, ElementiGrafici.RN FROM Titoli INNER JOIN ElementiGrafici ON Titoli.RN = ElementiGrafici.RNTitolo WHERE ElementiGrafici.DataP2<=#" & Format(Today, "MM/dd/yyyy") & "# AND ElementiGrafici.Testo='TRENDLINE'" & _
                " AND (Titoli.AllarmePerfUp<>0 OR Titoli.AllarmePerfDown<>0) " & _
                 "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        cmd1.CommandText = cmdsql

        Dim da1 As OleDbDataAdapter = New OleDbDataAdapter()
        da1.SelectCommand = cmd1

        Dim dset1 As DataSet = New DataSet
        da1.Fill(dset1)

        If dset1.Tables(0).Rows.Count > 0 Then
            For Each itm As DataRow In dset1.Tables(0).Rows
                'Caricamento Quotazioni Storiche del Titolo individuato
                Dim cmd2 As OleDb.OleDbCommand = New OleDbCommand()
                cmd2.Connection = DBConnessione2
                cmd2.CommandType = CommandType.Text
                cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
                ' Closes run from the line's first point to today in date order. Row 0 is
                ' therefore the first trading day on or after DataP1, and row indices act as the
                ' trendline's x axis, counted in trading days rather than calendar days.
                cmdsql += "WHERE Valori.RNTitolo=" & Trim(Str(itm.Item("Titoli.RN"))) & " AND Valori.Data>=#" & Format(itm.Item("DataP1"), "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(Today, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
                cmd2.CommandText = cmdsql
                Dim da2 As OleDbDataAdapter = New OleDbDataAdapter()
                da2.SelectCommand = cmd2
                Dim dset2 As DataSet = New DataSet
                da2.Fill(dset2)

                Dim Nr_Days, Pendenza As Single
                Dim MyDay As Integer
                Dim Val1, Val2, Val3 As Single
                Dim FirstDay, LastDay As Integer
                FirstDay = 0
                LastDay = 0
                MyDay = 0
                ' FirstDay ends as the row index of DataP2, or of the first row after it when no
                ' row has exactly that date.
                For Each itm2 As DataRow In dset2.Tables(0).Rows
                    ' Compares two Object values from different result sets; Option Strict Off
                    ' lets this be resolved at run time as a date comparison.
                    If itm2.Item("Data") >= itm.Item("DataP2") Then
                        Exit For
                    End If
                    FirstDay += 1
                Next

                ' Index of the most recent close; it is -1 when no quotes come back, a case the
                ' alarm checks exclude by requiring at least two rows.
                LastDay = dset2.Tables(0).Rows.Count - 1
                ' Holds the price difference ValoreP1 minus ValoreP2, not a number of days.
                Nr_Days = itm.Item("ValoreP1") - itm.Item("ValoreP2")
                'Calcolo della Trendline Lineare per ogni Giorno
                Pendenza = Nr_Days / FirstDay
                ' The slope per trading day is the P1-to-P2 difference spread over the FirstDay
                ' rows between the two points; Val1 is the line at the last row and Val3 the line
                ' at the row before it. Example: ValoreP1 10, ValoreP2 8 and FirstDay 4 give
                ' Pendenza 0.5; with LastDay 9, Val1 = 10 - 4.5 = 5.5 and Val3 = 10 - 4 = 6.
                Val1 = itm.Item("ValoreP1") - (Pendenza * LastDay)
                Val3 = itm.Item("ValoreP1") - (Pendenza * (LastDay - 1))

                'Allarme Perforazione al Rialzo
                If itm.Item("AllarmePerfUp") AndAlso dset2.Tables(0).Rows.Count >= 2 Then
                    ' Item(1) is Chiusura, so Val2 is the close of the day before the last one.
                    Val2 = dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 2).Item(1)
                    ' A cross-up needs the previous close on or below the line and the last close
                    ' strictly above it, so a price already above the line on both days raises
                    ' nothing.
                    If Val2 <= Val3 And dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1) > Val1 Then
                        Dim cmd3 As New OleDb.OleDbCommand
                        With cmd3
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            ' Replacing the TRENDLINE text with Cross-Up plus the last quote date
                            ' (Item(0) is Data) drops this element from the selection above, so
                            ' the same line raises its alarm only once.
                            .CommandText = "UPDATE ElementiGrafici SET Testo='Cross-Up " & Format(dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(0), "dd/MM/yyyy") & "' WHERE RN=" & Trim(Str(itm.Item("ElementiGrafici.RN")))
                            .ExecuteNonQuery()
                        End With
                        cmd3 = Nothing

                        'Salvataggio Allarme sul DB
                        cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                        ' The seven placeholders in cmdsql line up, in order, with the seven
                        ' values after it: the timestamp twice, the alarm type, the security, the
                        ' last close, the note text and -1, which Access treats as True.
                        SetParSQL(cmdsql, Now, Now, "Cross-Up", itm.Item("Titoli.RN"), dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1), "Perforazione Trendline al Rialzo", -1)
                        cmd3 = New OleDbCommand
                        With cmd3
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cmd3 = Nothing

                        'Segnalazione a schermo
                        MioMsgBox("Allarme Perforazione Trendline al Rialzo scattato sul Titolo:  " + itm.Item("Nome") + "  al Valore:  " + Format(dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1), "") + " !!!", "Allarmi e Segnalazioni ...", 3, itm.Item("Titoli.RN"))
                    End If
                End If

                'Allarme Perforazione al Ribasso
                If itm.Item("AllarmePerfDown") AndAlso dset2.Tables(0).Rows.Count >= 2 Then
                    Val2 = dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 2).Item(1)
                    ' Mirror of the cross-up test: the previous close must be on or above the line
                    ' and the last close strictly below it.
                    If Val2 >= Val3 And dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1) < Val1 Then
                        Dim cmd3 As New OleDb.OleDbCommand
                        With cmd3
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            ' Same one-time retitling as for a cross-up, here with Cross-Down and
                            ' the last quote date.
                            .CommandText = "UPDATE ElementiGrafici SET Testo='Cross-Down " & Format(dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(0), "dd/MM/yyyy") & "' WHERE RN=" & Trim(Str(itm.Item("ElementiGrafici.RN")))
                            .ExecuteNonQuery()
                        End With
                        cmd3 = Nothing

                        'Salvataggio Allarme sul DB
                        cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                        ' Stored with the same column layout as the cross-up alarm, differing only
                        ' in type and note.
                        SetParSQL(cmdsql, Now, Now, "Cross-Down", itm.Item("Titoli.RN"), dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1), "Perforazione Trendline al Ribasso", -1)
                        cmd3 = New OleDbCommand
                        With cmd3
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cmd3 = Nothing

                        'Segnalazione a schermo
                        MioMsgBox("Allarme Perforazione Trendline al Ribasso scattato sul Titolo:  " + itm.Item("Nome") + "  al Valore:  " + Format(dset2.Tables(0).Rows(dset2.Tables(0).Rows.Count - 1).Item(1), "") + " !!!", "Allarmi e Segnalazioni ...", 4, itm.Item("Titoli.RN"))
                    End If
                End If

                dset2 = Nothing
                da2 = Nothing
                cmd2 = Nothing

                ' Each processed row passes 100 divided by the number of selected rows, for
                ' example 25 when four trendlines were found.
                ValBarraAvanzamento(100 / dset1.Tables(0).Rows.Count)
            Next
        End If
        dset1 = Nothing
        da1 = Nothing
        cmd1 = Nothing
    End Sub

    '------------------------------------------------------------------------------------------------------
    ' VERIFICA E REIMPOSTAZIONE SL e TP AUTOMATICO
    '------------------------------------------------------------------------------------------------------

    Public Sub ReimpostaSLTP()
        ' As in TestTrendline, failing statements are skipped rather than reported.
        On Error Resume Next

        Dim cmd1 As OleDb.OleDbCommand = New OleDbCommand()
        cmd1.Connection = DBConnessione2
        cmd1.CommandType = CommandType.Text
        ' Every level is read, with no filter on Attivo or Scattato.
        cmdsql = "SELECT SLeTP.Tipo, SLeTP.Valore, SLeTP.Note, SLeTP.Attivo, SLeTP.Scattato, SLeTP.RNTitolo, SLeTP.RN FROM SLeTP "
        cmdsql += " ORDER BY SLeTP.RNTitolo, SLeTP.Valore Desc "
        cmd1.CommandText = cmdsql

        Dim da1 As OleDbDataAdapter = New OleDbDataAdapter()
        da1.SelectCommand = cmd1

        Dim dset1 As DataSet = New DataSet
        da1.Fill(dset1)

        If dset1.Tables(0).Rows.Count > 0 Then
            Dim i As Integer = dset1.Tables(0).Rows.Count
            For Each itm As DataRow In dset1.Tables(0).Rows
                Dim cmd2 As OleDb.OleDbCommand = New OleDbCommand()
                cmd2.Connection = DBConnessione2
                cmd2.CommandType = CommandType.Text
                cmdsql = "SELECT TOP 1 Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
                ' TOP 1 with Data descending returns only the most recent close of the level's
                ' security. Str puts a leading space before a positive number, which Trim strips
                ' before it goes into the WHERE clause.
                cmdsql += "WHERE Valori.RNTitolo=" & Trim(Str(itm("RNTitolo"))) & " ORDER BY Valori.Data DESC "
                cmd2.CommandText = cmdsql

                Dim da2 As OleDbDataAdapter = New OleDbDataAdapter()
                da2.SelectCommand = cmd2

                Dim dset2 As DataSet = New DataSet
                da2.Fill(dset2)

                Dim cmdx As OleDb.OleDbCommand
                ' Levels whose security has no quotes are left untouched, Scattato included.
                If dset2.Tables(0).Rows.Count > 0 Then
                    ' A level above the last close is set to watch for a rise: '<' becomes '>' and
                    ' '<=' becomes '>=', so whether equality counts is kept, while '>' and '>='
                    ' already point that way. Example: Valore 50, last close 45 and Tipo '<' are
                    ' rewritten as '>' with the resistance-break note.
                    If itm.Item("Valore") > dset2.Tables(0).Rows(0).Item(1) Then
                        If Trim(itm.Item("Tipo")) = ">" Then  '>
                            ' Nessuna modifica
                        ElseIf Trim(itm.Item("Tipo")) = ">=" Then ' >=
                            ' Nessuna modifica
                        ElseIf Trim(itm.Item("Tipo")) = "<" Then '<
                            cmdx = New OleDbCommand
                            With cmdx
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = "UPDATE SLeTP SET Tipo='>', [Note]='Perforazione al Rialzo della Resistenza' WHERE RN=" & Trim(Str(itm.Item("RN")))
                                .ExecuteNonQuery()
                            End With
                            cmdx = Nothing
                        ElseIf Trim(itm.Item("Tipo")) = "<=" Then ' <=
                            cmdx = New OleDbCommand
                            With cmdx
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = "UPDATE SLeTP SET Tipo='>=', [Note]='Raggiungimento o Superamento della Resistenza' WHERE RN=" & Trim(Str(itm.Item("RN")))
                                .ExecuteNonQuery()
                            End With
                            cmdx = Nothing
                        End If
                    ElseIf itm.Item("Valore") <= dset2.Tables(0).Rows(0).Item(1) Then
                        If Trim(itm.Item("Tipo")) = "<" Then  '<
                            ' Nessuna modifica
                        ElseIf Trim(itm.Item("Tipo")) = "<=" Then ' <=
                            ' Nessuna modifica
                        ElseIf Trim(itm.Item("Tipo")) = ">" Then  '>
                            cmdx = New OleDbCommand()
                            With cmdx
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = "UPDATE SLeTP SET Tipo='<', [Note]='Perforazione al Ribasso del Supporto' WHERE RN=" & Trim(Str(itm.Item("RN")))
                                .ExecuteNonQuery()
                            End With
                            cmdx = Nothing
                        ElseIf Trim(itm.Item("Tipo")) = ">=" Then ' >=
                            cmdx = New OleDbCommand()
                            With cmdx
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = "UPDATE SLeTP SET Tipo='<=', [Note]='Raggiungimento o Rottura del Supporto' WHERE RN=" & Trim(Str(itm.Item("RN")))
                                .ExecuteNonQuery()
                            End With
                            cmdx = Nothing
                        End If
                    End If
                    ' Scattato is cleared whenever it is set and the security has a close, whether
                    ' or not the operator was changed above.
                    If itm.Item("Scattato") <> 0 Then
                        cmdx = New OleDbCommand()
                        With cmdx
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = "UPDATE SLeTP SET Scattato=False WHERE RN=" & Trim(Str(itm.Item("RN")))
                            .ExecuteNonQuery()
                        End With
                        cmdx = Nothing
                    End If
                End If
                dset2 = Nothing
                da2 = Nothing
                cmd2 = Nothing

                ' Advances the progress bar by the same per-row share as in TestTrendline, 100
                ' divided by the number of SLeTP rows.
                ValBarraAvanzamento(100 / dset1.Tables(0).Rows.Count)
            Next
        End If
        dset1 = Nothing
        da1 = Nothing
        cmd1 = Nothing
    End Sub

End Module
