' Downloads daily price history for each ticker in the current list and optionally imports each
' saved text file, and also builds new ticker list files from a chosen basket in the database.
' DownloadPageYahooStorici loops over Lista2DownloadStorici up to NumTitoliStorici, logging to an
' f_status window, fetching each ticker with up to five attempts and passing the saved file to
' ReadPageTitoliYahooSt when importing is enabled. The module-level flags flagstorico and
' stopaggstor, plus the cookstr and crumbstr strings, are shared with NewCrumb and the rest of the
' module. PrintMsg is the common status-bar reporter and holds each message about one second.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Module MMain


    '############ DOWNLOAD - DOWNLOAD - DOWNLOAD - DOWNLOAD   ############
    Public Sub DownloadPageYahooStorici()

        ' With this handler any failing statement is skipped, so a failed send leaves risposta at
        ' the empty string set before it and the attempt simply counts as a failure.
        On Error Resume Next

        cookstr = ""
        crumbstr = ""
        crumbflag = False

        Dim ts As String
        Dim i, y As Integer

        Dim dw As New Microsoft.VisualBasic.Devices.Network
        If dw.IsAvailable = True Then

            flagstorico = -1

            Dim surl, s, risposta As String
            Dim t As Random

            Dim stdownl As New f_status
            stdownl.Show()

            CursorOff("Download della Lista " + PreferenzeGenerali.YahooStoriciListaTitoli + " in corso ...")

            ' The three lines above clear both strings, so NewCrumb runs on every call; the
            ' fallback below is used only if it still leaves either one empty.
            If cookstr = "" Or crumbstr = "" Then NewCrumb()
            If cookstr = "" Or crumbstr = "" Then
                cookstr = "r0.yzPz5dAL"  'perdita connessione: cookstr arbitrario
                crumbstr = "r0.yzPz5dAL"
            End If

            ' When the last-five-years option is on, the stored period is overwritten with now and
            ' now minus five years before any URL is built.
            If PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni <> FALSE Then
                PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = Now()
                PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = DateAdd("yyyy", -5, Now())
            End If

            For i = 0 To NumTitoliStorici - 1

                If cookstr = "" Then cookstr = Trim(Str(t))
                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Titolo:  " + Lista2DownloadStorici(i).Descrizione + "   [" + Lista2DownloadStorici(i).Lista + "]")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
                frmMain.ToolStripStatusLabel.Text = "Elaborazione del Titolo: " + Lista2DownloadStorici(i).Descrizione
                Application.DoEvents()

                ' Up to five attempts per ticker. A response is saved only when it holds the CSV
                ' header.
                For y = 1 To 5

                    ' period1 comes from the stored start date via Date2Unix, while period2 is
                    ' always one day past now rather than the stored end date
                    ' YahooStoriciScaricaPeriodoAl.
                    surl = PreferenzeGenerali.YahooAvanzateWebStoriciP1 + Lista2DownloadStorici(i).Ticker + "?period1=" + Trim(Str(Date2Unix(PreferenzeGenerali.YahooStoriciScaricaPeriodoDal))) + "&period2=" + Trim(Str(Date2Unix(DateAdd("d", 1, Now())))) + "&interval=1d&events=history&crumb=" + crumbstr

                    risposta = ""
                    Dim xx = CreateObject("WinHttp.WinHttpRequest.5.1")
                    xx.Open("GET", surl, False)
                    xx.setRequestHeader("If-Modified-Since", "Sat, 1 Jan 2000 00:00:00 GMT")
                    xx.setRequestHeader("Cookie", cookstr)
                    xx.send()
                    risposta = xx.ResponseText
                    xx = Nothing

                    ' InStr returns the match position, so any nonzero position counts as success,
                    ' wherever "Date" appears in the body. The old file is deleted first so the
                    ' append in WriteAllText writes only this response.
                    If InStr(1, risposta, "Date") Then
                        ts = path_db + "Temp\" + "YAHOOST_" + Trim(Lista2DownloadStorici(i).Ticker) + ".TXT"
                        If My.Computer.FileSystem.FileExists(ts) Then Kill(ts)
                        My.Computer.FileSystem.WriteAllText(ts, risposta, True)
                        Exit For
                    ElseIf y = 5 Then
                        frmMain.ToolStripStatusLabel.Text = "Download del Titolo: " & Lista2DownloadStorici(i).Descrizione & " non riuscito!!!"
                        Application.DoEvents()
                    Else
                        frmMain.ToolStripStatusLabel.Text = "Errore download del Titolo: " & Lista2DownloadStorici(i).Descrizione & ": attesa risposta dal server..."
                        Application.DoEvents()
                    End If

                    ' Exit For above skips this line, so NewCrumb runs only after failed attempts,
                    ' the fifth included, giving the next try a fresh crumbstr.
                    NewCrumb()

                Next

                s = ""
                System.Windows.Forms.Application.DoEvents()

                ' The path rebuilt here must match the one written above, Temp folder plus
                ' YAHOOST_ plus the trimmed ticker plus .TXT, or the import reads a different
                ' file.
                If PreferenzeGenerali.YahooAzioniImporta <> FALSE Then ReadPageTitoliYahooSt(path_db + "Temp\" + "YAHOOST_" + Trim(Lista2DownloadStorici(i).Ticker) + ".TXT", Lista2DownloadStorici(i).Lista, Lista2DownloadStorici(i).Descrizione, Lista2DownloadStorici(i).Ticker)
                ' Each ticker passes an equal share of 100, for example 25 when four tickers are
                ' listed.
                ValBarraAvanzamento(100 / NumTitoliStorici)

                ' The stop flag is tested once per ticker, after its import, so a stop request
                ' ends the run between tickers and never during a download.
                If stopaggstor <> FALSE Then Exit For

            Next
            ValBarraAvanzamento(100 - (NumTitoliStorici) / 100)

            If stopaggstor <> FALSE Then
                PrintMsg("Caricamento interrotto dall'Utente !")
                stdownl.listr.Items.Add(" ")
                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Caricamento interrotto dall'Utente !")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
            Else
                PrintMsg("Fine Elaborazione !")
                stdownl.listr.Items.Add(" ")
                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Fine Elaborazione !")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
            End If

            ' Both flags are reset whether the run finished or was stopped, so the next call
            ' starts with stopaggstor cleared.
            stopaggstor = FALSE
            flagstorico = FALSE

            CursorOn()
            Cursor.Current = System.Windows.Forms.Cursors.Default

        Else

            ' With no network nothing is downloaded, flagstorico is left untouched and no status
            ' window is opened.
            PrintMsg("Connessione assente !!!  E' impossibile scaricare la Lista corrente ...")
            Cursor.Current = System.Windows.Forms.Cursors.Default
            frmMain.Cursor = System.Windows.Forms.Cursors.Default

        End If

    End Sub
    ''' <summary>
    ''' Same flow as DownloadPageYahooStorici, but a single request per ticker through DownloadPage
    ''' with the date range encoded as separate query fields and no cookie or crumb.
    ''' </summary>
    Public Sub DownloadPageYahooStorici_OLD()

        Dim i As Integer
        Dim s, surl As String

        Dim dw As New Microsoft.VisualBasic.Devices.Network
        If dw.IsAvailable = True Then

            flagstorico = -1

            Dim stdownl As New f_status
            stdownl.Show()

            CursorOff("Download della Lista " + PreferenzeGenerali.YahooStoriciListaTitoli + " in corso ...")

            If PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni <> FALSE Then
                PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = Now()
                PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = DateAdd("yyyy", -5, Now())
            End If

            For i = 0 To NumTitoliStorici - 1

                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Titolo:  " + Lista2DownloadStorici(i).Descrizione + "   [" + Lista2DownloadStorici(i).Lista + "]")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
                frmMain.ToolStripStatusLabel.Text = "Elaborazione del Titolo: " + Lista2DownloadStorici(i).Descrizione
                Application.DoEvents()

                ' Months are sent zero-based and years padded to four digits: an end date on the
                ' 15th of March gives d=2&e=15, and a start date on the 1st of January gives
                ' a=0&b=1.
                surl = PreferenzeGenerali.YahooAvanzateWebStoriciP1 + Lista2DownloadStorici(i).Ticker + "&d=" + Trim(Str(DatePart(DateInterval.Month, PreferenzeGenerali.YahooStoriciScaricaPeriodoAl) - 1)) + "&e=" + Trim(Str(DatePart(DateInterval.Day, PreferenzeGenerali.YahooStoriciScaricaPeriodoAl))) + "&f=" + Format(DatePart(DateInterval.Year, PreferenzeGenerali.YahooStoriciScaricaPeriodoAl), "0000") + "&g=d&a=" + Trim(Str(DatePart(DateInterval.Month, PreferenzeGenerali.YahooStoriciScaricaPeriodoDal) - 1)) + "&b=" + Trim(Str(DatePart(DateInterval.Day, PreferenzeGenerali.YahooStoriciScaricaPeriodoDal))) + "&c=" + Format(DatePart(DateInterval.Year, PreferenzeGenerali.YahooStoriciScaricaPeriodoDal), "0000") + "&ignore=.csv"
                DownloadPage(surl, path_db + "Temp\" + "YAHOOST_" + Trim(Lista2DownloadStorici(i).Ticker) + ".TXT", "Download Dati EOD Yahoo ...")

                s = ""
                System.Windows.Forms.Application.DoEvents()

                If PreferenzeGenerali.YahooAzioniImporta <> FALSE Then ReadPageTitoliYahooSt(path_db + "Temp\" + "YAHOOST_" + Trim(Lista2DownloadStorici(i).Ticker) + ".TXT", Lista2DownloadStorici(i).Lista, Lista2DownloadStorici(i).Descrizione, Lista2DownloadStorici(i).Ticker)
                ValBarraAvanzamento(100 / NumTitoliStorici)

                If stopaggstor <> FALSE Then Exit For

            Next
            ValBarraAvanzamento(100 - (NumTitoliStorici) / 100)

            If stopaggstor <> FALSE Then
                PrintMsg("Caricamento interrotto dall'Utente !")
                stdownl.listr.Items.Add(" ")
                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Caricamento interrotto dall'Utente !")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
            Else
                PrintMsg("Fine Elaborazione !")
                stdownl.listr.Items.Add(" ")
                stdownl.listr.Items.Add(Format(Now(), "HH:mm:ss") + "  Fine Elaborazione !")
                stdownl.listr.Refresh()
                stdownl.listr.SelectedIndex = stdownl.listr.Items.Count - 1
            End If

            stopaggstor = FALSE
            flagstorico = FALSE

            CursorOn()
            Cursor.Current = System.Windows.Forms.Cursors.Default

        Else

            PrintMsg("Connessione assente !!!  E' impossibile scaricare la Lista corrente ...")
            Cursor.Current = System.Windows.Forms.Cursors.Default
            frmMain.Cursor = System.Windows.Forms.Cursors.Default

        End If

    End Sub
    ''' <summary>
    ''' Deletes any existing target file, then downloads strurl into strnfile with WebClient,
    ''' reporting progress and failures in the status bar.
    ''' </summary>
    Public Sub DownloadPage(ByVal strurl As String, ByVal strnfile As String, ByVal strmsg As String)

        ' Any error jumps to errore, where the message depends on the file extension; the cursor
        ' is reset on every failure path.
        On Error GoTo errore

        Dim Network As New Microsoft.VisualBasic.Devices.Network
        If Network.IsAvailable = True Then
            frmMain.ToolStripStatusLabel.Text = strmsg
            Application.DoEvents()
            ' Deleting first means a failed download cannot leave an earlier copy of the file in
            ' place.
            If My.Computer.FileSystem.FileExists(strnfile) Then Kill(strnfile)
            Dim w As New System.Net.WebClient
            w.DownloadFile(strurl, strnfile)
            Application.DoEvents()
            frmMain.ToolStripStatusLabel.Text = "Download completato."
        Else
            ' The last four characters are compared, so a target ending in ".zip" is reported as
            ' no update available instead of a connection error.
            If Mid(strnfile, Len(strnfile) - 3, 4) = ".zip" Then
                PrintMsg("Nessun Aggiornamento disponibile ...")
            Else
                PrintMsg("Connessione assente !!!  E' impossibile scaricare il file corrente ...")
            End If
            Cursor.Current = System.Windows.Forms.Cursors.Default
            frmMain.Cursor = System.Windows.Forms.Cursors.Default
        End If
        Exit Sub
errore:
        If Mid(strnfile, Len(strnfile) - 3, 4) = ".zip" Then
            PrintMsg("Nessun Aggiornamento disponibile ...")
        Else
            PrintMsg("Errore nel download del file corrente !!!")
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
        frmMain.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Lets the user pick a security, then writes every ticker of that security's basket into a new
    ''' .lis file and refreshes the list combo on the main form.
    ''' </summary>
    Public Sub DownloadListaTitoliPaniereYahoo()

        f_scegli.ShowDialog()
        ' rntitolo is read right after the dialog closes; zero means no choice was made and
        ' nothing is written.
        If rntitolo = 0 Then Exit Sub

        Dim sql As New OleDbCommand
        sql.Connection = DBConnessione2
        sql.CommandType = CommandType.Text

        cmdsql = "SELECT Tipo, Paniere, RN FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolo)
        sql.CommandText = cmdsql
        Dim adaptersql3 As New OleDbDataAdapter
        adaptersql3.SelectCommand = sql
        Dim datasetsql3 As New DataSet
        adaptersql3.Fill(datasetsql3)
        Dim p1 As String
        Dim p2 As String
        ' p1 and p2 hold Tipo and Paniere of the chosen row and form the default list name; if no
        ' row matches they stay Nothing and the default is a single space.
        If datasetsql3.Tables(0).Rows.Count > 0 Then
            p1 = datasetsql3.Tables(0).Rows(0).Item(0)
            p2 = datasetsql3.Tables(0).Rows(0).Item(1)
        End If
        datasetsql3 = Nothing
        adaptersql3 = Nothing
        sql = Nothing

        Dim nr As Integer = 0
        Dim tit, ttk, riga As String
        Dim d As DataRow

        Dim nlis As String = ""
PROVANOMINE:
        nlis = InputBox("Digita il Nome della nuova Lista Yahoo:" + Chr(13) + Chr(10) + " (massimo 20 caratteri)", "Creazione di una nuova Lista Titoli ...", p1 + " " + p2)
        ' An empty reply, as from Cancel, ends the routine. A trailing ".lis" is removed
        ' case-insensitively and the name is cut to 20 characters, so "Mia Lista.LIS" becomes "Mia
        ' Lista".
        If nlis = "" Then Exit Sub
        If LCase(Right(nlis, 4)) = ".lis" Then nlis = Mid(nlis, 1, Len(nlis) - 4)
        If Len(nlis) > 20 Then nlis = Mid(nlis, 1, 20)

        If My.Computer.FileSystem.FileExists(path_db + "Liste Titoli Yahoo\" + nlis + ".lis") Then
            Dim smg As Integer
            smg = MsgBox("Sovrascrivere la lista  " + nlis + " ?", vbYesNo)
            ' Answering No jumps back to the name prompt instead of leaving, so the user may try
            ' names until one is new, overwritten or empty.
            If smg = vbYes Then
                Kill(path_db + "Liste Titoli Yahoo\" + nlis + ".lis")
            Else
                GoTo PROVANOMINE
            End If
        End If

        cmdsql = "SELECT Paniere, RN, Nome, Ticker3 FROM Titoli WHERE Paniere=%s ORDER BY Nome "
        SetParSQL(cmdsql, ClearPercent(p2))
        sql = New OleDbCommand
        sql.Connection = DBConnessione2
        sql.CommandType = CommandType.Text
        sql.CommandText = cmdsql
        adaptersql3 = New OleDbDataAdapter
        adaptersql3.SelectCommand = sql
        datasetsql3 = New DataSet
        adaptersql3.Fill(datasetsql3)

        nr = 0
        If datasetsql3.Tables(0).Rows.Count > 0 Then
            ' Rows come ordered by Nome; each with a nonblank Ticker3 is appended as "ticker;name"
            ' with the name cut to 24 characters, while null fields become a space and blank
            ' tickers are skipped.
            For Each d In datasetsql3.Tables(0).Rows
                nr = nr + 1
                If IsDBNull(d.Item("Nome")) = True Then tit = " " Else tit = d.Item("Nome")
                If IsDBNull(d.Item("Ticker3")) = True Then ttk = " " Else ttk = d.Item("Ticker3")
                If Trim(ttk) <> "" Then
                    riga = Trim(ttk) + ";" + Trim(Mid(tit, 1, 24))
                    ' Each line is appended to the file, which is why an existing file with this
                    ' name is deleted above before writing starts.
                    My.Computer.FileSystem.WriteAllText(path_db + "Liste Titoli Yahoo\" + nlis + ".lis", riga + Chr(13) + Chr(10), True)
                End If
            Next
        End If
        datasetsql3 = Nothing
        adaptersql3 = Nothing
        sql = Nothing

        ' Aggiorna Liste Yahoo ---------------------------------------------------------
        frmMain.c_EODlista.Items.Clear()
        ' The blank first entry lets the combo show no list selected.
        frmMain.c_EODlista.Items.Add(" ")
        Dim sfileb As String
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(path_db + "Liste Titoli Yahoo", FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            sfileb = Trim(foundFile)
            ' Starting two characters past the folder path skips the separating backslash, and the
            ' next line drops ".lis", so a file named FTSE.lis in that folder appears as FTSE.
            sfileb = Mid(sfileb, Len(path_db + "Liste Titoli Yahoo") + 2)
            sfileb = Mid(sfileb, 1, Len(Trim(sfileb)) - 4)
            frmMain.c_EODlista.Items.Add(sfileb)
        Next foundFile
        ' The combo text is set back to the preferred list after the rebuild, even if that list is
        ' not among the files found.
        frmMain.c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli

    End Sub

    ''' <summary>
    ''' Shows a message in the status bar and then spins for about one second while pumping UI
    ''' events, so every caller is held that long and each message stays visible at least that long.
    ''' </summary>
    Public Sub PrintMsg(ByVal messaggio As String)
        On Error Resume Next
        frmMain.ToolStripStatusLabel.Text = messaggio
        Dim tempo As Object
        tempo = Now()
        While (Now() < DateAdd("s", 1, tempo))
            Application.DoEvents()
        End While
    End Sub

End Module
