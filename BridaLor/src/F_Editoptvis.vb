''' <summary>
''' Edits nineteen on/off settings held in OptGraficoAvanzato through a dialog that pairs each
''' setting with one checkbox. On load each box is copied from its setting. The accendi and spegni
''' buttons tick or clear every box at once without touching the settings. Only ok writes the boxes
''' back before closing, so annulla, or closing the window any other way, discards changes made in
''' the dialog. The pairing of boxes and settings must match exactly in the load and ok handlers, or
''' a setting would be shown from one box and saved from another.
''' </summary>
Public Class f_editoptvis

    ''' <summary>
    ''' Runs before the form is first shown, so the boxes start from the current settings rather
    ''' than from designer defaults.
    ''' </summary>
    Private Sub f_editoptvis_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        visgriglia.Checked = OptGraficoAvanzato.GrigliaXPlot
        vistrendline.Checked = OptGraficoAvanzato.EntitaPlot
        visptl.Checked = OptGraficoAvanzato.SimboliPTLPlot
        visritracciamenti.Checked = OptGraficoAvanzato.FibonacciLinePlot
        visfan.Checked = OptGraficoAvanzato.FibonacciFanPlot
        visfanincrociati.Checked = OptGraficoAvanzato.FibonacciFanIncrociatiPlot
        visoperazioni.Checked = OptGraficoAvanzato.OperazioniPlot
        visbollinger.Checked = OptGraficoAvanzato.BollingerPlot
        vispsar.Checked = OptGraficoAvanzato.PSARPlot
        visindibar.Checked = OptGraficoAvanzato.IndicatoreBarre
        ' These three boxes are independent of each other; nothing here makes them exclusive, and
        ' accendi ticks all three together.
        vissltpon.Checked = OptGraficoAvanzato.SLTPOn
        vissltpoff.Checked = OptGraficoAvanzato.SLTPOff
        vissltpestesi.Checked = OptGraficoAvanzato.SLTPEstesi
        vispivot.Checked = OptGraficoAvanzato.PivotPlot
        vistspr.Checked = OptGraficoAvanzato.TSPrincipalePlot
        vistssec.Checked = OptGraficoAvanzato.TSSecondarioPlot
        vistsvol.Checked = OptGraficoAvanzato.TSVolumePlot
        visequity.Checked = OptGraficoAvanzato.EquityLinePlot
        visequityls.Checked = OptGraficoAvanzato.EquityLineLongShort

    End Sub

    ''' <summary>
    ''' Writes nothing back, so OptGraficoAvanzato keeps the values it had when the form loaded.
    ''' </summary>
    Private Sub annulla_Click(sender As Object, e As EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits every box to its setting in the same order as the load handler, then closes. A
    ''' setting added to the form needs a line here and a line in the load handler, or it would
    ''' appear but never be saved.
    ''' </summary>
    Private Sub ok_Click(sender As Object, e As EventArgs) Handles ok.Click
        OptGraficoAvanzato.GrigliaXPlot = visgriglia.Checked
        OptGraficoAvanzato.EntitaPlot = vistrendline.Checked
        OptGraficoAvanzato.SimboliPTLPlot = visptl.Checked
        OptGraficoAvanzato.FibonacciLinePlot = visritracciamenti.Checked
        OptGraficoAvanzato.FibonacciFanPlot = visfan.Checked
        OptGraficoAvanzato.FibonacciFanIncrociatiPlot = visfanincrociati.Checked
        OptGraficoAvanzato.OperazioniPlot = visoperazioni.Checked
        OptGraficoAvanzato.BollingerPlot = visbollinger.Checked
        OptGraficoAvanzato.PSARPlot = vispsar.Checked
        OptGraficoAvanzato.IndicatoreBarre = visindibar.Checked
        OptGraficoAvanzato.SLTPOn = vissltpon.Checked
        OptGraficoAvanzato.SLTPOff = vissltpoff.Checked
        OptGraficoAvanzato.SLTPEstesi = vissltpestesi.Checked
        OptGraficoAvanzato.PivotPlot = vispivot.Checked
        OptGraficoAvanzato.TSPrincipalePlot = vistspr.Checked
        OptGraficoAvanzato.TSSecondarioPlot = vistssec.Checked
        OptGraficoAvanzato.TSVolumePlot = vistsvol.Checked
        OptGraficoAvanzato.EquityLinePlot = visequity.Checked
        OptGraficoAvanzato.EquityLineLongShort = visequityls.Checked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changes only the boxes; nothing reaches OptGraficoAvanzato until ok is clicked.
    ''' </summary>
    Private Sub accendi_Click(sender As Object, e As EventArgs) Handles accendi.Click
        visgriglia.Checked = True
        vistrendline.Checked = True
        visptl.Checked = True
        visritracciamenti.Checked = True
        visfan.Checked = True
        visfanincrociati.Checked = True
        visoperazioni.Checked = True
        visbollinger.Checked = True
        vispsar.Checked = True
        visindibar.Checked = True
        vissltpon.Checked = True
        vissltpoff.Checked = True
        vissltpestesi.Checked = True
        vispivot.Checked = True
        vistspr.Checked = True
        vistssec.Checked = True
        vistsvol.Checked = True
        visequity.Checked = True
        visequityls.Checked = True
    End Sub

    ''' <summary>
    ''' Clears every box; like accendi, this has no effect on the settings if the dialog is then
    ''' closed with annulla.
    ''' </summary>
    Private Sub spegni_Click(sender As Object, e As EventArgs) Handles spegni.Click
        visgriglia.Checked = False
        vistrendline.Checked = False
        visptl.Checked = False
        visritracciamenti.Checked = False
        visfan.Checked = False
        visfanincrociati.Checked = False
        visoperazioni.Checked = False
        visbollinger.Checked = False
        vispsar.Checked = False
        visindibar.Checked = False
        vissltpon.Checked = False
        vissltpoff.Checked = False
        vissltpestesi.Checked = False
        vispivot.Checked = False
        vistspr.Checked = False
        vistssec.Checked = False
        vistsvol.Checked = False
        visequity.Checked = False
        visequityls.Checked = False
    End Sub

    Private Sub vistspr_CheckedChanged(sender As Object, e As EventArgs) Handles vistspr.CheckedChanged

    End Sub

    Private Sub visoperazioni_CheckedChanged(sender As Object, e As EventArgs) Handles visoperazioni.CheckedChanged

    End Sub

End Class
