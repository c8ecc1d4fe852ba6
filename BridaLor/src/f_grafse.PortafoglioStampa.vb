' Serves the chart form's toolbar. It steps back to the previous security in whichever list the
' user came from and reloads the chart for it. It adds or removes the current security in the open
' portfolio, arms a buy/sell pick on the chart, and saves the chart as an image. The two split
' buttons, PortButton and ExportButton, store the last chosen menu item in Tag (1, 2 or 3), and
' their main click runs that item again. The handlers share form state: myrntitolo (current
' security number), rnportafoglio, ParametriATT, fscegli and index_node. Every handler runs under
' On Error Resume Next, so a failing statement is skipped rather than raised.
Imports System.Math
Imports System.IO
Imports Ionic.Zip

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    'DICHIARAZIONI GENERALI

    'MODULO PARAMETRI GRAFICO
    'MODULO GESTIONE TITOLI PRECEDENTE E SUCCESSIVO
    'VARIE DI SERVIZIO


    'GESTIONE TITOLI DAL TREEVIEW
    Private Sub Precedente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Precedente.Click
        ' With Resume Next, a missing CurrentCell or tree node skips only the failing statement.
        ' If the read into myrntitolo fails, it keeps its old value, and the check before
        ' reloading then finds no change.
        On Error Resume Next
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim iB As Integer
        Dim iC As Integer
        Dim l2 As Long
        ' These two values are reset on every click, even when there is no previous security to
        ' move to.
        fileportdema = ""
        NumOpeDEMA = 0
        ' l2 keeps the security shown on entry, so the parameters are reloaded and the chart
        ' redrawn only when the selection really changed.
        l2 = myrntitolo
        ' ascan tells which list the user came from. Values 1 to 5 are grids, and each grid keeps
        ' the security number in its own column (11, 9, 20, 13 and 20). Zero means the f_scegli
        ' tree. Any other nonzero value changes nothing.
        If ascan <> 0 Then
            If ascan = 1 Then
                ' Row 0 has no previous row, so the first row stays selected and myrntitolo is
                ' unchanged.
                If CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    ' Only this grid skips rows that are not visible; the others simply take the
                    ' row index minus 1.
                    i = CType(handlerScan, f_scan).DataGridView1.Rows.GetPreviousRow(CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex, DataGridViewElementStates.Visible)
                    CType(handlerScan, f_scan).DataGridView1.CurrentCell = CType(handlerScan, f_scan).DataGridView1(0, i)
                    ' In the scan grid the security number sits in column 11 of the newly selected
                    ' row.
                    myrntitolo = CType(handlerScan, f_scan).DataGridView1.Item(11, CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 2 Then
                ' In the alarm grid the security number is read from column 9.
                If f_gridalarm.DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = f_gridalarm.DataGridView1.CurrentCell.RowIndex - 1
                    f_gridalarm.DataGridView1.CurrentCell = f_gridalarm.DataGridView1(0, i)
                    myrntitolo = f_gridalarm.DataGridView1.Item(9, f_gridalarm.DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 3 Then
                ' Here, and in the obligations grid below, the security number is in column 20. In
                ' the anap grid it is in column 13.
                If CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex - 1
                    CType(handlerTab, f_segf).DataGridView1.CurrentCell = CType(handlerTab, f_segf).DataGridView1(0, i)
                    myrntitolo = CType(handlerTab, f_segf).DataGridView1.Item(20, CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 4 Then
                If CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex - 1
                    CType(handlerAnap, f_anap).DataGridView1.CurrentCell = CType(handlerAnap, f_anap).DataGridView1(0, i)
                    myrntitolo = CType(handlerAnap, f_anap).DataGridView1.Item(13, CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 5 Then
                If CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex - 1
                    CType(handlerObblig, f_obblig).DataGridView1.CurrentCell = CType(handlerObblig, f_obblig).DataGridView1(0, i)
                    myrntitolo = CType(handlerObblig, f_obblig).DataGridView1.Item(20, CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex).Value
                End If
            End If
        Else
            ' Mono gives no SelectedNode while the hidden f_scegli has no window handle (the dialog's end drops it).
            Call f_scegli.tree.Handle.ToInt32()
            ' The condition reduces to fscegli being true or the preference being nonzero. Adding
            ' or removing a portfolio entry clears fscegli, so from then on the tree is used only
            ' when the preference is set.
            If fscegli Or (Not fscegli And PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli <> 0) Then
                ' index_node is the current security's position among its siblings. At 0 there is
                ' no earlier sibling and nothing happens.
                If index_node - 1 >= 0 Then
                    ' SelectedNode is never moved, only index_node is. Its ancestors give the
                    ' path, and the sibling at index_node - 1 under the same parent supplies the
                    ' new Tag. Example at level 2: the path is Nodes(1).Nodes(3) and index_node is
                    ' 5, so the code reads Nodes(1).Nodes(3).Nodes(4).Tag and sets index_node to
                    ' 4.
                    If f_scegli.tree.SelectedNode.Level = 1 Then 'Caso TreeView a 1 livello (Tutti i Titoli)
                        myrntitolo = f_scegli.tree.Nodes.Item(index_parent).Nodes.Item(index_node - 1).Tag
                        index_node = f_scegli.tree.Nodes.Item(index_parent).Nodes.Item(index_node - 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 2 Then '2 Livelli: Tipo Titolo --> Titolo
                        ' i2 is the top-level node and i3 the parent of the leaf. At deeper
                        ' levels, i4, iB and iC extend the same path one step each.
                        i2 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        i3 = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(index_node - 1).Tag
                        index_node = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(index_node - 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 3 Then '3 Livelli: Tipo Titolo --> Gruppo merceologico --> Titolo
                        i2 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        i3 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        i4 = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(index_node - 1).Tag
                        index_node = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(index_node - 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 4 Then '4 Livelli: Tipo Titolo --> Gruppo merceologico --> Sottogruppo --> Titolo
                        i2 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                        i3 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        i4 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        iB = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(iB).Nodes.Item(index_node - 1).Tag
                        index_node = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(iB).Nodes.Item(index_node - 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 5 Then '5 Livelli: Tipo Titolo --> Classifica --> Sottogruppo --> Gruppo --> Sottogruppo --> Titolo
                        i2 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Parent.Index
                        i3 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                        i4 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        iB = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        iC = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(iB).Nodes.Item(iC).Nodes.Item(index_node - 1).Tag
                        index_node = f_scegli.tree.Nodes.Item(i2).Nodes.Item(i3).Nodes.Item(i4).Nodes.Item(iB).Nodes.Item(iC).Nodes.Item(index_node - 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 6 Then '6 Livelli: Paniere --> Tipo Titolo --> Classifica --> Sottogruppo --> Gruppo --> Sottogruppo --> Titolo
                    ElseIf f_scegli.tree.SelectedNode.Level = 7 Then '7 Livelli:Categoria --> Paniere --> Tipo Titolo --> Classifica --> Sottogruppo --> Gruppo --> Sottogruppo --> Titolo
                    End If
                End If
            End If
        End If

        ' A zero number means nothing was found. An unchanged number means there was no move.
        ' Either way the chart is left as it is.
        If myrntitolo <> 0 And myrntitolo <> l2 Then

            ' flagregen stays False while the new parameters are read, and is set True just before
            ' the chart is redrawn or combo4 is changed.
            flagregen = False
            'Lettura Parametri Titolo
            ParametriATT = ReadParTitolo(myrntitolo)

            If ParametriATT.FlagTrading <> 0 Then
                FlagTrading.Checked = True
            Else
                FlagTrading.Checked = False
            End If
            ' The title becomes the name followed by two spaces and the basket in brackets, e.g.
            ' "Name  [Basket]".
            Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"

            ' When the default-model box is checked, the security's preferred timeframe and chart
            ' model are applied. If combo4 already shows that model, the text would not change, so
            ' area is refreshed directly. Otherwise only combo4.Text is set here.
            If ch_modpredefinito.Checked = True Then
                combo1.Text = ParametriATT.PreferenzaTS
                flagregen = True
                If combo4.Text = ParametriATT.ModelloGrafico30 Then
                    area.Refresh()
                Else
                    combo4.Text = ParametriATT.ModelloGrafico30
                End If
            Else
                flagregen = True
                area.Refresh()
            End If

        End If
    End Sub

    Private Sub AggiungiAlPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiAlPort.Click
        On Error Resume Next
        ' Tag 1 makes PortButton's main click repeat this add.
        PortButton.Tag = 1
        PortButton.Image = My.Resources.MoveToFolderHS
        PortButton.ToolTipText = "Aggiungi il Titolo corrente al Portafoglio attivo"
        ' rnportafoglio = 0 means no portfolio is open.
        If rnportafoglio <> 0 Then
            Dim da1 As OleDb.OleDbDataAdapter
            Dim cmd1 As OleDb.OleDbCommand
            Dim ds2 As DataSet
            Dim n2 As Integer
            cmd1 = New OleDb.OleDbCommand
            cmd1.Connection = DBConnessione2
            cmd1.CommandType = CommandType.Text
            'Calcolo NP
            cmdsql = "SELECT TOP 1 NP FROM TitoliPortafoglio WHERE RNPortafoglio=%n ORDER BY NP DESC"
            ' cmdsql holds %n markers, and SetParSQL receives the values for them in order of
            ' appearance.
            SetParSQL(cmdsql, rnportafoglio)
            cmd1.CommandText = cmdsql
            da1 = New OleDb.OleDbDataAdapter
            da1.SelectCommand = cmd1
            ds2 = New DataSet
            da1.Fill(ds2)
            If ds2.Tables(0).Rows.Count > 0 Then
                n2 = ds2.Tables(0).Rows(0).Item(0)
            End If
            ds2 = Nothing
            da1 = Nothing
            cmd1 = Nothing
            cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "
            SetParSQL(cmdsql, myrntitolo, rnportafoglio, n2 + 1)
            cmd1 = New OleDb.OleDbCommand
            With cmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' Clearing Err here means the check below sees only an error from the INSERT, not
                ' one silently skipped earlier, e.g. in the NP query.
                Err.Clear()
                .ExecuteNonQuery()
            End With
            cmd1 = Nothing
            ' On failure the message is shown and the method exits before fscegli is cleared.
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Critical, PGLABEL)
                Exit Sub
            End If
            ' Clearing fscegli changes how Precedente_Click decides whether to walk the tree.
            fscegli = 0
            MsgBox("L'inserimento del Titolo corrente nel Portafoglio attivo è avvenuto con successo.", MsgBoxStyle.OkOnly)
        Else
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
        End If
    End Sub

    Private Sub RimuoviDalPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RimuoviDalPort.Click
        On Error Resume Next
        ' Tag 2 makes PortButton's main click repeat this removal.
        PortButton.Tag = 2
        PortButton.Image = My.Resources.DeleteFolderHS
        PortButton.ToolTipText = "Rimuovi il Titolo corrente dal Portafoglio attivo"
        If rnportafoglio <> 0 Then
            ' The row is deleted only when SeiSicuroNo returns True.
            If SeiSicuroNo("Vuoi rimuovere il Titolo corrente dal Portafoglio attivo ?") Then
                Dim cmd1 As OleDb.OleDbCommand
                ' Every row for this security in the active portfolio is removed. The NP values of
                ' the other rows are not renumbered, so gaps stay, and the next add still takes
                ' the highest NP + 1.
                cmdsql = "DELETE FROM TitoliPortafoglio WHERE RNPortafoglio=%n AND RNTitolo=%n "
                SetParSQL(cmdsql, rnportafoglio, myrntitolo)
                cmd1 = New OleDb.OleDbCommand
                With cmd1
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    ' Err is cleared so that the check below reflects only the DELETE.
                    Err.Clear()
                    .ExecuteNonQuery()
                End With
                cmd1 = Nothing
                If Err.Number <> 0 Then
                    MsgBox(Err.Description, MsgBoxStyle.Critical, PGLABEL)
                    Exit Sub
                End If
                fscegli = 0
                MsgBox("La rimozione del Titolo corrente dal Portafoglio attivo è avvenuta con successo.", MsgBoxStyle.OkOnly)
            Else
                Exit Sub
            End If
        Else
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
        End If
    End Sub

    Private Sub PortButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortButton.ButtonClick
        On Error Resume Next
        ' The Tag is set by the three menu handlers. Before any of them has run, or for any other
        ' value, Case Else performs an add.
        Select Case PortButton.Tag
            Case 1 'Aggiungi al Portafoglio
                AggiungiAlPort_Click(Nothing, Nothing)
            Case 2 'Rimuovi dal Portafoglio
                RimuoviDalPort_Click(Nothing, Nothing)
            Case 3 'Operazione Buy/Sell
                OperazioneBuySell_Click(Nothing, Nothing)
            Case Else
                AggiungiAlPort_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub OperazioneBuySell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperazioneBuySell.Click
        On Error Resume Next
        ' Tag 3 makes PortButton's main click repeat this action.
        PortButton.Tag = 3
        PortButton.Image = My.Resources.PageUpHS
        PortButton.ToolTipText = "Crea una nuova Operazione Buy/Sell sul Titolo"
        ' No operation is created in this method: it sets dragtip to 27 and the tooltip asks the
        ' user to click a point on area.
        dragtip = 27
        Dim tip As ToolTip = GetAreaHintTip()
        ' AutoPopDelay is in milliseconds, so the balloon hides after one second.
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Nuova Operazione di Acquisto/Vendita:"
        tip.IsBalloon = True
        ' Without this preference no hint is shown, but dragtip is still set.
        If PreferenzeGenerali.GraficoToolTip Then
            tip.SetToolTip(area, "Cliccare il punto per selezionare Data e Valore")
        End If
    End Sub

    Private Sub SaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveImage.Click
        On Error Resume Next
        ' Tag 1 makes ExportButton's main click repeat the save.
        ExportButton.Tag = 1
        ExportButton.Image = My.Resources.saveHS
        ExportButton.ToolTipText = "Salva il Grafico su File Immagine"
        Dim fileimm As String
        Dim nomeboot As String = ""
        ' The suggested file name starts with Ticker1, falls back to Ticker3, and is empty when
        ' both are blank.
        If Trim(ParametriATT.Ticker1) <> "" Then
            nomeboot = Trim(ParametriATT.Ticker1)
        Else
            If Trim(ParametriATT.Ticker3) <> "" Then
                nomeboot = Trim(ParametriATT.Ticker3)
            End If
        End If
        ' The suffix encodes the period chosen in combo2: months give _NM and years give _NA.
        ' Example: Ticker1 "ABC" with "2 Anni" gives "ABC_2A", and a blank ticker gives "_2A". A
        ' period not listed leaves fileimm unassigned.
        If combo2.Text = "1 Mese" Then
            fileimm = Trim(nomeboot & "_1M")
        ElseIf combo2.Text = "2 Mesi" Then
            fileimm = Trim(nomeboot & "_2M")
        ElseIf combo2.Text = "3 Mesi" Then
            fileimm = Trim(nomeboot & "_3M")
        ElseIf combo2.Text = "4 Mesi" Then
            fileimm = Trim(nomeboot & "_4M")
        ElseIf combo2.Text = "5 Mesi" Then
            fileimm = Trim(nomeboot & "_5M")
        ElseIf combo2.Text = "6 Mesi" Then
            fileimm = Trim(nomeboot & "_6M")
        ElseIf combo2.Text = "7 Mesi" Then
            fileimm = Trim(nomeboot & "_7M")
        ElseIf combo2.Text = "8 Mesi" Then
            fileimm = Trim(nomeboot & "_8M")
        ElseIf combo2.Text = "9 Mesi" Then
            fileimm = Trim(nomeboot & "_9M")
        ElseIf combo2.Text = "10 Mesi" Then
            fileimm = Trim(nomeboot & "_10M")
        ElseIf combo2.Text = "1 Anno" Then
            fileimm = Trim(nomeboot & "_1A")
        ElseIf combo2.Text = "2 Anni" Then
            fileimm = Trim(nomeboot & "_2A")
        ElseIf combo2.Text = "3 Anni" Then
            fileimm = Trim(nomeboot & "_3A")
        ElseIf combo2.Text = "4 Anni" Then
            fileimm = Trim(nomeboot & "_4A")
        ElseIf combo2.Text = "5 Anni" Then
            fileimm = Trim(nomeboot & "_5A")
        ElseIf combo2.Text = "6 Anni" Then
            fileimm = Trim(nomeboot & "_6A")
        ElseIf combo2.Text = "8 Anni" Then
            fileimm = Trim(nomeboot & "_8A")
        ElseIf combo2.Text = "10 Anni" Then
            fileimm = Trim(nomeboot & "_10A")
        ElseIf combo2.Text = "12 Anni" Then
            fileimm = Trim(nomeboot & "_12A")
        ElseIf combo2.Text = "15 Anni" Then
            fileimm = Trim(nomeboot & "_15A")
        ElseIf combo2.Text = "20 Anni" Then
            fileimm = Trim(nomeboot & "_20A")
        ElseIf combo2.Text = "30 Anni" Then
            fileimm = Trim(nomeboot & "_30A")
        End If
        Dim filt As New SaveFileDialog
        filt.Title = "Salva l'Immagine del Grafico su file Bitmap ..."
        ' path_db is prefixed directly, so it must already end with a separator.
        filt.InitialDirectory = path_db & "Export\Bitmap\"
        filt.AddExtension = True
        filt.DefaultExt = "jpg"
        filt.OverwritePrompt = True
        ' The filter order 1 to 4 matches the FilterIndex branches below. The format is picked by
        ' the filter, not by the typed extension. Example: "x.png" saved with the JPEG filter
        ' holds JPEG data.
        filt.Filter = "File Compatibile JPEG (*.jpg)|*.jpg|CompuServe Graphics Interchange (*.gif)|*.gif|Bitmap per Windows (*.bmp)|*.bmp|PNG per Windows (*.png)|*.png"
        filt.FileName = fileimm
        If filt.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim pla As String = filt.FileName
            ' libgdiplus opens the file itself, without MONO_IOMAP: the path takes the system's separator.
            pla = pla.Replace("\"c, IO.Path.DirectorySeparatorChar)
            ' The dialog already asked before overwriting, so any existing file is deleted before
            ' saving.
            If My.Computer.FileSystem.FileExists(pla) Then
                Kill(pla)
            End If
            ' The bitmap matches the size of area, and DrawToBitmap renders the chart as it is
            ' currently drawn.
            Dim Bmp As New Bitmap(area.Width, area.Height)
            area.DrawToBitmap(Bmp, area.ClientRectangle)
            If filt.FilterIndex = 1 Then
                Bmp.Save(pla, Imaging.ImageFormat.Jpeg)
            ElseIf filt.FilterIndex = 2 Then
                Bmp.Save(pla, Imaging.ImageFormat.Gif)
            ElseIf filt.FilterIndex = 3 Then
                Bmp.Save(pla, Imaging.ImageFormat.Bmp)
            ElseIf filt.FilterIndex = 4 Then
                Bmp.Save(pla, Imaging.ImageFormat.Png)
            End If
            ' Because of Resume Next, the bitmap is disposed even when Save fails.
            Bmp.Dispose()
        End If
    End Sub

    Private Sub ExportButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.ButtonClick
        On Error Resume Next
        ' Tag 2 exits without any action. Case Else, which includes an unset Tag, saves the image.
        Select Case ExportButton.Tag
            Case 1 'Salva immagine su File JPG
                SaveImage_Click(Nothing, Nothing)
            Case 2 'Stampa
                Exit Sub
            Case 3 'Esporta dati su Excel
                ExportGrafico_Click(Nothing, Nothing)
            Case Else
                SaveImage_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub PrintGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintGrafico.Click
        On Error Resume Next
        ' This handler only changes the split button's image and tooltip and sets Tag 2, which
        ' makes ExportButton_ButtonClick exit at once.
        ExportButton.Tag = 2
        ExportButton.Image = My.Resources.PrintHS
        ExportButton.ToolTipText = "Stampa il Grafico"
    End Sub

End Class
