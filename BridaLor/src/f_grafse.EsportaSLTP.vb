' Handles part of the chart form's toolbar: exporting the chart's data rows to a CSV file, and
' choosing click tools for stop-loss/take-profit levels, trendlines, zoom windows and entity
' deletion. Each tool handler stores its own number in the Tag of its split button and updates
' that button's image and tooltip, so the button's ButtonClick handler can run the last tool
' picked again. A tool handler then sets dragtip to its own value and, when the GraficoToolTip
' preference is on, attaches a balloon hint to area. Several tools first require the related chart
' layer to be visible.
Imports System.Windows.Forms.Label
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    Private Sub ExportGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportGrafico.Click
        ' Any failing statement stops the export and the error is shown to the user.
        On Error GoTo ErroreExport
        ' Records the export choice in ExportButton's Tag, image and tooltip, in the same way the
        ' tool handlers below update their split buttons.
        ExportButton.Tag = 3
        ExportButton.Image = My.Resources.VSProject_generatedfile
        ExportButton.ToolTipText = "Esporta i Dati del Grafico"
        Dim sss As String
        Dim nomefilecsv As String
        Dim idatigg As Integer
        Dim ttt As String
        Dim ddd As String
        Dim ii As Integer
        Dim xfiltro As System.Windows.Forms.SaveFileDialog
        ' Slots 1 to 5 hold the optional columns of the current row: at most three averages, the
        ' signal and the equity, so five slots are enough. Slot 0 is never used.
        Dim vetval(5) As Single
        Dim tk3 As String
        tk3 = ""
        ' The file name uses Ticker3 when it is not blank, otherwise Ticker1; if both are blank,
        ' tk3 stays empty and the name starts with "_".
        If Not Trim(ParametriATT.Ticker3) = "" Then
            tk3 = Trim(ParametriATT.Ticker3)
        Else
            If Not Trim(ParametriATT.Ticker1) = "" Then
                tk3 = Trim(ParametriATT.Ticker1)
            End If
        End If

        ' Gives the trimmed ticker, an underscore, the current date as eight digits (year, month,
        ' day) and the .csv extension.
        nomefilecsv = Trim(tk3) & "_" & Format(Now, "yyyyMMdd") & ".csv"
        xfiltro = New System.Windows.Forms.SaveFileDialog
        'INDICO IL TIPO DI FILTRI DI RICERCA DA VISUALIZZARE.
        xfiltro.Title = "Salva i Dati del Grafico su File CSV ..."
        ' The folder is built by plain concatenation, so it is correct only if MMain.path_db
        ' already ends with a backslash.
        xfiltro.InitialDirectory = MMain.path_db & "Export\Ascii\"
        xfiltro.AddExtension = True
        xfiltro.DefaultExt = "csv"
        xfiltro.OverwritePrompt = True
        xfiltro.Filter = "File ASCII CSV (*.csv)|*.csv|Tutti i File (*.*)|*.*"
        xfiltro.FileName = nomefilecsv
        If xfiltro.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim fileesporta As String
            fileesporta = xfiltro.FileName
            ' Any existing file is deleted first, because the write below uses append mode and
            ' would otherwise add rows after the old content.
            If My.Computer.FileSystem.FileExists(fileesporta) Then Kill(fileesporta)
            Dim lastsegnaleTS As String
            Dim TSresp As String
            Dim ssegnal As String
            ' The signal column is a running state that starts at "0" and carries from one
            ' exported row to the next.
            lastsegnaleTS = "0"

            ' Optional columns are added in a fixed order (averages 1 to 3, signal, equity), and
            ' each row below fills vetval in the same order, so header and values line up.
            ttt = "Data,Chiusura"

            If ParametriATT.AttivazioneMM1 Then
                ttt = ttt & ",MediaM1"
            End If
            If ParametriATT.AttivazioneMM2 Then
                ttt = ttt & ",MediaM2"
            End If
            If ParametriATT.AttivazioneMM3 Then
                ttt = ttt & ",MediaM3"
            End If

            ' The signal column needs two conditions: the TSPr setting must be active and the main
            ' TS plot must be shown. The same test is repeated inside the loop.
            If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot Then
                ttt = ttt & ",SegnaleTS"
            End If

            If GraficoAvanzato.EquityLinePlot Then
                ttt = ttt & ",Equity"
            End If


            ddd = ""
            ' Apertura, Minimo, Massimo and Volume come after the optional columns, both in the
            ' header and in every row.
            ddd = ttt & ",Apertura,Minimo,Massimo,Volume" & vbCrLf
            ' Exports numval2 consecutive entries and stops stepdt entries before numval. For
            ' example, numval = 500, numval2 = 100 and stepdt = 0 give indexes 401 through 500.
            For idatigg = numval - numval2 - stepdt + 1 To numval - stepdt
                ' ii counts how many optional columns this row fills. The flags do not change
                ' inside the loop, so every row gets the same count as the header.
                ii = 0
                If ParametriATT.AttivazioneMM1 Then
                    ii = ii + 1
                    vetval(ii) = VettDatiGiorno(idatigg).MediaM1
                End If
                If ParametriATT.AttivazioneMM2 Then
                    ii = ii + 1
                    vetval(ii) = VettDatiGiorno(idatigg).MediaM2
                End If
                If ParametriATT.AttivazioneMM3 Then
                    ii = ii + 1
                    vetval(ii) = VettDatiGiorno(idatigg).MediaM3
                End If

                If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot Then
                    ' Formats the value to ten digits and takes the tenth, which is the units
                    ' digit. For example, 12 becomes "0000000012" and yields "2".
                    sss = Mid(Format(VettDatiGiorno(idatigg).SegnaliTS, "0000000000"), 10, 1)
                    ' Digit 1 sets the state to 1, digit 2 resets it to 0, and digit 0 keeps the
                    ' previous state. Other digits match no branch, so TSresp keeps the value it
                    ' had from the previous row.
                    If sss = "0" And lastsegnaleTS = "0" Then
                        TSresp = "0"
                    ElseIf sss = "0" And lastsegnaleTS = "1" Then
                        TSresp = "1"
                    ElseIf sss = "1" And lastsegnaleTS = "0" Then
                        TSresp = "1"
                    ElseIf sss = "1" And lastsegnaleTS = "1" Then
                        TSresp = "1"
                    ElseIf sss = "2" And lastsegnaleTS = "0" Then
                        TSresp = "0"
                    ElseIf sss = "2" And lastsegnaleTS = "1" Then
                        TSresp = "0"
                    End If
                    lastsegnaleTS = TSresp
                    ii = ii + 1
                    ' Val turns the "0" or "1" state into the number written in the SegnaleTS
                    ' column.
                    vetval(ii) = Val(TSresp)
                End If

                If GraficoAvanzato.EquityLinePlot Then
                    ii = ii + 1
                    ' A stored equity of exactly -1000000 is exported as 0 rather than as that
                    ' value.
                    If VettDatiGiorno(idatigg).EquityL = -1000000 Then
                        vetval(ii) = 0
                    Else
                        vetval(ii) = VettDatiGiorno(idatigg).EquityL
                    End If
                End If

                ' One branch per possible count of optional columns (0 to 5). Each branch writes
                ' them between Chiusura and Apertura.
                If ii = 0 Then
                    ' Str always uses a period as the decimal separator, whatever the culture, so
                    ' values never add extra commas to the CSV. Trim removes the leading space
                    ' that Str puts before non-negative numbers.
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                ElseIf ii = 1 Then
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(vetval(1))) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                ElseIf ii = 2 Then
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(vetval(1))) & "," &
                        Trim(Str(vetval(2))) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                ElseIf ii = 3 Then
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(vetval(1))) & "," &
                        Trim(Str(vetval(2))) & "," &
                        Trim(Str(vetval(3))) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                ElseIf ii = 4 Then
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(vetval(1))) & "," &
                        Trim(Str(vetval(2))) & "," &
                        Trim(Str(vetval(3))) & "," &
                        Trim(Str(vetval(4))) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                ElseIf ii = 5 Then
                    ddd = ddd & Format(VettDatiGiorno(idatigg).Data, "yyyy/MM/dd") & "," & Trim(Str(VettDatiGiorno(idatigg).Chiusura)) & "," &
                        Trim(Str(vetval(1))) & "," &
                        Trim(Str(vetval(2))) & "," &
                        Trim(Str(vetval(3))) & "," &
                        Trim(Str(vetval(4))) & "," &
                        Trim(Str(vetval(5))) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Apertura)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Minimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Massimo)) & "," &
                        Trim(Str(VettDatiGiorno(idatigg).Volume)) & vbCrLf
                End If

            Next idatigg
            ' The whole CSV is built in memory as one string and written in a single call. Because
            ' the file was deleted above, append mode creates it fresh.
            My.Computer.FileSystem.WriteAllText(fileesporta, ddd, True)
        End If
        ' Ends the normal path here so that it does not fall into the error label below.
        Exit Sub
