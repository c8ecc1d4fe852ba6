' Runs the drawing toolbar of the chart form. Each menu item for trendlines, figures, Fibonacci
' tools, alarm selection and entity editing arms a placement mode by writing a number to the form
' field dragtip, then shows a balloon hint on the chart area. Each item also writes its own
' number, image and tooltip onto its split button, and that button's ButtonClick runs the item
' whose number the Tag holds, so the button face repeats the last tool chosen. Before arming a
' mode, the handlers check the GraficoAvanzato display flags and either stop with a message or
' offer to turn the display on. Other handlers delete every entity of the current chart from the
' ElementiGrafici table, load another title picked in f_scegli, and return to plain cursor mode.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    '++ COMMON DECLARATIONS ++
    '++ Dichiarazioni comuni ++

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+ Procedura per la gestione completa dei Grafici in Analisi Avanzata    +
    '+ Dichiarazioni comuni. Revisione 15.0
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++ COMMON DECLARATIONS ++
    '++ Dichiarazioni comuni ++
#Region "COMMON"

    ' The hints of the chart's tools (drawing, SL/TP, zoom, erase, buy/sell) share one ToolTip on
    ' the area; each call clears the previous hint.
    Private areaHintTip As ToolTip
    ''' <summary>
    ''' Returns the one ToolTip shared by the tool handlers, so repeated clicks reuse one object
    ''' instead of creating a new ToolTip on the area each time.
    ''' </summary>
    Private Function GetAreaHintTip() As ToolTip
        ' Created lazily on the first tool click. Later calls return the same instance and only
        ' empty its list of texts.
        If (areaHintTip Is Nothing) Then areaHintTip = New ToolTip
        areaHintTip.RemoveAll()
        Return areaHintTip
    End Function

    '++ Trendlines Control ++
