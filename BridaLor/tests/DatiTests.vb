Imports System.Globalization

''' <summary>
''' The data files (new, open, save-as, compaction, backup), the automatic update, the real-time feed
''' from Excel, the registration dialog, the decimal-separator assistant, the password, help and about.
''' </summary>
Public Class DatiTests

    ' The main window as the user has it, its clock stopped after each job that restarts it.
    Private Shared Function Principale() As frmMain
        Dim m As frmMain = Forms.frmMain
        m.Show()
        m.timer1.Stop()
        Return m
    End Function

    ' Reads SQL from the system database (Miroto.mdb) through the program's OleDbDataAdapter.
    Private Shared Function Sistema(ByVal sql As String) As DataTable
        ' The adapter is held as Object, so the Fill below is resolved late, at run time. It runs
        ' sql on DBConnessione, and only the first table of the filled set is returned.
        Dim a As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"), sql, DBConnessione)
        Dim ds As New DataSet
        a.Fill(ds)
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' New, Save As and Open each change the current data file. The rows inserted before each step
    ''' show which file is current afterwards: Enel is only in the starting file, and Eni is only in
    ''' the copy made from the new one.
    ''' </summary>
    <Fact>
    Public Sub IlDatabaseDatiNuovoSalvatoConNomeEdApertoDiventaQuelloCorrente()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Enel')")
        ' Each dialog the menu action opens is passed to the second action, which types the name
        ' without extension; the check on name_db2 shows that .mdb is added.
        Dialoghi(Sub() m.NewToolStripMenuItem.PerformClick(), Sub(w) Digita(w, "Prova"))
        m.timer1.Stop()
        Assert.Equal(path_db & "Prova.mdb", name_db2)
        ' A new file holds no titles, so the Enel row added earlier is not in it.
        Assert.Equal(0, Leggi("SELECT * FROM Titoli").Rows.Count)
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Eni')")
        Dialoghi(Sub() m.SaveToolStripMenuItem.PerformClick(), Sub(w) ScegliFile(w, "Copia.mdb"))
        m.timer1.Stop()
        ' Save As makes the copy current and also stores its name as the last database used.
        Assert.Equal({"Copia.mdb", "Copia.mdb"}, {m.StatusNameDBLabel.Text, PreferenzeGenerali.GeneraleNomeUltimoDB})
        Assert.Equal("Eni", Leggi("SELECT Nome FROM Titoli").Rows(0)(0))
        Dialoghi(Sub() m.OpenToolStripMenuItem.PerformClick(), Sub(w) ScegliFile(w, "MomDatiVT.mdb"))
        m.timer1.Stop()
        Assert.Equal({"MomDatiVT.mdb", "MomDatiVT.mdb"}, {m.StatusNameDBLabel.Text, PreferenzeGenerali.GeneraleNomeUltimoDB})
        Assert.Equal("Enel", Leggi("SELECT Nome FROM Titoli").Rows(0)(0))
        ' The split button repeats the last of the three.
        Assert.Equal("Apri", m.spldatabase.Text)
    End Sub

    ''' <summary>
    ''' Two refusals are checked: a new file may not take an existing name, and Save As may not
    ''' target the system database. Both leave the current file and the system database as they
    ''' were.
    ''' </summary>
    <Fact>
    Public Sub UnNomeGiaPresenteEIlDatabaseDiSistemaNonSiSovrascrivono()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        m.timer1.Start()
        ' MomDatiVT is the name of the current file, so exactly one message must appear and no
        ' file is created.
        Dim testi As List(Of String) = Messaggi(Sub() Dialoghi(Sub() m.NewToolStripMenuItem.PerformClick(), Sub(w) Digita(w, "MomDatiVT")))
        Assert.Equal({"File di Database già esistente !!!  Ripetere l'operazione con un nome di file diverso."}, testi)
        ' Miroto.mdb by its full path, written with "/" as Mono's dialog gives it.
        testi = Messaggi(Sub() Dialoghi(Sub() m.SaveToolStripMenuItem.PerformClick(), Sub(w) ScegliFile(w, Path.Combine(d, "Miroto.mdb"))))
        ' The clock goes on.
        Assert.True(m.timer1.Enabled)
        m.timer1.Stop()
        Assert.Contains("Copia del Database non autorizzata. Non è possibile copiare il Database Dati sul Database di Sistema !!!", testi)
        ' name_db2 still holds the starting file, so the refused Save As did not switch files.
        Assert.Equal(path_db & "MomDatiVT.mdb", name_db2)
        ' A single TradingSystems row shows that the system database was not replaced by the data
        ' file.
        Assert.Equal(1, Sistema("SELECT * FROM TradingSystems").Rows.Count)
    End Sub

    ''' <summary>
    ''' Adds 300 daily rows with closes 1 to 300 and deletes all but the first two, leaving free
    ''' space for compaction to reclaim. Afterwards the file must be smaller and no new.mdb may be
    ''' left behind. The closes 1 and 2 must still come back in date order, and the title must
    ''' remain.
    ''' </summary>
    <Fact>
    Public Sub LaCompattazioneRiduceIlFileEMantieneIDati()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Enel')")
        For i As Integer = 1 To 300
            ' The ? placeholders are positional and filled in order: first the date i days after
            ' the start, then the close i.
            Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (1, ?, ?)", New Date(2020, 1, 1).AddDays(i), i)
        Next
        Esegui("DELETE FROM Valori WHERE Chiusura > 2")
        ' The size is measured after the deletes, so only space reclaimed by compaction can make
        ' the file smaller.
        Dim prima As Long = New FileInfo(Path.Combine(d, "MomDatiVT.mdb")).Length
        m.CompattaIlDatabaseCorrenteToolStripMenuItem.PerformClick()
        m.timer1.Stop()
        Assert.True(New FileInfo(Path.Combine(d, "MomDatiVT.mdb")).Length < prima)
        Assert.False(File.Exists(Path.Combine(d, "new.mdb")))
        Assert.Equal({1.0, 2.0}, Leggi("SELECT Chiusura FROM Valori ORDER BY Data").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
        Assert.Equal("Enel", Leggi("SELECT Nome FROM Titoli").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' A leftover new.mdb makes compaction fail. The Enel row exists only in the current file,
    ''' inserted after the copy was made, so finding it afterwards shows that the copy was not put
    ''' in its place.
    ''' </summary>
    <Fact>
    Public Sub UnaCompattazioneNonRiuscitaNonRiportaIndietroIDati()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        ' A copy left over from an earlier compaction, older than the security added below.
        File.Copy(Path.Combine(d, "MomDatiVT.mdb"), Path.Combine(d, "new.mdb"))
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Enel')")
        Dim testi As List(Of String) = Messaggi(Sub() m.CompattaIlDatabaseCorrenteToolStripMenuItem.PerformClick())
        m.timer1.Stop()
        ' Single also requires that exactly one message was shown.
        Assert.Contains("Compattazione non riuscita", testi.Single())
        Assert.Equal("Enel", Leggi("SELECT Nome FROM Titoli").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Backs up the databases and user folders to a zip chosen in a dialog, deletes a title and a
    ''' list file, restores from the same zip, and finds both back.
    ''' </summary>
    <Fact>
    Public Sub IlBackupInUnoZipSiRipristina()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Enel')")
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo/Italia.lis"), "ENEL.MI" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "Modelli/Mio.mbt"), "ENEL.MI")
        ' A file is written into Temp only to show that Temp is left out, since it is absent from
        ' the expected entry names.
        File.WriteAllText(Path.Combine(d, "Temp/YAHOOEOD_ENEL.TXT"), "")
        Dim zip As String = Path.Combine(d, "Update/Backup.zip")
        Dialoghi(Sub() m.ToolStripMenuCreaBackup.PerformClick(), Sub(w) ScegliFile(w, zip))
        Using z As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(zip)
            ' Ordinal sorting puts each folder entry, ending in /, just before the files inside
            ' it, so the comparison does not depend on the order in which the zip was written.
            Assert.Equal({"Liste Titoli Yahoo/", "Liste Titoli Yahoo/Italia.lis", "Miroto.mdb", "Modelli/", "Modelli/Mio.mbt", "MomDatiVT.mdb", "MomDatiVTPrototipoVuoto.mdb"}, z.EntryFileNames.OrderBy(Function(x) x, StringComparer.Ordinal))
        End Using
        Esegui("DELETE FROM Titoli")
        File.Delete(Path.Combine(d, "Liste Titoli Yahoo/Italia.lis"))
        ' The restore also goes through a file dialog and must show exactly the success message.
        Dim testi As List(Of String) = Messaggi(Sub() Dialoghi(Sub() m.ToolStripMenuRipristinaBackup.PerformClick(), Sub(w) ScegliFile(w, zip)))
        Assert.Equal({"Il ripristino del Backup è avvenuto con successo. " & vbCrLf & "Si consiglia di riavviare BridaLor per rendere effettive le modifiche nel programma."}, testi)
        Assert.Equal("Enel", Leggi("SELECT Nome FROM Titoli").Rows(0)(0))
        Assert.Equal("ENEL.MI" & vbCrLf, File.ReadAllText(Path.Combine(d, "Liste Titoli Yahoo/Italia.lis")))
    End Sub

    ''' <summary>
    ''' A web proxy on 127.0.0.1 for the program's requests, made the default while it lives: it
    ''' answers each with corpo (404 when Nothing) and notes the addresses asked.
    ''' </summary>
    Private Class Proxy
        Implements IDisposable
        ReadOnly ascolto As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ''' <summary>
        ''' The default proxy in force before this one, put back on Dispose.
        ''' </summary>
        ReadOnly prima As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        ''' <summary>
        ''' Filled from the listener thread, under a lock on the list itself.
        ''' </summary>
        ReadOnly Property Richieste As New List(Of String)

        Sub New(ByVal corpo As Byte())
            ascolto.Start()
            ' The listener was created on port 0, so the system picked a free port; after Start
            ' the port is read back from LocalEndpoint. Only requests that use the default proxy
            ' reach it.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(ascolto.LocalEndpoint, Net.IPEndPoint).Port)
            ' One background thread serves connections one at a time. It ends when Stop in Dispose
            ' makes AcceptTcpClient throw, which the empty Catch absorbs, and IsBackground keeps
            ' it from holding the process open.
            Dim t As New Threading.Thread(Sub()
                                              Try
                                                  Do
                                                      Using c As Net.Sockets.TcpClient = ascolto.AcceptTcpClient(), s As Net.Sockets.NetworkStream = c.GetStream()
                                                          Dim r As New StreamReader(s)
                                                          SyncLock Richieste
                                                              ' Through a proxy the request line carries the
                                                              ' absolute address, as in GET address HTTP/1.1, so
                                                              ' the second space-separated part is the full
                                                              ' address asked for.
                                                              Richieste.Add(r.ReadLine().Split(" "c)(1))
                                                          End SyncLock
                                                          ' Skips headers up to the blank line. At end of
                                                          ' stream ReadLine gives Nothing, and Nothing = "" is
                                                          ' True in Visual Basic, so a closed connection also
                                                          ' ends the loop.
                                                          Do Until r.ReadLine() = ""
                                                          Loop
                                                          ' Content-Length tells the client where the body
                                                          ' ends. With corpo Nothing the answer is a 404 with
                                                          ' a length of 0 and no body.
                                                          Dim testa As Byte() = Text.Encoding.ASCII.GetBytes(If(corpo Is Nothing, "HTTP/1.0 404 Not Found" & vbCrLf & "Content-Length: 0", "HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & corpo.Length) & vbCrLf & vbCrLf)
                                                          s.Write(testa, 0, testa.Length)
                                                          If corpo IsNot Nothing Then s.Write(corpo, 0, corpo.Length)
                                                      End Using
                                                  Loop
                                              Catch
                                              End Try
                                          End Sub) With {.IsBackground = True}
            t.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The proxy is restored before the listener stops, so later requests are not sent to a
            ' closed port.
            Net.WebRequest.DefaultWebProxy = prima
            ascolto.Stop()
        End Sub
    End Class

    ' The patch that the update server would give: update.lst and the files it names.
    Private Shared Function Patch() As Byte()
        ' Builds the zip in memory. update.lst lists one file per line as name,folder after a
        ' header line that starts with ;. An empty folder is given to the files the update test
        ' expects in the program folder.
        Using z As New Ionic.Zip.ZipFile, b As New MemoryStream
            z.AddEntry("update.lst", ";file,cartella" & vbCrLf & "Italia.lis,Liste Titoli Yahoo\" & vbCrLf & "Leggimi.txt," & vbCrLf & "Miroto Trader.exe," & vbCrLf)
            z.AddEntry("Italia.lis", "NUOVA.MI")
            z.AddEntry("Leggimi.txt", "versione nuova")
            z.AddEntry("Miroto Trader.exe", "eseguibile nuovo")
            z.Save(b)
            Return b.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' The proxy serves the patch while the clock runs. The program then places each file in its
    ''' folder, keeps the replaced ones in one subfolder of Update/Backup and deletes update.lst. It
    ''' shows one message and disposes the main window, after which the updater moves the new
    ''' executable into place.
    ''' </summary>
    <Fact>
    Public Sub LAggiornamentoCopiaIFileDellaPatchEAvviaMomUpdater()
        Dim d As String = Avvia()
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            ' The updater and libraries are copied into the test folder. The executable file there
            ' holds only known text, so the old and new copies can be told apart by content.
            If f.EndsWith(".dll") OrElse Path.GetFileName(f).StartsWith("MomUpdater.exe") Then File.Copy(f, Path.Combine(d, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(d, "Miroto Trader.exe"), "eseguibile vecchio")
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo/Italia.lis"), "ENEL.MI")
        Dim m As frmMain = Principale()
        Dim testi As List(Of String)
        Using p As New Proxy(Patch())
            ' The first tick of the clock checks for updates once.
            eseguiupdate = -1
            testi = Messaggi(Sub()
                                 m.timer1.Start()
                                 ' eseguiupdate going back to 0 marks the end of the update job.
                                 ' The loop pumps messages so that the tick, and the dialogs it
                                 ' raises, can run meanwhile.
                                 Do Until eseguiupdate = 0
                                     Application.DoEvents()
                                     Threading.Thread.Sleep(20)
                                 Loop
                             End Sub)
            Application.DoEvents()
            ' Exactly one request is made, for a zip whose name ends in the version's major, minor
            ' and minor revision, each as two digits: a part of 3 becomes 03.
            Assert.Equal({"http://updates.example/Update/Patch_MT" & Format(GetType(frmMain).Assembly.GetName().Version.Major, "00") & Format(GetType(frmMain).Assembly.GetName().Version.Minor, "00") & Format(GetType(frmMain).Assembly.GetName().Version.MinorRevision, "00") & ".zip"}, p.Richieste)
        End Using
        Assert.Equal({"L'aggiornamento del software è avvenuto con successo. " & vbCrLf & "Per rendere effettive le modifiche, Miroto Trader verrà riavviato."}, testi)
        Assert.Equal("NUOVA.MI", File.ReadAllText(Path.Combine(d, "Liste Titoli Yahoo/Italia.lis")))
        Assert.Equal("versione nuova", File.ReadAllText(Path.Combine(d, "Leggimi.txt")))
        ' Single requires that exactly one backup subfolder was made, holding the replaced list
        ' and executable with their old content.
        Dim copie As String = Directory.GetDirectories(Path.Combine(d, "Update/Backup")).Single()
        Assert.Equal({"ENEL.MI", "eseguibile vecchio"}, {File.ReadAllText(Path.Combine(copie, "Italia.lis")), File.ReadAllText(Path.Combine(copie, "Miroto Trader.exe"))})
        ' update.lst no longer exists in Update once the files have been applied.
        Assert.False(File.Exists(Path.Combine(d, "Update/update.lst")))
        Assert.True(m.IsDisposed)
        ' MomUpdater, started by the program as it ends, puts the new executable in place after ten seconds.
        For i As Integer = 1 To 120
            ' Waits up to 120 times 500 ms, about a minute, for the new executable to leave
            ' Update.
            If Not File.Exists(Path.Combine(d, "Update/Miroto Trader.exe")) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' The new text in the program folder shows that the file was moved into place, not only
        ' removed.
        Assert.Equal("eseguibile nuovo", File.ReadAllText(Path.Combine(d, "Miroto Trader.exe")))
        Assert.True(m.IsDisposed)
    End Sub

    ''' <summary>
    ''' The proxy answers 404 and CheckUpdate is called directly. The status bar is followed through
    ''' TextChanged because its message is replaced before the call returns. The program must stay
    ''' open, with Update left empty.
    ''' </summary>
    <Fact>
    Public Sub SenzaPatchLaBarraDiStatoLoDiceEIlProgrammaProsegue()
        Dim d As String = Avvia()
        Dim m As frmMain = Forms.frmMain
        Dim stato As New List(Of String)
        AddHandler m.ToolStripStatusLabel.TextChanged, Sub() stato.Add(m.ToolStripStatusLabel.Text)
        Using p As New Proxy(Nothing)
            CheckUpdate()
        End Using
        Assert.Contains("Nessun Aggiornamento disponibile ...", stato)
        Assert.Equal("Nessun Portafoglio Attivo.", m.ToolStripStatusLabel.Text)
        Assert.False(m.IsDisposed)
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(d, "Update")))
    End Sub

    ' Writes the workbook file (.xlsx, as Excel saves it) with one sheet named foglio holding these rows
    ' of text, numbers and dates.
    Private Shared Sub Cartella(ByVal file As String, ByVal foglio As String, ByVal ParamArray righe()() As Object)
        ' Each row becomes a row element numbered from 1. Strings are written inline, so no
        ' shared-strings part is needed, and dates as their OLE serial number with style 1. Other
        ' values use invariant culture, so the decimal point is a dot. Nothing leaves the cell
        ' out, and it reads as empty.
        Dim celle As New Text.StringBuilder
        For r As Integer = 0 To righe.Length - 1
            celle.Append("<row r=""" & r + 1 & """>")
            For c As Integer = 0 To righe(r).Length - 1
                ' Column letters come from Chr(65 + c): the ninth value of the third row gives
                ' Chr(73) and 3, so I3. This holds only up to column Z, 26 values a row.
                Dim v As Object = righe(r)(c), posto As String = " r=""" & Chr(65 + c) & r + 1 & """"
                If TypeOf v Is String Then
                    celle.Append("<c" & posto & " t=""inlineStr""><is><t>" & v & "</t></is></c>")
                ElseIf TypeOf v Is Date Then
                    celle.Append("<c" & posto & " s=""1""><v>" & CDate(v).ToOADate() & "</v></c>")
                ElseIf v IsNot Nothing Then
                    celle.Append("<c" & posto & "><v>" & Convert.ToString(v, CultureInfo.InvariantCulture) & "</v></c>")
                End If
            Next
            celle.Append("</row>")
        Next
        Dim ns As String = " xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"""
        ' rels wraps relationship entries. rel builds one whose Id is the same word as its type,
        ' and workbook.xml uses that Id as r:id to find the sheet.
        Dim rels = Function(voci As String) "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" & voci & "</Relationships>"
        Dim rel = Function(tipo As String, dove As String) "<Relationship Id=""" & tipo & """ Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/" & tipo & """ Target=""" & dove & """/>"
        Using z As New Ionic.Zip.ZipFile
            ' The parts in order: root relationships pointing to the workbook, the workbook naming
            ' its one sheet, the workbook's relationships to the sheet and styles, the styles, and
            ' the sheet data.
            z.AddEntry("_rels/.rels", rels(rel("officeDocument", "xl/workbook.xml")))
            z.AddEntry("xl/workbook.xml", "<workbook" & ns & "><sheets><sheet name=""" & foglio & """ sheetId=""1"" r:id=""worksheet""/></sheets></workbook>")
            z.AddEntry("xl/_rels/workbook.xml.rels", rels(rel("worksheet", "worksheets/sheet1.xml") & rel("styles", "styles.xml")))
            ' Style 1 uses built-in number format 14, a date format, so cells written with s=1
            ' read back as dates, not plain numbers.
            z.AddEntry("xl/styles.xml", "<styleSheet" & ns & "><cellXfs count=""2""><xf numFmtId=""0""/><xf numFmtId=""14"" applyNumberFormat=""1""/></cellXfs></styleSheet>")
            z.AddEntry("xl/worksheets/sheet1.xml", "<worksheet" & ns & "><sheetData>" & celle.ToString() & "</sheetData></worksheet>")
            z.Save(file)
        End Using
    End Sub

    ''' <summary>
    ''' Header row in columns A to I; every data row below follows the same column order.
    ''' </summary>
    Private Shared ReadOnly Intestazione As Object() = {"Titolo", "Data", "Chiusura", "Apertura", "Minimo", "Massimo", "Volume", "Diff", "Ticker"}

    ''' <summary>
    ''' Turns the live update on, waits for one tick of its clock and turns it off. It then checks
    ''' that each sheet row was written to Valori for the title with the matching ticker, one row
    ''' per title.
    ''' </summary>
    <Fact>
    Public Sub IDatiRealTimeDaExcelScrivonoIValoriDeiTitoli()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        ' The expected rows take these two titles as RNTitolo 1 and 2, in insertion order.
        Esegui("INSERT INTO Titoli (Nome, Ticker2) VALUES ('Enel', 'ENEL')")
        Esegui("INSERT INTO Titoli (Nome, Ticker2) VALUES ('Intesa', 'ISP')")
        Dim xls As String = Path.Combine(d, "Import/Excel/Quote.xlsx")
        Cartella(xls, "Quote", Intestazione,
                 New Object() {"Enel", #12/14/2026#, 6.52, 6.4, 6.35, 6.6, 1200000, 1.5, "ENEL"},
                 New Object() {"Intesa", #12/14/2026#, 3.1, 3.05, 3.01, 3.12, 800000, -0.3, "ISP"})
        PreferenzeGenerali.ExcelFilePerAggiornamento = xls
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = "Quote"
        PreferenzeGenerali.ExcelVisualizzaOpzioni = 0
        m.AggiornaDaExcel.PerformClick()
        Assert.True(m.AggiornaDaExcelButton.Checked)
        ' The Excel clock reads the sheet at each tick.
        Dim fatto As Boolean = False
        ' This handler is added after the program's own, and handlers run in the order added, so
        ' by the time fatto is set the program's tick has already read the sheet.
        AddHandler m.TimerExcel.Tick, Sub() fatto = True
        Do Until fatto
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        m.AggiornaDaExcel.PerformClick()
        ' The second click turns the live update off and stops its clock.
        Assert.False(m.TimerExcel.Enabled)
        ' Each row is joined as number, date, open, low, high, close, volume and difference,
        ' rounded to two decimals in invariant culture. The first sheet row gives
        ' 6.4|6.35|6.6|6.52|1200000|1.5 after its number and date.
        Assert.Equal({"1|2026-12-14|6.4|6.35|6.6|6.52|1200000|1.5", "2|2026-12-14|3.05|3.01|3.12|3.1|800000|-0.3"},
                     Leggi("SELECT RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza FROM Valori ORDER BY RNTitolo").Rows.Cast(Of DataRow).Select(
                        Function(r) r(0) & "|" & CDate(r(1)).ToString("yyyy-MM-dd") & "|" & String.Join("|", r.ItemArray.Skip(2).Select(Function(x) Math.Round(CDbl(x), 2).ToString(CultureInfo.InvariantCulture)))))
    End Sub

    ''' <summary>
    ''' Calls EseguiAggiornaDaExcel directly, without the clock, to check which rows are skipped,
    ''' where reading stops and how errors reach the status bar.
    ''' </summary>
    <Fact>
    Public Sub DaExcelSiSaltanoTitoliIgnotiEChiusureVuoteELaLetturaFiniscePrimaDiUnTickerVuoto()
        Dim d As String = Avvia()
        Esegui("INSERT INTO Titoli (Nome, Ticker2) VALUES ('Enel', 'ENEL')")
        Esegui("INSERT INTO Titoli (Nome, Ticker2) VALUES ('Intesa', 'ISP')")
        Dim xls As String = Path.Combine(d, "Import/Excel/Quote.xlsx")
        ' Only the Enel row gets written. The unknown title is skipped, and the first Intesa row
        ' has a close of 0. The fourth row has only three cells and no ticker, so reading ends
        ' there and the last Intesa row is never read.
        Cartella(xls, "Foglio1", Intestazione,
                 New Object() {"Ignoto", #12/14/2026#, 9.9, 9, 9, 9.9, 10, 0, "XYZ"},
                 New Object() {"Intesa", #12/14/2026#, 0, 3.05, 3.01, 3.12, 800000, -0.3, "ISP"},
                 New Object() {"Enel", #12/15/2026#, 6.8, Nothing, Nothing, Nothing, 100, 1, "ENEL"},
                 New Object() {"Vuota", #12/15/2026#, 7},
                 New Object() {"Intesa", #12/15/2026#, 3.2, 3.1, 3.1, 3.2, 100, 1, "ISP"})
        PreferenzeGenerali.ExcelFilePerAggiornamento = xls
        ' A sheet that is not in the workbook writes nothing, and the status bar says so.
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = "Foglio2"
        EseguiAggiornaDaExcel()
        Assert.Equal(0, Leggi("SELECT * FROM Valori").Rows.Count)
        Assert.StartsWith("Errore nella lettura del File Excel: ", Forms.frmMain.ToolStripStatusLabel.Text)
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = "Foglio1"
        EseguiAggiornaDaExcel()
        ' A single space on the status bar marks a read without errors.
        Assert.Equal(" ", Forms.frmMain.ToolStripStatusLabel.Text)
        ' Open, low and high missing take the close; read again, the day is updated in place.
        Dim valori = Function() Leggi("SELECT RNTitolo, Apertura, Minimo, Massimo, Chiusura FROM Valori").Rows.Cast(Of DataRow).Select(
                        Function(r) String.Join("|", r.ItemArray.Select(Function(x) Math.Round(CDbl(x), 2).ToString(CultureInfo.InvariantCulture)))).ToArray()
        ' Enel's missing open, low and high all take its close of 6.8.
        Assert.Equal({"1|6.8|6.8|6.8|6.8"}, valori())
        ' A row that cannot be written, here for its empty date, is named on the status bar.
        Cartella(xls, "Foglio1", Intestazione, New Object() {"Enel", #12/15/2026#, 6.9, 6.7, 6.6, 7, 100, 1, "ENEL"},
                 New Object() {"Intesa", Nothing, 3.3, 3.2, 3.2, 3.3, 100, 1, "ISP"})
        ' The workbook has been rewritten with a new Enel row for the same day and an Intesa row
        ' whose date cell is left out.
        EseguiAggiornaDaExcel()
        ' There is still one Enel row, now holding 6.7, 6.6, 7 and 6.9, so the day was updated
        ' rather than added again.
        Assert.Equal({"1|6.7|6.6|7|6.9"}, valori())
        Assert.StartsWith("Errore nell'aggiornamento del Titolo ISP: ", Forms.frmMain.ToolStripStatusLabel.Text)
    End Sub

    ''' <summary>
    ''' The registration form keeps OK disabled for a code that does not match. Its two links and
    ''' three buttons each open one address, in the order the actions are listed.
    ''' </summary>
    <Fact>
    Public Sub LaRegistrazioneConUnCodiceErratoTieneSpentoRegistraEIRiferimentiSiAprono()
        Avvia()
        Dim f As f_text = Forms.f_text
        f.Show()
        f.text_1.Text = "Mario Rossi"
        f.text_2.Text = "Rossi Srl"
        f.text_3.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
        Assert.False(f.OK.Enabled)
        ' OnLinkClicked is protected, so it is invoked through reflection with the first link,
        ' just as a user's click would raise it.
        Dim link = Sub(l As LinkLabel) GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
        Assert.Equal({"https://www.tradingvendor.example/", "mailto:software@tradingvendor.example", "https://www.tradingvendor.example/licenza", "https://www.tradingvendor.example/licenza", "https://www.tradingvendor.example/guida-online/installazione-e-primo-avviamento"},
                     Aperti(Sub() link(f.lblink1), Sub() link(f.lblink2), AddressOf f.acquista.PerformClick, AddressOf f.info.PerformClick, AddressOf f.aiuto.PerformClick))
        f.Close()
    End Sub

    ''' <summary>
    ''' Writes comma decimals and dot thousands into the user's international settings, then has the
    ''' assistant swap them to dot and comma for both numbers and currency. It also opens the
    ''' assistant's guide file and checks that unticking the box saves the preference.
    ''' </summary>
    <Fact>
    Public Sub LAssistenteScriveISeparatoriDecimaliDellUtente()
        Dim d As String = Avvia()
        Const chiave As String = "HKEY_CURRENT_USER\Control Panel\International"
        Try
            ' The two labels show the separators read back from these values.
            My.Computer.Registry.SetValue(chiave, "sDecimal", ",")
            My.Computer.Registry.SetValue(chiave, "sThousand", ".")
            Dim f As New f_impint
            f.Show()
            Assert.Equal({",", "."}, {f.l_car1.Text, f.l_car2.Text})
            Dim testi As List(Of String) = Messaggi(Sub() f.asspunto.PerformClick())
            Assert.Equal({"L'impostazione del punto come separatore decimale è avvenuta con successo. " & vbCrLf & "Si consiglia di riavviare BridaLor per rendere effettive le modifiche nel programma."}, testi)
            Assert.Equal({".", ",", ".", ","}, {"sDecimal", "sThousand", "sMonDecimalSep", "sMonThousandSep"}.Select(Function(v) My.Computer.Registry.GetValue(chiave, v, "")))
            ' An empty guide file is enough, since only the path that gets opened is checked.
            File.WriteAllText(Path.Combine(d, "Documenti/ImpostazioniExcel.pdf"), "")
            Assert.Equal({Path.Combine(d, "Documenti", "ImpostazioniExcel.pdf")}, Aperti(AddressOf f.guidaexcel.PerformClick))
            ' Unticked, the window is no longer shown at start.
            f.ch_nonmostrare.Checked = False
            f.ButtonChiudi.PerformClick()
            Assert.False(PreferenzeGenerali.MostraFinestraOpzioniInternazionali)
        Finally
            ' Runs even when an assert fails, so the values written here do not reach later tests.
            ' False keeps it from throwing when the key is absent.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Control Panel", False)
        End Try
    End Sub

    ''' <summary>
    ''' Three attempts are made: a wrong old password, a confirmation that differs, and a correct
    ''' change. Each shows one message, and only the last closes the form. Login then refuses the
    ''' old password and accepts the new one.
    ''' </summary>
    <Fact>
    Public Sub LaNuovaPasswordDiAccessoValeAlLogin()
        Avvia()
        keyword1 = "segreta"
        Dim f As f_chap = Forms.f_chap
        f.Show()
        For Each prova As String() In {New String() {"altra", "nuova", "nuova"}, New String() {"segreta", "nuova", "nuvoa"}, New String() {"segreta", "nuova", "nuova"}}
            f.t_vecchia.Text = prova(0)
            f.t_nuova.Text = prova(1)
            f.t_conferma.Text = prova(2)
            Dim testi As List(Of String) = Messaggi(Sub() f.ok.PerformClick())
            Assert.Equal(1, testi.Count)
        Next
        Assert.False(f.Visible)
        ' As the start reads it.
        keyword1 = Trim(CStr(Sistema("SELECT Default FROM TradingSystems").Rows(0)(0)))
        Assert.Equal("nuova", keyword1)
        ' accesso is cleared so the check after the good login sees it set anew.
        accesso = 0
        Dim l As f_LoginForm = Forms.f_LoginForm
        l.Show()
        l.t_password.Text = "segreta"
        Assert.Equal({"Password di accesso errata !!!"}, Messaggi(Sub() l.ok.PerformClick()))
        l.t_password.Text = "nuova"
        l.ok.PerformClick()
        Assert.Equal(1S, accesso)
    End Sub

    ''' <summary>
    ''' Only film 02 is created. The first button therefore gives one message, the second opens the
    ''' file by its full path, and the help button opens the online guide.
    ''' </summary>
    <Fact>
    Public Sub IlVideocorsoApreIFilmatiPresentiEDiceDoveTrovareGliAltri()
        Dim d As String = Avvia()
        Dim m As frmMain = Principale()
        File.WriteAllText(Path.Combine(d, "Filmati/02 Caricamento dei Dati Storici Yahoo.wmv"), "")
        m.VideocorsoMultimediale.PerformClick()
        Dim f As f_videocorso = Forms.f_videocorso
        ' The course window opens inside the main window as its MDI child.
        Assert.Same(m, f.MdiParent)
        Dim testi As List(Of String) = Messaggi(Sub() f.filmato01.PerformClick())
        Assert.Equal({"Filmato 01 Introduzione al Software Miroto X.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ..."}, testi)
        Assert.Equal({Path.Combine(d, "Filmati", "02 Caricamento dei Dati Storici Yahoo.wmv"), "https://www.fornitore.example/guida-online-di-miroto-trader/index"},
                     Aperti(AddressOf f.filmato02.PerformClick, AddressOf f.aiuto.PerformClick))
    End Sub

    ''' <summary>
    ''' Each of the five help-menu items opens one address, checked in the order the items are
    ''' clicked.
    ''' </summary>
    <Fact>
    Public Sub IMenuDiAiutoApronoLeGuideEIlSito()
        Avvia()
        Dim m As frmMain = Principale()
        Assert.Equal({"https://www.tradingsoftware.example/guida-online-di-miroto-trader/index", "https://www.tradingsoftware.example/software", "https://www.tradingsoftware.example/licenza", "https://www.dataservice.example/base-dati", "https://www.tradingsoftware.example/"},
                     Aperti(AddressOf m.HelpManualePDF.PerformClick, AddressOf m.CaratteristicheSoftware.PerformClick, AddressOf m.AcquistaLicenza.PerformClick, AddressOf m.RichiediAbbonamentoDati.PerformClick, AddressOf m.ConsultaSito.PerformClick))
    End Sub

    ''' <summary>
    ''' The About box is read inside the dialog action, before ok closes it, and the texts are kept
    ''' for the checks afterwards.
    ''' </summary>
    <Fact>
    Public Sub LeInformazioniMostranoNomeEVersioneDelProgramma()
        Avvia()
        Dim m As frmMain = Principale()
        Dim testi As String() = Nothing
        Dialoghi(Sub() m.AboutToolStripMenuItem.PerformClick(), Sub(w)
                                                                   Dim a As AboutBox1 = CType(w, AboutBox1)
                                                                   testi = {a.Text, a.l_titolo.Text, a.l_versione.Text}
                                                                   a.ok.PerformClick()
                                                               End Sub)
        Dim titolo As String = BridaLor.My.MyProject.Application.Info.Title
        Dim v As Version = BridaLor.My.MyProject.Application.Info.Version
        ' The version text uses Major, Minor and MinorRevision, the low 16 bits of Revision, and
        ' not Build.
        Assert.Equal({"Informazioni su " & titolo & " ...", titolo, "Versione " & v.Major & "." & v.Minor & "." & v.MinorRevision}, testi)
    End Sub

End Class
