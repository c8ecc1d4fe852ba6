' Scans the securities flagged in the Titoli table, loads their price history from Valori, and
' writes an Allarmi row plus a message box when a trading-system condition fires on the most
' recent candle. TestTS looks for crossings between two exponential averages of the close.
' TestTSVol looks for crossings between the volume and its own exponential average. TestTSL
' compares the last close against a trailing stop taken from the recent highest high. Every
' routine shares the module-level connection DBConnessione2 and the cmdsql string, which each
' query overwrites, and reads per-title settings through ReadParTitolo. GetNameTitolo turns a
' title RN into a "[Paniere]  Nome" label.
Imports System.Data.OleDb
Imports ionic.Zip
Imports stdole
Imports System.Reflection
Imports MetaStock.DataAPI
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography


Partial Module MMain

    ''' <summary>
    ''' For each title with AttivazioneTSPr set, computes two exponential moving averages of the
    ''' close over roughly three years of candles. It encodes crossings between them in trsl and
    ''' raises a BUY or SELL alarm only when a crossing lands on the last candle.
    ''' </summary>
    Sub TestTS()
        ' Runtime errors are suppressed and execution continues with the next statement, so a
        ' failing query or insert does not stop the scan of the remaining titles.
        On Error Resume Next

        Dim CDMM_T As OleDbCommand
        Dim DMM_T As OleDbDataAdapter
        Dim rsDMM_T As DataSet
        Dim rowDMM_T As DataRow
        Dim InDMM_T As Integer
        Dim ValoreTitoli_0 As DataSet
        Dim rowValoreTitoli_0 As DataRow
        Dim Candele As Long
        Dim index As Integer

        Dim DMM As OleDbCommand
        Dim DMMdata As OleDbDataAdapter
        Dim DMMrows As DataSet
        Dim DMMrow As DataRow

        Dim cmdA As OleDbCommand
        Dim Adata As OleDbDataAdapter
        Dim Arows As DataSet
        Dim Arow As DataRow

        Dim param As StructParamAT

        Dim TSCorrente As Integer

        Dim rowMax As Integer
        Dim var1 As Single
        Dim var2 As Single
        Dim i As Integer
        Dim j As Integer
        Dim MaxTs As Integer
        Dim cmdexe As OleDbCommand

        Dim dtAl As Object
        Dim valoreTS() As Single
        Dim dataTS() As Object
        Dim diffTS() As Single
        Dim tmaxm1() As Single
        Dim tmaxm2() As Single
        Dim vGiusto() As Single
        Dim vScarto() As Single
        Dim tsTot() As Single
        Dim trsl() As Integer

        Dim TendenzaMin As Integer

        CDMM_T = New OleDbCommand
        CDMM_T.Connection = DBConnessione2
        CDMM_T.CommandType = CommandType.Text

        cmdsql = "SELECT Titoli.RN, Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.AttivazioneTSPr FROM Titoli WHERE Titoli.AttivazioneTSPr=TRUE ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"

        CDMM_T.CommandText = cmdsql

        DMM_T = New OleDbDataAdapter
        DMM_T.SelectCommand = CDMM_T
        rsDMM_T = New DataSet
        DMM_T.Fill(rsDMM_T)

        If rsDMM_T.Tables(0).Rows.Count > 0 Then

            InDMM_T = rsDMM_T.Tables(0).Rows.Count

            For Each rowDMM_T In rsDMM_T.Tables(0).Rows

                rntitolo = rowDMM_T("RN")
                Candele = 0

                ' The price window runs from three years before today up to today, so the averages
                ' are built on at most about three years of rows.
                Dim dt2 As Object = DateAdd("yyyy", -3, Today)

                Dim dt1 As Object = Today

                '--------------------VALORI TITOLI

                DMM = New OleDbCommand
                DMM.Connection = DBConnessione2
                DMM.CommandType = CommandType.Text

                cmdsql = "SELECT Valori.Data, Valori.Apertura, Valori.Minimo, Valori.Massimo, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.RNTitolo FROM Valori "

                ' Dates go into the SQL as #MM/dd/yyyy# literals, the Jet/Access syntax, whatever
                ' the regional settings. The ascending ORDER BY makes index 1 the oldest candle
                ' and index Candele the newest.
                cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(dt2, "MM/dd/yyyy") & _
                  "# AND Valori.Data<=#" & Format(dt1, "MM/dd/yyyy") & _
                  "# AND Valori.RNTitolo=" & Trim(Str(rowDMM_T("RN"))) & _
                  " ORDER BY Valori.Data "

                DMM.CommandText = cmdsql

                DMMdata = New OleDbDataAdapter
                DMMdata.SelectCommand = DMM
                DMMrows = New DataSet
                DMMdata.Fill(DMMrows)

                If DMMrows.Tables(0).Rows.Count > 0 Then

                    Candele = DMMrows.Tables(0).Rows.Count

                    ' ReDim sizes each array as 0..Candele and clears it for every title. Slot 0
                    ' stays unused by the 1-based loops, and the trsl codes start from 0.
                    ReDim dataTS(Candele)
                    ReDim valoreTS(Candele)
                    ReDim diffTS(Candele)
                    ReDim vGiusto(Candele)
                    ReDim vScarto(Candele)
                    ReDim tmaxm1(Candele)
                    ReDim tmaxm2(Candele)
                    ReDim tsTot(Candele)
                    ReDim trsl(Candele)

                    ' Copies column 0 (Data), column 4 (Chiusura) and column 6 (Differenza) into
                    ' 1-based slots in chronological order.
                    index = 1
                    For Each DMMrow In DMMrows.Tables(0).Rows
                        dataTS(index) = DMMrow(0)
                        valoreTS(index) = DMMrow(4)
                        diffTS(index) = DMMrow(6)

                        index = index + 1
                    Next

                Else

                    ' With no price rows trsl has only element 0, which stays 0, so neither alarm
                    ' branch below runs for this title.
                    Candele = 0
                    ReDim trsl(Candele)

                End If

                DMMrows = Nothing
                DMMdata = Nothing
                DMM = Nothing

                'ricava i parametri di definizione del conto di trend
                param = ReadParTitolo(rntitolo)

                ' When the title's settings disable the system, trsl keeps its zeros and no alarm
                ' is written.
                If param.AttivazioneTSPr = True Then

                    ' The first candle has no predecessor to compare with, so it is marked -1 (no
                    ' signal), and the signal loop starts at 2.
                    trsl(1) = -1

                    ' Builds average M1 in three phases. Before the period it holds the first
                    ' close; at the period it is the simple mean of the first TSPrGGMediaM1
                    ' closes; after that it follows the EMA recursion. Example with period 3 and
                    ' closes 10, 11, 12, 15: slots 1 and 2 hold 10, slot 3 holds 11, and slot 4 is
                    ' 0.5*15 + 0.5*11 = 13.
                    For index = 1 To Candele
                        If index > param.TSPrGGMediaM1 - 1 Then
                            If index = param.TSPrGGMediaM1 Then

                                'calcolo della media esponenziale
                                var1 = 0
                                For i = 1 To param.TSPrGGMediaM1
                                    var1 = var1 + valoreTS(i)
                                Next i

                                var1 = var1 / param.TSPrGGMediaM1

                                tmaxm1(index) = var1
                            Else

                                ' The smoothing factor is 2/(N+1). For N = 10 that is about
                                ' 0.1818, so each new close weighs about 18% and the previous
                                ' average about 82%.
                                var1 = 2 / (param.TSPrGGMediaM1 + 1)
                                tmaxm1(index) = var1 * valoreTS(index) + (1 - var1) * tmaxm1(index - 1)

                            End If
                        Else
                            ' The first close is used as a placeholder so that tmaxm1 has a value
                            ' before the seeding point. These slots are never used for signals,
                            ' because of TendenzaMin.
                            tmaxm1(index) = valoreTS(1)
                        End If
                    Next index

                    ' Computes M2 the same way as M1, using the TSPrGGMediaM2 period.
                    For index = 1 To Candele
                        If index > param.TSPrGGMediaM2 - 1 Then
                            If index = param.TSPrGGMediaM2 Then

                                'calcolo della media esponenziale
                                var1 = 0
                                For i = 1 To param.TSPrGGMediaM2
                                    var1 = var1 + valoreTS(i)
                                Next i
                                var1 = var1 / param.TSPrGGMediaM2
                                tmaxm2(index) = var1

                            Else

                                var1 = 2 / (param.TSPrGGMediaM2 + 1)
                                tmaxm2(index) = var1 * valoreTS(index) + (1 - var1) * tmaxm2(index - 1)

                            End If
                        Else
                            tmaxm2(index) = valoreTS(1)
                        End If
                    Next index

                    '------------------- RICERCA SEGNALI

                    TendenzaMin = param.TSPrGGMediaM1

                    ' TendenzaMin is the longer of the two periods, so signals are searched only
                    ' after both averages have passed their seeding phase.
                    If TendenzaMin < param.TSPrGGMediaM2 Then
                        TendenzaMin = param.TSPrGGMediaM2
                    End If

                    ' TSCorrente is a small state machine: 0 means no signal yet, 1 means last
                    ' signal was BUY, 2 means last signal was SELL. A BUY is looked for only from
                    ' states 0 or 2, and a SELL only from state 1, so the signals alternate.
                    TSCorrente = 0

                    For index = 2 To Candele

                        ' Candles inside the warm-up are marked -1 so they can never match the 1
                        ' or 2 codes tested below.
                        If index <= TendenzaMin Then
                            trsl(index) = -1
                        Else

                            If (TSCorrente = 2) Or (TSCorrente = 0) Then
                                ' A BUY is a crossing where M1 was at or below M2 on the previous
                                ' candle and is strictly above it now. Adding 1 to the cleared
                                ' slot stores code 1.
                                If (tmaxm1(index - 1) <= tmaxm2(index - 1)) And (tmaxm1(index) > tmaxm2(index)) Then
                                    trsl(index) = trsl(index) + 1
                                    TSCorrente = 1
                                End If
                            ElseIf TSCorrente = 1 Then
                                ' A SELL is the reverse crossing, with M1 at or above M2 before
                                ' and strictly below it now. Adding 2 stores code 2.
                                If (tmaxm1(index - 1) >= tmaxm2(index - 1)) And (tmaxm1(index) < tmaxm2(index)) Then
                                    trsl(index) = trsl(index) + 2
                                    TSCorrente = 2
                                End If
                            End If

                        End If

                    Next index

                End If

                ' Only the newest candle's code is checked, so an alarm fires only when the
                ' crossing happened on the most recent row in Valori. Older crossings only advance
                ' TSCorrente.
                If trsl(Candele) = 2 Then

                    '--------------------------- SELL TS

                    cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "

                    ' The %d, %t, %s, %n, %n, %s, %b placeholders line up in order with the values
                    ' passed here. The alarm value is the last close, and -1 is VB's True for the
                    ' Letto field.
                    SetParSQL(cmdsql, Now(), Now(), "TS-Sell", rowDMM_T("RN"), valoreTS(Candele), "Segnale SELL del TS Principale", -1)

                    cmdexe = New OleDbCommand

                    With cmdexe
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With

                    cmdexe = Nothing

                    ' The title name is shown alongside the last close. The title's RN is passed
                    ' as the final argument.
                    MioMsgBox("Allarme Segnale SELL del TS Principale scattato sul Titolo:  " + rowDMM_T("Nome") + "  al Valore:  " + Format(valoreTS(Candele), "") + " !!!", "Allarmi e Segnalazioni ...", 4, rowDMM_T("RN"))


                ElseIf trsl(Candele) = 1 Then

                    '--------------------------- BUY TS

                    cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "

                    SetParSQL(cmdsql, Now(), Now(), "TS-Buy", rowDMM_T("RN"), valoreTS(Candele), "Segnale BUY del TS Principale", -1)

                    cmdexe = New OleDbCommand

                    With cmdexe
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With

                    cmdexe = Nothing

                    MioMsgBox("Allarme Segnale BUY del TS Principale scattato sul Titolo:  " + rowDMM_T("Nome") + "  al Valore:  " + Format(valoreTS(Candele), "") + " !!!", "Allarmi e Segnalazioni ...", 3, rowDMM_T("RN"))

                End If

                ' Each title passes an equal share of 100 to the progress bar. For example, 4
                ' active titles give 25 each.
                Call ValBarraAvanzamento(100 / rsDMM_T.Tables(0).Rows.Count)

            Next 'Next del generale sulla tabella titoli

        End If

        ' The outer objects are released only after every title has been processed.
        rsDMM_T = Nothing
        DMM_T = Nothing
        CDMM_T = Nothing

    End Sub

    ''' <summary>
    ''' For each title with AllarmeTSL set, takes its last TSLNumGG candles and places a trailing
    ''' stop TSLSoglia percent below their highest high. It raises a Trail Stop Loss alarm when the
    ''' newest close is under that stop.
    ''' </summary>
    Sub TestTSL()
        ' Errors are suppressed here too, so one title's failed query or insert does not end the
        ' loop.
        On Error Resume Next

        Dim CDMM_T As OleDbCommand
        Dim DMM_T As OleDbDataAdapter
        Dim rsDMM_T As DataSet
        Dim rowDMM_T As DataRow
        Dim InDMM_T As Integer

        Dim DMM As OleDbCommand
        Dim DMMdata As OleDbDataAdapter
        Dim DMMrow As DataRow

        Dim DMM2 As OleDbCommand
        Dim DMMdata2 As OleDbDataAdapter
        Dim DMMrows2 As DataSet
        Dim DMMrow2 As DataRow

        Dim g_uguale As Integer

        Dim Hdate As Object
        Dim LastPrice As Single

        Dim cmdexe As OleDbCommand

        Dim Massimo As Single
        Dim TSL As Single
        Dim param As StructParamAT

        Dim dtAl As Object

        CDMM_T = New OleDbCommand
        CDMM_T.Connection = DBConnessione2
        CDMM_T.CommandType = CommandType.Text

        cmdsql = "SELECT Titoli.RN, Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.AllarmeTSL FROM Titoli WHERE Titoli.AllarmeTSL=TRUE ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"

        CDMM_T.CommandText = cmdsql

        DMM_T = New OleDbDataAdapter
        DMM_T.SelectCommand = CDMM_T
        rsDMM_T = New DataSet
        DMM_T.Fill(rsDMM_T)

        If rsDMM_T.Tables(0).Rows.Count > 0 Then

            InDMM_T = rsDMM_T.Tables(0).Rows.Count

            For Each rowDMM_T In rsDMM_T.Tables(0).Rows

                rntitolo = rowDMM_T("RN")

                'ricava i parametri di definizione del conto di trend
                param = ReadParTitolo(rntitolo)

                DMM = New OleDbCommand
                DMM.Connection = DBConnessione2
                DMM.CommandType = CommandType.Text

                ' TOP N combined with ORDER BY Data DESC selects the N most recent candles of the
                ' title. N comes from the title's settings.
                cmdsql = "SELECT TOP " & Trim(Str(param.TSLNumGG)) & " Valori.Data, Valori.Apertura, Valori.Minimo, Valori.Massimo, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.RNTitolo FROM Valori "
                cmdsql = cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(rowDMM_T("RN"))) & " ORDER BY Valori.Data DESC "

                DMM.CommandText = cmdsql

                DMMdata = New OleDbDataAdapter
                DMMdata.SelectCommand = DMM
                DMMrows2 = New DataSet
                DMMdata.Fill(DMMrows2)

                ' These are reset per title so that one title's high or close cannot carry over
                ' into the next.
                Massimo = 0
                LastPrice = 0
                TSL = 0

                If DMMrows2.Tables(0).Rows.Count > 0 Then

                    For Each DMMrow2 In DMMrows2.Tables(0).Rows
                        ' Massimo becomes the highest value of column 3 (Massimo) in the window.
                        ' Because it starts at 0, a window with no positive high leaves it at 0
                        ' and skips the test.
                        If DMMrow2(3) > Massimo Then Massimo = DMMrow2(3)
                    Next

                    ' With descending order, row 0 is the newest candle, so LastPrice is the most
                    ' recent close (column 4).
                    Hdate = DMMrows2.Tables(0).Rows(0).Item(0)
                    LastPrice = DMMrows2.Tables(0).Rows(0).Item(4)

                    If Massimo > 0 Then

                        ' The stop is the highest high minus TSLSoglia percent of it. Example: a
                        ' high of 50 with TSLSoglia 8 gives 50 - 4 = 46, so a close of 45.5
                        ' triggers the alarm and 46 does not.
                        TSL = Massimo - (Massimo / 100 * param.TSLSoglia)

                        If LastPrice < TSL Then

                            '--------------------------- SELL TSL

                            cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "

                            ' The stored value is the last close that broke below the stop, not
                            ' the stop level itself.
                            SetParSQL(cmdsql, Now(), Now(), "Trail Stop Loss", rowDMM_T("RN"), LastPrice, "Perforazione al Ribasso del Trailing Stop", -1)

                            cmdexe = New OleDbCommand

                            With cmdexe
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With

                            cmdexe = Nothing

                            MioMsgBox("Allarme Segnale Trailing Stop Loss scattato sul Titolo:  " + rowDMM_T("Nome") + "  al Valore:  " + Format(LastPrice, "") + " !!!", "Allarmi e Segnalazioni ...", 0, rowDMM_T("RN"))

                        End If

                    End If

                End If

                DMMrows2 = Nothing
                DMMdata = Nothing
                DMM = Nothing

                ' The progress step is the same per-title share of 100 as in TestTS.
                Call ValBarraAvanzamento(100 / rsDMM_T.Tables(0).Rows.Count)
            Next
        End If

        rsDMM_T = Nothing
        DMM_T = Nothing
        CDMM_T = Nothing

    End Sub

    ''' <summary>
    ''' Runs the TestTS scheme on volume instead of price. For each title with AttivazioneTSVol set,
    ''' it compares daily volume with its exponential average over GGMediaVolume candles and alarms
    ''' on a crossing at the newest candle.
    ''' </summary>
    Sub TestTSVol()
        ' As in the other scans, errors are suppressed so that the loop over titles keeps going.
        On Error Resume Next

        Dim CDMM_T As OleDbCommand
        Dim DMM_T As OleDbDataAdapter
        Dim rsDMM_T As DataSet
        Dim rowDMM_T As DataRow
        Dim InDMM_T As Integer
        Dim ValoreTitoli_0 As DataSet
        Dim rowValoreTitoli_0 As DataRow
        Dim Candele As Long
        Dim index As Integer

        Dim DMM As OleDbCommand
        Dim DMMdata As OleDbDataAdapter
        Dim DMMrows As DataSet
        Dim DMMrow As DataRow

        Dim cmdA As OleDbCommand
        Dim Adata As OleDbDataAdapter
        Dim Arows As DataSet
        Dim Arow As DataRow

        Dim param As StructParamAT

        Dim TSCorrente As Integer

        Dim rowMax As Integer
        Dim var1 As Single
        Dim var2 As Single
        Dim i As Integer
        Dim j As Integer
        Dim MaxVol As Integer
        Dim cmdexe As OleDbCommand

        Dim dtAl As Object
        Dim valoreVol() As Single
        Dim dataVol() As Object
        Dim tempVol() As Single
        Dim vGiusto() As Single
        Dim Volume() As Integer

        Dim TendenzaMin As Integer

        CDMM_T = New OleDbCommand
        CDMM_T.Connection = DBConnessione2
        CDMM_T.CommandType = CommandType.Text

        cmdsql = "SELECT Titoli.RN, Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.AttivazioneTSVol FROM Titoli WHERE Titoli.AttivazioneTSVol=TRUE ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"

        CDMM_T.CommandText = cmdsql

        DMM_T = New OleDbDataAdapter
        DMM_T.SelectCommand = CDMM_T
        rsDMM_T = New DataSet
        DMM_T.Fill(rsDMM_T)

        If rsDMM_T.Tables(0).Rows.Count > 0 Then

            InDMM_T = rsDMM_T.Tables(0).Rows.Count

            For Each rowDMM_T In rsDMM_T.Tables(0).Rows

                rntitolo = rowDMM_T("RN")
                Candele = 0

                Dim dt2 As Object = DateAdd("yyyy", -3, Today)

                Dim dt1 As Object = Today

                '--------------------VALORI TITOLI

                DMM = New OleDbCommand
                DMM.Connection = DBConnessione2
                DMM.CommandType = CommandType.Text

                cmdsql = "SELECT Valori.Data, Valori.Apertura, Valori.Minimo, Valori.Massimo, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.RNTitolo FROM Valori "

                cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(dt2, "MM/dd/yyyy") & _
                  "# AND Valori.Data<=#" & Format(dt1, "MM/dd/yyyy") & _
                  "# AND Valori.RNTitolo=" & Trim(Str(rowDMM_T("RN"))) & _
                  " ORDER BY Valori.Data "

                DMM.CommandText = cmdsql

                DMMdata = New OleDbDataAdapter
                DMMdata.SelectCommand = DMM
                DMMrows = New DataSet
                DMMdata.Fill(DMMrows)

                If DMMrows.Tables(0).Rows.Count > 0 Then

                    Candele = DMMrows.Tables(0).Rows.Count

                    ReDim dataVol(Candele)
                    ReDim tempVol(Candele)
                    ReDim vGiusto(Candele)
                    ReDim Volume(Candele)

                    index = 1
                    For Each DMMrow In DMMrows.Tables(0).Rows
                        dataVol(index) = DMMrow(0)
                        ' Column 5 is Valori.Volume. Only dates and volumes are kept for this
                        ' scan.
                        tempVol(index) = DMMrow(5)
                        index = index + 1
                    Next

                Else

                    Candele = 0
                    ' With no rows, Volume(0) stays 0, so no alarm branch runs for this title.
                    ReDim Volume(Candele)

                End If

                DMMrows = Nothing
                DMMdata = Nothing
                DMM = Nothing

                'ricava i parametri di definizione del conto di trend
                param = ReadParTitolo(rntitolo)

                If param.AttivazioneTSVol = True Then

                    ' Despite its name, Volume holds the signal codes (-1, 0, 1, 2), not volumes.
                    ' Slot 1 is marked -1 because it has no previous candle.
                    Volume(1) = -1

                    ' vGiusto is seeded exactly like the price averages: first volume before the
                    ' period, the simple mean at the period, then EMA with factor
                    ' 2/(GGMediaVolume+1). For a period of 20 that factor is 2/21, about 0.095.
                    For index = 1 To Candele
                        If index > param.GGMediaVolume - 1 Then
                            If index = param.GGMediaVolume Then

                                'calcolo della media esponenziale
                                var1 = 0
                                For i = 1 To param.GGMediaVolume
                                    var1 = var1 + tempVol(i)
                                Next i

                                var1 = var1 / param.GGMediaVolume

                                vGiusto(index) = var1
                            Else

                                var1 = 2 / (param.GGMediaVolume + 1)
                                vGiusto(index) = var1 * tempVol(index) + (1 - var1) * vGiusto(index - 1)

                            End If
                        Else
                            vGiusto(index) = tempVol(1)
                        End If
                    Next index

                    '------------------- RICERCA SEGNALI

                    TendenzaMin = param.GGMediaVolume

                    ' The same alternating state is used: 1 after a BUY and 2 after a SELL, so a
                    ' SELL is sought only after a BUY.
                    TSCorrente = 0

                    For index = 2 To Candele

                        If index <= TendenzaMin Then
                            Volume(index) = -1
                        Else

                            If (TSCorrente = 2) Or (TSCorrente = 0) Then
                                ' A BUY is when volume moves from at or below its average to
                                ' strictly above it on the current candle.
                                If (tempVol(index - 1) <= vGiusto(index - 1)) And (tempVol(index) > vGiusto(index)) Then
                                    Volume(index) = Volume(index) + 1
                                    TSCorrente = 1
                                End If
                            ElseIf TSCorrente = 1 Then
                                ' A SELL is when volume moves from at or above its average to
                                ' strictly below it.
                                If (tempVol(index - 1) >= vGiusto(index - 1)) And (tempVol(index) < vGiusto(index)) Then
                                    Volume(index) = Volume(index) + 2
                                    TSCorrente = 2
                                End If
                            End If

                        End If

                    Next index

                End If

                ' Only the newest candle is examined, so an alarm needs the volume crossing to
                ' happen on the last row.
                If Volume(Candele) = 2 Then

                    '--------------------------- SELL TS

                    cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "

                    ' The alarm value stored here is the last volume, not a price.
                    SetParSQL(cmdsql, Now(), Now(), "TSVol-Sell", rowDMM_T("RN"), tempVol(Candele), "Segnale SELL del TS Sec. sui Volumi", -1)

                    cmdexe = New OleDbCommand

                    With cmdexe
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With

                    cmdexe = Nothing

                    MioMsgBox("Allarme Segnale SELL del TS Secondario sui Volumi scattato sul Titolo:  " + rowDMM_T("Nome") + "  al Valore:  " + Format(tempVol(Candele), "") + " !!!", "Allarmi e Segnalazioni ...", 4, rowDMM_T("RN"))


                ElseIf Volume(Candele) = 1 Then

                    '--------------------------- BUY TS

                    cmdsql = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b) "

                    SetParSQL(cmdsql, Now(), Now(), "TSVol-Buy", rowDMM_T("RN"), tempVol(Candele), "Segnale BUY del TS Sec. sui Volumi", -1)

                    cmdexe = New OleDbCommand

                    With cmdexe
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With

                    cmdexe = Nothing

                    MioMsgBox("Allarme Segnale BUY del TS Sec. sui Volumi scattato sul Titolo:  " + rowDMM_T("Nome") + "  al Valore:  " + Format(tempVol(Candele), "") + " !!!", "Allarmi e Segnalazioni ...", 3, rowDMM_T("RN"))

                End If

                Call ValBarraAvanzamento(100 / rsDMM_T.Tables(0).Rows.Count)

            Next 'Next del generale sulla tabella titoli

        End If

        rsDMM_T = Nothing
        DMM_T = Nothing
        CDMM_T = Nothing

    End Sub

    ''' <summary>
    ''' Builds a display label "[Paniere]  Nome" for the title with the given RN. For example,
    ''' Paniere "A" and Nome "B" give "[A]  B".
    ''' </summary>
    Public Function GetNameTitolo(ByVal numrn As Integer) As String
        On Error Resume Next

        Dim data As OleDbDataAdapter
        Dim rows As DataSet
        Dim cmd1 As OleDbCommand
        ' The empty string is the result when no title matches the RN, or when the query fails
        ' under Resume Next.
        GetNameTitolo = ""

        cmd1 = New OleDbCommand
        cmd1.Connection = DBConnessione2
        cmd1.CommandType = CommandType.Text
        cmdsql = "SELECT Paniere, Nome FROM Titoli WHERE RN=" & Trim(Str(numrn))
        cmd1.CommandText = cmdsql
        data = New OleDbDataAdapter
        data.SelectCommand = cmd1
        rows = New DataSet
        data.Fill(rows)

        If rows.Tables(0).Rows.Count > 0 Then
            ' Only the first matching row is used. Column 0 is Paniere and column 1 is Nome, in
            ' the order of the SELECT list.
            GetNameTitolo = "[" + rows.Tables(0).Rows(0).Item(0) + "]  " + rows.Tables(0).Rows(0).Item(1)
        End If

        rows = Nothing
        data = Nothing
        cmd1 = Nothing

    End Function

End Module
