' Builds the ticker list for end-of-day downloads from semicolon-delimited .lis files, then
' fetches each ticker's recent daily history from Yahoo and saves it as a text file in the Temp
' folder. ListTitoli2Vett fills an array of StructLista2Download entries, each carrying a ticker,
' a description and the name of the list it came from. The download routines read the
' Lista2DownloadEOD array and the NumTitoliEOD count. DownloadPageYahooEOD relies on NewCrumb to
' set the module-level cookstr and crumbstr before its requests and to refresh them between failed
' tries. It uses Date2Unix to turn dates into the epoch seconds its query string needs, while
' progress, status text and the hourglass cursor are updated along the way.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net
Imports Microsoft.VisualBasic.Interaction
Imports System.Runtime.InteropServices
Imports Ionic.Zip
Imports System.data
Imports System.data.sqlclient

Partial Module MMain
#Region "Dichiarazioni"
#End Region

#Region "Preferenze"
#End Region

#Region "Download Dati EOD"
    'Lista Titoli 2Download EOD
    Public Sub ListTitoli2Vett(ByRef Lista2Download() As StructLista2Download, ByRef numetitoli As Integer, ByVal strnomelista As String)
        ' Reads strnomelista.lis and follows "<LISTA>" rows into the sub-list files they name, up
        ' to four files deep. A blank name returns at once and leaves both outputs exactly as they
        ' were passed in.
        If Trim(strnomelista) = "" Then
            Exit Sub
        End If
        ' a is the number of entries filled so far, and so also the index of the next free slot.
        Dim a As Integer
        'clessidra[
        Cursor.Current = Cursors.WaitCursor
        'clessidra]
        Erase Lista2Download
        ' Starts from 101 empty entries (bounds 0 to 100), so unused slots always remain and
        ' callers must rely on numetitoli rather than the array length. If the list file does not
        ' exist, the result is this empty array with a count of 0.
        ReDim Lista2Download(100)

        a = 0
        'sottolista a
        If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & strnomelista & ".lis") Then
            ' Rows are Ticker;Description. A row whose first field is "<LISTA>" instead names, in
            ' its second field, a sub-list file (with its extension) in the same folder. Every row
            ' needs at least two fields, because field 1 is read without a length check.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path_db & "Liste Titoli Yahoo\" & strnomelista & ".lis")
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(";")
                'LEGGO I DATI
                Dim currentRowa As String()
                While Not MyReader.EndOfData
                    Try
                        ' Lets the form repaint and handle input while long lists are read.
                        Application.DoEvents()
                        'RIGA almeno due colonne csv Ticker;NomeTitolo
                        currentRowa = MyReader.ReadFields
                        If Trim(currentRowa(0)) = "<LISTA>" Then
                            ' A named sub-list that does not exist is passed over with no message.
                            If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & Trim(currentRowa(1))) Then
                                'sottolista b
                                Using MyReaderb As New Microsoft.VisualBasic.FileIO.TextFieldParser(path_db & "Liste Titoli Yahoo\" & Trim(currentRowa(1)))
                                    MyReaderb.TextFieldType = FileIO.FieldType.Delimited
                                    MyReaderb.SetDelimiters(";")
                                    'LEGGO I DATI
                                    Dim currentRowb As String()
                                    While Not MyReaderb.EndOfData
                                        Try
                                            Application.DoEvents()
                                            'RIGA almeno due colonne csv Ticker;NomeTitolo
                                            currentRowb = MyReaderb.ReadFields
                                            If Trim(currentRowb(0)) = "<LISTA>" Then
                                                If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & Trim(currentRowb(1))) Then
                                                    'sottolista c
                                                    Using MyReaderc As New Microsoft.VisualBasic.FileIO.TextFieldParser(path_db & "Liste Titoli Yahoo\" & Trim(currentRowb(1)))
                                                        MyReaderc.TextFieldType = FileIO.FieldType.Delimited
                                                        MyReaderc.SetDelimiters(";")
                                                        'LEGGO I DATI
                                                        Dim currentRowc As String()
                                                        While Not MyReaderc.EndOfData
                                                            Try
                                                                Application.DoEvents()
                                                                'RIGA almeno due colonne csv Ticker;NomeTitolo
                                                                currentRowc = MyReaderc.ReadFields
                                                                If Trim(currentRowc(0)) = "<LISTA>" Then
                                                                    If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & Trim(currentRowc(1))) Then
                                                                        'sottolista d
                                                                        Using MyReaderd As New Microsoft.VisualBasic.FileIO.TextFieldParser(path_db & "Liste Titoli Yahoo\" & Trim(currentRowc(1)))
                                                                            MyReaderd.TextFieldType = FileIO.FieldType.Delimited
                                                                            MyReaderd.SetDelimiters(";")
                                                                            'LEGGO I DATI
                                                                            Dim currentRowd As String()
                                                                            While Not MyReaderd.EndOfData
                                                                                Try
                                                                                    Application.DoEvents()
                                                                                    'RIGA almeno due colonne csv Ticker;NomeTitolo
                                                                                    currentRowd = MyReaderd.ReadFields
                                                                                    ' At the fourth level further "<LISTA>" rows are
                                                                                    ' ignored. Nesting deeper than four files is
                                                                                    ' therefore cut off, and lists that name each other
                                                                                    ' cannot recurse without end.
                                                                                    If Trim(currentRowd(0)) = "<LISTA>" Then
                                                                                    Else
                                                                                        Lista2Download(a).Ticker = Trim(currentRowd(0))
                                                                                        Lista2Download(a).Descrizione = Trim(currentRowd(1))
                                                                                        ' Entries read from a sub-list are tagged with the
                                                                                        ' name of the file they were read from, minus its
                                                                                        ' last four characters, so "Italia.lis" becomes
                                                                                        ' "Italia". This assumes the name is at least four
                                                                                        ' characters long, or Mid receives a negative
                                                                                        ' length.
                                                                                        Lista2Download(a).Lista = Mid(Trim(currentRowc(1)), 1, Len(Trim(currentRowc(1))) - 4)
                                                                                        a = a + 1
                                                                                        ' When a reaches 101, the array grows to bounds 0 to
                                                                                        ' 200 with its contents kept, so a always indexes an
                                                                                        ' existing slot.
                                                                                        If a > Lista2Download.GetUpperBound(0) Then ReDim Preserve Lista2Download(Lista2Download.GetUpperBound(0) + 100)
                                                                                    End If
                                                                                Catch ex As FileIO.MalformedLineException
                                                                                    ' Only malformed lines are caught here; the loop
                                                                                    ' then continues with the next line of the same
                                                                                    ' file.
                                                                                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                                                                                End Try
                                                                            End While
                                                                        End Using
                                                                    End If
                                                                Else
                                                                    Lista2Download(a).Ticker = Trim(currentRowc(0))
                                                                    Lista2Download(a).Descrizione = Trim(currentRowc(1))
                                                                    Lista2Download(a).Lista = Mid(Trim(currentRowb(1)), 1, Len(Trim(currentRowb(1))) - 4)
                                                                    a = a + 1
                                                                    If a > Lista2Download.GetUpperBound(0) Then ReDim Preserve Lista2Download(Lista2Download.GetUpperBound(0) + 100)
                                                                End If
                                                            Catch ex As FileIO.MalformedLineException
                                                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                                                            End Try
                                                        End While
                                                    End Using
                                                End If
                                            Else
                                                Lista2Download(a).Ticker = Trim(currentRowb(0))
                                                Lista2Download(a).Descrizione = Trim(currentRowb(1))
                                                Lista2Download(a).Lista = Mid(Trim(currentRowa(1)), 1, Len(Trim(currentRowa(1))) - 4)
                                                a = a + 1
                                                If a > Lista2Download.GetUpperBound(0) Then ReDim Preserve Lista2Download(Lista2Download.GetUpperBound(0) + 100)
                                            End If
                                        Catch ex As FileIO.MalformedLineException
                                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                                        End Try
                                    End While
                                End Using
                            End If
                        Else
                            Lista2Download(a).Ticker = Trim(currentRowa(0))
                            Lista2Download(a).Descrizione = Trim(currentRowa(1))
                            ' Top-level rows are tagged with the list name exactly as passed in,
                            ' with no extension stripped.
                            Lista2Download(a).Lista = strnomelista
                            a = a + 1
                            If a > Lista2Download.GetUpperBound(0) Then ReDim Preserve Lista2Download(Lista2Download.GetUpperBound(0) + 100)
                        End If
                    Catch ex As FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using
        End If
        'sottolista
        numetitoli = a
        'clessidra[
        Cursor.Current = Cursors.Default
        'clessidra]
    End Sub
#End Region

    ''' <summary>
    ''' Downloads daily history for each ticker in Lista2DownloadEOD, making up to five tries per
    ''' ticker, and, when the preference is set, imports each saved file through
    ''' ReadPageTitoliYahooSt. Under On Error Resume Next any failing statement is skipped and
    ''' execution goes on with the next one.
    ''' </summary>
    Public Sub DownloadPageYahooEOD()
        On Error Resume Next
        Dim conta As Integer
        Dim contatentativi As Integer
        Dim strpagina As String
        Dim strsave As String
        Dim strexe As String
        'Se non mi trovo connesso ad Internet visualizzo un msgbox di avviso
        Dim mynet As New Devices.Network
        If mynet.IsAvailable Then
            ' Clearing both values makes the test below true every time, so each run starts with a
            ' NewCrumb call.
            cookstr = ""
            crumbstr = ""
            Dim strmsg As String
            strmsg = "Download della Lista " & PreferenzeGenerali.YahooEODListaTitoli & " in corso ..."
            CursorOff(strmsg)
            ValBarraAvanzamento(20)

            'clessidra[
            Cursor.Current = Cursors.WaitCursor
            'clessidra]

            MsgBox("In questo download i campi Open,High,Low,Volume hanno la ""Split_Adjustment""" & Chr(13) & Chr(13) _
       & "Il campo Close ha la ""Split_Dividend/Capital_Gain_Adjustment""")
            Application.DoEvents()

            frmMain.Interrompi.Visible = True
            stopaggstor = 0
            If cookstr = "" Or crumbstr = "" Then
                NewCrumb()
            End If
            ' If NewCrumb extracted nothing, both values get the same fixed string, so the Cookie
            ' header sent below is not empty.
            If cookstr = "" Or crumbstr = "" Then
                cookstr = "r0.yzPz5dAL"
                crumbstr = "r0.yzPz5dAL"
            End If

            For conta = 0 To NumTitoliEOD - 1
                ' stopaggstor is reset to 0 above and tested before each ticker; a nonzero value
                ' ends the loop, and the remaining tickers are not downloaded.
                If stopaggstor Then
                    Exit For
                End If

                'nome titolo da downloadare
                frmMain.ToolStripStatusLabel.Text = "Download del Titolo: " & Lista2DownloadEOD(conta).Descrizione
                Application.DoEvents()

                ' A try succeeds when the response contains "Date,", the CSV header. The fifth
                ' try's response is saved whatever it holds.
                For contatentativi = 1 To 5
                    ' The window runs from midnight three days ago to midnight tomorrow, because
                    ' Date2Unix drops the time of day. For example, on 1970-01-10 at 15:00,
                    ' period1 is 6 × 86400 = 518400 and period2 is 10 × 86400 = 864000.
                    strexe = PreferenzeGenerali.YahooAvanzateWebStoriciP1 & _
                    Lista2DownloadEOD(conta).Ticker & "?period1=" & _
                    Trim(Str(Date2Unix(DateAdd("d", -3, Now()))))
                    strexe = strexe & "&period2=" & _
                    Trim(Str(Date2Unix(DateAdd("d", 1, Now()))))
                    strexe = strexe & "&interval=1d&events=history"

                    ' Opened synchronously (third argument False), so Send blocks until the whole
                    ' response has arrived.
                    Dim objRequest = CreateObject("WinHttp.WinHttpRequest.5.1")
                    objRequest.Open("GET", strexe, False)
                    objRequest.setRequestHeader("If-Modified-Since", "Sat, 1 Jan 2000 00:00:00 GMT")
                    objRequest.setRequestHeader("Cookie", cookstr)
                    strpagina = ""
                    objRequest.Send()
                    strpagina = objRequest.ResponseText
                    objRequest = Nothing
                    ' InStr returns a 1-based position, or 0 when there is no match, so any match
                    ' counts as true.
                    If InStr(1, strpagina, "Date,") Or contatentativi = 5 Then
                        'nome titolo da downloadare
                        frmMain.ToolStripStatusLabel.Text = "Download del Titolo: " & Lista2DownloadEOD(conta).Descrizione
                        Application.DoEvents()

                        'SALVO IL CSV
                        strsave = path_db & "Temp\" & "YAHOOEOD_" & Trim(Lista2DownloadEOD(conta).Ticker) & ".TXT"
                        ' Deleting the file first means WriteAllText, whose append flag is True,
                        ' writes into an empty file holding only this response.
                        If My.Computer.FileSystem.FileExists(strsave) Then Kill(strsave)
                        My.Computer.FileSystem.WriteAllText(strsave, strpagina, True)
                        Exit For
                    Else
                        If contatentativi = 5 Then
                            'nome titolo da downloadare
                            frmMain.ToolStripStatusLabel.Text = "Download del Titolo: " & Lista2DownloadEOD(conta).Descrizione & " non riuscito!!!"
                            Application.DoEvents()
                        Else
                            'nome titolo da downloadare
                            frmMain.ToolStripStatusLabel.Text = "Errore download del Titolo: " & Lista2DownloadEOD(conta).Descrizione & ": attesa risposta dal server..."
                            Application.DoEvents()
                        End If
                        ' Before the next try, a fresh cookie and crumb are fetched, and crumbflag
                        ' makes NewCrumb use the other page this time.
                        NewCrumb()
                    End If
                Next contatentativi
                strexe = ""
                Application.DoEvents()
                'APPENDO IL CSV SUL DB MASTER
                If PreferenzeGenerali.YahooAzioniImporta Then
                    ' Imports the file just saved under the same path, together with the ticker's
                    ' list name and description.
                    ReadPageTitoliYahooSt(path_db & "Temp\" & "YAHOOEOD_" & Trim(Lista2DownloadEOD(conta).Ticker) & ".TXT", Lista2DownloadEOD(conta).Lista, Lista2DownloadEOD(conta).Descrizione, Lista2DownloadEOD(conta).Ticker)
                End If
                'sblocco bar
                ValBarraAvanzamento(100 / NumTitoliEOD)
            Next conta
            MsgBox("Fine Download file CSV YahooEOD")
            frmMain.Interrompi.Visible = False
            stopaggstor = 0
            CursorOn()

            'clessidra[
            Cursor.Current = Cursors.Default

            'clessidra]
        Else
            PrintMsg("Connessione assente !!!  E' impossibile scaricare la Lista corrente ...")
            'clessidra[
            Cursor.Current = Cursors.Default
            'clessidra]
            frmMain.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Requests end-of-day data for many tickers per call. Tickers are joined with commas into
    ''' batches, and each batch URL is built as YahooAvanzateWebEODP1 &amp; P2 &amp; tickers &amp;
    ''' P3. DownloadPage saves each batch to Temp\YAHOOEODnn.TXT, numbered from 01.
    ''' </summary>
    Public Sub DownloadPageYahooEOD_OLD()
        On Error Resume Next
        Dim conta As Integer
        Dim conta2 As Integer
        Dim sstr As String
        Dim path1str As String
        'Se non mi trovo connesso ad Internet visualizzo un msgbox di avviso
        Dim mynet As New Devices.Network
        If mynet.IsAvailable Then
            Dim strmsg As String
            strmsg = "Download della Lista " & PreferenzeGenerali.YahooEODListaTitoli & " in corso ..."
            CursorOff(strmsg)
            ValBarraAvanzamento(20)
            sstr = ""
            conta2 = 1
            'BLOCCHI DA 150 TITOLI
            For conta = 0 To NumTitoliEOD - 1
                sstr = sstr & Lista2DownloadEOD(conta).Ticker & ","

                ' conta2 is the number of the batch being filled, so this test fires at conta =
                ' 150, 300, 450 and so on. The first batch therefore holds 151 tickers (indexes 0
                ' to 150), and each later batch holds 150.
                If conta / conta2 = 150 Then
                    ' Removes the trailing comma left by the join.
                    sstr = Mid(sstr, 1, Len(sstr) - 1)
                    path1str = PreferenzeGenerali.YahooAvanzateWebEODP1 & PreferenzeGenerali.YahooAvanzateWebEODP2 & sstr & PreferenzeGenerali.YahooAvanzateWebEODP3
                    DownloadPage(path1str, path_db & "Temp\YAHOOEOD" & Format(conta2, "00") & ".TXT", "Download Dati EOD Yahoo ...")
                    sstr = ""
                    conta2 = conta2 + 1
                    ValBarraAvanzamento(70 - NumTitoliEOD / 100)
                End If
            Next conta
            ValBarraAvanzamento(80 - NumTitoliEOD / 100)
            ' Any tickers left after the last full batch go into one more file with the next
            ' number. With no tickers at all, nothing is requested.
            If sstr <> "" Then
                sstr = Mid(sstr, 1, Len(sstr) - 1)
                path1str = PreferenzeGenerali.YahooAvanzateWebEODP1 & PreferenzeGenerali.YahooAvanzateWebEODP2 & sstr & PreferenzeGenerali.YahooAvanzateWebEODP3
                DownloadPage(path1str, path_db & "Temp\YAHOOEOD" & Format(conta2, "00") & ".TXT", "Download Dati EOD Yahoo ...")
            End If
            ValBarraAvanzamento(100 - NumTitoliEOD / 100)
            CursorOn()
            'clessidra[
            Cursor.Current = Cursors.Default
        Else
            PrintMsg("Connessione assente !!!  E' impossibile scaricare la Lista corrente ...")
            'clessidra[
            Cursor.Current = Cursors.Default
            'clessidra]
            frmMain.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Counts day boundaries from 1970-01-01 to d and multiplies by 86400. The result is the epoch
    ''' seconds of d's midnight, with the time of day dropped and no time-zone shift; for example,
    ''' 1970-01-03 15:00 gives 2 × 86400 = 172800. Dates before 1970 give negative values.
    ''' </summary>
    Public Function Date2Unix(ByVal d As Date) As Long
        Dim tmp As Long

        tmp = Microsoft.VisualBasic.DateAndTime.DateDiff("d", New Date(1970, 1, 1), d)

        tmp = tmp * 24 * 3600
        Date2Unix = tmp

    End Function

    ' UNIX time_t to Date
    Public Function Unix2Date(ByVal time_t As Long) As Date
        ' Adds time_t seconds to 1970-01-01 00:00 with no time-zone shift, so 172800 gives
        ' 1970-01-03 00:00. A value from Date2Unix therefore converts back to midnight of the
        ' original day.
        Unix2Date = DateAdd("s", time_t, New Date(1970, 1, 1))
    End Function

    ''' <summary>
    ''' Fetches a Yahoo finance page and stores two things from it: the crumb embedded in the page
    ''' goes into crumbstr, and the first cookie of the Set-Cookie header goes into cookstr. Under
    ''' On Error Resume Next a failing step is skipped, and the value it would have set keeps its
    ''' previous content.
    ''' </summary>
    Public Sub NewCrumb()
        On Error Resume Next
        Dim path1str As String
        Dim str As String
        Dim strcrumb As String
        Dim pos1 As Long
        Dim pos2 As Long

        ' crumbflag switches between two pages on successive calls, so each retry asks a different
        ' page than the previous call did.
        If crumbflag Then
            path1str = "https://it.finance.yahoo.com/indici-internazionali"
            crumbflag = False
        Else
            path1str = "https://it.finance.yahoo.com/futures-materie-prime/"
            crumbflag = True
        End If

        Dim objRequest = CreateObject("WinHttp.WinHttpRequest.5.1")
        ' Opened asynchronously; waitForResponse below blocks until the reply is complete, with
        ' DoEvents between steps to keep the form responsive.
        objRequest.Open("GET", path1str, True)
        Application.DoEvents()
        objRequest.setRequestHeader("If-Modified-Since", "Sat, 1 Jan 2000 00:00:00 GMT")
        objRequest.setRequestHeader("Content-Type", "application/x-www-form-urlencoded; charset=UTF-8")
        objRequest.Send()
        Application.DoEvents()
        objRequest.waitForResponse()
        Application.DoEvents()
        str = objRequest.ResponseText

        ' Searches, ignoring case, for the text CrumbStore":{"crumb":" and takes what follows it
        ' up to the next double quote. If the marker is absent, crumbstr is left unchanged. If no
        ' closing quote follows, Mid receives a negative length and the assignment is skipped.
        strcrumb = "CrumbStore"":{""crumb"":"""
        pos1 = InStr(1, str, strcrumb, CompareMethod.Text)
        If pos1 Then
            pos1 = pos1 + Len(strcrumb)
            pos2 = InStr(pos1, str, """", CompareMethod.Binary)
            crumbstr = Mid(str, pos1, pos2 - pos1)
        End If

        ' Keeps only the part before the first semicolon, so "name=value; path=/" gives
        ' "name=value".
        cookstr = Split(objRequest.GetResponseHeader("Set-Cookie"), ";")(0)

        ' An empty cookie falls back to the crumb, so the Cookie header sent later is not blank.
        If Trim(cookstr) <> "" Then
            cookstr = Trim(cookstr)
        Else
            cookstr = crumbstr
        End If


        objRequest = Nothing

    End Sub


End Module
