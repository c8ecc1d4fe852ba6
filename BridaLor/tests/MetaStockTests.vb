''' <summary>
''' Builds MetaStock folders byte by byte under the folder Avvia returns, then drives the
''' application's MetaStock import, chart opening, ticker lookup and import/export wizard against
''' them, checking the rows left in Titoli, Valori and ElementiGrafici and the files written. Dati
''' writes the F&lt;n&gt;.dat price files as MBF singles made by Mbf, and CartellaEMaster and
''' CartellaMaster write an EMASTER or MASTER index beside them, calling Dati for each security, so
''' one set of closes serves every security of a folder. Preferenze sets the shared
''' PreferenzeGenerali values a user would choose. Righe turns query results into comparable
''' strings, while Controlli and Conferma answer the windows that Dialoghi hands over. The stop flag
''' stopaggstor is shared state, so the test that raises it clears it in a Finally.
''' </summary>
Public Class MetaStockTests

    ' An MBF single (MetaStock's price and date fields) from an IEEE one.
    Private Shared Function Mbf(ByVal v As Single) As Byte()
        ' On a little-endian machine i(3) holds the sign and the top 7 exponent bits, and i(2)
        ' holds the lowest exponent bit and the top 7 mantissa bits.
        Dim i() As Byte = BitConverter.GetBytes(v)
        ' MBF writes zero as four zero bytes, with exponent 0, whereas the steps below would turn
        ' an IEEE zero into exponent 2, a tiny non-zero value.
        If v = 0 Then Return New Byte() {0, 0, 0, 0}
        ' Rebuilds the 8-bit IEEE exponent from the two bytes it spans.
        Dim e As Integer = ((i(3) And &H7F) << 1) Or (i(2) >> 7)
        ' The mantissa stays in place, the sign moves to bit 7 of byte 2, and the exponent goes to
        ' byte 3 with 2 added to its bias. For example, 1.0 (00 00 80 3F) gives e = 127 and the
        ' bytes 00 00 00 81. An exponent of 254 or 255 makes CByte overflow.
        Return New Byte() {i(0), i(1), CByte((i(2) And &H7F) Or (i(3) And &H80)), CByte(e + 2)}
    End Function

    Private Shared Sub Metti(ByVal buf() As Byte, ByVal at As Integer, ByVal dati() As Byte)
        ' Overwrites buf starting at at; Array.Copy throws if dati does not fit.
        Array.Copy(dati, 0, buf, at, dati.Length)
    End Sub

    Private Shared Sub Testo(ByVal buf() As Byte, ByVal at As Integer, ByVal s As String)
        ' ASCII gives one byte per character, so the text takes exactly s.Length bytes with no
        ' terminator, and the rest of the field stays zero.
        Metti(buf, at, Text.Encoding.ASCII.GetBytes(s))
    End Sub

    ' A data file F<n>.dat: header (last_rec = bars + 1), then a record of 4 bytes a field a day
    ' from 11/03/2024, oldest first: date, open, high, low, close, volume, open interest (7
    ' fields); 6 fields leave out the open interest, 5 also the open.
    Private Shared Sub Dati(ByVal file As String, ByVal chiusure() As Single, Optional ByVal campi As Integer = 7)
        ' One record per bar plus a header record of the same size: 3 bars with 7 fields give
        ' 4*7*4 = 112 bytes.
        Dim buf(4 * campi * (chiusure.Length + 1) - 1) As Byte
        ' Both header fields hold bars + 1, the 1-based number of the last record; CByte limits
        ' this to 254 bars.
        buf(0) = CByte(chiusure.Length + 1)
        buf(2) = CByte(chiusure.Length + 1)
        For n As Integer = 0 To chiusure.Length - 1
            ' The date is YYYMMDD with the year less 1900, so n = 0 gives 1240311 for 11/03/2024.
            ' Adding n does not roll over a month end, which the at most 5 bars used here never
            ' reach. A close of 10 gives open 9.5, high 11, low 9 and volume 1000.
            Dim v As New List(Of Single) From {1240311 + n, chiusure(n) - 0.5!, chiusure(n) + 1, chiusure(n) - 1, chiusure(n), 1000 + n, 0}
            ' Dropping the open makes the order date, high, low, close, volume.
            If campi = 5 Then v.RemoveAt(1)
            ' Six fields take the first six values, which leaves out the open interest.
            For k As Integer = 0 To campi - 1
                ' Field k of bar n sits after the header record: with 7 fields, bar 0 field 1
                ' lands at 4*7*1 + 4 = 32.
                Metti(buf, 4 * campi * (n + 1) + 4 * k, Mbf(v(k)))
            Next
        Next
        IO.File.WriteAllBytes(file, buf)
    End Sub

    ' A MetaStock folder with EMASTER: securities {file number, symbol, name}, each with the
    ' given closes.
    Private Shared Sub CartellaEMaster(ByVal d As String, ByVal titoli(,) As String, ParamArray chiusure() As Single)
        Directory.CreateDirectory(d)
        Dim n As Integer = titoli.GetLength(0)
        ' EMASTER uses 192-byte records, with record 0 as the header; the first byte of the header
        ' counts the securities.
        Dim buf(192 * (n + 1) - 1) As Byte
        buf(0) = CByte(n)
        For k As Integer = 0 To n - 1
            Dim at As Integer = 192 * (k + 1)
            ' CByte converts the file-number text, so "1" names F1.dat; numbers above 255 do not
            ' fit.
            buf(at + 2) = CByte(titoli(k, 0))
            Testo(buf, at + 11, titoli(k, 1))
            ' A short name of at most 16 characters goes at offset 32 and the full name at 139.
            ' The first test expects the full "Widget Societa per Azioni" back, so the import
            ' reads the longer field.
            Testo(buf, at + 32, Left(titoli(k, 2), 16))
            ' EMASTER dates are IEEE singles from BitConverter, not MBF as in MASTER. 1240311 is
            ' below 2^24, so it is stored exactly.
            Metti(buf, at + 64, BitConverter.GetBytes(1240311.0!))
            ' The last date is the first date plus bars - 1, so 3 closes give 1240313.
            Metti(buf, at + 72, BitConverter.GetBytes(CSng(1240310 + chiusure.Length)))
            Testo(buf, at + 139, titoli(k, 2))
            ' Each security gets its own F<n>.dat, written with the same closes.
            Dati(d & "/F" & titoli(k, 0) & ".dat", chiusure)
        Next
        IO.File.WriteAllBytes(d & "/EMASTER", buf)
    End Sub

    ' A MetaStock folder with the old MASTER only (names padded with spaces to 16), 7 fields,
    ' daily; as MASTER for MetaStockFL and as Master for MMS2Mom, whose names Linux tells apart.
    Private Shared Sub CartellaMaster(ByVal d As String, ByVal titoli(,) As String, ParamArray chiusure() As Single)
        Directory.CreateDirectory(d)
        Dim n As Integer = titoli.GetLength(0)
        ' MASTER records are 53 bytes long, with record 0 as the header and the count in its first
        ' byte.
        Dim buf(53 * (n + 1) - 1) As Byte
        buf(0) = CByte(n)
        For k As Integer = 0 To n - 1
            Dim at As Integer = 53 * (k + 1)
            buf(at) = CByte(titoli(k, 0))
            ' The field count is 7, matching the data files Dati writes by default.
            buf(at + 4) = 7
            ' Padding and then cutting to 16 fixes the field width: "Etf Azioni Italia" (17
            ' characters) becomes "Etf Azioni Itali", which is the name the tests expect.
            Testo(buf, at + 7, Left(titoli(k, 2).PadRight(16), 16))
            ' Unlike EMASTER, MASTER stores its first and last dates as MBF.
            Metti(buf, at + 25, Mbf(1240311))
            Metti(buf, at + 29, Mbf(1240310 + chiusure.Length))
            ' A period letter of D marks the data as daily.
            Testo(buf, at + 33, "D")
            Testo(buf, at + 36, titoli(k, 1))
            Dati(d & "/F" & titoli(k, 0) & ".dat", chiusure)
        Next
        IO.File.WriteAllBytes(d & "/MASTER", buf)
        IO.File.WriteAllBytes(d & "/Master", buf)
    End Sub

    ''' <summary>
    ''' Each row is {file number, symbol, name}. Due feeds EMASTER folders and Tre, which includes a
    ''' 17-character name, feeds MASTER ones.
    ''' </summary>
    Private Shared ReadOnly Due(,) As String = {{"1", "WDG", "Widget Societa per Azioni"}, {"2", "ACM", "Acme Industrie"}}
    Private Shared ReadOnly Tre(,) As String = {{"1", "ETFA", "Etf Azioni Italia"}, {"2", "ETFB", "Etf Bond Europa"}, {"3", "ETFC", "Etf Oro"}}

    ' The MetaStock preferences as a user sets them: folder, no options window, create the
    ' securities, whole history, sub-folders too.
    Private Shared Sub Preferenze(ByVal cartella As String)
        ' CartellaTitoli is cleared so that the chart test can check the sub-folder that gets
        ' stored there. The value -1 is what VB gives for True.
        PreferenzeGenerali.MetastockCartellaPrincipale = cartella
        PreferenzeGenerali.MetastockCartellaTitoli = ""
        PreferenzeGenerali.MetastockVisualizzaOpzioni = 0
        PreferenzeGenerali.MetastockCreaTitoli = -1
        PreferenzeGenerali.MetastockImportaDatiRecenti = 0
        PreferenzeGenerali.MetastockImportaDefinizioni = 0
        PreferenzeGenerali.MetastockImportDescrizione = 0
        PreferenzeGenerali.YahooAzioniImporta = 1
    End Sub

    Private Shared Function Righe(ByVal sql As String) As String()
        ' Each row becomes its values joined by "|", each turned to text by ToString under the
        ' current culture, which is why the expected strings show dates such as "11/03/2024
        ' 00:00:00".
        Return Leggi(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Private Shared Function Controlli(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        ' Depth-first, with each control listed before its children, so First in Conferma takes
        ' the earliest match in this order.
        For Each x As Control In c.Controls
            l.Add(x)
            l.AddRange(Controlli(x))
        Next
        Return l
    End Function

    ' Answers a file or folder window as a user does: types nome where the file name goes (when
    ' given) and presses its OK, Open or Save button.
    Private Shared Sub Conferma(ByVal f As Form, Optional ByVal nome As String = Nothing)
        Dim c As List(Of Control) = Controlli(f)
        ' The file-name box is taken to be the first editable drop-down combo; First throws when
        ' there is none.
        If nome IsNot Nothing Then c.OfType(Of ComboBox).First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = nome
        ' Clicks whichever OK, Open or Save button comes first. Quoted names separated by spaces
        ' select several files at once, as the ASCII import test does.
        c.OfType(Of Button).First(Function(x) x.Text = "OK" Or x.Text = "Open" Or x.Text = "Save").PerformClick()
    End Sub

    <Fact>
    Public Sub ImportaStoriciMetastockDallaCartellaEDalleSottocartelle()
        ' Data goes under d/MS/BD, together with its ETF sub-folder and an empty sub-folder that
        ' must add nothing.
        Dim d As String = Avvia()
        ' Two securities of three bars each (closes 10, 10.5 and 11), indexed by EMASTER.
        CartellaEMaster(d & "/MS/BD", Due, 10, 10.5!, 11)
        ' Three securities of two bars each, indexed by the old MASTER in the sub-folder.
        CartellaMaster(d & "/MS/BD/ETF", Tre, 20, 21)
        Directory.CreateDirectory(d & "/MS/BD/VUOTA")
        ' Mono's folder windows and GetDirectories give paths with "/".
        Preferenze(d & "/MS/BD")
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Metastock.PerformClick()
        ' EMASTER securities get type TITOLI and the folder name BD as their basket, while MASTER
        ' ones get ETF as both type and basket. The third ticker adds ".MI" to the symbol.
        Assert.Equal({"Widget Societa per Azioni|TITOLI|BD|WDG|WDG.MI|False", "Acme Industrie|TITOLI|BD|ACM|ACM.MI|False",
                      "Etf Azioni Itali|ETF|ETF|ETFA|ETFA.MI|False", "Etf Bond Europa|ETF|ETF|ETFB|ETFB.MI|False", "Etf Oro|ETF|ETF|ETFC|ETFC.MI|False"},
                     Righe("SELECT Nome, Tipo, Paniere, Ticker1, Ticker3, TipoMetastock FROM Titoli ORDER BY RN"))
        ' The bar with close 10 gives open 9.5, low 9 and high 11. The change is 0 on the first
        ' day, then (10.5 - 10)/10 = 5% and (11 - 10.5)/10.5 = 4.76%.
        Assert.Equal({"1|11/03/2024 00:00:00|9.5|9|11|10|1000|0", "1|12/03/2024 00:00:00|10|9.5|11.5|10.5|1001|5", "1|13/03/2024 00:00:00|10.5|10|12|11|1002|4.76"},
                     Righe("SELECT RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, ROUND(Differenza, 2) FROM Valori WHERE RNTitolo=1 ORDER BY Data"))
        ' Acme has its 3 bars and each ETF its 2, so each folder's F1.dat stays with that folder's
        ' own securities.
        Assert.Equal({"2|3", "3|2", "4|2", "5|2"}, Righe("SELECT RNTitolo, COUNT(*) FROM Valori WHERE RNTitolo>1 GROUP BY RNTitolo"))
    End Sub

    <Fact>
    Public Sub AggiornaWinborsaAvviaIlClientEImportaOppureProponeLAbbonamento()
        Dim d As String = Avvia()
        ' Two bars per security, so the final check expects 2 rows each.
        CartellaEMaster(d & "/MS/BD", Due, 10, 11)
        Preferenze(d & "/MS/BD")
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        ' Without the client beside the folder, the subscription is offered; No ends it.
        Assert.Equal({"Base Dati e sistema di aggiornamento Winborsa MDC non presente sul computer, vuoi richiedere un Abbonamento o un periodo di Prova Gratuita del servizio ?"},
                     Messaggi(Sub() frmMain.AggiornaWinborsaButton.PerformClick(), DialogResult.No))
        ' Answering No imports nothing.
        Assert.Empty(Righe("SELECT RN FROM Titoli"))
        ' The folder's name less its last 3 characters is where WINBORSA.EXE is looked for.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WINBORSA.EXE"), d & "/MS/WINBORSA.EXE")
        ' With the client present, a different question is asked, and Yes goes on to import both
        ' securities.
        Assert.Equal({"Appena l'aggiornamento di Winborsa Miroto Data Client sarà completato, si potrà procedere con l'importazione dei Dati in Miroto, procedere ?"},
                     Messaggi(Sub() frmMain.AggiornaWinborsaButton.PerformClick(), DialogResult.Yes))
        Assert.Equal({"WDG|2", "ACM|2"}, Righe("SELECT Ticker1, COUNT(*) FROM Titoli, Valori WHERE Titoli.RN=RNTitolo GROUP BY Ticker1 ORDER BY Titoli.RN"))
    End Sub

    <Fact>
    Public Sub ApriGraficoDaMetastockCercaImportaEApreIlGrafico()
        Dim d As String = Avvia()
        ' BD holds two EMASTER securities of two bars, and ETF holds three MASTER ones of three
        ' bars, so the imported ETFs show a count of 3.
        CartellaEMaster(d & "/MS/BD", Due, 10, 11)
        CartellaMaster(d & "/MS/BD/ETF", Tre, 20, 21, 22)
        Preferenze(d & "/MS/BD")
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        Dim trovati As New List(Of String)
        ' The handler skips every window that is not the MetaStock viewer.
        Dialoghi(Sub() frmMain.ApriGraficoMS.PerformClick(),
                 Sub(f)
                     Dim v As ExplorerStyleViewer = TryCast(f, ExplorerStyleViewer)
                     If v Is Nothing Then Return
                     Dim lista As FileListView = Controlli(v).OfType(Of FileListView).Single()
                     ' Lists the start folder's securities as the name plus the first date from
                     ' sub-item 2. They are expected sorted by name, with Acme before Widget.
                     trovati.Add(String.Join(",", lista.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(2).Text)))
                     v.ListaCartelle.SelectedItem = "ETF"
                     ' Lower-case "etfb" is expected to select ETFB, so the ticker search ignores
                     ' case.
                     v.t_tick.Text = "etfb"
                     v.cercatick.PerformClick()
                     trovati.Add(String.Join(",", lista.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                     v.t_descr.Text = "oro"
                     v.cercadescr.PerformClick()
                     ' Index 0 is ETFA. The final rows show ETFA and ETFC imported but not ETFB,
                     ' so after the description search for "oro", ETFC is selected in place of
                     ' ETFB.
                     lista.Items(0).Selected = True
                     v.OK_Button.PerformClick()
                 End Sub)
        Assert.Equal({"Acme Industrie 11/03/24,Widget Societa per Azioni 11/03/24", "Etf Bond Europa"}, trovati)
        Assert.Equal({"Etf Azioni Itali|ETF|ETF|ETFA|3", "Etf Oro|ETF|ETF|ETFC|3"},
                     Righe("SELECT Nome, Tipo, Paniere, Ticker1, COUNT(*) FROM Titoli, Valori WHERE Titoli.RN=RNTitolo GROUP BY Titoli.RN ORDER BY Titoli.RN"))
        ' The chosen sub-folder is stored in the preference that Preferenze cleared.
        Assert.Equal("ETF", PreferenzeGenerali.MetastockCartellaTitoli)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is f_grafse)
        ' rntitolo is expected to be 2, the row of Etf Oro, which is the second security imported.
        Assert.Equal(2, rntitolo)
    End Sub

    <Fact>
    Public Sub IlTickerMetastockSceltoDallArchivioTitoliNonImportaNulla()
        Dim d As String = Avvia()
        ' Only the ETF sub-folder holds data; creating it also creates MS/BD, which has no master
        ' file.
        CartellaMaster(d & "/MS/BD/ETF", Tre, 20, 21)
        Preferenze(d & "/MS/BD")
        ' One existing security, whose ticker the lookup fills in.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Beta', 'TITOLI', 'FTSE MIB')")
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        Dialoghi(Sub() Clicca(f.cercatickerms),
                 Sub(w)
                     Dim v As ExplorerStyleViewer = TryCast(w, ExplorerStyleViewer)
                     If v Is Nothing Then Return
                     v.ListaCartelle.SelectedItem = "ETF"
                     Controlli(v).OfType(Of FileListView).Single().Items(0).Selected = True
                     v.OK_Button.PerformClick()
                 End Sub)
        ' Picking the first ETF row only copies its ticker into the form.
        Assert.Equal("ETFA", f.t_ticker1.Text)
        Assert.Equal({"Beta"}, Righe("SELECT Nome FROM Titoli"))
        Assert.Empty(Righe("SELECT RN FROM Valori"))
    End Sub

    <Fact>
    Public Sub IlWizardImportaDaUnaCartellaMetastockITitoliScelti()
        Dim d As String = Avvia()
        ' Three MASTER securities of three bars in d/MS/FONDI, set as the main folder without the
        ' other preferences.
        CartellaMaster(d & "/MS/FONDI", Tre, 20, 21, 22)
        PreferenzeGenerali.MetastockCartellaPrincipale = d & "/MS/FONDI"
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Wizard.PerformClick()
        Dim w As f_wizardio = Forms.f_wizardio
        w.opti1a.PerformClick()
        Dim elenco As New List(Of String)
        Dialoghi(Sub() w.importa.PerformClick(),
                 Sub(f)
                     Dim s As f_seltms = TryCast(f, f_seltms)
                     If s Is Nothing Then
                         ' Any window other than the selection list is confirmed with its default
                         ' entry.
                         Conferma(f)
                     Else
                         elenco.AddRange(s.listtit.Items.Cast(Of String))
                         ' Indices 0 and 2 pick ETFA and ETFC.
                         s.listtit.SelectedIndices.Add(0)
                         s.listtit.SelectedIndices.Add(2)
                         s.OK_Button.PerformClick()
                     End If
                 End Sub)
        ' Each entry is the name padded to 20 characters followed by the padded ticker, so the
        ' 16-character MASTER name is followed by 4 spaces.
        Assert.Equal({"Etf Azioni Itali    ETFA          ", "Etf Bond Europa     ETFB          ", "Etf Oro             ETFC          "}, elenco)
        ' Type and basket come out as MS and FONDI, the last two parts of the folder path.
        Assert.Equal({"Etf Azioni Itali|MS|FONDI|ETFA|3", "Etf Oro|MS|FONDI|ETFC|3"},
                     Righe("SELECT Nome, Tipo, Paniere, Ticker1, COUNT(*) FROM Titoli, Valori WHERE Titoli.RN=RNTitolo GROUP BY Titoli.RN ORDER BY Titoli.RN"))
    End Sub

    <Fact>
    Public Sub IlWizardImportaFileAsciiConLaMappaDelleColonne()
        Dim d As String = Avvia()
        ' The first line is a header row, which adds no security. Dates are month/day/two-digit
        ' year.
        File.WriteAllText(d & "/Import/borsa.csv", "<ticker>,<per>,<date>,<time>,<open>,<high>,<low>,<close>,<vol>,<o/i>,<name>" & vbCrLf &
                          "ENI,D,12/01/26,00:00,14.1,14.5,13.9,14.2,120000,0,Eni Spa" & vbCrLf &
                          "ENI,D,12/02/26,00:00,14.2,14.8,14.0,14.6,130000,0,Eni Spa" & vbCrLf &
                          "ISP,D,12/01/26,00:00,0,0,0,3.2,900000,0,Intesa Sanpaolo" & vbCrLf)
        ' No ticker in the column: the file name gives it.
        File.WriteAllText(d & "/Import/enel.csv", ",D,12/01/26,00:00,6.1,6.3,6.0,6.2,500000,0," & vbCrLf)
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Wizard.PerformClick()
        Dim w As f_wizardio = Forms.f_wizardio
        w.opti1b.PerformClick()
        w.c_estensione.SelectedIndex = 1
        w.ch_test.Checked = False
        Dialoghi(Sub() w.importa.PerformClick(), Sub(f) Conferma(f, """borsa.csv"" ""enel.csv"""))
        ' Names come from the last column, and the basket defaults to "Titoli Importati". enel.csv
        ' has a blank ticker and name, so it is named after its file.
        Assert.Equal({"Eni Spa|TITOLI|Titoli Importati|ENI", "Intesa Sanpaolo|TITOLI|Titoli Importati|ISP", "enel|TITOLI|Titoli Importati|enel"},
                     Righe("SELECT Nome, Tipo, Paniere, Ticker1 FROM Titoli ORDER BY RN"))
        ' 12/01/26 reads as 1 December 2026. ISP's zero open, high and low take its close of 3.2.
        ' ENI's second change is (14.6 - 14.2)/14.2 = 2.82%.
        Assert.Equal({"1|01/12/2026 00:00:00|14.1|13.9|14.5|14.2|120000|0", "1|02/12/2026 00:00:00|14.2|14|14.8|14.6|130000|2.82",
                      "2|01/12/2026 00:00:00|3.2|3.2|3.2|3.2|900000|0", "3|01/12/2026 00:00:00|6.1|6|6.3|6.2|500000|0"},
                     Righe("SELECT RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, ROUND(Differenza, 2) FROM Valori ORDER BY RNTitolo, Data"))
    End Sub

    <Fact>
    Public Sub IlWizardImportaLeDateConAnnoInTestaEMeseDiUnaCifra()
        Dim d As String = Avvia()
        ' No header and a one-digit month: 2026/1/15 must still match the yyyy/MM/dd choice.
        File.WriteAllText(d & "/Import/eni.csv", "ENI,D,2026/1/15,00:00,14.1,14.5,13.9,14.2,120000,0,Eni Spa" & vbCrLf)
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Wizard.PerformClick()
        Dim w As f_wizardio = Forms.f_wizardio
        w.opti1b.PerformClick()
        w.c_estensione.SelectedIndex = 1
        w.ch_test.Checked = False
        w.combod.SelectedItem = "yyyy/MM/dd"
        ' Messaggi collects the messages shown during the import; none are expected, so the date
        ' is read without complaint.
        Assert.Empty(Messaggi(Sub() Dialoghi(Sub() w.importa.PerformClick(), Sub(f) Conferma(f, "eni.csv"))))
        Assert.Equal({"15/01/2026 00:00:00"}, Righe("SELECT Data FROM Valori"))
    End Sub

    <Fact>
    Public Sub IlWizardEsportaIlPaniereSuFileAscii()
        Dim d As String = Avvia()
        ' Two securities in basket Lusso and one in Banche, which must stay out of the export.
        Esegui("INSERT INTO Titoli (Nome, Paniere, Ticker1) VALUES ('Lux Uno', 'Lusso', 'LUX1'), ('Lux Due', 'Lusso', 'LUX2'), ('Altro', 'Banche', 'BNK')")
        For Each t As Integer In {1, 2, 3}
            For Each g As Integer In {1, 2, 20}
                ' Days 1, 2 and 20 of December with close t*10 + g, for example 21 for security 2
                ' on the 1st. The 20th falls outside the 1-10 range set below.
                Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume) VALUES (?, ?, 1, 2, 3, ?, 100)", t, New Date(2026, 12, g), t * 10 + g)
            Next
        Next
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Wizard.PerformClick()
        Dim w As f_wizardio = Forms.f_wizardio
        w.opti1c.PerformClick()
        w.combo3.SelectedItem = " "
        w.combo1.SelectedItem = "Data"
        w.combod.SelectedItem = "yyyy-MM-dd"
        w.c_delimit.SelectedItem = ";"
        w.t_expdal.Value = New Date(2026, 12, 1)
        w.t_expal.Value = New Date(2026, 12, 10)
        Dialoghi(Sub() w.importa.PerformClick(),
                 Sub(f)
                     Dim s As f_scegli = TryCast(f, f_scegli)
                     If s Is Nothing Then
                         Conferma(f)
                     Else
                         s.combo2.SelectedItem = "Ticker1"
                         ' Searching for ticker LUX2 picks its basket, Lusso, which names the
                         ' output file.
                         s.t_cercaticker.Text = "LUX2"
                         s.cercaticker.PerformClick()
                     End If
                 End Sub)
        ' Fields follow the columns up to the first blank one.
        Assert.Equal({"<ticker>;<date>;<date>", "LUX2;2026-12-01;2026-12-01", "LUX2;2026-12-02;2026-12-02", "LUX1;2026-12-01;2026-12-01", "LUX1;2026-12-02;2026-12-02"},
                     File.ReadAllLines(d & "/Export/Ascii/Lusso.PRN"))
    End Sub

    <Fact>
    Public Sub IlWizardSalvaERicaricaLeOpzioniSuUnModelloWie()
        Dim d As String = Avvia()
        Dim frmMain As frmMain = Forms.frmMain
        frmMain.Show()
        frmMain.Wizard.PerformClick()
        Dim w As f_wizardio = Forms.f_wizardio
        w.opti1b.PerformClick()
        w.combo1.SelectedItem = "Data"
        w.combod.SelectedItem = "yyyy-MM-dd"
        w.c_delimit.SelectedItem = ";"
        w.ch_tickname.Checked = True
        ' Saving as "mio" writes Modelli/mio.wie, with the extension added.
        Dialoghi(Sub() w.salva.PerformClick(), Sub(f) Conferma(f, "mio"))
        Dim righe() As String = File.ReadAllLines(d & "/Modelli/mio.wie")
        ' Only the first four lines and the last eight are checked; they include the date format,
        ' "*.PRN" and the ";" delimiter.
        Assert.Equal(20, righe.Length)
        Assert.Equal({"1", "Ticker", "Data", "Data"}, righe.Take(4))
        Assert.Equal({"yyyy-MM-dd", "Ticker 1", "1", "1", "1", "*.PRN", ";", "1"}, righe.Skip(12))
        ' Several options are changed before loading so that the template has to restore each one.
        w.opti1a.PerformClick()
        w.combo1.SelectedItem = "Volume"
        w.c_delimit.SelectedItem = ","
        w.ch_tickname.Checked = False
        Dialoghi(Sub() w.carica.PerformClick(), Sub(f) Conferma(f, "mio.wie"))
        Assert.True(w.opti1b.Checked)
        Assert.Equal("Data", w.combo1.Text)
        ' combo9 is never set in this test, yet it comes back as the open-interest column.
        Assert.Equal("Open/Interest (verrà ignorato)", w.combo9.Text)
        Assert.Equal(";", w.c_delimit.Text)
        Assert.True(w.ch_tickname.Checked)
    End Sub

    <Fact>
    Public Sub LeggiDatiMSLeggeIRecordMbfESaltaQuelliSenzaData()
        Dim d As String = Avvia()
        ' With 7 fields the records are 28 bytes: the header at 0 and the bars at 28, 56 and 84.
        Dati(d & "/F1.dat", {10, 11, 12})
        Dim b() As Byte = File.ReadAllBytes(d & "/F1.dat")
        ' Offset 56 is bar 2's date, so that bar has no date.
        Metti(b, 56, Mbf(0))
        ' Bar 3 loses its open (84 + 4) and its low (84 + 12).
        Metti(b, 84 + 4, Mbf(0))
        Metti(b, 84 + 12, Mbf(0))
        File.WriteAllBytes(d & "/F1.dat", b)
        ' The result is 4, the header's last record, even though one bar has no date. Period "d"
        ' in lower case is accepted.
        Assert.Equal(4S, LeggiDatiMS(d & "/F1.dat", 7, "d", 0))
        Assert.Equal(New Date(2024, 3, 11), MSDati2(1).Data)
        Assert.Equal(11.0!, MSDati2(1).high)
        ' The dateless bar keeps its slot, filled with zeros.
        Assert.Equal(0, MSDati2(2).Data)
        Assert.Equal(0!, MSDati2(2).Close)
        ' A missing low takes the close, and a missing open the low.
        Assert.Equal({12.0!, 12.0!}, {MSDati2(3).low, MSDati2(3).Open})
        ' Five fields: date, high, low, close, volume; the open is the close. Six: no open interest.
        Dati(d & "/F5.dat", {10, 11, 12}, 5)
        Assert.Equal(4S, LeggiDatiMS(d & "/F5.dat", 5, "D", 0))
        ' Bar 2 (close 11) gives high 12 and low 10, and bar 3's open takes its close of 12.
        Assert.Equal({12.0!, 10.0!, 12.0!, 12.0!, 1002.0!}, {MSDati2(2).high, MSDati2(2).low, MSDati2(3).Close, MSDati2(3).Open, MSDati2(3).Volume})
        Dati(d & "/F6.dat", {10, 11, 12}, 6)
        Assert.Equal(4S, LeggiDatiMS(d & "/F6.dat", 6, "D", 0))
        ' Six fields keep the open, so bar 3 has 12 - 0.5 = 11.5.
        Assert.Equal({New Date(2024, 3, 13), 11.5!, 12.0!, 1002.0!}, {MSDati2(3).Data, MSDati2(3).Open, MSDati2(3).Close, MSDati2(3).Volume})
        ' A file shorter than its header says gives the records it holds, no rows of the file before.
        Dati(d & "/F7.dat", {20})
        b = File.ReadAllBytes(d & "/F7.dat")
        ' Byte 2 claims 3 bars while the file holds only 1.
        b(2) = 4
        File.WriteAllBytes(d & "/F7.dat", b)
        Assert.Equal(2S, LeggiDatiMS(d & "/F7.dat", 7, "D", 0))
        Assert.Equal(20.0!, MSDati2(1).Close)
        ' A weekly period, 4 fields or a missing file each give 0.
        Assert.Equal(0S, LeggiDatiMS(d & "/F1.dat", 7, "W", 0))
        Assert.Equal(0S, LeggiDatiMS(d & "/F1.dat", 4, "D", 0))
        Assert.Equal(0S, LeggiDatiMS(d & "/F9.dat", 7, "D", 0))
        ' Dates are YYYMMDD with the year less 1900: 991231 is 1999, 1240315 is 2024 and 2240315
        ' is 2124. 12345 is not a date and comes back as its digits.
        Assert.Equal({"31/12/1999", "15/03/2024", "15/03/2124", "12345"}, {MSSingle2Date(991231), MSSingle2Date(1240315), MSSingle2Date(2240315), MSSingle2Date(12345)})
    End Sub

    <Fact>
    Public Sub SoloDefinizioniSalvaIlFileDelTitoloSenzaIPrezzi()
        Dim d As String = Avvia()
        CartellaEMaster(d & "/MS/INDEX", Due, 10, 11)
        ' An XMASTER with a 150-byte header and one 150-byte record at offset 150.
        Dim x(299) As Byte
        Testo(x, 151, "BIG")
        Testo(x, 166, "Big Holding")
        ' The file number is 300, stored as a 16-bit value; the dates are 32-bit YYYYMMDD
        ' integers, not singles.
        Metti(x, 150 + 65, BitConverter.GetBytes(CShort(300)))
        Metti(x, 150 + 104, BitConverter.GetBytes(20240311))
        Metti(x, 150 + 116, BitConverter.GetBytes(20240312))
        File.WriteAllBytes(d & "/MS/INDEX/XMASTER", x)
        ' Three securities: two from EMASTER and one from XMASTER. Compared with the later calls
        ' that load prices, only the fifth argument differs, being -1 here.
        Assert.Equal(3S, ImportaDirMS(d & "\MS\INDEX", 1, 1, -1, 0, -1, 0, "", ""))
        ' All get type INDICI and basket INDEX. File paths keep the backslashes of the folder
        ' passed in, and the XMASTER security points to F300.mwd rather than a .dat file.
        Assert.Equal({"WDG|INDICI|INDEX|True|" & d & "\MS\INDEX\F1.dat", "ACM|INDICI|INDEX|True|" & d & "\MS\INDEX\F2.dat", "BIG|INDICI|INDEX|True|" & d & "\MS\INDEX\F300.mwd"},
                     Righe("SELECT Ticker1, Tipo, Paniere, TipoMetastock, FileMetastock FROM Titoli ORDER BY RN"))
        Assert.Empty(Righe("SELECT RN FROM Valori"))
        ' d\MS has no master file of its own, so nothing is imported.
        Assert.Equal(0S, ImportaDirMS(d & "\MS", 1, 1, -1, 0, -1, 0, "", ""))
    End Sub

    <Fact>
    Public Sub DatiRecentiAggiornanoIPresentiEUnoSplitRicaricaTutto()
        Dim d As String = Avvia()
        ' Five bars, 11 to 15 March, with closes 10 to 14, for three securities, of which NEW is
        ' not yet stored.
        CartellaEMaster(d & "/MS/BD", {{"1", "WDG", "Widget Spa"}, {"2", "ACM", "Acme Spa"}, {"3", "NEW", "Nuova"}}, 10, 11, 12, 13, 14)
        Esegui("INSERT INTO Titoli (Nome, Ticker1) VALUES ('Widget', 'WDG'), ('Acme', 'ACM')")
        ' WDG's stored close is twice the file's: a split of 2; ACM's matches.
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (1, ?, 20, 7), (2, ?, 10, 7)", New Date(2024, 3, 11), New Date(2024, 3, 11))
        ' WDG's chart values, which a detected split must scale.
        Esegui("INSERT INTO ElementiGrafici (RNTitolo, ValoreP1, ValoreP2, ValoreP3) VALUES (1, 100, 80, 0)")
        PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = 1
        PreferenzeGenerali.MetastockImportaDatiRecentiGiornate = 1
        PreferenzeGenerali.MetastockImportDescrizione = -1
        ' The call returns 3, but only the two stored securities appear below, renamed with the
        ' file's names.
        Assert.Equal(3S, ImportaDirMS(d & "\MS\BD", 1, 1, 0, -1, 0, 0, "", ""))
        Assert.Equal({"Widget Spa|BD", "Acme Spa|BD"}, Righe("SELECT Nome, Paniere FROM Titoli ORDER BY RN"))
        ' A stored close of 20 against the file's 10 gives a split of 2, so 100 and 80 halve to 50
        ' and 40, and 0 stays 0.
        Assert.Equal({"50|40"}, Righe("SELECT ValoreP1, ValoreP2 FROM ElementiGrafici"))
        ' WDG is reloaded in full, with its changes now taken from the file: (11 - 10)/10 = 10%
        ' and (12 - 11)/11 = 9.09%. ACM keeps its stored row and gains only the 14th and 15th. The
        ' 14th's 8.33% comes from the file's close of 12 on the 13th.
        Assert.Equal({"1|11/03/2024 00:00:00|10|7", "1|12/03/2024 00:00:00|11|10", "1|13/03/2024 00:00:00|12|9.09", "1|14/03/2024 00:00:00|13|8.33", "1|15/03/2024 00:00:00|14|7.69",
                      "2|11/03/2024 00:00:00|10|7", "2|14/03/2024 00:00:00|13|8.33", "2|15/03/2024 00:00:00|14|7.69"},
                     Righe("SELECT RNTitolo, Data, Chiusura, ROUND(Differenza, 2) FROM Valori ORDER BY RNTitolo, Data"))
    End Sub

    <Fact>
    Public Sub UnTitoloCheNonSiPuoInserireNonPrendeIPrezziDiUnAltro()
        Dim d As String = Avvia()
        CartellaEMaster(d & "/MS/BD", Due, 10, 11)
        ' Acme's F2.dat is rewritten with closes 20 and 21, so any of its prices stored under
        ' Widget would show up.
        Dati(d & "/MS/BD/F2.dat", {20, 21})
        ' ACM's insert fails, as a broken constraint or a lost connection would make it.
        Esegui("CREATE TRIGGER NoAcme BEFORE INSERT ON Titoli WHEN NEW.Ticker1 = 'ACM' BEGIN SELECT RAISE(ABORT, 'vincolo'); END")
        ' 2 is returned even though Acme's insert fails.
        Assert.Equal(2S, ImportaDirMS(d & "\MS\BD", 1, 1, -1, 0, 0, 0, "", ""))
        Assert.Equal({"1|10", "1|11"}, Righe("SELECT RNTitolo, Chiusura FROM Valori ORDER BY Data"))
    End Sub

    <Fact>
    Public Sub LoStopFermaLImportazionePrimaDeiPrezzi()
        Dim d As String = Avvia()
        CartellaEMaster(d & "/MS/BD", Due, 10, 11)
        ' The shared stop flag is raised before the call and cleared in Finally, so later tests
        ' start without it.
        stopaggstor = -1
        Try
            ImportaDirMS(d & "\MS\BD", 1, 1, -1, 0, 0, 0, "", "")
        Finally
            stopaggstor = 0
        End Try
        ' WDG's definition is stored before the stop takes effect; no prices and no second
        ' security follow.
        Assert.Equal({"WDG"}, Righe("SELECT Ticker1 FROM Titoli"))
        Assert.Empty(Righe("SELECT RN FROM Valori"))
    End Sub

End Class
