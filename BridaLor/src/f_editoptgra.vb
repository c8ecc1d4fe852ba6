''' <summary>
''' Colour editor of the advanced chart: the colour fields of PreferenzeGenerali.GraficoTitoli
''' (GraficoScreenDefault = 1) or of GraficoFondi (any other value), chosen as f_editoptgra2 does.
''' Each field is a labelled swatch; a click opens a ColorDialog. OK writes the colours back,
''' Annulla discards them.
''' </summary>
Public Class f_editoptgra

    ''' <summary>
    ''' Working copy of the edited structure; it replaces the preference only on OK.
    ''' </summary>
    Dim Grafico As StructGraficoAvanzato

    ''' <summary>
    ''' The choice between GraficoTitoli and GraficoFondi is made here and made again in ok_Click.
    ''' Each test reads GraficoScreenDefault at its own moment, so the value has to stay the same
    ''' while the form is open, or OK saves into the other structure.
    ''' </summary>
    Private Sub f_editoptgra_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If (PreferenzeGenerali.GraficoScreenDefault = 1) Then
            Grafico = PreferenzeGenerali.GraficoTitoli
            Me.Text = "Impostazione dei Colori del Grafico Avanzato dei Titoli ..."
        Else
            Grafico = PreferenzeGenerali.GraficoFondi
            Me.Text = "Impostazione dei Colori del Grafico Avanzato dei Fondi ..."
        End If

        ' I colori sono interi ARGB (Color.ToArgb), come li legge f_grafse con Color.FromArgb.
        ' Ogni campione porta il nome del campo che rappresenta.
        AddColore("SfondoColore", "Sfondo", Grafico.SfondoColore)
        ' Each first argument becomes the Name of a swatch, and ok_Click finds the swatch by that
        ' same string, so a name changed here must also be changed there. The 32 calls fill two
        ' columns of 16: SfondoColore heads the first column and VolumeColore, the 17th call,
        ' heads the second.
        AddColore("AssiColore", "Assi", Grafico.AssiColore)
        AddColore("GrigliaXColore", "Griglia", Grafico.GrigliaXColore)
        AddColore("GraficoCandeleColoreBorderUp", "Candele in Rialzo: Bordo", Grafico.GraficoCandeleColoreBorderUp)
        AddColore("GraficoCandeleColoreFillUp", "Candele in Rialzo: Corpo", Grafico.GraficoCandeleColoreFillUp)
        AddColore("GraficoCandeleColoreBorderDown", "Candele in Ribasso: Bordo", Grafico.GraficoCandeleColoreBorderDown)
        AddColore("GraficoCandeleColoreFillDown", "Candele in Ribasso: Corpo", Grafico.GraficoCandeleColoreFillDown)
        AddColore("GraficoBarreColore", "Grafico a Barre", Grafico.GraficoBarreColore)
        AddColore("GraficoLineareColore", "Grafico Lineare", Grafico.GraficoLineareColore)
        AddColore("GraficoMediaMobile1Colore", "Media Mobile 1", Grafico.GraficoMediaMobile1Colore)
        AddColore("GraficoMediaMobile2Colore", "Media Mobile 2", Grafico.GraficoMediaMobile2Colore)
        AddColore("GraficoMediaMobile3Colore", "Media Mobile 3", Grafico.GraficoMediaMobile3Colore)
        AddColore("BollingerColore", "Bande di Bollinger", Grafico.BollingerColore)
        AddColore("PSARColore", "Parabolic SAR", Grafico.PSARColore)
        AddColore("IndicatoreColore", "Indicatore", Grafico.IndicatoreColore)
        AddColore("IndicatoreMediaMobileColore", "Media Mobile dell'Indicatore", Grafico.IndicatoreMediaMobileColore)
        AddColore("VolumeColore", "Volumi", Grafico.VolumeColore)
        AddColore("VolumeMediaMobileColore", "Media Mobile dei Volumi", Grafico.VolumeMediaMobileColore)
        AddColore("EquityLineColore", "Equity Line", Grafico.EquityLineColore)
        AddColore("OperazioniBuyColore", "Operazioni di Acquisto", Grafico.OperazioniBuyColore)
        AddColore("OperazioniSellColore", "Operazioni di Vendita", Grafico.OperazioniSellColore)
        AddColore("TSPrincipaleBuyColore", "TS Principale: Acquisto", Grafico.TSPrincipaleBuyColore)
        AddColore("TSPrincipaleSellColore", "TS Principale: Vendita", Grafico.TSPrincipaleSellColore)
        AddColore("TSSecondarioBuyColore", "TS Secondario: Acquisto", Grafico.TSSecondarioBuyColore)
        AddColore("TSSecondarioSellColore", "TS Secondario: Vendita", Grafico.TSSecondarioSellColore)
        AddColore("SLTPColoreSL", "Stop Loss", Grafico.SLTPColoreSL)
        AddColore("SLTPColoreTP", "Take Profit", Grafico.SLTPColoreTP)
        AddColore("PTLUpColore", "PTL in Rialzo", Grafico.PTLUpColore)
        AddColore("PTLDownColore", "PTL in Ribasso", Grafico.PTLDownColore)
        AddColore("PivotColore1", "Pivot 1", Grafico.PivotColore1)
        AddColore("PivotColore2", "Pivot 2", Grafico.PivotColore2)
        AddColore("PivotColore3", "Pivot 3", Grafico.PivotColore3)

    End Sub

    ''' <summary>
    ''' Closing here drops every swatch change, because Grafico and the preferences are written only
    ''' in ok_Click.
    ''' </summary>
    Private Sub annulla_Click(sender As Object, e As EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The field list here must match the AddColore calls in Load. A field with no swatch makes
    ''' Colore fail. A swatch that is never read back is edited with no effect.
    ''' </summary>
    Private Sub ok_Click(sender As Object, e As EventArgs) Handles ok.Click

        ' Every swatch is read back as an ARGB integer, whether the user changed it or not. An
        ' untouched swatch returns the value it was given, since Color.FromArgb followed by ToArgb
        ' returns the original integer.
        Grafico.SfondoColore = Colore("SfondoColore")
        Grafico.AssiColore = Colore("AssiColore")
        Grafico.GrigliaXColore = Colore("GrigliaXColore")
        Grafico.GraficoCandeleColoreBorderUp = Colore("GraficoCandeleColoreBorderUp")
        Grafico.GraficoCandeleColoreFillUp = Colore("GraficoCandeleColoreFillUp")
        Grafico.GraficoCandeleColoreBorderDown = Colore("GraficoCandeleColoreBorderDown")
        Grafico.GraficoCandeleColoreFillDown = Colore("GraficoCandeleColoreFillDown")
        Grafico.GraficoBarreColore = Colore("GraficoBarreColore")
        Grafico.GraficoLineareColore = Colore("GraficoLineareColore")
        Grafico.GraficoMediaMobile1Colore = Colore("GraficoMediaMobile1Colore")
        Grafico.GraficoMediaMobile2Colore = Colore("GraficoMediaMobile2Colore")
        Grafico.GraficoMediaMobile3Colore = Colore("GraficoMediaMobile3Colore")
        Grafico.BollingerColore = Colore("BollingerColore")
        Grafico.PSARColore = Colore("PSARColore")
        Grafico.IndicatoreColore = Colore("IndicatoreColore")
        Grafico.IndicatoreMediaMobileColore = Colore("IndicatoreMediaMobileColore")
        Grafico.VolumeColore = Colore("VolumeColore")
        Grafico.VolumeMediaMobileColore = Colore("VolumeMediaMobileColore")
        Grafico.EquityLineColore = Colore("EquityLineColore")
        Grafico.OperazioniBuyColore = Colore("OperazioniBuyColore")
        Grafico.OperazioniSellColore = Colore("OperazioniSellColore")
        Grafico.TSPrincipaleBuyColore = Colore("TSPrincipaleBuyColore")
        Grafico.TSPrincipaleSellColore = Colore("TSPrincipaleSellColore")
        Grafico.TSSecondarioBuyColore = Colore("TSSecondarioBuyColore")
        Grafico.TSSecondarioSellColore = Colore("TSSecondarioSellColore")
        Grafico.SLTPColoreSL = Colore("SLTPColoreSL")
        Grafico.SLTPColoreTP = Colore("SLTPColoreTP")
        Grafico.PTLUpColore = Colore("PTLUpColore")
        Grafico.PTLDownColore = Colore("PTLDownColore")
        Grafico.PivotColore1 = Colore("PivotColore1")
        Grafico.PivotColore2 = Colore("PivotColore2")
        Grafico.PivotColore3 = Colore("PivotColore3")

        ' This is the same test as in Load, so the edited copy goes back to the structure it was
        ' taken from.
        If (PreferenzeGenerali.GraficoScreenDefault = 1) Then
            PreferenzeGenerali.GraficoTitoli = Grafico
        Else
            PreferenzeGenerali.GraficoFondi = Grafico
        End If

        ' The form closes only after the write-back. A failing Colore lookup above stops the
        ' method before any preference is replaced.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds a caption and its swatch to the panel, 16 rows per column, in the order of the calls.
    ''' </summary>
    Private Sub AddColore(ByVal campo As String, ByVal testo As String, ByVal argb As Integer)
        ' Each AddColore call adds exactly two controls, so half the current count is the index of
        ' the pair being added. This holds only while colori starts with no other controls.
        ' Example: the 17th call finds 32 controls, so n = 16, giving x = (16 \ 16) × 280 = 280
        ' and y = (16 Mod 16) × 25 = 0, the top of the second column.
        Dim n As Integer = colori.Controls.Count \ 2
        Dim x As Integer = (n \ 16) * 280
        Dim y As Integer = (n Mod 16) * 25

        ' The caption sits 3 pixels below its 20-pixel-high swatch so it is near the swatch's
        ' middle. Its 200-pixel width ends 5 pixels before the swatch, which starts at x + 205.
        Dim l As New Label
        l.Text = testo
        l.Location = New Point(x, y + 3)
        l.Size = New Size(200, 16)
        colori.Controls.Add(l)

        Dim c As New Label
        ' This Name is the key that Colore uses to find the swatch again. Caption labels get no
        ' Name and are never looked up.
        c.Name = campo
        c.BackColor = Color.FromArgb(argb)
        c.BorderStyle = BorderStyle.FixedSingle
        c.Cursor = Cursors.Hand
        c.Location = New Point(x + 205, y)
        c.Size = New Size(60, 20)
        ' Only swatches get the click handler, so clicking a caption does nothing.
        AddHandler c.Click, AddressOf Campione_Click
        colori.Controls.Add(c)
    End Sub

    Private Function Colore(ByVal campo As String) As Integer
        ' The lookup searches colori's child controls by Name. A name with no matching swatch
        ' returns Nothing, and reading BackColor from it then throws.
        Return colori.Controls(campo).BackColor.ToArgb
    End Function

    ''' <summary>
    ''' The dialog opens on the swatch colour; Cancel keeps it (as ColorPersonalizzato in f_grafse).
    ''' </summary>
    Private Sub Campione_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A new dialog is made on every click, so custom colours defined in one dialog are not
        ' offered when the next swatch is clicked.
        Dim colorDialog1 As New ColorDialog

        colorDialog1.AllowFullOpen = True
        colorDialog1.Color = CType(sender, Label).BackColor
        ' Only OK changes the swatch. The matching Grafico field changes later, in ok_Click.
        If (colorDialog1.ShowDialog() = DialogResult.OK) Then
            CType(sender, Label).BackColor = colorDialog1.Color
        End If
    End Sub

End Class
