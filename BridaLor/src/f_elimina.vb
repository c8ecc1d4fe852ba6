Imports System.Data.OleDb
Public Class f_elimina
    ''' <summary>
    ''' The title shows the name of the current database taken from the preferences. The order of
    ''' the steps is: dates first, then the checkbox states, then the group list.
    ''' </summary>
    Private Sub f_elimina_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Funzioni Avanzate di Cancellazione [Database: " + MMain.PreferenzeGenerali.GeneraleNomeUltimoDB + "] ..."

        '===================================
        DTPicker1.Value = Now()
        ' Both pickers start at the current date and time. These are the bounds that
        ' SQLDeleteValori receives in the date-range branches until the user changes them.
        DTPicker2.Value = Now()
        '===================================
        ImpostaComandi()
        '
        LoadPanieriList()
    End Sub
    ''' <summary>
    ''' One entry per distinct Paniere value, in sorted order. Rebuilt after every deletion so
    ''' groups whose securities were all removed disappear from the list.
    ''' </summary>
    Private Sub LoadPanieriList()
        '-------------------------------------------------------------------------------------------------------------
        ' carica la lista dei panieri 
        '-------------------------------------------------------------------------------------------------------------
        Dim dTable As DataSet
        ' This routine runs at Load and again at the end of every deletion. Each run clears and
        ' refills c_paniere, so the group choice resets to the first group after each run.
        Dim a As OleDbDataAdapter
        Dim cmd As New OleDbCommand
        Dim row As DataRow
        '
        c_paniere.Items.Clear()
        '
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' GROUP BY returns one row per distinct Paniere value, and ORDER BY sorts the list by
            ' that value.
            .CommandText = "SELECT Titoli.Paniere FROM Titoli GROUP BY Titoli.Paniere ORDER BY Titoli.Paniere "
        End With
        a = New OleDbDataAdapter
        a.SelectCommand = cmd
        dTable = New DataSet
        a.Fill(dTable)
        ' With an empty Titoli table no rows come back, the list stays empty, and the preselection
        ' below is skipped.
        If dTable.Tables(0).Rows.Count > 0 Then
            For Each row In dTable.Tables(0).Rows
                ' Names are trimmed before listing, so the group name later placed into the WHERE
                ' clause is the trimmed form.
                c_paniere.Items.Add(Trim(row("Paniere")))
            Next
        End If
        ' Setting these to Nothing only releases the references held by this routine.
        dTable = Nothing
        a = Nothing
        cmd = Nothing
        ' Preselects the first group so c_paniere.Text holds a group name when r_paniere is
        ' chosen. With no groups the index stays -1 and Text is empty.
        If c_paniere.Items.Count > 0 Then c_paniere.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The form closes without touching the database. Deletions happen only in
    ''' eseguicancellazione_Click.
    ''' </summary>
    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        '
        Close()

    End Sub

    ''' <summary>
    ''' Every change of selection resets all checkboxes and panels through ImpostaComandi. Boxes the
    ''' user ticked by hand before switching items are lost.
    ''' </summary>
    Private Sub listacanc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listacanc.SelectedIndexChanged
        ImpostaComandi()
    End Sub
    ''' <summary>
    ''' Each Case sets every deletion box explicitly, with its Enabled state before its Checked
    ''' state. The state left on screen therefore depends only on the chosen item, not on what was
    ''' ticked before.
    ''' </summary>
    Private Sub ImpostaComandi()
        ' Matches the exact item strings loaded into listacanc by the designer, so renaming an
        ' item there silently disables its Case. At Load nothing is selected, Text is empty, no
        ' Case matches and the controls keep their designer states.
        Select Case listacanc.Text
            ' Only c_deleteall is enabled and checked. eseguicancellazione_Click tests that box
            ' before any other, so this one box decides the whole run.
            Case "SVUOTA IL DATABASE DATI"
                l_prop.Text = "Svuota e ricompatta completamente il Database corrente dei Dati." + Chr(13) + Chr(10) + "Tutti i Titoli e tutti i Dati presenti andranno persi."
                c_deleteall.Enabled = True
                c_deleteall.Checked = True
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                ' This line has to stay after the c_deletestorici.Checked assignment above it.
                ' Setting Checked raises c_deletestorici_CheckedChanged, which also switches
                ' Panel2, and the later explicit value is the one that lasts. The same ordering is
                ' used in every Case.
                Panel2.Enabled = False
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                ' Kept after the c_deletetitoli.Checked assignment because
                ' c_deletetitoli_CheckedChanged sets Panel3.Enabled from that box. Placing the
                ' assignment here makes the Case decide the final state, not the handler.
                Panel3.Enabled = False
                ' r_alltitoli is set in every Case, so each change of item resets the scope to all
                ' securities.
                r_alltitoli.Checked = True
                '
            Case "ELIMINA PORTAFOGLI"
                ' The securities box is enabled but unchecked, so the user can add a securities
                ' deletion. Ticking it raises c_deletetitoli_CheckedChanged, which enables Panel3
                ' and lets the scope change.
                l_prop.Text = "Consente di eliminare tutti i Portafogli in archivio con tutte le Liste Titoli." + Chr(13) + Chr(10) + "I Titoli con i relativi Dati e Grafici non verranno cancellati."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = True
                c_deleteport.Checked = True
                c_deletetitoli.Enabled = True
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                Panel3.Enabled = False
                r_alltitoli.Checked = True
                '
            Case "ELIMINA TITOLI"
                ' Portfolios stay enabled but unchecked. Panel3 is enabled so the scope can be all
                ' securities, one group or one security.
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Titoli con i relativi Dati Storici," + Chr(13) + Chr(10) + "Dati Odierni, Operazioni e Studi Grafici."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = True
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = True
                c_deletetitoli.Checked = True
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
            Case "ELIMINA DATI STORICI"
                ' Panel2 is enabled here so the user can choose between all history and the date
                ' range of DTPicker1 and DTPicker2. r_alldata is the default.
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Dati Storici di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = True
                Panel2.Enabled = True
                r_alldata.Checked = True
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
            Case "ELIMINA DATI ODIERNI"
                ' This Case and the three after it do not set r_alldata, so it keeps its earlier
                ' value. eseguicancellazione_Click reads r_alldata only when c_deletestorici is
                ' checked, and these Cases leave that box unchecked.
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Dati Odierni di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                ' Panel2 stays disabled because history deletion is not preselected. Ticking
                ' c_deletestorici later enables it again through c_deletestorici_CheckedChanged.
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = True
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
            Case "ELIMINA ENTITÀ GRAFICHE"
                ' Only the graphic-entity box is checked. The history, today's data, SL/TP and
                ' alarm boxes stay enabled so they can be combined in the same run.
                l_prop.Text = "Consente di eliminare tutte le Entità presenti negli Studi Grafici di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = True
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
            Case "ELIMINA SL E TP"
                l_prop.Text = "Consente di eliminare tutti gli Stop Loss e Take Profit impostati per tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = True
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
            Case "ELIMINA ALLARMI SCATTATI"
                ' As with the three Cases above, the other per-data boxes stay enabled and
                ' unchecked, and the scope stays selectable.
                l_prop.Text = "Consente di eliminare tutti gli Allarmi già scattati."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = True
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                '
        End Select
    End Sub

    ''' <summary>
    ''' Panel2 simply follows this box, both on and off.
    ''' </summary>
    Private Sub c_deletestorici_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_deletestorici.CheckedChanged
        If c_deletestorici.Checked = True Then
            Panel2.Enabled = True
        Else
            Panel2.Enabled = False
        End If
        ' Panel3 is only enabled here, never disabled; turning it off is left to
        ' c_deletetitoli_CheckedChanged and ImpostaComandi.
        If c_deletestorici.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next three only ever enable Panel3. Unchecking one of these boxes
    ''' leaves the scope choice as it was.
    ''' </summary>
    Private Sub c_deleteeod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_deleteeod.CheckedChanged
        If c_deleteeod.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deleteentita_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_deleteentita.CheckedChanged
        If c_deleteentita.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deletesltp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_deletesltp.CheckedChanged
        If c_deletesltp.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deletealarm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_deletealarm.CheckedChanged
        If c_deletealarm.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The only handler that disables Panel3. Unchecking this box disables the scope choice even if
    ''' other deletion boxes are still checked.
    ''' </summary>
    Private Sub c_deletetitoli_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_deletetitoli.CheckedChanged
        ' This also runs when ImpostaComandi sets Checked and the value actually changes. Setting
        ' the same value again raises no event.
        If c_deletetitoli.Checked = True Then
            Panel3.Enabled = True
        Else
            Panel3.Enabled = False
        End If
        '
    End Sub

    ''' <summary>
    ''' Runs the checked deletions in three mutually exclusive paths: whole database, portfolios
    ''' and/or securities, or the per-data options for all securities, one group or one security.
    ''' </summary>
    Private Sub eseguicancellazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eseguicancellazione.Click
        ' A confirmation and an optional choice of security come first. Then the cursor is
        ' switched off, one deletion path runs, the group list is reloaded, and the cursor is
        ' restored.
        Dim dTable As DataSet
        Dim a As OleDbDataAdapter
        Dim cmd As New OleDbCommand
        Dim row As DataRow
        Dim LTit As Long
        '
        Dim ris As Integer
        '
        Dim t As String
        '====================================================================
        ris = MMain.SeiSicuroNo("Vuoi veramente proseguire con l'eliminazione delle voci selezionate ?")
        ' A result of 0 leaves before any table is touched or the cursor changes.
        If ris = 0 Then Exit Sub
        '====================================================================
        If r_titolo.Checked = True Then
            ' rntitolo is reset to 0 before the chooser opens. If it is still 0 after f_scegli
            ' closes, the method leaves with nothing deleted and the cursor untouched.
            rntitolo = 0
            f_scegli.ShowDialog()
            If rntitolo = 0 Then Exit Sub
            LTit = rntitolo
        Else
            ' With any other scope LTit stays 0. The all-securities branches pass 0 directly and
            ' the group branches pass each row's RN, so LTit is read only in the single-security
            ' branches.
            LTit = 0
        End If
        '====================================================================
        t = "Cancellazioni sul DataBase di Miroto in corso ..."
        ' CursorOff receives the progress message and is paired with the CursorOn call at the end
        ' of this method.
        CursorOff(t)
        Cursor.Current = Cursors.WaitCursor
        ' Overrides every other option. Nine deletions of 10 each move the progress bar by 90
        ' before compaction. Compaction runs last, after every table has been emptied.
        If c_deleteall.Checked Then
            ' Every call except SQLDeletePortafogli gets 0, the same value the all-securities
            ' branches use, and the history call gets Date.MinValue for both bounds.
            SQLDeletePortafogli()
            ValBarraAvanzamento(10)
            SQLDeleteOperazioni(0)
            ValBarraAvanzamento(10)
            SQLDeleteTitoliPortafoglio(0)
            ValBarraAvanzamento(10)
            SQLDeleteTitoli(0)
            ValBarraAvanzamento(10)
            SQLDeleteValori(0, Date.MinValue, Date.MinValue)
            ValBarraAvanzamento(10)
            SQLDeleteDatiGenetico(0)
            ValBarraAvanzamento(10)
            SQLDeleteElementiGrafici(0)
            ValBarraAvanzamento(10)
            SQLDeleteSLeTP(0)
            ValBarraAvanzamento(10)
            SQLDeleteAlarm(0)
            ValBarraAvanzamento(10)
            ' Compaction is started through the main window's menu handler with no sender or event
            ' arguments.
            frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)
        Else
            '
            If c_deleteport.Checked = True Then
                ' Portfolio deletion also clears Operazioni and TitoliPortafoglio for every
                ' security, with 3 × 5 = 15 of progress. If the securities box is also checked,
                ' the block below clears those two tables again.
                SQLDeletePortafogli()
                ValBarraAvanzamento(5)
                SQLDeleteOperazioni(0)
                ValBarraAvanzamento(5)
                SQLDeleteTitoliPortafoglio(0)
                ValBarraAvanzamento(5)
            End If
            '
            If c_deletetitoli.Checked = True Then
                '
                If r_alltitoli.Checked = True Then
                    ' Eight deletions of 5 each add 40 to the progress bar before compaction.
                    SQLDeleteTitoli(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteOperazioni(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteTitoliPortafoglio(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteValori(0, Date.MinValue, Date.MinValue)
                    ValBarraAvanzamento(5)
                    SQLDeleteDatiGenetico(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteElementiGrafici(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteSLeTP(0)
                    ValBarraAvanzamento(5)
                    SQLDeleteAlarm(0)
                    ValBarraAvanzamento(5)
                    ' Among the securities deletions only the all-securities branch compacts;
                    ' group and single-security branches leave the file uncompacted.
                    frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)
                    '
                ElseIf r_paniere.Checked = True Then
                    '
                    cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "
                    ' The group name is taken from c_paniere.Text, passed through ClearPercent,
                    ' and given to SetParSQL together with the query text that holds the %s
                    ' marker.
                    SetParSQL(cmdsql, ClearPercent(c_paniere.Text))
                    ' A new command is built here, so the query runs on DBConnessione2 with the
                    ' text just prepared in cmdsql.
                    cmd = New OleDbCommand
                    With cmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                    End With
                    a = New OleDbDataAdapter
                    a.SelectCommand = cmd
                    dTable = New DataSet
                    a.Fill(dTable)
                    ' The loop runs only with at least one row, so the row count used as divisor
                    ' below is never zero.
                    If dTable.Tables(0).Rows.Count > 0 Then
                        For Each row In dTable.Tables(0).Rows
                            ' Each security is deleted by its own RN, so every table is cleared
                            ' one security at a time for the whole group.
                            SQLDeleteTitoli(row("RN"))
                            ' Each of the 8 steps per security passes 10 divided by the group's
                            ' row count, so a whole group adds 8 × 10 = 80 whatever its size. With
                            ' 4 securities, every step passes 10 / 4 = 2.5.
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteOperazioni(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteTitoliPortafoglio(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteValori(row("RN"), Date.MinValue, Date.MinValue)
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteDatiGenetico(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteElementiGrafici(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteSLeTP(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                            SQLDeleteAlarm(row("RN"))
                            ValBarraAvanzamento(10 / dTable.Tables(0).Rows.Count)
                        Next
                    End If
                    dTable = Nothing
                    a = Nothing
                    cmd = Nothing
                    '
                ElseIf r_titolo.Checked = True Then
                    ' LTit is the security chosen in f_scegli before the cursor was switched off.
                    ' Its eight deletions add 8 × 10 = 80 of progress.
                    SQLDeleteTitoli(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteOperazioni(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteTitoliPortafoglio(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteValori(LTit, Date.MinValue, Date.MinValue)
                    ValBarraAvanzamento(10)
                    SQLDeleteDatiGenetico(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteElementiGrafici(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteSLeTP(LTit)
                    ValBarraAvanzamento(10)
                    SQLDeleteAlarm(LTit)
                    ValBarraAvanzamento(10)
                    '
                End If
            End If
            '
            If c_deleteport.Checked = False And c_deletetitoli.Checked = False Then
                ' The per-data options are read only when both the portfolio and the securities
                ' boxes are unchecked. With either of those checked, the history, today's data,
                ' entity, SL/TP and alarm boxes are ignored even if ticked.
                If r_alltitoli.Checked = True Then
                    If c_deletestorici.Checked = True Then
                        If r_alldata.Checked = True Then
                            ' Date.MinValue for both bounds is the all-history form of the call,
                            ' the same one the whole-database path uses.
                            SQLDeleteValori(0, Date.MinValue, Date.MinValue)
                            ValBarraAvanzamento(10)
                            ' Compaction follows only the all-data, all-securities history
                            ' deletion; a date range or a group/single security deletes without
                            ' compacting.
                            frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)
                            '
                        Else
                            ' The pickers' values keep the time of day they hold, which is the
                            ' current time at Load unless the user changed them.
                            SQLDeleteValori(0, DTPicker1.Value, DTPicker2.Value)
                            ValBarraAvanzamento(10)
                        End If
                    End If
                    If c_deleteeod.Checked = True Then
                        ' Today's prices are removed through the same call as history, with Today
                        ' (midnight) as both bounds, instead of Date.MinValue, which the all-data
                        ' branches pass.
                        SQLDeleteValori(0, Today, Today)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deleteentita.Checked = True Then
                        ' 0 here is the same all-securities value the whole-database path passes
                        ' to these calls.
                        SQLDeleteElementiGrafici(0)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deletesltp.Checked = True Then
                        SQLDeleteSLeTP(0)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deletealarm.Checked = True Then
                        SQLDeleteAlarm(0)
                        ValBarraAvanzamento(10)
                    End If
                    '
                ElseIf r_paniere.Checked = True Then
                    '
                    cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "
                    SetParSQL(cmdsql, ClearPercent(c_paniere.Text))
                    cmd = New OleDbCommand
                    With cmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                    End With
                    a = New OleDbDataAdapter
                    a.SelectCommand = cmd
                    dTable = New DataSet
                    a.Fill(dTable)
                    If dTable.Tables(0).Rows.Count > 0 Then
                        ' Every checked option is run for one security before the loop moves to
                        ' the next one, so the tables are cleared security by security rather than
                        ' table by table.
                        For Each row In dTable.Tables(0).Rows
                            If c_deletestorici.Checked = True Then
                                If r_alldata.Checked = True Then
                                    SQLDeleteValori(row("RN"), Date.MinValue, Date.MinValue)
                                    ' Each checked option passes 20 divided by the row count per
                                    ' security, so every option adds 20 over the whole group. With
                                    ' 5 securities and 3 options checked, that is 15 calls of 4,
                                    ' totalling 60.
                                    ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                                    '
                                Else
                                    SQLDeleteValori(row("RN"), DTPicker1.Value, DTPicker2.Value)
                                    ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                                End If
                            End If
                            If c_deleteeod.Checked = True Then
                                SQLDeleteValori(row("RN"), Today, Today)
                                ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                            End If
                            If c_deleteentita.Checked = True Then
                                SQLDeleteElementiGrafici(row("RN"))
                                ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                            End If
                            If c_deletesltp.Checked = True Then
                                SQLDeleteSLeTP(row("RN"))
                                ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                            End If
                            If c_deletealarm.Checked = True Then
                                SQLDeleteAlarm(row("RN"))
                                ValBarraAvanzamento(20 / dTable.Tables(0).Rows.Count)
                            End If
                        Next
                    End If
                    dTable = Nothing
                    a = Nothing
                    cmd = Nothing
                    '
                ElseIf r_titolo.Checked = True Then
                    ' These are the same options as the all-securities branch, applied to LTit.
                    ' Each checked option adds 10 to the progress bar.
                    If c_deletestorici.Checked = True Then
                        If r_alldata.Checked = True Then
                            SQLDeleteValori(LTit, Date.MinValue, Date.MinValue)
                            ValBarraAvanzamento(10)
                            '
                        Else
                            SQLDeleteValori(LTit, DTPicker1.Value, DTPicker2.Value)
                            ValBarraAvanzamento(10)
                        End If
                    End If
                    If c_deleteeod.Checked = True Then
                        SQLDeleteValori(LTit, Today, Today)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deleteentita.Checked = True Then
                        SQLDeleteElementiGrafici(LTit)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deletesltp.Checked = True Then
                        SQLDeleteSLeTP(LTit)
                        ValBarraAvanzamento(10)
                    End If
                    If c_deletealarm.Checked = True Then
                        SQLDeleteAlarm(LTit)
                        ValBarraAvanzamento(10)
                    End If
                    '
                End If
            End If
            '
        End If
        '
        '----------------------------------------------------------------------------------------
        ' ripulisce le variabili globali che indicano il titolo prescelto
        '----------------------------------------------------------------------------------------
        fscegli = 0
        '
        LoadPanieriList()
        '-----------------------------------------------------------------------------------------
        '
        Cursor.Current = Cursors.Default
        ' The group list has already been reloaded above, so groups left with no securities have
        ' disappeared from the list before control returns to the user.
        CursorOn()
        '
    End Sub

    ''' <summary>
    ''' The combo is usable only while the group scope is selected; switching away keeps its
    ''' selection but disables it.
    ''' </summary>
    Private Sub r_paniere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_paniere.CheckedChanged
        ' Enabled follows the radio button both ways, and it is also set when the radio is cleared
        ' because another scope was chosen.
        If r_paniere.Checked = True Then
            c_paniere.Enabled = True
        Else
            c_paniere.Enabled = False
        End If
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' The form's window handle is passed to ShellExecute as the owner of the help window,
        ' converted to a 32-bit integer.
        Dim link As String = Nothing
        Dim Comando As String = Nothing
        Dim Directory As String
        Dim ris As IntPtr
        ' Any error while opening the help page is ignored and the dialog stays as it is.
        On Error Resume Next
        '
        ris = Me.Handle ' apre la guida in linea
        '
        link = "https://help.vendor.example/guida-online/gestione-e-modifica-dei-titoli"
        ' A Nothing verb makes ShellExecute use the default action for the target, which opens the
        ' help page.
        Comando = Nothing
        ' Uses only the drive letter of the program folder as working directory; for example
        ' "D:\Apps\Tool" gives "D:\".
        Directory = Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        '
        ShellExecute(ris.ToInt32, Comando, link, Nothing, Directory, SW_SHOWNORMAL)
    End Sub
End Class
