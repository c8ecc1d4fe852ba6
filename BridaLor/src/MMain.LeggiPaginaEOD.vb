' Imports end-of-day quote files found in the Temp folder under path_db into the database on
' DBConnessione2. ReadPageYahooEOD picks each file's separator from its first line, then parses
' the file row by row with TextFieldParser, mapping columns by how many fields a row has. For each
' usable row it looks up the title in Titoli by Ticker3. Depending on PreferenzeGenerali flags, it
' may create the title or refresh its name, and then it inserts or updates that day's row in
' Valori. The status label, Application.DoEvents and ValBarraAvanzamento run once per row so the
' form keeps updating during the loop.
Imports Microsoft.VisualBasic.FileIO

Partial Module MMain


    ' #######################################################################################
    ' #######################################################################################
    ' ########### ALTRE


    ' ########### LEGGO PAGINA EOD YAHOO
    Public Sub ReadPageYahooEOD()
        'legge PAGINA di YAHOO

        Dim myDS2 As DataSet
        ' The dataset, adapter and command are rebuilt for every query and set to Nothing right
        ' after, so no two statements share one object.
        Dim myDA2 As OleDb.OleDbDataAdapter
        Dim myCMD2 As OleDb.OleDbCommand
        ' Percentage computed from close and the adjusted-close column; written to
        ' Valori.Differenza.
        Dim val_EODNext As Single
        Dim indexdata1 As Integer
        Dim indexdata2 As Integer
        ' RN of the title in Titoli, or 0 when not found; 0 both allows the create-title branch
        ' and blocks the price import.
        Dim RNtitolo As Long
        ' RN of an existing Valori row for this title and date, or 0 when none; it decides between
        ' INSERT and UPDATE.
        Dim contatore As Long
        ' Holds either the Now() value or the CDate result; passed to SetParSQL for the %d marker.
        Dim sDateEOD As Object

        'carica file da inserire 

        Dim symbol As String = ""
        ' These holders live outside the file and row loops, so they keep the previous row's
        ' values until overwritten; for example, a 10-field row never sets companyindustry.
        Dim date_obs As String = ""
        Dim open As String = ""
        Dim close As String = ""
        Dim volume As String = ""
        Dim high As String = ""
        Dim low As String = ""
        Dim yahooadjclose As String = ""
        Dim companylabel As String = ""
        Dim companyindustry As String = ""
        ' Despite its name, this holds the last mapped column, which becomes the title's Nome and
        ' the status text.
        Dim EOD_Differenza As String = ""


        Dim SDatiPath_sep As String = ","
        Dim Stemp As String = ""
        Dim srFileReader As System.IO.StreamReader
        Dim myFile2 As String
        ' Each matching file directly inside Temp is processed on its own, with the separator
        ' detected again for every file.
        For Each myFile2 In My.Computer.FileSystem.GetFiles(path_db & "Temp", FileIO.SearchOption.SearchTopLevelOnly, "YAHOOEOD*.TXT")

            ' >>> sDatiPath_sep: SEPARATORE
            SDatiPath_sep = ","
            ' A separate reader takes only the first line to choose the delimiter and is closed,
            ' so TextFieldParser reopens the file from the start and parses that first line as
            ' data too.
            srFileReader = My.Computer.FileSystem.OpenTextFileReader(myFile2)
            If Not srFileReader.EndOfStream Then
                Stemp = srFileReader.ReadLine
            End If
            ' One semicolon anywhere on the first line switches the whole file to ';'. An empty
            ' file keeps Stemp from the previous file, but the parser then finds no data.
            If InStr(Stemp, ";") > 0 Then
                SDatiPath_sep = ";"
            Else
                SDatiPath_sep = ","
            End If
            srFileReader.Close()

            ' Using disposes the parser even when a row throws out of the loop.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFile2)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(SDatiPath_sep)

                'is legge "line by line"
                While Not MyReader.EndOfData
                    ' The Try covers a single row: a MalformedLineException skips only that line
                    ' and reading continues.
                    Try
                        Dim currentRow As String() = MyReader.ReadFields()
                        ' Columns are chosen by field count. The 10-field layout has no industry
                        ' column, so from index 4 on every field sits one position left of the
                        ' 11-field layout.
                        If currentRow.Length = 10 Then
                            symbol = Trim(currentRow(0))
                            close = ClearValuta(Trim(currentRow(1)))
                            companylabel = Trim(currentRow(2))
                            date_obs = Trim(currentRow(3))
                            yahooadjclose = ClearValuta(Trim(currentRow(4)))
                            open = ClearValuta(Trim(currentRow(5)))
                            high = ClearValuta(Trim(currentRow(6)))
                            low = ClearValuta(Trim(currentRow(7)))
                            volume = ClearValuta(Trim(currentRow(8)))
                            EOD_Differenza = ClearPercent(Trim(currentRow(9)))
                        ElseIf currentRow.Length = 11 Then
                            symbol = Trim(currentRow(0))
                            close = ClearValuta(Trim(currentRow(1)))
                            companylabel = Trim(currentRow(2))
                            date_obs = Trim(currentRow(3))
                            companyindustry = Trim(currentRow(4))
                            yahooadjclose = ClearValuta(Trim(currentRow(5)))
                            open = ClearValuta(Trim(currentRow(6)))
                            high = ClearValuta(Trim(currentRow(7)))
                            low = ClearValuta(Trim(currentRow(8)))
                            volume = ClearValuta(Trim(currentRow(9)))
                            EOD_Differenza = ClearPercent(Trim(currentRow(10)))

                        ElseIf currentRow.Length = 12 Then
                            symbol = Trim(currentRow(0))
                            close = ClearValuta(Trim(currentRow(1)))
                            companylabel = Trim(currentRow(2))
                            date_obs = Trim(currentRow(3))
                            companyindustry = Trim(currentRow(4))
                            yahooadjclose = ClearValuta(Trim(currentRow(5)))
                            open = ClearValuta(Trim(currentRow(6)))
                            high = ClearValuta(Trim(currentRow(7)))
                            low = ClearValuta(Trim(currentRow(8)))
                            volume = ClearValuta(Trim(currentRow(9)))
                            EOD_Differenza = ClearPercent(Trim(currentRow(10)))

                        ElseIf currentRow.Length = 13 Then
                            symbol = Trim(currentRow(0))
                            close = ClearValuta(Trim(currentRow(1)))
                            companylabel = Trim(currentRow(2))
                            date_obs = Trim(currentRow(3))
                            companyindustry = Trim(currentRow(4))
                            yahooadjclose = ClearValuta(Trim(currentRow(5)))
                            open = ClearValuta(Trim(currentRow(6)))
                            high = ClearValuta(Trim(currentRow(7)))
                            low = ClearValuta(Trim(currentRow(8)))
                            volume = ClearValuta(Trim(currentRow(9)))
                            EOD_Differenza = ClearPercent(Trim(currentRow(10)))
                        Else
                            ' Any other field count blanks symbol, so the check below skips the
                            ' row, yet it still advances the progress call at the end.
                            symbol = ""
                            EOD_Differenza = ""
                        End If
                        ' An empty name becomes NONAME, so the status text and the Nome value
                        ' start from that instead of an empty string.
                        If EOD_Differenza = "" Then EOD_Differenza = "NONAME"
                        ' A row needs a symbol and a non-zero close; Val returns 0 for text such
                        ' as N/A or an empty string, so such rows are skipped. And does not
                        ' short-circuit, so Val(close) is also evaluated for an empty symbol.
                        If symbol <> "" And Val(close) <> 0 Then

                            frmMain.ToolStripStatusLabel.Text = "Elaborazione del Titolo: " + ClearYahooPunto(EOD_Differenza)
                            ' DoEvents lets the label repaint and the form process messages
                            ' between rows.
                            Application.DoEvents()

                            ' VERIFICO SE ESISTE SIMBOLO NEL DATABASE:
                            RNtitolo = 0
                            ' OleDb binds ? markers by position, so the parameter names here are
                            ' only labels and the AddWithValue order must match the markers.
                            myCMD2 = New OleDb.OleDbCommand()
                            myCMD2.Connection = DBConnessione2
                            myCMD2.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Titoli WHERE Ticker3=? "
                            myCMD2.CommandText = cmdsql
                            myCMD2.Parameters.AddWithValue("@Ticker3", symbol)
                            myDA2 = New OleDb.OleDbDataAdapter()
                            myDA2.SelectCommand = myCMD2
                            myDS2 = New DataSet()
                            myDA2.Fill(myDS2)
                            ' If several titles share the ticker, only the first returned RN is
                            ' used.
                            If myDS2.Tables(0).Rows.Count > 0 Then
                                RNtitolo = myDS2.Tables(0).Rows(0).Item(0)
                            End If
                            myDS2 = Nothing
                            myDA2 = Nothing
                            myCMD2 = Nothing

                            ' A missing title is created only when YahooAzioniCreaTitoli is
                            ' non-zero; otherwise RNtitolo stays 0 and the row's prices are not
                            ' imported.
                            If RNtitolo = 0 And PreferenzeGenerali.YahooAzioniCreaTitoli <> 0 Then
                                'SE CONFIGURAZIONE abilita AGGIUNTA TITOLO: AGGIUNGO A DATABASE
                                'INSERISCO PRIMA DI TUTTO IL TITOLO CON RELATIVO SIMBOLO SE NON ESISTE:
                                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES (?, ?, ?, ?) "
                                myCMD2 = New OleDb.OleDbCommand()
                                With myCMD2
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .Parameters.AddWithValue("@Nome", ClearPercent(ClearYahooPunto(EOD_Differenza)))
                                    .Parameters.AddWithValue("@Tipo", "TITOLO")
                                    .Parameters.AddWithValue("@Paniere", ClearPercent(PreferenzeGenerali.YahooEODListaTitoli))
                                    .Parameters.AddWithValue("@Ticker3", ClearPercent(symbol))
                                    .ExecuteNonQuery()
                                End With
                                myCMD2 = Nothing
                                ' RECUPERO id TITOLO!!!
                                myCMD2 = New OleDb.OleDbCommand()
                                myCMD2.Connection = DBConnessione2
                                myCMD2.CommandType = CommandType.Text
                                ' The new title's RN is taken as the highest RN in Titoli, so this
                                ' depends on RN growing with each insert and on no other insert to
                                ' Titoli in between.
                                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                                myCMD2.CommandText = cmdsql
                                myDA2 = New OleDb.OleDbDataAdapter()
                                myDA2.SelectCommand = myCMD2
                                myDS2 = New DataSet()
                                myDA2.Fill(myDS2)
                                If myDS2.Tables(0).Rows.Count > 0 Then
                                    RNtitolo = myDS2.Tables(0).Rows(0).Item(0)
                                End If
                                myDS2 = Nothing
                                myDA2 = Nothing
                                myCMD2 = Nothing
                                Call UpdateDefaultTitoli(RNtitolo)
                            ElseIf RNtitolo <> 0 And PreferenzeGenerali.YahooAzioniImportDescrizione <> 0 Then
                                'SE CONFIGURAZIONE abilita AGGIORNAMENTO DESCRIZIONE TITOLO: AGGIORNO DESCRIZIONE NEL DATABASE
                                cmdsql = "UPDATE Titoli SET Nome=? WHERE RN=? "
                                ' Only an existing title gets its Nome overwritten, and only when
                                ' YahooAzioniImportDescrizione is non-zero; a title created for
                                ' this row never passes through here.
                                myCMD2 = New OleDb.OleDbCommand()
                                With myCMD2
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .Parameters.AddWithValue("@Nome", ClearPercent(ClearYahooPunto(EOD_Differenza)))
                                    .Parameters.AddWithValue("@RN", RNtitolo)
                                    .ExecuteNonQuery()
                                End With
                                myCMD2 = Nothing

                            End If

                            ' Prices are written only for a found or just-created title, and only
                            ' when YahooAzioniImporta is non-zero.
                            If RNtitolo <> 0 And PreferenzeGenerali.YahooAzioniImporta <> 0 Then


                                ' An N/A date stamps the row with Now(), which includes the time
                                ' of day.
                                If date_obs = "N/A" Then
                                    sDateEOD = Now()
                                Else
                                    ' For comma files, the first two slash-separated parts are
                                    ' swapped before CDate, so A/B/C becomes B/A/C with the last
                                    ' part kept as is. Semicolon files go to CDate unchanged.
                                    ' CDate reads either result using the current culture.
                                    If SDatiPath_sep = "," Then
                                        indexdata1 = InStr(1, date_obs, "/")
                                        indexdata2 = InStr(indexdata1 + 1, date_obs, "/")
                                        date_obs = Mid(date_obs, indexdata1 + 1, indexdata2 - indexdata1 - 1) + "/" + Mid(date_obs, 1, indexdata1 - 1) + "/" + Mid(date_obs, indexdata2 + 1)
                                        sDateEOD = CDate(date_obs)
                                    Else
                                        sDateEOD = CDate(date_obs)
                                    End If
                                End If


                                ' Equal close and adjusted close would divide by zero, so
                                ' Differenza is 0 then. Example: close 10, adjusted 0.5 gives 10 /
                                ' 9.5 = 1.0526, times 100 = 105.26, minus 100 = 5.26.
                                If Val(close) - Val(yahooadjclose) = 0 Then
                                    val_EODNext = 0
                                Else
                                    val_EODNext = (Val(close) / (Val(close) - Val(yahooadjclose)) * 100) - 100
                                End If
                                ' The order matters: open is filled from close first, so a row
                                ' with open, low and high all zero ends with all three equal to
                                ' close.
                                If Val(open) = 0 Then open = close
                                If Val(low) = 0 Then low = open
                                If Val(high) = 0 Then high = open

                                ' VERIFICO SE ESISTE GIA' IL VALORE DEL GIORNO:
                                contatore = 0
                                myCMD2 = New OleDb.OleDbCommand()
                                myCMD2.Connection = DBConnessione2
                                myCMD2.CommandType = CommandType.Text

                                ' Unlike the Titoli queries, the Valori statements are built as
                                ' SQL text: SetParSQL receives the %n/%d template plus the values
                                ' in marker order, and cmdsql then becomes the command text.
                                cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, RNtitolo, sDateEOD)
                                myCMD2.CommandText = cmdsql
                                myDA2 = New OleDb.OleDbDataAdapter()
                                myDA2.SelectCommand = myCMD2
                                myDS2 = New DataSet()
                                myDA2.Fill(myDS2)
                                If myDS2.Tables(0).Rows.Count > 0 Then
                                    ' The found Valori RN is kept so the UPDATE below targets that
                                    ' exact row.
                                    contatore = myDS2.Tables(0).Rows(0).Item(0)
                                End If
                                myDS2 = Nothing
                                myDA2 = Nothing
                                myCMD2 = Nothing

                                ' No row exists for this title and date yet, so a new one is
                                ' added.
                                If contatore = 0 Then
                                    cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                    ' Values follow the column order: title, date, open, low,
                                    ' high, close, volume, percentage.
                                    SetParSQL(cmdsql, RNtitolo, sDateEOD, Val(open), Val(low), Val(high), Val(close), Val(volume), val_EODNext)
                                    myCMD2 = New OleDb.OleDbCommand()
                                    With myCMD2
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    myCMD2 = Nothing
                                ElseIf contatore <> 0 Then

                                    ' An existing day is overwritten in place and keeps its RN,
                                    ' title and date. Importing the same file again with parsed
                                    ' dates therefore updates rows rather than duplicating them.
                                    cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                    SetParSQL(cmdsql, Val(open), Val(low), Val(high), Val(close), Val(volume), val_EODNext, contatore)
                                    myCMD2 = New OleDb.OleDbCommand()
                                    With myCMD2
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    myCMD2 = Nothing

                                End If
                            End If

                        End If
                        ' This runs for every row read without an exception, including skipped
                        ' ones, each time adding 100 / NumTitoliEOD.
                        Call ValBarraAvanzamento(100 / NumTitoliEOD)

                    Catch ex As MalformedLineException
                        ' ex.Message is joined straight before "is not valid". After the box
                        ' closes, the loop moves on to the next line.
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using
        Next
    End Sub


End Module