ErroreExport:
        MsgBox("Errore durante l'esportazione dei dati del grafico: " & Err.Description, MsgBoxStyle.Critical, MMain.PGLABEL)
    End Sub

    '######################################################
    'LANCIA STOP LOSS & TAKE PROFIT / NUOVO / EDIT ALL / SPOSTA / ON OFF / CANCELLA
    '######################################################
    Private Sub SLTPEditAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPEditAll.Click
        ' Any failing statement is skipped silently, and the rest of the handler still runs.
        On Error Resume Next
        SLTPButton.Tag = 5
        SLTPButton.Image = My.Resources.SLeTP
        SLTPButton.ToolTipText = "Edita la Lista di tutti gli Stop Loss e Take Profit del Titolo"
        ' Copies the form's myrntitolo into MMain.rntitolo before the modal grid opens.
        MMain.rntitolo = myrntitolo
        f_gridsltp.ShowDialog()
        ' This code runs only after the dialog closes. It clears any pending click tool, sets
        ' flagregen and repaints area.
        dragtip = 0
        flagregen = True
        area.Refresh()
    End Sub

    Private Sub SLTPButton_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SLTPButton.ButtonClick
        On Error Resume Next
        ' The main part of the split button repeats whichever SL/TP action last stored its number
        ' in Tag (1 new, 2 on/off, 3 move, 4 delete, 5 edit all).
        Select Case SLTPButton.Tag
            Case 1
                NuovoSLTP_Click(Nothing, Nothing)
            Case 2
                SLTPOnOff_Click(Nothing, Nothing)
            Case 3
                SLTPMove_Click(Nothing, Nothing)
            Case 4
                EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(Nothing, Nothing)
            Case 5
                SLTPEditAll_Click(Nothing, Nothing)
            ' An unset or unexpected Tag falls back to inserting a new SL/TP.
            Case Else
                NuovoSLTP_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SLTPMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPMove.Click
        On Error Resume Next
        SLTPButton.Tag = 3
        SLTPButton.Image = My.Resources.SLeTPSposta
        SLTPButton.ToolTipText = "Sposta Stop Loss o Take Profit"

        ' Because of Or, the prompt is skipped only when both SLTPOn and SLTPOff are True.
        If GraficoAvanzato.SLTPOn = False Or GraficoAvanzato.SLTPOff = False Then
            ' If SeiSicuro returns 0 the handler exits before dragtip is set. The Tag, image and
            ' tooltip have already changed, so the split button keeps the new choice anyway.
            If MMain.SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile spostare gli SL o TP !!!" & vbCrLf &
                               "Vuoi attivare la visualizzazione ?") = 0 Then
                Exit Sub
            Else
                ' Both display flags are turned on and copied to the vissltpon and vissltpoff menu
                ' checks, so the menu matches the chart before it repaints.
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            End If
        End If
        ' The SL/TP handlers use distinct dragtip values: 20 for new, 21 for move, 22 for on/off
        ' and 23 for delete.
        dragtip = 21
        ' The shared area ToolTip is reused on each call. The hint on area is only attached when
        ' the GraficoToolTip preference is on, and it hides after 1000 ms.
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Sposta un SL o TP:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
    End Sub

    Private Sub SLTPOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPOnOff.Click
        On Error Resume Next
        SLTPButton.Tag = 2
        SLTPButton.Image = My.Resources.SLeTPOnOff
        SLTPButton.ToolTipText = "Attiva/Disattiva Stop Loss o Take Profit"

        ' Uses the same visibility guard as the move tool. Declining the prompt leaves dragtip
        ' unchanged.
        If GraficoAvanzato.SLTPOn = False Or GraficoAvanzato.SLTPOff = False Then
            If MMain.SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile accendere o spegnere gli SL o TP !!!" & vbCrLf &
                               "Vuoi attivare la visualizzazione ?") = 0 Then
                Exit Sub
            Else
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            End If
        End If
        ' Marks the on/off tool as the last one chosen.
        dragtip = 22
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Attiva o disattiva un SL o TP:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
    End Sub

    Private Sub NuovoSLTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoSLTP.Click
        On Error Resume Next
        SLTPButton.Tag = 1
        SLTPButton.Image = My.Resources.SLeTPNuovo
        SLTPButton.ToolTipText = "Inserisci Nuovo Stop Loss o Take Profit"

        ' New SL/TP levels are only allowed while both SL/TP displays are on; otherwise the user
        ' is offered to turn them on.
        If GraficoAvanzato.SLTPOn = False Or GraficoAvanzato.SLTPOff = False Then
            If MMain.SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile inserire nuovi SL o TP !!!" & vbCrLf &
                               "Vuoi attivare la visualizzazione ?") = 0 Then
                Exit Sub
            Else
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            End If
        End If
        ' Marks the insert tool as the last one chosen. Its hint asks for a click that reads the
        ' value of the new level.
        dragtip = 20
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Inserimento di un nuovo SL o TP:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare in un punto per la lettura del Valore del nuovo SL o TP")
    End Sub

    Private Sub EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EliminaUnoStopLossOTakeProfitToolStripMenuItem.Click
        On Error Resume Next
        SLTPButton.Tag = 4
        SLTPButton.Image = My.Resources.SLeTPElimina
        SLTPButton.ToolTipText = "Elimina uno Stop Loss o Take Profit"
        ' Uses the same guard as the other SL/TP tools, with a message about deletion.
        If GraficoAvanzato.SLTPOn = False Or GraficoAvanzato.SLTPOff = False Then
            If MMain.SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile eliminare gli SL o TP !!!" & vbCrLf &
                               "Vuoi attivare la visualizzazione ?") = 0 Then
                Exit Sub
            Else
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            End If
        End If
        ' Marks the delete tool as the last one chosen.
        dragtip = 23
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Elimina un SL o TP:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
    End Sub

    Private Sub ZFinestra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZFinestra.Click
        On Error Resume Next
        ' The zoom tool does not change any split button's Tag and runs no visibility check. It
        ' only sets dragtip 24 and its hint.
        dragtip = 24
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Seleziona una finestra temporale da ingrandire:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare il primo punto della zona da ingrandire")
    End Sub

    Private Sub Trend2P_Click(sender As Object, e As EventArgs) Handles Trend2P.Click
        On Error Resume Next
        TrendButton.Tag = 3
        TrendButton.Image = My.Resources.Trendline
        TrendButton.ToolTipText = "Inserisci una Trendline semplice"
        ' Unlike the SL/TP and erase tools, this one does not offer to turn the layer on. It shows
        ' an error and exits, leaving dragtip as it was, although Tag 3 has already been stored.
        If Not GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' A simple two-point trendline uses dragtip 1.
        dragtip = 1
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Inserimento di una Trendline Semplice:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare il primo punto della Linea")
    End Sub

    Private Sub TrendButton_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrendButton.ButtonClick
        On Error Resume Next
        ' Tags 1 to 12 map to the selection cursor and the trendline and alarm tools. A missing or
        ' unknown Tag falls back to the three-point trendline.
        Select Case TrendButton.Tag
            Case 1
                SelectCurs_Click(Nothing, Nothing)
            Case 2
                AllarmePTL_Click(Nothing, Nothing)
            Case 3
                Trend2P_Click(Nothing, Nothing)
            Case 4
                Trend3P_Click(Nothing, Nothing)
            Case 5
                Trend3PSbalzo_Click(Nothing, Nothing)
            Case 6
                Trend2PExt_Click(Nothing, Nothing)
            Case 7
                Trend2POrizz_Click(Nothing, Nothing)
            Case 8
                Trend1POrizz_Click(Nothing, Nothing)
            Case 9
                Trend2PVert_Click(Nothing, Nothing)
            Case 10
                Trend1PVert_Click(Nothing, Nothing)
            Case 11
                TrendParall_Click(Nothing, Nothing)
            Case 12
                CopiaParallela_Click(Nothing, Nothing)
            Case Else
                Trend3P_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SelectCurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectCurs.Click
        On Error Resume Next
        TrendButton.Tag = 1
        TrendButton.Image = My.Resources.PointerHS
        TrendButton.ToolTipText = "Cursore di Selezione"
        ' ClearVarGraph runs before dragtip is reset to 0, and the repaint comes after both.
        ClearVarGraph()
        dragtip = 0
        area.Refresh()
    End Sub

    Private Sub EraseEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseEntity.Click
        On Error Resume Next
        ' Stores the erase choice in ModifyButton, the split button for edit tools.
        ModifyButton.Tag = 3
        ModifyButton.Image = My.Resources.Cancella
        ModifyButton.ToolTipText = "Cancella una Entità grafica dallo Studio"
        ' If the entity layer is hidden, the user may turn it on. The EntitaPlot flag and the
        ' vistrendline menu check are updated together.
        If Not GraficoAvanzato.EntitaPlot Then
            If MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità !!!" & vbCrLf &
                               "Vuoi attivare la visualizzazione ?") = 0 Then
                Exit Sub
            Else
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            End If
        End If
        ' Erasing an entity uses dragtip 15. Its hint asks for a click on the entity's first
        ' point.
        dragtip = 15
        Dim tip As ToolTip = GetAreaHintTip()
        tip.AutoPopDelay = 1000
        tip.ToolTipTitle = "Elimina una Entità:"
        tip.IsBalloon = True
        If MMain.PreferenzeGenerali.GraficoToolTip Then tip.SetToolTip(area, "Cliccare sul primo punto dell'Entità da eliminare")
    End Sub

End Class
