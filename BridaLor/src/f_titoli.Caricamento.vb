' Prepares the form when it opens and loads the list of records from the Titoli table. The load
' handler fills the drop-down lists with fixed choices, and adds model names taken from the .mgx
' files in the Modelli folder under path_db. It then calls LoadGTitoli to bind the Titoli rows to
' DataGridView1, clears the fields, and picks the record to show from the shared rntitolo. The
' grid's hidden fourth column holds RN, and the handler reads it to choose that record. The shared
' nosavedata flag is -1 while this setup runs.
Imports System.Data.OleDb

Imports BridaLor.MMain

Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters here: lists first, then the grid, then ClearCampi, and only then
    ''' the record load, so the fields are filled after they are emptied.
    ''' </summary>
    Private Sub f_titoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set to -1 for the whole setup and set back to 0 only on the last line. When the table is
        ' empty, the early Exit Sub leaves it at -1.
        nosavedata = - 1

        combo1.Items.Add("INDICI")
        combo1.Items.Add("TITOLI")
        combo1.Items.Add("ETF")
        combo1.Items.Add("FONDI")
        combo1.Items.Add("OBBLIGAZIONI")
        combo1.Items.Add("MATERIE PRIME")
        combo1.Items.Add("VALUTE")
        combo1.Items.Add("FUTURES")
        combo1.Items.Add("DERIVATI")
        combo1.Items.Add("OPZIONI")
        ' Index 0 selects "INDICI". Each fixed list here that gets a SelectedIndex uses its first
        ' entry.
        combo1.SelectedIndex = 0

        combo2.Items.Add("INDICI ITALIANI")
        combo2.Items.Add("INDICI INTERNAZIONALI")
        combo2.Items.Add("FTSE MIB")
        combo2.Items.Add("FTSE IT ALL-SHARE")
        combo2.Items.Add("FTSE IT MID CAP")
        combo2.Items.Add("FTSE IT SMALL CAP")
        combo2.Items.Add("FTSE IT MICRO CAP")
        combo2.Items.Add("FTSE IT STAR")
        combo2.Items.Add("EUROSTOXX 50")
        combo2.Items.Add("DAX 30")
        combo2.Items.Add("CAC 40")
        combo2.Items.Add("FTSE 100")
        combo2.Items.Add("DJ INDUSTRIAL")
        combo2.Items.Add("NASDAQ 100")
        combo2.Items.Add("S&P 500")
        combo2.Items.Add("ETF")
        combo2.Items.Add("ETC")
        combo2.Items.Add("ETN")
        combo2.Items.Add("BOT")
        combo2.Items.Add("BTP")
        combo2.Items.Add("CCT")
        combo2.Items.Add("CTZ")
        combo2.Items.Add("BRD")
        combo2.Items.Add("TITOLI DI STATO")
        combo2.Items.Add("BONDS CORPORATE")
        combo2.Items.Add("COMMODITIES")
        combo2.Items.Add("FOREX")
        combo2.Items.Add("FUTURES")
        combo2.Items.Add("CERTIFICATES")
        combo2.Items.Add("WARRANTS")
        combo2.Items.Add("OPZIONI")
        combo2.SelectedIndex = 0

        ' The first entry is a single space, so index 0 shows a blank category rather than a real
        ' one.
        c_commento.Items.Add(" ")
        c_commento.Items.Add("Indici e Indicatori")
        c_commento.Items.Add("Azionari Italia")
        c_commento.Items.Add("Azionari Area Euro")
        c_commento.Items.Add("Azionari Europa")
        c_commento.Items.Add("Azionari Russia")
        c_commento.Items.Add("Azionari Europa Emergenti")
        c_commento.Items.Add("Azionari America")
        c_commento.Items.Add("Azionari America Latina")
        c_commento.Items.Add("Azionari Asia")
        c_commento.Items.Add("Azionari Giappone")
        c_commento.Items.Add("Azionari Cina")
        c_commento.Items.Add("Azionari India")
        c_commento.Items.Add("Azionari Paesi Emergenti")
        c_commento.Items.Add("Azionari Internazionali")
        c_commento.Items.Add("Azionari Immobiliari")
        c_commento.Items.Add("Azionari Beni di Consumo")
        c_commento.Items.Add("Azionari Beni Industriali")
        c_commento.Items.Add("Azionari Biotecnologie")
        c_commento.Items.Add("Azionari Energia")
        c_commento.Items.Add("Azionari Materie Prime")
        c_commento.Items.Add("Azionari Altre Specializzazioni")
        c_commento.Items.Add("Bilanciati")
        c_commento.Items.Add("Bilanciati Obbligazionari")
        c_commento.Items.Add("Flessibili")
        c_commento.Items.Add("Obbligazionari Misti")
        c_commento.Items.Add("Obbligazionari Area Euro a B. T.")
        c_commento.Items.Add("Obbligazionari Area Euro a M. L. T.")
        c_commento.Items.Add("Obbligazionari Area Europa")
        c_commento.Items.Add("Obbligazionari Area Dollaro")
        c_commento.Items.Add("Obbligazionari Area Yen")
        c_commento.Items.Add("Obbligazionari Paesi Emergenti")
        c_commento.Items.Add("Obbligazionari Internazionali")
        c_commento.Items.Add("Obbligazionari Altre Specializzazioni")
        c_commento.Items.Add("Liquidità Area Euro")
        c_commento.Items.Add("Liquidità Dollaro")
        c_commento.Items.Add("Titoli di Stato Italiani")
        c_commento.Items.Add("Titoli di Stato Esteri")
        c_commento.Items.Add("Bonds Corporate")
        c_commento.Items.Add("Bonds Esteri")
        c_commento.Items.Add("Bonds Convertibili")
        c_commento.Items.Add("Commodities")
        c_commento.Items.Add("Valute Internazionali")
        c_commento.Items.Add("Futures")
        c_commento.Items.Add("Certificates")
        c_commento.Items.Add("Warrants")
        c_commento.Items.Add("Covered Warrants")
        c_commento.Items.Add("Opzioni")

        c_commento.SelectedIndex = 0

        ' No SelectedIndex is set for this list, so it opens with nothing chosen.
        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")
        combo3.Items.Add("CMO")

        ' This is the only list cleared before filling. The leading " " entry gives a choice of no
        ' model.
        combo4.Items.Clear()
        combo4.Items.Add(" ")
        ' Only files directly in the Modelli folder are listed, not files in its subfolders.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(path_db & "Modelli", FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
            ' Mid is 1-based, so the +2 skips the folder path and the separator that follows it.
            ' For example, with the folder "C:\db\Modelli" (13 characters),
            ' "C:\db\Modelli\Base.mgx" becomes "Base.mgx".
            Dim NomeModello As String = Mid(Trim(foundFile), Len(path_db & "Modelli") + 2)
            ' Drops the last four characters, the ".mgx" extension, so "Base.mgx" becomes "Base".
            NomeModello = Mid(NomeModello, 1, Len(Trim(NomeModello)) - 4)
            combo4.Items.Add(NomeModello)
        Next

        Combo5.Items.Add("EUR")
        Combo5.Items.Add("USD")
        Combo5.Items.Add("CAD")
        Combo5.Items.Add("CHF")
        Combo5.Items.Add("GBP")
        Combo5.Items.Add("HUF")
        Combo5.Items.Add("JPY")
        Combo5.Items.Add("SEK")
        Combo5.Items.Add("CNY")
        Combo5.Items.Add("HKD")
        Combo5.Items.Add("IDR")
        Combo5.Items.Add("INR")
        Combo5.Items.Add("MXN")
        Combo5.Items.Add("MYR")
        Combo5.Items.Add("PHP")
        Combo5.Items.Add("RUB")
        Combo5.Items.Add("SGD")
        Combo5.Items.Add("THB")
        Combo5.Items.Add("ZAR")
        Combo5.SelectedIndex = 0

        ' The blank " " entry is added last here and in c_note2, unlike c_commento where it comes
        ' first. Neither note list gets a SelectedIndex.
        c_note1.Items.Add("Fuori")
        c_note1.Items.Add("Fuori (Attenzione)")
        c_note1.Items.Add("Fuori (Neutri)")
        c_note1.Items.Add("Attenzione")
        c_note1.Items.Add("Attenzione (Fuori)")
        c_note1.Items.Add("Attenzione (Entrare)")
        c_note1.Items.Add("Attenzione (Mantenere)")
        c_note1.Items.Add("Attenzione (Neutri)")
        c_note1.Items.Add("Attenzione (Uscire)")
        c_note1.Items.Add("Entrare")
        c_note1.Items.Add("Entrare (Attenzione)")
        c_note1.Items.Add("Mantenere")
        c_note1.Items.Add("Mantenere (Attenzione)")
        c_note1.Items.Add("Accumulare")
        c_note1.Items.Add("Neutri")
        c_note1.Items.Add("Uscire")
        c_note1.Items.Add("Uscire (Attenzione)")
        c_note1.Items.Add(" ")

        c_note2.Items.Add("Fuori")
        c_note2.Items.Add("Fuori (Attenzione)")
        c_note2.Items.Add("Attenzione")
        c_note2.Items.Add("Attenzione (Entrare)")
        c_note2.Items.Add("Entrare")
        c_note2.Items.Add("Mantenere")
        c_note2.Items.Add("Mantenere (Attenzione)")
        c_note2.Items.Add("Accumulare")
        c_note2.Items.Add("Neutri")
        c_note2.Items.Add("Attenzione (Uscire)")
        c_note2.Items.Add("Uscire")
        c_note2.Items.Add(" ")

        LoadGTitoli()
        ClearCampi()
        ' An rntitolo of 0 means no record is selected yet, so the first grid row is used. Any
        ' other value is looked up with CercaRNTitolo.
        If rntitolo = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                ' Column 3 is the hidden RN column from the LoadGTitoli query, and LoadTDati loads
                ' the record for this RN.
                rntitolo = DataGridView1.Item(3, 0).Value
                LoadTDati()
            Else
                ' With no rows, the handler returns before nosavedata is reset. LoadGTitoli has
                ' already disabled the controls in this case.
                Exit Sub
            End If
        Else
            ' cerco rn selezionato
            CercaRNTitolo()
        End If

        nosavedata = 0

    End Sub

    ''' <summary>
    ''' Reloads the whole list from the database each time it is called, sorted by Nome. Column
    ''' indexes 0–3 follow the SELECT order: Nome, Tipo, Paniere, RN.
    ''' </summary>
    Sub LoadGTitoli()

        Cursor.Current = Cursors.WaitCursor

        ' Unbinding first makes the grid drop the old rows and columns before the new table is
        ' bound.
        DataGridView1.DataSource = Nothing
        Dim DBDataAdapter As New OleDb.OleDbDataAdapter("SELECT Nome, Tipo, Paniere, RN FROM Titoli ORDER BY Nome", DBConnessione2)
        Dim DBCommand As OleDb.OleDbCommand
        Dim DSSet As DataSet
        DSSet = New DataSet

        ' Fill opens DBConnessione2 if it is closed and closes it again afterwards.
        DBDataAdapter.Fill(DSSet, "Titoli")
        DataGridView1.DataSource = DSSet.Tables("Titoli")
        ' Only the local reference is cleared. The grid still holds the bound Titoli table.
        DSSet = Nothing
        DBDataAdapter = Nothing
        DBCommand = Nothing
        DataGridView1.RowHeadersVisible = False
        ' 18, not 17: Mono's fonts do not fit 17 and the rows of a reloaded list are drawn blank.
        DataGridView1.RowTemplate.Height = 18
        DataGridView1.Columns(0).Width = 150
        DataGridView1.Columns(1).Width = 58
        DataGridView1.Columns(2).Width = 62
        ' RN is hidden from view but stays in the grid, so code can still read it with Item(3,
        ' row).
        DataGridView1.Columns(3).Visible = False

        ' With an empty table, the fields are cleared and TabControl1, elimina and apriyahoo are
        ' disabled. Nothing in this file enables them again.
        If DataGridView1.Rows.Count = 0 Then
            ClearCampi()
            TabControl1.Enabled = False
            elimina.Enabled = False
            apriyahoo.Enabled = False
        End If

        ' Restores the cursor set at the start of the method.
        Cursor.Current = Cursors.Default

    End Sub

End Class
