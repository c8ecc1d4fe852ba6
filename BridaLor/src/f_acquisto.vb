''' <summary>
''' Records a purchase or a sale of units of one security in one portfolio, both chosen through the
''' shared values rntitolo and rnportafoglio, and writes it to the Operazioni table over
''' DBConnessione2. On load it shows the security's name and basket, the operation date and unit
''' price, and the units still held. Units held are the sum of open purchases, which are type A rows
''' with RNOperazione 0. The boxes for units, unit price and amount keep one another consistent
''' through their TextChanged handlers, guarded by the nocha flags so that one update does not
''' bounce back. Confirming a purchase adds the security to TitoliPortafoglio if missing, while
''' confirming a sale consumes open purchases oldest first by DtAcquisto.
''' </summary>
Public Class f_acquisto

    ''' <summary>
    ''' Guards for the TextChanged handlers: they are assigned True and False, which store -1 and 0,
    ''' and the bitwise Not in the handlers turns 0 into -1 (run) and -1 into 0 (skip).
    ''' </summary>
    Dim nocha_nq As Integer
    Dim nocha_il As Integer
    Dim nocha_in As Integer

    ''' <summary>
    ''' numqmax holds the units in open purchases, summed on load; numqvend is the running total of
    ''' purchase units consumed while a sale is matched.
    ''' </summary>
    Dim numqmax As Single
    Dim numqvend As Single

    ''' <summary>
    ''' Fills the form in a fixed order, because each assignment to t_eta, t_valq and t_quote fires
    ''' handlers that rewrite the other boxes, so the final amount is whatever the last of them
    ''' computes.
    ''' </summary>
    Private Sub f_acquisto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sqlCm As OleDb.OleDbCommand
        Dim sqlDr As OleDb.OleDbDataAdapter
        Dim dsTitoli As DataSet
        Dim rwTitoli As DataRow

        l_nomet.Text = ""

        sqlCm = New OleDb.OleDbCommand()
        sqlCm.Connection = DBConnessione2
        sqlCm.CommandType = CommandType.Text
        ' rntitolo is joined into the text directly; Str puts a leading space before non-negative
        ' numbers, which Trim removes.
        cmdsql = "SELECT Nome, Paniere FROM Titoli WHERE RN=" & Trim(Str(rntitolo))
        sqlCm.CommandText = cmdsql

        sqlDr = New OleDb.OleDbDataAdapter()
        sqlDr.SelectCommand = sqlCm

        dsTitoli = New DataSet()
        sqlDr.Fill(dsTitoli)
        If dsTitoli.Tables(0).Rows.Count > 0 Then
            ' The label becomes the name followed by the basket in brackets, and stays empty when
            ' no row matches.
            l_nomet.Text = Trim(dsTitoli.Tables(0).Rows(0)(0)) & " [" & Trim(dsTitoli.Tables(0).Rows(0)(1)) & "]"
        End If
        dsTitoli = Nothing
        sqlDr = Nothing
        sqlCm = Nothing

        l_numqmax.Text = "0.000"

        ' Setting the date can raise ValueChanged, which fills t_valq with that day's closing
        ' price when one exists.
        ' Mono's DateTimePicker reads Text only in its display format, without the time.
        t_eta.Value = dtoperaz
        ' Coming after the date, a nonzero pzoperaz overrides any closing price the date lookup
        ' wrote; the invariant culture keeps the period as decimal separator, which Val reads
        ' back.
        If pzoperaz <> 0 Then t_valq.Text = CDbl(pzoperaz).ToString("0.000", System.Globalization.CultureInfo.InvariantCulture)

        ' Assigning 0.0 fires t_quote_TextChanged, so the amount is recomputed from the price now
        ' in t_valq.
        t_quote.Text = 0.0
        t_importon.Text = 0.0

        ' Flags are cleared so that later edits by the user propagate between the boxes.
        nocha_nq = 0
        nocha_il = 0
        nocha_in = 0

        numqmax = 0

        sqlCm = New OleDb.OleDbCommand()
        sqlCm.Connection = DBConnessione2
        sqlCm.CommandType = CommandType.Text
        ' Open purchases are type A rows whose RNOperazione is still 0; ok_Click sets it when a
        ' sale consumes them.
        cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, Operazioni.Tipo, " & _
                 "Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto " & _
                 "FROM Operazioni " & _
                 "WHERE (((Operazioni.RNPortafoglio)=%n) AND ((Operazioni.Tipo)='A') AND ((Operazioni.RNOperazione)=0) AND ((Operazioni.RNTitolo)=%n)) " & _
                 "ORDER BY Operazioni.DtAcquisto"
        ' The arguments follow the order of the %n placeholders in the statement.
        SetParSQL(cmdsql, rnportafoglio, rntitolo)
        sqlCm.CommandText = cmdsql

        sqlDr = New OleDb.OleDbDataAdapter()
        sqlDr.SelectCommand = sqlCm

        dsTitoli = New DataSet()
        sqlDr.Fill(dsTitoli)
        If dsTitoli.Tables(0).Rows.Count > 0 Then
            For Each rwTitoli In dsTitoli.Tables(0).Rows
                ' Adds each open purchase's Quote; with no rows numqmax stays 0, which ok_Click
                ' treats as no holding to sell.
                numqmax = numqmax + rwTitoli("Quote")
            Next
        End If
        dsTitoli = Nothing
        sqlDr = Nothing
        sqlCm = Nothing

        ' The form proposes the whole holding: setting t_quote recomputes the amount, so 12 units
        ' at 2.5 give 30.
        t_quote.Text = Trim(Str(numqmax))
        l_numqmax.Text = Trim(Str(numqmax))

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the operation and closes the form, except when a sale asks for more units than are
    ''' held, where it stays open for correction.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        Dim nocha_nu As Integer
        Dim sqlCm As OleDb.OleDbCommand
        Dim sqlDr As OleDb.OleDbDataAdapter
        Dim dsOperazioni As DataSet
        Dim rwOperazioni As DataRow

        Dim nuovop As Integer = 1

        Dim idow As Int64

        ' o_tipo1 selects a purchase; any other choice is handled as a sale.
        If o_tipo1.Checked = True Then

            'acquisto

            cmdsql = "INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) " & _
                     "VALUES (%d, %n, %n, %s, %s, %n, %n, %n, %d, %n, %d, %s) "
            ' Values come from the boxes through Val, so text not starting with a number becomes
            ' 0. The chosen date is stored as both quote date and purchase date, Data gets the
            ' current time, and RNOperazione 0 marks the purchase as open.
            SetParSQL(cmdsql, Now, rnportafoglio, rntitolo, "A", "ACQUISTO QUOTE", Val(t_importon.Text), Val(t_quote.Text), Val(t_valq.Text), t_eta.Value, 0, t_eta.Value, "NO LOAD")

            sqlCm = New OleDb.OleDbCommand()
            With sqlCm
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            sqlCm = Nothing

            'verifica che il titolo non sia già presente nel portafoglio, se non esiste lo deve inserire anche nella tabella TitoliPortafoglio
            nocha_nu = 0

            sqlCm = New OleDb.OleDbCommand()
            sqlCm.Connection = DBConnessione2
            sqlCm.CommandType = CommandType.Text
            cmdsql = "SELECT TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP, TitoliPortafoglio.RNTitolo " & _
                     "FROM TitoliPortafoglio " & _
                     "WHERE (((TitoliPortafoglio.RNPortafoglio)=%n) AND ((TitoliPortafoglio.RNTitolo)=%n)) "
            SetParSQL(cmdsql, rnportafoglio, rntitolo)
            sqlCm.CommandText = cmdsql

            sqlDr = New OleDb.OleDbDataAdapter()
            sqlDr.SelectCommand = sqlCm

            dsOperazioni = New DataSet()
            sqlDr.Fill(dsOperazioni)
            ' Only the absence of a row matters; nocha_nu -1 means the security is not yet listed
            ' for this portfolio.
            If dsOperazioni.Tables(0).Rows.Count > 0 Then
            Else
                nocha_nu = -1
            End If
            dsOperazioni = Nothing
            sqlDr = Nothing
            sqlCm = Nothing

            If nocha_nu = -1 Then

                'inserisci riga in TitoliPortafoglio
                sqlCm = New OleDb.OleDbCommand()
                sqlCm.Connection = DBConnessione2
                sqlCm.CommandType = CommandType.Text
                cmdsql = "SELECT TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP, TitoliPortafoglio.RNTitolo " & _
                         "FROM TitoliPortafoglio " & _
                         "WHERE TitoliPortafoglio.RNPortafoglio=%n " & _
                         "ORDER BY TitoliPortafoglio.NP DESC"
                SetParSQL(cmdsql, rnportafoglio)
                sqlCm.CommandText = cmdsql

                sqlDr = New OleDb.OleDbDataAdapter()
                sqlDr.SelectCommand = sqlCm

                dsOperazioni = New DataSet()
                sqlDr.Fill(dsOperazioni)
                ' Sorted by NP descending, the first row carries the highest position number.
                If dsOperazioni.Tables(0).Rows.Count > 0 Then
                    nuovop = dsOperazioni.Tables(0).Rows(0)(1)
                End If
                dsOperazioni = Nothing
                sqlDr = Nothing
                sqlCm = Nothing

                cmdsql = "INSERT INTO TitoliPortafoglio (RNPortafoglio, NP, RNTitolo) " & _
                         "VALUES (%n, %n, %n) "
                ' The new row takes the next position: with highest NP 5 it gets 6; when the
                ' portfolio has no rows nuovop keeps its starting 1, so NP is 2.
                SetParSQL(cmdsql, rnportafoglio, nuovop + 1, rntitolo)
                sqlCm = New OleDb.OleDbCommand()
                With sqlCm
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                sqlCm = Nothing

            End If

            fscegli = 0

        Else
            'vendita

            If Val(l_numqmax.Text) = 0 Then
                ' With no open units there is nothing to sell, so the form closes after the
                ' message.
                MsgBox("Non sono presenti Quote del Titolo  " & Trim(l_nomet.Text) & "  in Portafoglio, " & vbCrLf & "ripetere l'operazione selezionando un altro Titolo !!!", MsgBoxStyle.Critical, PGLABEL)
                Me.Close()
                Exit Sub
            End If

            ' A request above the holding only warns and returns, writing nothing and leaving the
            ' form open.
            If Val(t_quote.Text) > Val(l_numqmax.Text) Then
                MsgBox("Le Quote indicate superano le Quote del Titolo  " & Trim(l_nomet.Text) & "  in Portafoglio !!!", MsgBoxStyle.Critical, PGLABEL)
                Exit Sub
            End If

            ' Reset before matching, since the comparisons below rely on it starting at 0.
            numqvend = 0

            cmdsql = "INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) " & _
                     "VALUES (%d, %n, %n, %s, %s, %n, %n, %n, %d, %n, %d, %s) "
            ' The sale row is written before matching, with the same fields as a purchase but type
            ' V.
            SetParSQL(cmdsql, Now, rnportafoglio, rntitolo, "V", "VENDITA QUOTE", Val(t_importon.Text), Val(t_quote.Text), Val(t_valq.Text), t_eta.Value, 0, t_eta.Value, "NO LOAD")

            sqlCm = New OleDb.OleDbCommand()
            With sqlCm
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            sqlCm = Nothing

            'seleziona operazioni di acquisto nn ancora coperte da vendite

            sqlCm = New OleDb.OleDbCommand()
            sqlCm.Connection = DBConnessione2
            sqlCm.CommandType = CommandType.Text
            ' The highest RN in the table becomes idow, the value the updates below write into
            ' RNOperazione of each consumed purchase; idow stays 0 if the table is empty.
            cmdsql = "SELECT RN FROM Operazioni ORDER BY RN DESC"
            sqlCm.CommandText = cmdsql

            sqlDr = New OleDb.OleDbDataAdapter()
            sqlDr.SelectCommand = sqlCm

            dsOperazioni = New DataSet()
            sqlDr.Fill(dsOperazioni)
            If dsOperazioni.Tables(0).Rows.Count > 0 Then
                idow = dsOperazioni.Tables(0).Rows(0)(0)
            End If
            dsOperazioni = Nothing
            sqlDr = Nothing
            sqlCm = Nothing

            sqlCm = New OleDb.OleDbCommand()
            sqlCm.Connection = DBConnessione2
            sqlCm.CommandType = CommandType.Text
            ' Same open-purchase query as on load, plus RN to target the updates, ordered by
            ' DtAcquisto so the oldest purchases are consumed first.
            cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, Operazioni.Tipo, " & _
                     "Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.RN " & _
                     "FROM Operazioni " & _
                     "WHERE (((Operazioni.RNPortafoglio)=%n) AND ((Operazioni.Tipo)='A') AND ((Operazioni.RNOperazione)=0) AND ((Operazioni.RNTitolo)=%n)) " & _
                     "ORDER BY Operazioni.DtAcquisto"
            SetParSQL(cmdsql, rnportafoglio, rntitolo)
            sqlCm.CommandText = cmdsql

            sqlDr = New OleDb.OleDbDataAdapter()
            sqlDr.SelectCommand = sqlCm

            dsOperazioni = New DataSet()
            sqlDr.Fill(dsOperazioni)
            If dsOperazioni.Tables(0).Rows.Count > 0 Then
                For Each rwOperazioni In dsOperazioni.Tables(0).Rows

                    ' The running total grows by each purchase's units until it reaches or passes
                    ' the units sold.
                    numqvend = numqvend + rwOperazioni("Quote")

                    ' With open purchases of 10, 5 and 8 units, selling 15 closes the first (10 is
                    ' below 15), then the second reaches exactly 15 and is closed here, leaving
                    ' the third open. Equality is tested in Single, the type of numqvend.
                    If numqvend = CSng(Val(t_quote.Text)) Then

                        'questa operazione di acquisto copre l'operazione di vendita
                        cmdsql = "UPDATE Operazioni SET RNOperazione=%n WHERE RN=%n "
                        SetParSQL(cmdsql, idow, rwOperazioni("RN"))
                        Dim sqlCm2 As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                        With sqlCm2
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        sqlCm2 = Nothing

                        Exit For

                    ElseIf numqvend < Val(t_quote.Text) Then

                        'questa operazione di acquisto si annulla
                        cmdsql = "UPDATE Operazioni SET RNOperazione=%n WHERE RN=%n "
                        ' Running total still below the sale: this purchase is used up entirely,
                        ' linked to the sale, and the loop goes on to the next one.
                        SetParSQL(cmdsql, idow, rwOperazioni("RN"))
                        Dim sqlCm2 As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                        With sqlCm2
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        sqlCm2 = Nothing

                    ElseIf numqvend > Val(t_quote.Text) Then

                        'questa operazione di acquisto viene parzialmente mitigata
                        cmdsql = "UPDATE Operazioni SET Quote=%n, Importo=%n WHERE RN=%n "
                        ' Running total passes the sale: this purchase keeps the excess units,
                        ' priced at its own ValQuota, and stays open. With purchases 10 and 5 and
                        ' a sale of 12, the second gets Quote 15 - 12 = 3 and Importo 3 times its
                        ' unit price. A sale of 0 units lands here on the first purchase and
                        ' leaves its units as they were.
                        SetParSQL(cmdsql, numqvend - Val(t_quote.Text), (numqvend - Val(t_quote.Text)) * rwOperazioni("ValQuota"), rwOperazioni("RN"))
                        Dim sqlCm2 As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                        With sqlCm2
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        sqlCm2 = Nothing

                        Exit For

                    End If

                Next
            End If
            dsOperazioni = Nothing
            sqlDr = Nothing
            sqlCm = Nothing

        End If

        ' Both branches end here, closing the form after whatever was written.
        Me.Close()

    End Sub

    Private Sub t_importon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_importon.TextChanged
        ' Skipped while t_quote_TextChanged writes the amount, so the units just typed are not
        ' recomputed from its result. Units are amount divided by price: 100 at 4 gives 25.
        If Not nocha_in Then
            nocha_nq = True
            nocha_il = True
            t_quote.Text = Trim(Str(Val(t_importon.Text) / Val(t_valq.Text)))
            nocha_nq = False
            nocha_il = False
        End If
    End Sub

    Private Sub t_quote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_quote.TextChanged
        ' Skipped while t_importon_TextChanged writes the units. The amount is units times price:
        ' 10 at 2.5 gives 25.
        If Not nocha_nq Then
            nocha_il = True
            nocha_in = True
            t_importon.Text = Trim(Str(Val(t_quote.Text) * Val(t_valq.Text)))
            nocha_il = False
            nocha_in = False
        End If
    End Sub

    Private Sub t_valq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_valq.TextChanged
        ' All flags are set so that the amount recomputed here does not change the units in turn;
        ' a new price keeps the units and moves the amount.
        nocha_nq = True
        nocha_il = True
        nocha_in = True
        t_importon.Text = Trim(Str(Val(t_quote.Text) * Val(t_valq.Text)))
        nocha_nq = False
        nocha_il = False
        nocha_in = False
    End Sub

    Private Sub t_eta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_eta.ValueChanged

        Dim sqlCm As OleDb.OleDbCommand
        Dim sqlDr As OleDb.OleDbDataAdapter
        Dim dsValori As DataSet

        sqlCm = New OleDb.OleDbCommand()
        sqlCm.Connection = DBConnessione2
        sqlCm.CommandType = CommandType.Text
        cmdsql = "SELECT Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
        ' Looks up the security's closing price in Valori for the chosen date.
        SetParSQL(cmdsql, rntitolo, t_eta.Value)
        sqlCm.CommandText = cmdsql

        sqlDr = New OleDb.OleDbDataAdapter()
        sqlDr.SelectCommand = sqlCm

        dsValori = New DataSet()
        sqlDr.Fill(dsValori)
        If dsValori.Tables(0).Rows.Count > 0 Then
            ' Only a matching row changes the price, otherwise t_valq keeps its text; writing it
            ' fires t_valq_TextChanged, which recomputes the amount.
            t_valq.Text = CDbl(dsValori.Tables(0).Rows(0)(0)).ToString("0.000", System.Globalization.CultureInfo.InvariantCulture)
        End If
        dsValori = Nothing
        sqlDr = Nothing
        sqlCm = Nothing

    End Sub

    Private Sub aiuto_Click(sender As System.Object, e As System.EventArgs) Handles aiuto.Click
        ' Errors from opening the help page are ignored, so a failed attempt shows nothing.
        On Error Resume Next
        ' The working directory passed is the root of the drive holding the application folder,
        ' built from the folder path's first letter.
        Call ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.guida.example/operazioni-buysell-e-analisi-rendimenti-portafoglio", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
