' Keeps the column layout of the Titoli table in line with the program's needs, and loads price
' rows from an Excel worksheet into Valori. TestDBDATIFields counts the columns of Titoli and adds
' groups of columns with ALTER TABLE, one group per step. Each step counts again, so a table can
' climb through several steps in a single call. EseguiAggiornaDaExcel reads the sheet named in
' PreferenzeGenerali, finds each row's ticker in Titoli, then inserts or updates the Valori row
' for that title and date. The column positions it uses come from ExcelCol2Pos. Both database
' routines share DBConnessione2 and the module-level cmdsql, and all three run with errors
' resumed.
Imports System.Data.OleDb
Imports Ionic.Zip

Partial Module MMain

    ''' <summary>
    ''' Brings Titoli up to the newest column layout by adding missing columns in steps, with the
    ''' column count deciding which step applies. A table with 70 columns goes through every step in
    ''' one call: 70 becomes 75, then 77, 93, 100, 106 and finally 108. Errors are resumed, so a
    ''' failing ALTER does not stop the later steps. The ALTERs run through ExecuteNonQuery, so
    ''' DBConnessione2 must already be open.
    ''' </summary>
    Public Sub TestDBDATIFields()
        On Error Resume Next

        Dim adapter As OleDbDataAdapter
        Dim selectCMD As OleDbCommand
        Dim DS As DataSet

        'verifica nuovi campi in tabella titoli 29-09-2010
        Dim bNecessitaAggiorntamento As Integer
        ' Only the first step reads numcampi. It holds the count seen when that count was not 75,
        ' and it picks which columns that step still has to add.
        Dim numcampi As Integer
        numcampi = 0

        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' TOP 1 keeps the read small. Only the columns of the filled table are used here, not
            ' its rows.
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' bNecessitaAggiorntamento holds -1 or 0, which the If below reads as True or False. A
        ' count of 75 means this step's five columns are already in place.
        If DS.Tables(0).Columns.Count <> 75 Then
            bNecessitaAggiorntamento = -1
            numcampi = DS.Tables(0).Columns.Count
        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing


        If bNecessitaAggiorntamento Then
            ' From 70 columns all five are added (70 + 5 = 75). From 72 the two Metastock columns
            ' are taken as present and only the three TSL columns are added (72 + 3 = 75). Any
            ' other count that is not 75 adds nothing at this step.
            If numcampi = 70 Then
                cmdsql = "ALTER TABLE Titoli ADD COLUMN TipoMetastock BIT "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN FileMetastock TEXT(255) "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN AllarmeTSL BIT "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN TSLSoglia SINGLE "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN TSLNumGG INTEGER "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

            ElseIf numcampi = 72 Then
                ' The same three ALTERs as the last three in the 70-column branch, so both
                ' branches end at 75 columns.
                cmdsql = "ALTER TABLE Titoli ADD COLUMN AllarmeTSL BIT "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN TSLSoglia SINGLE "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

                cmdsql = "ALTER TABLE Titoli ADD COLUMN TSLNumGG INTEGER "
                selectCMD = New OleDbCommand
                With selectCMD
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                selectCMD = Nothing

            End If
        End If


        'verifica nuovi campi in tabella titoli 30-09-2010
        numcampi = 0

        ' Counts again, so that columns added by the step above are included before this step's
        ' test.
        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' Any count other than 77 runs both ALTERs, not just 75. From 75 they give 75 + 2 = 77,
        ' the count the next step tests for.
        If DS.Tables(0).Columns.Count <> 77 Then
            bNecessitaAggiorntamento = -1

            ' ALTERs that cannot be applied raise errors, which are resumed, and the next
            ' statement runs.
            cmdsql = "ALTER TABLE Titoli ADD COLUMN GGBaseDEMA INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN GGBaseSMA INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing
        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing

        'verifica nuovi campi in tabella titoli 11-10-2010
        numcampi = 0

        ' Counts again after the DEMA/SMA step.
        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' Any count other than 93 runs the sixteen ALTERs below. From 77 they give 77 + 16 = 93,
        ' which the next step matches exactly.
        If DS.Tables(0).Columns.Count <> 93 Then
            bNecessitaAggiorntamento = -1

            cmdsql = "ALTER TABLE Titoli ADD COLUMN TickerIsin TEXT(15) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN TickerTDM TEXT(15) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN TickerReuter TEXT(15) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN TickerBloomberg TEXT(15) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Valuta TEXT(5) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN RNValuta INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Benchmark TEXT(60) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN RNBenchmark INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN CalcolaFR BIT "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN GGForzaRelativa INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Mercato TEXT(5) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Emittente TEXT(40) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN AssetClass TEXT(30) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Categoria TEXT(50) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Scadenza DATE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN LottoMin INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing

        'verifica nuovi campi in tabella titoli 29-09-2011
        numcampi = 0

        ' From this step on, each test needs an exact count, so a table only moves forward when it
        ' stands at the count the step before left.
        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' Exactly 93 columns run the seven ALTERs below: 93 + 7 = 100.
        If DS.Tables(0).Columns.Count = 93 Then
            bNecessitaAggiorntamento = -1
            cmdsql = "ALTER TABLE Titoli ADD COLUMN Cedola SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Rendimento SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Rating TEXT(15) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN Paese TEXT(5) "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN GGBaseCMO INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN GGMediaCMO INTEGER "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN CalcolaDema BIT "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing

        'verifica nuovi campi in tabella titoli 02-12-2011
        numcampi = 0

        ' Counts again so that the seven columns just added are included.
        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' Exactly 100 columns run the six DEMA ALTERs: 100 + 6 = 106.
        If DS.Tables(0).Columns.Count = 100 Then
            bNecessitaAggiorntamento = -1
            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaSL SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaTRSL SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaPercMin SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaPercDelta SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaPercSupSma SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

            cmdsql = "ALTER TABLE Titoli ADD COLUMN DemaPercLiquid SINGLE "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing

        'verifica nuovi campi in tabella titoli 14-09-2012
        numcampi = 0

        ' Last step; it starts from the count the DEMA step left.
        selectCMD = New OleDbCommand
        With selectCMD
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT TOP 1 * FROM Titoli "
        End With
        adapter = New OleDbDataAdapter()
        adapter.SelectCommand = selectCMD
        DS = New DataSet
        adapter.Fill(DS)
        ' Exactly 106 columns add the two TSVol columns, for 108 in all. No step in this routine
        ' tests for 108.
        If DS.Tables(0).Columns.Count = 106 Then
            bNecessitaAggiorntamento = -1
            cmdsql = "ALTER TABLE Titoli ADD COLUMN AttivazioneTSVol BIT "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing
            cmdsql = "ALTER TABLE Titoli ADD COLUMN AllarmeTSVol BIT "
            selectCMD = New OleDbCommand
            With selectCMD
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            selectCMD = Nothing

        Else
            bNecessitaAggiorntamento = 0
        End If
        DS = Nothing
        adapter = Nothing
        selectCMD = Nothing

    End Sub

    ''' <summary>
    ''' Reads every row of the configured sheet and writes its price data into Valori for the
    ''' matching title. A row whose ticker is found but has no Valori row for its date gets an
    ''' INSERT; a row that already has one gets an UPDATE by RN. Progress goes to frmMain's bar and
    ''' status label. The first row with an empty ticker cell ends the import.
    ''' </summary>
    Public Sub EseguiAggiornaDaExcel()

        Dim DBExcel As OleDbConnection
        Dim adapter As OleDbDataAdapter
        Dim DSExcel As New DataSet
        Dim DSDB As DataSet
        Dim DRExcel As DataRow
        Dim selectCMD As OleDbCommand
        Dim vTab As OleDbDataAdapter
        Dim bValeVariaz As Boolean
        Dim bTitoloTrovato As Boolean
        Dim sErrore As String = " "

        ' With errors resumed, a cell that cannot be converted leaves its variable at the value
        ' set at the top of the loop. A bad close cell stays 0, so the row is skipped, and a bad
        ' date cell stays Now. The close and the cursor reset at the end are still reached after a
        ' failing row. A workbook that cannot be read, or a row that cannot be written, leaves its
        ' error on the status bar at the end: a message box would come back at each tick.
        On Error Resume Next

        ' AppStarting is set here, and the cursor goes back to Default at the very end, which is
        ' reached even after errors.
        frmMain.Cursor = Cursors.AppStarting
        frmMain.pbar1.Value = 0
        frmMain.ToolStripStatusLabel.Text = "Aggiornamento RT da File Excel ..."

        ' The workbook path comes from PreferenzeGenerali and is opened with the Jet 4.0 provider
        ' as an Excel 8.0 file.
        DBExcel = New OleDbConnection( _
                    "provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "data source=" & PreferenzeGenerali.ExcelFilePerAggiornamento & ";" & _
                    "Extended Properties=Excel 8.0;")


        ' A Jet sheet name takes a trailing "$" inside brackets. The configured name is trimmed
        ' first, so stray spaces do not break the select.
        adapter = New OleDbDataAdapter( _
           "select * from [" & Trim(PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento) & "$]", DBExcel)

        ' Clearing Err here lets the test after Fill catch a failure in either Open or Fill.
        Err.Clear()
        DBExcel.Open()

        DSExcel = New DataSet
        adapter.Fill(DSExcel)
        ' Only this message and the last per-row error are kept. Each new one overwrites sErrore,
        ' and its starting value of " " shows as a blank label when nothing failed.
        If Err.Number <> 0 Then sErrore = "Errore nella lettura del File Excel: " & Err.Description

        ' With no data rows, nothing is written and only the close and the status update run.
        If DSExcel.Tables(0).Rows.Count > 0 Then
            'db exports to data table 
            For Each DRExcel In DSExcel.Tables(0).Rows
                Dim CTicker As String
                Dim vTicker As Long
                Dim CCLose As Single
                Dim CDat As Object
                Dim CDiff As Single
                Dim COpen As Single
                Dim CMax As Single
                Dim CMin As Single
                Dim CVolume As Single
                Dim vData As Long

                ' The bar shows the share of rows reached, scaled to 99; for example, with 33 rows
                ' each row moves it 3 and the last one sets 99.
                frmMain.pbar1.Value = CInt(Math.Floor((DSExcel.Tables(0).Rows.IndexOf(DRExcel) + 1) * 99 / DSExcel.Tables(0).Rows.Count))


                CTicker = ""
                CCLose = 0
                CDat = Now
                CDiff = 0
                COpen = 0
                CMin = 0
                CMax = 0
                CVolume = 0

                ' 10000 is what ExcelCol2Pos returns for "<ASSENTE>". Without a ticker column no
                ' row can be matched, so the loop ends before any work.
                If PreferenzeGenerali.ExcelDefColonnaTicker = 10000 Then Exit For
                ' This is Exit For, not a skip: rows after the first blank ticker cell are never
                ' read.
                If ChkDBNull(DRExcel(PreferenzeGenerali.ExcelDefColonnaTicker)) = "" Then Exit For
                ' Column settings are zero-based indexes into the row, as ExcelCol2Pos gives them:
                ' "A" is 0 and "C" is 2.
                CTicker = Trim(DRExcel(PreferenzeGenerali.ExcelDefColonnaTicker))

                If PreferenzeGenerali.ExcelDefColonnaClose = 10000 Then
                    CCLose = 0
                Else
                    ' The cell is converted to Single on assignment. A close of 0, whether absent
                    ' or unconvertible, causes the test below to skip the row.
                    CCLose = DRExcel(PreferenzeGenerali.ExcelDefColonnaClose)
                End If

                If PreferenzeGenerali.ExcelDefColonnaData = 10000 Then
                    CDat = Now
                Else
                    ' Without a date column the row is stamped with Now, which carries the time of
                    ' day as well as the date.
                    CDat = DRExcel(PreferenzeGenerali.ExcelDefColonnaData)
                End If

                If PreferenzeGenerali.ExcelDefColonnaDiff = 10000 Then
                    CDiff = 0
                Else
                    CDiff = DRExcel(PreferenzeGenerali.ExcelDefColonnaDiff)
                End If

                If PreferenzeGenerali.ExcelDefColonnaOpen = 10000 Then
                    COpen = 0
                Else
                    COpen = DRExcel(PreferenzeGenerali.ExcelDefColonnaOpen)
                End If

                If PreferenzeGenerali.ExcelDefColonnaMin = 10000 Then
                    CMin = 0
                Else
                    CMin = DRExcel(PreferenzeGenerali.ExcelDefColonnaMin)
                End If

                If PreferenzeGenerali.ExcelDefColonnaMax = 10000 Then
                    CMax = 0
                Else
                    CMax = DRExcel(PreferenzeGenerali.ExcelDefColonnaMax)
                End If

                If PreferenzeGenerali.ExcelDefColonnaVolume = 10000 Then
                    CVolume = 0
                Else
                    CVolume = DRExcel(PreferenzeGenerali.ExcelDefColonnaVolume)
                End If


                ' Both a ticker and a nonzero close are needed. A row missing either writes
                ' nothing but does not end the loop.
                If CTicker <> "" And CCLose <> 0 Then
                    vTicker = 0
                    selectCMD = New OleDbCommand
                    With selectCMD
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        ' The sheet's ticker is matched against Ticker2 through a parameter, not
                        ' placed into the SQL text. The first RN returned is used.
                        cmdsql = "SELECT RN FROM Titoli WHERE Ticker2=? "
                        .CommandText = cmdsql
                        .Parameters.AddWithValue("@Ticker2", CTicker)
                    End With
                    vTab = New OleDbDataAdapter
                    vTab.SelectCommand = selectCMD
                    DSDB = New DataSet
                    vTab.Fill(DSDB)
                    If DSDB.Tables(0).Rows.Count > 0 Then vTicker = DSDB.Tables(0).Rows(0).Item(0)
                    DSDB = Nothing
                    vTab = Nothing
                    selectCMD = Nothing

                    ' vTicker stays 0 when no title matches, and 0 reads as False. Unknown tickers
                    ' are passed over without any message.
                    If vTicker Then

                        frmMain.ToolStripStatusLabel.Text = "Elaborazione del Titolo: " & CTicker

                        ' Missing or zero open, low and high fall back to the close. A sheet that
                        ' has only closes therefore stores flat bars, with open = low = high =
                        ' close.
                        If COpen = 0 Then COpen = CCLose
                        If CMin = 0 Then CMin = CCLose
                        If CMax = 0 Then CMax = CCLose

                        vData = 0
                        selectCMD = New OleDbCommand
                        With selectCMD
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            ' The statement is passed to SetParSQL with the values in the order of
                            ' its %n and %d markers: title RN first, then the date.
                            cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, vTicker, CDat)
                            .CommandText = cmdsql
                        End With
                        vTab = New OleDbDataAdapter
                        vTab.SelectCommand = selectCMD
                        DSDB = New DataSet
                        vTab.Fill(DSDB)
                        If DSDB.Tables(0).Rows.Count > 0 Then vData = DSDB.Tables(0).Rows(0).Item(0)
                        DSDB = Nothing
                        vTab = Nothing
                        selectCMD = Nothing

                        ' vData is still 0 when no Valori row matched the title and date, so a new
                        ' row is inserted.
                        If vData = 0 Then
                            'inserisce
                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                            ' The values follow the column list order: title, date, open, low,
                            ' high, close, volume, difference.
                            SetParSQL(cmdsql, vTicker, CDat, COpen, CMin, CMax, CCLose, CVolume, CDiff)

                            selectCMD = New OleDbCommand
                            With selectCMD
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                Err.Clear()
                                .ExecuteNonQuery()
                                If Err.Number <> 0 Then sErrore = "Errore nell'aggiornamento del Titolo " & CTicker & ": " & Err.Description
                            End With
                            selectCMD = Nothing

                        ElseIf vData Then
                            'aggiorna
                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                            ' The date and title are left as they are. Only the price fields,
                            ' volume and difference of the matched row are replaced, and the row
                            ' is found by its RN.
                            SetParSQL(cmdsql, COpen, CMin, CMax, CCLose, CVolume, CDiff, vData)

                            selectCMD = New OleDbCommand
                            With selectCMD
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                Err.Clear()
                                .ExecuteNonQuery()
                                If Err.Number <> 0 Then sErrore = "Errore nell'aggiornamento del Titolo " & CTicker & ": " & Err.Description
                            End With
                            selectCMD = Nothing

                        End If
                    End If
                End If

            Next

        End If


        ' The workbook connection is closed here, after the loop, so it stays open for the whole
        ' import.
        DSExcel = Nothing
        adapter = Nothing
        DBExcel.Close()

        ' Shows the last error recorded, or a blank if none, so the user sees the outcome after
        ' the run.
        frmMain.ToolStripStatusLabel.Text = sErrore
        frmMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns a column letter from the settings into the zero-based index EseguiAggiornaDaExcel
    ''' uses, with 10000 marking a column that is absent.
    ''' </summary>
    Public Function ExcelCol2Pos(ByVal strlettera As String) As Integer
        On Error Resume Next
        ExcelCol2Pos = 0
        ' Only this comparison ignores case. "<assente>" also gives 10000.
        If UCase(strlettera) = "<ASSENTE>" Then
            ExcelCol2Pos = 10000
        Else
            ' Only single letters are mapped. "AA", an empty string or any longer text falls to 0,
            ' the same index as column A.
            If Len(strlettera) = 1 Then
                ' Asc values 65 to 90 are "A" to "Z". For example, "D" gives 68 - 65 = 3. A
                ' lower-case "d" has Asc 100, fails this test and also gives 0.
                If Asc(strlettera) > 64 And Asc(strlettera) < 91 Then
                    ExcelCol2Pos = Asc(strlettera) - 65
                Else
                    ExcelCol2Pos = 0
                End If
            Else
                ExcelCol2Pos = 0
            End If
        End If
    End Function


End Module
