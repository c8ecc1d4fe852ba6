''' <summary>
''' The portfolios: open, archive, asset allocation, buy and sell, operations, statistics and the
''' expert table.
''' </summary>
Public Class PortafogliTests

    ' Picks a security in the chooser by its Ticker3, or a portfolio in f_openport by its name.
    Private Shared Sub Scegli(ByVal finestra As Form, ByVal voce As String)
        ' Any window that is not the ticker chooser is cast to f_openport, so this helper serves
        ' only those two dialogs; the chooser is driven by typing the ticker and pressing its
        ' search button, the portfolio list by selecting the name and pressing OK.
        If TypeOf finestra Is f_scegli Then
            Dim s As f_scegli = finestra
            s.t_cercaticker.Text = voce
            s.cercaticker.PerformClick()
        Else
            Dim o As f_openport = finestra
            o.listaport.SelectedItem = voce
            o.OK_Button.PerformClick()
        End If
    End Sub

    ' Securities {Nome, Tipo, Paniere, Commento, Ticker3}; RN follows the order.
    Private Shared Sub Titoli(ByVal ParamArray righe()() As String)
        ' Each row must hold five strings in the column order of the INSERT, so the first row
        ' becomes RN 1, the second RN 2, and so on.
        For Each r As String() In righe
            Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Commento, Ticker3) VALUES (?, ?, ?, ?, ?)", r(0), r(1), r(2), r(3), r(4))
        Next
    End Sub

    Private Shared Sub Chiusura(ByVal rn As Integer, ByVal data As Date, ByVal valore As Double)
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, data, valore)
    End Sub

    ' A buy (or sale) {portafoglio, titolo, quote, prezzo, data, RNOperazione}.
    Private Shared Sub Operazione(ByVal port As Integer, ByVal tit As Integer, ByVal quote As Double, ByVal prezzo As Double, ByVal data As Date, Optional ByVal chiusa As Integer = 0, Optional ByVal tipo As String = "A")
        ' Importo is derived as quote × prezzo, so 10 units at 5 store 50; the one date fills
        ' Data, DtQuota and DtAcquisto alike. chiusa goes to RNOperazione: the tests leave it 0
        ' for an open buy and give a nonzero value to a buy already closed.
        Esegui("INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'NO LOAD')", data, port, tit, tipo, quote * prezzo, quote, prezzo, data, chiusa, data)
    End Sub

    Private Shared Function Colonna(ByVal sql As String) As Object()
        ' Returns the first field of every row in query order, so ORDER BY in the caller fixes the
        ' order the assertions compare.
        Return Leggi(sql).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
    End Function

    Private Shared Function Celle(ByVal g As DataGridView, ByVal colonna As Integer) As Object()
        ' Reads one column of every grid row, top to bottom, as the grid shows them now.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(colonna).Value).ToArray()
    End Function

    <Fact>
    Public Sub ApriUnPortafoglioLoRendeAttivoNellaBarraENellePreferenze()
        Avvia()
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Beta')")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        ' Set to 1 before the form opens, so the next assertion proves that showing f_openport
        ' clears the active portfolio to 0.
        rnportafoglio = 1
        Dim f As f_openport = Forms.f_openport
        f.Show()
        Assert.Equal(0, rnportafoglio)
        Assert.Equal("Nessun Portafoglio Attivo.", Forms.frmMain.ToolStripStatusLabel.Text)
        ' OK with nothing chosen does nothing.
        f.OK_Button.PerformClick()
        Assert.True(f.Visible)
        ' Beta was inserted first and so is RN 1 even though Alfa sorts first; getting 1 shows the
        ' RN follows the chosen name, not its place in the list.
        f.listaport.SelectedItem = "Beta"
        f.OK_Button.PerformClick()
        Assert.False(f.Visible)
        Assert.Equal(1, rnportafoglio)
        ' The preference stores both name and RN of the portfolio just opened; the RN is turned to
        ' text so the two can be compared as one array.
        Assert.Equal({"Beta", "1"}, {PreferenzeGenerali.GeneraleNomeUltimoPortafoglio, CStr(PreferenzeGenerali.GeneraleRNUltimoPortafoglio)})
        Assert.Equal("Portafoglio Attivo:   Beta", Forms.frmMain.ToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub ApriUnPortafoglioConLApostrofoNelNomeAttivaIlSuo()
        Avvia()
        ' Jet's text order, like the list box's, passes over the apostrophe.
        Dim nomi() As String = {"Beta", "Alfa", "Cassa d'Italia", "Cassa Depositi"}
        For Each n As String In nomi
            Esegui("INSERT INTO Portafogli (Nome) VALUES (?)", n)
        Next
        ' The two Cassa names are RN 3 and 4 by insertion order; each is picked on a fresh form
        ' and must activate its own RN.
        For rn As Integer = 3 To 4
            Dim f As f_openport = Forms.f_openport
            f.Show()
            Scegli(f, nomi(rn - 1))
            Assert.Equal(rn, rnportafoglio)
        Next
    End Sub

    <Fact>
    Public Sub ApriUnPortafoglioConLoSpazioInTestaAlNomeAttivaIlSuo()
        Avvia()
        ' The name is shown trimmed, but Jet orders it by its leading space.
        Esegui("INSERT INTO Portafogli (Nome) VALUES (' Zeta')")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Dim f As f_openport = Forms.f_openport
        f.Show()
        Scegli(f, "Alfa")
        Assert.Equal(2, rnportafoglio)
    End Sub

    <Fact>
    Public Sub LArchivioCreaRinominaEliminaPortafogliDaiNomiUnici()
        Avvia()
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        ' The third name repeats the second in other case, and is asked again.
        Dim risposte As New Queue(Of String)({"Alfa", "Beta", "beta", "Gamma"})
        ' Three clicks use four answers because each prompt dequeues one; if "beta" were accepted,
        ' Gamma would be left in the queue and the names checked next would differ.
        For i As Integer = 1 To 3
            Dialoghi(Sub() f.ButtonNew.PerformClick(), Sub(w) Digita(w, risposte.Dequeue()))
        Next
        Assert.Equal({"Alfa", "Beta", "Gamma"}, Colonna("SELECT Nome FROM Portafogli ORDER BY RN"))
        ' Gamma, the last one created, is still the selected portfolio, so these edits belong to
        ' RN 3; selecting Alfa afterwards is what makes them show up in the row read back below.
        f.t_nome.Text = "Delta"
        f.t_gestore.Text = "Banca Uno"
        f.t_commento.Text = "Titoli italiani"
        f.listaport.SelectedItem = "Alfa"
        Dim r As DataRow = Leggi("SELECT * FROM Portafogli WHERE RN=3").Rows(0)
        Assert.Equal({"Delta", "Banca Uno", "Titoli italiani"}, {r("Nome"), r("Gestore"), r("Commento")})
        ' Answering No to the confirmation must leave all three rows; the Yes that follows deletes
        ' Alfa, the selected one.
        Messaggi(Sub() f.ButtonElimina.PerformClick(), DialogResult.No)
        Assert.Equal(3, Leggi("SELECT RN FROM Portafogli").Rows.Count)
        Messaggi(Sub() f.ButtonElimina.PerformClick(), DialogResult.Yes)
        Assert.Equal({"Beta", "Delta"}, f.listaport.Items.Cast(Of String).ToArray())
        Assert.Equal({"Beta", "Delta"}, Colonna("SELECT Nome FROM Portafogli ORDER BY Nome"))
        f.listaport.SelectedItem = "Delta"
        ' Delta kept RN 3 after the rename, so activating it sets rnportafoglio to 3.
        f.ButtonAttiva.PerformClick()
        Assert.Equal(3, rnportafoglio)
    End Sub

    <Fact>
    Public Sub LArchivioAggiungeUnTitoloOIlPaniereLiSpostaELiTogliConLeOperazioni()
        Avvia()
        ' ENI and Enel share the FTSE MIB basket while Lyxor is alone in its own, which is what
        ' lets the basket add bring in two securities.
        Titoli({"ENI", "TITOLI", "FTSE MIB", "", "ENI.MI"}, {"Enel", "TITOLI", "FTSE MIB", "", "ENEL.MI"}, {"Lyxor", "ETF", "ETF Italia", "Azionario", "MSE.MI"})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Operazione(1, 1, 10, 5, #1/2/2024#)
        ' A buy of ENI in portfolio 2 is kept apart to show that removing the security touches
        ' only portfolio 1's operations.
        Operazione(2, 1, 10, 5, #1/2/2024#)
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        f.TabControl1.SelectedIndex = 1
        ' No adds the whole basket of the security chosen, Yes the security alone.
        For Each v As Object() In {New Object() {DialogResult.No, "ENI.MI"}, New Object() {DialogResult.Yes, "MSE.MI"}}
            ' Messaggi answers the add question with v(0) while Dialoghi drives the chooser: No on
            ' ENI.MI adds ENI and Enel, Yes on MSE.MI adds Lyxor alone, three rows in all.
            Messaggi(Sub() Dialoghi(Sub() f.aggiungi.PerformClick(), Sub(w) Scegli(w, v(1))), v(0))
        Next
        Assert.Equal({"Enel", "ENI", "Lyxor"}, Celle(f.DataGridView1, 0))
        ' Column 6 numbers the rows 0, 1, 2 in the order shown, which the move below must rewrite.
        Assert.Equal({0, 1, 2}, Celle(f.DataGridView1, 6))
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 2)
        ' Moving up row 2 (Lyxor) swaps it with ENI above it, and the current cell follows the
        ' moved row to index 1.
        f.muovisu.PerformClick()
        Assert.Equal({"Enel", "Lyxor", "ENI"}, Celle(f.DataGridView1, 0))
        Assert.Equal(1, f.DataGridView1.CurrentCell.RowIndex)
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 2)
        ' Row 2 is now ENI (RN 1); removing it leaves Enel and Lyxor, RN 2 and 3 by NP, and
        ' deletes portfolio 1's ENI buy, so only the operation of portfolio 2 remains.
        f.eliminatitolo.PerformClick()
        Assert.Equal({"Enel", "Lyxor"}, Celle(f.DataGridView1, 0))
        Assert.Equal({2, 3}, Colonna("SELECT RNTitolo FROM TitoliPortafoglio ORDER BY NP"))
        Assert.Equal({2}, Colonna("SELECT RNPortafoglio FROM Operazioni"))
    End Sub

    <Fact>
    Public Sub LAllocazioneAttualeClassificaITitoliSulleUltimeChiusure()
        Avvia()
        Titoli({"ENI", "TITOLI", "", "", ""}, {"Bond", "ETF", "", "Obbligazionario", ""}, {"Misto", "FONDI", "", "Bilanciato", ""}, {"FTSE", "INDICI", "", "", ""})
        Esegui("INSERT INTO Portafogli (Nome, PercAzionari, PercObbligazionari) VALUES ('Alfa', 50, 50)")
        ' Each triple is {security RN, units, last close}: every buy is at price 1, with a close
        ' of 1 on the buy date and t(2) later. At the last close ENI is worth 100 × 30 = 3000,
        ' Bond and Misto 100 × 10 = 1000 each, and the index 1 × 500 = 500, which is left out, so
        ' the base is 5000.
        For Each t As Integer() In {New Integer() {1, 100, 30}, New Integer() {2, 100, 10}, New Integer() {3, 100, 10}, New Integer() {4, 1, 500}}
            Operazione(1, t(0), t(1), 1, #1/2/2024#)
            Chiusura(t(0), #1/2/2024#, 1)
            Chiusura(t(0), #3/1/2024#, t(2))
        Next
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        ' 3000 in equity, 1000 balanced, 1000 bond; the index counts nowhere.
        Assert.Equal({"0.00", "60.00", "20.00", "0.00", "20.00", "0.00"}, {f.t_percsicava.Text, f.t_percazionaria.Text, f.t_percbilanciatia.Text, f.t_percflessibilia.Text, f.t_percobbligazionaria.Text, f.t_percliquiditaa.Text})
        Assert.Equal({Drawing.Color.Blue, Drawing.Color.Red}, {f.t_percazionaria.ForeColor, f.t_percobbligazionaria.ForeColor})
        ' 60*4.69 + 20*2.44 + 20*0.58 = 341.8 against the target 50*4.69 + 50*0.58 = 263.5.
        Assert.Equal({"AGGRESSIVO", "DINAMICO"}, {f.l_analisi.Text, f.l_analisip.Text})
    End Sub

    <Fact>
    Public Sub UnPortafoglioAl41PercentoDiAzionarioEEquilibratoESiSalvaCosi()
        Avvia()
        Titoli({"ENI", "TITOLI", "", "", ""}, {"Bond", "ETF", "", "Obbligazionario", ""})
        Esegui("INSERT INTO Portafogli (Nome, PercAzionari, PercObbligazionari) VALUES ('Alfa', 41, 59)")
        ' 41 ENI units and 59 Bond units at a close of 1 give exactly 41% and 59%, the same as the
        ' target, so both ratings agree.
        For Each t As Integer() In {New Integer() {1, 41}, New Integer() {2, 59}}
            Operazione(1, t(0), t(1), 1, #1/2/2024#)
            Chiusura(t(0), #1/2/2024#, 1)
        Next
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        ' 41*4.69 + 59*0.58 = 226.51, both for the target and for the holdings.
        Assert.Equal({"EQUILIBRATO", "EQUILIBRATO"}, {f.l_analisi.Text, f.l_analisip.Text})
        ' Closing the archive writes the rating into the Analisi column, which is read back below.
        f.ButtonChiudi.PerformClick()
        Assert.Equal({"EQUILIBRATO"}, Colonna("SELECT Analisi FROM Portafogli"))
    End Sub

    ' The six target percentages that the generator gives to the archive.
    Private Shared Function Genera(ByVal eta As String, ByVal rischio As Integer, ByVal anni As Integer, Optional ByVal testi As List(Of String) = Nothing) As String()
        Dim f As f_portafogli = Forms.f_portafogli
        ' The handler fills age, risk level and horizon by combo index. When testi is given it
        ' gathers the message texts from genera and closes the generator itself; otherwise only
        ' genera is pressed.
        Dialoghi(Sub() f.ButtonGeneraAsset.PerformClick(), Sub(w)
                                                               Dim g As f_genass = w
                                                               g.t_eta.Text = eta
                                                               g.combo1.SelectedIndex = rischio
                                                               g.combo2.SelectedIndex = anni
                                                               If testi Is Nothing Then g.genera.PerformClick() Else testi.AddRange(Messaggi(Sub() g.genera.PerformClick())) : g.Close()
                                                           End Sub)
        ' The six boxes are returned in the order sicav, equity, balanced, flexible, bonds, cash,
        ' the same order the .maa model file uses.
        Return {f.t_percsicav.Text, f.t_percazionari.Text, f.t_percbilanciati.Text, f.t_percflessibili.Text, f.t_percobbligazionari.Text, f.t_percliquidita.Text}
    End Function

    <Fact>
    Public Sub IlGeneratoreDiAssetAllocationRiempieLePercentualiDelPortafoglio()
        Avvia()
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Forms.f_portafogli.Show()
        Dim testi As New List(Of String)
        ' An empty age brings the single error message and leaves the boxes at "0", without the
        ' two decimals the generator writes, so nothing was generated.
        Assert.Equal({"0", "0", "0", "0", "0", "0"}, Genera("", 1, 9, testi))
        Assert.Equal({"Parametro Età non corretto !!!  Reinserire il valore ...  "}, testi)
        ' Conservative, 10 years, age 35: 16 + 40 + 1 = 57 equity; the rest 35% cash, 65% bonds.
        Assert.Equal({"0.00", "57.00", "0.00", "0.00", "28.00", "15.00"}, Genera("35", 1, 9))
        Assert.Equal("DINAMICO", Forms.f_portafogli.l_analisip.Text)
        Forms.f_portafogli.ButtonChiudi.PerformClick()
        Dim r As DataRow = Leggi("SELECT * FROM Portafogli").Rows(0)
        ' The targets are stored as singles, hence the F literals; equity, bonds and cash sum to
        ' 100.
        Assert.Equal({57.0F, 28.0F, 15.0F}, {r("PercAzionari"), r("PercObbligazionari"), r("PercLiquidita")})
    End Sub

    <Fact>
    Public Sub IlGeneratoreTieneLAzionarioTraZeroE98()
        Avvia()
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Forms.f_portafogli.Show()
        ' Aggressive, 30 years, age 20: 180 - 4.25 is cut to 100, shown as 98 and 2 cash.
        Assert.Equal({"0.00", "98.00", "0.00", "0.00", "0.00", "2.00"}, Genera("20", 3, 11))
        ' Ultra-conservative, 1 year, age 70: 6 - 11.25 is cut to 0.
        Assert.Equal({"0.00", "0.00", "0.00", "0.00", "60.00", "40.00"}, Genera("70", 0, 0))
    End Sub

    <Fact>
    Public Sub IModelliMaaSalvanoERicaricanoLeSeiPercentuali()
        ' Avvia returns the data folder, under which the Modelli folder holds the model file.
        Dim d As String = Avvia()
        Esegui("INSERT INTO Portafogli (Nome, PercAzionari, PercObbligazionari) VALUES ('Alfa', 60, 40)")
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        Dim modello As String = Path.Combine(d, "Modelli", "Mio.maa")
        Dialoghi(Sub() f.ButtonSalvaAsset.PerformClick(), Sub(w) ScegliFile(w, modello))
        ' The model is six plain lines without decimals, one per target in the order Genera
        ' returns.
        Assert.Equal({"0", "60", "0", "0", "40", "0"}, IO.File.ReadAllLines(modello))
        ' Overwriting two boxes first proves that loading the file, not leftover text, brings back
        ' 60 and 40.
        f.t_percazionari.Text = "1"
        f.t_percobbligazionari.Text = "2"
        Dialoghi(Sub() f.ButtonCaricaAsset.PerformClick(), Sub(w) ScegliFile(w, modello))
        Assert.Equal({"60", "40"}, {f.t_percazionari.Text, f.t_percobbligazionari.Text})
    End Sub

    <Fact>
    Public Sub EsportaIlPortafoglioInUnaListaYahoo()
        Dim d As String = Avvia()
        Titoli({"ENI", "TITOLI", "", "", "ENI.MI"}, {"Senza ticker", "TITOLI", "", "", ""}, {"Enel", "TITOLI", "", "", "ENEL.MI"})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        ' Each pair is {security RN, NP}: ENI at 2, the security with no ticker at 1, Enel at 0.
        For Each t As Integer() In {New Integer() {1, 2}, New Integer() {2, 1}, New Integer() {3, 0}}
            Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (1, ?, ?)", t(0), t(1))
        Next
        Dim f As f_portafogli = Forms.f_portafogli
        f.Show()
        f.TabControl1.SelectedIndex = 1
        Dialoghi(Sub() f.Button1.PerformClick(), Sub(w) Digita(w, "Mia Lista.lis"))
        ' The list follows NP order, Enel before ENI, as "ticker;name" lines, and the security
        ' with an empty Ticker3 is left out.
        Assert.Equal({"ENEL.MI;Enel", "ENI.MI;ENI"}, IO.File.ReadAllLines(Path.Combine(d, "Liste Titoli Yahoo", "Mia Lista.lis")))
        ' The main form lists the new list by its file name without the .lis extension.
        Assert.Contains("Mia Lista", Forms.frmMain.c_EODlista.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub LeEliminazioniCancellanoTuttiIPortafogliMaNonITitoli()
        Avvia()
        Titoli({"ENI", "TITOLI", "", "", ""})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo) VALUES (1, 1)")
        Operazione(1, 1, 10, 5, #1/2/2024#)
        ' Portfolio 1 is active, so the last assertion proves the deletion also resets the active
        ' portfolio to 0.
        rnportafoglio = 1
        Forms.frmMain.Show()
        Forms.f_portafogli.Show()
        Forms.f_portafogli.eliminazioni.PerformClick()
        Messaggi(Sub() Forms.f_elimina.eseguicancellazione.PerformClick(), DialogResult.Yes)
        For Each t As String In {"Portafogli", "TitoliPortafoglio", "Operazioni"}
            Assert.Equal(0, Leggi("SELECT RN FROM " & t).Rows.Count)
        Next
        ' Securities survive: only Portafogli, TitoliPortafoglio and Operazioni are emptied.
        Assert.Equal(1, Leggi("SELECT RN FROM Titoli").Rows.Count)
        Assert.Equal(0, rnportafoglio)
    End Sub

    <Fact>
    Public Sub AcquistaDalMenuSoloConUnPortafoglioAttivoEAggiungeIlTitolo()
        Avvia()
        Titoli({"ENI", "TITOLI", "FTSE MIB", "", "ENI.MI"}, {"Enel", "TITOLI", "FTSE MIB", "", "ENEL.MI"})
        ' Enel's only close is on 15/11/2024 at 28, and ENI is already in the portfolio at NP 4.
        Chiusura(2, #11/15/2024#, 28)
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (1, 1, 4)")
        Dim m As frmMain = Forms.frmMain
        m.Show()
        rnportafoglio = 0
        ' With no active portfolio the menu shows only this message and opens no dialog.
        Assert.Equal({"Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio."}, Messaggi(Sub() m.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.PerformClick()))
        rnportafoglio = 1
        ' The handler serves two windows in turn, first the chooser and then f_acquisto;
        ' Assert.Empty checks that the whole buy raises no message.
        Assert.Empty(Messaggi(Sub() Dialoghi(Sub() m.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.PerformClick(),
                 Sub(w)
                     If TypeOf w Is f_scegli Then Scegli(w, "ENEL.MI") : Return
                     Dim a As f_acquisto = w
                     ' The date matches Enel's close, so the price is 28 and the amount 40 × 28 =
                     ' 1120.
                     a.t_eta.Value = #11/15/2024#
                     a.t_quote.Text = "40"
                     a.ok.PerformClick()
                 End Sub)))
        Dim r As DataRow = Leggi("SELECT * FROM Operazioni").Rows(0)
        Assert.Equal({"A", 1, 2, 40.0F, 28.0F, 1120.0F, #11/15/2024#, 0}, {r("Tipo"), r("RNPortafoglio"), r("RNTitolo"), r("Quote"), r("ValQuota"), r("Importo"), r("DtQuota"), r("RNOperazione")})
        ' Enel is appended to the portfolio at NP 5, one past ENI's 4.
        Assert.Equal({5}, Colonna("SELECT NP FROM TitoliPortafoglio WHERE RNTitolo=2"))
    End Sub

    ' Sells quote units of security tit from portfolio 1 at 12 on 16/12/2024; gives back the messages.
    Private Shared Function Vendi(ByVal tit As Integer, ByVal quote As String) As List(Of String)
        ' The shared portfolio, security, date and price are set before the form is created; the
        ' sale row written at RN 5 carries this price of 12.
        rnportafoglio = 1
        rntitolo = tit
        dtoperaz = #12/16/2024#
        pzoperaz = 12
        Dim f As New f_acquisto
        f.Show()
        ' The second option makes the operation a sale, stored with Tipo "V".
        f.o_tipo2.Checked = True
        f.t_quote.Text = quote
        Return Messaggi(Sub() f.ok.PerformClick())
    End Function

    <Fact>
    Public Sub LaVenditaChiudeGliAcquistiPiuVecchiERiduceIlSeguente()
        Avvia()
        Titoli({"ENI", "TITOLI", "", "", ""}, {"Enel", "TITOLI", "", "", ""})
        Operazione(1, 1, 100, 11, #11/15/2024#)
        Operazione(1, 1, 50, 10, #10/15/2024#)
        Operazione(2, 1, 70, 10, #10/1/2024#)
        Operazione(1, 1, 30, 9, #9/1/2024#, 9)
        ' Security 2 has no buys, so the sale gives one message and adds no row, leaving four.
        Assert.Contains("Non sono presenti Quote del Titolo", Vendi(2, "10").Single())
        Assert.Equal(4, Leggi("SELECT RN FROM Operazioni").Rows.Count)
        ' Selling 120 of security 1 uses portfolio 1's open buys only: RN 2 (15/10, 50 units) is
        ' the oldest, so it is closed, and the remaining 70 come from RN 1, leaving 30. RN 3 is in
        ' portfolio 2 and RN 4 is already closed, so both stay as they were.
        Assert.Empty(Vendi(1, "120"))
        Dim r As DataRow = Leggi("SELECT * FROM Operazioni WHERE RN=5").Rows(0)
        Assert.Equal({"V", 120.0F, 12.0F, 1440.0F, 0}, {r("Tipo"), r("Quote"), r("ValQuota"), r("Importo"), r("RNOperazione")})
        ' The oldest open buy is closed by the sale; the next keeps the 30 units left.
        Assert.Equal({0, 5, 0, 9}, Colonna("SELECT RNOperazione FROM Operazioni WHERE RN<5 ORDER BY RN"))
        Assert.Equal({30.0F, 50.0F, 70.0F, 30.0F}, Colonna("SELECT Quote FROM Operazioni WHERE RN<5 ORDER BY RN"))
        ' The buy that stays open keeps its price of 11, so its amount becomes 30 × 11 = 330.
        Assert.Equal(330.0, CDbl(Leggi("SELECT Importo FROM Operazioni WHERE RN=1").Rows(0)(0)), 3)
    End Sub

    <Fact>
    Public Sub LaVenditaDiTutteLeQuoteFrazionarieChiudeLAcquisto()
        Avvia()
        Titoli({"Fondo", "FONDI", "", "", ""})
        Operazione(1, 1, 10.1, 11, #11/15/2024#)
        ' Selling exactly the fractional 10.1 units must close the buy, with RNOperazione 2
        ' pointing at the sale, instead of leaving a small remainder; both fields are compared as
        ' Single.
        Assert.Empty(Vendi(1, "10.1"))
        Dim r As DataRow = Leggi("SELECT RNOperazione, Quote FROM Operazioni WHERE RN=1").Rows(0)
        Assert.Equal({2.0F, 10.1F}, {CSng(r(0)), CSng(r(1))})
    End Sub

    <Fact>
    Public Sub LaGrigliaOperazioniModificaMostraTutteEdEliminaQuelleDelPortafoglio()
        Avvia()
        Titoli({"ENI", "TITOLI", "", "", ""})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Alfa')")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Beta')")
        Operazione(1, 1, 100, 11, #11/15/2024#)
        Operazione(1, 1, 50, 10, #10/15/2024#)
        Operazione(1, 1, 50, 12, #12/16/2024#, 0, "V")
        Operazione(2, 1, 70, 10, #10/1/2024#)
        rnportafoglio = 1
        Dim f As f_gridoper = Forms.f_gridoper
        f.Show()
        Dim g As DataGridView = f.DataGridView1
        ' Only open buys, by date.
        Assert.Equal({50.0F, 100.0F}, Celle(g, 15))
        g.CurrentCell = g(15, 1)
        g.BeginEdit(True)
        g.EditingControl.Text = "40"
        g.EndEdit()
        ' Moving the current cell commits the edit, after which row 1's amount in column 14 is
        ' recomputed as 40 × 11 = 440.
        g.CurrentCell = g(15, 0)
        Assert.Equal(440.0, CDbl(g(14, 1).Value), 3)
        ' The edit stays in the grid until salva writes units and amount back to RN 1.
        f.salva.PerformClick()
        Assert.Equal({40.0, 440.0}, Leggi("SELECT Quote, Importo FROM Operazioni WHERE RN=1").Rows(0).ItemArray.Select(Function(x) Math.Round(CDbl(x), 3)))
        f.VisualizzaTutte.PerformClick()
        ' All three operations of portfolio 1 are shown, the sale included; deleting with Yes then
        ' clears them, leaving only portfolio 2's buy.
        Assert.Equal(3, g.Rows.Count)
        Messaggi(Sub() f.elimina.PerformClick(), DialogResult.Yes)
        Assert.Equal(0, g.Rows.Count)
        Assert.Equal({2}, Colonna("SELECT RNPortafoglio FROM Operazioni"))
    End Sub

    <Fact>
    Public Sub LeStatisticheDannoRendimentoEAnnuoDalleOperazioniEDalleChiusure()
        Avvia()
        Titoli({"Alfa SpA", "TITOLI", "FTSE MIB", "", ""}, {"Beta SpA", "TITOLI", "FTSE MIB", "", ""})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Uno')")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Due')")
        ' 73 days from 1/1 to 14/3/2024; the close after the reference date is not used.
        Chiusura(1, #3/14/2024#, 110) : Chiusura(1, #3/20/2024#, 130) : Chiusura(2, #3/14/2024#, 60)
        Operazione(1, 1, 10, 100, #1/1/2024#)
        Operazione(1, 2, 20, 50, #1/1/2024#)
        ' This buy already points to an operation (9), so it is left out of Uno's figures, as is
        ' portfolio 2's buy of 7 units.
        Operazione(1, 1, 5, 100, #1/1/2024#, 9)
        Operazione(2, 1, 7, 100, #1/1/2024#)
        rnportafoglio = 2
        Dim f As New f_anap
        f.Show()
        f.t_dt1.Value = #3/14/2024#
        ' The window opened is not the ticker chooser, so Scegli picks the portfolio by name, here
        ' Uno.
        Dialoghi(Sub() f.scegli.PerformClick(), Sub(w) Scegli(w, "Uno"))
        Assert.Equal("Uno", f.l_nomep.Text)
        Dim g As DataGridView = f.DataGridView1
        Assert.Equal({"Alfa SpA", "Beta SpA"}, Celle(g, 5))
        ' Amount, units, margin, capital, % and % a year of each position.
        For c As Integer = 6 To 11
            ' Alfa: 10 × 100 = 1000, worth 10 × 110 = 1100, margin 100, 10%, 10 × 5 = 50 a year.
            ' Beta: 20 × 50 = 1000, worth 20 × 60 = 1200, margin 200, 20%, 100 a year.
            Assert.Equal({{1000.0, 10, 100, 1100, 10, 50}(c - 6), {1000.0, 20, 200, 1200, 20, 100}(c - 6)}, Celle(g, c).Select(Function(x) Math.Round(CDbl(x), 2)))
        Next
        ' Totals: 2000 invested, 30 units, margin 300, capital 2300, 300/2000 = 15%, and 15 × 5 =
        ' 75 a year.
        Assert.Equal({"2,000.000", "30.000", "300.000", "2,300.000", "15.00", "75.00"}, {f.t_importo.Text, f.t_quote.Text, f.t_margine.Text, f.t_capitale.Text, f.t_perctot.Text, f.t_percann.Text})
    End Sub

    <Fact>
    Public Sub UnAcquistoNelGiornoDellUltimaChiusuraNonEscludeQuelliSeguenti()
        Avvia()
        Titoli({"Alfa SpA", "TITOLI", "FTSE MIB", "", ""})
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Uno')")
        Chiusura(1, #3/14/2024#, 110)
        Operazione(1, 1, 10, 100, #3/14/2024#)
        Operazione(1, 1, 5, 100, #3/18/2024#)
        rnportafoglio = 2
        Dim f As New f_anap
        f.Show()
        Dialoghi(Sub() f.scegli.PerformClick(), Sub(w) Scegli(w, "Uno"))
        ' Amount, units and capital at the close of 14/3 count both purchases.
        Assert.Equal({1500.0, 15, 1650}, {6, 7, 9}.Select(Function(c) Math.Round(CDbl(f.DataGridView1(c, 0).Value), 2)))
    End Sub

    <Fact>
    Public Sub LAggiornamentoCiclicoStaTra5E60Secondi()
        Avvia()
        rnportafoglio = 1
        Dim f As New f_anap
        f.Show()
        Dim risposte As New Queue(Of String)({"100", "3"})
        ' Two prompts consume both answers: 100 leads to the question being asked again, and 3
        ' ends with a 5000 ms interval, the 5-second floor.
        Dialoghi(Sub() f.refreshlab.PerformClick(), Sub(w) Digita(w, risposte.Dequeue()))
        ' CInt(True) is -1 in Visual Basic, so the pair also checks that the timer was started.
        Assert.Equal({5000, -1}, {f.timer1.Interval, CInt(f.timer1.Enabled)})
        f.stopagg.PerformClick()
        Assert.False(f.timer1.Enabled)
    End Sub

    <Fact>
    Public Sub LaTabellaDelSistemaEspertoCalcolaGliIndicatoriEdEsportaInHtml()
        Dim d As String = Avvia()
        Titoli({"Alfa SpA", "TITOLI", "FTSE MIB", "", ""}, {"Beta SpA", "TITOLI", "FTSE MIB", "", ""}, {"Gamma SpA", "TITOLI", "FTSE MIB", "", ""})
        For t As Integer = 1 To 3
            For g As Integer = 1 To 40
                ' Security t closes at 10t + g on day g after 1/1/2024, so by 10/2 (g = 40) the
                ' closes are 50, 60 and 70 and each has risen every day.
                Chiusura(t, #1/1/2024#.AddDays(g), 10 * t + g)
            Next
        Next
        ' Every security gets a 14-day RSI base; with closes rising daily there are no down days
        ' in that period, and every row gets the same label.
        Esegui("UPDATE Titoli SET GGBaseRSI=14")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Uno')")
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Due')")
        ' Uno holds Alfa and Beta at NP 0 and 1, and Due holds Gamma alone.
        For Each v As String In {"1, 1, 0", "1, 2, 1", "2, 3, 0"}
            Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (" & v & ")")
        Next
        rnportafoglio = 2
        Dim f As New f_segf
        f.Show()
        f.t_dt1.Value = #2/10/2024#
        ' A portfolio of two securities, then one of a single security.
        For Each p As String() In {New String() {"Uno", "Alfa SpA", "Beta SpA"}, New String() {"Due", "Gamma SpA"}}
            Dialoghi(Sub() f.scegli.PerformClick(), Sub(w) Scegli(w, p(0)))
            Assert.Equal(p.Skip(1).ToArray(), Celle(f.DataGridView1, 10))
            ' Last close and its change on the day before: 50 after 49.
            For r As Integer = 0 To p.Length - 2
                ' r plus 1 for Uno or 3 for Due gives the security RN, so Gamma's last close is
                ' 70, against 69 the day before.
                Dim ultima As Double = 10 * (r + If(p(0) = "Uno", 1, 3)) + 40
                Assert.Equal({ultima, Math.Round((ultima / (ultima - 1) - 1) * 100, 3)}, {Math.Round(CDbl(f.DataGridView1(12, r).Value), 3), Math.Round(CDbl(f.DataGridView1(13, r).Value), 3)})
                Assert.Equal("Ipercompr.", f.DataGridView1(14, r).Value)
            Next
        Next
        f.esporta.PerformClick()
        ' The export is named after the portfolio chosen last, Due, followed by today's date as
        ' yyyyMMdd, under Export\Html.
        Dim html As String = IO.File.ReadAllText(Path.Combine(d, "Export", "Html", "Due_" & Format(Now, "yyyyMMdd") & ".htm"))
        Assert.Contains("Gamma SpA", html)
    End Sub

End Class
