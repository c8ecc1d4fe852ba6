' Checks stored stop-loss and take-profit thresholds against each security's most recent closing
' price and raises an alarm for each threshold crossed. TestSegnali reads the pending thresholds
' from SLeTP and fetches the latest price and alarm switches for each one. On a hit it marks the
' threshold as fired, writes an Allarmi row and calls MioMsgBox. MioMsgBox sets the shared
' flagallscattati flag and opens an f_alarm window unless the general preferences turn display
' off. ChkNull supplies a default for an empty value, here an empty string for a missing note.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc
Imports System.Data.OleDb

Partial Module MMain

#Region "Variabili Generali"

#End Region

    ''' <summary>
    ''' Runs one pass over all pending thresholds; cmdsql is not declared here, so it is shared
    ''' module state that each query below overwrites in turn.
    ''' </summary>
    Public Sub TestSegnali()
        ' Any failing statement is skipped and execution goes on with the next one, so a bad row
        ' or query does not stop the scan of the remaining thresholds.
        On Error Resume Next
        Dim cmdselect As OleDbCommand
        Dim daselect As OleDbDataAdapter
        Dim cmdinsert As OleDbCommand
        Dim datasetRec As DataSet
        Dim daselectdett As OleDbDataAdapter
        Dim cmdselectdett As OleDbCommand
        Dim datasetRecdett As DataSet
        Dim Row As DataRow

        cmdselect = New OleDbCommand

        cmdselect.Connection = DBConnessione2
        cmdselect.CommandType = CommandType.Text

        cmdsql = "SELECT SLeTP.Tipo, SLeTP.Valore, SLeTP.Note, SLeTP.Attivo, SLeTP.Scattato, SLeTP.RNTitolo, SLeTP.RN FROM SLeTP "
        ' Only active thresholds not yet fired are read; ordering by RNTitolo then Valore
        ' descending handles one security's thresholds together, highest first, so with "<="
        ' thresholds at 12 and 10 and a close of 9 both fire in one pass, 12 first.
        cmdsql &= "WHERE SLeTP.Attivo=-1 AND SLeTP.Scattato=0 ORDER BY SLeTP.RNTitolo, SLeTP.Valore Desc "

        cmdselect.CommandText = cmdsql

        daselect = New OleDbDataAdapter()
        daselect.SelectCommand = cmdselect

        datasetRec = New DataSet()
        daselect.Fill(datasetRec)


        ' With no pending thresholds the loop and the progress updates are skipped entirely.
        If datasetRec.Tables(0).Rows.Count > 0 Then

            For Each Row In datasetRec.Tables(0).Rows

                'Ricerca Ultimo Record dati giornaliero

                cmdselectdett = New OleDbCommand

                cmdselectdett.Connection = DBConnessione2
                cmdselectdett.CommandType = CommandType.Text

                ' TOP 1 with Data DESC yields the newest price row for the security, joined to
                ' Titoli so the same row carries the AllarmeSL and AllarmeTP switches (items 3 and
                ' 4) and the Nome shown in the message (item 5).
                cmdsql = "SELECT TOP 1 Valori.Data, Valori.Chiusura, Valori.RNTitolo, Titoli.AllarmeSL, Titoli.AllarmeTP, Titoli.Nome FROM Titoli INNER JOIN Valori ON Titoli.RN = Valori.RNTitolo "
                cmdsql &= "WHERE Valori.RNTitolo=%n ORDER BY Valori.Data DESC "
                ' SetParSQL is given the query and the threshold's RNTitolo for its %n
                ' placeholder; the finished cmdsql then becomes the command text.
                SetParSQL(cmdsql, Row("RNTitolo"))

                cmdselectdett.CommandText = cmdsql

                daselectdett = New OleDbDataAdapter()
                daselectdett.SelectCommand = cmdselectdett

                datasetRecdett = New DataSet()
                daselectdett.Fill(datasetRecdett)

                ' A security with no price rows yields an empty table, so its threshold is left
                ' pending and checked again on a later pass.
                If datasetRecdett.Tables(0).Rows.Count > 0 Then
                    'Segnale Stop Loss o Take Profit?
                    If Trim(Row("Tipo")) = "<=" Then
                        ' The "<=" and "<" types are stop losses and fire only while the
                        ' security's AllarmeSL switch is set.
                        If datasetRecdett.Tables(0).Rows(0).Item(3) Then

                            ' Item 1 is the latest Chiusura; with Valore 10, a close of 10 fires
                            ' here, while the "<" branch below needs a close below 10.
                            If datasetRecdett.Tables(0).Rows(0).Item(1) <= Row("Valore") Then

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    ' Setting Scattato is what keeps this threshold out of the
                                    ' next pass's query, so each threshold fires once; Str puts a
                                    ' leading space before a positive number and Trim removes it.
                                    .CommandText = "UPDATE SLeTP SET Scattato=True WHERE RN=" & Trim(Str(Row("RN")))

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                                ' The arguments fill the placeholders in order: current date and
                                ' time, alarm kind, security, the close that fired, the note, and
                                ' -1 for Letto.
                                SetParSQL(cmdsql, Now, Now, "Stop Loss", Row("RNTitolo"), datasetRecdett.Tables(0).Rows(0).Item(1), Row("Note"), -1)

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = cmdsql

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                ' ChkNull turns a missing note into an empty string so the message
                                ' can still be joined; flag 0 selects the stop-loss icon.
                                MioMsgBox("Allarme Stop Loss  " +
                                Trim(ChkNull(Row("Note"), 0)) + "  scattato sul Titolo:  " +
                                datasetRecdett.Tables(0).Rows(0).Item(5) + "  al Valore:  " +
                                Format(datasetRecdett.Tables(0).Rows(0).Item(1), "") + " !!!",
                                "Allarmi e Segnalazioni ...",
                                0,
                                Row("RNTitolo"))

                            End If

                        End If
                    ElseIf Trim(Row("Tipo")) = "<" Then
                        ' Strict stop loss: same steps as "<=" but a close equal to Valore does
                        ' not fire.
                        If datasetRecdett.Tables(0).Rows(0).Item(3) Then

                            If datasetRecdett.Tables(0).Rows(0).Item(1) < Row("Valore") Then

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = "UPDATE SLeTP SET Scattato=True WHERE RN=" & Trim(Str(Row("RN")))

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                                SetParSQL(cmdsql, Now, Now, "Stop Loss", Row("RNTitolo"), datasetRecdett.Tables(0).Rows(0).Item(1), Row("Note"), -1)

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = cmdsql

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                MioMsgBox("Allarme Stop Loss  " +
                                Trim(ChkNull(Row("Note"), 0)) + "  scattato sul Titolo:  " +
                                datasetRecdett.Tables(0).Rows(0).Item(5) + "  al Valore:  " +
                                Format(datasetRecdett.Tables(0).Rows(0).Item(1), "") + " !!!",
                                "Allarmi e Segnalazioni ...",
                                0,
                                Row("RNTitolo"))

                            End If

                        End If
                    ElseIf Trim(Row("Tipo")) = ">=" Then

                        ' The ">=" and ">" types are take profits, gated by the AllarmeTP switch
                        ' instead of AllarmeSL.
                        If datasetRecdett.Tables(0).Rows(0).Item(4) Then

                            ' With Valore 15, a close of 15 fires here but not in the ">" branch
                            ' below.
                            If datasetRecdett.Tables(0).Rows(0).Item(1) >= Row("Valore") Then

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = "UPDATE SLeTP SET Scattato=True WHERE RN=" & Trim(Str(Row("RN")))

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                                ' Same alarm row as the stop-loss branches, but with the kind
                                ' "Take Profit".
                                SetParSQL(cmdsql, Now, Now, "Take Profit", Row("RNTitolo"), datasetRecdett.Tables(0).Rows(0).Item(1), Row("Note"), -1)

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = cmdsql

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                ' Flag 1 selects the take-profit icon in MioMsgBox.
                                MioMsgBox("Allarme Take Profit  " +
                    Trim(ChkNull(Row("Note"), 0)) + "  scattato sul Titolo:  " +
                    datasetRecdett.Tables(0).Rows(0).Item(5) + "  al Valore:  " +
                    Format(datasetRecdett.Tables(0).Rows(0).Item(1), "") + " !!!",
                    "Allarmi e Segnalazioni ...",
                    1,
                    Row("RNTitolo"))
                            End If
                        End If
                    ElseIf Trim(Row("Tipo")) = ">" Then
                        If datasetRecdett.Tables(0).Rows(0).Item(4) Then

                            ' Strict take profit: only a close above Valore fires.
                            If datasetRecdett.Tables(0).Rows(0).Item(1) > Row("Valore") Then

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = "UPDATE SLeTP SET Scattato=True WHERE RN=" & Trim(Str(Row("RN")))

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing

                                cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "
                                SetParSQL(cmdsql, Now, Now, "Take Profit", Row("RNTitolo"), datasetRecdett.Tables(0).Rows(0).Item(1), Row("Note"), -1)

                                cmdinsert = New OleDbCommand
                                With cmdinsert
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text

                                    .CommandText = cmdsql

                                    .ExecuteNonQuery()
                                End With

                                cmdinsert = Nothing


                                MioMsgBox("Allarme Take Profit  " +
                    Trim(ChkNull(Row("Note"), 0)) + "  scattato sul Titolo:  " + datasetRecdett.Tables(0).Rows(0).Item(5) + "  al Valore:  " +
                    Format(datasetRecdett.Tables(0).Rows(0).Item(1), "") + " !!!",
                    "Allarmi e Segnalazioni ...",
                    1,
                    Row("RNTitolo"))

                            End If
                        End If

                    End If

                End If

                ' Each processed row, fired or not, passes an equal share of 100, so four pending
                ' rows pass 25 each.
                ValBarraAvanzamento(100 / datasetRec.Tables(0).Rows.Count)
            Next
        End If

        ' Only the outer query's objects are released here; the per-row detail objects are
        ' replaced on each loop iteration.
        datasetRec = Nothing
        daselect = Nothing

        cmdselect = Nothing
    End Sub

    ''' <summary>
    ''' Returns dato unchanged unless it compares equal to Nothing, in which case tp picks the
    ''' default: 0 gives "", 1 gives 0 and 2 gives 1/1/1901.
    ''' </summary>
    Public Function ChkNull(ByVal dato As Object, ByVal tp As Integer) As Object
        On Error Resume Next
        ' Preset so that a tp outside 0 to 2 still returns "" for an empty value.
        ChkNull = ""
        If dato = Nothing Then
            If tp = 0 Then ChkNull = ""
            If tp = 1 Then ChkNull = 0
            If tp = 2 Then ChkNull = #1/1/1901#
        Else
            ChkNull = dato
        End If
    End Function

    ''' <summary>
    ''' Shows one non-modal alarm window; iflag chooses the icon and rn_titall is copied to the
    ''' form's t_rntitall box.
    ''' </summary>
    Public Sub MioMsgBox(ByVal strmsg As String, ByVal strtitle As String, ByVal iflag As Integer, ByVal rn_titall As Long)

        On Error Resume Next

        ' Set before the preference check, so a fired alarm is flagged even when no window is
        ' shown.
        flagallscattati = True
        ' A zero AllarmiVisualizzaTutti preference suppresses every alarm window.
        If PreferenzeGenerali.AllarmiVisualizzaTutti = 0 Then Exit Sub

        Dim frmMsg As New f_alarm

        ' Show returns at once, so the icon and texts below are set on a window already visible,
        ' and several alarms can be open together.
        frmMsg.Show()
        ' Flags 0 and 1 match the calls in TestSegnali; flags 2 to 5 are the preventive alerts,
        ' and any other value leaves the form's own icon.
        If iflag = 0 Then
            'SL
            frmMsg.Icon = My.Resources.TRFFC14
        ElseIf iflag = 1 Then
            'TP
            frmMsg.Icon = My.Resources.TRFFC01
        ElseIf iflag = 2 Then
            'Alert preventivo TP
            frmMsg.Icon = My.Resources.TRFFC10C
        ElseIf iflag = 3 Then
            'Alert preventivo SL
            frmMsg.Icon = My.Resources.TRFFC10A
        ElseIf iflag = 4 Then
            'Alert preventivo TP Macro
            frmMsg.Icon = My.Resources.TRFFC10C
        ElseIf iflag = 5 Then
            'Alert preventivo SL Macro
            frmMsg.Icon = My.Resources.TRFFC10A
        End If
        frmMsg.Text = strtitle
        frmMsg.msgtext.Text = strmsg
        ' Str puts a leading space before a positive number, which Trim removes, so the box holds
        ' just the digits.
        frmMsg.t_rntitall.Text = Trim(Str(rn_titall))

    End Sub

End Module
