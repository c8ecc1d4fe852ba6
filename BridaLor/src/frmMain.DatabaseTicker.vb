' Switches the data database the main form works on, either by creating one from an empty
' template, copying the current one under a new name or opening an existing file. Each path stops
' the timers, closes the child windows and the shared connection DBConnessione2, reopens that
' connection on the new file, runs TestDBDATIFields and clears the active portfolio before turning
' the timers back on. The same code builds and refreshes the ticker strip from the comma-separated
' record numbers in PreferenzeGenerali.TickerBarListaTitoli. CreaBarraTicker must add the items
' before TimerTicker_Tick can update them by position. The rest keeps the two Excel toggles in
' step and writes the layout of the open windows to a template file.
#Region "Imports"
Imports System.Data.OleDb
Imports BridaLor.MMain
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub NuovoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripMenuItem.Click, NewToolStripMenuItem.Click

        ' With Resume Next every failing statement is passed over, so errors count only where
        ' Err.Number is tested after the copy and after opening the connection.
        On Error Resume Next

        ' The Tag records the last action so that a plain click on the split button repeats it;
        ' spldatabase_ButtonClick maps 2 to this handler.
        spldatabase.Tag = 2
        spldatabase.Image = My.Resources.NewDocumentHS
        spldatabase.ToolTipText = "Crea un Nuovo Database Dati"
        spldatabase.Text = "Crea"

        Dim nome_db_temp As String = ""

        ' Cancelling the box or clearing it gives an empty string, and the sub leaves before
        ' anything has changed.
        nome_db_temp = InputBox("Digitare il nome del nuovo Database Dati di BridaLor :", PGLABEL, "NuovoDB.mdb")
        If nome_db_temp = "" Then Exit Sub

        ' The extension is added only when ".mdb" appears nowhere in the name, in any case:
        ' "Prova" becomes "Prova.mdb" and "Prova.MDB" stays as it is.
        If InStr(LCase(nome_db_temp), ".mdb") = 0 Then nome_db_temp = nome_db_temp & ".mdb"
        ' Dir returns an empty string when no file matches, so a non-empty result means the target
        ' already exists and is never overwritten.
        If Dir(path_db + nome_db_temp) <> "" Then
            MsgBox("File di Database già esistente !!!  Ripetere l'operazione con un nome di file diverso.", MsgBoxStyle.Critical, PGLABEL)
            Exit Sub
        End If

        ' The timers are stopped before the connection goes away, so the DoEvents calls below
        ' cannot run a tick against a closed or missing connection.
        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Child windows are closed first because they work through the connection that is about to
        ' be replaced.
        CloseAllToolStripMenuItem_Click(Nothing, Nothing)

        DBConnessione2.Close()
        DBConnessione2 = Nothing
        My.Application.DoEvents()

        ' The new database is a file copy of the empty template in path_db, so it starts with the
        ' template's tables and nothing else.
        FileCopy(path_db + "MomDatiVTPrototipoVuoto.mdb", path_db + nome_db_temp)

        ' Any nonzero error number at this point ends the whole application with End instead of
        ' going on with a database that may not exist.
        If Err.Number Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  " & Err.Description, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            End
        End If

        name_db2 = path_db + nome_db_temp
        ' The Jet 4.0 provider opens the .mdb file directly from its full path.
        DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)

        DBConnessione2.Open()
        ' Only error number 5 is reported and ends the program; any other error from Open is
        ' passed over by Resume Next.
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            End
        End If
        TestDBDATIFields()

        ' Only the bare file name is stored as the last database, with no path. The portfolio
        ' name, rnportafoglio and the stored record number go back to empty and 0, meaning no
        ' portfolio is active on the new file.
        PreferenzeGenerali.GeneraleNomeUltimoDB = nome_db_temp
        StatusNameDBLabel.Text = nome_db_temp
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
        rnportafoglio = 0
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

        ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
        fscegli = 0
        Cursor = Cursors.Default

        ' timer1 always restarts, while the Excel timer follows the toolbar button and the ticker
        ' timer follows the menu check state.
        timer1.Enabled = True
        If AggiornaDaExcelButton.Checked Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True

        End If

    End Sub

    Private Sub SalvaConNomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SalvaConNomeToolStripMenuItem.Click
        ' Errors are passed over as in the handler for a new database, and only error 5 on Open is
        ' reported below.
        On Error Resume Next

        ' Tag 3 makes the split button's plain click repeat a save under a new name.
        spldatabase.Tag = 3
        spldatabase.Image = My.Resources.saveHS
        spldatabase.ToolTipText = "Salva un Database Dati con Nome"
        spldatabase.Text = "Salva"


        Dim t As Object
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim fileName As String

        SaveFileDialog1.Title = "Salva con Nome il Database Dati corrente ..."
        SaveFileDialog1.InitialDirectory = path_db
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "mdb"
        SaveFileDialog1.OverwritePrompt = True
        ' The dialog offers only .mdb files and asks before overwriting, so choosing an existing
        ' file is confirmed by the user before the copy replaces it.
        SaveFileDialog1.Filter = "File Database Access 97 (*.mdb)|*.mdb"

        ' Process input if the user clicked OK.
        If SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fileName = SaveFileDialog1.FileName

            ' The system database name_db is never used as a copy target.
            ' Mono's dialog gives the path with "/" and name_db has "\": both take the system's separator.
            If fileName.Replace("\"c, IO.Path.DirectorySeparatorChar) = name_db.Replace("\"c, IO.Path.DirectorySeparatorChar) Then
                MsgBox("Copia del Database non autorizzata. Non è possibile copiare il Database Dati sul Database di Sistema !!!", MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
                Exit Sub
            End If

            ' The timers are stopped only after the user confirms a name. If the dialog is
            ' cancelled they keep running and are simply enabled again at the end.
            timer1.Enabled = False
            TimerExcel.Enabled = False
            TimerTicker.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            CloseAllToolStripMenuItem_Click(Nothing, Nothing)

            DBConnessione2.Close()
            DBConnessione2 = Nothing
            My.Application.DoEvents()

            ' The file behind the current connection is copied, which works because the connection
            ' was closed just before.
            FileCopy(name_db2, fileName)
            My.Application.DoEvents()
            ' For five seconds the code loops, letting the UI keep processing messages with
            ' DoEvents, before the copy is opened. DateAdd("s", 5, t) is the start time plus five
            ' seconds.
            t = Now()
            Do While DateTime.Compare(Now(), DateAdd("s", 5, t)) < 0
                Application.DoEvents()
            Loop

            ' From here on the connection points at the copy, so later edits go to the new file
            ' and the original stays as it was at the moment of the copy.
            name_db2 = fileName
            DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)

            DBConnessione2.Open()
            If Err.Number = 5 Then
                MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
                End
            End If
            TestDBDATIFields()

            ' The directory prefix is cut off by its length: with InitialDirectory "C:\Dati\" and
            ' file "C:\Dati\Copia.mdb", Mid starts at character 9 and gives "Copia.mdb". For a
            ' file in another folder it returns whatever text lies past that many characters.
            PreferenzeGenerali.GeneraleNomeUltimoDB = Mid(fileName, Len(SaveFileDialog1.InitialDirectory) + 1)

            StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB
            PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
            rnportafoglio = 0
            PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

            ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
            fscegli = 0
            Me.Cursor = Cursors.Default
        End If

        ' These lines sit outside the If, so the timers are restored whether the user saved or
        ' cancelled.
        timer1.Enabled = True
        If AggiornaDaExcelButton.Checked Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True

        End If
    End Sub

    Private Sub ApriDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriDatabaseToolStripMenuItem.Click, OpenToolStripMenuItem.Click
        ' Unlike the other two handlers, this one stops the timers before the dialog opens, and
        ' the block at the end enables them again even when the dialog is cancelled.
        On Error Resume Next

        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False
        ' Tag 1 makes the split button's plain click open a database. It is also the fallback for
        ' any unknown Tag.
        spldatabase.Tag = 1
        spldatabase.Image = My.Resources.openfolderHS
        spldatabase.ToolTipText = "Apri un Database Dati"
        spldatabase.Text = "Apri"

        Dim OpenFileDialog1 As New OpenFileDialog
        Dim fileName As String
        OpenFileDialog1.Title = "Apri un Database Dati di Miroto ..."
        OpenFileDialog1.InitialDirectory = path_db
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.DefaultExt = "mdb"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "File Database Access 97 (*.mdb)|*.mdb"

        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fileName = OpenFileDialog1.FileName
            ' Child windows close only after a file has been chosen, so cancelling leaves the
            ' current work untouched.
            CloseAllToolStripMenuItem_Click(Nothing, Nothing)

            Me.Cursor = Cursors.WaitCursor
            DBConnessione2.Close()
            DBConnessione2 = Nothing
            My.Application.DoEvents()

            ' The chosen file is opened as it is, with no copy, and becomes the database for all
            ' later queries.
            name_db2 = fileName
            DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
            DBConnessione2.Open()
            If Err.Number = 5 Then
                MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
                End
            End If
            TestDBDATIFields()

            ' The stored name is derived as in the save handler, by cutting off as many characters
            ' as the initial directory is long.
            PreferenzeGenerali.GeneraleNomeUltimoDB = Mid(fileName, Len(OpenFileDialog1.InitialDirectory) + 1)
            StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB
            PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
            rnportafoglio = 0
            PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

            ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
            fscegli = 0
            Me.Cursor = Cursors.Default
        End If

        timer1.Enabled = True
        If AggiornaDaExcelButton.Checked Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True

        End If


    End Sub

    Private Sub CiclaAggExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The options form is created on every click, even when it is not shown.
        Dim form As New f_opzioni
        On Error Resume Next

        ' AggiornaDaExcelButton and AggiornaDaExcel mirror each other. Setting Checked from code does
        ' not raise Click, so the two handlers do not call each other.
        PreferenzeGenerali.ExcelRipetiCiclicamente = AggiornaDaExcelButton.Checked
        If AggiornaDaExcelButton.Checked Then
            If PreferenzeGenerali.ExcelVisualizzaOpzioni Then
                ' ftipoprefer is set to 3 just before the modal options dialog opens. The dialog
                ' is shown only when ExcelVisualizzaOpzioni is on.
                ftipoprefer = 3
                form.ShowDialog()
            End If
            AggiornaDaExcel.Checked = True
            ' The interval in seconds is turned into milliseconds: "30" gives 30000. A value that
            ' gives 0 is rejected by Timer.Interval, and Resume Next leaves the earlier interval
            ' in place.
            TimerExcel.Interval = Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000
            TimerExcel.Enabled = True
        Else
            AggiornaDaExcel.Checked = False
            TimerExcel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same logic as CiclaAggExcel_Click, driven by the menu item and mirrored onto the toolbar
    ''' button.
    ''' </summary>
    Private Sub AggiornaDaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaDaExcel.Click
        Dim form As New f_opzioni
        On Error Resume Next

        PreferenzeGenerali.ExcelRipetiCiclicamente = AggiornaDaExcel.Checked
        If AggiornaDaExcel.Checked Then
            If PreferenzeGenerali.ExcelVisualizzaOpzioni Then
                ftipoprefer = 3
                form.ShowDialog()
            End If
            ' Setting Checked from code does not raise Click, so updating the button does not call
            ' the other handler again.
            AggiornaDaExcelButton.Checked = True
            TimerExcel.Interval = Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000
            TimerExcel.Enabled = True
        Else
            AggiornaDaExcelButton.Checked = False
            TimerExcel.Enabled = False
        End If

    End Sub

    Public Sub TimerExcel_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerExcel.Tick
        ' Each tick runs the Excel update. Any error is passed over, so a failed update does not
        ' stop the timer.
        On Error Resume Next
        EseguiAggiornaDaExcel()
    End Sub
    ''' <summary>
    ''' Crea barra Ticker
    ''' </summary>
    Public Sub CreaBarraTicker()

        ' Builds one strip item per record number in the list, with placeholder values that
        ' TimerTicker_Tick fills in later. Errors are passed over throughout.
        On Error Resume Next

        l_barraticker.Text = "Ultimi Valori:  " & Format(Now, "ddd dd MMM  HH:mm")

        ' The first two items stay and every later one is removed, always at index 2 because the
        ' items shift down. The count is fixed when the loop starts: with 5 items, n runs 2 to 4
        ' and three removals leave 2.
        For n As Integer = 2 To TickerToolStrip.Items.Count - 1
            TickerToolStrip.Items.Remove(TickerToolStrip.Items(2))

        Next

        ' The trimmed list is written back to the preferences, so the tick handler sees the same
        ' text.
        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)

        If Len(PreferenzeGenerali.TickerBarListaTitoli) = 0 Then
            Exit Sub
        End If

        Dim codice_temp As String = ""
        Dim carattere_temp As String = ""

        ' Characters are collected until a comma. The last character is added before its code is
        ' processed, so "12,7" yields "12" at the comma and then "7" at the end.
        For i As Integer = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
            carattere_temp = Mid(PreferenzeGenerali.TickerBarListaTitoli, i, 1)
            If carattere_temp = "," Or i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                If i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then codice_temp = codice_temp & carattere_temp
                Dim nometitolo_temp As String = ""
                Dim rn_temp As Long = 0
                Dim dataultimo_temp As Single = 0
                Dim differenzapercentualeultimo_temp As Single = 0
                ' The collected text is converted to a Long by implicit conversion. If that fails,
                ' rn_temp stays 0 and the query looks up RN=0.
                rn_temp = codice_temp
                Dim cmd = New OleDbCommand
                cmd.Connection = DBConnessione2

                cmd.CommandType = CommandType.Text
                ' The fourth selected column is the one named by TickerBarTickerVisualizzato,
                ' which is why Item(3) below reads the label shown on the strip.
                cmdsql = "SELECT Nome, Tipo, Paniere, " & PreferenzeGenerali.TickerBarTickerVisualizzato & " FROM Titoli WHERE RN=" & Trim(Str(rn_temp))
                cmd.CommandText = cmdsql
                Dim da = New OleDbDataAdapter
                da.SelectCommand = cmd
                Dim ds = New DataSet
                da.Fill(ds)
                ' If no row has that RN, the label stays empty but an item is still added, so
                ' positions stay aligned with the list.
                If ds.Tables(0).Rows.Count > 0 Then
                    nometitolo_temp = Trim(ds.Tables(0).Rows(0).Item(3))
                End If
                ds = Nothing
                da = Nothing
                cmd = Nothing
                ' Each code adds exactly one item, in list order, so the code at position k
                ' (starting from 0) lives at index 2 + k. TimerTicker_Tick depends on this.
                TickerToolStrip.Items.Add(nometitolo_temp & " 0.00 0.00%")
                TickerToolStrip.Items(TickerToolStrip.Items.Count - 1).Image = My.Resources.uguale
                TickerToolStrip.Items(TickerToolStrip.Items.Count - 1).ImageTransparentColor = Color.Black
                TickerToolStrip.Items(TickerToolStrip.Items.Count - 1).DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                TickerToolStrip.Items(TickerToolStrip.Items.Count - 1).TextImageRelation = TextImageRelation.TextBeforeImage

                codice_temp = ""
            Else
                codice_temp = codice_temp & carattere_temp
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes each strip item with today's close and change for its record number, walking the
    ''' same list as CreaBarraTicker. Errors are passed over, including an index past the strip's
    ''' end when the list has changed since the strip was built.
    ''' </summary>
    Private Sub TimerTicker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTicker.Tick

        On Error Resume Next

        l_barraticker.Text = "Ultimi Valori:  " & Format(Now, "ddd dd MMM  HH:mm")

        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)

        If Len(PreferenzeGenerali.TickerBarListaTitoli) = 0 Then
            Exit Sub
        End If

        Dim codice_temp As String = ""
        Dim carattere_temp As String = ""
        Dim colonna_temp As Integer

        ' colonna_temp starts at 1 and is raised before each code, so the first code updates item
        ' 2, matching the layout that CreaBarraTicker builds.
        colonna_temp = 1
        For i As Integer = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
            carattere_temp = Mid(PreferenzeGenerali.TickerBarListaTitoli, i, 1)
            If carattere_temp = "," Or i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                If i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then codice_temp = codice_temp & carattere_temp
                Dim nometitolo_temp As String = ""
                Dim rn_temp As Long = 0
                Dim dataultimo_temp As Single = 0
                Dim differenzapercentualeultimo_temp As Single = 0
                colonna_temp = colonna_temp + 1
                rn_temp = codice_temp
                Dim cmd = New OleDbCommand
                cmd.Connection = DBConnessione2

                cmd.CommandType = CommandType.Text
                ' The label query is the same as in CreaBarraTicker, so the name shown follows the
                ' current TickerBarTickerVisualizzato setting.
                cmdsql = "SELECT Nome, Tipo, Paniere, " & PreferenzeGenerali.TickerBarTickerVisualizzato & " FROM Titoli WHERE RN=" & Trim(Str(rn_temp))
                cmd.CommandText = cmdsql
                Dim da = New OleDbDataAdapter
                da.SelectCommand = cmd
                Dim ds = New DataSet
                da.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    nometitolo_temp = Trim(ds.Tables(0).Rows(0).Item(3))
                End If
                ds = Nothing
                da = Nothing
                cmd = Nothing

                rn_temp = codice_temp
                cmd = New OleDbCommand
                cmd.Connection = DBConnessione2

                cmd.CommandType = CommandType.Text
                ' The %n and %d markers are filled in by SetParSQL with the record number and
                ' today's date, so only a row for today is read.
                cmdsql = "SELECT Data, Chiusura, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                SetParSQL(cmdsql, rn_temp, Today)
                cmd.CommandText = cmdsql
                da = New OleDbDataAdapter
                da.SelectCommand = cmd
                ds = New DataSet
                da.Fill(ds)
                ' With no row for today, the close and the change both stay 0 and the item shows
                ' the equal sign.
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Column 1 is Chiusura and column 2 is Differenza. Each goes through Str
                    ' before being stored as a Single.
                    dataultimo_temp = Trim(Str(ds.Tables(0).Rows(0).Item(1)))
                    differenzapercentualeultimo_temp = Trim(Str(ds.Tables(0).Rows(0).Item(2)))
                End If
                ds = Nothing
                da = Nothing
                cmd = Nothing

                ' Values above 999 get thousands grouping and two decimals, smaller ones three
                ' decimals. In an English-style culture, 1234.5 shows as "1,234.50" and 12.3456 as
                ' "12.346".
                If dataultimo_temp > 999 Then
                    TickerToolStrip.Items(colonna_temp).Text = nometitolo_temp & " " & Format(dataultimo_temp, "##,##0.00") & " " & Format(differenzapercentualeultimo_temp, "0.00") & "%"
                Else
                    TickerToolStrip.Items(colonna_temp).Text = nometitolo_temp & " " & Format(dataultimo_temp, "##0.000") & " " & Format(differenzapercentualeultimo_temp, "0.00") & "%"
                End If

                ' The image follows the sign of the change: negative, positive, or exactly zero
                ' for the equal sign.
                If differenzapercentualeultimo_temp < 0 Then
                    TickerToolStrip.Items(colonna_temp).Image = My.Resources.Frecciagiu
                Else
                    If differenzapercentualeultimo_temp > 0 Then
                        TickerToolStrip.Items(colonna_temp).Image = My.Resources.GoToPreviousMessage
                    Else
                        TickerToolStrip.Items(colonna_temp).Image = My.Resources.uguale
                    End If
                End If
                TickerToolStrip.Items(colonna_temp).ImageTransparentColor = Color.Black
                TickerToolStrip.Items(colonna_temp).DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                TickerToolStrip.Items(colonna_temp).TextImageRelation = TextImageRelation.TextBeforeImage

                codice_temp = ""
            Else
                codice_temp = codice_temp & carattere_temp
            End If
        Next

    End Sub

    Private Sub Wizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WizardImportExportToolStripMenuItem.Click, Wizard.Click
        On Error Resume Next

        ' The shared default instance of the wizard form is shown as a child window of this form.
        f_wizardio.MdiParent = Me
        f_wizardio.Show()

    End Sub

    Private Sub EditAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAll.Click, EditDiTuttiIDatiToolStripMenuItem.Click
        On Error Resume Next
        ' The default instance of f_split opens as a child window, like the wizard above.
        f_split.MdiParent = Me
        f_split.Show()

    End Sub

    ''' <summary>
    ''' Gestisce click sul bottone apri rapida
    ''' </summary>
    Private Sub spldatabase_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spldatabase.ButtonClick
        On Error Resume Next
        ' The three database handlers store their Tag values here. Tag 1, 2 or 3 repeats the
        ' matching action, and any other value, including an unset Tag, opens a database.
        Select Case spldatabase.Tag
            Case 1
                ApriDatabaseToolStripMenuItem_Click(Nothing, Nothing)
            Case 2
                NuovoToolStripMenuItem_Click(Nothing, Nothing)
            Case 3
                SalvaConNomeToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
                ApriDatabaseToolStripMenuItem_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.Click
        Dim index As Integer
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim fileName As String

        On Error Resume Next

        SaveFileDialog1.Title = "Salva Area di Lavoro attuale su File Modello ..."
        ' "Modelli" is appended straight onto path_db, so this assumes path_db ends with a
        ' separator.
        SaveFileDialog1.InitialDirectory = path_db & "Modelli"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "alx"
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.Filter = "File Modello Area di Lavoro (*.alx)|*.alx"

        ' Process input if the user clicked OK.
        If SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fileName = SaveFileDialog1.FileName

            ' An existing file is deleted first because WriteAllText below appends, and without
            ' the delete the new layout would be added after the old one.
            If My.Computer.FileSystem.FileExists(fileName) Then Kill(fileName)
            Dim stringa_out As String = ""

            ' Each open form, this one included, becomes one line: name, X, Y, width, height,
            ' Child or NoChild, then its caption. A form with MdiParent set is marked Child.
            For index = 0 To My.Application.OpenForms.Count - 1
                If IsNothing(My.Application.OpenForms.Item(index).MdiParent) Then
                    stringa_out = stringa_out & My.Application.OpenForms.Item(index).Name & "," & Trim(Str(My.Application.OpenForms.Item(index).Location.X)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Location.Y)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Size.Width)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Size.Height)) & ",NoChild," & My.Application.OpenForms.Item(index).Text & vbCrLf
                Else
                    stringa_out = stringa_out & My.Application.OpenForms.Item(index).Name & "," & Trim(Str(My.Application.OpenForms.Item(index).Location.X)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Location.Y)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Size.Width)) & "," & Trim(Str(My.Application.OpenForms.Item(index).Size.Height)) & ",Child," & My.Application.OpenForms.Item(index).Text & vbCrLf
                End If
            Next
            ' The whole text is written in one call at the end, so nothing is written when no line
            ' was built.
            My.Computer.FileSystem.WriteAllText(fileName, stringa_out, True)
        End If
    End Sub


End Class
