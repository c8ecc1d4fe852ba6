' Edits the ticker lists kept as .lis files in the Liste Titoli Yahoo folder under path_db, where
' each line holds a code and a description separated by a semicolon. The combo box chooses which
' file is loaded into listtit, where each line shows the description padded to 24 characters, a
' space and the code; SaveTitoliLista reverses that layout when writing back. The tree shows every
' file with its lines as children, and checked tree nodes can be copied into the current list, so
' one list can reference another through a <LISTA> entry. Changes are tracked in flagmodifica and
' written only when the list is switched, a new list is created or the form closes. A text search
' walks the tree and steps through the matching nodes.
Imports Microsoft.VisualBasic.FileIO

Public Class f_modificaliste
    ''' <summary>
    ''' Holds 0 or -1 (True stored in an Integer); SaveTitoliLista tests it with Not, which is
    ''' bitwise on an Integer, so Not 0 is -1 and Not -1 is 0.
    ''' </summary>
    Dim flagmodifica As Integer
    ''' <summary>
    ''' Name of the list whose items are in listtit; saving writes to this name, not to the combo
    ''' text, which may already show the next list.
    ''' </summary>
    Dim strlistacorr As String
    ''' <summary>
    ''' False while the tree is being searched; TrovaSuccessivo only steps through results once it
    ''' is True.
    ''' </summary>
    Dim finericerca As Boolean
    ''' <summary>
    ''' Matching tree nodes, the count of matches found, and the index of the match now selected.
    ''' </summary>
    Dim searchlist() As TreeNode, numsearchele, cursearchele As Integer

    Private Sub f_modificaliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        finericerca = False
        flagmodifica = 0
        strlistacorr = ""
        LoadComboListe()
        ' Mode 0 opens the list chosen for historical downloads; modes 1 and 2 both open the EOD
        ' list. Setting Text to a name found in the items changes the selection, so the selection
        ' handler loads its titles.
        If ftipolistey = 0 Then
            c_listaliste.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        ElseIf ftipolistey = 1 Then
            c_listaliste.Text = PreferenzeGenerali.YahooEODListaTitoli
        ElseIf ftipolistey = 2 Then
            c_listaliste.Text = PreferenzeGenerali.YahooEODListaTitoli
        End If
        LoadTreeTitoli()
    End Sub

    Private Sub c_listaliste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles c_listaliste.SelectedIndexChanged
        ' The previous list is saved before strlistacorr moves to the new name, because
        ' SaveTitoliLista writes to strlistacorr.
        If strlistacorr <> c_listaliste.Text Then
            SaveTitoliLista()
            strlistacorr = c_listaliste.Text
        End If
        LoadTitoliLista()
        LoadTreeTitoli()
    End Sub

    Private Sub LoadComboListe()
        Dim ss, stringa As String
        c_listaliste.Items.Clear()
        For Each foundFILE In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            ss = foundFILE
            ' Mid starts just after the folder path and its backslash, and the next line drops the
            ' four-character .lis extension, so a file named Borsa.lis is listed as Borsa.
            stringa = Mid(Trim(ss), Len(path_db & "Liste Titoli Yahoo") + 2)
            stringa = Mid(stringa, 1, Len(Trim(stringa)) - 4)
            c_listaliste.Items.Add(stringa)
        Next
    End Sub

    Private Sub LoadTitoliLista()
        listtit.Items.Clear()
        Using parser As New TextFieldParser(path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis")
            Dim currentRow As String()
            parser.TextFieldType = FieldType.Delimited
            parser.SetDelimiters(";")
            While Not parser.EndOfData
                Try
                    currentRow = parser.ReadFields()
                    ' Pads the description (second field) with spaces and cuts it to 24
                    ' characters, so the code (first field) always starts at column 26 and longer
                    ' descriptions are truncated; SaveTitoliLista relies on this layout.
                    listtit.Items.Add(Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0))
                Catch ex As MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
        End Using
    End Sub

    Private Sub SaveTitoliLista()
        Dim ii As Integer
        Dim stringa As String
        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub
        If Not flagmodifica Then
            Exit Sub
        Else
            ' The file is written only if it already exists, so a list just deleted is never
            ' recreated here. It is deleted, recreated empty and appended line by line, so an empty
            ' list leaves an empty file.
            If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis") Then
                Kill(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis")
                My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis", "", False)
                For ii = 0 To listtit.Items.Count - 1
                    ' Splits the displayed line back into code;description, taking the code from
                    ' column 25 onward and the description from columns 1 to 24, both trimmed.
                    stringa = Trim(Mid(listtit.Items(ii), 25)) & ";" & Trim(Mid(listtit.Items(ii), 1, 24))
                    My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis", stringa & vbCrLf, True)
                Next ii
                flagmodifica = 0
            End If
        End If
    End Sub

    Private Sub LoadTreeTitoli()
        Dim ss, stringa As String
        Dim parser As TextFieldParser
        Dim currentRow As String()
        Dim knt As Integer = 0
        treeListe.Nodes.Clear()
        For Each foundFILE In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            ss = foundFILE
            stringa = Mid(Trim(ss), Len(path_db & "Liste Titoli Yahoo") + 2)
            ' Each file becomes a top-level node keyed by its position; unlike the combo, its
            ' label keeps the .lis extension and is tagged <LISTA>. knt follows the same index, so
            ' the children added below go under this node.
            treeListe.Nodes.Add(Str(knt), Mid(stringa & "                        ", 1, 24) & " <LISTA>", 4)
            parser = New TextFieldParser(ss)
            Using parser
                parser.TextFieldType = FieldType.Delimited
                parser.SetDelimiters(";")
                While Not parser.EndOfData
                    Try
                        currentRow = parser.ReadFields()
                        ' Entries referencing another list use image 4, like the list nodes
                        ' themselves; ticker entries use image 9.
                        If UCase(Trim(currentRow(0))) = "<LISTA>" Then
                            treeListe.Nodes(knt).Nodes.Add(currentRow(0), Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0), 4)
                        Else
                            treeListe.Nodes(knt).Nodes.Add(currentRow(0), Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0), 9)
                        End If
                    Catch ex As MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using
            knt += 1
        Next
    End Sub

    Private Sub ButtonChiudi_Click(sender As Object, e As EventArgs) Handles ButtonChiudi.Click
        ' With no lists left, both list preferences are cleared, except in mode 2.
        If c_listaliste.Items.Count = 0 And ftipolistey <> 2 Then
            PreferenzeGenerali.YahooStoriciListaTitoli = ""
            PreferenzeGenerali.YahooEODListaTitoli = ""
        End If
        SaveTitoliLista()
        Me.Close()
    End Sub

    Private Sub muovisx_Click(sender As Object, e As EventArgs) Handles muovisx.Click
        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub
        Dim xNode As TreeNode
        If treeListe.Nodes.Count > 0 Then
            ' Copies the label of every checked node, top-level or child, then unchecks it so a
            ' second click does not copy it again. A checked list node labelled Borsa.lis <LISTA>
            ' is saved as <LISTA>;Borsa.lis, which the tree then shows as a list reference.
            For Each xNode In treeListe.Nodes
                If xNode.Checked = True Then
                    listtit.Items.Add(xNode.Text)
                    xNode.Checked = False
                    flagmodifica = True
                End If
                For Each zNode As TreeNode In xNode.Nodes
                    If zNode.Checked = True Then
                        listtit.Items.Add(zNode.Text)
                        zNode.Checked = False
                        flagmodifica = True
                    End If
                Next zNode
            Next xNode
        End If
    End Sub

    Private Sub muovidx_Click(sender As Object, e As EventArgs) Handles muovidx.Click
        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub
        Dim iii As Integer
        ' The count is read once at the start and the first selected item is removed on each pass,
        ' so removals never shift the index being used.
        For iii = 0 To listtit.SelectedItems.Count - 1
            listtit.Items.Remove(listtit.SelectedItems(0))
            flagmodifica = True
        Next iii
    End Sub

    Private Sub digita_Click(sender As Object, e As EventArgs) Handles digita.Click
        Dim ff As New f_editticker
        Dim jj As Integer
        Dim ch As Char
        Dim st1 As String = "", st2 As String = "", st3 As String = ""
        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub
        ff.ShowDialog()
        If streditticker <> "" Then
            ' Parses the text typed in f_editticker one character at a time: a semicolon moves the
            ' collected text to st2 (code), and a carriage return takes the rest as st3
            ' (description) and adds the line if both are non-empty. Line feeds are ignored. For
            ' ENI;Eni spa followed by CR LF, st2 is ENI and st3 is Eni spa. With more than one
            ' semicolon, st2 keeps the field before the last one.
            For jj = 1 To Len(streditticker)
                ch = Mid(streditticker, jj, 1)
                If Asc(ch) = 59 Then
                    st2 = st1
                    st1 = ""
                Else
                    If Asc(ch) = 10 Then

                    ElseIf Asc(ch) = 13 Then
                        st3 = st1
                        If st2 <> "" And st3 <> "" Then listtit.Items.Add(Mid(st3 & "                        ", 1, 24) & " " & st2)
                        st1 = "" : st2 = "" : st3 = ""
                        flagmodifica = True
                    Else
                        st1 = st1 + ch
                    End If
                End If
            Next jj
            ' Adds a last line that had no closing carriage return.
            If st2 <> "" And st1 <> "" Then
                st3 = st1
                listtit.Items.Add(Mid(st3 & "                        ", 1, 24) & " " & st2)
                flagmodifica = True
            End If
        End If
    End Sub

    Private Sub elimina_Click(sender As Object, e As EventArgs) Handles elimina.Click
        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub
        ' Nothing is done when the user declines the confirmation, which SeiSicuroNo reports as 0.
        If SeiSicuroNo("Vuoi veramente eliminare definitivamente la Lista " & c_listaliste.Text & ".lis ???") = 0 Then Exit Sub
        listtit.Items.Clear()
        If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis") Then
            Kill(path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis")
        Else
            Exit Sub
        End If
        LoadComboListe()
        If c_listaliste.Items.Count <> 0 Then
            ' Selecting the first remaining list loads it through the selection handler.
            c_listaliste.SelectedIndex = 0
        Else
            PreferenzeGenerali.YahooStoriciListaTitoli = ""
            PreferenzeGenerali.YahooEODListaTitoli = ""
        End If
        ' When both preferences pointed at the same list, both follow the new selection. After
        ' that, only the preference for the current mode is updated, and mode 2 changes neither
        ' preference here.
        If PreferenzeGenerali.YahooStoriciListaTitoli = PreferenzeGenerali.YahooEODListaTitoli Then
            PreferenzeGenerali.YahooStoriciListaTitoli = c_listaliste.Text
            PreferenzeGenerali.YahooEODListaTitoli = c_listaliste.Text
        End If
        If ftipolistey = 0 Then
            PreferenzeGenerali.YahooStoriciListaTitoli = c_listaliste.Text
        ElseIf ftipolistey = 1 Then
            PreferenzeGenerali.YahooEODListaTitoli = c_listaliste.Text
        End If
        LoadTreeTitoli()
    End Sub

    Private Sub nuovo_Click(sender As Object, e As EventArgs) Handles nuovo.Click
        Dim nome As String = ""
        Dim ii As Integer
        Dim bRipeti As Boolean = True
        SaveTitoliLista()
        nome = InputBox("Digita il Nome della nuova Lista:" & vbCrLf & " (massimo 20 caratteri)", _
                        "Creazione di una nuova Lista Titoli ...", "")
        If nome = "" Then Exit Sub
        ' Cuts the last four characters when the name ends with ".lis".
        If LCase(Microsoft.VisualBasic.Right(nome, 4)) = ".lis" Then nome = Mid(nome, 1, Len(nome) - 4)
        ' Names are cut to 20 characters.
        If Len(nome) > 20 Then nome = Mid(nome, 1, 20)
        While bRipeti
            ' Compares the name case-insensitively with each existing list. A match asks for
            ' another name and sets ii to -1, so Next restarts the scan at item 0; the scan ends
            ' only after a full pass with no match against the latest name.
            For ii = 0 To c_listaliste.Items.Count - 1
                If UCase(nome) = UCase(Trim(c_listaliste.Items(ii))) Then
                    nome = ""
                    nome = InputBox("Lista " & Trim(c_listaliste.Items(ii)) & _
                                    " già presente !!!  Digitare un Nome diverso da quelli già utilizzati:", _
                                    "Inserisci il Nome", nome)
                    If nome = "" Then Exit Sub
                    If LCase(Microsoft.VisualBasic.Right(nome, 4)) = ".lis" Then nome = Mid(nome, 1, Len(nome) - 4)
                    If Len(nome) > 20 Then nome = Mid(nome, 1, 20)
                    bRipeti = True : ii = -1
                Else
                    bRipeti = False
                End If
            Next ii
        End While
        If Not My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & nome & ".lis") Then
            ' The file is created with one space so that it exists, since SaveTitoliLista writes
            ' only to files that already exist.
            My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & nome & ".lis", " ", False)
        End If
        LoadComboListe()
        ' Setting Text selects the new list and loads it through the selection handler.
        c_listaliste.Text = nome
        LoadTreeTitoli()
    End Sub

    Private Sub opzioniyahoo_Click(sender As Object, e As EventArgs) Handles opzioniyahoo.Click
        Dim ff As New f_editparamy
        ff.ShowDialog()
    End Sub

    Private Sub edittitolo_Click(sender As Object, e As EventArgs) Handles edittitolo.Click
        Dim ff As New f_moditicker
        Dim iv As Integer

        If c_listaliste.Items.Count = 0 Then Exit Sub
        If c_listaliste.Text = "" Then Exit Sub

        ' streditticker is shared with f_moditicker: it passes the selected line in and gets the
        ' edited line back, or an empty string on cancel. Each pass handles the first selected
        ' item, which is either removed and re-added unselected at the end or deselected, so the
        ' next pass reaches the next selected item.
        For iv = 0 To listtit.SelectedItems.Count - 1
            streditticker = listtit.SelectedItems(0)
            ff.ShowDialog()
            If streditticker <> "" Then
                listtit.Items.Remove(listtit.SelectedItems(0))
                listtit.Items.Add(streditticker)
                flagmodifica = True
            Else
                listtit.SetSelected(listtit.SelectedIndices(0), False)
            End If
        Next iv
    End Sub

    Private Sub CercaTitolo_Click(sender As Object, e As EventArgs) Handles CercaTitolo.Click
        ' Keeps the found node highlighted while focus moves to the TrovaSuccessivo button.
        treeListe.HideSelection = False
        CallRecursive(treeListe)
    End Sub

    Private Sub PrintRecursive(ByVal n As TreeNode)
        If finericerca = True Then Exit Sub
        ' Matches case-insensitively anywhere in the node text; with an empty search box InStr
        ' returns 1, so every node matches.
        If InStr(UCase(n.Text), UCase(Trim(t_cerca.Text))) > 0 Then
            numsearchele += 1
            ' The array grows 20 slots at a time: it starts with indexes 0 to 20, so the 21st
            ' match (count 21 > 20) grows it to 0 to 40 and is stored at index 20.
            If numsearchele > searchlist.GetUpperBound(0) Then ReDim Preserve searchlist(searchlist.GetUpperBound(0) + 20)
            searchlist(numsearchele - 1) = n
        End If
        Dim subN As TreeNode
        For Each subN In n.Nodes
            ' Searches depth-first, so each list node comes before its own entries in the results.
            PrintRecursive(subN)
        Next subN
    End Sub 'PrintRecursive

    Private Sub CallRecursive(ByVal aTreeView As TreeView)
        searchlist = Nothing
        ReDim searchlist(20)
        numsearchele = 0 : cursearchele = 0
        finericerca = False
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n)
        Next n
        ' Marks the results as complete so TrovaSuccessivo can use them.
        finericerca = True
        If numsearchele > 0 Then
            treeListe.SelectedNode = searchlist(cursearchele)
            treeListe.Focus()
            TrovaSuccessivo.Select()
        End If
    End Sub 'CallRecursive

    Private Sub TrovaSuccessivo_Click(sender As Object, e As EventArgs) Handles TrovaSuccessivo.Click
        If finericerca = True Then
            If numsearchele > 0 Then
                ' Advances to the next match but stays on the last one rather than wrapping
                ' around.
                If cursearchele < numsearchele - 1 Then cursearchele += 1
                treeListe.SelectedNode = searchlist(cursearchele)
                treeListe.Focus()
                TrovaSuccessivo.Select()
            End If
        End If
    End Sub

    Private Sub t_cerca_KeyUp(sender As Object, e As Windows.Forms.KeyEventArgs) Handles t_cerca.KeyUp
        On Error Resume Next
        ' Pressing Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            CercaTitolo_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click
        On Error Resume Next
        ' Opens the online help page through the shell, using the root of the application's drive
        ' as the working directory.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.docs.example/guida-online/gestione-liste-titoli-per-il-download-da-yahoo", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
