''' <summary>
''' Lets the user create, rename, delete and activate portfolios, edit each one's planned six-way
''' allocation and its ordered list of linked securities, and compare that plan with the allocation
''' derived from recorded operations and latest prices. Load fills listaport through LoadLPortafogli
''' and shows one portfolio through LoadTDati, which in turn rebuilds the grid (LoadGTitoli) and the
''' actual-allocation gauge (AnalisiAssetAttuale), while any edit of a planned percentage recomputes
''' the planned gauge (AnalisiAssetPrevisto). locportcurrent names the portfolio on screen and is
''' the key SaveCampi writes back to, so most actions call SaveCampi before moving away from it;
''' rnporttmp holds that portfolio's RN for every query on linked securities. okrefresh is 0 while
''' code itself changes the list selection, so the selection handler neither saves nor reloads, and
''' -1 otherwise.
''' </summary>
Public Class f_portafogli
    ''' <summary>
    ''' Name of the portfolio whose fields are on screen; SaveCampi uses it in its WHERE clause, so
    ''' it may change only after the fields have been saved under the old name. When empty,
    ''' LoadLPortafogli adopts the first name it reads.
    ''' </summary>
    Dim locportcurrent As String
    ''' <summary>
    ''' RN of the portfolio loaded by LoadTDati, or 0 when no row matched; LoadGTitoli,
    ''' AnalisiAssetAttuale, aggiungi_Click, eliminatitolo_Click and Button1_Click all filter linked
    ''' rows by it.
    ''' </summary>
    Dim rnporttmp As Long
    ''' <summary>
    ''' TitoliPortafoglio.RN of the grid row to select after the grid is rebuilt; CercaRNTitolo
    ''' looks it up, and 0 means the first row is selected instead.
    ''' </summary>
    Dim rntemp As Long
    ''' <summary>
    ''' 0 while code reselects items in listaport, so listaport_SelectedIndexChanged skips its
    ''' save-and-load; any other value (the code uses -1) lets a user's selection save the current
    ''' portfolio and switch to the chosen one.
    ''' </summary>
    Dim okrefresh As Integer
    ''' <summary>
    ''' Portfolio RN for each entry of listaport at the same index, since both are filled in one
    ''' pass in name order; the activation handlers read it by SelectedIndex.
    ''' </summary>
    Dim vlistaport() As Long

    ''' <summary>
    ''' Any way of closing the form saves the fields on screen first.
    ''' </summary>
    Private Sub f_portafogli_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Salva archivio
        SaveCampi()
    End Sub

    ''' <summary>
    ''' Shows the remembered active portfolio if one is set, otherwise the alphabetically first name
    ''' that LoadLPortafogli picked up.
    ''' </summary>
    Private Sub f_portafogli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting listaport.Text below can change the selection; with okrefresh at 0 that event
        ' does nothing, so SaveCampi cannot write the still-empty text boxes over a portfolio.
        okrefresh = 0

        LoadLPortafogli()

        ' A blank remembered name means none was activated; locportcurrent then already holds the
        ' first name LoadLPortafogli read, if the table had any rows.
        If Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) = "" Then
            listaport.Text = locportcurrent
            LoadTDati()
        Else
            locportcurrent = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            LoadTDati()
            listaport.Text = locportcurrent
            l_prop.Text = locportcurrent
        End If

        ' From here on, a user selection in listaport saves the current portfolio and loads the
        ' chosen one.
        okrefresh = -1
    End Sub

    ''' <summary>
    ''' Refills listaport and vlistaport from the Portafogli table in name order and enables the
    ''' editing controls only when at least one portfolio exists.
    ''' </summary>
    Private Sub LoadLPortafogli()
        Dim DataDialog As System.Data.DataSet

        listaport.Items.Clear()

        Dim adapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Nome, RN FROM Portafogli ORDER BY Nome "
        adapter2 = New System.Data.OleDb.OleDbDataAdapter
        adapter2.SelectCommand = cmd

        DataDialog = New DataSet
        adapter2.Fill(DataDialog)
        If DataDialog.Tables.Item(0).Rows.Count > 0 Then
            Dim tmprowdata As System.Data.DataRow
            ' ReDim takes an upper bound, so Count + 1 gives Count + 2 slots; with 3 portfolios
            ' the indexes run 0 to 4 and slots 3 and 4 stay 0.
            ReDim vlistaport(DataDialog.Tables.Item(0).Rows.Count + 1)
            listaport.BeginUpdate()
            Dim i As Integer = 0
            For Each tmprowdata In DataDialog.Tables.Item(0).Rows
                ' Only the first name read is adopted, and only when no portfolio is current; this
                ' is how Load and ButtonElimina_Click fall back to the alphabetically first
                ' portfolio.
                If locportcurrent = "" Then locportcurrent = Trim(ChkDBNull(tmprowdata!Nome))
                listaport.Items.Add(Trim(ChkDBNull(tmprowdata!Nome)))
                ' i tracks the item just added, so vlistaport(i) belongs to listaport.Items(i) as
                ' long as the list keeps insertion order.
                vlistaport(i) = tmprowdata!RN
                i = i + 1
            Next
            listaport.EndUpdate()
            TabControl1.Enabled = True
            ButtonElimina.Enabled = True
            ButtonAttiva.Enabled = True
        Else
            ' With no portfolios the fields are emptied and the tab and the delete and activate
            ' buttons are disabled; vlistaport keeps whatever it held before.
            ClearCampi()
            TabControl1.Enabled = False
            ButtonElimina.Enabled = False
            ButtonAttiva.Enabled = False
        End If

        DataDialog = Nothing
        adapter2 = Nothing
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Loads the row named locportcurrent into the text boxes, then rebuilds the securities grid
    ''' and the actual-allocation analysis for its RN.
    ''' </summary>
    Private Sub LoadTDati()
        Dim DataDialog As System.Data.DataSet

        ' Reset so that, when no row matches, the export and grid code see RN 0 rather than the RN
        ' of the portfolio shown before.
        rnporttmp = 0

        Dim adapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand

        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmdsql = "SELECT * FROM Portafogli WHERE Nome=%s "
        ' SetParSQL receives the value for the %s marker in cmdsql; cmdsql is not local and other
        ' methods overwrite it, so each method fills it just before use.
        SetParSQL(cmdsql, ClearPercent(locportcurrent))
        cmd.CommandText = cmdsql

        adapter2 = New System.Data.OleDb.OleDbDataAdapter
        adapter2.SelectCommand = cmd

        DataDialog = New DataSet
        adapter2.Fill(DataDialog)
        If DataDialog.Tables.Item(0).Rows.Count > 0 Then
            Dim tmprowdata As System.Data.DataRow
            ' If several rows share the name, the fields end up with the last row read.
            For Each tmprowdata In DataDialog.Tables.Item(0).Rows
                rnporttmp = tmprowdata!RN
                l_prop.Text = Trim(ChkDBNull(tmprowdata!Nome))
                t_nome.Text = Trim(ChkDBNull(tmprowdata!Nome))
                t_gestore.Text = Trim(ChkDBNull(tmprowdata!Gestore))
                t_tipologia.Text = Trim(ChkDBNull(tmprowdata!Tipologia))
                t_commento.Text = Trim(ChkDBNull(tmprowdata!Commento))
                ' Each planned percentage that changes raises its TextChanged, so
                ' AnalisiAssetPrevisto recomputes the planned gauge up to six times during one
                ' load.
                t_percsicav.Text = Trim(tmprowdata!PercSicav)
                t_percazionari.Text = Trim(tmprowdata!PercAzionari)
                t_percbilanciati.Text = Trim(tmprowdata!PercBilanciati)
                t_percflessibili.Text = Trim(tmprowdata!PercFlessibili)
                t_percobbligazionari.Text = Trim(tmprowdata!PercObbligazionari)
                t_percliquidita.Text = Trim(tmprowdata!PercLiquidita)
                ' The stored label is shown only briefly: AnalisiAssetAttuale below normally
                ' replaces it with one computed from the current holdings.
                l_analisi.Text = Trim(ChkDBNull(tmprowdata!Analisi))
            Next
            ' rnporttmp was set by the loop above, so both calls must come after it.
            LoadGTitoli()

            AnalisiAssetAttuale()
        Else
            ' No matching row: the grid is emptied, while the text boxes keep the values of the
            ' portfolio shown before.
            l_prop.Text = "Selezionare un Portafoglio ..."
            DataGridView1.DataSource = Nothing
        End If

        DataDialog = Nothing
        adapter2 = Nothing
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Double-clicking a name makes it the active portfolio: the preference name and RN are stored
    ''' and the main window's status label is updated; the fields on this form are not changed.
    ''' </summary>
    Private Sub listaport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.DoubleClick
        If listaport.Items.Count = 0 Then Exit Sub
        If listaport.SelectedItems.Count = 0 Then Exit Sub

        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
        ' SelectedIndex maps into vlistaport, which LoadLPortafogli filled in the same order as
        ' the list.
        rnportafoglio = vlistaport(listaport.SelectedIndex)
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
        frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    End Sub
    ''' <summary>
    ''' Saves the portfolio on screen and loads the one just selected, unless okrefresh is 0.
    ''' </summary>
    Private Sub listaport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listaport.SelectedIndexChanged
        If IsNothing(listaport.SelectedItem) Then Exit Sub

        Dim const_locportcurrent As String
        ' Read before SaveCampi, because a rename inside SaveCampi refills listaport and clears
        ' the selection, after which SelectedItem would no longer give the chosen name.
        const_locportcurrent = listaport.SelectedItem.ToString

        If okrefresh <> 0 Then
            TabControl1.Enabled = True
            ButtonElimina.Enabled = True
            ButtonAttiva.Enabled = True
            ' Must come before locportcurrent changes, since SaveCampi updates the row whose name
            ' equals locportcurrent; in the reverse order the old portfolio's fields would be
            ' written into the newly selected one.
            SaveCampi()
            locportcurrent = const_locportcurrent
            l_prop.Text = locportcurrent

            LoadTDati()
        End If
    End Sub

    ''' <summary>
    ''' Empties both the planned (editable) and actual percentage boxes and both analysis labels.
    ''' </summary>
    Private Sub ClearCampi()
        t_nome.Text = ""
        t_gestore.Text = ""
        t_tipologia.Text = ""
        t_commento.Text = ""
        t_percsicav.Text = ""
        t_percazionari.Text = ""
        t_percbilanciati.Text = ""
        t_percflessibili.Text = ""
        t_percobbligazionari.Text = ""
        t_percliquidita.Text = ""
        l_analisi.Text = ""
        ' When the planned boxes held values, clearing the last of them runs AnalisiAssetPrevisto
        ' with every value 0, which sets PBar2 to 0 and l_analisip to STATICO; the final line here
        ' blanks that label again.
        t_percsicava.Text = ""
        t_percazionaria.Text = ""
        t_percbilanciatia.Text = ""
        t_percflessibilia.Text = ""
        t_percobbligazionaria.Text = ""
        t_percliquiditaa.Text = ""
        l_analisip.Text = ""
    End Sub
    ''' <summary>
    ''' Writes every field back to the row named locportcurrent. A changed t_nome renames the row,
    ''' unless another portfolio already has that name.
    ''' If no row has that name, nothing is updated.
    ''' </summary>
    Private Sub SaveCampi()
        'Salva i campi inseriti
        If UCase(Trim(locportcurrent)) <> UCase(Trim(t_nome.Text)) Then
            ' Reached only when the new name differs ignoring case, so a change of letter case
            ' alone, such as alfa to Alfa, skips this check and is saved by the UPDATE as a
            ' rename.
            cmdsql = "SELECT Count(*) FROM Portafogli WHERE Nome=%s "
            SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(Trim(t_nome.Text))))
            Dim cmdchk As New System.Data.OleDb.OleDbCommand(cmdsql, DBConnessione2)
            ' ExecuteScalar returns the row count; any match puts the old name back in t_nome, so
            ' the UPDATE below keeps the row's name while still saving every other field.
            If CInt(cmdchk.ExecuteScalar()) > 0 Then
                MsgBox("Portafoglio " & UCase(Trim(t_nome.Text)) & " già presente in Archivio. Il Nome non è stato modificato.")
                t_nome.Text = locportcurrent
            End If
            cmdchk = Nothing
        End If
        ' The WHERE clause uses locportcurrent, the name before any rename, so locportcurrent must
        ' not be updated until after this statement runs.
        cmdsql = "UPDATE Portafogli SET Nome=%s, Gestore=%s, Tipologia=%s, Commento=%s, PercSICAV=%n, PercAzionari=%n, PercBilanciati=%n, PercFlessibili=%n, PercObbligazionari=%n, PercLiquidita=%n, Analisi=%s WHERE Nome=%s "
        ' Values follow the order of the markers: four texts, six numbers, the analysis label and
        ' then the old name. Val reads up to the first character it cannot use, so "12.5" gives
        ' 12.5, "12,5" gives 12 and an empty or non-numeric box gives 0.
        SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(Trim(t_nome.Text))), ClearPercent(CheckBlankSQL(Trim(t_gestore.Text))), ClearPercent(CheckBlankSQL(Trim(t_tipologia.Text))), ClearPercent(CheckBlankSQL(Trim(t_commento.Text))), Val(t_percsicav.Text), Val(t_percazionari.Text), Val(t_percbilanciati.Text), Val(t_percflessibili.Text), Val(t_percobbligazionari.Text), Val(t_percliquidita.Text), CheckBlankSQL(Trim(l_analisi.Text)), ClearPercent(CheckBlankSQL(Trim(locportcurrent))))
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing

        ' Case-sensitive here, so a rename that only changes letter case also reloads the list to
        ' show the new spelling.
        If locportcurrent <> Trim(t_nome.Text) Then
            ' okrefresh is held at 0 during the rebuild and left at -1 afterwards, whatever it was
            ' on entry.
            okrefresh = 0
            LoadLPortafogli()
            okrefresh = -1
        End If
        ' From now on the row is known by its new name, so the next save finds it.
        locportcurrent = Trim(t_nome.Text)

        ' fscegli is also reset by the activation button and by every grid handler that adds,
        ' removes or moves securities.
        fscegli = 0
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        ' FormClosing saves again after this; that second call finds the name unchanged and only
        ' repeats the UPDATE.
        SaveCampi()
        Close()
    End Sub

    Private Sub ButtonAttiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAttiva.Click
        ' fscegli is reset even when nothing is selected; the rest mirrors listaport_DoubleClick.
        fscegli = 0
        If listaport.SelectedItems.Count = 0 Then Exit Sub
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
        rnportafoglio = vlistaport(listaport.SelectedIndex)
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
        frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    End Sub

    ''' <summary>
    ''' Deletes the portfolio on screen after confirmation, clears the active-portfolio preference
    ''' if it named that portfolio, then shows the first remaining one.
    ''' </summary>
    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        ' A 0 result from SeiSicuroNo ends the method with nothing deleted.
        If (SeiSicuroNo("Vuoi veramente eliminare il Portafoglio " & Trim(locportcurrent) & " ?") = 0) Then Exit Sub

        ' Exact, case-sensitive comparison with the stored active name.
        If locportcurrent = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio Then
            PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
            rnportafoglio = 0
            PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
            frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
        End If

        ' The row is matched by name, the same key SaveCampi uses.
        cmdsql = "DELETE FROM Portafogli WHERE Nome=%s "
        SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim(locportcurrent))))

        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing

        ' Emptying locportcurrent makes LoadLPortafogli adopt the first remaining name, and
        ' okrefresh 0 stops the selection change at SelectedIndex = 0 from calling SaveCampi,
        ' which would try to update the deleted row.
        okrefresh = 0
        locportcurrent = ""

        LoadLPortafogli()

        If listaport.Items.Count > 0 Then listaport.SelectedIndex = 0

        ' With an empty archive locportcurrent stays empty, so the next line leaves l_prop blank.
        LoadTDati()

        l_prop.Text = locportcurrent

        okrefresh = -1
    End Sub

    ''' <summary>
    ''' Asks for a new name, rejects names already in the archive ignoring case, saves the current
    ''' portfolio, inserts the new row and makes it the one on screen with empty fields.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        Dim nuovonome As String = ""
        Dim risposta As Boolean
        Dim DataDialog As System.Data.DataSet
        Dim tmprowdata As System.Data.DataRow

        nuovonome = CStr(InputBox("Digita il Nome del nuovo Portafoglio:" & vbCrLf & " (massimo 30 caratteri)", "Creazione di un nuovo Portafoglio ..."))
        ' InputBox returns an empty string on Cancel, which ends the method.
        If nuovonome = "" Then Exit Sub

        ' Names are cut to their first 30 characters here and after every re-entry.
        If Len(nuovonome) > 30 Then nuovonome = Mid(nuovonome, 1, 30)

        Dim adapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Nome FROM Portafogli ORDER BY Nome"
        adapter2 = New System.Data.OleDb.OleDbDataAdapter
        adapter2.SelectCommand = cmd
        DataDialog = New DataSet
        adapter2.Fill(DataDialog)
        If DataDialog.Tables.Item(0).Rows.Count > 0 Then
            risposta = True
            ' Each pass re-reads the names and checks the candidate against all of them; a match
            ' asks again and restarts the pass, and a pass with no match ends the loop. With Alfa
            ' and Beta stored, typing beta matches Beta and prompts again; typing Gamma then
            ' passes every row and leaves.
            While risposta = True
                DataDialog = New DataSet
                adapter2.Fill(DataDialog)
                For Each tmprowdata In DataDialog.Tables.Item(0).Rows
                    If UCase(nuovonome) = UCase(Trim(ChkDBNull(tmprowdata!Nome))) Then
                        nuovonome = ""
                        ' The default text offered is empty, since nuovonome was cleared on the
                        ' line before.
                        nuovonome = InputBox("Portafoglio " & UCase(Trim(ChkDBNull(tmprowdata!Nome))) & " già presente !!! " & " Digitare un Nome diverso da quelli già utilizzati in Archivio:", "Inserisci il Nome", nuovonome)
                        If nuovonome = "" Then
                            DataDialog = Nothing
                            adapter2 = Nothing
                            cmd = Nothing
                            Exit Sub
                        End If
                        If Len(nuovonome) > 30 Then nuovonome = Mid(nuovonome, 1, 30)
                        risposta = True
                        Exit For
                    Else
                        risposta = False
                    End If
                Next
            End While
        End If
        DataDialog = Nothing
        adapter2 = Nothing
        cmd = Nothing

        TabControl1.Enabled = True
        ButtonElimina.Enabled = True
        ButtonAttiva.Enabled = True

        ' Must run before ClearCampi and before locportcurrent changes, so the portfolio being
        ' left is saved under its own name.
        SaveCampi()
        ' The new portfolio starts with empty fields, so its planned percentages are stored as 0
        ' by the next SaveCampi.
        ClearCampi()

        nuovonome = CheckBlankSQL(Trim(nuovonome))
        If Len(nuovonome) > 30 Then nuovonome = Mid(nuovonome, 1, 30)

        cmdsql = "INSERT INTO Portafogli (Nome) VALUES (%s) "
        SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim(nuovonome))))
        cmd = New System.Data.OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing

        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' The new row's RN is taken as the largest RN in the table, which holds only while each
        ' insert gets a higher RN than all earlier rows.
        cmdsql = "SELECT RN FROM Portafogli ORDER BY RN DESC"
        cmd.CommandText = cmdsql
        adapter2 = New System.Data.OleDb.OleDbDataAdapter
        adapter2.SelectCommand = cmd
        DataDialog = New DataSet
        adapter2.Fill(DataDialog)
        If DataDialog.Tables.Item(0).Rows.Count > 0 Then
            rnporttmp = DataDialog.Tables.Item(0).Rows.Item(0).Item(0)
        End If
        DataDialog = Nothing
        adapter2 = Nothing
        cmd = Nothing

        ' Rebuilds the list with the new name but does not select it; okrefresh 0 keeps any
        ' selection change from saving or loading.
        okrefresh = 0

        LoadLPortafogli()

        ' Uses the new rnporttmp, so the grid comes up empty.
        LoadGTitoli()

        okrefresh = -1

        ' Putting the same name in t_nome as in locportcurrent makes the next SaveCampi skip the
        ' rename check and update the new row.
        locportcurrent = Trim(nuovonome)
        l_prop.Text = locportcurrent
        t_nome.Text = locportcurrent

        t_gestore.Focus()
    End Sub

    ''' <summary>
    ''' Binds the grid to the securities linked to rnporttmp, ordered by NP, and sets column widths
    ''' and visibility.
    ''' </summary>
    Private Sub LoadGTitoli()
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim adapter As System.Data.OleDb.OleDbDataAdapter
        Dim Dataset As System.Data.DataSet

        Cursor.Current = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        ' Str puts a leading space before a non-negative number, so Trim(Str(25)) yields "25";
        ' with rnporttmp 0 the query returns no rows.
        adapter = New System.Data.OleDb.OleDbDataAdapter("SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.RN, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.NP, TitoliPortafoglio.RN FROM Titoli, TitoliPortafoglio WHERE Titoli.RN=TitoliPortafoglio.RNTitolo AND TitoliPortafoglio.RNPortafoglio=" & Trim(Str(rnporttmp)) & " ORDER BY TitoliPortafoglio.NP", DBConnessione2)

        Dataset = New DataSet
        adapter.Fill(Dataset, "Lista")
        ' Grid column positions follow this SELECT: 5 is RNTitolo, 6 is NP and 7 is the
        ' TitoliPortafoglio row RN; other handlers read cells by these positions, so the column
        ' list must keep its order.
        DataGridView1.DataSource = Dataset.Tables("Lista")

        Dataset = Nothing
        adapter = Nothing
        cmd = Nothing

        DataGridView1.RowHeadersVisible = False

        ' Mono's grid draws no cell text in rows of 17 pixels.
        DataGridView1.RowTemplate.Height = 18
        DataGridView1.Columns.Item(0).Width = 280
        DataGridView1.Columns.Item(1).Width = 60
        DataGridView1.Columns.Item(2).Width = 160
        ' Hidden columns remain in the bound table, so their cells can still be read by index.
        DataGridView1.Columns.Item(3).Visible = False
        DataGridView1.Columns.Item(4).Visible = False
        DataGridView1.Columns.Item(5).Visible = False
        DataGridView1.Columns.Item(6).Visible = False
        DataGridView1.Columns.Item(7).Visible = False

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Removes the selected security from the portfolio together with its operations in this
    ''' portfolio, then reselects the row that followed it.
    ''' </summary>
    Private Sub eliminatitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminatitolo.Click
        ' Saves the text fields first; the save does not touch the grid.
        SaveCampi()

        If DataGridView1.CurrentCell Is Nothing Then Exit Sub

        ' The RN of the next row is kept so the selection moves to it after the deletion; for the
        ' last row 0 is stored, meaning the first row is selected instead.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
            rntemp = 0
        Else
            rntemp = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex + 1).Value
        End If

        If DataGridView1.Rows.Count > 0 Then
            ' Operations for this security in this portfolio are deleted first, then the link row
            ' itself.
            cmdsql = "DELETE FROM Operazioni WHERE RNTitolo=%n AND RNPortafoglio=%n "
            SetParSQL(cmdsql, DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value, rnporttmp)
            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = New System.Data.OleDb.OleDbCommand
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd = Nothing

            cmdsql = "DELETE FROM TitoliPortafoglio WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim cmd2 As System.Data.OleDb.OleDbCommand
            cmd2 = New System.Data.OleDb.OleDbCommand
            With cmd2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd2 = Nothing

            LoadGTitoli()

            ' rntemp 0 selects the first row if any remain; an emptied grid leaves here without
            ' resetting fscegli.
            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1(0, 0)
                Else
                    Exit Sub
                End If
            Else
                CercaRNTitolo()
            End If

            fscegli = 0
        End If
    End Sub
    ''' <summary>
    ''' Selects the grid row whose TitoliPortafoglio.RN equals rntemp, falling back to the first row
    ''' and storing that row's RN in rntemp.
    ''' </summary>
    Private Sub CercaRNTitolo()
        If DataGridView1.Rows.Count > 0 Then
            Dim Indice As DataRow()
            ' Select runs on the DataTable bound by LoadGTitoli, filtering on its
            ' TitoliPortafoglio.RN column.
            Indice = DataGridView1.DataSource.Select("TitoliPortafoglio.RN = " & Trim(Str(rntemp)))

            If Indice.Length > 0 Then
                DataGridView1.ClearSelection()
                ' The row's index in the table is used as the grid row index, which matches while
                ' the grid shows the rows in table order.
                DataGridView1.Rows(DataGridView1.DataSource.Rows.IndexOf(Indice(0))).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.DataSource.Rows.IndexOf(Indice(0)))
            Else
                DataGridView1.ClearSelection()
                DataGridView1.Rows.Item(0).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                rntemp = DataGridView1.Item(7, 0).Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected security one place up by swapping its NP with the row above, then
    ''' reselects it.
    ''' </summary>
    Private Sub muovisu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovisu.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' The first row cannot move up.
        If DataGridView1.CurrentCell.RowIndex = 0 Then Exit Sub

        ' Kept so CercaRNTitolo can find the moved row after the reload.
        rntemp = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value

        If DataGridView1.Rows.Count > 0 Then
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            ' Both statements read NP values from the grid before it is reloaded, so they swap the
            ' old values. With the row above at NP 3 and RN 10 and the current row at NP 5 and RN
            ' 12, RN 12 gets NP 3, RN 10 gets NP 5, and the reload ordered by NP puts RN 12 first.
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex - 1).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = New System.Data.OleDb.OleDbCommand
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd = Nothing

            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex - 1).Value)
            Dim cmd2 As System.Data.OleDb.OleDbCommand
            cmd2 = New System.Data.OleDb.OleDbCommand
            With cmd2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd2 = Nothing

            ' The reload orders by NP, so the moved row appears at its new position.
            LoadGTitoli()

            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1(0, 0)
                Else
                    Exit Sub
                End If
            Else
                CercaRNTitolo()
            End If

            fscegli = 0
        End If
    End Sub
    ''' <summary>
    ''' Mirror of muovisu_Click: swaps NP with the row below, and the last row cannot move down.
    ''' </summary>
    Private Sub muovigiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovigiu.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then Exit Sub

        rntemp = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value

        If DataGridView1.Rows.Count > 0 Then
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            ' The current row takes the lower row's NP, and the statement after gives the lower
            ' row the current row's NP.
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex + 1).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = New System.Data.OleDb.OleDbCommand
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd = Nothing

            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex + 1).Value)
            Dim cmd2 As System.Data.OleDb.OleDbCommand
            cmd2 = New System.Data.OleDb.OleDbCommand
            With cmd2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd2 = Nothing

            LoadGTitoli()

            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1(0, 0)
                Else
                    Exit Sub
                End If
            Else
                CercaRNTitolo()
            End If

            fscegli = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends either the chosen security or every security sharing its Paniere value to the end of
    ''' the portfolio's list.
    ''' </summary>
    Private Sub aggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiungi.Click
        Dim cmd2 As System.Data.OleDb.OleDbCommand
        Dim adapter As System.Data.OleDb.OleDbDataAdapter
        Dim prg As String
        Dim Data As System.Data.DataSet

        SaveCampi()

        ' The prompt maps the whole-Paniere choice to No; a 0 result from SeiSicuro sets insersing
        ' to 0, which the If below treats as the whole-Paniere case.
        If (SeiSicuro("Aggiungere un singolo Titolo alla Lista del Portafoglio Corrente ?   Premere No per inserire un intero Paniere di Titoli ...") = 0) Then
            insersing = 0
        Else
            insersing = -1
        End If

        ' f_scegli is shown modally and leaves its choice in rntitolo; 0 means nothing was chosen
        ' and nothing is added.
        f_scegli.ShowDialog()
        If rntitolo = 0 Then Exit Sub

        If insersing = 0 Then
            cmd2 = New System.Data.OleDb.OleDbCommand
            cmd2.Connection = DBConnessione2
            cmd2.CommandType = CommandType.Text
            ' Reads the Paniere value of the chosen security, then the next query fetches every
            ' security with that same value.
            cmdsql = "SELECT Paniere, RN FROM Titoli WHERE RN=%n "
            SetParSQL(cmdsql, rntitolo)
            cmd2.CommandText = cmdsql
            adapter = New System.Data.OleDb.OleDbDataAdapter
            adapter.SelectCommand = cmd2
            Data = New DataSet
            adapter.Fill(Data)
            If Data.Tables.Item(0).Rows.Count > 0 Then
                prg = Data.Tables.Item(0).Rows.Item(0).Item(0)
            End If
            Data = Nothing
            adapter = Nothing
            cmd2 = Nothing

            cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s ORDER BY Nome "
            SetParSQL(cmdsql, ClearPercent(prg))
            cmd2 = New System.Data.OleDb.OleDbCommand
            With cmd2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
            End With

            adapter = New System.Data.OleDb.OleDbDataAdapter
            adapter.SelectCommand = cmd2
            Data = New DataSet
            adapter.Fill(Data)
            If Data.Tables.Item(0).Rows.Count > 0 Then
                Dim cmd As System.Data.OleDb.OleDbCommand
                Dim tmprowdata As System.Data.DataRow

                Dim otmp As Integer = 0
                ' The grid is reloaded after each insert, so the last row's NP is the one just
                ' added and each security gets the next number: with the last NP at 4 and three
                ' securities in the Paniere they get 5, 6 and 7; with an empty grid they get 0, 1
                ' and 2.
                For Each tmprowdata In Data.Tables.Item(0).Rows
                    otmp = otmp + 1
                    cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "
                    If DataGridView1.Rows.Count = 0 Then
                        SetParSQL(cmdsql, tmprowdata!RN, rnporttmp, 0)
                    Else
                        ' Rows are ordered by NP, so the last row holds the highest NP.
                        SetParSQL(cmdsql, tmprowdata!RN, rnporttmp, DataGridView1.Item(6, DataGridView1.Rows.Count - 1).Value + 1)
                    End If
                    cmd = New System.Data.OleDb.OleDbCommand
                    With cmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    cmd = Nothing
                    LoadGTitoli()
                Next
            End If
            Data = Nothing
            adapter = Nothing
            cmd2 = Nothing
        Else
            ' A single security is appended with NP one above the current last row, or 0 when the
            ' grid is empty.
            cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "
            If DataGridView1.Rows.Count = 0 Then
                SetParSQL(cmdsql, rntitolo, rnporttmp, 0)
            Else
                SetParSQL(cmdsql, rntitolo, rnporttmp, DataGridView1.Item(6, DataGridView1.Rows.Count - 1).Value + 1)
            End If
            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = New System.Data.OleDb.OleDbCommand
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd = Nothing
        End If

        LoadGTitoli()
        ' Selects the last row, which after the reload is the newest addition.
        DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.Rows.Count - 1)

        fscegli = 0
    End Sub

    ''' <summary>
    ''' Opens f_elimina as an MDI child of the main window, setting its listacanc text first.
    ''' </summary>
    Private Sub eliminazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminazioni.Click
        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA PORTAFOGLI"
        f_elimina.Show()
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, both gauges are recomputed from whatever the fields now hold.
    ''' </summary>
    Private Sub ButtonGeneraAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGeneraAsset.Click
        'Visualizza Form per la generazione di un Asset Allocation adeguato
        Dim f_contr As New f_genass
        f_contr.ShowDialog()
        AnalisiAssetPrevisto()
        AnalisiAssetAttuale()
    End Sub

    ''' <summary>
    ''' Loads six planned percentages from a .maa model file, one per line, in the order
    ''' ButtonSalvaAsset_Click writes them.
    ''' </summary>
    Private Sub ButtonCaricaAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCaricaAsset.Click
        'Carica Asset Allocation da un Modello salvato
        Dim titolofile As String

        Dim dlg As New OpenFileDialog
        dlg.Title = "Carica un Asset Allocation da un File Modello ..."
        dlg.InitialDirectory = path_db & "Modelli"
        dlg.AddExtension = True
        dlg.DefaultExt = "maa"
        dlg.Multiselect = False
        dlg.Filter = "File Modello Asset Allocation (*.maa)|*.maa"
        Dim risultato As DialogResult = dlg.ShowDialog(Me)
        If risultato = DialogResult.OK Then
            titolofile = dlg.FileName
            Dim reader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(titolofile)
            ' Each line fills one planned field in fixed order, and a short file leaves the
            ' remaining fields as they were; each changed value fires TextChanged and so updates
            ' the planned gauge, but nothing is stored until SaveCampi runs.
            If reader.EndOfStream = False Then t_percsicav.Text = reader.ReadLine()
            If reader.EndOfStream = False Then t_percazionari.Text = reader.ReadLine()
            If reader.EndOfStream = False Then t_percbilanciati.Text = reader.ReadLine()
            If reader.EndOfStream = False Then t_percflessibili.Text = reader.ReadLine()
            If reader.EndOfStream = False Then t_percobbligazionari.Text = reader.ReadLine()
            If reader.EndOfStream = False Then t_percliquidita.Text = reader.ReadLine()
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the six planned percentages, one per line, to a .maa model file.
    ''' </summary>
    Private Sub ButtonSalvaAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalvaAsset.Click
        'Salva Asset Allocation corrente su di un Modello
        Dim titolofile As String
        Dim contenutofile As String

        Dim dlg As New SaveFileDialog
        dlg.Title = "Salva l'Asset Allocation corrente su di un Modello ..."
        dlg.InitialDirectory = path_db & "Modelli"
        dlg.AddExtension = True
        dlg.DefaultExt = "maa"
        dlg.OverwritePrompt = True
        dlg.Filter = "File Modello Asset Allocation (*.maa)|*.maa"
        Dim risultato As DialogResult = dlg.ShowDialog(Me)
        If risultato = DialogResult.OK Then
            titolofile = dlg.FileName
            ' The old file is removed first, so the append in WriteAllText starts a new file
            ' instead of adding to the old contents.
            If My.Computer.FileSystem.FileExists(titolofile) Then Kill(titolofile)
            contenutofile = ""
            contenutofile = t_percsicav.Text & vbCrLf
            contenutofile = contenutofile & t_percazionari.Text & vbCrLf
            contenutofile = contenutofile & t_percbilanciati.Text & vbCrLf
            contenutofile = contenutofile & t_percflessibili.Text & vbCrLf
            contenutofile = contenutofile & t_percobbligazionari.Text & vbCrLf
            contenutofile = contenutofile & t_percliquidita.Text & vbCrLf
            ' Six lines, each ending in carriage return and line feed, in the order the loader
            ' reads them.
            My.Computer.FileSystem.WriteAllText(titolofile, contenutofile, True)
        End If
    End Sub

    ''' <summary>
    ''' Computes a weighted score from the six planned percentages and shows it on PBar2 and as a
    ''' band name in l_analisip.
    ''' </summary>
    Private Sub AnalisiAssetPrevisto()
        ' Any failing statement is skipped; a negative score, which PBar2 rejects, leaves the bar
        ' unchanged and matches no band below, so l_analisip keeps its previous text.
        On Error Resume Next

        Dim val1 As Single
        Dim val2 As Single
        Dim val3 As Single
        Dim val4 As Single
        Dim val5 As Single
        Dim val6 As Single
        Dim risult As Single
        Dim lungris As Integer

        val1 = 0
        val2 = 0
        val3 = 0
        val4 = 0
        val5 = 0
        val6 = 0
        risult = 0
        lungris = 0

        val1 = Val(t_percsicav.Text)       'Sicav
        val2 = Val(t_percazionari.Text)       'Azionari
        val3 = Val(t_percbilanciati.Text)       'Bilanciati
        val4 = Val(t_percflessibili.Text)       'Flessibili
        val5 = Val(t_percobbligazionari.Text)       'obbligazionari
        val6 = Val(t_percliquidita.Text)       'Liquidita

        ' Weighted sum of the six percentages: 40 in the first field and 60 in the fifth give 40 ×
        ' 5 + 60 × 0.58 = 234.8.
        risult = (val1 * 5)
        risult = risult + (val2 * 4.69)
        risult = risult + (val3 * 2.44)
        risult = risult + (val4 * 1.3)
        risult = risult + (val5 * 0.58)
        risult = risult + (val6 * 0.21)

        ' CInt rounds to the nearest integer with halves to even, so 234.8 gives 235; any score
        ' above 469 is shown as 469.
        lungris = CInt(risult)
        If lungris > 469 Then
            PBar2.Value = 469
        Else
            PBar2.Value = lungris
        End If

        ' Six bands in equal steps of 78.1666, the last one open-ended. The score 234.8 is just
        ' above 234.4998 and so is DINAMICO; 100 in the first field alone scores 500, shows as 469
        ' and is SPECULATIVO.
        If (risult >= 0 And risult < 78.1666) Then
            l_analisip.Text = "STATICO"
        Else
            If (risult >= 78.1666 And risult < 156.3332) Then
                l_analisip.Text = "PRUDENTE"
            Else
                If (risult >= 156.3332 And risult < 234.4998) Then
                    l_analisip.Text = "EQUILIBRATO"
                Else
                    If (risult >= 234.4998 And risult < 312.6664) Then
                        l_analisip.Text = "DINAMICO"
                    Else
                        If (risult >= 312.6664 And risult < 390.833) Then
                            l_analisip.Text = "AGGRESSIVO"
                        Else
                            If (risult >= 390.833) Then
                                l_analisip.Text = "SPECULATIVO"
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives the actual allocation from this portfolio's operations and latest prices, fills the
    ''' six actual boxes coloured against the planned ones, and shows the weighted score on PBar1
    ''' and in l_analisi.
    ''' </summary>
    Private Sub AnalisiAssetAttuale()
        ' Any failing statement is skipped; a null closing price, for instance, fails to convert
        ' and leaves that security's price at 0, so it adds nothing.
        On Error Resume Next

        Dim adapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim adapter As System.Data.OleDb.OleDbDataAdapter
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim cmd2 As System.Data.OleDb.OleDbCommand
        Dim DataDialog As System.Data.DataSet
        Dim DataDialog2 As System.Data.DataSet
        Dim tmprowdata As System.Data.DataRow
        Dim conta1 As Integer

        Dim val1 As Single
        Dim val2 As Single
        Dim val3 As Single
        Dim val4 As Single
        Dim val5 As Single
        Dim val6 As Single
        Dim risult As Single
        Dim lungris As Integer

        Dim somma As Single
        Dim tmpquote As Single


        val1 = 0
        val2 = 0
        val3 = 0
        val4 = 0
        val5 = 0
        val6 = 0
        risult = 0
        lungris = 0


        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' Groups this portfolio's operations by security and sums Quote, keeping only groups whose
        ' First operation has Tipo 'A' and RNOperazione 0. By position the columns are 0 quote
        ' sum, 1 security Tipo, 2 security Commento, 3 Nome and 4 security RN.
        cmd.CommandText = "SELECT Sum(Operazioni.Quote) AS SommaDiQuote, First(Titoli.Tipo) AS PrimoDiTipo, First(Titoli.Commento) AS PrimoDiCommento, First(Titoli.Nome) AS PrimoDiNome, Titoli.RN, First(Operazioni.Tipo) AS PrimoDiOperTipo, First(Operazioni.RNOperazione) AS PrimoDiRNOper FROM Titoli INNER JOIN (Portafogli INNER JOIN Operazioni ON Portafogli.RN = Operazioni.RNPortafoglio) ON Titoli.RN = Operazioni.RNTitolo WHERE (((Portafogli.RN)=" & Trim(Str(rnporttmp)) & ")) GROUP BY Titoli.RN HAVING (((First(Operazioni.Tipo))='A') AND ((First(Operazioni.RNOperazione))=0)) ORDER BY First(Titoli.Nome) "

        adapter2 = New System.Data.OleDb.OleDbDataAdapter
        adapter2.SelectCommand = cmd
        DataDialog = New DataSet
        adapter2.Fill(DataDialog)
        If DataDialog.Tables.Item(0).Rows.Count > 0 Then
            conta1 = 0


            For Each tmprowdata In DataDialog.Tables.Item(0).Rows
                somma = 0

                cmd2 = New System.Data.OleDb.OleDbCommand
                cmd2.Connection = DBConnessione2
                cmd2.CommandType = CommandType.Text
                ' Looks up the security's closing prices newest first; with no price row the value
                ' below stays 0.
                cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data DESC "
                SetParSQL(cmdsql, tmprowdata(4))
                cmd2.CommandText = cmdsql
                adapter = New System.Data.OleDb.OleDbDataAdapter
                adapter.SelectCommand = cmd2
                DataDialog2 = New DataSet
                adapter.Fill(DataDialog2)
                If DataDialog2.Tables.Item(0).Rows.Count > 0 Then
                    somma = DataDialog2.Tables.Item(0).Rows(DataDialog2.Tables.Item(0).Rows.Count - 1).Item(1)
                End If
                DataDialog2 = Nothing
                adapter = Nothing
                cmd2 = Nothing

                ' The position's value is the summed quotes times the closing price read above,
                ' e.g. 120 quotes at 25.5 give 3060.
                tmpquote = tmprowdata(0) * somma
                ' Values go into six buckets matching the six planned fields in order: Tipo
                ' beginning TITOL or equal to ETC, and MATER or COMMOD, go to the second; ETF and
                ' any Tipo beginning FOND are split by Commento's first letter, A, B, F, O or L
                ' giving the second to sixth; OBBLIG or BOND go to the fifth; VALUT goes to the
                ' first when Commento begins CRIPTO, else the sixth; FUTUR and DERIV go to the
                ' first. Blank Tipo, INDIC and anything unmatched count nowhere.
                If Trim(ChkDBNull(tmprowdata(1))) = "" Then
                Else
                    If (Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "TITOL" Or UCase(Trim(ChkDBNull(tmprowdata(1)))) = "ETC") Then
                        'Titoli
                        val2 = val2 + tmpquote
                    Else
                        ' ETF must match exactly, while fund types only need to begin with FOND;
                        ' an empty Commento or another initial leaves the value out.
                        If UCase(Trim(ChkDBNull(tmprowdata(1)))) = "ETF" Then
                            If Trim(ChkDBNull(tmprowdata(2))) <> "" Then
                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "A" Then
                                    val2 = val2 + tmpquote        'ETF Azionario
                                Else
                                    If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "B" Then
                                        val3 = val3 + tmpquote    'ETF Bilanciato
                                    Else
                                        If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "F" Then
                                            val4 = val4 + tmpquote        'ETF Flessibile
                                        Else
                                            If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "O" Then
                                                val5 = val5 + tmpquote        'ETF Obbligazionario
                                            Else
                                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "L" Then
                                                    val6 = val6 + tmpquote    'ETF Liquidita
                                                Else
                                                    'ETF Iniziale .. Non si è in grado di identificarlo!
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 4) = "FOND" Then
                                If Trim(ChkDBNull(tmprowdata(2))) <> "" Then
                                    If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "A" Then
                                        val2 = val2 + tmpquote        'Fondo Azionario
                                    Else
                                        If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "B" Then
                                            val3 = val3 + tmpquote    'Fondo Bilanciato
                                        Else
                                            If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "F" Then
                                                val4 = val4 + tmpquote        'Fondo Flessibile
                                            Else
                                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "O" Then
                                                    val5 = val5 + tmpquote    'Fondo Obbligazionari
                                                Else
                                                    If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 1) = "L" Then
                                                        val6 = val6 + tmpquote    'Fondo Liquidita
                                                    Else
                                                        'Fondo Iniziale .. Non si è in grado di identificarlo!
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 6) = "OBBLIG" Or Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 4) = "BOND" Then
                                    'Obbligazioni
                                    val5 = val5 + tmpquote
                                Else
                                    ' A VALUT security with an empty Commento is counted nowhere;
                                    ' any other non-empty Commento besides CRIPTO goes to the
                                    ' sixth bucket.
                                    If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "VALUT" Then
                                        'Valuta
                                        If Trim(ChkDBNull(tmprowdata(2))) <> "" Then
                                            If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 6) = "CRIPTO" Then
                                                val1 = val1 + tmpquote
                                            Else
                                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(2)))), 1, 5) = "FOREX" Then
                                                    val6 = val6 + tmpquote        'Forex
                                                Else
                                                    val6 = val6 + tmpquote        'Other
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' Indices are recognised but add to no bucket.
                                        If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "INDIC" Then
                                            'Indici
                                        Else
                                            If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "FUTUR" Then
                                                'Futures
                                                val1 = val1 + tmpquote
                                            Else
                                                If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "DERIV" Then
                                                    'Derivati
                                                    val1 = val1 + tmpquote
                                                Else
                                                    If Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 5) = "MATER" Or Mid(UCase(Trim(ChkDBNull(tmprowdata(1)))), 1, 6) = "COMMOD" Then
                                                        'Materie Commodities
                                                        val2 = val2 + tmpquote
                                                    Else
                                                        'Non identificato!
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                conta1 = conta1 + 1
            Next
        End If

        DataDialog = Nothing
        adapter2 = Nothing
        cmd = Nothing

        ' somma becomes one hundredth of the total, so dividing each bucket by it gives a
        ' percentage: 3000 in the second bucket and 1000 in the fifth give somma 40, hence 75.00
        ' and 25.00.
        somma = (val1 + val2 + val3 + val4 + val5 + val6) / 100

        ' With no valued holdings the total is 0, and all six actual percentages are shown as 0.00
        ' rather than dividing by zero.
        If somma <> 0 Then
            val1 = val1 / somma
            val2 = val2 / somma
            val3 = val3 / somma
            val4 = val4 / somma
            val5 = val5 / somma
            val6 = val6 / somma
        Else
            val1 = 0
            val2 = 0
            val3 = 0
            val4 = 0
            val5 = 0
            val6 = 0
            somma = 0
        End If

        t_percsicava.Text = Format(val1, "0.00")
        ' Blue marks an actual share above the planned one, red below it and black when equal; the
        ' same rule is repeated for each of the six pairs.
        If val1 > Val(t_percsicav.Text) Then
            t_percsicava.ForeColor = Color.Blue
        Else
            If val1 < Val(t_percsicav.Text) Then
                t_percsicava.ForeColor = Color.Red
            Else
                t_percsicava.ForeColor = Color.Black
            End If
        End If

        t_percazionaria.Text = Format(val2, "0.00")
        If val2 > Val(t_percazionari.Text) Then
            t_percazionaria.ForeColor = Color.Blue
        Else
            If val2 < Val(t_percazionari.Text) Then
                t_percazionaria.ForeColor = Color.Red
            Else
                t_percazionaria.ForeColor = Color.Black
            End If
        End If

        t_percbilanciatia.Text = Format(val3, "0.00")
        If val3 > Val(t_percbilanciati.Text) Then
            t_percbilanciatia.ForeColor = Color.Blue
        Else
            If val3 < Val(t_percbilanciati.Text) Then
                t_percbilanciatia.ForeColor = Color.Red
            Else
                t_percbilanciatia.ForeColor = Color.Black
            End If
        End If

        t_percflessibilia.Text = Format(val4, "0.00")
        If val4 > Val(t_percflessibili.Text) Then
            t_percflessibilia.ForeColor = Color.Blue
        Else
            If val4 < Val(t_percflessibili.Text) Then
                t_percflessibilia.ForeColor = Color.Red
            Else
                t_percflessibilia.ForeColor = Color.Black
            End If
        End If

        t_percobbligazionaria.Text = Format(val5, "0.00")
        If val5 > Val(t_percobbligazionari.Text) Then
            t_percobbligazionaria.ForeColor = Color.Blue
        Else
            If val5 < Val(t_percobbligazionari.Text) Then
                t_percobbligazionaria.ForeColor = Color.Red
            Else
                t_percobbligazionaria.ForeColor = Color.Black
            End If
        End If

        t_percliquiditaa.Text = Format(val6, "0.00")
        If val6 > Val(t_percliquidita.Text) Then
            t_percliquiditaa.ForeColor = Color.Blue
        Else
            If val6 < Val(t_percliquidita.Text) Then
                t_percliquiditaa.ForeColor = Color.Red
            Else
                t_percliquiditaa.ForeColor = Color.Black
            End If
        End If


        ' Same weights and bands as AnalisiAssetPrevisto, applied to the actual percentages. With
        ' 75 and 25 from the example above, 75 × 4.69 + 25 × 0.58 = 366.25, shown as 366 on PBar1
        ' and labelled AGGRESSIVO.
        somma = (val1 * 5)
        somma = somma + (val2 * 4.69)
        somma = somma + (val3 * 2.44)
        somma = somma + (val4 * 1.3)
        somma = somma + (val5 * 0.58)
        somma = somma + (val6 * 0.21)

        lungris = CInt(somma)
        If lungris > 469 Then
            PBar1.Value = 469
        Else
            PBar1.Value = lungris
        End If

        ' The label written here is what SaveCampi later stores in the Analisi column.
        If (somma >= 0 And somma < 78.1666) Then
            l_analisi.Text = "STATICO"
        Else
            If (somma >= 78.1666 And somma < 156.3332) Then
                l_analisi.Text = "PRUDENTE"
            Else
                If (somma >= 156.3332 And somma < 234.4998) Then
                    l_analisi.Text = "EQUILIBRATO"
                Else
                    If (somma >= 234.4998 And somma < 312.6664) Then
                        l_analisi.Text = "DINAMICO"
                    Else
                        If (somma >= 312.6664 And somma < 390.833) Then
                            l_analisi.Text = "AGGRESSIVO"
                        Else
                            If (somma >= 390.833) Then
                                l_analisi.Text = "SPECULATIVO"
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of the six planned boxes recomputes the planned gauge on every change, including
    ''' changes made in code by LoadTDati, ClearCampi and the model loader.
    ''' </summary>
    Private Sub t_percsicav_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percsicav.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    Private Sub t_percazionari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percazionari.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    Private Sub t_percbilanciati_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percbilanciati.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    Private Sub t_percflessibili_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percflessibili.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    Private Sub t_percobbligazionari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percobbligazionari.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    Private Sub t_percliquidita_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percliquidita.TextChanged
        AnalisiAssetPrevisto()
    End Sub

    ''' <summary>
    ''' Writes the portfolio's securities that have a ticker to a .lis text file named by the user,
    ''' then rebuilds the list of such files in the main window's c_EODlista.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Esporta Lista Titoli in un file Lis() compatibile con Yahoo Quote Manager

        Dim testo As String
        Dim riga As String
        Dim linea As String
        Dim linea2 As String
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim adapter As System.Data.OleDb.OleDbDataAdapter
        Dim Data As System.Data.DataSet
        Dim tmprowdata As System.Data.DataRow
        Dim ntitoli As Integer
        Dim nome As String
        Dim ticker As String

        ' Needs a loaded portfolio with at least one security in the grid.
        If DataGridView1.Rows.Count <= 0 Then Exit Sub
        If rnporttmp = 0 Then Exit Sub

        testo = ""
        ' Defaults to the portfolio name; empty input or Cancel stops here.
        testo = InputBox("Digita il Nome della nuova Lista Yahoo:" & vbCrLf & " (massimo 20 caratteri)", "Creazione di una nuova Lista Titoli ...", l_prop.Text)
        If testo = "" Then Exit Sub
        ' A typed .lis extension, in any letter case, is removed because it is added back below.
        If LCase(Microsoft.VisualBasic.Right(testo, 4)) = ".lis" Then testo = Mid(testo, 1, Len(testo) - 4)

        ' The name without extension is cut to 20 characters.
        If Len(testo) > 20 Then testo = Mid(testo, 1, 20)
        ' An existing file of the same name is deleted so the appends below start from an empty
        ' file.
        If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & testo & ".lis") Then Kill(path_db & "Liste Titoli Yahoo\" & testo & ".lis")

        cmd = New System.Data.OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' Same NP order as the grid, so the file lists securities in the order shown.
            .CommandText = "SELECT TitoliPortafoglio.NP, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.Ticker3, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RN FROM Titoli INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo WHERE (((TitoliPortafoglio.RNPortafoglio)=" & Trim(Str(rnporttmp)) & ")) ORDER BY TitoliPortafoglio.NP"
        End With
        adapter = New System.Data.OleDb.OleDbDataAdapter
        adapter.SelectCommand = cmd
        Data = New DataSet
        adapter.Fill(Data)
        If Data.Tables.Item(0).Rows.Count > 0 Then
            ntitoli = 0
            For Each tmprowdata In Data.Tables.Item(0).Rows
                ' Null names and tickers become a single space, which Trim below turns into an
                ' empty string.
                If IsDBNull(tmprowdata!Nome) Then
                    nome = " "
                Else
                    nome = tmprowdata!Nome
                End If

                If IsDBNull(tmprowdata!Ticker3) Then
                    ticker = " "
                Else
                    ticker = tmprowdata!Ticker3
                End If

                ' Rows without a ticker are skipped, and if no row has one no file is created.
                If Trim(ticker) <> "" Then
                    ' Each line is the ticker, a semicolon, and the name cut to its first 24
                    ' characters and trimmed.
                    linea = Trim(ticker) & ";" & Trim(Mid(nome, 1, 24))
                    My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & testo & ".lis", linea & vbCrLf, True)
                End If

                ntitoli = ntitoli + 1
            Next
        End If
        Data = Nothing
        adapter = Nothing
        cmd = Nothing

        ' A blank entry comes first, followed by each .lis file name found in the folder.
        frmMain.c_EODlista.Items.Clear()
        frmMain.c_EODlista.Items.Add(" ")
        For Each riga In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            linea = riga
            ' Strips the folder prefix, which assumes GetFiles returns paths that start with
            ' exactly path_db, the folder name and a backslash; the next line drops the
            ' four-character extension, so a file Mia.lis appears as Mia.
            linea2 = Mid(Trim(linea), Len(path_db & "Liste Titoli Yahoo" & "\") + 1)
            linea2 = Mid(linea2, 1, Len(Trim(linea2)) - 4)
            frmMain.c_EODlista.Items.Add(linea2)
        Next
        ' Restores the combo's text from the stored preference after its items were replaced.
        frmMain.c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli

    End Sub

    ''' <summary>
    ''' Opens the online help topic for this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Failures are ignored, so an error from ShellExecute is not reported.
        On Error Resume Next

        'Apertura manuale
        Dim hwnd As Integer = Me.Handle.ToInt32()
        Dim nomefilehelp As String = vbNullString
        Dim topicahelp As String = "https://www.help-portal.example/guida-online/creazione-e-gestione-dei-portafogli-titoli"
        Dim variabile2 As String = vbNullString
        ' The working folder is the root of the drive holding the program, e.g. a program on drive
        ' D gives D:\.
        Dim disco As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ' ShellExecute receives this form's handle, no verb and SW_SHOWNORMAL for the window
        ' state.
        ShellExecute(hwnd, nomefilehelp, topicahelp, variabile2, disco, SW_SHOWNORMAL)
    End Sub
End Class
