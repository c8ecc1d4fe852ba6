''' <summary>
''' The Yahoo download lists (editor, lists from the archive, Yahoo tickers from MetaStock ones),
''' the bulk deletions and the bulk processing of the stored series.
''' </summary>
Public Class ListeTests

    ' Answers the securities chooser by a Yahoo ticker.
    Private Shared Sub Scegli(ByVal finestra As Form, ByVal ticker As String)
        ' The window is cast to the chooser, so any other form passed here fails the cast.
        CType(finestra, f_scegli).t_cercaticker.Text = ticker
        CType(finestra, f_scegli).cercaticker.PerformClick()
    End Sub

    ' The lines of a list in the data folder d.
    Private Shared Function Lista(ByVal d As String, ByVal nome As String) As String()
        ' A list is the file name plus .lis in the "Liste Titoli Yahoo" folder, with one
        ' "ticker;description" line per entry, as the tests write them.
        Return File.ReadAllLines(Path.Combine(d, "Liste Titoli Yahoo", nome & ".lis"))
    End Function

    ' Each row of sql as its values joined by "/".
    Private Shared Function Righe(ByVal sql As String) As IEnumerable(Of String)
        ' Dates are cut to the day of the month, so a row with RNTitolo 2 on the fifth reads
        ' "2/5".
        Return Leggi(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).Day.ToString(), Convert.ToString(v)))))
    End Function

    ' Securities with their Yahoo tickers, one price a day from 4 to 7 March 2024 for each: close
    ' 10 * RN + day - 4, opening 1 below, high 2 above, low 2 below.
    Private Shared Sub Archivio(ByVal ParamArray titoli()() As Object)
        ' Each array is one Titoli row, in the order Nome, Tipo, Paniere, Ticker3; DBNull.Value
        ' leaves the ticker empty.
        For Each t As Object() In titoli
            Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES (?, ?, ?, ?)", t)
        Next
        ' The loop takes each security's position as its RN, so the Titoli rows must be numbered
        ' 1, 2, ... in the order given. Differenza is set to 99 so that a recalculation shows.
        For rn As Integer = 1 To titoli.Length
            For g As Integer = 4 To 7
                ' For RN 2 on the third day: 20 + 6 - 4 = 22, with opening 21, high 24 and low 20.
                Dim c As Single = 10 * rn + g - 4
                Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Massimo, Minimo, Chiusura, Differenza) VALUES (?, ?, ?, ?, ?, ?, 99)", rn, New Date(2024, 3, g), c - 1, c + 2, c - 2, c)
            Next
        Next
    End Sub

    <Fact>
    Public Sub LaListaYahooSiCreaSiRiempieESiSalva()
        Dim d As String = Avvia()
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Banche.lis"), "ISP.MI;Intesa Sanpaolo" & vbCrLf & "UCG.MI;UniCredit" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Indici.lis"), "FTSEMIB.MI;FTSE MIB" & vbCrLf)
        ftipolistey = 2
        Dim f As New f_modificaliste
        f.Show()
        ' A name already in use is asked for again.
        Dim nomi As New Queue(Of String)({"banche.lis", "Mia Lista"})
        ' "banche.lis" differs from the existing Banche.lis only in case, so the name check
        ' ignores case and asks again. A third prompt would fail on the empty queue.
        Dialoghi(Sub() f.nuovo.PerformClick(), Sub(w) Digita(w, nomi.Dequeue()))
        Assert.Equal("Mia Lista", f.c_listaliste.Text)
        ' Lines typed as a user types them; a line without ";" is left out.
        Dialoghi(Sub() f.digita.PerformClick(), Sub(w)
                                                    CType(w, f_editticker).t_editticker.Text = "AAPL;Apple" & vbLf & "ENI.MI;Eni" & vbLf & "solo testo"
                                                    CType(w, f_editticker).ok.PerformClick()
                                                End Sub)
        ' From the tree, a security of a list and a whole list, nested.
        Dim banche As TreeNode = f.treeListe.Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith("Banche.lis"))
        banche.Nodes.Cast(Of TreeNode).First(Function(n) n.Text.EndsWith("UCG.MI")).Checked = True
        f.treeListe.Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith("Indici.lis")).Checked = True
        ' The checked security becomes its own line, while the checked list becomes a
        ' "<LISTA>;Indici.lis" reference rather than a copy of its lines.
        f.muovisx.PerformClick()
        ' One entry edited, one taken out.
        f.listtit.SetSelected(f.listtit.FindString("Eni"), True)
        Dialoghi(Sub() f.edittitolo.PerformClick(), Sub(w)
                                                       CType(w, f_moditicker).t_descr.Text = "Eni SpA"
                                                       CType(w, f_moditicker).ok.PerformClick()
                                                   End Sub)
        ' Clearing the selection first keeps Eni from being taken out together with Apple.
        f.listtit.ClearSelected()
        f.listtit.SetSelected(f.listtit.FindString("Apple"), True)
        f.muovidx.PerformClick()
        f.ButtonChiudi.PerformClick()
        ' Apple is gone, and the lines follow the order of their descriptions, not the order in
        ' which they were added.
        Assert.Equal({"ENI.MI;Eni SpA", "<LISTA>;Indici.lis", "UCG.MI;UniCredit"}, Lista(d, "Mia Lista"))
    End Sub

    <Fact>
    Public Sub LaListaSiEliminaSoloSeConfermataEIlDownloadPassaAllaSeguente()
        Dim d As String = Avvia()
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Azioni.lis"), "ENI.MI;Eni" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Indici.lis"), "FTSEMIB.MI;FTSE MIB" & vbCrLf)
        PreferenzeGenerali.YahooStoriciListaTitoli = "Azioni"
        PreferenzeGenerali.YahooEODListaTitoli = "Azioni"
        ftipolistey = 1
        Dim f As New f_modificaliste
        f.Show()
        Assert.Equal("Azioni", f.c_listaliste.Text)
        ' Answering No to the confirmation leaves the file untouched.
        Messaggi(Sub() f.elimina.PerformClick(), DialogResult.No)
        Assert.Equal({"ENI.MI;Eni"}, Lista(d, "Azioni"))
        ' The confirmation text names the file. After Yes, the chooser and both preferences that
        ' used the list move to Indici, the only list left.
        Assert.Contains("Azioni.lis", Messaggi(Sub() f.elimina.PerformClick(), DialogResult.Yes)(0))
        Assert.False(File.Exists(Path.Combine(d, "Liste Titoli Yahoo", "Azioni.lis")))
        Assert.Equal({"Indici", "Indici", "Indici"}, {f.c_listaliste.Text, PreferenzeGenerali.YahooStoriciListaTitoli, PreferenzeGenerali.YahooEODListaTitoli})
    End Sub

    <Fact>
    Public Sub GliIndirizziYahooSiSalvanoSoloConOK()
        Avvia()
        Dim prima As String = PreferenzeGenerali.YahooAvanzateWebStoriciP1
        For Each conferma As Boolean In {False, True}
            Dim f As New f_editparamy
            f.Show()
            f.t_webstorici1.Text = "http://127.0.0.1:8080/chart/"
            f.c_webricerca.Text = "https://finanza.example/cerca?s="
            ' The example address is rebuilt from the typed base before any button is pressed.
            Assert.StartsWith("http://127.0.0.1:8080/chart/ENEL.MI?period1=", f.tl_esstorici.Text)
            If conferma Then f.ok.PerformClick() Else f.annulla.PerformClick()
            ' Cancel keeps the saved base address; only OK stores the typed one.
            Assert.Equal(If(conferma, "http://127.0.0.1:8080/chart/", prima), PreferenzeGenerali.YahooAvanzateWebStoriciP1)
        Next
        ' The search page was typed in both passes and is saved by the OK of the second.
        Assert.Equal("https://finanza.example/cerca?s=", PreferenzeGenerali.YahooAvanzateWebPAginaRicerca)
    End Sub

    <Fact>
    Public Sub LeListeYahooSiGeneranoDaiPanieriDellArchivio()
        Dim d As String = Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Intesa", "AZIONI", "FTSE MIB", DBNull.Value}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"},
                 {"Microsoft", "AZIONI", "NASDAQ 100", "MSFT"}, {"Apple", "AZIONI", "NASDAQ 100", "AAPL"}, {"Indice", "INDICI", "INDICI", " "})
        ' A list for each basket, of its securities with a Yahoo ticker.
        Forms.frmMain.EsportaListeTitoliYahooPanieri.PerformClick()
        ' Tipo and Paniere together make the file name. Intesa, with no ticker, and Indice, whose
        ' ticker is a blank, are left out, and since Indice is alone in its basket no INDICI list
        ' is written.
        Assert.Equal({"AZIONI FTSE MIB.lis", "AZIONI NASDAQ 100.lis"}, Directory.GetFiles(Path.Combine(d, "Liste Titoli Yahoo"), "*.lis").Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Assert.Equal({"ENEL.MI;Enel", "ENI.MI;Eni"}, Lista(d, "AZIONI FTSE MIB"))
        ' The basket of a chosen security, under a name asked for again when a list has it and
        ' the user does not overwrite it.
        Dim nomi As New Queue(Of String)({"AZIONI FTSE MIB", "Nasdaq"})
        ' The chooser gets AAPL, which selects the NASDAQ 100 basket, and each name prompt gets
        ' the next queued name. The first name clashes with an existing list, and No refuses the
        ' overwrite, so the name is asked for again.
        Messaggi(Sub() Dialoghi(Sub() Forms.frmMain.CreaListaYahooDaPaniere.PerformClick(), Sub(w)
                                                                                             If TypeOf w Is f_scegli Then Scegli(w, "AAPL") Else Digita(w, nomi.Dequeue())
                                                                                         End Sub), DialogResult.No)
        ' The lines come out in alphabetical order, though Microsoft was stored before Apple.
        Assert.Equal({"AAPL;Apple", "MSFT;Microsoft"}, Lista(d, "Nasdaq"))
        Assert.Equal({"ENEL.MI;Enel", "ENI.MI;Eni"}, Lista(d, "AZIONI FTSE MIB"))
        ' The new list is offered at once in the main window's EOD list.
        Assert.Contains("Nasdaq", Forms.frmMain.c_EODlista.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub IlTickerYahooSiRicavaDalTickerMetastockDoveManca()
        Avvia()
        For Each t As Object() In {New Object() {"Enel", "MI.ENEL", ""}, New Object() {"Intesa", "MI.ISP", DBNull.Value}, New Object() {"Eni", "XX.ENIX", "ENI.MI"}, New Object() {"Indice", "", " "}}
            Esegui("INSERT INTO Titoli (Nome, Ticker1, Ticker3) VALUES (?, ?, ?)", t)
        Next
        Forms.frmMain.AssegnaTickerYahooDaDTS.PerformClick()
        ' MI.ENEL becomes ENEL.MI: the part before the dot moves after it. Only empty or null
        ' Ticker3 values are filled. ENI.MI is kept although its Ticker1 differs, and the blank
        ' stays as it is.
        Assert.Equal({"ENEL.MI", "ISP.MI", "ENI.MI", " "}, Righe("SELECT Ticker3 FROM Titoli ORDER BY RN"))
    End Sub

    <Fact>
    Public Sub IDatiStoriciDiUnPaniereSiEliminanoNelPeriodoSoloSeConfermato()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Apple", "AZIONI", "NASDAQ 100", "AAPL"}, {"Microsoft", "AZIONI", "NASDAQ 100", "MSFT"})
        Forms.frmMain.Show()
        Forms.frmMain.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.PerformClick()
        Dim f As f_elimina = Forms.f_elimina
        ' Historic prices are already chosen when the window opens.
        Assert.True(f.c_deletestorici.Checked)
        f.r_periodo.Checked = True
        f.DTPicker1.Value = #3/5/2024#
        f.DTPicker2.Value = #3/6/2024#
        f.r_paniere.Checked = True
        f.c_paniere.Text = "NASDAQ 100"
        ' With No nothing is deleted: 3 securities times 4 days stay.
        Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.No)
        Assert.Equal(12, Leggi("SELECT RN FROM Valori").Rows.Count)
        Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes)
        ' Only securities 2 and 3, which are in NASDAQ 100, lose their two middle days; Enel, in
        ' another basket, keeps all four.
        Assert.Equal({"1/4", "1/5", "1/6", "1/7", "2/4", "2/7", "3/4", "3/7"}, Righe("SELECT RNTitolo, Data FROM Valori ORDER BY RNTitolo, Data"))
    End Sub

    <Fact>
    Public Sub IlTitoloSceltoSiEliminaConTuttiISuoiDati()
        Avvia()
        Dim tabelle() As String = {"Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio"}
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"})
        For Each t As String In tabelle
            ' Every dependent table gets one row for each security, so the test can see that only
            ' Eni's rows go.
            Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (1)")
            Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (2)")
        Next
        Forms.frmMain.Show()
        Forms.frmMain.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.PerformClick()
        Dim f As f_elimina = Forms.f_elimina
        f.r_titolo.Checked = True
        ' Dialoghi answers the chooser with ENI.MI, then Messaggi answers Yes to the confirmation.
        Messaggi(Sub() Dialoghi(Sub() f.eseguicancellazione.PerformClick(), Sub(w) Scegli(w, "ENI.MI")), DialogResult.Yes)
        Assert.Equal({"Enel"}, Righe("SELECT Nome FROM Titoli"))
        For Each t As String In tabelle.Concat({"Valori"})
            ' Every table, Valori included, keeps rows for RNTitolo 1 only.
            Assert.Equal({"1"}, Righe("SELECT DISTINCT RNTitolo FROM " & t))
        Next
    End Sub

    <Fact>
    Public Sub AnnullataLaSceltaDelTitoloNonSiEliminaNulla()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"})
        Forms.frmMain.Show()
        Forms.frmMain.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.PerformClick()
        Dim f As f_elimina = Forms.f_elimina
        f.r_titolo.Checked = True
        ' Cancelling the chooser stops the deletion, even though any question would be answered
        ' Yes.
        Messaggi(Sub() Dialoghi(Sub() f.eseguicancellazione.PerformClick(), Sub(w) CType(w, f_scegli).Cancel_Button.PerformClick()), DialogResult.Yes)
        Assert.Equal({"Enel", "Eni"}, Righe("SELECT Nome FROM Titoli ORDER BY RN"))
        ' Two securities times four days: all prices remain.
        Assert.Equal(8, Leggi("SELECT RN FROM Valori").Rows.Count)
    End Sub

    <Fact>
    Public Sub OgniVoceDiMenuEliminaLeSueRigheDiTuttiITitoli()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"})
        For rn As Integer = 1 To 2
            ' Besides the four prices from Archivio, each security gets one for today, so Valori
            ' starts with 10 rows.
            Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 5)", rn, Today)
            For Each t As String In {"ElementiGrafici", "SLeTP", "Allarmi", "DatiGenetico"}
                Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (?)", rn)
            Next
        Next
        Dim m As frmMain = Forms.frmMain
        m.Show()
        ' Rows left in Valori, ElementiGrafici, SLeTP and Allarmi after each entry.
        For Each c As (voce As ToolStripMenuItem, righe As Integer()) In {(m.EliminaTuttiIDatiDiOggiToolStripMenuItem, {8, 2, 2, 2}),
                                                                          (m.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem, {8, 0, 2, 2}),
                                                                          (m.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem, {8, 0, 0, 2}),
                                                                          (m.EliminaTuttiGliAllarmiScattatiToolStripMenuItem, {8, 0, 0, 0})}
            ' Each entry readies the deletion window for its own kind, and the button runs it
            ' after the Yes. Deletions add up, so each expected tuple includes the earlier ones;
            ' the first removes today's 2 prices, leaving 8.
            c.voce.PerformClick()
            Messaggi(Sub() Forms.f_elimina.eseguicancellazione.PerformClick(), DialogResult.Yes)
            Assert.Equal(c.righe, {"Valori", "ElementiGrafici", "SLeTP", "Allarmi"}.Select(Function(t) Leggi("SELECT RN FROM " & t).Rows.Count))
        Next
        ' No entry touches DatiGenetico.
        Assert.Equal(2, Leggi("SELECT RN FROM DatiGenetico").Rows.Count)
    End Sub

    <Fact>
    Public Sub SvuotaIlDatabaseDatiELoCompatta()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"})
        ' Portafogli gets a row too, to check that emptying reaches tables not tied to a security.
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Mio')")
        For Each t As String In {"Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio"}
            Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (1)")
        Next
        Forms.frmMain.Show()
        Forms.frmMain.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.PerformClick()
        Messaggi(Sub() Forms.f_elimina.eseguicancellazione.PerformClick(), DialogResult.Yes)
        Forms.frmMain.timer1.Stop()
        For Each t As String In {"Titoli", "Valori", "Portafogli", "Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio"}
            ' The table name is joined to its count, so a failure shows which table still has
            ' rows.
            Assert.Equal(t & " 0", t & " " & Leggi("SELECT RN FROM " & t).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub LeVariazioniPercentualiSiRicalcolanoSoloSeConfermato()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"})
        ' A close of 0 gives no change, for that day and the next.
        Esegui("UPDATE Valori SET Chiusura = 0 WHERE RNTitolo = 2 AND Data = ?", #3/5/2024#)
        Forms.frmMain.Show()
        Forms.frmMain.EditDiTuttiIDatiToolStripMenuItem.PerformClick()
        Dim f As f_split = Forms.f_split
        ' No leaves every Differenza at the 99 written by Archivio.
        Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.No)
        Assert.Equal({"99"}, Righe("SELECT DISTINCT Differenza FROM Valori"))
        Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes)
        ' Enel 10, 11, 12, 13; Eni 20, 0, 22, 23.
        Assert.Equal({0, 10, 9.091, 8.333, 0, 0, 0, 4.545}, Leggi("SELECT Differenza FROM Valori ORDER BY RNTitolo, Data").Rows.Cast(Of DataRow).Select(Function(r) Math.Round(CDbl(r(0)), 3)))
    End Sub

    <Fact>
    Public Sub LoSplitDivideIPrezziDelTitoloSceltoNelPeriodoEMoltiplicaTutto()
        Avvia()
        Archivio({"Enel", "AZIONI", "FTSE MIB", "ENEL.MI"}, {"Eni", "AZIONI", "FTSE MIB", "ENI.MI"})
        Forms.frmMain.Show()
        Forms.frmMain.EditDiTuttiIDatiToolStripMenuItem.PerformClick()
        Dim f As f_split = Forms.f_split
        f.r_split.Checked = True
        f.r_dividi.Checked = True
        f.t_valore.Text = "2"
        f.r_periodo.Checked = True
        f.DTPicker1.Value = #3/5/2024#
        f.DTPicker2.Value = #3/6/2024#
        f.r_titolo.Checked = True
        ' The split divides by 2, only on the two middle days and only for Eni. Its close 21
        ' becomes 10.5, and opening, high and low (20, 23, 19) become 10, 11.5 and 9.5.
        Messaggi(Sub() Dialoghi(Sub() f.eseguicancellazione.PerformClick(), Sub(w) Scegli(w, "ENI.MI")), DialogResult.Yes)
        Dim prezzi As String = "SELECT RNTitolo, Data, Apertura, Massimo, Minimo, Chiusura FROM Valori ORDER BY RNTitolo, Data"
        Assert.Equal({"1/4/9/12/8/10", "1/5/10/13/9/11", "1/6/11/14/10/12", "1/7/12/15/11/13", "2/4/19/22/18/20", "2/5/10/11.5/9.5/10.5", "2/6/10.5/12/10/11", "2/7/22/25/21/23"}, Righe(prezzi))
        f.r_moltiplica.Checked = True
        f.t_valore.Text = "10"
        f.r_alldata.Checked = True
        f.r_alltitoli.Checked = True
        Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes)
        ' Multiplying by 10 over all dates and securities scales the halved closes too, so 10.5
        ' gives 105.
        Assert.Equal({100, 110, 120, 130, 200, 105, 110, 230}, Leggi("SELECT Chiusura FROM Valori ORDER BY RNTitolo, Data").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' A value left empty, not a number or zero is refused before the question, and no price changes.
        For Each v As String In {"", "due", "0"}
            f.t_valore.Text = v
            ' The same single error text for each input shows that no confirmation question was
            ' asked.
            Assert.Equal({"Valore non valido !!!   Digitare un Valore diverso da zero ..."}, Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes))
        Next
        Assert.Equal({100, 110, 120, 130, 200, 105, 110, 230}, Leggi("SELECT Chiusura FROM Valori ORDER BY RNTitolo, Data").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' An empty opening stays empty and the rest is divided; an update that the database refuses is shown.
        Esegui("UPDATE Valori SET Apertura = NULL WHERE RNTitolo = 2 AND Data = ?", #3/6/2024#)
        f.r_dividi.Checked = True
        f.t_valore.Text = "10"
        ' Only the confirmation is shown: the NULL opening stays NULL while every close goes back
        ' to a tenth.
        Assert.Single(Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes))
        Assert.Equal({10, 11, 12, 13, 20, 10.5, 11, 23}, Leggi("SELECT Chiusura FROM Valori ORDER BY RNTitolo, Data").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
        ' The trigger makes every update on Valori fail, which leads to the error path.
        Esegui("CREATE TRIGGER Bloccato BEFORE UPDATE ON Valori BEGIN SELECT RAISE(ABORT, 'database bloccato'); END")
        Dim testi As List(Of String) = Messaggi(Sub() f.eseguicancellazione.PerformClick(), DialogResult.Yes)
        ' The confirmation comes first, then the error text.
        Assert.Equal(2, testi.Count)
        Assert.StartsWith("Errore durante le Elaborazioni sul DataBase di Miroto: ", testi(1))
    End Sub

End Class
