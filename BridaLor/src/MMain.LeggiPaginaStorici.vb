' Imports the daily price history of one security from a downloaded page file into the Titoli and
' Valori tables, using the shared connection DBConnessione2. Each routine first finds the
' security's RN by its Ticker3 value. Depending on PreferenzeGenerali flags, it then creates the
' Titoli row or updates its name. Next it reads the file's first line to detect a not-found page,
' then reopens the file and parses every price row. For each row it reads the previous stored
' close to compute the percent change, then inserts a Valori row or updates the one already stored
' for that date. ReadPageTitoliYahooSt parses ']'-delimited records and extracts one row per index
' through ParseDataFieldY, while ReadPageTitoliYahooSt_old parses comma-separated lines of seven
' fields.
Partial Module MMain


    ''' <summary>
    ''' Parses the page file NomePage for the security whose ticker is sTICKER. strpaniere supplies
    ''' the Tipo and Paniere values used if a new Titoli row is created, and sNAME supplies the
    ''' name. In this routine the letters map as D=open, B=high, C=low, A=close and E=volume, the
    ''' order in which they are written to Valori.
    ''' </summary>
    Sub ReadPageTitoliYahooSt(ByVal NomePage As String, ByVal strpaniere As String, ByVal sNAME As String, ByVal sTICKER As String)
        Dim data As String
        Dim A As String, B As String, C As String, D As String, E As String
        Dim myvariazione As Single
        Dim RSRec As DataSet
        Dim RScmd As OleDb.OleDbCommand
        Dim RSData As OleDb.OleDbDataAdapter
        Dim chiusuraprec As Single
        ' Holds either a DateTime from Now() or a string cut from the converted date, and is
        ' handed to SetParSQL as a %d value in both cases.
        Dim data_aDS As Object
        Dim strvalore As String
        Dim myval As String
        Dim num_record As Integer
        ' Zero means the security is unknown; the Valori writes further down are skipped while it
        ' stays zero.
        Dim RNTitolo As Long
        Dim IDValore As Long

        strpaniere = Trim(strpaniere)

        ' Splits at the first space: "AZIONI FTSE MIB" gives strvalore "AZIONI" and myval "FTSE
        ' MIB", while a single word like "MIB" gives strvalore "TITOLI" and myval "MIB".
        If (InStr(strpaniere, " ") > 0) Then
            strvalore = Mid(strpaniere, 1, InStr(strpaniere, " ") - 1)
            myval = Mid(strpaniere, InStr(strpaniere, " ") + 1)
        Else
            strvalore = "TITOLI"
            myval = strpaniere
        End If

        A = ""
        data = ""
        D = ""
        B = ""
        C = ""
        E = ""
        ' Number of price rows in the current record, as returned by ParseNumFieldY; it bounds the
        ' tt loop below.
        num_record = 0

        RNTitolo = 0

        'Controllo che esista il Titolo sul DBs e quindi il codice associato
        RScmd = New OleDb.OleDbCommand()
        ' DataAdapter.Fill opens the connection if it is closed and closes it again afterwards,
        ' but the ExecuteNonQuery calls further down need DBConnessione2 to be open already.
        RScmd.Connection = DBConnessione2
        RScmd.CommandType = CommandType.Text
        cmdsql = "SELECT RN FROM Titoli WHERE Ticker3=? "
        RScmd.CommandText = cmdsql
        ' OleDb binds '?' markers by position, so the parameter name is only a label; a Nothing
        ' ticker is sent as an empty string.
        RScmd.Parameters.AddWithValue("@Ticker3", If(sTICKER, ""))
        RSData = New OleDb.OleDbDataAdapter()
        RSData.SelectCommand = RScmd

        RSRec = New DataSet()
        RSData.Fill(RSRec)


        ' If several rows share the same Ticker3, the first row returned is used.
        If (RSRec.Tables(0).Rows.Count > 0) Then
            'Record gia Presente
            'aggiornamento

            RNTitolo = RSRec.Tables(0).Rows(0)(0)

        End If

        RSRec = Nothing
        RSData = Nothing
        RScmd = Nothing

        ' A new Titoli row is created only when the ticker was not found and the creation
        ' preference is on; otherwise RNTitolo may stay 0.
        If RNTitolo = 0 And PreferenzeGenerali.YahooAzioniCreaTitoli <> 0 Then
            cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES (%s, %s, %s, %s) "
            ' SetParSQL is given the template in cmdsql and the values in the order of its %s
            ' placeholders; the resulting cmdsql is run below as plain text with no command
            ' parameters.
            SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(ClearYahooPunto(sNAME))), strvalore, ClearPercent(myval), CheckBlankSQL(ClearPercent(sTICKER)))

            RScmd = New OleDb.OleDbCommand()
            With RScmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            RScmd = Nothing

            'ricerca valore  codice inserito
            RScmd = New OleDb.OleDbCommand()
            RScmd.Connection = DBConnessione2
            RScmd.CommandType = CommandType.Text
            ' The new row's RN is taken as the highest RN in Titoli, so this relies on the
            ' just-inserted row having the largest RN.
            cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
            RScmd.CommandText = cmdsql
            RSData = New OleDb.OleDbDataAdapter()
            RSData.SelectCommand = RScmd

            RSRec = New DataSet()
            RSData.Fill(RSRec)

            If (RSRec.Tables(0).Rows.Count > 0) Then
                RNTitolo = RSRec.Tables(0).Rows(0)(0) 'prende l'ultimo inserito
            End If

            RSRec = Nothing
            RSData = Nothing
            RScmd = Nothing

            ' Runs only on the creation path, with the RN just read back.
            UpdateDefaultTitoli(RNTitolo)

        ElseIf RNTitolo <> 0 And PreferenzeGenerali.YahooAzioniImportDescrizione <> 0 Then
            cmdsql = "UPDATE Titoli SET Nome=%s WHERE RN=%n "
            SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(ClearYahooPunto(sNAME))), RNTitolo)

            RScmd = New OleDb.OleDbCommand()
            With RScmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()

            End With
            RScmd = Nothing

        End If


        'memorizza la pagina web 
        If My.Computer.FileSystem.FileExists(NomePage) Then
            'legge la Prima riga e cerca lo stato
            Dim myvalori As String
            ' This first pass reads just the first line to classify the page; the file is reopened
            ' below from its start for the actual parsing.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomePage)
                With MyReader
                    myvalori = Trim(MyReader.ReadLine)
                    'controlla se mancante
                    If InStr(1, myvalori, "Not Found") Then
                        myvalori = "mancante"
                        frmMain.ToolStripStatusLabel.Text = "Titolo: " & sNAME & " non trovato sul server!!!"
                        ' Lets the status label repaint before the routine continues.
                        Application.DoEvents()
                    Else
                        myvalori = "ok"
                    End If
                End With
            End Using

            ' Only a page marked "ok" is parsed; a "mancante" page leaves the database untouched
            ' apart from the Titoli step above.
            If myvalori = "ok" Then
                'legge tutte le righe delle tabelle
                Dim currentRecord2 As String()
                Using MyReader2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomePage)
                    With MyReader2
                        .TextFieldType = FileIO.FieldType.Delimited
                        ' Each record is split at ']' characters.
                        .SetDelimiters("]")
                        Do Until .EndOfData
                            Try

                                currentRecord2 = .ReadFields()

                                ' Fields 1 through 6 are read below, so at least seven fields are
                                ' required; field 0 is never used, and shorter records produce no
                                ' rows.
                                If currentRecord2.Length > 6 Then
                                    num_record = ParseNumFieldY(Trim(currentRecord2(1)))
                                Else
                                    num_record = 0
                                End If

                                ' A num_record of zero or less runs no iterations.
                                For tt As Integer = 1 To num_record

                                    ' Each call gets one field and the row index tt together with
                                    ' all six target variables, whose values are then read below.
                                    ParseDataFieldY(currentRecord2(1), tt, data, D, B, C, A, E)
                                    ParseDataFieldY(currentRecord2(2), tt, data, D, B, C, A, E)
                                    ParseDataFieldY(currentRecord2(3), tt, data, D, B, C, A, E)
                                    ParseDataFieldY(currentRecord2(4), tt, data, D, B, C, A, E)
                                    ParseDataFieldY(currentRecord2(5), tt, data, D, B, C, A, E)
                                    ParseDataFieldY(currentRecord2(6), tt, data, D, B, C, A, E)

                                    ' The date value is converted with Unix2Date before the header
                                    ' and "N/A" checks below.
                                    data = Unix2Date(data)

                                    ' Values are trimmed and passed through ClearValuta before Val
                                    ' converts them, since Val stops at the first character it
                                    ' cannot read as a number.
                                    D = ClearValuta(Trim(D))
                                    B = ClearValuta(Trim(B))
                                    C = ClearValuta(Trim(C))
                                    A = ClearValuta(Trim(A))
                                    E = ClearValuta(Trim(E))

                                    ' Skips a header row whose date is "Date" and any row whose
                                    ' close (A) is zero or not numeric.
                                    If data <> "Date" And Val(A) <> 0 Then
                                        'crea il record titolo
                                        If (RNTitolo <> 0 And PreferenzeGenerali.YahooAzioniImporta <> 0) Then

                                            ' "N/A" stores the current date and time; any other
                                            ' value keeps only its first 10 characters.
                                            If (data = "N/A") Then
                                                data_aDS = Now()
                                            Else
                                                data_aDS = Mid(data, 1, 10)
                                            End If

                                            ' Missing prices are filled in from the close: with
                                            ' D="0", C="0", B="0" and A="12.5", the open becomes
                                            ' 12.5, and low and high then copy the open, so all
                                            ' four are 12.5.
                                            If Val(D) = 0 Then
                                                D = A
                                            End If

                                            If Val(C) = 0 Then
                                                C = D
                                            End If
                                            If Val(B) = 0 Then
                                                B = D
                                            End If

                                            IDValore = 0

                                            'prendi chiusura precedente

                                            RScmd = New OleDb.OleDbCommand()
                                            RScmd.Connection = DBConnessione2
                                            RScmd.CommandType = CommandType.Text
                                            ' The strict Data<%d compare excludes the row for the
                                            ' same date, so re-importing a day compares it against
                                            ' the day before, not against itself.
                                            cmdsql = "SELECT TOP 1 Chiusura FROM Valori WHERE RNTitolo=%n AND Data<%d ORDER BY Data DESC"
                                            SetParSQL(cmdsql, RNTitolo, data_aDS)
                                            RScmd.CommandText = cmdsql
                                            RSData = New OleDb.OleDbDataAdapter()
                                            RSData.SelectCommand = RScmd

                                            RSRec = New DataSet()
                                            RSData.Fill(RSRec)

                                            If (RSRec.Tables(0).Rows.Count > 0) Then
                                                chiusuraprec = RSRec.Tables(0).Rows(0)(0)
                                                ' The percent change from the previous close: a
                                                ' close of 10.5 after a previous close of 10 gives
                                                ' 10.5 / 10 * 100 - 100 = 5.
                                                myvariazione = Val(A) / chiusuraprec * 100 - 100
                                            Else
                                                ' With no earlier stored close, for example on the
                                                ' oldest imported day, the change is stored as 0.
                                                myvariazione = CSng("0.0")
                                            End If

                                            RSRec = Nothing
                                            RSData = Nothing
                                            RScmd = Nothing

                                            IDValore = 0

                                            'richiedere se questo benedetto valore esiste oppure no>

                                            RScmd = New OleDb.OleDbCommand()
                                            RScmd.Connection = DBConnessione2
                                            RScmd.CommandType = CommandType.Text
                                            ' Looks up the existing row for this security and
                                            ' date, so importing a file again updates rows instead
                                            ' of duplicating them.
                                            cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                            SetParSQL(cmdsql, RNTitolo, data_aDS)
                                            RScmd.CommandText = cmdsql
                                            RSData = New OleDb.OleDbDataAdapter()
                                            RSData.SelectCommand = RScmd

                                            RSRec = New DataSet()
                                            RSData.Fill(RSRec)

                                            If (RSRec.Tables(0).Rows.Count > 0) Then
                                                IDValore = RSRec.Tables(0).Rows(0)(0)
                                            End If

                                            RSRec = Nothing
                                            RSData = Nothing
                                            RScmd = Nothing

                                            If IDValore = 0 Then
                                                ' Column order is open D, low C, high B, close A,
                                                ' volume E, then the computed change.
                                                cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                                SetParSQL(cmdsql, RNTitolo, data_aDS, Val(D), Val(C), Val(B), Val(A), Val(E), myvariazione)


                                                RScmd = New OleDb.OleDbCommand()
                                                With RScmd
                                                    .Connection = DBConnessione2
                                                    .CommandType = CommandType.Text
                                                    .CommandText = cmdsql
                                                    .ExecuteNonQuery()
                                                End With
                                                RScmd = Nothing


                                            ElseIf IDValore <> 0 Then
                                                'aggiona i dati

                                                cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                                ' Overwrites every price field and the change of the
                                                ' existing row with the values just parsed; the date
                                                ' and RNTitolo stay as stored.
                                                SetParSQL(cmdsql, Val(D), Val(C), Val(B), Val(A), Val(E), myvariazione, IDValore)


                                                RScmd = New OleDb.OleDbCommand()
                                                With RScmd
                                                    .Connection = DBConnessione2
                                                    .CommandType = CommandType.Text
                                                    .CommandText = cmdsql
                                                    .ExecuteNonQuery()
                                                End With
                                                RScmd = Nothing

                                            End If


                                        End If

                                    End If
                                Next tt

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' The exception is caught inside the loop, so after the message
                                ' the loop goes on with the next iteration while EndOfData is
                                ' false.
                                MsgBox("Error: " & ex.Message & " Errori nel file Dati " & NomePage & ", non può essere letto e verrà saltato! Controllare il contenuto o l'esistenza del Ticker corrente ...")

                            End Try

                        Loop

                    End With
                End Using

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow as ReadPageTitoliYahooSt, but the page file is comma-separated with one price row
    ''' per line. Here the letters map as A=open, B=high, C=low, D=close and E=volume.
    ''' </summary>
    Sub ReadPageTitoliYahooSt_old(ByVal NomePage As String, ByVal strpaniere As String, ByVal sNAME As String, ByVal sTICKER As String)
        Dim data As String
        Dim A As String, B As String, C As String, D As String, E As String
        Dim myvariazione As Single
        Dim RSRec As DataSet
        Dim RScmd As OleDb.OleDbCommand
        Dim RSData As OleDb.OleDbDataAdapter
        Dim chiusuraprec As Single
        Dim data_aDS As Object
        Dim strvalore As String
        Dim myval As String
        Dim RNTitolo As Long
        Dim IDValore As Long

        strpaniere = Trim(strpaniere)

        If (InStr(strpaniere, " ") > 0) Then
            strvalore = Mid(strpaniere, 1, InStr(strpaniere, " ") - 1)
            myval = Mid(strpaniere, InStr(strpaniere, " ") + 1)
        Else
            strvalore = "TITOLI"
            myval = strpaniere
        End If

        D = ""
        data = ""
        A = ""
        B = ""
        C = ""
        E = ""

        RNTitolo = 0

        'Controllo che esista il Titolo sul DBs e quindi il codice associato
        RScmd = New OleDb.OleDbCommand()
        RScmd.Connection = DBConnessione2
        RScmd.CommandType = CommandType.Text
        cmdsql = "SELECT RN FROM Titoli WHERE Ticker3=? "
        RScmd.CommandText = cmdsql
        RScmd.Parameters.AddWithValue("@Ticker3", If(sTICKER, ""))
        RSData = New OleDb.OleDbDataAdapter()
        RSData.SelectCommand = RScmd

        RSRec = New DataSet()
        RSData.Fill(RSRec)


        If (RSRec.Tables(0).Rows.Count > 0) Then
            'Record gia Presente
            'aggiornamento

            RNTitolo = RSRec.Tables(0).Rows(0)(0)

        End If

        RSRec = Nothing
        RSData = Nothing
        RScmd = Nothing

        If RNTitolo = 0 And PreferenzeGenerali.YahooAzioniCreaTitoli <> 0 Then
            cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES (%s, %s, %s, %s) "
            SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(ClearYahooPunto(sNAME))), strvalore, ClearPercent(myval), CheckBlankSQL(ClearPercent(sTICKER)))

            RScmd = New OleDb.OleDbCommand()
            With RScmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            RScmd = Nothing

            'ricerca valore  codice inserito
            RScmd = New OleDb.OleDbCommand()
            RScmd.Connection = DBConnessione2
            RScmd.CommandType = CommandType.Text
            cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
            RScmd.CommandText = cmdsql
            RSData = New OleDb.OleDbDataAdapter()
            RSData.SelectCommand = RScmd

            RSRec = New DataSet()
            RSData.Fill(RSRec)

            If (RSRec.Tables(0).Rows.Count > 0) Then
                RNTitolo = RSRec.Tables(0).Rows(0)(0) 'prende l'ultimo inserito
            End If

            RSRec = Nothing
            RSData = Nothing
            RScmd = Nothing

            UpdateDefaultTitoli(RNTitolo)

        ElseIf RNTitolo <> 0 And PreferenzeGenerali.YahooAzioniImportDescrizione <> 0 Then
            cmdsql = "UPDATE Titoli SET Nome=%s WHERE RN=%n "
            SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(ClearYahooPunto(sNAME))), RNTitolo)

            RScmd = New OleDb.OleDbCommand()
            With RScmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()

            End With
            RScmd = Nothing

        End If


        'memorizza la pagina web 
        If My.Computer.FileSystem.FileExists(NomePage) Then
            'legge la Prima riga e cerca lo stato
            Dim myvalori As String
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomePage)
                With MyReader
                    myvalori = Trim(MyReader.ReadLine)
                    ' A first line containing "{" marks a failed download: with "Not Found" it is
                    ' "mancante", otherwise "nocookies". Any other first line counts as "ok".
                    If InStr(1, myvalori, "{") Then
                        'controlla se mancante
                        If InStr(1, myvalori, "Not Found") Then
                            myvalori = "mancante"
                            frmMain.ToolStripStatusLabel.Text = "Titolo: " & sNAME & " non trovato sul server!!!"
                            Application.DoEvents()
                        Else
                            'non trovato cookies
                            myvalori = "nocookies"
                            ' Only the status label reports the failure; nothing is read from the
                            ' file afterwards.
                            frmMain.ToolStripStatusLabel.Text = "Download del Titolo: " & sNAME & " non riuscito!!!"
                            Application.DoEvents()

                        End If

                    Else
                        myvalori = "ok"
                    End If
                End With
            End Using

            If myvalori = "ok" Then
                'legge tutte le righe delle tabelle
                Dim currentRecord2 As String()
                Using MyReader2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomePage)
                    With MyReader2
                        .TextFieldType = FileIO.FieldType.Delimited
                        ' Each line is split at commas.
                        .SetDelimiters(",")
                        Do Until .EndOfData
                            Try

                                currentRecord2 = .ReadFields()

                                ' Only seven-field lines are read: date, open, high, low, close,
                                ' field 5 (never read), then volume.
                                If currentRecord2.Length = 7 Then

                                    ' Field 0 keeps its raw text, so the header line's "Date" is
                                    ' skipped by the check below.
                                    data = Trim(currentRecord2(0))

                                    A = currentRecord2(1)
                                    A = ClearValuta(Trim(A))

                                    B = currentRecord2(2)
                                    B = ClearValuta(Trim(B))


                                    C = currentRecord2(3)
                                    C = ClearValuta(Trim(C))

                                    D = currentRecord2(4)
                                    D = ClearValuta(Trim(D))

                                    E = currentRecord2(6)
                                    E = ClearValuta(Trim(E))

                                End If

                                ' Here D is the close, so lines with a zero or non-numeric close
                                ' are skipped.
                                If data <> "Date" And Val(D) <> 0 Then
                                    'crea il record titolo
                                    If (RNTitolo <> 0 And PreferenzeGenerali.YahooAzioniImporta <> 0) Then

                                        If (data = "N/A") Then
                                            data_aDS = Now()
                                        Else
                                            ' Dates are converted with ParseDate instead of being
                                            ' truncated to 10 characters.
                                            data_aDS = ParseDate(data)
                                        End If

                                        ' Missing prices default from the close D to the open A,
                                        ' and low and high then copy the open.
                                        If Val(A) = 0 Then
                                            A = D
                                        End If

                                        If Val(C) = 0 Then
                                            C = A
                                        End If
                                        If Val(B) = 0 Then
                                            B = A
                                        End If

                                        IDValore = 0

                                        'prendi chiusura precedente

                                        RScmd = New OleDb.OleDbCommand()
                                        RScmd.Connection = DBConnessione2
                                        RScmd.CommandType = CommandType.Text
                                        cmdsql = "SELECT TOP 1 Chiusura FROM Valori WHERE RNTitolo=%n AND Data<%d ORDER BY Data DESC"
                                        SetParSQL(cmdsql, RNTitolo, data_aDS)
                                        RScmd.CommandText = cmdsql
                                        RSData = New OleDb.OleDbDataAdapter()
                                        RSData.SelectCommand = RScmd

                                        RSRec = New DataSet()
                                        RSData.Fill(RSRec)

                                        If (RSRec.Tables(0).Rows.Count > 0) Then
                                            chiusuraprec = RSRec.Tables(0).Rows(0)(0)
                                            ' The change is computed from the close D, for example
                                            ' D=20 after a previous close of 25 gives -20.
                                            myvariazione = Val(D) / chiusuraprec * 100 - 100
                                        Else
                                            myvariazione = CSng("0.0")
                                        End If

                                        RSRec = Nothing
                                        RSData = Nothing
                                        RScmd = Nothing

                                        IDValore = 0

                                        'richiedere se questo benedetto valore esiste oppure no>

                                        RScmd = New OleDb.OleDbCommand()
                                        RScmd.Connection = DBConnessione2
                                        RScmd.CommandType = CommandType.Text
                                        cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                        SetParSQL(cmdsql, RNTitolo, data_aDS)
                                        RScmd.CommandText = cmdsql
                                        RSData = New OleDb.OleDbDataAdapter()
                                        RSData.SelectCommand = RScmd

                                        RSRec = New DataSet()
                                        RSData.Fill(RSRec)

                                        If (RSRec.Tables(0).Rows.Count > 0) Then
                                            IDValore = RSRec.Tables(0).Rows(0)(0)
                                        End If

                                        RSRec = Nothing
                                        RSData = Nothing
                                        RScmd = Nothing

                                        If IDValore = 0 Then
                                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                            ' Column order is open A, low C, high B, close D,
                                            ' volume E, then the change.
                                            SetParSQL(cmdsql, RNTitolo, data_aDS, Val(A), Val(C), Val(B), Val(D), Val(E), myvariazione)


                                            RScmd = New OleDb.OleDbCommand()
                                            With RScmd
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            RScmd = Nothing


                                        ElseIf IDValore <> 0 Then
                                            'aggiona i dati

                                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                            ' Same field mapping as the insert above, applied to
                                            ' the row found for this date.
                                            SetParSQL(cmdsql, Val(A), Val(C), Val(B), Val(D), Val(E), myvariazione, IDValore)


                                            RScmd = New OleDb.OleDbCommand()
                                            With RScmd
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            RScmd = Nothing

                                        End If


                                    End If

                                End If

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' As in the newer routine, the line that fails is reported and the
                                ' loop continues.
                                MsgBox("Error: " & ex.Message & " Errori nel file Dati " & NomePage & ", non può essere letto e verrà saltato! Controllare il contenuto o l'esistenza del Ticker corrente ...")

                            End Try

                        Loop

                    End With
                End Using

            End If

        End If

    End Sub


End Module
