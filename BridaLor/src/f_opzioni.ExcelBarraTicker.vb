' Event handlers for an options dialog, covering import settings, Excel column templates, a
' ticker-bar list of securities, chart option sub-dialogs and twelve title slots. The ticker-bar
' list holds display strings made of a ticker code padded to 20 characters, a space and the
' security name. On save, each string is turned back into an RN key by looking up the first 20
' characters in the Titoli table through DBConnessione2. On load, each RN is turned back into a
' display string, using the column whose name is typed in c_ntickerbar. Choices pass between forms
' through shared state: f_scegli leaves its pick in rntitolo, the chart dialogs read and fill
' PreferenzeGenerali and OptGraficoAvanzato, and every query is first built in cmdsql.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the advanced-parameters dialog modally; nothing is read back from it here.
    ''' </summary>
    Private Sub opzioniavanzatey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzioniavanzatey.Click
        Dim f As New f_editparamy
        f.ShowDialog()
    End Sub


    ''' <summary>
    ''' CheckedChanged fires both when the button becomes checked and when it becomes unchecked, and
    ''' this handler disables the recent-data group either way.
    ''' </summary>
    Private Sub r_importall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_importall.CheckedChanged

        g_datirecenti.Enabled = False

    End Sub

    ''' <summary>
    ''' Only this radio button enables the recent-data group; like its siblings it sets the value
    ''' whether the button was checked or unchecked.
    ''' </summary>
    Private Sub r_importrecenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_importrecenti.CheckedChanged

        g_datirecenti.Enabled = True

    End Sub

    Private Sub r_importadef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_importadef.CheckedChanged

        g_datirecenti.Enabled = False

    End Sub


    ''' <summary>
    ''' Starts browsing from the stored Metastock folder; on OK the preference is updated first and
    ''' the text box second, and on cancel neither changes.
    ''' </summary>
    Private Sub sfogliams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sfogliams.Click
        Dim SelectedFolder As FolderBrowserDialog
        SelectedFolder = New FolderBrowserDialog
        SelectedFolder.Description = "Apri una cartella contenente dei File Metastock ..."
        SelectedFolder.SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
        SelectedFolder.ShowNewFolderButton = False
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        If SelectedFolder.ShowDialog(Me) = DialogResult.OK Then
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            PreferenzeGenerali.MetastockCartellaPrincipale = SelectedFolder.SelectedPath
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            t_pathms.Text = SelectedFolder.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The start folder is path_db with "Import\Excel" appended directly, so path_db must already
    ''' end with a path separator; cancelling blanks t_fileexcel instead of keeping the previous
    ''' value.
    ''' </summary>
    Private Sub sfogliaexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sfogliaexcel.Click
        Dim FileOpenDialog As OpenFileDialog
        FileOpenDialog = New OpenFileDialog
        FileOpenDialog.Title = "Seleziona un File Excel per l'aggiornamento Dati ..."
        FileOpenDialog.InitialDirectory = path_db & "Import\Excel"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "xls"
        FileOpenDialog.Multiselect = False
        FileOpenDialog.Filter = "File di Microsoft Excel (*.xls)|*.xls|Titti i File di Excel (*.xl*)|*.xl*"
        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            t_fileexcel.Text = FileOpenDialog.FileName
        Else
            t_fileexcel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads a .mex template with one column setting per line, in the fixed order ticker, date,
    ''' close, diff, open, min, max, volume; this order must match the one salvamodexcel_Click
    ''' writes.
    ''' </summary>
    Private Sub caricamodexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricamodexcel.Click
        Dim FileOpenDialog As OpenFileDialog
        Dim nomefile As String
        Dim reader As StreamReader
        FileOpenDialog = New OpenFileDialog
        FileOpenDialog.Title = "Carica Definizione Excel da File Modello ..."
        FileOpenDialog.InitialDirectory = path_db & "Modelli"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "mex"
        FileOpenDialog.Multiselect = False
        FileOpenDialog.Filter = "File Modello per File Excel (*.mex)|*.mex"
        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            nomefile = FileOpenDialog.FileName
            reader = My.Computer.FileSystem.OpenTextFileReader(nomefile)
            ' Each field is read only while lines remain, so a file with three lines fills ticker,
            ' date and close and leaves the other five fields as they were.
            If Not reader.EndOfStream Then
                c_colticker.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_coldata.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_colclose.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_coldiff.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_colopen.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_colmin.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_colmax.Text = reader.ReadLine
            End If
            If Not reader.EndOfStream Then
                c_colvol.Text = reader.ReadLine
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the eight column settings as eight CRLF-terminated lines, in the order
    ''' caricamodexcel_Click reads them back.
    ''' </summary>
    Private Sub salvamodexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvamodexcel.Click
        Dim FileOpenDialog As SaveFileDialog
        Dim nomefile As String
        Dim frase As String
        FileOpenDialog = New SaveFileDialog
        FileOpenDialog.Title = "Salva Definizione Excel su File Modello ..."
        FileOpenDialog.InitialDirectory = path_db & "Modelli"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "mex"
        FileOpenDialog.OverwritePrompt = True
        FileOpenDialog.Filter = "File Modello per File Excel (*.mex)|*.mex"
        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            nomefile = FileOpenDialog.FileName
            ' WriteAllText below is called with append set to True, so the old file is deleted
            ' first; otherwise the new eight lines would be added after the old ones.
            If My.Computer.FileSystem.FileExists(nomefile) Then
                Kill(nomefile)
            End If
            frase = ""
            frase = c_colticker.Text & vbCrLf
            frase = frase & c_coldata.Text & vbCrLf
            frase = frase & c_colclose.Text & vbCrLf
            frase = frase & c_coldiff.Text & vbCrLf
            frase = frase & c_colopen.Text & vbCrLf
            frase = frase & c_colmin.Text & vbCrLf
            frase = frase & c_colmax.Text & vbCrLf
            ' With all eight fields empty the file holds just eight CRLF pairs, which reload as
            ' eight empty fields.
            frase = frase & c_colvol.Text & vbCrLf
            My.Computer.FileSystem.WriteAllText(nomefile, frase, True)
        End If
    End Sub

    ''' <summary>
    ''' Saves the ticker bar as an .mbt file with one RN per line, in list order, so the order set
    ''' with muovisu and muovigiu is kept.
    ''' </summary>
    Private Sub salvalistat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvalistat.Click
        Dim FileOpenDialog As SaveFileDialog
        Dim nomelista As String
        Dim DBCmd As OleDbCommand
        Dim DataSet As DataSet
        Dim Adapter As OleDbDataAdapter
        Dim JJ As Integer
        Dim frase As String

        FileOpenDialog = New SaveFileDialog
        FileOpenDialog.Title = "Salva Lista Titoli su File Modello ..."
        FileOpenDialog.InitialDirectory = path_db & "Modelli"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "mbt"
        FileOpenDialog.OverwritePrompt = True
        FileOpenDialog.Filter = "File Modello per Barra Ticker (*.mbt)|*.mbt"

        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            nomelista = FileOpenDialog.FileName
            ' Deleted first for the same reason as in salvamodexcel_Click: WriteAllText below
            ' appends.
            If My.Computer.FileSystem.FileExists(nomelista) Then
                Kill(nomelista)
            End If
            frase = ""
            If listtitbarra.Items.Count > 0 Then
                ' An item whose code has no row in Titoli adds no line, so the file can have fewer
                ' lines than the list has items; if several rows match, the first one returned is
                ' used.
                For JJ = 0 To listtitbarra.Items.Count - 1
                    DBCmd = New OleDbCommand()
                    With DBCmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        ' The column name comes straight from c_ntickerbar.Text and only the
                        ' compared value is a parameter, so the text box must hold an existing
                        ' column name of Titoli.
                        cmdsql = "SELECT RN FROM Titoli WHERE " & c_ntickerbar.Text & "=?"
                        .CommandText = cmdsql
                        ' The first 20 characters of an item are the padded ticker code; for "ENI"
                        ' followed by 17 spaces, a space and the name, Trim gives "ENI".
                        .Parameters.AddWithValue("?", Trim(Mid(listtitbarra.Items(JJ), 1, 20)))
                    End With
                    Adapter = New OleDbDataAdapter
                    Adapter.SelectCommand = DBCmd
                    DataSet = New DataSet
                    Adapter.Fill(DataSet)
                    If DataSet.Tables(0).Rows.Count > 0 Then
                        ' Str gives a leading space for positive numbers, so RN 42 becomes " 42"
                        ' and Trim makes it "42".
                        frase = frase & Trim(Str(DataSet.Tables(0).Rows(0).Item(0))) & vbCrLf
                    End If
                    DataSet = Nothing
                    Adapter = Nothing
                    DBCmd = Nothing
                Next
            End If

            ' With an empty list, frase stays empty and an empty file is written.
            My.Computer.FileSystem.WriteAllText(nomelista, frase, True)
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the ticker bar from an .mbt file: the list is cleared before any line is read, so
    ''' even a file with no usable lines leaves the bar empty.
    ''' </summary>
    Private Sub caricalistat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricalistat.Click
        Dim FileOpenDialog As OpenFileDialog
        Dim nomelista As String
        Dim RN As Long
        Dim reader As StreamReader
        Dim DBCmd As OleDbCommand
        Dim DataSet As DataSet
        Dim Adapter As OleDbDataAdapter

        FileOpenDialog = New OpenFileDialog
        FileOpenDialog.Title = "Carica Lista Titoli da File Modello ..."
        FileOpenDialog.InitialDirectory = path_db & "Modelli"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "mbt"
        FileOpenDialog.Multiselect = False
        FileOpenDialog.Filter = "File Modello per Barra Ticker (*.mbt)|*.mbt"
        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            nomelista = FileOpenDialog.FileName
            listtitbarra.Items.Clear()
            reader = My.Computer.FileSystem.OpenTextFileReader(nomelista)
            ' The outer Finally closes the reader even if a database error escapes the loop; only
            ' cast errors are handled per line.
            Try
            Do While Not reader.EndOfStream
                Try
                    RN = 0
                    ' Assigning the line to a Long converts it implicitly; a non-numeric line such
                    ' as "abc" throws InvalidCastException and is skipped by the inner Catch.
                    RN = reader.ReadLine
                    DBCmd = New OleDbCommand()
                    With DBCmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        ' RN is a Long that has already been converted, so the value placed in the
                        ' SQL text is numeric; item 3 of the result is the ticker column and item
                        ' 0 is Nome.
                        cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(RN))
                        .CommandText = cmdsql
                    End With
                    Adapter = New OleDbDataAdapter
                    Adapter.SelectCommand = DBCmd
                    DataSet = New DataSet
                    Adapter.Fill(DataSet)
                    ' An RN with no matching row is dropped silently.
                    If DataSet.Tables(0).Rows.Count > 0 Then
                        ' Pads the code with 20 spaces and cuts it to 20, so "ENI" becomes "ENI"
                        ' plus 17 spaces and then " " and the name; a code longer than 20
                        ' characters is cut, and salvalistat_Click later looks up the cut text.
                        listtitbarra.Items.Add(Mid(DataSet.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) + " " + DataSet.Tables(0).Rows(0).Item(0))
                    End If
                    DataSet = Nothing
                    Adapter = Nothing
                    DBCmd = Nothing
                Catch ex As InvalidCastException
                    ' The message shows the exception text, not the content of the bad line.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            Loop
            Finally
            reader.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Moves the selected entry up one place by removing it and inserting it again one index
    ''' earlier, then reselects it; with index 2 selected, the entry ends at index 1, and the first
    ''' entry does not move.
    ''' </summary>
    Private Sub muovisu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovisu.Click
        Dim sel As String
        Dim icount As Integer
        If listtitbarra.SelectedItems.Count <> 0 Then
            sel = listtitbarra.SelectedItem
            icount = listtitbarra.SelectedIndex
            If icount > 0 Then
                listtitbarra.Items.RemoveAt(icount)
                listtitbarra.Items.Insert(icount - 1, sel)
                listtitbarra.SelectedIndex = icount - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of muovisu_Click: the entry moves one index later, and the last entry (index Count -
    ''' 1) does not move.
    ''' </summary>
    Private Sub muovigiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovigiu.Click
        Dim sel As String
        Dim icount As Integer
        If listtitbarra.SelectedItems.Count <> 0 Then
            sel = listtitbarra.SelectedItem
            icount = listtitbarra.SelectedIndex
            If icount < listtitbarra.Items.Count - 1 Then
                listtitbarra.Items.RemoveAt(icount)
                listtitbarra.Items.Insert(icount + 1, sel)
                listtitbarra.SelectedIndex = icount + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Remove by value deletes the first item equal to the selected text, so with two identical
    ''' entries the earlier one goes even if the later one is selected.
    ''' </summary>
    Private Sub eliminatitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminatitolo.Click
        If listtitbarra.SelectedItems.Count <> 0 Then
            listtitbarra.Items.Remove(listtitbarra.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Adds one security picked in f_scegli to the end of the ticker bar, building the display
    ''' string the same way caricalistat_Click does; the same security can be added more than once.
    ''' </summary>
    Private Sub aggiungititolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiungititolo.Click
        Dim FileOpenDialog As OpenFileDialog
        Dim RN As Long
        Dim DBCmd As OleDbCommand
        Dim DataSet As DataSet
        Dim Adapter As OleDbDataAdapter

        FileOpenDialog = New OpenFileDialog
        ' f_scegli is shown through its default instance and leaves the chosen RN in the shared
        ' rntitolo, which is read right after the modal call returns.
        f_scegli.ShowDialog()
        RN = rntitolo

        DBCmd = New OleDbCommand()
        With DBCmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(RN))
            .CommandText = cmdsql
        End With

        Adapter = New OleDbDataAdapter
        Adapter.SelectCommand = DBCmd
        DataSet = New DataSet
        Adapter.Fill(DataSet)
        ' If rntitolo matches no row, for example when it is 0, nothing is added.
        If DataSet.Tables(0).Rows.Count > 0 Then
            listtitbarra.Items.Add(Mid(DataSet.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) + " " + DataSet.Tables(0).Rows(0).Item(0))
        End If
        DataSet = Nothing
        Adapter = Nothing
        DBCmd = Nothing

    End Sub

    ''' <summary>
    ''' The button's own BackColor holds the setting: it seeds the dialog and receives the chosen
    ''' color, and cancelling leaves it unchanged.
    ''' </summary>
    Private Sub Colort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Colort.Click
        Dim MyDialog As ColorDialog
        MyDialog = New ColorDialog()
        MyDialog.AllowFullOpen = True
        MyDialog.ShowHelp = True
        MyDialog.Color = Colort.BackColor
        If MyDialog.ShowDialog() = DialogResult.OK Then
            Colort.BackColor = MyDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Colort_Click, on the Colorf button.
    ''' </summary>
    Private Sub Colorf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Colorf.Click
        Dim MyDialog As ColorDialog
        MyDialog = New ColorDialog()
        MyDialog.AllowFullOpen = True
        MyDialog.ShowHelp = True
        MyDialog.Color = Colorf.BackColor
        If MyDialog.ShowDialog() = DialogResult.OK Then
            Colorf.BackColor = MyDialog.Color
        End If
    End Sub


    ''' <summary>
    ''' The shared GraficoScreenDefault is set to 1 before the modal call; the "f" button below sets
    ''' 2, and the two handlers differ in nothing else.
    ''' </summary>
    Private Sub buttlayoutt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttlayoutt.Click
        Dim f As New f_editoptgra2
        PreferenzeGenerali.GraficoScreenDefault = 1
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets 2 where buttlayoutt_Click sets 1, then opens the same layout dialog.
    ''' </summary>
    Private Sub buttlayoutf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttlayoutf.Click
        Dim f As New f_editoptgra2
        PreferenzeGenerali.GraficoScreenDefault = 2
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same 1/2 switch as the layout buttons, but opens the colour-option dialog f_editoptgra.
    ''' </summary>
    Private Sub buttcolort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttcolort.Click
        Dim f As New f_editoptgra
        PreferenzeGenerali.GraficoScreenDefault = 1
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets 2 for the "f" variant of the colour-option dialog.
    ''' </summary>
    Private Sub buttcolorf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttcolorf.Click
        Dim f As New f_editoptgra
        PreferenzeGenerali.GraficoScreenDefault = 2
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies GraficoTitoli into the shared OptGraficoAvanzato, lets f_editoptvis work on it, then
    ''' copies it back whatever way the dialog was closed.
    ''' </summary>
    Private Sub buttvisualt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttvisualt.Click
        Dim f As New f_editoptvis
        OptGraficoAvanzato = PreferenzeGenerali.GraficoTitoli
        f.ShowDialog()
        PreferenzeGenerali.GraficoTitoli = OptGraficoAvanzato
    End Sub

    ''' <summary>
    ''' Same copy-in, copy-out exchange as buttvisualt_Click, but for GraficoFondi.
    ''' </summary>
    Private Sub buttvisualf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttvisualf.Click
        Dim f As New f_editoptvis
        OptGraficoAvanzato = PreferenzeGenerali.GraficoFondi
        f.ShowDialog()
        PreferenzeGenerali.GraficoFondi = OptGraficoAvanzato
    End Sub

    ''' <summary>
    ''' An rntitolo of 0 after f_scegli closes clears slot 1; any other value shows the name from
    ''' GetNameTitolo and stores the RN in LineareTitolo1.
    ''' </summary>
    Private Sub ScegliT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT1.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo1.Text = ""
            PreferenzeGenerali.LineareTitolo1 = 0
        Else
            t_Titolo1.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo1 = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 of twelve; ScegliT1 to ScegliT12 each pair one t_TitoloN box with one LineareTitoloN
    ''' setting and follow the same 0-means-empty rule.
    ''' </summary>
    Private Sub ScegliT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT2.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo2.Text = ""
            PreferenzeGenerali.LineareTitolo2 = 0
        Else
            t_Titolo2.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo2 = rntitolo
        End If
    End Sub

    Private Sub ScegliT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT3.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo3.Text = ""
            PreferenzeGenerali.LineareTitolo3 = 0
        Else
            t_Titolo3.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo3 = rntitolo
        End If
    End Sub

    Private Sub ScegliT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT4.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo4.Text = ""
            PreferenzeGenerali.LineareTitolo4 = 0
        Else
            t_Titolo4.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo4 = rntitolo
        End If
    End Sub

    Private Sub ScegliT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT5.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo5.Text = ""
            PreferenzeGenerali.LineareTitolo5 = 0
        Else
            t_Titolo5.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo5 = rntitolo
        End If
    End Sub

    Private Sub ScegliT6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT6.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo6.Text = ""
            PreferenzeGenerali.LineareTitolo6 = 0
        Else
            t_Titolo6.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo6 = rntitolo
        End If
    End Sub

    Private Sub ScegliT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT7.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo7.Text = ""
            PreferenzeGenerali.LineareTitolo7 = 0
        Else
            t_Titolo7.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo7 = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Slot 8 follows the same rule, so a cancelled or empty pick in f_scegli that leaves rntitolo
    ''' at 0 clears the slot.
    ''' </summary>
    Private Sub ScegliT8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT8.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo8.Text = ""
            PreferenzeGenerali.LineareTitolo8 = 0
        Else
            t_Titolo8.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo8 = rntitolo
        End If
    End Sub

    Private Sub ScegliT9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT9.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo9.Text = ""
            PreferenzeGenerali.LineareTitolo9 = 0
        Else
            t_Titolo9.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo9 = rntitolo
        End If
    End Sub

    Private Sub ScegliT10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT10.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo10.Text = ""
            PreferenzeGenerali.LineareTitolo10 = 0
        Else
            t_Titolo10.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo10 = rntitolo
        End If
    End Sub

    Private Sub ScegliT11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT11.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo11.Text = ""
            PreferenzeGenerali.LineareTitolo11 = 0
        Else
            t_Titolo11.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo11 = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Last slot: LineareTitolo12 and t_Titolo12.
    ''' </summary>
    Private Sub ScegliT12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT12.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo12.Text = ""
            PreferenzeGenerali.LineareTitolo12 = 0
        Else
            t_Titolo12.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo12 = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Resets all twelve slots to the empty state, text "" and RN 0, matching what each ScegliTN
    ''' handler does when rntitolo is 0; no file is touched.
    ''' </summary>
    Private Sub SvuotaLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvuotaLTitoli.Click

        t_Titolo1.Text = ""
        PreferenzeGenerali.LineareTitolo1 = 0
        t_Titolo2.Text = ""
        PreferenzeGenerali.LineareTitolo2 = 0
        t_Titolo3.Text = ""
        PreferenzeGenerali.LineareTitolo3 = 0
        t_Titolo4.Text = ""
        PreferenzeGenerali.LineareTitolo4 = 0
        t_Titolo5.Text = ""
        PreferenzeGenerali.LineareTitolo5 = 0
        t_Titolo6.Text = ""
        PreferenzeGenerali.LineareTitolo6 = 0
        t_Titolo7.Text = ""
        PreferenzeGenerali.LineareTitolo7 = 0
        t_Titolo8.Text = ""
        PreferenzeGenerali.LineareTitolo8 = 0
        t_Titolo9.Text = ""
        PreferenzeGenerali.LineareTitolo9 = 0
        t_Titolo10.Text = ""
        PreferenzeGenerali.LineareTitolo10 = 0
        t_Titolo11.Text = ""
        PreferenzeGenerali.LineareTitolo11 = 0
        t_Titolo12.Text = ""
        PreferenzeGenerali.LineareTitolo12 = 0

    End Sub

    ''' <summary>
    ''' Saves the twelve slot RNs as a .lst file with one line per slot, from slot 1 to slot 12.
    ''' </summary>
    Private Sub SaveLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLTitoli.Click
        Dim FileOpenDialog As SaveFileDialog
        Dim nomefile As String
        Dim frase As String
        FileOpenDialog = New SaveFileDialog
        FileOpenDialog.Title = "Salva Lista Titoli su File Modello ..."
        FileOpenDialog.InitialDirectory = path_db & "Modelli"
        FileOpenDialog.AddExtension = True
        FileOpenDialog.DefaultExt = "lst"
        FileOpenDialog.OverwritePrompt = True
        FileOpenDialog.Filter = "File Lista (*.lst)|*.lst"
        If FileOpenDialog.ShowDialog(Me) = DialogResult.OK Then
            nomefile = FileOpenDialog.FileName
            ' Deleted first because WriteAllText below appends.
            If My.Computer.FileSystem.FileExists(nomefile) Then
                Kill(nomefile)
            End If
            frase = ""
            ' Empty slots are written as "0", so the file always has twelve lines; with only slot
            ' 1 set to RN 15, it reads "15" followed by eleven "0" lines.
            frase = Trim(Str(PreferenzeGenerali.LineareTitolo1)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo2)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo3)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo4)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo5)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo6)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo7)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo8)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo9)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo10)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo11)) & vbCrLf
            frase = frase & Trim(Str(PreferenzeGenerali.LineareTitolo12)) & vbCrLf
            My.Computer.FileSystem.WriteAllText(nomefile, frase, True)
        End If

    End Sub


End Class
