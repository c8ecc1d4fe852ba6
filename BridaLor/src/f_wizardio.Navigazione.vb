' Drives a four-page wizard that imports and exports historical price data. Load fills every
' choice list with defaults. Three option handlers switch which controls apply to folder import,
' single-file import or export, and avanti and Indietro page through the panels. The form-level
' counter nscheda holds the current page (1 to 4), and both navigation handlers use it to pick the
' panel in view. The header array maps each column-list index to a sample tag, so its order must
' stay aligned with the list items. carica restores the same settings from a saved .wie template:
' it applies a mode first, then sets controls line by line, with DeAccent turning '?' into 'à' in
' column names.
Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Populates all lists, picks defaults, applies the starting mode and builds the header
    ''' preview, in that order.
    ''' </summary>
    Private Sub f_wizardio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' attendi holds -1 while the controls are filled and goes back to 0 only at the end;
        ' setting combo0.Text below already raises combo0's SelectedIndexChanged, so TestCombo
        ' runs inside this window.
        attendi = -1
        nscheda = 1
        ' Str$ puts a leading space before a positive number; Trim drops it so the label reads
        ' "Scheda 1 di 4: ...".
        l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"

        ' header(i) is the sample tag for item i of every column list: the twelve entries follow
        ' the item order added below, ending with " " for the blank item, so reordering one
        ' without the other mislabels the l_head preview.
        header(0) = "<ticker>"
        header(1) = "<per>"
        header(2) = "<date>"
        header(3) = "<time>"
        header(4) = "<open>"
        header(5) = "<high>"
        header(6) = "<low>"
        header(7) = "<close>"
        header(8) = "<vol>"
        header(9) = "<o/i>"
        header(10) = "<name>"
        header(11) = " "

        ' Each of the eleven column lists combo0..combo10 gets the same twelve items in the same
        ' order, because SelectedIndex is later used directly as an index into header.
        combo0.Items.Add("Ticker")
        combo0.Items.Add("Periodo (verrà ignorato)")
        combo0.Items.Add("Data")
        combo0.Items.Add("Ora (verrà ignorata)")
        combo0.Items.Add("Apertura")
        combo0.Items.Add("Massimo")
        combo0.Items.Add("Minimo")
        combo0.Items.Add("Chiusura")
        combo0.Items.Add("Volume")
        combo0.Items.Add("Open/Interest (verrà ignorato)")
        combo0.Items.Add("Descrizione Titolo")
        combo0.Items.Add(" ")
        ' Setting Text to an item's text selects that item, so combo0 starts at index 0 and the
        ' next lists default to indices 1 through 10 in turn, giving ticker, period, date, time,
        ' open, high, low, close, volume, open interest, name.
        combo0.Text = "Ticker"

        combo1.Items.Add("Ticker")
        combo1.Items.Add("Periodo (verrà ignorato)")
        combo1.Items.Add("Data")
        combo1.Items.Add("Ora (verrà ignorata)")
        combo1.Items.Add("Apertura")
        combo1.Items.Add("Massimo")
        combo1.Items.Add("Minimo")
        combo1.Items.Add("Chiusura")
        combo1.Items.Add("Volume")
        combo1.Items.Add("Open/Interest (verrà ignorato)")
        combo1.Items.Add("Descrizione Titolo")
        combo1.Items.Add(" ")
        combo1.Text = "Periodo (verrà ignorato)"

        combo2.Items.Add("Ticker")
        combo2.Items.Add("Periodo (verrà ignorato)")
        combo2.Items.Add("Data")
        combo2.Items.Add("Ora (verrà ignorata)")
        combo2.Items.Add("Apertura")
        combo2.Items.Add("Massimo")
        combo2.Items.Add("Minimo")
        combo2.Items.Add("Chiusura")
        combo2.Items.Add("Volume")
        combo2.Items.Add("Open/Interest (verrà ignorato)")
        combo2.Items.Add("Descrizione Titolo")
        combo2.Items.Add(" ")
        combo2.Text = "Data"

        combo3.Items.Add("Ticker")
        combo3.Items.Add("Periodo (verrà ignorato)")
        combo3.Items.Add("Data")
        combo3.Items.Add("Ora (verrà ignorata)")
        combo3.Items.Add("Apertura")
        combo3.Items.Add("Massimo")
        combo3.Items.Add("Minimo")
        combo3.Items.Add("Chiusura")
        combo3.Items.Add("Volume")
        combo3.Items.Add("Open/Interest (verrà ignorato)")
        combo3.Items.Add("Descrizione Titolo")
        combo3.Items.Add(" ")
        combo3.Text = "Ora (verrà ignorata)"

        combo4.Items.Add("Ticker")
        combo4.Items.Add("Periodo (verrà ignorato)")
        combo4.Items.Add("Data")
        combo4.Items.Add("Ora (verrà ignorata)")
        combo4.Items.Add("Apertura")
        combo4.Items.Add("Massimo")
        combo4.Items.Add("Minimo")
        combo4.Items.Add("Chiusura")
        combo4.Items.Add("Volume")
        combo4.Items.Add("Open/Interest (verrà ignorato)")
        combo4.Items.Add("Descrizione Titolo")
        combo4.Items.Add(" ")
        combo4.Text = "Apertura"

        combo5.Items.Add("Ticker")
        combo5.Items.Add("Periodo (verrà ignorato)")
        combo5.Items.Add("Data")
        combo5.Items.Add("Ora (verrà ignorata)")
        combo5.Items.Add("Apertura")
        combo5.Items.Add("Massimo")
        combo5.Items.Add("Minimo")
        combo5.Items.Add("Chiusura")
        combo5.Items.Add("Volume")
        combo5.Items.Add("Open/Interest (verrà ignorato)")
        combo5.Items.Add("Descrizione Titolo")
        combo5.Items.Add(" ")
        combo5.Text = "Massimo"

        combo6.Items.Add("Ticker")
        combo6.Items.Add("Periodo (verrà ignorato)")
        combo6.Items.Add("Data")
        combo6.Items.Add("Ora (verrà ignorata)")
        combo6.Items.Add("Apertura")
        combo6.Items.Add("Massimo")
        combo6.Items.Add("Minimo")
        combo6.Items.Add("Chiusura")
        combo6.Items.Add("Volume")
        combo6.Items.Add("Open/Interest (verrà ignorato)")
        combo6.Items.Add("Descrizione Titolo")
        combo6.Items.Add(" ")
        combo6.Text = "Minimo"

        combo7.Items.Add("Ticker")
        combo7.Items.Add("Periodo (verrà ignorato)")
        combo7.Items.Add("Data")
        combo7.Items.Add("Ora (verrà ignorata)")
        combo7.Items.Add("Apertura")
        combo7.Items.Add("Massimo")
        combo7.Items.Add("Minimo")
        combo7.Items.Add("Chiusura")
        combo7.Items.Add("Volume")
        combo7.Items.Add("Open/Interest (verrà ignorato)")
        combo7.Items.Add("Descrizione Titolo")
        combo7.Items.Add(" ")
        combo7.Text = "Chiusura"

        combo8.Items.Add("Ticker")
        combo8.Items.Add("Periodo (verrà ignorato)")
        combo8.Items.Add("Data")
        combo8.Items.Add("Ora (verrà ignorata)")
        combo8.Items.Add("Apertura")
        combo8.Items.Add("Massimo")
        combo8.Items.Add("Minimo")
        combo8.Items.Add("Chiusura")
        combo8.Items.Add("Volume")
        combo8.Items.Add("Open/Interest (verrà ignorato)")
        combo8.Items.Add("Descrizione Titolo")
        combo8.Items.Add(" ")
        combo8.Text = "Volume"

        combo9.Items.Add("Ticker")
        combo9.Items.Add("Periodo (verrà ignorato)")
        combo9.Items.Add("Data")
        combo9.Items.Add("Ora (verrà ignorata)")
        combo9.Items.Add("Apertura")
        combo9.Items.Add("Massimo")
        combo9.Items.Add("Minimo")
        combo9.Items.Add("Chiusura")
        combo9.Items.Add("Volume")
        combo9.Items.Add("Open/Interest (verrà ignorato)")
        combo9.Items.Add("Descrizione Titolo")
        combo9.Items.Add(" ")
        combo9.Text = "Open/Interest (verrà ignorato)"

        combo10.Items.Add("Ticker")
        combo10.Items.Add("Periodo (verrà ignorato)")
        combo10.Items.Add("Data")
        combo10.Items.Add("Ora (verrà ignorata)")
        combo10.Items.Add("Apertura")
        combo10.Items.Add("Massimo")
        combo10.Items.Add("Minimo")
        combo10.Items.Add("Chiusura")
        combo10.Items.Add("Volume")
        combo10.Items.Add("Open/Interest (verrà ignorato)")
        combo10.Items.Add("Descrizione Titolo")
        combo10.Items.Add(" ")
        combo10.Text = "Descrizione Titolo"

        ' Date layouts use .NET custom format letters (MM month, dd day, yy or yyyy year, MMM
        ' abbreviated month); the default is "MM/dd/yy".
        combod.Items.Add("MM/dd/yy")
        combod.Items.Add("MM/dd/yyyy")
        combod.Items.Add("dd/MM/yy")
        combod.Items.Add("dd/MM/yyyy")
        combod.Items.Add("yy/MM/dd")
        combod.Items.Add("yy/dd/MM")
        combod.Items.Add("yyyy/MM/dd")
        combod.Items.Add("yyyy/dd/MM")
        combod.Items.Add("MMddyy")
        combod.Items.Add("MMddyyyy")
        combod.Items.Add("ddMMyy")
        combod.Items.Add("ddMMyyyy")
        combod.Items.Add("yyMMdd")
        combod.Items.Add("yyddMM")
        combod.Items.Add("yyyyMMdd")
        combod.Items.Add("yyyyddMM")
        combod.Items.Add("dd-MMM-yy")
        combod.Items.Add("yyyy-MM-dd")
        combod.Text = "MM/dd/yy"

        ' Six ticker choices labelled 1 to 6; carica can restore the chosen text from a template.
        combot.Items.Add("Ticker 1")
        combot.Items.Add("Ticker 2")
        combot.Items.Add("Ticker 3")
        combot.Items.Add("Ticker 4")
        combot.Items.Add("Ticker 5")
        combot.Items.Add("Ticker 6")
        combot.Text = "Ticker 1"

        ' c_estensione and c_delimit are disabled further down and enabled only by the single-file
        ' and export modes.
        c_estensione.Items.Add("*.PRN")
        c_estensione.Items.Add("*.CSV")
        c_estensione.Items.Add("*.TXT")
        c_estensione.Items.Add("*.*")
        c_estensione.Text = "*.PRN"

        ' Comma, semicolon and a tab character; the chosen text is also placed between the tags of
        ' the l_head preview.
        c_delimit.Items.Add(",")
        c_delimit.Items.Add(";")
        c_delimit.Items.Add(vbTab)
        c_delimit.Text = ","

        ComboBox2.Items.Add("INDICI")
        ComboBox2.Items.Add("TITOLI")
        ComboBox2.Items.Add("ETF")
        ComboBox2.Items.Add("FONDI")
        ComboBox2.Items.Add("OBBLIGAZIONI")
        ComboBox2.Items.Add("MATERIE PRIME")
        ComboBox2.Items.Add("VALUTE")
        ComboBox2.Items.Add("FUTURES")
        ComboBox2.Items.Add("DERIVATI")
        ComboBox2.Items.Add("OPZIONI")
        ComboBox2.Items.Add(" ")
        ' The list has eleven entries, so index 10 is the trailing blank item and no category is
        ' preselected.
        ComboBox2.SelectedIndex = 10

        ComboBox1.Items.Add("Indici Italiani")
        ComboBox1.Items.Add("Indici Internazionali")
        ComboBox1.Items.Add("FTSE MIB")
        ComboBox1.Items.Add("FTSE IT ALL-SHARE")
        ComboBox1.Items.Add("FTSE IT MID CAP")
        ComboBox1.Items.Add("FTSE IT SMALL CAP")
        ComboBox1.Items.Add("FTSE IT MICRO CAP")
        ComboBox1.Items.Add("FTSE IT STAR")
        ComboBox1.Items.Add("Ristretto")
        ComboBox1.Items.Add("Eurostoxx 50")
        ComboBox1.Items.Add("Francoforte DAX 30")
        ComboBox1.Items.Add("Parigi CAC 40")
        ComboBox1.Items.Add("Londra FTSE 100")
        ComboBox1.Items.Add("New York DJ Industrial")
        ComboBox1.Items.Add("New York NASDAQ 100")
        ComboBox1.Items.Add("New York NASDAQ Composite")
        ComboBox1.Items.Add("New York S&P 500")
        ComboBox1.Items.Add("ETF")
        ComboBox1.Items.Add("ETC")
        ComboBox1.Items.Add("ETN")
        ComboBox1.Items.Add("Azionari Italia")
        ComboBox1.Items.Add("Azionari Area Euro")
        ComboBox1.Items.Add("Azionari Europa")
        ComboBox1.Items.Add("Azionari Russia")
        ComboBox1.Items.Add("Azionari Europa Emergenti")
        ComboBox1.Items.Add("Azionari America")
        ComboBox1.Items.Add("Azionari America Latina")
        ComboBox1.Items.Add("Azionari Asia")
        ComboBox1.Items.Add("Azionari Giappone")
        ComboBox1.Items.Add("Azionari Cina")
        ComboBox1.Items.Add("Azionari India")
        ComboBox1.Items.Add("Azionari Paesi Emergenti")
        ComboBox1.Items.Add("Azionari Internazionali")
        ComboBox1.Items.Add("Azionari Immobiliari")
        ComboBox1.Items.Add("Azionari Beni di Consumo")
        ComboBox1.Items.Add("Azionari Beni Industriali")
        ComboBox1.Items.Add("Azionari Biotecnologie")
        ComboBox1.Items.Add("Azionari Energia")
        ComboBox1.Items.Add("Azionari Materie Prime")
        ComboBox1.Items.Add("Azionari Altre Specializzazioni")
        ComboBox1.Items.Add("Bilanciati")
        ComboBox1.Items.Add("Bilanciati Obbligazionari")
        ComboBox1.Items.Add("Flessibili")
        ComboBox1.Items.Add("Obbligazionari Misti")
        ComboBox1.Items.Add("Obbligazionari Area Euro a B. T.")
        ComboBox1.Items.Add("Obbligazionari Area Euro a M. L. T.")
        ComboBox1.Items.Add("Obbligazionari Area Europa")
        ComboBox1.Items.Add("Obbligazionari Area Dollaro")
        ComboBox1.Items.Add("Obbligazionari Area Yen")
        ComboBox1.Items.Add("Obbligazionari Paesi Emergenti")
        ComboBox1.Items.Add("Obbligazionari Internazionali")
        ComboBox1.Items.Add("Obbligazionari Altre Specializzazioni")
        ComboBox1.Items.Add("Liquidità Area Euro")
        ComboBox1.Items.Add("Liquidità Dollaro")
        ComboBox1.Items.Add("BOT")
        ComboBox1.Items.Add("BTP")
        ComboBox1.Items.Add("CCT")
        ComboBox1.Items.Add("CTZ")
        ComboBox1.Items.Add("BRD")
        ComboBox1.Items.Add("Titoli di Stato Esteri")
        ComboBox1.Items.Add("Bonds Corporate")
        ComboBox1.Items.Add("Bonds Esteri")
        ComboBox1.Items.Add("Bonds Convertibili")
        ComboBox1.Items.Add("Commodities")
        ComboBox1.Items.Add("Valute Internazionali")
        ComboBox1.Items.Add("Futures")
        ComboBox1.Items.Add("Certificates")
        ComboBox1.Items.Add("Warrants")
        ComboBox1.Items.Add("Covered Warrants")
        ComboBox1.Items.Add("Opzioni")
        ComboBox1.Items.Add(" ")
        ' The list has 71 entries, so index 70 is again the final blank item.
        ComboBox1.SelectedIndex = 70

        ' The file-type controls start disabled, and opti1a_Click below keeps them that way for
        ' folder import.
        l_estens.Enabled = False
        c_estensione.Enabled = False
        l_delimit.Enabled = False
        c_delimit.Enabled = False

        ' Both export dates start at the current date and time; only the export mode enables them.
        t_expdal.Value = Now
        t_expal.Value = Now
        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False

        ' Builds the sample header from each column choice. With the defaults and "," it reads
        ' "Es.: <ticker>, <per>, <date>, <time>, <open>, <high>, <low>, <close>, <vol>, <o/i>,
        ' <name>". Each comboN needs a selection here, since header has no entry for index -1.
        l_head.Text = "Es.: " & header(combo0.SelectedIndex) & c_delimit.Text & " " & header(combo1.SelectedIndex) & c_delimit.Text & " " & header(combo2.SelectedIndex) & c_delimit.Text & " " & header(combo3.SelectedIndex) & c_delimit.Text & " " & header(combo4.SelectedIndex) & c_delimit.Text & " " & header(combo5.SelectedIndex) & c_delimit.Text & " " & header(combo6.SelectedIndex) & c_delimit.Text & " " & header(combo7.SelectedIndex) & c_delimit.Text & " " & header(combo8.SelectedIndex) & c_delimit.Text & " " & header(combo9.SelectedIndex) & c_delimit.Text & " " & header(combo10.SelectedIndex)

        ' Applies folder import as the starting mode once every list is filled, fixing which
        ' controls are enabled.
        opti1a_Click(Nothing, Nothing)

        ' ch_tickname starts cleared and ch_creatit checked; a loaded template can change both.
        ch_tickname.Checked = False
        ch_creatit.Checked = True

        Label19.Enabled = True
        Label16.Enabled = True
        ComboBox2.Enabled = True
        ComboBox1.Enabled = True

        ' ch_expall starts checked, so switching to export first shows the basket ("Paniere")
        ' caption.
        ch_expall.Checked = True
        ch_test.Checked = True

        ' Restored only after all defaults and the starting mode are in place.
        attendi = 0
    End Sub

    ''' <summary>
    ''' Folder import enables title creation, the category lists and ch_test. It disables the ASCII
    ''' layout, date format, ticker-name, extension, delimiter and export-range controls. Each
    ''' option handler sets all three Checked values itself, so exactly one mode shows as checked
    ''' even when Load or carica call it with Nothing arguments.
    ''' </summary>
    Private Sub opti1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opti1a.Click
        opti1a.Checked = True
        opti1b.Checked = False
        opti1c.Checked = False

        importa.Text = "Scegli la Cartella ed Importa"

        ch_creatit.Enabled = True
        Label19.Enabled = True
        Label16.Enabled = True
        ComboBox2.Enabled = True
        ComboBox1.Enabled = True

        gruppoascii.Enabled = False
        l_text21.Enabled = False
        combod.Enabled = False
        ch_tickname.Enabled = False
        ch_expall.Enabled = False
        ch_test.Enabled = True
        l_estens.Enabled = False
        c_estensione.Enabled = False
        l_delimit.Enabled = False
        c_delimit.Enabled = False

        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False
    End Sub

    ''' <summary>
    ''' Single-file import matches folder import except that the ASCII layout, date format,
    ''' ticker-name, extension and delimiter controls are enabled; ch_expall and the date range stay
    ''' disabled.
    ''' </summary>
    Private Sub opti1b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opti1b.Click
        opti1a.Checked = False
        opti1b.Checked = True
        opti1c.Checked = False

        importa.Text = "Scegli il file ed Importa"
        ch_creatit.Enabled = True
        Label19.Enabled = True
        Label16.Enabled = True
        ComboBox2.Enabled = True
        ComboBox1.Enabled = True

        gruppoascii.Enabled = True
        l_text21.Enabled = True
        combod.Enabled = True
        ch_tickname.Enabled = True
        ch_expall.Enabled = False
        ch_test.Enabled = True
        l_estens.Enabled = True
        c_estensione.Enabled = True
        l_delimit.Enabled = True
        c_delimit.Enabled = True

        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False
    End Sub

    ''' <summary>
    ''' Export disables title creation, the category lists and ch_test. It enables the ASCII layout,
    ''' ch_expall and the export date range.
    ''' </summary>
    Private Sub opti1c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opti1c.Click
        opti1a.Checked = False
        opti1b.Checked = False
        opti1c.Checked = True
        importa.Text = "Scegli il Titolo da Esportare"

        ch_creatit.Enabled = False
        Label19.Enabled = False
        Label16.Enabled = False
        ComboBox2.Enabled = False
        ComboBox1.Enabled = False

        gruppoascii.Enabled = True
        l_text21.Enabled = True
        combod.Enabled = True
        ch_tickname.Enabled = True
        ch_expall.Enabled = True
        ' The caption follows ch_expall as it stands when this handler runs: checked asks for one
        ' title of the basket to export, unchecked for a single title.
        If ch_expall.Checked Then
            importa.Text = "Scegli un Titolo del Paniere da Esportare"
        Else
            importa.Text = "Scegli il Titolo da Esportare"
        End If
        ' Only export mode disables ch_test; both import modes enable it.
        ch_test.Enabled = False
        l_estens.Enabled = True
        c_estensione.Enabled = True
        l_delimit.Enabled = True
        c_delimit.Enabled = True

        l_export0.Enabled = True
        l_export1.Enabled = True
        t_expdal.Enabled = True
        t_expal.Enabled = True
    End Sub

    ''' <summary>
    ''' Moves one page forward, never past 4, then recomputes both buttons and shows the matching
    ''' panel.
    ''' </summary>
    Private Sub avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avanti.Click
        ' nscheda stays within 1..4; from 3 a click gives 4 and disables avanti, and later clicks
        ' leave it at 4.
        If nscheda < 4 Then nscheda = nscheda + 1
        ' After any forward step nscheda is at least 2, so Indietro is always re-enabled here.
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If

        ' One panel is in view at a time: the current one moves to Left = 3 and the other three
        ' are parked at Left = 1000.
        If nscheda = 1 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Seleziona l'Operazione da eseguire"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Definisci il File di Testo ASCII"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Parametri ed esecuzione dell'Operazione"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If

    End Sub

    ''' <summary>
    ''' Mirrors avanti_Click: steps back, never below 1, so from 2 a click gives 1 and disables
    ''' Indietro. The page-to-panel block is repeated in both handlers, so a change to captions or
    ''' positions must be made in each.
    ''' </summary>
    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        If nscheda > 1 Then nscheda = nscheda - 1
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If
        If nscheda = 1 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Seleziona l'Operazione da eseguire"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Definisci il File di Testo ASCII"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str$(nscheda)) & " di 4:   Parametri ed esecuzione dell'Operazione"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Close()
    End Sub

    ''' <summary>
    ''' Restores wizard settings from a user-chosen .wie template; if the dialog is not confirmed,
    ''' no control changes.
    ''' </summary>
    Private Sub carica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carica.Click
        Dim dialogo As New OpenFileDialog
        dialogo.Title = "Carica le opzioni del Wizard di Import/Export da Modello ..."
        ' path_db and "Modelli" are joined with no separator added, so the start folder is a
        ' subfolder only when path_db ends in one.
        dialogo.InitialDirectory = path_db & "Modelli"
        dialogo.AddExtension = True
        dialogo.DefaultExt = "wie"
        dialogo.Multiselect = False
        dialogo.Filter = "File Modello Wizard I/E (*.wie)|*.wie"

        Dim filemodello, linerl As String
        Dim risultato As DialogResult

        risultato = dialogo.ShowDialog(Me)
        If risultato = Windows.Forms.DialogResult.OK Then
            filemodello = dialogo.FileName

            Dim objReader As System.IO.StreamReader
            objReader = My.Computer.FileSystem.OpenTextFileReader(filemodello)
            'Scrittura dei valori
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                If Trim(linerl) = "0" Then
                    opti1a_Click(Nothing, Nothing)
                ElseIf Trim(linerl) = "1" Then
                    opti1b_Click(Nothing, Nothing)
                ElseIf Trim(linerl) = "2" Then
                    opti1c_Click(Nothing, Nothing)
                End If
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo0.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo1.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo2.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo3.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo4.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo5.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo6.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo7.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo8.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo9.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combo10.Text = DeAccent(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combod.Text = Trim(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                combot.Text = Trim(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                If Trim(linerl) = "1" Then
                    ch_creatit.Checked = True
                Else
                    ch_creatit.Checked = False
                End If
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                If Trim(linerl) = "1" Then
                    ch_expall.Checked = True
                Else
                    ch_expall.Checked = False
                End If
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                If Trim(linerl) = "1" Then
                    ch_test.Checked = True
                Else
                    ch_test.Checked = False
                End If
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                c_estensione.Text = Trim(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                c_delimit.Text = Trim(linerl)
            End If
            If Not objReader.EndOfStream() Then
                linerl = objReader.ReadLine()
                If Trim(linerl) = "1" Then
                    ch_tickname.Checked = True
                Else
                    ch_tickname.Checked = False
                End If
            End If
            objReader.Close()

        End If
    End Sub

    ''' <summary>
    ''' Copies the string one character at a time and puts "à" wherever the character code is 63
    ''' ('?'). For example "Periodo (verr? ignorato)" becomes "Periodo (verrà ignorato)", which
    ''' equals a column item. Every '?' is replaced, whatever it stood for. An empty string returns
    ''' "" because the loop never runs.
    ''' </summary>
    Private Function DeAccent(ByVal strriga As String) As String
        Dim carattere As String
        Dim i As Integer
        Dim stringa As String = ""
        Dim inizio As Integer = 1
        Dim lunghezza As Integer = Len(strriga)
        ' Mid is 1-based, so the loop runs from 1 to Len inclusive.
        For i = inizio To lunghezza
            carattere = Mid(strriga, i, 1)
            If Asc(carattere) = 63 Then
                stringa = stringa + "à"
            Else
                stringa = stringa + carattere
            End If
        Next i
        Return stringa
    End Function

    ''' <summary>
    ''' Any selection change in the first column list runs TestCombo, including changes made by Load
    ''' and carica through combo0.Text.
    ''' </summary>
    Private Sub combo0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo0.SelectedIndexChanged
        TestCombo()
    End Sub

End Class
