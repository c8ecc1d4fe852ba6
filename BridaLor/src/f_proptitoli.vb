' Prepares a data-entry form by filling its drop-down lists when it loads. Most lists get fixed
' Italian labels in a set order. combo4 gets the model names found as .mgx files in the Modelli
' folder under path_db. c_tipo and c_paniere get the distinct Tipo and Paniere values read from
' the Titoli table through DBConnessione2, so path_db and DBConnessione2 must be ready before the
' form loads. Afterwards, r_paniere switches c_paniere on and off, and each ch_applica check box
' rewrites its own caption as Si or No to match its checked state.
Imports System.Data.OleDb
Imports System.Math
Imports MetaStock
Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form is first shown. Each list is filled in the order of its Add calls, so an
    ''' item's index is its position here. Where SelectedIndex is set to 0, the first item becomes
    ''' the default choice. The two database lists are loaded last, after the fixed lists and the
    ''' scan of the model folder.
    ''' </summary>
    Private Sub f_proptitoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' INDICI, added first, becomes the starting selection once SelectedIndex is set to 0
        ' below.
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
        ' Setting SelectedIndex from code raises SelectedIndexChanged, so any handler attached to
        ' combo1 already runs here during Load.
        combo1.SelectedIndex = 0

        ' combo2 mixes index names, instrument families and bond types in one list; its default is
        ' INDICI ITALIANI at index 0.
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

        ' The first entry is a single space, so selecting index 0 leaves the category showing as
        ' blank instead of picking a real category.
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

        ' Currency codes, with EUR at index 0 as the default.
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

        ' Both signal lists put their blank single-space entry last and set no SelectedIndex, so
        ' they start with nothing selected (index -1). The two lists hold shared labels at
        ' different positions: "Attenzione" is index 3 here but index 2 in c_note2. An index taken
        ' from one list therefore does not give the same text in the other.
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

        ' No SelectedIndex is set for combo3, so it also starts with no indicator chosen.
        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")
        combo3.Items.Add("CMO")


        ' Cleared before filling so the list holds only what the scan below finds; the
        ' single-space entry at index 0 stands for no model.
        combo4.Items.Clear()
        combo4.Items.Add(" ")
        ' Only the top level of the Modelli folder is searched. That folder must exist under
        ' path_db, or GetFiles raises DirectoryNotFoundException. Names are added in the order
        ' they are returned, without sorting.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(path_db & "Modelli", FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
            Dim nomefile As String = foundFile
            ' Cuts off the folder and its separator. Mid is 1-based, so starting at the folder
            ' length plus 2 skips the folder and one backslash. With path_db = "D:\Dati\", the
            ' folder string has 15 characters, and "D:\Dati\Modelli\Trend.mgx" yields "Trend.mgx"
            ' from position 17. This relies on each returned path starting with exactly path_db &
            ' "Modelli".
            Dim a1 As String = Mid(Trim(nomefile), Len(path_db & "Modelli") + 2)
            ' Drops the last four characters, the ".mgx" extension: for "Trend.mgx" the length is
            ' 9, so 9 - 4 = 5 characters give "Trend".
            Dim c2 As String = Mid(a1, 1, Len(Trim(a1)) - 4)
            combo4.Items.Add(c2)
        Next

        ' The two queries are independent; each fills one list and then selects its first entry.
        LoadTipiList()
        LoadPanieriList()

    End Sub
    ''' <summary>
    ''' Fills c_paniere with each distinct Paniere value from Titoli, by running a text query
    ''' through an OleDbDataAdapter into a fresh DataSet.
    ''' </summary>
    Private Sub LoadPanieriList()
        c_paniere.Items.Clear()

        Dim adapter As New OleDbDataAdapter
        Dim command As New OleDbCommand
        Dim ds As DataSet
        Dim dr As DataRow

        With command
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' GROUP BY on the single column returns one row per distinct value, so the list gets
            ' no duplicates. ORDER BY fixes the order the user sees.
            .CommandText = "SELECT Titoli.Paniere FROM Titoli GROUP BY Titoli.Paniere ORDER BY Titoli.Paniere "
        End With

        adapter.SelectCommand = command

        ds = New DataSet
        ' Fill opens DBConnessione2 if it is closed and closes it again afterwards, and leaves an
        ' already open connection open; the rows land in ds.Tables(0).
        adapter.Fill(ds)

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ' Trim strips surrounding spaces from the stored value before it is shown.
                c_paniere.Items.Add(Trim(dr("Paniere")))
            Next
        End If

        ds = Nothing
        adapter = Nothing
        command = Nothing


        ' When the query returns no rows the list stays empty, and setting index 0 then raises
        ' ArgumentOutOfRangeException. The form therefore expects Titoli to hold at least one row.
        c_paniere.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Follows the same query-and-fill steps as LoadPanieriList, applied to the Tipo column and the
    ''' c_tipo list.
    ''' </summary>
    Private Sub LoadTipiList()
        c_tipo.Items.Clear()

        Dim adapter As New OleDbDataAdapter
        Dim command As New OleDbCommand
        Dim ds As DataSet
        Dim dr As DataRow

        With command
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' As with Paniere, grouping makes each Tipo appear once, in sorted order.
            .CommandText = "SELECT Titoli.Tipo FROM Titoli GROUP BY Titoli.Tipo ORDER BY Titoli.Tipo "
        End With

        adapter.SelectCommand = command

        ds = New DataSet
        adapter.Fill(ds)

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                c_tipo.Items.Add(Trim(dr("Tipo")))
            Next
        End If

        ds = Nothing
        adapter = Nothing
        command = Nothing


        ' The same rule applies here: an empty Titoli table leaves c_tipo empty, and index 0
        ' cannot be selected.
        c_tipo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' c_paniere accepts input only while r_paniere is checked. CheckedChanged fires only on a
    ''' change, so until the first toggle the combo keeps the enabled state set in the designer. If
    ''' r_paniere shares a container with other radio buttons, checking one of them unchecks it and
    ''' disables c_paniere through this handler.
    ''' </summary>
    Private Sub r_paniere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_paniere.CheckedChanged
        If r_paniere.Checked Then
            c_paniere.Enabled = True
        Else
            c_paniere.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the caption in step with the box: checked shows Si, unchecked shows No. The handler
    ''' runs only when Checked actually changes. Until the first change the caption is the one set
    ''' in the designer, and assigning Checked its current value does not update it.
    ''' </summary>
    Private Sub ch_applica00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica00.CheckedChanged
        If ch_applica00.Checked = True Then
            ch_applica00.Text = "Si"
        Else
            ch_applica00.Text = "No"
        End If
    End Sub

    ''' <summary>
    ''' Each ch_applica handler from here on applies the same Si/No rule to its own box only; none
    ''' reads or changes another box.
    ''' </summary>
    Private Sub ch_applica01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica01.CheckedChanged
        If ch_applica01.Checked = True Then
            ch_applica01.Text = "Si"
        Else
            ch_applica01.Text = "No"
        End If
    End Sub

    Private Sub ch_applica02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica02.CheckedChanged
        If ch_applica02.Checked = True Then
            ch_applica02.Text = "Si"
        Else
            ch_applica02.Text = "No"
        End If

    End Sub

    Private Sub ch_applica03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica03.CheckedChanged
        If ch_applica03.Checked = True Then
            ch_applica03.Text = "Si"
        Else
            ch_applica03.Text = "No"
        End If

    End Sub

    Private Sub ch_applica04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica04.CheckedChanged
        If ch_applica04.Checked = True Then
            ch_applica04.Text = "Si"
        Else
            ch_applica04.Text = "No"
        End If

    End Sub

    Private Sub ch_applica05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica05.CheckedChanged
        If ch_applica05.Checked = True Then
            ch_applica05.Text = "Si"
        Else
            ch_applica05.Text = "No"
        End If

    End Sub

    Private Sub ch_applica06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica06.CheckedChanged
        If ch_applica06.Checked = True Then
            ch_applica06.Text = "Si"
        Else
            ch_applica06.Text = "No"
        End If

    End Sub

    Private Sub ch_applica07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica07.CheckedChanged
        If ch_applica07.Checked = True Then
            ch_applica07.Text = "Si"
        Else
            ch_applica07.Text = "No"
        End If

    End Sub

    Private Sub ch_applica08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica08.CheckedChanged
        If ch_applica08.Checked = True Then
            ch_applica08.Text = "Si"
        Else
            ch_applica08.Text = "No"
        End If

    End Sub

    Private Sub ch_applica09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica09.CheckedChanged
        If ch_applica09.Checked = True Then
            ch_applica09.Text = "Si"
        Else
            ch_applica09.Text = "No"
        End If

    End Sub

    Private Sub ch_applica10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica10.CheckedChanged
        If ch_applica10.Checked = True Then
            ch_applica10.Text = "Si"
        Else
            ch_applica10.Text = "No"
        End If

    End Sub

    Private Sub ch_applica11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica11.CheckedChanged
        If ch_applica11.Checked = True Then
            ch_applica11.Text = "Si"
        Else
            ch_applica11.Text = "No"
        End If

    End Sub

    Private Sub ch_applica12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica12.CheckedChanged
        If ch_applica12.Checked = True Then
            ch_applica12.Text = "Si"
        Else
            ch_applica12.Text = "No"
        End If

    End Sub

    Private Sub ch_applica13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica13.CheckedChanged
        If ch_applica13.Checked = True Then
            ch_applica13.Text = "Si"
        Else
            ch_applica13.Text = "No"
        End If

    End Sub

    Private Sub ch_applica14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica14.CheckedChanged
        If ch_applica14.Checked = True Then
            ch_applica14.Text = "Si"
        Else
            ch_applica14.Text = "No"
        End If

    End Sub

    Private Sub ch_applica15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica15.CheckedChanged
        If ch_applica15.Checked = True Then
            ch_applica15.Text = "Si"
        Else
            ch_applica15.Text = "No"
        End If

    End Sub

    Private Sub ch_applica16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica16.CheckedChanged
        If ch_applica16.Checked = True Then
            ch_applica16.Text = "Si"
        Else
            ch_applica16.Text = "No"
        End If

    End Sub

    Private Sub ch_applica17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica17.CheckedChanged
        If ch_applica17.Checked = True Then
            ch_applica17.Text = "Si"
        Else
            ch_applica17.Text = "No"
        End If

    End Sub

    Private Sub ch_applica18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica18.CheckedChanged
        If ch_applica18.Checked = True Then
            ch_applica18.Text = "Si"
        Else
            ch_applica18.Text = "No"
        End If

    End Sub

    Private Sub ch_applica19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica19.CheckedChanged
        If ch_applica19.Checked = True Then
            ch_applica19.Text = "Si"
        Else
            ch_applica19.Text = "No"
        End If

    End Sub

    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged too, so the caption follows programmatic
    ''' changes as well as clicks.
    ''' </summary>
    Private Sub ch_applica20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica20.CheckedChanged
        If ch_applica20.Checked = True Then
            ch_applica20.Text = "Si"
        Else
            ch_applica20.Text = "No"
        End If

    End Sub

    Private Sub ch_applica21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica21.CheckedChanged
        If ch_applica21.Checked = True Then
            ch_applica21.Text = "Si"
        Else
            ch_applica21.Text = "No"
        End If

    End Sub

    Private Sub ch_applica22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica22.CheckedChanged
        If ch_applica22.Checked = True Then
            ch_applica22.Text = "Si"
        Else
            ch_applica22.Text = "No"
        End If

    End Sub

    Private Sub ch_applica23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica23.CheckedChanged
        If ch_applica23.Checked = True Then
            ch_applica23.Text = "Si"
        Else
            ch_applica23.Text = "No"
        End If

    End Sub

    Private Sub ch_applica24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica24.CheckedChanged
        If ch_applica24.Checked = True Then
            ch_applica24.Text = "Si"
        Else
            ch_applica24.Text = "No"
        End If

    End Sub

    Private Sub ch_applica25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica25.CheckedChanged
        If ch_applica25.Checked = True Then
            ch_applica25.Text = "Si"
        Else
            ch_applica25.Text = "No"
        End If

    End Sub

    Private Sub ch_applica26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica26.CheckedChanged
        If ch_applica26.Checked = True Then
            ch_applica26.Text = "Si"
        Else
            ch_applica26.Text = "No"
        End If

    End Sub

    Private Sub ch_applica27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica27.CheckedChanged

        If ch_applica27.Checked = True Then
            ch_applica27.Text = "Si"
        Else
            ch_applica27.Text = "No"
        End If

    End Sub

    Private Sub ch_applica28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica28.CheckedChanged
        If ch_applica28.Checked = True Then
            ch_applica28.Text = "Si"
        Else
            ch_applica28.Text = "No"
        End If

    End Sub

    Private Sub ch_applica29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica29.CheckedChanged
        If ch_applica29.Checked = True Then
            ch_applica29.Text = "Si"
        Else
            ch_applica29.Text = "No"
        End If

    End Sub

    Private Sub ch_applica30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica30.CheckedChanged
        If ch_applica30.Checked = True Then
            ch_applica30.Text = "Si"
        Else
            ch_applica30.Text = "No"
        End If

    End Sub

    Private Sub ch_applica31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica31.CheckedChanged
        If ch_applica31.Checked = True Then
            ch_applica31.Text = "Si"
        Else
            ch_applica31.Text = "No"
        End If

    End Sub

    Private Sub ch_applica32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica32.CheckedChanged
        If ch_applica32.Checked = True Then
            ch_applica32.Text = "Si"
        Else
            ch_applica32.Text = "No"
        End If

    End Sub

    Private Sub ch_applica33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica33.CheckedChanged
        If ch_applica33.Checked = True Then
            ch_applica33.Text = "Si"
        Else
            ch_applica33.Text = "No"
        End If

    End Sub

    Private Sub ch_applica34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica34.CheckedChanged
        If ch_applica34.Checked = True Then
            ch_applica34.Text = "Si"
        Else
            ch_applica34.Text = "No"
        End If

    End Sub

    Private Sub ch_applica35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica35.CheckedChanged
        If ch_applica35.Checked = True Then
            ch_applica35.Text = "Si"
        Else
            ch_applica35.Text = "No"
        End If

    End Sub

    Private Sub ch_applica36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica36.CheckedChanged
        If ch_applica36.Checked = True Then
            ch_applica36.Text = "Si"
        Else
            ch_applica36.Text = "No"
        End If

    End Sub

    Private Sub ch_applica37_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica37.CheckedChanged
        If ch_applica37.Checked = True Then
            ch_applica37.Text = "Si"
        Else
            ch_applica37.Text = "No"
        End If

    End Sub

    Private Sub ch_applica38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica38.CheckedChanged
        If ch_applica38.Checked = True Then
            ch_applica38.Text = "Si"
        Else
            ch_applica38.Text = "No"
        End If

    End Sub

    Private Sub ch_applica39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica39.CheckedChanged
        If ch_applica39.Checked = True Then
            ch_applica39.Text = "Si"
        Else
            ch_applica39.Text = "No"
        End If

    End Sub

    ''' <summary>
    ''' The caption is overwritten on every change, so any other text given to this box in the
    ''' designer is replaced after its first toggle.
    ''' </summary>
    Private Sub ch_applica40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica40.CheckedChanged
        If ch_applica40.Checked = True Then
            ch_applica40.Text = "Si"
        Else
            ch_applica40.Text = "No"
        End If

    End Sub

    Private Sub ch_applica41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica41.CheckedChanged
        If ch_applica41.Checked = True Then
            ch_applica41.Text = "Si"
        Else
            ch_applica41.Text = "No"
        End If

    End Sub

    Private Sub ch_applica42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica42.CheckedChanged
        If ch_applica42.Checked = True Then
            ch_applica42.Text = "Si"
        Else
            ch_applica42.Text = "No"
        End If

    End Sub

    Private Sub ch_applica43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica43.CheckedChanged
        If ch_applica43.Checked = True Then
            ch_applica43.Text = "Si"
        Else
            ch_applica43.Text = "No"
        End If

    End Sub

    Private Sub ch_applica44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica44.CheckedChanged
        If ch_applica44.Checked = True Then
            ch_applica44.Text = "Si"
        Else
            ch_applica44.Text = "No"
        End If
    End Sub

    Private Sub ch_applica45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica45.CheckedChanged
        If ch_applica45.Checked = True Then
            ch_applica45.Text = "Si"
        Else
            ch_applica45.Text = "No"
        End If
    End Sub

    ''' <summary>
    ''' Declared with the shorter sender As Object, e As EventArgs signature; the Handles clause
    ''' wires it to ch_applica53.CheckedChanged in the same way as the others.
    ''' </summary>
    Private Sub ch_applica53_CheckedChanged(sender As Object, e As EventArgs) Handles ch_applica53.CheckedChanged
        If ch_applica53.Checked = True Then
            ch_applica53.Text = "Si"
        Else
            ch_applica53.Text = "No"
        End If
    End Sub
End Class
