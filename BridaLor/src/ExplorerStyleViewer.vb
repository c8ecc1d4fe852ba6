' Lists the sub-folders of a configured root folder, shows the files of the chosen sub-folder in a
' FileListView, and imports the selected rows into the Titoli and Valori tables. Load and the
' folder-changing handlers fill ListaCartelle from preferenzegenerali.MetastockCartellaPrincipale
' and write the chosen relative folder into preferenzegenerali.MetastockCartellaTitoli, which
' OK_Button_Click later reads to build file paths and to pick a category. The field itrovato is
' shared by both search pairs: the first-search handlers restart at row 0, the next-search
' handlers continue after the remembered row, and editing either text box resets it. When
' fscegliMS is 2, OK only hands back the second column of the first selected row in tkscegliMS.
' Otherwise OK inserts or updates each selected title and, depending on the preferences, its price
' rows, then closes with the last title's RN left in rntitolo.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Collections

Public Class ExplorerStyleViewer
    Inherits Form

    ''' <summary>
    ''' Shows in flvFiles the files of the selected node's FullPath, which TreeView builds by
    ''' joining the texts of the node and its ancestors with the tree's PathSeparator.
    ''' </summary>
    Public Sub DirectoryTreeViewOnAfterSelect(ByVal obj As [Object], _
                                              ByVal tvea As TreeViewEventArgs)
        flvFiles.ShowFiles(tvea.Node.FullPath)
    End Sub


    Private dtvwDirectory As DirectoryTreeView
    Private flvFiles As FileListView
    ''' <summary>
    ''' The view item that is checked now; MenuOnViewSelect unchecks it before replacing it, so Load
    ''' must set it (to Details) before any view click.
    ''' </summary>
    Private mivChecked As MenuItemView
    ''' <summary>
    ''' Row index of the last search match; the next-search handlers start at itrovato + 1, so after
    ''' a reset to 0 they start at row 1 and never revisit row 0.
    ''' </summary>
    Dim itrovato As Integer

    Private Sub ExplorerStyleViewer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any failing statement below is skipped and the next one runs, so a root folder that
        ' cannot be listed does not stop the form from opening.
        On Error Resume Next
        Dim ms As Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim I As Integer

        ' Starts at 0 so that closing without an import reports no title; only a completed OK
        ' import sets it to a row number.
        rntitolo = 0
        ' Create the FileListView control and add to form
        flvFiles = New FileListView
        Me.Controls.Add(flvFiles)
        ' The list is placed by fixed offsets and sized from the form; ExplorerStyleViewer_Resize
        ' repeats the same two formulas, so change both places together. A 900 x 600 form gives a
        ' list 564 wide and 442 high.
        flvFiles.Dock = DockStyle.None
        flvFiles.Top = 72
        flvFiles.Left = 308
        flvFiles.Height = Me.Height - 158
        flvFiles.Width = Me.Width - 336


        ' Create menu items and submenu items
        Dim iitem As Integer
        Dim mnuView As ToolStripMenuItem

        mnuView = New ToolStripMenuItem("&Visualizza")
        MenuStrip1.Items.Add(mnuView)

        ' The two arrays are parallel: the text at index i labels the view at index i, and the
        ' loop below expects exactly four entries in each.
        Dim astrMenuText() As String = {"Icone &Grandi", "Icone &Piccole", "&Lista", "&Dettagli"}
        Dim aview() As View = {View.LargeIcon, View.SmallIcon, View.List, View.Details}
        Dim mivView As MenuItemView
        Dim handler As EventHandler = AddressOf MenuOnViewSelect

        For iitem = 0 To 3
            mivView = New MenuItemView
            mivView.Text = astrMenuText(iitem)
            mivView.View = aview(iitem)
            mivView.Checked = False
            AddHandler mivView.Click, handler

            ' Index 3 is Details, which starts checked, sets the list's first view and gives
            ' mivChecked the value MenuOnViewSelect needs.
            If iitem = 3 Then
                mivChecked = mivView
                mivChecked.Checked = True
                flvFiles.View = mivChecked.View
            End If

            mnuView.DropDownItems.Add(mivView)
        Next

        t_pathms.Text = preferenzegenerali.MetastockCartellaPrincipale
        ' SearchAllSubDirectories also returns nested folders, each as a full path, so the list
        ' can hold entries such as "ETF\Sub" as well as "ETF".
        ms = My.Computer.FileSystem.GetDirectories(preferenzegenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
        ListaCartelle.Items.Clear()
        For I = 0 To ms.Count - 1
            ' Mid from Len(root) + 2 drops the root and its separator: with root "D:\MS",
            ' "D:\MS\ETF" starts its tail at character 7 and gives "ETF". The root must not end
            ' with a separator; with "D:\MS\" the first letter of each name would be lost.
            ListaCartelle.Items.Add(Mid(ms.Item(I), Len(preferenzegenerali.MetastockCartellaPrincipale) + 2))
        Next
        ms = Nothing
        If ListaCartelle.Items.Count > 0 Then
            ' A stored titles folder is looked up by trimmed, case-sensitive comparison; selecting
            ' it raises ListaCartelle_SelectedIndexChanged, which shows its files and stores the
            ' name again. If no entry matches, nothing is selected and no files are shown.
            If Trim(preferenzegenerali.MetastockCartellaTitoli) <> "" Then
                For I = 0 To ListaCartelle.Items.Count - 1
                    If Trim(ListaCartelle.Items(I).ToString) = Trim(preferenzegenerali.MetastockCartellaTitoli) Then
                        ListaCartelle.SelectedIndex = I
                        Exit For
                    End If
                Next
            Else
                ' With a blank titles folder the path is the root followed by a single backslash.
                flvFiles.ShowFiles(preferenzegenerali.MetastockCartellaPrincipale & "\" & preferenzegenerali.MetastockCartellaTitoli)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared Click handler for the four view items: keeps exactly one item checked and copies that
    ''' item's View to the list. The sender must be a MenuItemView, or DirectCast throws.
    ''' </summary>
    Sub MenuOnViewSelect(ByVal obj As [Object], ByVal ea As EventArgs)
        mivChecked.Checked = False
        mivChecked = DirectCast(obj, MenuItemView)
        mivChecked.Checked = True
        flvFiles.View = mivChecked.View
    End Sub

    Private Sub exitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles exitToolStripMenuItem.Click
        ' Leaving through the menu reports no title, like the Cancel button.
        rntitolo = 0
        Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a new root; the preference, the path box and the folder list change only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub sfogliams_Click(sender As Object, e As EventArgs) Handles sfogliams.Click
        On Error Resume Next

        Dim I As Integer
        Dim fbd As New FolderBrowserDialog()
        Dim ms As Collections.ObjectModel.ReadOnlyCollection(Of String)

        fbd.Description = "Apri una cartella contenente dei File Metastock ..."
        ' The dialog opens at the current root; ShowNewFolderButton is off, so only existing
        ' folders can be chosen.
        fbd.SelectedPath = preferenzegenerali.MetastockCartellaPrincipale
        fbd.ShowNewFolderButton = False
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        If fbd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            preferenzegenerali.MetastockCartellaPrincipale = fbd.SelectedPath
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            t_pathms.Text = fbd.SelectedPath
            ' Same listing and relative-name trimming as Load, now under the newly chosen root.
            ms = My.Computer.FileSystem.GetDirectories(preferenzegenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
            ListaCartelle.Items.Clear()
            For I = 0 To ms.Count - 1
                ListaCartelle.Items.Add(Mid(ms.Item(I), Len(preferenzegenerali.MetastockCartellaPrincipale) + 2))
            Next
            ms = Nothing
            If ListaCartelle.Items.Count > 0 Then
                ' Shows the first sub-folder but does not select it in the list.
                ' MetastockCartellaTitoli, which the import uses for the path and category, is set
                ' to that shown sub-folder.
                flvFiles.ShowFiles(preferenzegenerali.MetastockCartellaPrincipale & "\" & ListaCartelle.Items(0).ToString)
                preferenzegenerali.MetastockCartellaTitoli = ListaCartelle.Items(0).ToString
            End If
        End If
    End Sub

    Private Sub ExplorerStyleViewer_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' If Resize runs while flvFiles is still Nothing, the error is skipped and the size is
        ' applied on a later resize.
        On Error Resume Next

        flvFiles.Height = Me.Height - 158
        flvFiles.Width = Me.Width - 336

    End Sub

    ''' <summary>
    ''' Keeps the shown files and the stored titles folder in step, so the import reads from the
    ''' folder on screen.
    ''' </summary>
    Private Sub ListaCartelle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaCartelle.SelectedIndexChanged
        On Error Resume Next

        If ListaCartelle.Items.Count > 0 Then
            If ListaCartelle.SelectedIndex <> -1 Then
                ' SelectedIndex -1 means the selection was cleared, for instance by Items.Clear,
                ' and then nothing is shown or stored.
                flvFiles.ShowFiles(preferenzegenerali.MetastockCartellaPrincipale & "\" & ListaCartelle.SelectedItem.ToString)
                preferenzegenerali.MetastockCartellaTitoli = ListaCartelle.SelectedItem.ToString
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finds the first row whose item text (column 0) contains the trimmed search text, ignoring
    ''' case, selects it, focuses it and scrolls to it. Rows before the match are deselected; rows
    ''' after it keep their earlier selection.
    ''' </summary>
    Private Sub cercadescr_Click(sender As Object, e As EventArgs) Handles cercadescr.Click
        On Error Resume Next

        Dim i As Integer
        Dim t As String

        itrovato = 0
        ' In an empty list this access raises, the error is skipped and the loop below runs zero
        ' times.
        flvFiles.Items(0).Selected = False
        For i = 0 To flvFiles.Items.Count - 1
            t = flvFiles.Items(i).SubItems(0).Text
            flvFiles.Items(i).Selected = False
            ' InStr returns a 1-based position or 0, and both sides are uppercased for a
            ' case-insensitive match. "telecom" matches "TELECOM ITALIA"; an empty search text
            ' makes InStr return 1, so the first row matches.
            If InStr(UCase(t), UCase(Trim(t_descr.Text))) > 0 Then
                ' Remembered so that trovadescr continues after this row.
                itrovato = i
                flvFiles.Focus()
                flvFiles.Items(i).Selected = True
                flvFiles.Items(i).Focused = True
                flvFiles.EnsureVisible(i)
                Exit For
            End If
        Next
        flvFiles.Select()

    End Sub

    ''' <summary>
    ''' Continues the description search from the row after itrovato. When nothing more matches,
    ''' itrovato is unchanged. The row at itrovato is never deselected here, so the earlier match
    ''' stays selected alongside the new one.
    ''' </summary>
    Private Sub trovadescr_Click(sender As Object, e As EventArgs) Handles trovadescr.Click
        On Error Resume Next

        Dim i As Integer
        Dim t As String
        flvFiles.Items(0).Selected = False
        For i = (itrovato + 1) To flvFiles.Items.Count - 1
            t = flvFiles.Items(i).SubItems(0).Text
            flvFiles.Items(i).Selected = False
            If InStr(UCase(t), UCase(Trim(t_descr.Text))) > 0 Then
                itrovato = i
                flvFiles.Focus()
                flvFiles.Items(i).Selected = True
                flvFiles.Items(i).Focused = True
                flvFiles.EnsureVisible(i)
                Exit For
            End If
        Next
        flvFiles.Select()

    End Sub

    ''' <summary>
    ''' Enter always runs the first search from the top, not the next-match search.
    ''' </summary>
    Private Sub t_descr_KeyDown(sender As Object, e As KeyEventArgs) Handles t_descr.KeyDown
        If e.KeyCode = Keys.Enter Then
            cercadescr.PerformClick()
        End If
    End Sub

    Private Sub t_descr_TextChanged(sender As Object, e As EventArgs) Handles t_descr.TextChanged
        ' Any edit restarts the next-match search from the top of the list.
        itrovato = 0
    End Sub

    ''' <summary>
    ''' Same as cercadescr but matches column 1, which OK_Button_Click imports as the ticker
    ''' (Ticker1).
    ''' </summary>
    Private Sub cercatick_Click(sender As Object, e As EventArgs) Handles cercatick.Click
        On Error Resume Next

        Dim i As Integer
        Dim t As String

        itrovato = 0
        flvFiles.Items(0).Selected = False
        For i = 0 To flvFiles.Items.Count - 1
            t = flvFiles.Items(i).SubItems(1).Text
            flvFiles.Items(i).Selected = False
            If InStr(UCase(t), UCase(Trim(t_tick.Text))) > 0 Then
                itrovato = i
                flvFiles.Focus()
                flvFiles.Items(i).Selected = True
                flvFiles.Items(i).Focused = True
                flvFiles.EnsureVisible(i)
                Exit For
            End If
        Next
        flvFiles.Select()
    End Sub

    ''' <summary>
    ''' Shares itrovato with the description search, so a next-ticker click right after a
    ''' description match continues from that row.
    ''' </summary>
    Private Sub trovatick_Click(sender As Object, e As EventArgs) Handles trovatick.Click
        On Error Resume Next

        Dim i As Integer
        Dim t As String
        flvFiles.Items(0).Selected = False
        For i = (itrovato + 1) To flvFiles.Items.Count - 1
            t = flvFiles.Items(i).SubItems(1).Text
            flvFiles.Items(i).Selected = False
            If InStr(UCase(t), UCase(Trim(t_tick.Text))) > 0 Then
                itrovato = i
                flvFiles.Focus()
                flvFiles.Items(i).Selected = True
                flvFiles.Items(i).Focused = True
                flvFiles.EnsureVisible(i)
                Exit For
            End If
        Next
        flvFiles.Select()
    End Sub

    Private Sub t_tick_KeyDown(sender As Object, e As KeyEventArgs) Handles t_tick.KeyDown
        If e.KeyCode = Keys.Enter Then
            cercatick.PerformClick()
        End If
    End Sub

    Private Sub t_tick_TextChanged(sender As Object, e As EventArgs) Handles t_tick.TextChanged
        ' Any edit restarts the next-match search from the top of the list.
        itrovato = 0
    End Sub

    ''' <summary>
    ''' Selects every row so that OK imports the whole folder.
    ''' </summary>
    Private Sub tutto_Click(sender As Object, e As EventArgs) Handles tutto.Click
        On Error Resume Next

        Dim i As Integer
        For i = 0 To flvFiles.Items.Count - 1
            flvFiles.Items(i).Selected = True
        Next
        flvFiles.Select()

    End Sub

    Private Sub niente_Click(sender As Object, e As EventArgs) Handles niente.Click
        On Error Resume Next

        Dim i As Integer
        For i = 0 To flvFiles.Items.Count - 1
            flvFiles.Items(i).Selected = False
        Next
        flvFiles.Select()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Cancelling reports no title.
        rntitolo = 0
        Close()
    End Sub

    ''' <summary>
    ''' Imports each selected row. Columns are read as 0 name, 1 ticker, 2 and 3 dates, 4 file
    ''' number; the ticker locates or creates the Titoli row, and the file number names the price
    ''' file that is read. There is no error trap here: a failing conversion or query stops the
    ''' handler.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim Diffe As Single
        Dim righeletteMS As Integer
        Dim righe2 As Integer
        Dim riN As Long
        Dim rnvalore As Long
        Dim piazza As String
        Dim nomefileMS As String
        Dim appnomefileMS As String
        Dim cartellaMS As String
        Dim paniereMS As String
        Dim nometit As String
        Dim codfilems As Integer
        Dim codpan As String
        Dim Da As Object
        Dim [A] As Object
        Dim comm As OleDb.OleDbCommand
        Dim adapt As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim medalvalo1 As Integer
        Dim medalvalo2 As Integer
        Dim lvarstop As Integer

        ' In pick mode no database work is done: only the first selected row's ticker goes to
        ' tkscegliMS. With nothing selected, tkscegliMS keeps its old value.
        If fscegliMS = 2 Then
            For Each lvi As ListViewItem In flvFiles.SelectedItems
                tkscegliMS = lvi.SubItems.Item(1).Text
                Exit For
            Next
            Close()
            Exit Sub
        End If

        CursorOff("Importazione dei Titoli Metastock selezionati ...")
        Buttonstop.Visible = True
        ' Cleared before the loop; Buttonstop_Click sets it to -1 and the loops stop when it is
        ' non-zero.
        stopaggstor = 0

        For Each lvi As ListViewItem In flvFiles.SelectedItems
            If stopaggstor <> 0 Then
                Exit For
            End If

            nometit = lvi.SubItems.Item(0).Text
            piazza = lvi.SubItems.Item(1).Text
            ' CType parses the dates with the current culture, so text that is not a valid date
            ' for that culture throws.
            Da = CType(lvi.SubItems.Item(2).Text, Date)
            [A] = CType(lvi.SubItems.Item(3).Text, Date)
            ' A number below 256 selects F<n>.dat and any other number F<n>.mwd: 12 gives F12.dat,
            ' 300 gives F300.mwd.
            codfilems = CInt(lvi.SubItems.Item(4).Text)

            ' Maps the trimmed, uppercased folder name to a category, and any unlisted name falls
            ' to TITOLI: "Forex" gives VALUTE, "EuroTLX" gives OBBLIGAZIONI. The whole relative
            ' path is compared, so a nested entry such as "ETF\Sub" also gets TITOLI.
            If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "AMERICA" Then codpan = "TITOLI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "ASIA" Then codpan = "TITOLI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "BLUECHIP" Then codpan = "TITOLI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "CRIPTOVALUTE" Then codpan = "VALUTE" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "ETF" Then codpan = "ETF" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "EUROMOT" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "EUROPA" Then codpan = "TITOLI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "EUROTLX" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "EXTRAMOT" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "FONDI" Then codpan = "FONDI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "FOREX" Then codpan = "VALUTE" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "FUTURES" Then codpan = "FUTURES" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "INDEX" Then codpan = "INDICI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "LISTINO" Then codpan = "TITOLI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "OBB" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "OBC" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "OTS" Then codpan = "OBBLIGAZIONI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "SICAV A-F" Then codpan = "FONDI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "SICAV G-M" Then codpan = "FONDI" _
            Else If Trim(UCase(preferenzegenerali.MetastockCartellaTitoli)) = "SICAV N-Z" Then codpan = "FONDI" _
            Else codpan = "TITOLI"

            ' The basket keeps the folder name as typed, with no trimming or uppercasing.
            paniereMS = preferenzegenerali.MetastockCartellaTitoli
            ' Mid(root, 1, 3) & Mid(root, 3) repeated the third character: harmless after "C:\", but
            ' on Linux "/tmp/x" became "/tmmp/x" and no prices were read.
            cartellaMS = preferenzegenerali.MetastockCartellaPrincipale & "\" & preferenzegenerali.MetastockCartellaTitoli
            ' A non-zero MetastockImportaDefinizioni means definitions only: the title stores its
            ' file path with TipoMetastock -1 and no prices are read. A zero value stores " " and
            ' 0, and the price import below runs instead.
            If preferenzegenerali.MetastockImportaDefinizioni <> 0 Then
                If codfilems < 256 Then
                    nomefileMS = cartellaMS & "\F" & Trim(Str(codfilems)) & ".dat"
                Else
                    nomefileMS = cartellaMS & "\F" & Trim(Str(codfilems)) & ".mwd"
                End If
                medalvalo1 = -1
            Else
                nomefileMS = " "
                medalvalo1 = 0
            End If

            riN = 0
            comm = New OleDb.OleDbCommand
            comm.Connection = DBConnessione2
            comm.CommandType = CommandType.Text
            ' OleDb binds "?" by position, not by name, so the parameter name is only a label and
            ' the parameter order must follow the placeholders.
            cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "
            comm.CommandText = cmdsql
            comm.Parameters.AddWithValue("@Ticker1", Trim(ClearNPC(piazza)))
            adapt = New OleDb.OleDbDataAdapter
            adapt.SelectCommand = comm
            ds = New DataSet
            adapt.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                ' riN stays 0 when the ticker is unknown, and that 0 drives the insert branch
                ' below.
                riN = ds.Tables(0).Rows(0).Item(0)
                ' rnprimotitolo keeps the RN of the first title met while it is still 0, whether
                ' that title was found or inserted.
                If rnprimotitolo = 0 Then
                    rnprimotitolo = riN
                End If
            End If
            ds = Nothing
            adapt = Nothing
            comm = Nothing

            If riN = 0 Then
                ' Ticker3 is the cleaned ticker with ".MI" appended, for example "ENI" gives
                ' "ENI.MI".
                appnomefileMS = Trim(ClearPercent(ClearNPC(piazza))) & ".MI"
                cmdsql = "INSERT INTO Titoli " & _
                         "(Nome, Tipo, Paniere, Ticker1, TipoMetastock, FileMetastock, Ticker3) " & _
                         "VALUES " & _
                         "(%s, %s, %s, %s, %b, %s, %s) "
                ' SetParSQL receives the values in the same order as the placeholders in the
                ' statement text.
                SetParSQL(cmdsql, _
                          Trim(ClearPercent(ClearNPC(nometit))), _
                          codpan, _
                          paniereMS, _
                          Trim(ClearPercent(ClearNPC(piazza))), _
                          medalvalo1, _
                          nomefileMS, _
                          appnomefileMS)
                comm = New OleDb.OleDbCommand
                With comm
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                comm = Nothing

                comm = New OleDb.OleDbCommand
                comm.Connection = DBConnessione2
                comm.CommandType = CommandType.Text
                ' The new row's RN is taken as the highest RN in Titoli. This holds only while RN
                ' grows with each insert and no other insert happens in between.
                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                comm.CommandText = cmdsql
                adapt = New OleDb.OleDbDataAdapter
                adapt.SelectCommand = comm
                ds = New DataSet
                adapt.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    riN = ds.Tables(0).Rows(0).Item(0)
                    If rnprimotitolo = 0 Then
                        rnprimotitolo = riN
                    End If
                End If
                ds = Nothing
                adapt = Nothing
                comm = Nothing

                UpdateDefaultTitoli(riN)

                fscegli = 0
            End If

            ' Runs for found titles and also right after an insert, rewriting the name, category,
            ' basket and Metastock fields from the current row and folder.
            If riN <> 0 And preferenzegenerali.MetastockImportDescrizione <> 0 Then
                cmdsql = "UPDATE Titoli " & _
                         "SET " & _
                         "Nome=%s, " & _
                         "Tipo=%s, " & _
                         "Paniere=%s, " & _
                         "TipoMetastock=%b, " & _
                         "FileMetastock=%s " & _
                         "WHERE RN=%n "
                SetParSQL(cmdsql, _
                          CheckBlankSQL(Trim(ClearPercent(ClearNPC(nometit)))), _
                          codpan, _
                          paniereMS, _
                          medalvalo1, _
                          nomefileMS, _
                          riN)
                comm = New OleDb.OleDbCommand
                With comm
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                comm = Nothing

                fscegli = 0
            End If

            ' Prices are imported only when the title row is known and definitions-only mode is
            ' off.
            If riN <> 0 And preferenzegenerali.MetastockImportaDefinizioni = 0 Then
                frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(nometit)
                Application.DoEvents()

                If codfilems < 256 Then
                    ' The returned count bounds the loops below, which read MSDati2 entries 1 to
                    ' count - 1; a count of 0 skips the prices for this title.
                    righeletteMS = LeggiDatiMS(cartellaMS & "\F" & Trim(Str(codfilems)) & ".dat", 7, "D", 0)
                Else
                    righeletteMS = LeggiDatiMS(cartellaMS & "\F" & Trim(Str(codfilems)) & ".mwd", 7, "D", 0)
                End If
                Application.DoEvents()

                If righeletteMS <> 0 Then
                    ' Split check: the first row read is compared with the stored close for that
                    ' date, both formatted to three decimals. Stored 10.1234 gives "10.123", while
                    ' a file value of 10.1236 gives "10.124", so the two differ. A difference or a
                    ' missing row sets medalvalo2 to -1 and forces a full reload.
                    If preferenzegenerali.MetastockImportaDatiRecentiVerificaSplit <> 0 Then
                        If IsDate(MSDati2(1).Data) Then
                            rnvalore = 0
                            comm = New OleDb.OleDbCommand
                            comm.Connection = DBConnessione2
                            comm.CommandType = CommandType.Text
                            cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, CStr(riN), MSDati2(1).Data)
                            comm.CommandText = cmdsql
                            adapt = New OleDb.OleDbDataAdapter
                            adapt.SelectCommand = comm
                            ds = New DataSet
                            adapt.Fill(ds)
                            If ds.Tables(0).Rows.Count > 0 Then
                                If Format(ds.Tables(0).Rows(0).Item(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                    medalvalo2 = -1
                                Else
                                    medalvalo2 = 0
                                End If
                            Else
                                medalvalo2 = -1
                            End If
                            ds = Nothing
                            adapt = Nothing
                            comm = Nothing
                        Else
                            medalvalo2 = 0
                        End If
                    Else
                        medalvalo2 = 0
                    End If
                    ' The full history is loaded when recent-only import is off or when the split
                    ' check flagged a difference; otherwise only the recent window is loaded.
                    If preferenzegenerali.MetastockImportaDatiRecenti = 0 Or medalvalo2 <> 0 Then
                        For righe2 = 1 To righeletteMS - 1
                            Application.DoEvents()
                            If stopaggstor <> 0 Then
                                frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                Exit For
                            End If
                            ' Rows without a valid date are skipped. Each remaining row is looked
                            ' up by title and date, and then either inserted or updated in place.
                            If IsDate(MSDati2(righe2).Data) Then
                                rnvalore = 0
                                comm = New OleDb.OleDbCommand
                                comm.Connection = DBConnessione2
                                comm.CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, CStr(riN), MSDati2(righe2).Data)
                                comm.CommandText = cmdsql
                                adapt = New OleDb.OleDbDataAdapter
                                adapt.SelectCommand = comm
                                ds = New DataSet
                                adapt.Fill(ds)
                                If ds.Tables(0).Rows.Count > 0 Then
                                    rnvalore = ds.Tables(0).Rows(0).Item(0)
                                    Diffe = ds.Tables(0).Rows(0).Item(1)
                                End If
                                ds = Nothing
                                adapt = Nothing
                                comm = Nothing
                                If rnvalore = 0 Then
                                    ' The daily change is a percentage of the previous row's
                                    ' close: from 20 to 21 gives 21 / 20 * 100 - 100 = 5. The
                                    ' first row and a zero previous close give 0, which avoids a
                                    ' division by zero.
                                    If righe2 = 1 Then
                                        Diffe = 0
                                    Else
                                        If MSDati2(righe2 - 1).Close = 0 Then
                                            Diffe = 0
                                        Else
                                            Diffe = MSDati2(righe2).Close / MSDati2(righe2 - 1).Close * 100 - 100
                                        End If
                                    End If
                                    cmdsql = "INSERT INTO Valori " & _
                                             "(RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                             "VALUES " & _
                                             "(%n, %d, %n, %n, %n, %n, %n, %n) "
                                    SetParSQL(cmdsql, _
                                              CStr(riN), _
                                              MSDati2(righe2).Data, _
                                              MSDati2(righe2).Open, _
                                              MSDati2(righe2).low, _
                                              MSDati2(righe2).high, _
                                              MSDati2(righe2).Close, _
                                              MSDati2(righe2).Volume, _
                                              Diffe)
                                    comm = New OleDb.OleDbCommand
                                    With comm
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    comm = Nothing
                                Else
                                    If rnvalore = 0 Then
                                        ' nulla
                                    Else
                                        ' On update, the first row and a zero previous close keep
                                        ' the Differenza value read from the database.
                                        If righe2 = 1 Then
                                        Else
                                            If MSDati2(righe2 - 1).Close <> 0 Then
                                                Diffe = MSDati2(righe2).Close / MSDati2(righe2 - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "UPDATE Valori " & _
                                                 "SET " & _
                                                 "Apertura=%n, " & _
                                                 "Minimo=%n, " & _
                                                 "Massimo=%n, " & _
                                                 "Chiusura=%n, " & _
                                                 "Volume=%n, " & _
                                                 "Differenza=%n " & _
                                                 "WHERE RN=%n "
                                        SetParSQL(cmdsql, _
                                                  MSDati2(righe2).Open, _
                                                  MSDati2(righe2).low, _
                                                  MSDati2(righe2).high, _
                                                  MSDati2(righe2).Close, _
                                                  MSDati2(righe2).Volume, _
                                                  Diffe, _
                                                  rnvalore)
                                        comm = New OleDb.OleDbCommand
                                        With comm
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        comm = Nothing
                                    End If
                                End If
                            End If
                        Next
                    Else
                        ' The window holds the last N rows plus one. With count 501 (rows 1 to
                        ' 500) and N = 30, the loop starts at 470 and processes 31 rows; an N of
                        ' 500 or more starts it at row 1.
                        If preferenzegenerali.MetastockImportaDatiRecentiGiornate < (righeletteMS - 1) Then
                            lvarstop = righeletteMS - 1 - preferenzegenerali.MetastockImportaDatiRecentiGiornate
                        Else
                            lvarstop = 1
                        End If
                        ' The body repeats the full-history loop row for row, so a change to the
                        ' insert, update or change calculation must be made in both loops.
                        For righe2 = lvarstop To righeletteMS - 1
                            If IsDate(MSDati2(righe2).Data) Then
                                rnvalore = 0
                                comm = New OleDb.OleDbCommand
                                comm.Connection = DBConnessione2
                                comm.CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, CStr(riN), MSDati2(righe2).Data)
                                comm.CommandText = cmdsql
                                adapt = New OleDb.OleDbDataAdapter
                                adapt.SelectCommand = comm
                                ds = New DataSet
                                adapt.Fill(ds)
                                If ds.Tables(0).Rows.Count > 0 Then
                                    rnvalore = ds.Tables(0).Rows(0).Item(0)
                                    Diffe = ds.Tables(0).Rows(0).Item(1)
                                End If
                                ds = Nothing
                                adapt = Nothing
                                comm = Nothing
                                If rnvalore = 0 Then
                                    If righe2 = 1 Then
                                        Diffe = 0
                                    Else
                                        If MSDati2(righe2 - 1).Close = 0 Then
                                            Diffe = 0
                                        Else
                                            Diffe = MSDati2(righe2).Close / MSDati2(righe2 - 1).Close * 100 - 100
                                        End If
                                    End If
                                    cmdsql = "INSERT INTO Valori " & _
                                             "(RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                             "VALUES " & _
                                             "(%n, %d, %n, %n, %n, %n, %n, %n) "
                                    SetParSQL(cmdsql, _
                                              CStr(riN), _
                                              MSDati2(righe2).Data, _
                                              MSDati2(righe2).Open, _
                                              MSDati2(righe2).low, _
                                              MSDati2(righe2).high, _
                                              MSDati2(righe2).Close, _
                                              MSDati2(righe2).Volume, _
                                              Diffe)
                                    comm = New OleDb.OleDbCommand
                                    With comm
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    comm = Nothing
                                Else
                                    If rnvalore = 0 Then
                                        ' nulla
                                    Else
                                        If righe2 = 1 Then
                                        Else
                                            If MSDati2(righe2 - 1).Close <> 0 Then
                                                Diffe = MSDati2(righe2).Close / MSDati2(righe2 - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "UPDATE Valori " & _
                                                 "SET " & _
                                                 "Apertura=%n, " & _
                                                 "Minimo=%n, " & _
                                                 "Massimo=%n, " & _
                                                 "Chiusura=%n, " & _
                                                 "Volume=%n, " & _
                                                 "Differenza=%n " & _
                                                 "WHERE RN=%n "
                                        SetParSQL(cmdsql, _
                                                  MSDati2(righe2).Open, _
                                                  MSDati2(righe2).low, _
                                                  MSDati2(righe2).high, _
                                                  MSDati2(righe2).Close, _
                                                  MSDati2(righe2).Volume, _
                                                  Diffe, _
                                                  rnvalore)
                                        comm = New OleDb.OleDbCommand
                                        With comm
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        comm = Nothing
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            ' The finishing message is shown only in price-import mode.
            If preferenzegenerali.MetastockImportaDefinizioni <> 0 Then
            Else
                frmMain.ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
            End If

        Next
        Buttonstop.Visible = False
        stopaggstor = 0
        ' riN is the RN of the last title processed, or 0 when no row was selected.
        rntitolo = riN
        Cursor.Current = Cursors.Default
        ' Restores the cursor set by CursorOff before the loop, then closes the form.
        CursorOn()
        Close()

    End Sub

    ''' <summary>
    ''' stopaggstor is tested between titles and at each row of the full-history loop, but not in
    ''' the recent-days loop. The click is handled during the DoEvents calls around reading each
    ''' file and at each row of the full-history loop, so it stops that loop at once; during the
    ''' recent-days loop it takes effect for the next title.
    ''' </summary>
    Private Sub Buttonstop_Click(sender As Object, e As EventArgs) Handles Buttonstop.Click
        stopaggstor = -1
    End Sub

    Private Sub setwintrade_Click(sender As Object, e As EventArgs) Handles setwintrade.Click
        On Error Resume Next

        Dim I As Integer
        Dim ms As Collections.ObjectModel.ReadOnlyCollection(Of String)

        ' Points the root at a fixed folder and reloads the sub-folder list. It sets
        ' MetastockCartellaTitoli to the first sub-folder shown.
        preferenzegenerali.MetastockCartellaPrincipale = "C:\FINTRADE\BD"
        t_pathms.Text = preferenzegenerali.MetastockCartellaPrincipale
        ' Same listing and relative-name trimming as Load, under the fixed root; a missing
        ' folder's error is skipped by On Error Resume Next.
        ms = My.Computer.FileSystem.GetDirectories(preferenzegenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
        ListaCartelle.Items.Clear()
        For I = 0 To ms.Count - 1
            ListaCartelle.Items.Add(Mid(ms.Item(I), Len(preferenzegenerali.MetastockCartellaPrincipale) + 2))
        Next
        ms = Nothing
        If ListaCartelle.Items.Count > 0 Then
            flvFiles.ShowFiles(preferenzegenerali.MetastockCartellaPrincipale & "\" & ListaCartelle.Items(0).ToString)
            preferenzegenerali.MetastockCartellaTitoli = ListaCartelle.Items(0).ToString
        End If

    End Sub

    ''' <summary>
    ''' Opens the online help page through ShellExecute, with this form as the owner window.
    ''' </summary>
    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click
        On Error Resume Next

        Dim lvaa1 As String
        Dim lvaa2 As String
        Dim lvaa3 As String
        Dim lvaa4 As String
        Dim lvaanum As Integer
        Dim lvahandle As IntPtr = Me.Handle
        ' This ShellExecute call takes the window as an Integer, so the handle is converted with
        ' ToInt32.
        lvaanum = lvahandle.ToInt32
        ' A Nothing verb lets ShellExecute use the default action for the target, which for a web
        ' address opens it in the browser.
        lvaa1 = Nothing
        lvaa2 = "https://www.guida-software.example/guida-online/apertura-titolo-direttamente-da-winborsa-mdc"
        lvaa3 = Nothing
        ' The working folder is the root of the drive the program runs from. The last argument, SW_SHOWNORMAL,
        ' asks for a normally shown window.
        lvaa4 = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(lvaanum, lvaa1, lvaa2, lvaa3, lvaa4, SW_SHOWNORMAL)
    End Sub

End Class
