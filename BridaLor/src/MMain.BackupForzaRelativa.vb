' Maintains stock data and the program's files: it divides stored chart values by a split factor,
' builds and restores zip backups of the data folder, derives a relative-strength price series for
' flagged titles, and sends startup details to a web page. The database routines share the
' connection DBConnessione2 and the module string cmdsql, which SetParSQL fills with values before
' each command runs. Restoring a backup calls CloseAllConn before extracting and reopens both
' databases afterwards, so it expects nothing else to be using them. The small string helpers
' prepare values for SQL text and URL query strings, and goWebPage fetches the reply that
' insertrec checks.
Option Strict Off
Option Explicit On

Imports Ionic.Zip
Imports System.Net
Imports System.IO

Partial Module MMain

    ''' <summary>
    ''' Divides the three chart values of one title by valsplit, e.g. a split factor of 2 turns
    ''' ValoreP1 = 10 into 5. Rows whose ValoreP1 is 0 are left out by the query. On Error Resume
    ''' Next means a failing step is skipped and the routine carries on.
    ''' </summary>
    Public Sub SplitGrafico(ByVal rntitsplit As Long, ByVal valsplit As Single)
        On Error Resume Next
        Dim RecSet As OleDb.OleDbDataAdapter
        Dim Comm As OleDb.OleDbCommand
        Dim DataSet As DataSet
        Dim DTB As System.Data.DataRow
        Dim idrec As OleDb.OleDbParameter
        Dim sWhere As String

        sWhere = ""
        ' Only rows with a nonzero ValoreP1 are loaded, so those rows are never rescaled.
        cmdsql = "SELECT RNTitolo, DataP1, ValoreP1, ValoreP2, ValoreP3, RN FROM ElementiGrafici WHERE ValoreP1<>0 "
        sWhere = "AND RNTitolo=%n "
        ' SetParSQL substitutes the title number into the %n placeholder before the WHERE fragment
        ' is added to the query.
        SetParSQL(sWhere, New String() {CStr(rntitsplit)})
        cmdsql = cmdsql & sWhere & "ORDER BY RNTitolo, DataP1 "

        RecSet = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        ' OleDb binds parameters by position, not by name, so the order of the Add calls below
        ' must match the order of the placeholders in this UPDATE.
        RecSet.UpdateCommand = New OleDb.OleDbCommand("UPDATE ElementiGrafici SET ValoreP1 = @ValoreP1, ValoreP2 = @ValoreP2, ValoreP3 = @ValoreP3 WHERE RN = @RN", DBConnessione2)
        RecSet.UpdateCommand.Parameters.Add("@ValoreP1", OleDb.OleDbType.[Single], 32, "ValoreP1")
        RecSet.UpdateCommand.Parameters.Add("@ValoreP2", OleDb.OleDbType.[Single], 32, "ValoreP2")
        RecSet.UpdateCommand.Parameters.Add("@ValoreP3", OleDb.OleDbType.[Single], 32, "ValoreP3")
        RecSet.UpdateCommand.Parameters.Add("@RN", OleDb.OleDbType.[Integer], 32, "RN")
        idrec = RecSet.UpdateCommand.Parameters.AddWithValue("@RN", OleDb.OleDbType.Integer)
        idrec.SourceColumn = "RN"
        ' The key parameter reads the row's original RN, so the UPDATE finds the record even
        ' though other columns of the row have been changed.
        idrec.SourceVersion = DataRowVersion.Original

        DataSet = New DataSet
        RecSet.Fill(DataSet, "ElementiGrafici")
        If DataSet.Tables(0).Rows.Count > 0 Then
            For Each DTB In DataSet.Tables(0).Rows
                ' Indexes 2, 3 and 4 follow the SELECT column order and so refer to ValoreP1,
                ' ValoreP2 and ValoreP3. Changing the SELECT list changes which columns are
                ' divided.
                DTB(2) = DTB(2) / valsplit
                DTB(3) = DTB(3) / valsplit
                DTB(4) = DTB(4) / valsplit
            Next
        End If
        ' Update sends one UPDATE through UpdateCommand for each row changed above. Rows that were
        ' not changed are not written back.
        RecSet.Update(DataSet, "ElementiGrafici")

        DataSet = Nothing
        RecSet = Nothing
        Comm = Nothing
    End Sub

    ''' <summary>
    ''' Turns a number written with one decimal convention into the other. It drops quotes,
    ''' apostrophes, uppercase L, spaces, semicolons and percent signs, and swaps '.' with ','. For
    ''' example, "1.234,5 L" becomes "1,234.5". No return type is declared, so under Option Strict
    ''' Off the result is returned as Object.
    ''' </summary>
    Public Function ScambiaSeparatore(ByVal sdato As String)
        On Error Resume Next
        Dim i As Integer
        Dim sc As Char
        Dim sstr As String

        sstr = ""
        For i = 1 To Len(sdato)
            sc = Mid(sdato, i, 1)
            If CStr(sc) = """" Then
                ' A skipped character jumps to the label in front of Next, so nothing is appended
                ' for it.
                GoTo prossimo
            ElseIf CStr(sc) = "'" Then
                GoTo prossimo
            ElseIf CStr(sc) = "L" Then
                GoTo prossimo
            ElseIf CStr(sc) = " " Then
                GoTo prossimo
            ElseIf CStr(sc) = "." Then
                sstr = sstr & ","
            ElseIf CStr(sc) = "," Then
                sstr = sstr & "."
            ElseIf CStr(sc) = ";" Then
                GoTo prossimo
            ElseIf CStr(sc) = "%" Then
                GoTo prossimo
            Else
                sstr = sstr & CStr(sc)
            End If
prossimo:
        Next i
        ScambiaSeparatore = sstr
    End Function

    ''' <summary>
    ''' Writes the configuration, licence and database files from path_db, plus two subfolders, into
    ''' one zip at nomezip. The wait cursor is restored on success and on error alike.
    ''' </summary>
    Public Sub CreaBackupZip(ByVal nomezip As String, ByVal intopzioni As Integer)

        Dim strbk As String

        strbk = "Creazione Backup: " & nomezip & " ..."
        ' CursorOff and DoEvents let the status text repaint before the slow zip work starts.
        CursorOff(strbk)
        Application.DoEvents()
        Try
            Using zip = New ZipFile()
                ' The empty third argument puts the matched files at the root of the archive.
                ' RipristinaBackupZip relies on this layout when it extracts back into path_db.
                zip.AddSelectedFiles("name = *.cfg", path_db, "")
                ValBarraAvanzamento(5)
                Application.DoEvents()
                zip.AddSelectedFiles("name = *.lic", path_db, "")
                ValBarraAvanzamento(20)
                Application.DoEvents()
                zip.AddSelectedFiles("name = *.mdb", path_db, "")
                ValBarraAvanzamento(40)
                Application.DoEvents()
                ' The subfolders keep their own names as folders inside the archive, so extraction
                ' recreates them under path_db.
                zip.AddDirectory(path_db & "Liste Titoli Yahoo\", "Liste Titoli Yahoo\")
                ValBarraAvanzamento(10)
                Application.DoEvents()
                zip.AddDirectory(path_db & "Modelli\", "Modelli\")
                ValBarraAvanzamento(10)
                Application.DoEvents()
                ' The archive is written only here. If any earlier step throws, the Catch runs and
                ' no file is saved.
                zip.Save(nomezip)
                ValBarraAvanzamento(5)
                Application.DoEvents()

                CursorOn()
                Cursor.Current = Cursors.Default
            End Using
        Catch exception1 As Exception
            ' Any failure is shown as a message box holding the full exception text. The Sub does
            ' not report failure to its caller in any other way.
            MsgBox(String.Format("exception: {0}", exception1.ToString))
            CursorOn()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Restores a backup made by CreaBackupZip. It releases the open forms and connections,
    ''' overwrites files under path_db with the archive entries, reopens both databases, and then
    ''' makes sure the expected DBDATI fields exist.
    ''' </summary>
    Public Sub RipristinaBackupZip(ByVal nomezip As String, ByVal intopzioni As Integer)

        Dim strbk As String

        Dim ripristinato As Boolean = True
        strbk = "Ripristino Backup: " & nomezip & " ..."
        CursorOff(strbk)
        Application.DoEvents()
        ' When fscegli is -1 the f_scegli form is closed, and preferences are saved, before the
        ' files they may depend on are overwritten.
        If fscegli = -1 Then f_scegli.Close()
        SavePreferenze()

        ' The connections are closed before extraction because the .mdb files in the archive
        ' overwrite the open database files.
        CloseAllConn()

        Try
            Using zip = ZipFile.Read(nomezip)
                For Each e As ZipEntry In zip
                    ' Entries whose path would resolve outside path_db are skipped. They still
                    ' count toward the progress bar.
                    If VoceInCartella(path_db, e.FileName) Then
                        e.Extract(path_db, ExtractExistingFileAction.OverwriteSilently)
                    End If
                    ' Each entry passes 99 / zip.Count to the progress bar. For example, 33
                    ' entries give 3 per entry.
                    ValBarraAvanzamento(99 / zip.Count)
                    Application.DoEvents()
                Next
            End Using
            CursorOn()
            Cursor.Current = Cursors.Default

        Catch exception1 As Exception
            MsgBox(String.Format("exception: {0}", exception1.ToString))
            ' Extraction errors are reported, but the databases are still reopened below. Only the
            ' final success message is suppressed.
            ripristinato = False
        End Try

        'ripristina il db dati
        DBConnessione = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db & ";Jet OLEDB:Database Password=" & PWDDB)
        ' Any error on opening is treated as a missing database file, and End stops the whole program.
        Try
            ' name_db and PWDDB are module values shared with the rest of the program. This
            ' connection replaces the one closed before extraction.
            DBConnessione.Open()
        Catch exception2 As Exception
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Applicazione Miroto ...")
            End
        End Try

        'ripristina il db titoli
        DBConnessione2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        ' The title database is opened without a password, unlike the data database above.
        Try
            ' If this open fails, End stops the program just as for the first database.
            DBConnessione2.Open()
        Catch exception3 As Exception
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Applicazione Miroto ...")
            End
        End Try

        'aggiunge nuovi campi alla tabella DBDATI se non presenti
        Call TestDBDATIFields()

        ' The success message appears only when extraction threw no exception.
        If ripristinato Then
            MsgBox("Il ripristino del Backup è avvenuto con successo. " & vbCrLf & _
                   "Si consiglia di riavviare BridaLor per rendere effettive le modifiche nel programma.", MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Reports whether a zip entry name, once combined with cartella and resolved, stays within
    ''' that folder. An empty cartella means the current directory. For example, "Modelli/x.txt"
    ''' under "C:\d\" resolves to "C:\d\Modelli\x.txt" and passes, while "../x.txt" resolves to
    ''' "C:\x.txt" and fails.
    ''' </summary>
    Private Function VoceInCartella(ByVal cartella As String, ByVal nomevoce As String) As Boolean
        Try
            Dim basedir As String = Path.GetFullPath(If(String.IsNullOrEmpty(cartella), ".", cartella))
            ' A trailing separator is added so that a sibling folder such as "C:\dat2" cannot pass
            ' a prefix test against "C:\dat".
            If Not basedir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basedir = basedir & Path.DirectorySeparatorChar
            ' Zip names use '/', so it is changed to the platform separator before GetFullPath
            ' folds away any "..".
            Dim dest As String = Path.GetFullPath(Path.Combine(basedir, nomevoce.Replace("/"c, Path.DirectorySeparatorChar)))
            ' The second test accepts an entry that resolves to the folder itself. The comparison
            ' ignores case, as Windows paths do.
            Return dest.StartsWith(basedir, StringComparison.OrdinalIgnoreCase) OrElse _
                   (dest & Path.DirectorySeparatorChar).Equals(basedir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Names that GetFullPath cannot resolve, such as ones with invalid characters, are
            ' treated as outside the folder.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For each title with CalcolaFR set, it builds a daily series rebased to 100 over the last
    ''' GGForzaRelativa days. The series is adjusted by the title's currency and benchmark closes
    ''' and stored under a companion title whose Ticker1 is "FR_" followed by the original ticker.
    ''' </summary>
    Public Sub CalcolaForzaRelativa()
        'calcola la forza relativa di un titolo in base ad un indice di borsa

        On Error Resume Next
        Dim RecSet1 As OleDb.OleDbDataAdapter
        Dim RecSet2 As OleDb.OleDbDataAdapter
        Dim RecSet3 As OleDb.OleDbDataAdapter
        Dim Comm1 As OleDb.OleDbCommand
        Dim Comm2 As OleDb.OleDbCommand
        Dim Comm3 As OleDb.OleDbCommand
        Dim DataSet1 As DataSet
        Dim DataSet2 As DataSet
        Dim DataSet3 As DataSet
        Dim DTB1 As System.Data.DataRow
        Dim DTB2 As System.Data.DataRow
        Dim j As Integer, cnt As Integer
        Dim progfr As Long
        Dim FRidtit As Long
        Dim precchiu As Single
        Dim diffratio As Single
        Dim strbk As String
        Dim ptmp As Single
        Dim stmp As Single
        Dim ttmp As Single
        Dim utmp As Single

        strbk = "Calcolo della Forza Relativa in corso ..."
        CursorOff(strbk)
        Cursor.Current = Cursors.WaitCursor

        Comm1 = New OleDb.OleDbCommand

        With Comm1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.Ticker1, Titoli.CalcolaFR, Titoli.GGForzaRelativa, Titoli.RNValuta, Titoli.RNBenchmark, Titoli.RN " & _
                            "FROM Titoli " & _
                            "WHERE Titoli.CalcolaFR = True " & _
                            "ORDER BY Titoli.Paniere, Titoli.Nome  "
        End With

        RecSet1 = New OleDb.OleDbDataAdapter
        RecSet1.SelectCommand = Comm1
        DataSet1 = New DataSet
        RecSet1.Fill(DataSet1)

        If DataSet1.Tables(0).Rows.Count > 0 Then

            For Each DTB1 In DataSet1.Tables(0).Rows

                frmMain.ToolStripStatusLabel.Text = "Elaborazione del Titolo: " + DTB1("Nome")
                ' Each title passes 99 divided by the number of titles to the progress bar. The
                ' final call below adds 1.
                ValBarraAvanzamento(99 / DataSet1.Tables(0).Rows.Count)

                'verifica l'esistenza del FR_----- nella tabella titoli, se non esiste lo crea altrimenti prende il suo RN
                progfr = 0
                Comm3 = New OleDb.OleDbCommand
                With Comm3
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "
                    .CommandText = cmdsql
                    ' This lookup is parameterised with '?', while the other queries in this
                    ' routine are built as text through SetParSQL.
                    .Parameters.AddWithValue("@Ticker1", CStr("FR_" + DTB1("Ticker1")))
                    RecSet3 = New OleDb.OleDbDataAdapter
                    RecSet3.SelectCommand = Comm3
                    DataSet3 = New DataSet
                    RecSet3.Fill(DataSet3)
                    If DataSet3.Tables(0).Rows.Count > 0 Then
                        progfr = CLng(DataSet3.Tables(0).Rows(0).Item(0))
                    End If
                    DataSet3 = Nothing
                    RecSet3 = Nothing
                    Comm3 = Nothing
                End With
                If progfr = 0 Then
                    cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Commento) VALUES (%s, %s, %s, %s, %s) "
                    ' The new companion title gets the name "FR " followed by the cleaned source
                    ' name, the source's Tipo, the basket "Forza Relativa", and the "FR_" ticker,
                    ' so the lookup above finds it next time.
                    SetParSQL(cmdsql, New String() {CStr("FR " + CheckBlankSQL(ClearPercent(CStr(ClearYahooPunto(CStr(DTB1("Nome"))))))), DTB1("Tipo"), "Forza Relativa", CheckBlankSQL(ClearPercent("FR_" + DTB1("Ticker1"))), "Serie Calcolata Automaticamente"})
                    Comm3 = New OleDb.OleDbCommand
                    With Comm3
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    Comm3 = Nothing

                    'riprende il RN appena inserito
                    Comm3 = New OleDb.OleDbCommand
                    With Comm3
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        ' The new RN is taken as the highest RN in Titoli. This relies on the
                        ' INSERT just above producing the largest key.
                        cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                        .CommandText = cmdsql
                        RecSet3 = New OleDb.OleDbDataAdapter
                        RecSet3.SelectCommand = Comm3
                        DataSet3 = New DataSet
                        RecSet3.Fill(DataSet3)
                        If DataSet3.Tables(0).Rows.Count > 0 Then
                            progfr = CLng(DataSet3.Tables(0).Rows(0).Item(0))
                        End If
                        DataSet3 = Nothing
                        RecSet3 = Nothing
                        Comm3 = Nothing
                    End With
                    ' UpdateDefaultTitoli receives the RN of the newly created companion title.
                    Call UpdateDefaultTitoli(progfr)
                End If

                cmdsql = "SELECT Data, Chiusura, Volume, Differenza, RNTitolo FROM Valori WHERE Valori.Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "
                ' The window runs from GGForzaRelativa days before now up to now. For example, 90
                ' gives the last 90 calendar days of closes, in date order.
                SetParSQL(cmdsql, New String() {CStr(DateAdd("d", -DTB1("GGForzaRelativa"), Now)), CStr(Now), CStr(DTB1("RN"))})
                Comm2 = New OleDb.OleDbCommand
                With Comm2
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With

                RecSet2 = New OleDb.OleDbDataAdapter
                RecSet2.SelectCommand = Comm2
                DataSet2 = New DataSet
                RecSet2.Fill(DataSet2)
                If DataSet2.Tables(0).Rows.Count > 0 Then

                    ' utmp and ttmp start at 1. When no currency or benchmark close exists for a
                    ' date, the value from the previous date is used again.
                    utmp = 1
                    ttmp = 1
                    cnt = 1
                    ' precchiu starts at 100, so the first day's diffratio is 0, because the first
                    ' ptmp is also 100.
                    precchiu = 100
                    For Each DTB2 In DataSet2.Tables(0).Rows
                        'cerca le date in cui la valuta di titolo e titolo_forza relativa sono uguali

                        If DTB1("RNValuta") <> 0 Then
                            FRidtit = 0
                            Comm3 = New OleDb.OleDbCommand
                            With Comm3
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, New String() {CStr(DTB1("RNValuta")), CStr(DTB2(0))})
                                .CommandText = cmdsql
                                RecSet3 = New OleDb.OleDbDataAdapter
                                RecSet3.SelectCommand = Comm3
                                DataSet3 = New DataSet
                                RecSet3.Fill(DataSet3)
                                If DataSet3.Tables(0).Rows.Count > 0 Then
                                    ' The currency close for the same date multiplies the title's
                                    ' close.
                                    utmp = DataSet3.Tables(0).Rows(0).Item(1)
                                End If
                                DataSet3 = Nothing
                                RecSet3 = Nothing
                                Comm3 = Nothing
                            End With
                        Else
                            utmp = 1
                        End If

                        If DTB1("RNBenchmark") <> 0 Then
                            FRidtit = 0
                            Comm3 = New OleDb.OleDbCommand
                            With Comm3
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, New String() {CStr(DTB1("RNBenchmark")), CStr(DTB2(0))})
                                .CommandText = cmdsql
                                RecSet3 = New OleDb.OleDbDataAdapter
                                RecSet3.SelectCommand = Comm3
                                DataSet3 = New DataSet
                                RecSet3.Fill(DataSet3)
                                If DataSet3.Tables(0).Rows.Count > 0 Then
                                    ' The benchmark close for the same date divides the adjusted
                                    ' close.
                                    ttmp = DataSet3.Tables(0).Rows(0).Item(1)
                                End If
                                DataSet3 = Nothing
                                RecSet3 = Nothing
                                Comm3 = Nothing
                            End With
                        Else
                            ttmp = 1
                        End If

                        ' The first row fixes the base stmp, and later rows are expressed as
                        ' percent of it. For example, a first close of 20 with benchmark 2 gives
                        ' stmp = 10, and a later close of 24 with benchmark 2 gives 12 / 0.1 =
                        ' 120.
                        If cnt = 1 Then
                            ptmp = 100
                            stmp = (DTB2(1) * utmp) / ttmp
                        Else
                            ptmp = (DTB2(1) * utmp) / ttmp / (stmp / 100)
                        End If

                        ' diffratio is the percent change from the previous point. From 100 to 105
                        ' it gives 105 / 1 - 100 = 5.
                        If ptmp - precchiu = 0 Then
                            diffratio = 0
                        Else
                            diffratio = (ptmp / (precchiu / 100)) - 100
                        End If

                        'reperisce progressivo del nuovo record o aggiornamento dati
                        FRidtit = 0
                        Comm3 = New OleDb.OleDbCommand
                        With Comm3
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            ' A companion row already stored for the same date is looked up, so
                            ' repeated runs update rows instead of duplicating them.
                            cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, New String() {CStr(progfr), CStr(DTB2(0))})
                            .CommandText = cmdsql
                            RecSet3 = New OleDb.OleDbDataAdapter
                            RecSet3.SelectCommand = Comm3
                            DataSet3 = New DataSet
                            RecSet3.Fill(DataSet3)
                            If DataSet3.Tables(0).Rows.Count > 0 Then
                                FRidtit = CLng(DataSet3.Tables(0).Rows(0).Item(0))
                            End If
                            DataSet3 = Nothing
                            RecSet3 = Nothing
                            Comm3 = Nothing
                        End With

                        If FRidtit = 0 Then 'crea la registrazione
                            ' The rebased value fills open, low, high and close alike. Volume is
                            ' copied from the source title.
                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                            SetParSQL(cmdsql, New String() {CStr(progfr), CStr(DTB2(0)), _
                                                            CStr(ptmp), CStr(ptmp), CStr(ptmp), CStr(ptmp), CStr(DTB2(2)), CStr(diffratio)})
                            Comm3 = New OleDb.OleDbCommand
                            With Comm3
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            Comm3 = Nothing
                        ElseIf FRidtit <> 0 Then 'aggiorna la registrazione
                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                            SetParSQL(cmdsql, New String() {CStr(ptmp), _
                                                            CStr(ptmp), CStr(ptmp), CStr(ptmp), CStr(DTB2(2)), CStr(diffratio), CStr(FRidtit)})
                            Comm3 = New OleDb.OleDbCommand
                            With Comm3
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            Comm3 = Nothing
                        End If
                        j = j + 1
                        cnt = cnt + 1
                        ' The current point becomes the reference for the next row's diffratio.
                        precchiu = ptmp

                    Next

                End If
                DataSet2 = Nothing
                RecSet2 = Nothing
                Comm2 = Nothing

            Next

        End If

        DataSet1 = Nothing
        RecSet1 = Nothing
        Comm1 = Nothing

        ' Adds the last unit after the per-title steps of 99 / count.
        ValBarraAvanzamento(1)
        Cursor.Current = Cursors.Default
        CursorOn()
    End Sub

    'inserisce i dati raccolti al momento dell'apertura del programma
    Public Function insertrec(ByVal ipaddr As String, ByVal nomepc As String, ByVal userpc As String, ByVal nome As String, ByVal ditta As String, ByVal licenza As String, ByVal dataora As String, ByVal datascad As String, ByVal versione As String, ByVal sistop As String, ByVal dtmp1 As String, ByVal dtmp2 As String, ByVal dtmp3 As String, ByVal dtmp4 As String) As Boolean
        ' Each field is quoted with CheckApice (checkApice8 for the address) and then
        ' percent-encoded, before being placed into the query parameters v1 to v14. versione is
        ' added as passed, without either step.
        Dim arrstrinfo() As String
        Dim surl As String
        Dim ipadd As String
        Dim nompc As String
        Dim uspc As String
        Dim nom As String
        Dim ditt As String
        Dim lic As String
        Dim datar As String
        Dim datac As String
        Dim spcsop As String
        Dim pagina As String
        Dim dt1 As String
        Dim dt2 As String
        Dim dt3 As String
        Dim dt4 As String

        insertrec = False

        ipadd = checkApice8(ipaddr)
        ipadd = CheckURLchar(ipadd)

        nompc = CheckApice(nomepc)
        nompc = CheckURLchar(nompc)

        uspc = CheckApice(userpc)
        uspc = CheckURLchar(uspc)

        nom = CheckApice(nome)
        nom = CheckURLchar(nom)

        ditt = CheckApice(ditta)
        ditt = CheckURLchar(ditt)

        lic = CheckApice(licenza)
        lic = CheckURLchar(lic)

        datar = CheckApice(dataora)
        datar = CheckURLchar(datar)

        datac = CheckApice(datascad)
        datac = CheckURLchar(datac)

        spcsop = CheckApice(sistop)
        spcsop = CheckURLchar(spcsop)

        dt1 = CheckApice(dtmp1)
        dt1 = CheckURLchar(dt1)

        dt2 = CheckApice(dtmp2)
        dt2 = CheckURLchar(dt2)

        dt3 = CheckApice(dtmp3)
        dt3 = CheckURLchar(dt3)

        dt4 = CheckApice(dtmp4)
        dt4 = CheckURLchar(dt4)

        surl = "v1=" & ipadd & "&v2=" & nompc & "&v3=" & uspc & "&v4=" & nom & "&v5=" & ditt & "&v6=" & lic & "&v7=" & datar & "&v8=" & datac & "&v9=" & versione & "&v10=" & spcsop & "&v11=" & dt1 & "&v12=" & dt2 & "&v13=" & dt3 & "&v14=" & dt4

        pagina = ""
        ' A successful request counts as success only when the reply text before the first '|'
        ' equals the expected marker. Any other reply, or a failed request, returns False.
        If goWebPage("http://www.quotes-portal.example/statsasp/insert.asp?" & surl, pagina) Then
            arrstrinfo = pagina.Split("|"c)
            If arrstrinfo(0) = "Miroto:" Then
                insertrec = True
            Else
                insertrec = False
            End If
        Else
            insertrec = False
        End If
    End Function

    ''' <summary>
    ''' Doubles every apostrophe so the value can sit inside a quoted SQL string. For example, l'a
    ''' becomes l''a.
    ''' </summary>
    Public Function checkApice8(ByVal sdato As String) As String
        On Error Resume Next
        Dim i As Integer
        Dim sc As String

        sc = ""
        For i = 0 To sdato.Length - 1
            If CStr(sdato(i)) = "'" Then
                sc = sc & "''"
            Else
                sc = sc & CStr(sdato(i))
            End If
        Next i
        Return sc
    End Function

    ''' <summary>
    ''' Percent-encodes every character listed in snolet as '%' followed by the hex of its Asc code.
    ''' For example, a space becomes "%20" and '.' becomes "%2E". All other characters pass through
    ''' unchanged.
    ''' </summary>
    Public Function CheckURLchar(ByVal sdato As String) As String
        On Error Resume Next
        Dim i As Integer
        Dim sc As String
        Dim snolet As String
        Dim idxx As Object
        Dim scod As String


        snolet = " <>'%;()&+.,;:^_àèìòù!°-""" 'carattere $ rimosso perchè ne ho bisogno
        sc = ""
        For i = 0 To sdato.Length - 1
            scod = CStr(sdato(i))
            idxx = -1
            ' IndexOf returns -1 for characters that are not in the list, so they are copied as
            ' they are.
            idxx = snolet.IndexOf(scod)
            If idxx >= 0 Then
                sc = sc & "%" & Hex(Asc(scod))
            Else
                sc = sc & scod
            End If
        Next i
        Return sc
    End Function

    ''' <summary>
    ''' Performs a request to surl and returns the whole response body in pagina. pagina is changed
    ''' only when the read completes, and the function returns False on any exception.
    ''' </summary>
    Public Function goWebPage(ByVal surl As String, ByRef pagina As String) As Boolean
        'ritorna il testo di una pagina html
        Dim requestDirectory As WebRequest
        Dim responseDirectory As WebResponse
        Dim readerDirectory As StreamReader

        Try

            requestDirectory = WebRequest.Create(surl)
            responseDirectory = requestDirectory.GetResponse()
            readerDirectory = New StreamReader(responseDirectory.GetResponseStream())

            pagina = readerDirectory.ReadToEnd()
            goWebPage = True

        Catch ex As Exception
            goWebPage = False
        Finally
            ' The reader and the response are closed in Finally, whether the read succeeded or
            ' threw.
            If readerDirectory IsNot Nothing Then readerDirectory.Close()
            If responseDirectory IsNot Nothing Then responseDirectory.Close()
        End Try
    End Function

End Module
