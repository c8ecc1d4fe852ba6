' Drives a wizard form's column-mapping preview, its import and export actions, and the saving of
' its options to a template file. A change in any mapped column combo calls TestCombo, which
' rebuilds a sample header line in l_head from the header array, indexed by each combo's
' SelectedIndex, and the delimiter typed in c_delimit. importa_Click chooses by radio button
' between importing a Metastock folder, importing one or more ASCII files and exporting, then may
' run the stop-loss and trendline tests and open the alarm grid. salva_Click writes the current
' selections to a .wie file, one per line, in a fixed order. The attendi flag, when True, blocks
' preview rebuilds.
Option Strict Off
Option Explicit On

Imports JRO

Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the preview by appending each column in order, combo0 through combo10. A mapped
    ''' column adds its header name, the delimiter and a space; for example, if header(2) were
    ''' "Data" and the delimiter ";", picking index 2 in combo0 gives "Es.: Data; ". An unmapped
    ''' column adds a space and the delimiter instead, so later columns keep their positions.
    ''' </summary>
    Private Sub TestCombo()
        ' While attendi is True the label keeps its previous text.
        If Not attendi Then
            l_head.Text = "Es.: "
            ' A combo showing a single space counts as an unmapped column.
            If combo0.Text <> " " Then
                l_head.Text = l_head.Text & header(combo0.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo1.Text <> " " Then
                l_head.Text = l_head.Text & header(combo1.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo2.Text <> " " Then
                l_head.Text = l_head.Text & header(combo2.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo3.Text <> " " Then
                l_head.Text = l_head.Text & header(combo3.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo4.Text <> " " Then
                l_head.Text = l_head.Text & header(combo4.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo5.Text <> " " Then
                l_head.Text = l_head.Text & header(combo5.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo6.Text <> " " Then
                l_head.Text = l_head.Text & header(combo6.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo7.Text <> " " Then
                l_head.Text = l_head.Text & header(combo7.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo8.Text <> " " Then
                l_head.Text = l_head.Text & header(combo8.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            If combo9.Text <> " " Then
                l_head.Text = l_head.Text & header(combo9.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " " & c_delimit.Text
            End If

            ' For an unmapped last column only a space is added, with no trailing delimiter; a
            ' mapped last column still ends with the delimiter and a space.
            If combo10.Text <> " " Then
                l_head.Text = l_head.Text & header(combo10.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text = l_head.Text & " "
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each column handler only refreshes the preview, so the sample always reflects the latest
    ''' selection.
    ''' </summary>
    Private Sub combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo1.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo3.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo4.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo5.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo6.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo7.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo8.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo9.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub combo10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo10.SelectedIndexChanged
        TestCombo()

    End Sub

    Private Sub importa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importa.Click
        Dim i, disperr As Integer
        Dim titolo, path As String
        Dim RiprTicker As Integer
        Dim ITC As Integer
        ' The radio buttons are tested in order a, b, c; if none is checked the click does
        ' nothing.
        If opti1a.Checked Then
            'cartella
            Dim browse As New FolderBrowserDialog
            With browse
                .Description = "Apri una cartella contenente dei File Metastock ..."
                .SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
                .ShowNewFolderButton = False
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    PreferenzeGenerali.MetastockCartellaPrincipale = .SelectedPath
                    CursorOff("Importazione di una Cartella Metastock in corso ...")
                    Cursor.Current = Cursors.WaitCursor
                    ' Maps "Ticker 1" to "Ticker 6" onto 1 to 6; any other text leaves ITC at its
                    ' Integer default of 0.
                    Select Case combot.Text
                        Case "Ticker 1"
                            ITC = 1
                        Case "Ticker 2"
                            ITC = 2
                        Case "Ticker 3"
                            ITC = 3
                        Case "Ticker 4"
                            ITC = 4
                        Case "Ticker 5"
                            ITC = 5
                        Case "Ticker 6"
                            ITC = 6
                    End Select
                    ' RiprTicker is an Integer, so with Option Strict Off True is stored as -1 and
                    ' False as 0.
                    If ch_creatit.Checked Then RiprTicker = True Else RiprTicker = False
                    ValBarraAvanzamento(1.0!)
                    'APRI
                    frmMain.Interrompi.Visible = True
                    ' stopaggstor is set to 0 both before and after the import, and the Interrompi
                    ' button is visible only while it runs; DoEvents lets the form repaint and
                    ' handle pending input before the long call.
                    stopaggstor = 0
                    System.Windows.Forms.Application.DoEvents()
                    ' Imports the chosen folder with the ticker column from combot, the
                    ' ticker-creation flag, and the texts of ComboBox2 and ComboBox1.
                    disperr = MMS2Mom.ImportaDirMSOld(PreferenzeGenerali.MetastockCartellaPrincipale, 1, ITC, RiprTicker, 0, 0, -1, ComboBox2.Text, ComboBox1.Text)
                    frmMain.ToolStripStatusLabel.Text = "Fine importazione Base Dati Metastock ..."
                    Application.DoEvents()
                    frmMain.Interrompi.Visible = False
                    stopaggstor = 0
                    'TEST
                    If ch_test.Checked Then
                        ' The tests run only when ch_test is checked: the progress bar is reset
                        ' before each, and set to 50 after the signal test and 100 after the
                        ' trendline test.
                        frmMain.pbar1.Value = 0
                        PrintMsg("Test degli Stop Loss e Take Profit ...")
                        TestSegnali()
                        ValBarraAvanzamento(50.0)
                        frmMain.pbar1.Value = 0
                        PrintMsg("Test delle perforazioni Trendline ...")
                        TestTrendline()
                        ValBarraAvanzamento(100.0)
                        ' VB evaluates the comparisons before Not, so this is true only when both
                        ' the preference and flagallscattati are True; clearing the flag stops the
                        ' grid from being reopened until it is set again.
                        If Not PreferenzeGenerali.AllarmiApriGrigliaScattati = False And Not flagallscattati = False Then
                            f_gridalarm.MdiParent = frmMain
                            f_gridalarm.Show()
                            f_gridalarm.LoadGrAllarmi()
                            flagallscattati = False
                            Application.DoEvents()
                        End If
                    End If
                    PrintMsg("Fine Elaborazione ...")
                    Cursor.Current = Cursors.Default
                    CursorOn()
                End If
            End With
            ' fscegli is cleared whether or not the folder dialog was confirmed.
            fscegli = False
        ElseIf opti1b.Checked Then
            'file
            PrintMsg("Caricamento Dati da File ASCII ...")
            ' The ASCII branch lets the user pick several files at once and imports them one after
            ' another.
            Dim browse As New OpenFileDialog
            With browse
                .Title = "Import Dati da File ASCII ..."
                .InitialDirectory = path_db & "Import"
                .AddExtension = True
                .DefaultExt = "prn"
                .Multiselect = True
                .Filter = "File PRN (*.prn)|*.prn|File CSV (*.csv)|*.csv|File TXT (*.txt)|*.txt|Tutti i File (*.*)|*.*"
                ' FilterIndex counts from 1 while SelectedIndex counts from 0, so c_estensione's
                ' items must follow the filter order PRN, CSV, TXT, all; index 1, for example,
                ' selects the CSV filter.
                .FilterIndex = c_estensione.SelectedIndex + 1
                .Multiselect = True
                titolo = ""
                .FileName = ""
                ' path and titolo are given starting values here, and path receives the initial
                ' directory before the dialog opens.
                path = .InitialDirectory
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Cursor.Current = Cursors.WaitCursor
                    For i = 0 To .FileNames.Length - 1
                        ' Passes 100 divided by the number of selected files on every pass, for
                        ' example 25 for four files.
                        ValBarraAvanzamento(100 / (.FileNames.Length))
                        frmMain.ToolStripStatusLabel.Text = "Importazione del File ASCII: " & .FileNames(i)
                        Cursor.Current = Cursors.WaitCursor
                        Application.DoEvents()
                        ' Files are imported in the order the dialog returns them, with DoEvents
                        ' before and after each so the status text can refresh.
                        Call ImportaDa(.FileNames(i))
                        Application.DoEvents()
                    Next
                End If
                Application.DoEvents()
                'TEST
                If ch_test.Checked = True Then
                    ' This block lies outside the dialog's OK check, so with ch_test checked the
                    ' tests also run when the file dialog is cancelled.
                    frmMain.pbar1.Value = 0
                    PrintMsg("Test degli Stop Loss e Take Profit ...")
                    TestSegnali()
                    ValBarraAvanzamento(50.0)
                    frmMain.pbar1.Value = 0
                    PrintMsg("Test delle perforazioni Trendline ...")
                    TestTrendline()
                    ValBarraAvanzamento(100.0)
                    If Not PreferenzeGenerali.AllarmiApriGrigliaScattati = False And Not flagallscattati = False Then
                        f_gridalarm.MdiParent = frmMain
                        f_gridalarm.Show()
                        f_gridalarm.LoadGrAllarmi()
                        flagallscattati = False
                        Application.DoEvents()
                    End If
                End If
                ' CursorOn is called here whether or not the dialog was confirmed.
                PrintMsg("Fine Elaborazione ...")
                CursorOn()
                Cursor.Current = Cursors.Default
            End With
            fscegli = False
        ElseIf opti1c.Checked Then
            'esporta titoli
            EsportaSu()
        End If
    End Sub

    ''' <summary>
    ''' The template holds, one per line: the mode digit, the eleven column combos, combod, combot,
    ''' the ch_creatit, ch_expall and ch_test states, the extension, the delimiter and the
    ''' ch_tickname state; any code reading it must use this same order.
    ''' </summary>
    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        'File Manager - Salva con nome
        Dim browse As New SaveFileDialog
        Dim mystr As String
        With browse
            .Title = "Salva le opzioni del Wizard di Import/Export su Modello ..."
            .InitialDirectory = path_db & "Modelli"
            .AddExtension = True
            .DefaultExt = "wie"
            .OverwritePrompt = True
            .Filter = "File Modello Wizard I/E (*.wie)|*.wie"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim file As String
                file = .FileName()
                ' The old file is deleted first because WriteAllText is called with append set to
                ' True and would otherwise add to the old contents.
                If My.Computer.FileSystem.FileExists(file) Then Kill(file)
                mystr = ""
                ' Mode is 0 for folder, 1 for file and 2 for export; with no option checked the
                ' mode line is left out and every later line moves up by one.
                If opti1a.Checked Then
                    mystr = "0" & vbCrLf
                ElseIf opti1b.Checked Then
                    mystr = "1" & vbCrLf
                ElseIf opti1c.Checked Then
                    mystr = "2" & vbCrLf
                End If
                'intestazione file
                mystr = mystr & combo0.Text & vbCrLf
                mystr = mystr & combo1.Text & vbCrLf
                mystr = mystr & combo2.Text & vbCrLf
                mystr = mystr & combo3.Text & vbCrLf
                mystr = mystr & combo4.Text & vbCrLf
                mystr = mystr & combo5.Text & vbCrLf
                mystr = mystr & combo6.Text & vbCrLf
                mystr = mystr & combo7.Text & vbCrLf
                mystr = mystr & combo8.Text & vbCrLf
                mystr = mystr & combo9.Text & vbCrLf
                mystr = mystr & combo10.Text & vbCrLf
                mystr = mystr & combod.Text & vbCrLf
                mystr = mystr & combot.Text & vbCrLf
                ' Str puts a leading space before a non-negative number, so Trim leaves the line a
                ' bare digit.
                mystr = mystr & Trim(Str(Math.Abs(Val(ch_creatit.CheckState)))) & vbCrLf
                mystr = mystr & Trim(Str(Math.Abs(Val(ch_expall.CheckState)))) & vbCrLf
                mystr = mystr & Trim(Str(Math.Abs(Val(ch_test.CheckState)))) & vbCrLf
                mystr = mystr & c_estensione.Text & vbCrLf
                mystr = mystr & c_delimit.Text & vbCrLf
                mystr = mystr & Trim(Str(Math.Abs(Val(ch_tickname.CheckState)))) & vbCrLf
                ' The whole text is built first and then written in a single call.
                My.Computer.FileSystem.WriteAllText(file, mystr, True)
            End If
        End With
    End Sub

End Class