#Region "TRENDLINES"
    ''' <summary>
    ''' Runs the edit action whose number the item handlers left in ModifyButton.Tag: 1 moves or
    ''' extends, 2 restyles, 3 erases one entity, 4 erases all. Example: once EraseAll has been
    ''' picked, Tag is 4, so a click on the button face asks again to delete every entity.
    ''' </summary>
    Private Sub ModifyButton_ButtonClick(sender As Object, e As EventArgs) Handles ModifyButton.ButtonClick
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Modifica oggetti grafici. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ' Tag is an Object compared with integer cases. An unset Tag (Nothing) matches none of
        ' them and falls to Case Else, so the first click on the face runs ModifyEntity_Click.
        Select Case ModifyButton.Tag
            Case 1
                ModifyEntity_Click(Nothing, Nothing)
            Case 2
                ModifyColor_Click(Nothing, Nothing)
            Case 3
                ' Every dispatch here passes Nothing for sender and e. The handlers shown in this
                ' file never read either argument.
                EraseEntity_Click(Nothing, Nothing)
            Case 4
                EraseAll_Click(Nothing, Nothing)
            Case Else
                ModifyEntity_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Deletes every graphic entity stored for the current title and view type with one SQL
    ''' statement, then repaints the chart.
    ''' </summary>
    Private Sub EraseAll_Click(sender As Object, e As EventArgs) Handles EraseAll.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Cancellazione completa di tutti gli oggetti grafici. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ModifyButton.Tag = 4
        ' The button face is switched before any check, so even a refused or cancelled attempt
        ' leaves ModifyButton set to repeat this action.
        ModifyButton.Image = My.Resources.CancellaStudio
        ModifyButton.ToolTipText = "Cancella tutte le Entità dello Studio Grafico"
        ' Deletion is refused while entity display is off, and the user is told to switch it on.
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' A return value of 0 from SeiSicuroNo is taken as a No answer, and nothing is deleted.
        If (MMain.SeiSicuroNo("Vuoi eliminare definitivamente tutte le Entità Grafiche dal Grafico corrente ?") = 0) Then Exit Sub
        ' The statement removes the rows matching both this chart's RNTitolo and its
        ' TipoVisualizzazione, so the same title's entities under other view types remain. The two
        ' %n markers are handed to MMain.SetParSQL with myrntitolo and tipovisg, in that order.
        MMain.cmdsql = "DELETE FROM ElementiGrafici WHERE RNTitolo=%n AND ElementiGrafici.TipoVisualizzazione=%n "
        MMain.SetParSQL(MMain.cmdsql, CStr(myrntitolo), CStr(tipovisg))
        Dim mycm As New OleDb.OleDbCommand
        With mycm
            ' Runs on the shared MMain.DBConnessione2 connection. No connection is opened or
            ' closed here.
            .Connection = MMain.DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = MMain.cmdsql
            ' Under On Error Resume Next a failing command raises no message, so Err is checked
            ' below and the repaint is skipped on failure.
            Err.Clear()
            .ExecuteNonQuery()
        End With
        mycm = Nothing
        If (Err.Number <> 0) Then
            ' Err.Description carries the provider's message into the dialog. The area is not
            ' repainted in this case.
            MsgBox("Impossibile eliminare le Entità Grafiche: " & Err.Description, MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' Refresh repaints the area at once, so the removed entities disappear right away.
        area.Refresh()
    End Sub

    ''' <summary>
    ''' Arms the single-overhang trendline tool. Like the other insert handlers, it works in a fixed
    ''' order: record the choice on the split button, check that entity display is on, store the
    ''' tool's dragtip number, then show the hint. Because the check comes after the button update,
    ''' a refused click still changes the button face.
    ''' </summary>
    Private Sub Trend3P_Click(sender As Object, e As EventArgs) Handles Trend3P.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ' Tag 4 is this item's number on TrendButton, and dragtip 14 is the mode value stored for
        ' it. The two numbers are independent; for example, TrendParall uses Tag 11 with dragtip
        ' 12.
        TrendButton.Tag = 4
        TrendButton.Image = My.Resources.Trendline1
        TrendButton.ToolTipText = "Inserisci una Trendline a sbalzo"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 14
        ' The shared area ToolTip is reused on every click. AutoPopDelay is in milliseconds, so the balloon
        ' closes after 1 second.
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
        mytip.IsBalloon = True
        ' The hint text is registered only when the user's GraficoToolTip preference is on.
        ' Otherwise the ToolTip keeps its title and delay but has no text for the area, since
        ' GetAreaHintTip has just emptied it.
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Trendline")
    End Sub
    ''' <summary>
    ''' Double-overhang trendline tool: Tag 5 and dragtip 7, with the same sequence as
    ''' Trend3P_Click.
    ''' </summary>
    Private Sub Trend3PSbalzo_Click(sender As Object, e As EventArgs) Handles Trend3PSbalzo.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 5
        TrendButton.Image = My.Resources.Trendline2
        TrendButton.ToolTipText = "Inserisci una Trendline a doppio sbalzo"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 7
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Trendline")
    End Sub
    ''' <summary>
    ''' Trendline extended without end: Tag 6, dragtip 16.
    ''' </summary>
    Private Sub Trend2PExt_Click(sender As Object, e As EventArgs) Handles Trend2PExt.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 6
        TrendButton.Image = My.Resources.Trendline3
        TrendButton.ToolTipText = "Inserisci una Trendline estesa all'infinito"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 16
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline estesa all'infinito:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Trendline")
    End Sub
    ''' <summary>
    ''' Horizontal segment placed from a first point, as its hint asks: Tag 7, dragtip 4.
    ''' </summary>
    Private Sub Trend2POrizz_Click(sender As Object, e As EventArgs) Handles Trend2POrizz.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 7
        TrendButton.Image = My.Resources.TrendlineOr
        TrendButton.ToolTipText = "Inserisci una Trendline Orizzontale"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 4
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline Orizzontale:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Linea Orizzontale")
    End Sub
    ''' <summary>
    ''' Horizontal line across the whole chart, placed from the single point its hint asks for: Tag
    ''' 8, dragtip 8.
    ''' </summary>
    Private Sub Trend1POrizz_Click(sender As Object, e As EventArgs) Handles Trend1POrizz.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 8
        TrendButton.Image = My.Resources.TrendlineOrT
        TrendButton.ToolTipText = "Inserisci una Trendline Orizzontale estesa all'infinito"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 8
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline Orizzontale estesa all'infinito:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto della Linea Orizzontale Totale")
    End Sub
    ''' <summary>
    ''' Vertical segment tool: Tag 9, dragtip 5.
    ''' </summary>
    Private Sub Trend2PVert_Click(sender As Object, e As EventArgs) Handles Trend2PVert.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 9
        TrendButton.Image = My.Resources.TrendlineVer
        TrendButton.ToolTipText = "Inserisci una Trendline Verticale"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 5
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline Verticale:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Linea Verticale")
    End Sub
    ''' <summary>
    ''' Full vertical line from a single click: Tag 10, dragtip 9.
    ''' </summary>
    Private Sub Trend1PVert_Click(sender As Object, e As EventArgs) Handles Trend1PVert.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 10
        TrendButton.Image = My.Resources.TrendlineVerT
        TrendButton.ToolTipText = "Inserisci una Trendline Verticale estesa all'infinito"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 9
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline Verticale estesa all'infinito:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto della Linea Verticale Totale")
    End Sub
    ''' <summary>
    ''' Pair of parallel trendlines: Tag 11, dragtip 12. CopiaParallela uses the same image and
    ''' button tooltip but stores Tag 12 and dragtip 28.
    ''' </summary>
    Private Sub TrendParall_Click(sender As Object, e As EventArgs) Handles TrendParall.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 11
        TrendButton.Image = My.Resources.TrendlineParall
        TrendButton.ToolTipText = "Inserisci due Trendline Parallele"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 12
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci due Trendline Parallele:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo punto della Linea Parallela Principale")
    End Sub
#End Region

    '++ Geometrical Figures Control ++
#Region "FIGURES"
    ''' <summary>
    ''' Dispatches on FigureButton.Tag: 1 rectangle, 2 circle, 3 price point, 4 text. An unset or
    ''' unknown Tag falls back to the rectangle.
    ''' </summary>
    Private Sub FigureButton_ButtonClick(sender As Object, e As EventArgs) Handles FigureButton.ButtonClick
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Figure geometriche. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        Select Case FigureButton.Tag
            Case 1
                Rettangolo_Click(Nothing, Nothing)
            Case 2
                Cerchio_Click(Nothing, Nothing)
            Case 3
                PuntoPrezzo_Click(Nothing, Nothing)
            Case 4
                Testo_Click(Nothing, Nothing)
            Case Else
                Rettangolo_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Rectangle tool: Tag 1, dragtip 10. Its refusal message is the same trendline text the
    ''' trendline handlers show.
    ''' </summary>
    Private Sub Rettangolo_Click(sender As Object, e As EventArgs) Handles Rettangolo.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Rettangolo. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FigureButton.Tag = 1
        FigureButton.Image = My.Resources.Rettangolo
        FigureButton.ToolTipText = "Inserisci Rettangolo"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 10
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Rettangolo:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il primo vertice del Rettangolo")
    End Sub

    ''' <summary>
    ''' Circle tool, which starts from the centre according to its hint: Tag 2, dragtip 11.
    ''' </summary>
    Private Sub Cerchio_Click(sender As Object, e As EventArgs) Handles Cerchio.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Cerchio. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FigureButton.Tag = 2
        FigureButton.Image = My.Resources.Cerchio
        FigureButton.ToolTipText = "Inserisci Cerchio"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 11
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Cerchio:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il centro del Cerchio")
    End Sub

    ''' <summary>
    ''' Price-point marker: Tag 3, dragtip 13.
    ''' </summary>
    Private Sub PuntoPrezzo_Click(sender As Object, e As EventArgs) Handles PuntoPrezzo.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Punto di Prezzo. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FigureButton.Tag = 3
        FigureButton.Image = My.Resources.PuntoVal
        FigureButton.ToolTipText = "Inserisci Punto di Prezzo"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 13
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Punto di Prezzo:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto per la Quota del Valore")
    End Sub

    ''' <summary>
    ''' Text tool. Unlike the other figures, it asks for the text before arming and keeps it in the
    ''' form field stesto.
    ''' </summary>
    Private Sub Testo_Click(sender As Object, e As EventArgs) Handles Testo.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Testo. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FigureButton.Tag = 4
        FigureButton.Image = My.Resources.FontDialogHS
        FigureButton.ToolTipText = "Inserisci Testo"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' stesto is cleared first, so the InputBox default is empty rather than the last text
        ' placed.
        stesto = ""
        ' Cancel or an empty entry returns an empty string. Placement mode is then not entered.
        stesto = InputBox("Digitare il Testo da inserire:", "Inserimento di Testo", stesto)
        If (stesto = "") Then Exit Sub
        ' dragtip 6 is set only once a non-empty text exists, so this placement mode never starts
        ' with nothing to draw.
        dragtip = 6
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Testo:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto d'inizio del Testo")
    End Sub
#End Region

    '++ Fibonacci Control ++
#Region "FIBONACCI"
    ''' <summary>
    ''' Dispatches on FibButton.Tag: 2 runs the fan, while 1 or any other value runs the retracement
    ''' lines.
    ''' </summary>
    Private Sub FibButton_ButtonClick(sender As Object, e As EventArgs) Handles FibButton.ButtonClick
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Fibonacci. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        Select Case FibButton.Tag
            Case 1
                FibLines_Click(Nothing, Nothing)
            Case 2
                FibFan_Click(Nothing, Nothing)
            Case Else
                FibLines_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Retracement tool. It is guarded by FibonacciLinePlot rather than EntitaPlot, so it can be
    ''' armed while ordinary entities are hidden. It uses Tag 1 and dragtip 25, and its hint asks
    ''' the user to start from the high.
    ''' </summary>
    Private Sub FibLines_Click(sender As Object, e As EventArgs) Handles FibLines.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Linee di Fibonacci. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FibButton.Tag = 1
        FibButton.Image = My.Resources.Fibonacci
        FibButton.ToolTipText = "Inserisci Linee di Fibonacci"
        If (GraficoAvanzato.FibonacciLinePlot = False) Then
            MsgBox("Con la visualizzazione dei Ritracciamenti disattivata non è possibile inserire nuovi Ritracciamenti, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 25
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Linee di Fibonacci:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto del Massimo da cui tracciare i Ritracciamenti")
    End Sub
    ''' <summary>
    ''' Fan tool, guarded by FibonacciFanPlot: Tag 2, dragtip 26. Its hint asks the user to start
    ''' from the low.
    ''' </summary>
    Private Sub FibFan_Click(sender As Object, e As EventArgs) Handles FibFan.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Fan di Fibonacci. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        FibButton.Tag = 2
        FibButton.Image = My.Resources.FanFib
        FibButton.ToolTipText = "Inserisci Fan di Fibonacci"
        If (GraficoAvanzato.FibonacciFanPlot = False) Then
            MsgBox("Con la visualizzazione dei Fan disattivata non è possibile inserire nuovi Fan di Fibonacci, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        dragtip = 26
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci Fan di Fibonacci:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare il punto del Minimo da cui tracciare i Fan di Fibonacci")
    End Sub
#End Region

    '++ Alarm Bar Control ++
#Region "ALARM BAR"
    ''' <summary>
    ''' Arms selection of an existing trendline for a breakout alarm. It writes Tag 2 onto
    ''' TrendButton and then follows the same steps as SelectPTL_Click.
    ''' </summary>
    Private Sub AllarmePTL_Click(sender As Object, e As EventArgs) Handles AllarmePTL.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Selezione di Trendline per Allarme di Perforazione. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 2
        TrendButton.Image = My.Resources.PTL
        TrendButton.ToolTipText = "Seleziona una Trendline per Allarme di Perforazione"
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' The check above has already returned when EntitaPlot is False, so this prompt is reached
        ' only when the alarm symbols (SimboliPTLPlot) are hidden. Accepting turns both flags on,
        ' copies them into the vistrendline and visptl menu checks, and repaints so the lines can
        ' be clicked.
        If (GraficoAvanzato.EntitaPlot = False Or GraficoAvanzato.SimboliPTLPlot = False) Then
            If (MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile selezionare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?")) Then
                GraficoAvanzato.EntitaPlot = True
                GraficoAvanzato.SimboliPTLPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                visptl.Checked = GraficoAvanzato.SimboliPTLPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        ' dragtip 18 is the same value SelectPTL_Click stores.
        dragtip = 18
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Seleziona una Trendline per Allarme di Perforazione:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare sul primo punto della Trendline da selezionare")
    End Sub
#End Region

    '++ Edit Trendlines ++
#Region "EDIT"
    ''' <summary>
    ''' Arms moving or extending an entity: Tag 1, dragtip 17. When entity display is off, it offers
    ''' to switch it on instead of refusing. Declining exits before dragtip is touched.
    ''' </summary>
    Private Sub ModifyEntity_Click(sender As Object, e As EventArgs) Handles ModifyEntity.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Modifica di un'Entità Grafica. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ModifyButton.Tag = 1
        ModifyButton.Image = My.Resources.Estendi
        ModifyButton.ToolTipText = "Modifica l'estensione o la posizione di una Entità"
        If (GraficoAvanzato.EntitaPlot = False) Then
            ' Accepting sets EntitaPlot, syncs the vistrendline check with it and repaints before
            ' the mode is armed, so the entities are on screen by the time the hint appears.
            If (MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile modificare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?")) Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        dragtip = 17
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Modifica l'estensione o la posizione di una Entità:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare sul primo punto dell'Entità da modificare")
    End Sub
    ''' <summary>
    ''' Restyles a clicked entity with the current drawing settings: Tag 2, dragtip 19. It makes the
    ''' same offer to turn entity display on as ModifyEntity_Click.
    ''' </summary>
    Private Sub ModifyColor_Click(sender As Object, e As EventArgs) Handles ModifyColor.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Modifica di un'Entità Grafica. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ModifyButton.Tag = 2
        ModifyButton.Image = My.Resources.ColorHS
        ModifyButton.ToolTipText = "Modifica l'aspetto di una Entità secondo le impostazioni correnti"
        If (GraficoAvanzato.EntitaPlot = False) Then
            If (MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile modificare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?")) Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        dragtip = 19
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Modifica l'aspetto di una Entità secondo le impostazioni correnti:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare sul primo punto dell'Entità a cui cambiare gli attributi grafici")
    End Sub
    ''' <summary>
    ''' Copies an existing trendline as a parallel one, starting from a click on the source line. It
    ''' stores Tag 12 and dragtip 28 on TrendButton.
    ''' </summary>
    Private Sub CopiaParallela_Click(sender As Object, e As EventArgs) Handles CopiaParallela.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Inserimento di Trendline. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        TrendButton.Tag = 12
        TrendButton.Image = My.Resources.TrendlineParall
        TrendButton.ToolTipText = "Inserisci due Trendline Parallele"

        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If

        dragtip = 28
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Inserisci una Trendline Parallela ad un'altra:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare sul primo punto della Trendline da copiare")
    End Sub
#End Region

    '++ Allow Graphic View from Scratch ++
#Region "GRAPHVIEW"
    ''' <summary>
    ''' Loads another title into this chart form. f_scegli is shown modally and reports the choice
    ''' through MMain.rntitolo. A value of 0 there leaves the form as it was, apart from the two
    ''' fields reset first.
    ''' </summary>
    Private Sub ApriAltroGrafico_Click(sender As Object, e As EventArgs) Handles ApriAltroGrafico.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Visualizza parametri di un titolo. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next

        ' fileportdema and NumOpeDEMA are reset before the dialog opens, so they are cleared even
        ' when the user cancels.
        fileportdema = ""
        NumOpeDEMA = 0

        f_scegli.ShowDialog()
        If (MMain.rntitolo = 0) Then Exit Sub

        ' The chosen title becomes the form's myrntitolo, the value EraseAll_Click uses in its
        ' query. flagregen is held False while the parameters load and the controls change.
        myrntitolo = MMain.rntitolo
        flagregen = False
        ParametriATT = MMain.ReadParTitolo(myrntitolo)

        ' Any nonzero FlagTrading checks the box; only 0 clears it.
        If (ParametriATT.FlagTrading <> 0) Then
            Me.FlagTrading.Checked = True
        Else
            Me.FlagTrading.Checked = False
        End If
        ' The caption shows the name followed by the basket in brackets; for example, name X in
        ' basket Y gives "X  [Y]".
        Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"

        ' With ch_modpredefinito checked, the title's preferred setup goes into combo1 and its
        ' chart model into combo4.
        If Me.ch_modpredefinito.Checked = True Then
            Me.combo1.Text = ParametriATT.PreferenzaTS
            flagregen = True
            ' When combo4 already shows the title's model, the area is repainted directly.
            ' Otherwise only the new model name is assigned, and this method calls no Refresh.
            If (Me.combo4.Text = ParametriATT.ModelloGrafico30) Then
                area.Refresh()
            Else
                Me.combo4.Text = ParametriATT.ModelloGrafico30
            End If

        Else
            ' Without the default-model option, the current controls are kept; flagregen is set
            ' and the area is repainted for the new title.
            flagregen = True
            area.Refresh()
        End If
    End Sub
#End Region

    '++ OtherButtons ++
#Region "CURSOR"
    ''' <summary>
    ''' Returns the chart to plain cursor mode. It calls ClearVarGraph, sets dragtip to 0 (a value
    ''' no tool handler here stores) and repaints the area.
    ''' </summary>
    Private Sub ButCursor_Click(sender As Object, e As EventArgs) Handles ButCursor.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Attiva la modalità cursore e pulisce tutte le variabili. Revisione 25.3
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        ClearVarGraph()
        dragtip = 0
        area.Refresh()
    End Sub
#End Region

#Region "ALLARME DI PERFORAZIONE"
    ''' <summary>
    ''' Same steps as AllarmePTL_Click, but without touching TrendButton, so the split button face
    ''' stays as it was.
    ''' </summary>
    Private Sub SelectPTL_Click(sender As Object, e As EventArgs) Handles SelectPTL.Click
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ Seleziona Trendline per Allarme di Perforazione. Revisione 20.0
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        On Error Resume Next
        If (GraficoAvanzato.EntitaPlot = False) Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, MMain.PGLABEL)
            Exit Sub
        End If
        ' Reached only when SimboliPTLPlot is False, since a False EntitaPlot has already returned
        ' above.
        If (GraficoAvanzato.EntitaPlot = False Or GraficoAvanzato.SimboliPTLPlot = False) Then
            If (MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile selezionare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?")) Then
                GraficoAvanzato.EntitaPlot = True
                GraficoAvanzato.SimboliPTLPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                visptl.Checked = GraficoAvanzato.SimboliPTLPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        dragtip = 18
        Dim mytip As ToolTip = GetAreaHintTip()
        mytip.AutoPopDelay = 1000
        mytip.ToolTipTitle = "Seleziona una Trendline per Allarme di Perforazione:"
        mytip.IsBalloon = True
        If (MMain.PreferenzeGenerali.GraficoToolTip) Then mytip.SetToolTip(area, "Cliccare sul primo punto della Trendline da selezionare")
    End Sub

#End Region
#End Region

End Class
