' Navigation and toolbar handlers for a chart form. They move the date window forward, open a web
' page for the current ticker, redraw on a timer, and run a split button that repeats the last
' property action chosen. They also save a trading flag to the database and step to the next
' security from whichever list opened the chart. The handlers share several fields: flagregen
' marks when controls are being set by code, myrntitolo holds the current record number, rntitolo
' is copied from it before other forms open, and ascan picks the source list. Every handler uses
' On Error Resume Next, so a failing step is skipped and the following steps still run.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each branch moves the end date forward by about half the chosen span, then sets the start to
    ''' the new end minus the full span, so the window keeps its length and overlaps the previous
    ''' one by half. For example, with "6 Mesi" and an end of 15 Jan, the end becomes 15 Apr and the
    ''' start 15 Oct of the year before. Text matching no branch leaves both dates unchanged, but
    ''' the chart is still repainted.
    ''' </summary>
    Private Sub ZAvanti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZAvanti.Click
        On Error Resume Next

        ' flagregen is False while both dates are rewritten and is set back to True just before
        ' the one explicit repaint. Code that checks it, such as FlagTrading_CheckStateChanged,
        ' then treats these changes as made by code.
        flagregen = False
        If combo2.Text = "1 Mese" Then
            ' "1 Mese" is the only label that advances by weeks. The end moves two weeks and the
            ' start is one month before the new end.
            t_data2.Value = DateAdd("ww", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Mesi" Then
            t_data2.Value = DateAdd("m", 1, t_data2.Value)
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Mesi" Then
            t_data2.Value = DateAdd("m", 1, t_data2.Value)
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Mesi" Then
            t_data2.Value = DateAdd("m", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Mesi" Then
            t_data2.Value = DateAdd("m", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Mesi" Then
            t_data2.Value = DateAdd("m", 3, t_data2.Value)
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf combo2.Text = "7 Mesi" Then
            t_data2.Value = DateAdd("m", 3, t_data2.Value)
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf combo2.Text = "8 Mesi" Then
            t_data2.Value = DateAdd("m", 4, t_data2.Value)
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf combo2.Text = "9 Mesi" Then
            t_data2.Value = DateAdd("m", 4, t_data2.Value)
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf combo2.Text = "10 Mesi" Then
            t_data2.Value = DateAdd("m", 5, t_data2.Value)
            t_data1.Value = DateAdd("m", -10, t_data2.Value)
        ElseIf combo2.Text = "1 Anno" Then
            ' For "1 Anno" the end moves six months and the start is one year before it, keeping
            ' the half-span step used by the other branches.
            t_data2.Value = DateAdd("m", 6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Anni" Then
            t_data2.Value = DateAdd("yyyy", 1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Anni" Then
            t_data2.Value = DateAdd("yyyy", 1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Anni" Then
            t_data2.Value = DateAdd("yyyy", 2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Anni" Then
            t_data2.Value = DateAdd("yyyy", 2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Anni" Then
            t_data2.Value = DateAdd("yyyy", 3, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf combo2.Text = "8 Anni" Then
            t_data2.Value = DateAdd("yyyy", 4, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf combo2.Text = "10 Anni" Then
            t_data2.Value = DateAdd("yyyy", 5, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf combo2.Text = "12 Anni" Then
            t_data2.Value = DateAdd("yyyy", 6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf combo2.Text = "15 Anni" Then
            t_data2.Value = DateAdd("yyyy", 7, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf combo2.Text = "20 Anni" Then
            t_data2.Value = DateAdd("yyyy", 10, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf combo2.Text = "30 Anni" Then
            t_data2.Value = DateAdd("yyyy", 15, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If
        flagregen = True
        area.Refresh()

    End Sub

    Private Sub Yahoo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Yahoo.Click
        On Error Resume Next

        Dim rethandle As Integer
        rethandle = Me.Handle.ToInt32

        Dim ritorno As Object
        ' The shared cmdsql field holds the address here: a prefix from the general preferences
        ' followed by the ticker with spaces trimmed.
        cmdsql = PreferenzeGenerali.YahooAvanzateWebPaginaTitolo & Trim(ParametriATT.Ticker3)
        ' ShellExecute opens the address with the default handler and the form's window handle as
        ' owner. The working directory is the root of the drive the program runs from: the first
        ' character of DirectoryPath plus ":\", so "D:\Apps\Prog" gives "D:\".
        ritorno = ShellExecute(rethandle, Nothing, cmdsql, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", vbNormalFocus)

    End Sub
    Private Sub CiclaRedraw_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CiclaRedraw.CheckStateChanged
        On Error Resume Next

        ' The interval is recalculated from the preference on every toggle, so a changed
        ' preference takes effect the next time the box changes. For example, 30 seconds gives
        ' 30000 ms.
        Timer1.Interval = PreferenzeGenerali.GraficoRefreshCiclicoSecondi * 1000
        If CiclaRedraw.CheckState = CheckState.Checked Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Each tick reloads the parameters of the current security before repainting, so values
    ''' changed elsewhere appear on the next redraw.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ParametriATT = ReadParTitolo(myrntitolo)
        area.Refresh()

    End Sub
    ''' <summary>
    ''' The main part of the split button repeats the action last picked from its menu. Each of
    ''' those handlers stores 1, 2 or 3 in Tag. An unset or unknown Tag falls back to the security
    ''' properties.
    ''' </summary>
    Private Sub PropButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropButton.ButtonClick
        On Error Resume Next

        Select Case PropButton.Tag
            Case 1
                ProprietaTitolo_Click(Nothing, Nothing)
            Case 2
                EditValori_Click(Nothing, Nothing)
            Case 3
                PreferenzeDeiGraficiAvanzatiToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
                ProprietaTitolo_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Stores this action and its icon on the split button, then passes the current record number
    ''' through the shared rntitolo. A properties form that already has a window is told to find
    ''' that record and brought forward; otherwise it is shown as a child of frmMain.
    ''' </summary>
    Private Sub ProprietaTitolo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ProprietaTitolo.Click
        On Error Resume Next

        PropButton.Tag = 1
        PropButton.Image = My.Resources.PropertiesHS1
        PropButton.ToolTipText = "Proprietà del Titolo"

        rntitolo = myrntitolo
        If f_titoli.IsHandleCreated Then
            f_titoli.CercaRNTitolo()
            f_titoli.Activate()
        Else
            f_titoli.MdiParent = frmMain
            f_titoli.Show()
        End If

    End Sub
    Private Sub AnnotazioniTrading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new note editor is built on every call and shown modally once rntitolo holds the
        ' current record number.
        Dim dlg_note As New f_editnote

        On Error Resume Next

        PropButton.Tag = 1
        PropButton.Image = My.Resources.CommentHS
        PropButton.ToolTipText = "Edita le Annotazioni per il Trading del Titolo"

        rntitolo = myrntitolo
        dlg_note.ShowDialog()


    End Sub

    ''' <summary>
    ''' Same pattern as ProprietaTitolo_Click, for the value grid. An open grid reloads its data for
    ''' rntitolo and is activated; a closed one is opened as an MDI child.
    ''' </summary>
    Private Sub EditValori_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditValori.Click
        On Error Resume Next

        PropButton.Tag = 2
        PropButton.Image = My.Resources.EditTableHS
        PropButton.ToolTipText = "Edita i Valori del Titolo"

        rntitolo = myrntitolo
        If f_griddati.IsHandleCreated Then
            f_griddati.LoadGrTitoli()
            f_griddati.Activate()
        Else
            f_griddati.MdiParent = frmMain
            f_griddati.Show()
        End If


    End Sub
    ''' <summary>
    ''' ftipoprefer is set to 4 before the modal options dialog opens. After the dialog closes, the
    ''' point size from the general chart preferences is copied into GraficoAvanzato and the chart
    ''' repainted, so a change made in the dialog shows at once.
    ''' </summary>
    Private Sub PreferenzeDeiGraficiAvanzatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Click
        Dim dlg_opt As New f_opzioni

        On Error Resume Next

        PropButton.Tag = 3
        PropButton.Image = My.Resources.Taskp
        PropButton.ToolTipText = "Apri le Preferenze dei Grafici Avanzati"

        ftipoprefer = 4
        dlg_opt.ShowDialog()
        GraficoAvanzato.EntitaDimPoint = PreferenzeGenerali.GraficoTitoli.EntitaDimPoint
        area.Refresh()

    End Sub
    Private Sub FlagTrading_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagTrading.CheckStateChanged
        Dim cmd As OleDb.OleDbCommand = Nothing

        On Error Resume Next

        ' When flagregen is False the box is being set by code, as in Successivo_Click, and
        ' nothing is written back.
        If flagregen = False Then Exit Sub
        If FlagTrading.CheckState = CheckState.Checked Then
            ' The flag is stored as -1 for checked and 0 for unchecked, the integer values of
            ' Visual Basic True and False.
            ParametriATT.FlagTrading = -1
        Else
            ParametriATT.FlagTrading = 0
        End If
        ' SetParSQL fills the %b placeholder with the flag and %n with the record number before
        ' the command runs on DBConnessione2.
        cmdsql = "UPDATE Titoli SET FlagTrading=%b WHERE RN=%n "
        SetParSQL(cmdsql, ParametriATT.FlagTrading, myrntitolo)

        cmd = New OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing
        ' Clearing fscegli changes Successivo_Click: from then on it walks the tree only if
        ' GeneraleNoAggiornamentoAlberoTitoli is nonzero.
        fscegli = False

    End Sub
    ''' <summary>
    ''' ascan chooses where the next security comes from: 1 is the scan grid, 2 the alarm grid, 3 to
    ''' 5 the grids held by handlerTab, handlerAnap and handlerObblig, and 0 the tree in f_scegli.
    ''' Each grid keeps the record number in its own fixed column (11, 9, 20, 13, 20). The chart
    ''' reloads only when a new, nonzero record number is found.
    ''' </summary>
    Private Sub Successivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Successivo.Click
        On Error Resume Next

        Dim index_riga As Integer
        Dim index_root As Integer
        Dim index_padre As Integer
        Dim index_child As Integer
        Dim index_root2 As Integer

        Dim myrnold As Long

        ' These two values are cleared on every call, even when there is no next row and the chart
        ' stays on the same security.
        fileportdema = ""
        NumOpeDEMA = 0

        ' The previous record number is kept so that the reload below runs only when the move
        ' actually happened.
        myrnold = myrntitolo
        If ascan <> 0 Then
            If ascan = 1 Then
                If CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex <> CType(handlerScan, f_scan).DataGridView1.Rows.GetLastRow(DataGridViewElementStates.Visible) Then
                    ' GetNextRow skips rows that are not visible, so hidden rows are passed
                    ' over.
                    index_riga = CType(handlerScan, f_scan).DataGridView1.Rows.GetNextRow(CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex, DataGridViewElementStates.Visible)
                    ' Setting CurrentCell also moves the selection in the source grid, so the list
                    ' stays on the same row as the chart.
                    CType(handlerScan, f_scan).DataGridView1.CurrentCell = CType(handlerScan, f_scan).DataGridView1.Item(0, index_riga)
                    myrntitolo = CType(handlerScan, f_scan).DataGridView1.Item(11, CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 2 Then
                ' Unlike the scan grid, this grid steps by row index, so hidden rows are counted.
                ' With 10 rows and the current row at 9, nothing moves and the chart stays put.
                If f_gridalarm.DataGridView1.CurrentCell.RowIndex <> f_gridalarm.DataGridView1.Rows.Count - 1 Then
                    index_riga = f_gridalarm.DataGridView1.CurrentCell.RowIndex + 1
                    f_gridalarm.DataGridView1.CurrentCell = f_gridalarm.DataGridView1.Item(0, index_riga)
                    myrntitolo = f_gridalarm.DataGridView1.Item(9, f_gridalarm.DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 3 Then
                If CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex <> CType(handlerTab, f_segf).DataGridView1.Rows.Count - 1 Then
                    index_riga = CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerTab, f_segf).DataGridView1.CurrentCell = CType(handlerTab, f_segf).DataGridView1.Item(0, index_riga)
                    myrntitolo = CType(handlerTab, f_segf).DataGridView1.Item(20, CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 4 Then
                If CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex <> CType(handlerAnap, f_anap).DataGridView1.Rows.Count - 1 Then
                    index_riga = CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerAnap, f_anap).DataGridView1.CurrentCell = CType(handlerAnap, f_anap).DataGridView1.Item(0, index_riga)
                    myrntitolo = CType(handlerAnap, f_anap).DataGridView1.Item(13, CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 5 Then
                If CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex <> CType(handlerObblig, f_obblig).DataGridView1.Rows.Count - 1 Then
                    index_riga = CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerObblig, f_obblig).DataGridView1.CurrentCell = CType(handlerObblig, f_obblig).DataGridView1.Item(0, index_riga)
                    myrntitolo = CType(handlerObblig, f_obblig).DataGridView1.Item(20, CType(handlerObblig, f_obblig).DataGridView1.CurrentCell.RowIndex).Value
                End If
            End If

        Else
            ' Mono gives no SelectedNode while the hidden f_scegli has no window handle (the dialog's end drops it).
            Call f_scegli.tree.Handle.ToInt32()
            ' This condition reduces to fscegli being True or the preference being nonzero.
            If fscegli Or (Not fscegli And PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli <> 0) Then
                ' index_node is the position of the current security among its siblings. With 5
                ' siblings and index_node at 4, 5 <= 4 is false and the walk stops, so it never
                ' crosses into the next parent group.
                If index_node + 1 <= f_scegli.tree.SelectedNode.Parent.Nodes.Count - 1 Then
                    ' For levels 1 to 5, the path from the root is rebuilt from the indexes of the
                    ' selected node's ancestors, then the sibling at index_node + 1 is taken.
                    ' SelectedNode itself is not moved, only index_node advances, so repeated
                    ' clicks walk through the siblings of the node first selected. Level 0 matches
                    ' no branch.
                    If f_scegli.tree.SelectedNode.Level = 1 Then
                        ' The node's Tag holds the record number of the security.
                        myrntitolo = f_scegli.tree.Nodes(index_parent).Nodes(index_node + 1).Tag
                        index_node = f_scegli.tree.Nodes(index_parent).Nodes(index_node + 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 2 Then
                        index_root = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        index_padre = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_node + 1).Tag
                        index_node = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_node + 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 3 Then
                        index_root = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        index_padre = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        index_child = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_node + 1).Tag
                        index_node = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_node + 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 4 Then
                        index_root = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                        index_padre = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        index_child = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        index_root2 = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_root2).Nodes(index_node + 1).Tag
                        index_node = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_root2).Nodes(index_node + 1).Index
                    ElseIf f_scegli.tree.SelectedNode.Level = 5 Then
                        index_root = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Parent.Index
                        index_padre = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                        index_child = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                        index_root2 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                        Dim index_root3 As Integer = f_scegli.tree.SelectedNode.Parent.Index
                        myrntitolo = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_root2).Nodes(index_root3).Nodes(index_node + 1).Tag
                        index_node = f_scegli.tree.Nodes(index_root).Nodes(index_padre).Nodes(index_child).Nodes(index_root2).Nodes(index_root3).Nodes(index_node + 1).Index
                    End If
                End If
            End If
        End If

        ' Nothing is reloaded when no move happened (same number) or the number read is 0.
        If myrntitolo <> 0 And Not myrntitolo = myrnold Then

            ' flagregen is False while FlagTrading.Checked is set, so its handler does not write
            ' the loaded value back to the database.
            flagregen = False
            ParametriATT = ReadParTitolo(myrntitolo)
            If ParametriATT.FlagTrading <> 0 Then
                FlagTrading.Checked = True
            Else
                FlagTrading.Checked = False
            End If
            ' The window title shows the name followed by the basket in square brackets.
            Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
            ' With the default-model box checked, the security's own TS preference and chart model
            ' are applied. If combo4 already shows that model, assigning it would change nothing,
            ' so the chart is repainted here instead. Otherwise only the new text is assigned and
            ' no explicit repaint is made here.
            If ch_modpredefinito.Checked Then
                combo1.Text = ParametriATT.PreferenzaTS
                ' flagregen is set back to True before combo4 is touched, so code that checks it
                ' during that change treats the change as a normal one.
                flagregen = True
                If combo4.Text = ParametriATT.ModelloGrafico30 Then
                    area.Refresh()
                Else
                    combo4.Text = ParametriATT.ModelloGrafico30
                End If

            Else
                ' Without the default model, the current combo settings are kept and the chart is
                ' simply redrawn for the new security.
                flagregen = True
                area.Refresh()
            End If
        End If

    End Sub

End Class
