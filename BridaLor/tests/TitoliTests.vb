''' <summary>
''' The securities: archive, grid editor, bulk properties, master-file import and the chooser.
''' </summary>
Public Class TitoliTests

    <Fact>
    Public Sub LArchivioCreaUnTitoloESalvaLeSeiSchede()
        Avvia()
        ' Beta is inserted first, so the counts below tell whether the empty name added a row.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Beta', 'TITOLI', 'FTSE MIB')")
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' A name left empty creates nothing.
        For Each nome As String In {"", "Zeta"}
            ' Each click opens the InputBox. Digita types the name and confirms; the empty name
            ' creates nothing.
            Dialoghi(Sub() f.nuovo.PerformClick(), Sub(w) Digita(w, nome))
        Next
        ' Two rows means Beta plus Zeta, with nothing added for the empty name.
        Assert.Equal(2, Leggi("SELECT RN FROM Titoli").Rows.Count)
        ' The security just created is the one the form now shows.
        Assert.Equal("Zeta", f.t_nome.Text)
        ' The fields set below belong to different tab pages of the form, and ButtonChiudi saves
        ' all of them.
        f.combo1.Text = "TITOLI" : f.combo2.Text = "FTSE MIB" : f.t_isin.Text = "IT0000000001"
        f.t_ticker3.Text = "ZETA.MI"
        f.ck_mm1.Checked = True : f.t_ggmm1.Text = "20"
        f.ch_AttivaTSPR.Checked = True : f.t_tsprggmm1.Text = "5"
        f.ck_trading.Checked = True : f.t_note1.Text = "l'oro al 5%"
        f.ck_stoploss.Checked = True : f.ch_AttivaFR.Checked = True : f.t_ggfr.Text = "60"
        f.ButtonChiudi.PerformClick()
        Dim r As DataRow = Leggi("SELECT * FROM Titoli WHERE Nome='Zeta'").Rows(0)
        ' The note is saved with the apostrophe turned into ^ and the percent sign into +, as this
        ' row shows.
        Assert.Equal({"TITOLI", "FTSE MIB", "IT0000000001", "ZETA.MI", "l^oro al 5+"}, {r("Tipo"), r("Paniere"), r("TickerIsin"), r("Ticker3"), r("NoteBreve")})
        Assert.Equal({True, True, True, True, True}, {r("AttivazioneMM1"), r("AttivazioneTSPr"), r("FlagTrading"), r("AllarmeSL"), r("CalcolaFR")})
        ' GGBaseADX is never set by the test; 14 is the value that creating a security gives it.
        Assert.Equal({20, 5, 60, 14}, {r("GGMediaM1"), r("TSPrGGMediaM1"), r("GGForzaRelativa"), r("GGBaseADX")})
    End Sub

    <Fact>
    Public Sub EliminaIlTitoloConTutteLeSueRighe()
        Avvia()
        ' Each of these tables links its rows to a security through RNTitolo.
        Dim tabelle() As String = {"Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio", "Valori"}
        For Each nome As String In {"Alfa", "Beta"}
            Esegui("INSERT INTO Titoli (Nome) VALUES (?)", nome)
        Next
        For Each t As String In tabelle
            ' Each table gets one row for Alfa (RN 1) and one for Beta (RN 2).
            Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (1)")
            Esegui("INSERT INTO " & t & " (RNTitolo) VALUES (2)")
        Next
        ' rntitolo chooses the security that the form shows when it opens, here Alfa.
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' Answering No deletes nothing.
        Messaggi(Sub() f.elimina.PerformClick(), DialogResult.No)
        Assert.Equal(2, Leggi("SELECT RN FROM Titoli").Rows.Count)
        Dim testi As List(Of String) = Messaggi(Sub() f.elimina.PerformClick(), DialogResult.Yes)
        ' The confirmation message names the security about to be deleted.
        Assert.Contains("Alfa", testi(0))
        Assert.Equal(2, Leggi("SELECT RN FROM Titoli").Rows(0)(0))
        For Each t As String In tabelle
            ' Only Beta's rows are left in every linked table.
            Assert.Equal({2}, Leggi("SELECT RNTitolo FROM " & t).Rows.Cast(Of DataRow).Select(Function(x) CInt(x(0))))
        Next
        ' After the deletion, the form shows the security that remains.
        Assert.Equal("Beta", f.t_nome.Text)
    End Sub

    ' Chooses FTSE MIB Index as the benchmark of the security on screen, by words of its name.
    Private Shared Sub ScegliBenchmark(ByVal f As f_titoli)
        ' Clicca first selects the tab page that holds ScegliT2, as a user would.
        Dialoghi(Sub() Clicca(f.ScegliT2), Sub(w)
                                               ' "mib index" finds FTSE MIB Index, even though the
                                               ' case differs and the words are only part of the
                                               ' name.
                                               CType(w, f_scegli).t_cerca.Text = "mib index"
                                               CType(w, f_scegli).cerca.PerformClick()
                                               CType(w, f_scegli).OK_Button.PerformClick()
                                           End Sub)
    End Sub

    <Fact>
    Public Sub ValutaEBenchmarkSiScelgonoColSelettore()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Beta', 'TITOLI', 'FTSE MIB')")
        ' The currency takes RN 2 and the index RN 3; these are the numbers saved below.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Euro Dollaro', 'VALUTE', 'FOREX', 'EURUSD=X')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('FTSE MIB Index', 'INDICI', 'INDICI ITALIANI')")
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' The currency by its ticker, the benchmark by words of its name.
        Dialoghi(Sub() Clicca(f.ScegliT1), Sub(w)
                                                       CType(w, f_scegli).t_cercaticker.Text = "eurusd"
                                                       ' No OK is pressed: the test relies on the ticker
                                                       ' search itself closing the chooser with its match,
                                                       ' as in the grid and search tests below.
                                                       CType(w, f_scegli).cercaticker.PerformClick()
                                                   End Sub)
        ScegliBenchmark(f)
        ' Each field shows the chosen security as "[basket]  name", with two spaces.
        Assert.Equal({"[FOREX]  Euro Dollaro", "[INDICI ITALIANI]  FTSE MIB Index"}, {f.t_Titolo1.Text, f.t_Titolo2.Text})
        f.Close()
        ' Closing the form saves the choices as RNValuta 2 and RNBenchmark 3.
        Assert.Equal({2, 3}, Leggi("SELECT RNValuta, RNBenchmark FROM Titoli WHERE RN=1").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub DopoLaSceltaDelBenchmarkSiEliminaIlTitoloAVideo()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('ENI SpA')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('FTSE MIB Index', 'INDICI', 'INDICI ITALIANI')")
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' The chooser has just been used, and the deletion that follows must still remove ENI SpA,
        ' the security on screen, not the benchmark.
        ScegliBenchmark(f)
        Messaggi(Sub() f.elimina.PerformClick(), DialogResult.Yes)
        Assert.Equal({"FTSE MIB Index"}, Leggi("SELECT Nome FROM Titoli").Rows.Cast(Of DataRow).Select(Function(x) CStr(x(0))))
    End Sub

    <Fact>
    Public Sub GliStopLossETakeProfitDelTitoloSiModificanoESiEliminano()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Alfa')")
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Beta')")
        ' Attivo -1 is Access's True; Beta's row with RNTitolo 2 must survive every step.
        Esegui("INSERT INTO SLeTP (RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) VALUES (1, '<', 9.5, 'stop', -1, 0)")
        Esegui("INSERT INTO SLeTP (RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) VALUES (2, '>', 30, 'altro', -1, 0)")
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        Dialoghi(Sub() Clicca(f.modificasltp), Sub(w)
                                                           Dim g As f_gridsltp = CType(w, f_gridsltp)
                                                           Dim t As DataTable = CType(g.DataGridView1.DataSource, DataTable)
                                                           ' Row 0 is security 1's only row; its value changes
                                                           ' from 9.5 to 9.75.
                                                           t.Rows(0)("Valore") = 9.75
                                                           Dim n As DataRow = t.NewRow()
                                                           n("Tipo") = ">=" : n("Valore") = 12
                                                           ' The new row is given no RNTitolo, yet the query
                                                           ' below finds it under security 1, so the save fills
                                                           ' it in. Attivo comes back True and Scattato False,
                                                           ' although neither was set here.
                                                           t.Rows.Add(n)
                                                           g.salva.PerformClick()
                                                           g.chiudi.PerformClick()
                                                       End Sub)
        Dim v As DataTable = Leggi("SELECT Tipo, Valore, Attivo, Scattato FROM SLeTP WHERE RNTitolo=1 ORDER BY Valore")
        ' Valore comes back as a Single, which is why 9.75F is compared.
        Assert.Equal({"<", 9.75F, True, False}, v.Rows(0).ItemArray)
        Assert.Equal({">=", 12.0F, True, False}, v.Rows(1).ItemArray)
        Dialoghi(Sub() Clicca(f.modificasltp), Sub(w)
                                                           ' Answered Yes, elimina leaves none of security 1's
                                                           ' rows; only Beta's row is left.
                                                           Messaggi(Sub() CType(w, f_gridsltp).elimina.PerformClick(), DialogResult.Yes)
                                                           CType(w, f_gridsltp).chiudi.PerformClick()
                                                       End Sub)
        Assert.Equal({2}, Leggi("SELECT RNTitolo FROM SLeTP").Rows.Cast(Of DataRow).Select(Function(x) CInt(x(0))))
    End Sub

    <Fact>
    Public Sub LaPaginaELaRicercaYahooDelTitoloSiApronoNelBrowser()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Ticker3) VALUES ('Enel', 'ENEL.MI')")
        ' Both addresses are set, so that the opened address can be checked: the ticker is
        ' appended to each of them.
        PreferenzeGenerali.YahooAvanzateWebPaginaTitolo = "https://finanza.example/quote/"
        PreferenzeGenerali.YahooAvanzateWebPAginaRicerca = "https://finanza.example/cerca?s="
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' Aperti collects what each click hands to the desktop opener. The list is sorted, so the
        ' test does not depend on the order in which the two addresses arrive.
        Assert.Equal({"https://finanza.example/cerca?s=ENEL.MI", "https://finanza.example/quote/ENEL.MI"}, Aperti(Sub() Clicca(f.apriyahoo), Sub() Clicca(f.cercatickeryah)).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub LaGrigliaDeiTitoliSalvaRileggeECerca()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Enel', 'TITOLI', 'FTSE MIB', 'ENEL.MI')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Intesa', 'TITOLI', 'FTSE MIB', 'ISP.MI')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('FTSE MIB Index', 'INDICI', 'INDICI ITALIANI', 'FTSEMIB.MI')")
        Dim g As f_gridtitoli = Forms.f_gridtitoli
        g.Show()
        ' Rows in order of type, basket and name: the index, Enel, Intesa.
        Dim t As DataTable = CType(g.DataGridView1.DataSource, DataTable)
        ' Row 1 is Enel, RN 1.
        t.Rows(1)("Emittente") = "Enel Group" : t.Rows(1)("FlagTrading") = True : t.Rows(1)("GGMediaM1") = 50
        g.salva.PerformClick()
        Assert.Equal({"Enel Group", True, 50}, Leggi("SELECT Emittente, FlagTrading, GGMediaM1 FROM Titoli WHERE RN=1").Rows(0).ItemArray)
        ' This change is not saved here.
        t.Rows(2)("Mercato") = "MTA"
        ' The unsaved change is still in the grid after rileggi, and closing the grid writes it to
        ' Titoli, as the last assert shows.
        g.rileggi.PerformClick()
        Assert.Equal("MTA", CType(g.DataGridView1.DataSource, DataTable).Rows(2)("Mercato"))
        Dialoghi(Sub() g.cerca.PerformClick(), Sub(w)
                                                   CType(w, f_scegli).t_cercaticker.Text = "isp"
                                                   CType(w, f_scegli).cercaticker.PerformClick()
                                               End Sub)
        ' Column 48 holds the row's RN; the search for "isp" made Intesa (RN 2) the current row.
        Assert.Equal(2, g.DataGridView1.CurrentRow.Cells(48).Value)
        g.Close()
        Assert.Equal("MTA", Leggi("SELECT Mercato FROM Titoli WHERE RN=2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub LaRicercaApreIlTitoloSceltoAncheColleRigheRiordinate()
        Avvia()
        For Each nome As String In {"Alfa", "Beta", "Gamma"}
            Esegui("INSERT INTO Titoli (Nome, Ticker3) VALUES (?, ?)", nome, nome & ".MI")
        Next
        rntitolo = 2
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' The user sorts the list by name from Z to A, as a click on its header does, then looks for Alfa.
        f.DataGridView1.Sort(f.DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        Dialoghi(Sub() f.cercatit.PerformClick(), Sub(w)
                                                     CType(w, f_scegli).t_cercaticker.Text = "alfa.mi"
                                                     CType(w, f_scegli).cercaticker.PerformClick()
                                                 End Sub)
        ' Both the form's fields and the grid's current row must show Alfa.
        Assert.Equal({"Alfa", "Alfa"}, {f.t_nome.Text, f.DataGridView1.CurrentRow.Cells(0).Value})
    End Sub

    <Fact>
    Public Sub LeProprietaScelteSiApplicanoAiTitoliDelPaniere()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Enel', 'TITOLI', 'FTSE MIB')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Intesa', 'TITOLI', 'FTSE MIB')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Apple', 'TITOLI', 'NASDAQ 100')")
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        Dim didascalie As String = ""
        Dialoghi(Sub() f.proprieta.PerformClick(), Sub(w)
                                                        Dim p As f_proptitoli = CType(w, f_proptitoli)
                                                        ' Each ch_applica box marks one property to apply.
                                                        ' ch_applica27 is checked with its value left as the
                                                        ' dialog opened.
                                                        p.ch_applica09.Checked = True : p.ck_trading.Checked = True
                                                        p.ch_applica27.Checked = True
                                                        p.ch_applica46.Checked = True : p.t_emittente.Text = "Unico"
                                                        ' Only securities in the FTSE MIB basket are
                                                        ' changed: Enel and Intesa, not Apple.
                                                        p.r_paniere.Checked = True : p.c_paniere.Text = "FTSE MIB"
                                                        ' Declining applies nothing.
                                                        Messaggi(Sub() p.OK.PerformClick(), DialogResult.No)
                                                        Messaggi(Sub() p.OK.PerformClick(), DialogResult.Yes)
                                                        ' The captions are read after the apply, once they
                                                        ' show the new state.
                                                        didascalie = p.ch_applica09.Text & p.ch_applica27.Text
                                                        ' Cancel closes the dialog, but what was already
                                                        ' applied stays in place.
                                                        p.Cancel.PerformClick()
                                                    End Sub)
        ' The apply boxes tell their state in their caption.
        Assert.Equal("SiSi", didascalie)
        ' The archive shows what was applied, and saving it on closing keeps it.
        Assert.Equal({True, "Unico"}, {f.ck_trading.Checked, f.t_emittente.Text})
        f.Close()
        Dim v As DataTable = Leggi("SELECT FlagTrading, Emittente, TipoMetastock FROM Titoli ORDER BY RN")
        Assert.Equal({True, "Unico", False}, v.Rows(0).ItemArray)
        Assert.Equal({True, "Unico", False}, v.Rows(1).ItemArray)
        ' Apple is in another basket and is left untouched: its issuer is still NULL.
        Assert.Equal({False, DBNull.Value, False}, v.Rows(2).ItemArray)
    End Sub

    <Fact>
    Public Sub LAnagraficaMirotoDataClientCreaEAggiornaITitoli()
        Dim d As String = Avvia()
        ' This row has the same Ticker1 as the file's Eni line, so the import updates it instead
        ' of creating a new one.
        Esegui("INSERT INTO Titoli (Nome, Ticker1) VALUES ('Eni vecchia', 'ENI.MI')")
        ' Fields are separated by semicolons; the date fields are day-first.
        File.WriteAllLines(Path.Combine(d, "Import", "anagrafica.csv"), {
            "Nome;Tipo;Paniere;Ticker1;Ticker3;Isin;Bloomberg;Valuta;Mercato;Emittente;Scadenza;LottoMin;Cedola;Rendimento;Rating;Paese",
            "Eni SpA;TITOLI;FTSE MIB;ENI.MI;ENI.MI;IT0003132476;ENI IM;EUR;MTA;Eni;01/01/2100;1;0;0;A;ITA",
            "BTP 2030;OBBLIGAZIONI;BTP;BTP30;BTP30.MI;IT0005383309;BTPS;EUR;MOT;Tesoro;31/12/2030;1000;1.35;3.2;BBB;ITA",
            """Riga rotta;TITOLI"})
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        ' Messaggi surrounds Dialoghi, so the message box about the bad line is answered and its
        ' text collected. Dialoghi answers the import window and then the file dialog that it
        ' opens.
        Dim testi As List(Of String) = Messaggi(Sub() Dialoghi(Sub() f.importanagrafica.PerformClick(), Sub(w)
                                                                                                          If TypeOf w Is f_importanag Then
                                                                                                              CType(w, f_importanag).importanagrafica.PerformClick()
                                                                                                          Else
                                                                                                              ScegliFile(w, "anagrafica.csv")
                                                                                                          End If
                                                                                                      End Sub))
        ' The broken line is told and skipped; Eni is updated by its Ticker1, the BTP is created.
        Assert.Contains("is not valid", testi.Single())
        ' The form shows the updated Eni SpA, and the grid's first row is BTP 2030.
        Assert.Equal({"Eni SpA", "BTP 2030"}, {f.t_nome.Text, f.DataGridView1.Rows(0).Cells(0).Value})
        f.Close()
        Dim v As DataTable = Leggi("SELECT Nome, Ticker3, Emittente, Scadenza, LottoMin, Cedola, GGBaseADX FROM Titoli ORDER BY RN")
        ' The date 01/01/2100 is read day-first. GGBaseADX stays 0 on the updated row, while the
        ' created BTP gets 14, so the update leaves the fields that the file does not carry as
        ' they were.
        Assert.Equal({"Eni SpA", "ENI.MI", "Eni", New Date(2100, 1, 1), 1, 0.0F, 0}, v.Rows(0).ItemArray)
        Assert.Equal({"BTP 2030", "BTP30.MI", "Tesoro", New Date(2030, 12, 31), 1000, 1.35F, 14}, v.Rows(1).ItemArray)
    End Sub

    <Fact>
    Public Sub LAnagraficaMirotoDataClientSaltaLaRigaSenzaLottoEProsegue()
        Dim d As String = Avvia()
        Esegui("INSERT INTO Titoli (Nome, Ticker1) VALUES ('Enel', 'ENEL.MI')")
        File.WriteAllLines(Path.Combine(d, "Import", "anagrafica.csv"), {
            "Eni SpA;TITOLI;FTSE MIB;ENI.MI;ENI.MI;IT0003132476;ENI IM;EUR;MTA;Eni;01/01/2100;;0;0;A;ITA",
            "BTP 2030;OBBLIGAZIONI;BTP;BTP30;BTP30.MI;IT0005383309;BTPS;EUR;MOT;Tesoro;31/12/2030;1000;1.35;3.2;BBB;ITA"})
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        Dim testi As List(Of String) = Messaggi(Sub() Dialoghi(Sub() f.importanagrafica.PerformClick(), Sub(w)
                                                                                                          If TypeOf w Is f_importanag Then
                                                                                                              CType(w, f_importanag).importanagrafica.PerformClick()
                                                                                                          Else
                                                                                                              ScegliFile(w, "anagrafica.csv")
                                                                                                          End If
                                                                                                      End Sub))
        ' The line with no lot size is told and skipped; the next one is still imported.
        Assert.Equal({"Line 1 is not valid and will be skipped."}, testi)
        f.Close()
        ' Enel is unchanged and the BTP is added after it, so the error does not stop the import.
        Assert.Equal({"Enel", "BTP 2030"}, Leggi("SELECT Nome FROM Titoli ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact>
    Public Sub LAnagraficaFidaImportaUnaVoltaIPanieriScelti()
        Dim d As String = Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Beta', 'TITOLI', 'FTSE MIB')")
        ' The file is tab-separated. The first word of each name, in capitals, becomes the basket,
        ' and the rest of the name becomes the security's name.
        File.WriteAllLines(Path.Combine(d, "Import", "fida.txt"), {
            String.Join(vbTab, "code", "ticker", "name", "isin", "valuta", "paese"),
            String.Join(vbTab, "1", "SWDA", "ISHARES iShares Core MSCI World", "IE00B4L5Y983", "EUR", "IRL"),
            String.Join(vbTab, "2", "XDWD", "XTRACKERS Xtrackers MSCI World", "LU0274208692", "USD", "LUX"),
            String.Join(vbTab, "3", "CSSPX", "ISHARES iShares Core S&P 500", "IE00B5BMR087", "USD", "IRL"),
            String.Join(vbTab, "4", "LCWD", "LYXOR Lyxor MSCI World", "FR0010315770", "EUR", "FRA")})
        rntitolo = 1
        Dim f As f_titoli = Forms.f_titoli
        f.Show()
        Dim panieri As New List(Of String)
        ' Importing the same file again finds the securities by their Ticker6 and adds none.
        For i As Integer = 1 To 2
            Dialoghi(Sub() f.importanagrafica.PerformClick(), Sub(w)
                                                                   If TypeOf w Is f_importanag Then
                                                                       CType(w, f_importanag).r_importafida.Checked = True
                                                                       CType(w, f_importanag).importanagrafica.PerformClick()
                                                                   ElseIf TypeOf w Is f_selpan Then
                                                                       Dim s As f_selpan = CType(w, f_selpan)
                                                                       panieri = s.listtit.Items.Cast(Of String).ToList()
                                                                       ' Only ISHARES and LYXOR are selected, so XTRACKERS
                                                                       ' is left out.
                                                                       s.listtit.SetSelected(panieri.IndexOf("ISHARES"), True)
                                                                       s.listtit.SetSelected(panieri.IndexOf("LYXOR"), True)
                                                                       s.OK_Button.PerformClick()
                                                                   Else
                                                                       ScegliFile(w, "fida.txt")
                                                                   End If
                                                               End Sub)
        Next
        ' The basket window lists each basket once, so it shows three.
        Assert.Equal({"ISHARES", "LYXOR", "XTRACKERS"}, panieri.OrderBy(Function(x) x))
        Dim v As DataTable = Leggi("SELECT Nome, Tipo, Paniere, Ticker6, TickerIsin, Valuta, Paese, GGBaseCMO FROM Titoli WHERE RN>1 ORDER BY RN")
        ' Three rows means SWDA, CSSPX and LCWD, added once; the second pass added nothing.
        Assert.Equal(3, v.Rows.Count)
        ' Type ETF, the ticker kept in Ticker6, and a GGBaseCMO of 4 for a security created by
        ' this import.
        Assert.Equal({"iShares Core MSCI World", "ETF", "ISHARES", "SWDA", "IE00B4L5Y983", "EUR", "IRL", 4}, v.Rows(0).ItemArray)
        Assert.Equal({"iShares Core S&P 500", "Lyxor MSCI World"}, {v.Rows(1)("Nome"), v.Rows(2)("Nome")})
    End Sub

    <Fact>
    Public Sub IlSelettoreMostraLAlberoERendeIlTitoloScelto()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3, FlagTrading) VALUES ('Enel', 'TITOLI', 'FTSE MIB', 'ENEL.MI', -1)")
        ' A basket left blank comes first among those of its type.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Zeta', 'TITOLI', ' ', 'ZETA.MI')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Apple', 'TITOLI', 'NASDAQ 100', 'AAPL')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, TipoMetastock) VALUES ('Dax', 'INDICI', 'DAX', -1)")
        ' Portfolio 7 holds Apple (RN 3), which is why the portfolio branch of the tree shows
        ' Apple.
        Esegui("INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (7, 3, 1)")
        rnportafoglio = 7
        Dim s As f_scegli = Forms.f_scegli
        ' The empty list shows that no message box appears during any of the steps.
        Assert.Empty(Messaggi(Sub() Dialoghi(Sub() s.ShowDialog(), Sub(w)
                                                                       ' OK with no security chosen, at first or after a refresh, keeps the window open.
                                                                       s.OK_Button.PerformClick()
                                                                       ' This is Enel's leaf. The refresh that follows
                                                                       ' drops the choice, so the next OK still finds
                                                                       ' nothing chosen.
                                                                       s.tree.SelectedNode = s.tree.Nodes(1).Nodes(0)
                                                                       s.aggalbero.PerformClick()
                                                                       s.OK_Button.PerformClick()
                                                                       Assert.True(s.Visible)
                                                                       s.t_cerca.Text = "zeta"
                                                                       s.cerca.PerformClick()
                                                                       ' The search for "zeta" chooses Zeta, so this OK
                                                                       ' closes the window.
                                                                       s.OK_Button.PerformClick()
                                                                   End Sub)))
        ' Zeta is RN 2.
        Assert.Equal(2, rntitolo)
        ' Each leaf's Tag holds the RN of its security; basket nodes have an empty Tag.
        Dim foglie = Function(n As TreeNode) n.Nodes.Cast(Of TreeNode).Select(Function(x) x.Text & "=" & CStr(x.Tag))
        ' The first branch lists the portfolio's securities, and the second lists only Enel, the
        ' one row with FlagTrading set.
        Assert.Equal({"NASDAQ 100    Apple    (TITOLI)=3"}, foglie(s.tree.Nodes(0)))
        Assert.Equal({"FTSE MIB    Enel    (TITOLI)=1"}, foglie(s.tree.Nodes(1)))
        Dim titoli As TreeNode = s.tree.Nodes(2).Nodes(0)
        ' The third branch groups rows by type and then by basket. The blank basket " " comes
        ' before FTSE MIB and NASDAQ 100.
        Assert.Equal({"TITOLI", " =", "FTSE MIB=", "NASDAQ 100="}, {titoli.Text}.Concat(foglie(titoli)))
        Assert.Equal({"Zeta=2"}, foglie(titoli.Nodes(0)))
        ' The fourth branch holds only Dax, the one row with TipoMetastock set, two levels down.
        Assert.Equal({"Dax=4"}, foglie(s.tree.Nodes(3).Nodes(0).Nodes(0)))
        ' A ticker that is not in the archive is told and chooses nothing.
        Dim testi As List(Of String) = Messaggi(Sub() Dialoghi(Sub() s.ShowDialog(), Sub(w)
                                                                                         s.t_cercaticker.Text = "XYZ"
                                                                                         s.cercaticker.PerformClick()
                                                                                         s.Cancel_Button.PerformClick()
                                                                                     End Sub))
        ' The unknown ticker brings up this message once, and Cancel then closes the chooser.
        Assert.Equal({"Titolo o Indice non trovato in Archivio !!!   Ridigitare il Ticker ..."}, testi)
        ' Nothing is chosen, so rntitolo is 0.
        Assert.Equal(0, rntitolo)
    End Sub

End Class
