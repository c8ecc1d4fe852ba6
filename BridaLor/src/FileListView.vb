''' <summary>
''' A ListView that shows the securities found in a MetaStock data folder and, when an item is
''' activated, either reports the chosen ticker or imports the selected securities into the Titoli
''' and Valori tables over DBConnessione2. ShowFiles must run first: it stores the folder in
''' strDirectory and fills the rows, and OnItemActivate later reads those same rows by column
''' position and builds file paths from the stored folder. The import writes a security row first,
''' then its daily price rows keyed by that row's RN. Both paths end by disposing the parent
''' container, so the view is used once per display.
''' </summary>
Friend Class FileListView
    Inherits System.Windows.Forms.ListView
    ''' <summary>
    ''' Folder passed to the last ShowFiles call; OnItemActivate builds the F&lt;number&gt;.dat or
    ''' .mwd path from it, so activating before ShowFiles gives a path with no folder.
    ''' </summary>
    Dim strDirectory As String
    ''' <summary>
    ''' Rebuilt on every ShowFiles call and holds the MetaStockSecurity reader under the folder path
    ''' as its key.
    ''' </summary>
    Dim MSCollection As Collection

    Public Sub New()
        MyBase.New()
        '
        ' Set View to "Details"
        '
        Me.View = View.Details
        ' One ImageList serves as both the small and the large image list. ShowFiles gives every
        ' row image index 0, the first image added here.
        Dim SmallImage As New ImageList
        '
        ' CREATE ADD A SMALL Images
        '
        With SmallImage.Images
            .Add(My.Resources.GraficoJC1)
            .Add(My.Resources.Metastock1)
        End With
        '
        ' Create and add Large Images
        '
        Me.SmallImageList = SmallImage
        Me.LargeImageList = SmallImage
        Me.AllowColumnReorder = True
        '
        ' CREATE AND ADD COLUMN HEADERS TO LISTVIEW
        '
        'CREATE COLUMN HEADERS
        With Me.Columns
            ' The column order must match the order in which ShowFiles adds subitems and the
            ' indices OnItemActivate reads: 0 name, 1 ticker, 2 first date, 3 last date, 4 file
            ' number. Dragging a column to a new place changes only its display position, not
            ' these indices.
            .Add("Nome", 355, HorizontalAlignment.Left)
            .Add("Ticker", 100, HorizontalAlignment.Left)
            .Add("Prima Data", 75, HorizontalAlignment.Left)
            .Add("Ultima Data", 75, HorizontalAlignment.Left)
            .Add("File", 60, HorizontalAlignment.Left)
        End With

    End Sub

    ''' <summary>
    ''' Runs when the user activates the selection. It has two modes chosen by the global fscegliMS.
    ''' In pick mode it only records a ticker. Otherwise, for each selected row, it finds or creates
    ''' the Titoli row, optionally refreshes its description, and, when definitions-only import is
    ''' off, loads the MetaStock file into Valori.
    ''' </summary>
    Protected Overrides Sub OnItemActivate(ByVal ea As System.EventArgs)
        ' Any runtime error makes execution continue at the next statement. A failed date
        ' conversion, query or file read therefore does not end the loop over items, and the
        ' insert below checks Err.Number for this reason.
        On Error Resume Next
        MyBase.OnItemActivate(ea)

        Dim lngTPunt As Long
        Dim sngDiff As Single
        Dim ObjdadtaAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim ObjcmdSelect As System.Data.OleDb.OleDbCommand
        Dim ObjdataSet As System.Data.DataSet

        Dim datainizio As Object
        Dim datafine As Object
        Dim i As Integer
        Dim ii As Integer
        Dim flag1 As Integer
        Dim tlastnu As Integer
        Dim tnumber2 As Long

        ' In pick mode the ticker of the first selected row goes to tkscegliMS and nothing is
        ' written to the database. tnumber2 keeps its default of 0, so rntitolo is set to 0 at the
        ' end.
        If fscegliMS = 2 Then
            Dim itm As ListViewItem
            For Each itm In Me.SelectedItems
                tkscegliMS = itm.SubItems(1).Text
                Exit For
            Next
        Else
            ' Paired with CursorOn near the end of the method. Both modes reach that call.
            CursorOff("Importazione dei Titoli Metastock selezionati ...")
            Dim itm As ListViewItem
            For Each itm In Me.SelectedItems
                Dim msnome, mstick, msfile, msvy2, mstspstr As String
                Dim msan As Integer
                Dim ms3sco As String
                msnome = itm.SubItems(0).Text
                mstick = itm.SubItems(1).Text
                ' The dates come back from the dd/MM/yy text that ShowFiles wrote. The file number
                ' in column 4 selects the F<number> data file.
                datainizio = CType(itm.SubItems(2).Text, Date)
                datafine = CType(itm.SubItems(3).Text, Date)
                msan = CType(itm.SubItems(4).Text, Integer)

                ' Maps the configured folder to the Tipo value stored for the security, after
                ' trimming and upper-casing, so " forex " matches "FOREX" and gives "VALUTE". Any
                ' folder not listed falls to "TITOLI".
                Select Case Trim(UCase(PreferenzeGenerali.MetastockCartellaTitoli))
                    Case "AMERICA"
                        ms3sco = "TITOLI"
                    Case "ASIA"
                        ms3sco = "TITOLI"
                    Case "BLUECHIP"
                        ms3sco = "TITOLI"
                    Case "CRIPTOVALUTE"
                        ms3sco = "VALUTE"
                    Case "ETF"
                        ms3sco = "ETF"
                    Case "EUROMOT"
                        ms3sco = "OBBLIGAZIONI"
                    Case "EUROPA"
                        ms3sco = "TITOLI"
                    Case "EUROTLX"
                        ms3sco = "OBBLIGAZIONI"
                    Case "EXTRAMOT"
                        ms3sco = "OBBLIGAZIONI"
                    Case "FONDI"
                        ms3sco = "FONDI"
                    Case "FOREX"
                        ms3sco = "VALUTE"
                    Case "FUTURES"
                        ms3sco = "FUTURES"
                    Case "INDEX"
                        ms3sco = "INDICI"
                    Case "LISTINO"
                        ms3sco = "TITOLI"
                    Case "OBB"
                        ms3sco = "OBBLIGAZIONI"
                    Case "OBC"
                        ms3sco = "OBBLIGAZIONI"
                    Case "OTS"
                        ms3sco = "OBBLIGAZIONI"
                    Case "SICAV A-F"
                        ms3sco = "FONDI"
                    Case "SICAV G-M"
                        ms3sco = "FONDI"
                    Case "SICAV N-Z"
                        ms3sco = "FONDI"
                    Case Else
                        ms3sco = "TITOLI"
                End Select

                ' The folder name is kept with its original casing and stored as Paniere.
                mstspstr = PreferenzeGenerali.MetastockCartellaTitoli
                ' With definitions import on, the row records the data file path and a -1 flag,
                ' and the price-loading block further down is skipped. With it off, the path is a
                ' single space and the flag is 0. For msan 12 the path is the folder plus
                ' "\F12.dat". For msan 300 it is the folder plus "\F300.mwd". Trim removes the
                ' leading space that Str puts before positive numbers.
                If PreferenzeGenerali.MetastockImportaDefinizioni <> 0 Then
                    If msan < 256 Then
                        msfile = strDirectory & "\F" & Trim(Str(msan)) & ".dat"
                    Else
                        msfile = strDirectory & "\F" & Trim(Str(msan)) & ".mwd"
                    End If
                    ' flag1 is written to TipoMetastock by the insert and update below. Only after
                    ' those writes is it reused as the split-check result, so the two uses must
                    ' stay in this order.
                    flag1 = -1
                Else
                    msfile = " "
                    flag1 = 0
                End If

                ' Reset for each item so that an RN found for the previous item is not applied to
                ' this one.
                tnumber2 = 0

                ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                With ObjcmdSelect
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                End With
                ' OleDb binds "?" markers by position, so the parameter name given to AddWithValue
                ' does not affect the match.
                cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "

                ObjcmdSelect.CommandText = cmdsql
                ObjcmdSelect.Parameters.AddWithValue("@Ticker1", Trim(ClearNPC(mstick)))

                ObjdadtaAdapter = New System.Data.OleDb.OleDbDataAdapter
                ObjdadtaAdapter.SelectCommand = ObjcmdSelect

                ObjdataSet = New DataSet
                ObjdadtaAdapter.Fill(ObjdataSet)
                If ObjdataSet.Tables(0).Rows.Count > 0 Then
                    tnumber2 = ObjdataSet.Tables(0).Rows(0).Item(0)
                    ' rnprimotitolo keeps the first RN it receives while it is 0, so later items
                    ' leave it unchanged.
                    If rnprimotitolo = 0 Then
                        rnprimotitolo = tnumber2
                    End If
                End If
                ObjdataSet = Nothing
                ObjdadtaAdapter = Nothing
                ObjcmdSelect = Nothing

                ' No matching Ticker1 was found, so a new security row is created.
                If tnumber2 = 0 Then
                    ' Ticker3 gets the cleaned ticker with ".MI" appended, for example "ABC"
                    ' becomes "ABC.MI".
                    msvy2 = Trim(ClearPercent(ClearNPC(mstick))) & ".MI"

                    cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, TipoMetastock, FileMetastock, Ticker3) " & _
                             "VALUES (%s, %s, %s, %s, %b, %s, %s) "
                    ' The values follow the order of the % markers in cmdsql: names and text as
                    ' %s, the flag as %b. The resulting cmdsql becomes the command text.
                    SetParSQL(cmdsql, Trim(ClearPercent(ClearNPC(msnome))), ms3sco, mstspstr, Trim(ClearPercent(ClearNPC(mstick))), flag1, msfile, msvy2)

                    ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                    With ObjcmdSelect
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        'esegue la query senza restituire dati
                        Err.Clear()
                        ' Err was cleared just before this call, so Err.Number afterwards reflects
                        ' only this insert. The RN lookup and the default setup run only when the
                        ' insert raised no error.
                        .ExecuteNonQuery()
                    End With
                    ObjcmdSelect = Nothing
                    If Err.Number = 0 Then

                    ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                    With ObjcmdSelect
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                    End With
                    ' The highest RN in Titoli is taken as the key of the row just inserted.
                    cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"

                    ObjcmdSelect.CommandText = cmdsql

                    ObjdadtaAdapter = New System.Data.OleDb.OleDbDataAdapter
                    ObjdadtaAdapter.SelectCommand = ObjcmdSelect

                    ObjdataSet = New DataSet
                    ObjdadtaAdapter.Fill(ObjdataSet)
                    If ObjdataSet.Tables(0).Rows.Count > 0 Then
                        tnumber2 = ObjdataSet.Tables(0).Rows(0).Item(0)
                        If rnprimotitolo = 0 Then
                            rnprimotitolo = tnumber2
                        End If
                    End If
                    ObjdataSet = Nothing
                    ObjdadtaAdapter = Nothing
                    ObjcmdSelect = Nothing

                    'aggiunge i default al titolo creato
                    UpdateDefaultTitoli(tnumber2)
                    End If
                    fscegli = 0
                End If

                ' When description import is on, an existing or just-created row is overwritten
                ' with the current name, type, folder, flag and file path.
                If ((tnumber2 <> 0) And (PreferenzeGenerali.MetastockImportDescrizione <> 0)) Then
                    'aggiorna
                    cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s " & _
                             "WHERE RN=%n "
                    SetParSQL(cmdsql, CheckBlankSQL(Trim(ClearPercent(ClearNPC(msnome)))), ms3sco, mstspstr, flag1, msfile, tnumber2)

                    ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                    With ObjcmdSelect
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        'esegue la query senza restituire dati
                        .ExecuteNonQuery()
                    End With
                    ObjcmdSelect = Nothing
                    fscegli = 0
                End If

                ' Price data is loaded only when a security row exists and definitions-only import
                ' is off.
                If ((tnumber2 <> 0) And (PreferenzeGenerali.MetastockImportaDefinizioni = 0)) Then
                    frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(msnome)
                    System.Windows.Forms.Application.DoEvents()
                    ' The same rule as above applies: file numbers below 256 read the .dat file
                    ' and the rest read the .mwd file. The return value is used as one past the
                    ' last filled index of MSDati2, whose records start at index 1.
                    If msan < 256 Then
                        'carica il file titolo da prendere in considerazione
                        tlastnu = MMS2Mom.LeggiDatiMS(strDirectory & "\F" & Trim(Str(msan)) & ".dat", 7, "D", 0)
                    Else
                        'carica il file titolo da prendere in considerazione
                        tlastnu = MMS2Mom.LeggiDatiMS(strDirectory & "\F" & Trim(Str(msan)) & ".mwd", 7, "D", 0)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    'esamina tutti i dati letti
                    If tlastnu <> 0 Then
                        ' Split check. The close of the first loaded record, MSDati2(1), is
                        ' compared with the Chiusura already stored for that date. A difference,
                        ' or no stored row, sets flag1 to -1 and forces a full reload. A match
                        ' sets it to 0.
                        If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit <> 0 Then
                            'verifica se il dato precendete è uguale nella chiusura a quello appena caricato
                            'richiama il titolo in Memoria
                            If IsDate(MMS2Mom.MSDati2(1).Data) Then
                                lngTPunt = 0
                                ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                With ObjcmdSelect
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                End With
                                cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, tnumber2, MMS2Mom.MSDati2(1).Data)
                                ObjcmdSelect.CommandText = cmdsql
                                ObjdadtaAdapter = New System.Data.OleDb.OleDbDataAdapter
                                ObjdadtaAdapter.SelectCommand = ObjcmdSelect
                                ObjdataSet = New DataSet
                                ObjdadtaAdapter.Fill(ObjdataSet)
                                If ObjdataSet.Tables(0).Rows.Count > 0 Then
                                    ' Both closes are formatted to three decimals before
                                    ' comparing, so 10.0004 and 10.0001 both become "10.000" and
                                    ' count as equal.
                                    If Format(ObjdataSet.Tables(0).Rows(0).Item(1), "0.000") <> Format(MMS2Mom.MSDati2(1).close, "0.000") Then
                                        flag1 = -1
                                    Else
                                        flag1 = 0
                                    End If
                                Else
                                    flag1 = -1
                                End If
                                ObjdataSet = Nothing
                                ObjdadtaAdapter = Nothing
                                ObjcmdSelect = Nothing
                            Else
                                flag1 = 0
                            End If
                        Else
                            flag1 = 0
                        End If
                        ' All records are processed when recent-only import is off or the split
                        ' check asked for a full reload. Otherwise only the configured number of
                        ' recent days is processed.
                        If PreferenzeGenerali.MetastockImportaDatiRecenti = 0 Or flag1 <> 0 Then
                            For i = 1 To tlastnu - 1
                                System.Windows.Forms.Application.DoEvents()
                                ' stopaggstor is polled on every record, and a nonzero value ends
                                ' this loop early. Only this full loop checks it; the recent-days
                                ' loop below does not.
                                If stopaggstor <> 0 Then
                                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                    Exit For
                                End If
                                If IsDate(MMS2Mom.MSDati2(i).Data) Then
                                    'verifica se ci sono altri dati uguali
                                    lngTPunt = 0
                                    ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                    With ObjcmdSelect
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                    End With
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    SetParSQL(cmdsql, tnumber2, MMS2Mom.MSDati2(i).Data)
                                    ObjcmdSelect.CommandText = cmdsql
                                    ObjdadtaAdapter = New System.Data.OleDb.OleDbDataAdapter
                                    ObjdadtaAdapter.SelectCommand = ObjcmdSelect
                                    ObjdataSet = New DataSet
                                    ObjdadtaAdapter.Fill(ObjdataSet)
                                    ' If a row already exists for this security and date, its RN
                                    ' and stored Differenza are kept. The update branch then
                                    ' reuses that Differenza when no new value can be computed.
                                    If ObjdataSet.Tables(0).Rows.Count > 0 Then
                                        lngTPunt = ObjdataSet.Tables(0).Rows(0).Item(0)
                                        sngDiff = ObjdataSet.Tables(0).Rows(0).Item(1)
                                    End If
                                    ObjdataSet = Nothing
                                    ObjdadtaAdapter = Nothing
                                    ObjcmdSelect = Nothing
                                    If lngTPunt = 0 Then
                                        ' The first record has no predecessor, and a zero previous
                                        ' close would divide by zero. In both cases a new row gets
                                        ' a Differenza of 0.
                                        If i = 1 Then
                                            sngDiff = 0
                                        Else
                                            If MMS2Mom.MSDati2(i - 1).close = 0 Then
                                                sngDiff = 0
                                            Else
                                                ' Differenza is the percentage change from the
                                                ' previous close. For example, a close of 102 after
                                                ' 100 gives (102/100*100)-100, which is 2.
                                                sngDiff = ((MMS2Mom.MSDati2(i).close / MMS2Mom.MSDati2(i - 1).close) * 100) - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                                 "VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        SetParSQL(cmdsql, tnumber2, MMS2Mom.MSDati2(i).Data, _
                                                           MMS2Mom.MSDati2(i).Open, MMS2Mom.MSDati2(i).low, MMS2Mom.MSDati2(i).high, MMS2Mom.MSDati2(i).close, _
                                                           MMS2Mom.MSDati2(i).Volume, sngDiff)
                                        ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                        With ObjcmdSelect
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            'esegue la query senza restituire dati
                                            .ExecuteNonQuery()
                                        End With
                                        ObjcmdSelect = Nothing
                                    Else
                                        If lngTPunt <> 0 Then
                                            'aggiorna
                                            If i = 1 Then
                                            Else
                                                ' For an existing row, Differenza is recomputed only
                                                ' when a previous nonzero close exists. Otherwise
                                                ' the value read from the table is written back
                                                ' unchanged.
                                                If MMS2Mom.MSDati2(i - 1).close = 0 Then
                                                Else
                                                    sngDiff = ((MMS2Mom.MSDati2(i).close / MMS2Mom.MSDati2(i - 1).close) * 100) - 100
                                                End If
                                            End If
                                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n " & _
                                                     "WHERE RN=%n "
                                            SetParSQL(cmdsql, MMS2Mom.MSDati2(i).Open, MMS2Mom.MSDati2(i).low, MMS2Mom.MSDati2(i).high, MMS2Mom.MSDati2(i).close, _
                                                       MMS2Mom.MSDati2(i).Volume, sngDiff, lngTPunt)
                                            ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                            With ObjcmdSelect
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                'esegue la query senza restituire dati
                                                .ExecuteNonQuery()
                                            End With
                                            ObjcmdSelect = Nothing
                                        End If
                                    End If
                                End If
                            Next
                        Else
                            ' Picks the start index of the recent window. With tlastnu 501 and 20
                            ' days, 20 < 500, so the loop runs from 480 to 500, which is 21
                            ' records. With 600 days it starts at 1 and covers everything.
                            If PreferenzeGenerali.MetastockImportaDatiRecentiGiornate < ((tlastnu - 1)) Then
                                ii = ((tlastnu - 1) - PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                            Else
                                ii = 1
                            End If
                            ' Each record is inserted or updated exactly as in the full loop,
                            ' using the same Differenza rules.
                            For i = ii To tlastnu - 1
                                'verifica se il dato e' un dato giornaliero
                                If IsDate(MMS2Mom.MSDati2(i).Data) Then
                                    'verifica se ci sono altri dati uguali
                                    lngTPunt = 0
                                    ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                    With ObjcmdSelect
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                    End With
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    SetParSQL(cmdsql, tnumber2, MMS2Mom.MSDati2(i).Data)
                                    ObjcmdSelect.CommandText = cmdsql
                                    ObjdadtaAdapter = New System.Data.OleDb.OleDbDataAdapter
                                    ObjdadtaAdapter.SelectCommand = ObjcmdSelect
                                    ObjdataSet = New DataSet
                                    ObjdadtaAdapter.Fill(ObjdataSet)
                                    If ObjdataSet.Tables(0).Rows.Count > 0 Then
                                        lngTPunt = ObjdataSet.Tables(0).Rows(0).Item(0)
                                        sngDiff = ObjdataSet.Tables(0).Rows(0).Item(1)
                                    End If
                                    ObjdataSet = Nothing
                                    ObjdadtaAdapter = Nothing
                                    ObjcmdSelect = Nothing
                                    If lngTPunt = 0 Then
                                        If i = 1 Then
                                            sngDiff = 0
                                        Else
                                            If MMS2Mom.MSDati2(i - 1).close = 0 Then
                                                sngDiff = 0
                                            Else
                                                sngDiff = ((MMS2Mom.MSDati2(i).close / MMS2Mom.MSDati2(i - 1).close) * 100) - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                                 "VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        SetParSQL(cmdsql, tnumber2, MMS2Mom.MSDati2(i).Data, _
                                                           MMS2Mom.MSDati2(i).Open, MMS2Mom.MSDati2(i).low, MMS2Mom.MSDati2(i).high, MMS2Mom.MSDati2(i).close, _
                                                           MMS2Mom.MSDati2(i).Volume, sngDiff)
                                        ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                        With ObjcmdSelect
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            'esegue la query senza restituire dati
                                            .ExecuteNonQuery()
                                        End With
                                        ObjcmdSelect = Nothing
                                    Else
                                        If lngTPunt <> 0 Then
                                            'aggiorna
                                            If i = 1 Then
                                            Else
                                                If MMS2Mom.MSDati2(i - 1).close = 0 Then
                                                Else
                                                    sngDiff = ((MMS2Mom.MSDati2(i).close / MMS2Mom.MSDati2(i - 1).close) * 100) - 100
                                                End If
                                            End If
                                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n " & _
                                                     "WHERE RN=%n "
                                            SetParSQL(cmdsql, MMS2Mom.MSDati2(i).Open, MMS2Mom.MSDati2(i).low, MMS2Mom.MSDati2(i).high, MMS2Mom.MSDati2(i).close, _
                                                       MMS2Mom.MSDati2(i).Volume, sngDiff, lngTPunt)
                                            ObjcmdSelect = New System.Data.OleDb.OleDbCommand
                                            With ObjcmdSelect
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                'esegue la query senza restituire dati
                                                .ExecuteNonQuery()
                                            End With
                                            ObjcmdSelect = Nothing
                                        End If
                                    End If
                                End If
                            Next
                        End If

                    End If
                End If

                ' The completion message is shown only when prices were loaded, that is, when
                ' definitions-only import is off.
                If PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                    frmMain.ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
                End If
                ' The interrupt control is hidden and stopaggstor is cleared after each item, so a
                ' stop request ends only the loading of the current item's prices. The next
                ' selected item still runs.
                frmMain.Interrompi.Visible = False
                stopaggstor = 0

            Next
        End If

        ' After the loop, tnumber2 holds the RN of the last item processed, or 0 in pick mode.
        rntitolo = tnumber2

        Cursor.Current = Cursors.Default
        CursorOn()
        ' Disposing the parent container also disposes this list, so the view closes after
        ' activation in both modes.
        Me.Parent.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the securities list from the MetaStock folder and shows one row per security. It also
    ''' stores the folder that OnItemActivate later uses to locate the data files.
    ''' </summary>
    Public Sub ShowFiles(ByVal strDirectory As String)

        ' The parameter has the same name as the field, so Me is needed to assign the field.
        Me.strDirectory = strDirectory

        ' A new collection replaces the one from any previous call, and the old rows are cleared.
        ' The view therefore shows only the folder passed in.
        MSCollection = New Collection
        System.Windows.Forms.Application.DoEvents()

        Me.Items.Clear()
        System.Windows.Forms.Application.DoEvents()
        'crea una nuova istanza
        Dim MySeCollection As New MetaStockFL.MetaStockSecurity
        Dim MSSecCounter As Integer
        System.Windows.Forms.Application.DoEvents()
        With MySeCollection
            'setta le proprità della classe necessarie per eseguire la query
            .AddPath(strDirectory)

            System.Windows.Forms.Application.DoEvents()
            'collection sull'oggetto passandogli il path del MetaStock
            MSCollection.Add(MySeCollection, strDirectory)
            System.Windows.Forms.Application.DoEvents()
            'mostra solo i nomi e i simboli
            .SymbolsOnly = True

            'execute query in the MetaStock ReadData method
            .ReadData()

            'MS count
            MSSecCounter = .MSArray.Count
        End With
        Dim ms As MetaStockFL.MetaStockFLData
        For Each ms In MySeCollection.MSArray
            'define the LIstView Items that will be added to the view
            Dim msls As New ListViewItem(Trim(ms.Info.Name))
            msls.ImageIndex = 0 'Imposta il primo percorso all'interno del MyImageList.Images a 0 che corrisponde alla prima immagine da caricare
            msls.SubItems.Add(Trim(ms.Info.Symbol))
            ' Dates are written as dd/MM/yy. OnItemActivate converts these strings back to dates,
            ' so changing this format changes what that conversion receives.
            msls.SubItems.Add(Format(ms.Info.FirstDate, "dd/MM/yy"))
            msls.SubItems.Add(Format(ms.Info.LastDate, "dd/MM/yy"))
            ' The file number is stored as text in column 4. OnItemActivate converts it to an
            ' integer and uses it to build the F<number> file name.
            msls.SubItems.Add(ms.Info.FileNumber.ToString)
            Me.Items.Add(msls)
        Next

        Me.AllowColumnReorder = True
        ' With no custom sorter, the ListView sorts rows by item text, which is the security name
        ' in column 0.
        Me.Sorting = SortOrder.Ascending
        Me.Sort()

    End Sub

End Class
