' Connects the chart form's display-option checkboxes, option dialogs and model-file command to
' the shared GraficoAvanzato settings. Each checkbox handler copies its box's state into one
' GraficoAvanzato flag and repaints area. SetOptVisualizzazione runs the other way, pushing the
' flags back into the boxes after a dialog may have changed them. Dialog handlers show a modal
' form and then reapply settings through SettGraficoAvanzato, which keeps flagregen False while
' SetScreenDefault runs. SaveModello_Click writes the current layout and GraficoAvanzato values to
' a one-value-per-line .mgx text file and refills combo4 with the models found in the Modelli
' folder.
#Region "Imports"

Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlTypes


#End Region

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    '************************************************************************************
    'Dichiarazione variabili
    '************************************************************************************

    '************************************************************************************
    ' Visualizzazione e Impostazione delle Opzioni Grafico Avanzato
    '************************************************************************************

#Region "Modulo Impostazione Opzioni Grafico Avanzato"

    ''' <summary>
    ''' Each handler in this region follows one pattern: its checkbox's state becomes a single
    ''' GraficoAvanzato flag, and area is repainted. With On Error Resume Next, a failure in the
    ''' assignment or the repaint is skipped silently.
    ''' </summary>
    Private Sub visgriglia_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visgriglia.CheckStateChanged
        On Error Resume Next
        ' Only CheckState.Checked counts as True; an Indeterminate state is stored as False.
        If visgriglia.CheckState = CheckState.Checked Then
            GraficoAvanzato.GrigliaXPlot = True
        Else
            GraficoAvanzato.GrigliaXPlot = False
        End If
        ' The repaint makes the new flag visible at once; without it the change would appear only
        ' at the next repaint of area.
        area.Refresh()
    End Sub

    ''' <summary>
    ''' vistrendline drives EntitaPlot, a pairing the names do not suggest; SetOptVisualizzazione
    ''' uses the same pairing, and the two must stay in step.
    ''' </summary>
    Private Sub vistrendline_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vistrendline.CheckStateChanged
        On Error Resume Next
        If vistrendline.CheckState = CheckState.Checked Then
            GraficoAvanzato.EntitaPlot = True
        Else
            GraficoAvanzato.EntitaPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visptl_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visptl.CheckStateChanged
        On Error Resume Next
        If visptl.CheckState = CheckState.Checked Then
            GraficoAvanzato.SimboliPTLPlot = True
        Else
            GraficoAvanzato.SimboliPTLPlot = False
        End If
        area.Refresh()
    End Sub

    ''' <summary>
    ''' visritracciamenti is the box for FibonacciLinePlot.
    ''' </summary>
    Private Sub visritracciamenti_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visritracciamenti.CheckStateChanged
        On Error Resume Next
        If visritracciamenti.CheckState = CheckState.Checked Then
            GraficoAvanzato.FibonacciLinePlot = True
        Else
            GraficoAvanzato.FibonacciLinePlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visfan_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visfan.CheckStateChanged
        On Error Resume Next
        If visfan.CheckState = CheckState.Checked Then
            GraficoAvanzato.FibonacciFanPlot = True
        Else
            GraficoAvanzato.FibonacciFanPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visfanincrociati_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visfanincrociati.CheckStateChanged
        On Error Resume Next
        If visfanincrociati.CheckState = CheckState.Checked Then
            GraficoAvanzato.FibonacciFanIncrociatiPlot = True
        Else
            GraficoAvanzato.FibonacciFanIncrociatiPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visoperazioni_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visoperazioni.CheckStateChanged
        On Error Resume Next
        If visoperazioni.CheckState = CheckState.Checked Then
            GraficoAvanzato.OperazioniPlot = True
        Else
            GraficoAvanzato.OperazioniPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visbollinger_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visbollinger.CheckStateChanged
        On Error Resume Next
        If visbollinger.CheckState = CheckState.Checked Then
            GraficoAvanzato.BollingerPlot = True
        Else
            GraficoAvanzato.BollingerPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub vispsar_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vispsar.CheckStateChanged
        On Error Resume Next
        If vispsar.CheckState = CheckState.Checked Then
            GraficoAvanzato.PSARPlot = True
        Else
            GraficoAvanzato.PSARPlot = False
        End If
        area.Refresh()
    End Sub

    ''' <summary>
    ''' visindibar drives IndicatoreBarre, which has no "Plot" suffix unlike most neighbouring
    ''' flags.
    ''' </summary>
    Private Sub visindibar_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visindibar.CheckStateChanged
        On Error Resume Next
        If visindibar.CheckState = CheckState.Checked Then
            GraficoAvanzato.IndicatoreBarre = True
        Else
            GraficoAvanzato.IndicatoreBarre = False
        End If
        area.Refresh()
    End Sub

    ''' <summary>
    ''' SLTPOn, SLTPOff and SLTPEstesi are set independently by their own boxes; nothing here stops
    ''' two or all three from being True together.
    ''' </summary>
    Private Sub vissltpon_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vissltpon.CheckStateChanged
        On Error Resume Next
        If vissltpon.CheckState = CheckState.Checked Then
            GraficoAvanzato.SLTPOn = True
        Else
            GraficoAvanzato.SLTPOn = False
        End If
        area.Refresh()
    End Sub

    Private Sub vissltpoff_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vissltpoff.CheckStateChanged
        On Error Resume Next
        If vissltpoff.CheckState = CheckState.Checked Then
            GraficoAvanzato.SLTPOff = True
        Else
            GraficoAvanzato.SLTPOff = False
        End If
        area.Refresh()
    End Sub

    Private Sub vissltpestesi_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vissltpestesi.CheckStateChanged
        On Error Resume Next
        If vissltpestesi.CheckState = CheckState.Checked Then
            GraficoAvanzato.SLTPEstesi = True
        Else
            GraficoAvanzato.SLTPEstesi = False
        End If
        area.Refresh()
    End Sub

    Private Sub vispivot_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vispivot.CheckStateChanged
        On Error Resume Next
        If vispivot.CheckState = CheckState.Checked Then
            GraficoAvanzato.PivotPlot = True
        Else
            GraficoAvanzato.PivotPlot = False
        End If
        area.Refresh()
    End Sub

    ''' <summary>
    ''' vistspr, vistssec and vistsvol drive TSPrincipalePlot, TSSecondarioPlot and TSVolumePlot
    ''' respectively.
    ''' </summary>
    Private Sub vistspr_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vistspr.CheckStateChanged
        On Error Resume Next
        If vistspr.CheckState = CheckState.Checked Then
            GraficoAvanzato.TSPrincipalePlot = True
        Else
            GraficoAvanzato.TSPrincipalePlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub vistssec_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vistssec.CheckStateChanged
        On Error Resume Next
        If vistssec.CheckState = CheckState.Checked Then
            GraficoAvanzato.TSSecondarioPlot = True
        Else
            GraficoAvanzato.TSSecondarioPlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub vistsvol_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vistsvol.CheckStateChanged
        On Error Resume Next
        If vistsvol.CheckState = CheckState.Checked Then
            GraficoAvanzato.TSVolumePlot = True
        Else
            GraficoAvanzato.TSVolumePlot = False
        End If
        area.Refresh()
    End Sub

    ''' <summary>
    ''' visequity and visequityls are independent; EquityLineLongShort can be True while
    ''' EquityLinePlot is False.
    ''' </summary>
    Private Sub visequity_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visequity.CheckStateChanged
        On Error Resume Next
        If visequity.CheckState = CheckState.Checked Then
            GraficoAvanzato.EquityLinePlot = True
        Else
            GraficoAvanzato.EquityLinePlot = False
        End If
        area.Refresh()
    End Sub

    Private Sub visequityls_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visequityls.CheckStateChanged
        On Error Resume Next
        If visequityls.CheckState = CheckState.Checked Then
            GraficoAvanzato.EquityLineLongShort = True
        Else
            GraficoAvanzato.EquityLineLongShort = False
        End If
        area.Refresh()
    End Sub


    ''' <summary>
    ''' Copies every flag into its checkbox, using the same pairings as the handlers above. Setting
    ''' Checked to a new value raises that box's CheckStateChanged, so its handler writes the
    ''' identical value back and repaints area. A box whose value is unchanged raises nothing. For
    ''' example, if a dialog changed three flags, area is repainted three times; if none changed,
    ''' this method causes no repaint.
    ''' </summary>
    Private Sub SetOptVisualizzazione()
        On Error Resume Next

        visgriglia.Checked = GraficoAvanzato.GrigliaXPlot
        vistrendline.Checked = GraficoAvanzato.EntitaPlot
        visptl.Checked = GraficoAvanzato.SimboliPTLPlot
        visritracciamenti.Checked = GraficoAvanzato.FibonacciLinePlot
        visfan.Checked = GraficoAvanzato.FibonacciFanPlot
        visfanincrociati.Checked = GraficoAvanzato.FibonacciFanIncrociatiPlot
        visoperazioni.Checked = GraficoAvanzato.OperazioniPlot
        visbollinger.Checked = GraficoAvanzato.BollingerPlot
        vispsar.Checked = GraficoAvanzato.PSARPlot
        visindibar.Checked = GraficoAvanzato.IndicatoreBarre
        vissltpon.Checked = GraficoAvanzato.SLTPOn
        vissltpoff.Checked = GraficoAvanzato.SLTPOff
        vissltpestesi.Checked = GraficoAvanzato.SLTPEstesi
        vispivot.Checked = GraficoAvanzato.PivotPlot
        vistspr.Checked = GraficoAvanzato.TSPrincipalePlot
        vistssec.Checked = GraficoAvanzato.TSSecondarioPlot
        vistsvol.Checked = GraficoAvanzato.TSVolumePlot
        visequity.Checked = GraficoAvanzato.EquityLinePlot
        visequityls.Checked = GraficoAvanzato.EquityLineLongShort

    End Sub

    ''' <summary>
    ''' Serves both the visallopt command and the main button of SplitVisualizza.
    ''' </summary>
    Private Sub visallopt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles visallopt.Click, SplitVisualizza.ButtonClick

        Dim FormO As New f_editoptvis

        On Error Resume Next

        ' The current settings are handed to f_editoptvis through the shared
        ' MMain.OptGraficoAvanzato slot.
        MMain.OptGraficoAvanzato = GraficoAvanzato

        ' Modal call: the lines below run only after the dialog has closed.
        FormO.ShowDialog()

        ' Whatever the dialog left in MMain.OptGraficoAvanzato is taken back. The DialogResult is
        ' not checked, so this happens whether the dialog was confirmed or cancelled.
        GraficoAvanzato = MMain.OptGraficoAvanzato

        ' Brings the checkboxes in line with the returned settings. Any repaint here comes only
        ' from the checkbox handlers this triggers.
        SetOptVisualizzazione()

    End Sub

#End Region


    '************************************************************************************
    ' Gestione del Modello Indicatore
    '************************************************************************************

#Region "Modulo Gestione Modello Indicatore"


    ''' <summary>
    ''' Opens the f_editoptgra dialog, then reapplies the screen settings and repaints so its
    ''' changes are drawn.
    ''' </summary>
    Private Sub ColorScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorScheme.Click
        Dim FormO As New f_editoptgra

        On Error Resume Next

        FormO.ShowDialog()

        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    ''' <summary>
    ''' Switches GraficoScreenDefault between layouts 1 and 2. Any value other than 1, such as 0 or
    ''' 3, becomes 1, and a later click then moves it to 2.
    ''' </summary>
    Private Sub SwitchScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchScreen.Click
        On Error Resume Next

        If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
            MMain.PreferenzeGenerali.GraficoScreenDefault = 2
        Else
            MMain.PreferenzeGenerali.GraficoScreenDefault = 1
        End If

        ' The new layout value takes effect only through SetScreenDefault, called inside
        ' SettGraficoAvanzato, before the repaint.
        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    ''' <summary>
    ''' flagregen is False exactly while SetScreenDefault runs. If SetScreenDefault raises an error,
    ''' On Error Resume Next resumes at the next statement, so flagregen is still set back to True.
    ''' </summary>
    Private Sub SettGraficoAvanzato()
        On Error Resume Next

        flagregen = False

        SetScreenDefault()

        flagregen = True

    End Sub

    ''' <summary>
    ''' SettGraficoAvanzato runs both before the f_editoptgra2 dialog opens and after it closes, so
    ''' the screen settings are applied on each side of the dialog.
    ''' </summary>
    Private Sub LayoutFinestra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutFinestra.Click
        Dim FormO As New f_editoptgra2
        On Error Resume Next

        SettGraficoAvanzato()

        FormO.ShowDialog()

        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    ''' <summary>
    ''' Edits the indicator parameters of the instrument identified by myrntitolo.
    ''' </summary>
    Private Sub PropIndicatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropIndicatore.Click
        Dim FormO As New f_editindi

        On Error Resume Next

        ' The dialog receives the instrument through the shared MMain.rntitolo field rather than a
        ' parameter.
        MMain.rntitolo = myrntitolo

        FormO.ShowDialog()

        ' Rereads the parameters for myrntitolo into ParametriATT after the dialog, so the
        ' following repaint draws with the stored values.
        ParametriATT = MMain.ReadParTitolo(myrntitolo)

        area.Refresh()
    End Sub

    ''' <summary>
    ''' Asks for a target .mgx file and replaces any existing file there with a text snapshot: the
    ''' combo2 and combo3 texts, the screen layout, and GraficoAvanzato values one per
    ''' CRLF-terminated line. After a successful write, combo4 is refilled with the model names.
    ''' </summary>
    Private Sub SaveModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveModello.Click
        Dim FSave As New SaveFileDialog
        Dim StrModello As String
        Dim nomefile As String
        Dim nomemod As String

        On Error Resume Next

        With FSave
            .Title = "Salva l'Aspetto attuale del Grafico su File Modello ..."
            .InitialDirectory = MMain.path_db & "Modelli"
            .AddExtension = True
            .DefaultExt = "mgx"
            ' The user confirms any overwrite in the dialog before the old file is deleted below.
            .OverwritePrompt = True
            .Filter = "File Modello del Grafico (*.mgx)|*.mgx"

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                nomefile = .FileName()

                Err.Clear()
                If My.Computer.FileSystem.FileExists(nomefile) Then Kill(nomefile)
                If Err.Number <> 0 Then
                    MsgBox("Impossibile sovrascrivere il file modello: " & Err.Description, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                StrModello = ""

                ' Line order is the file format: combo2 text first, combo3 text second, then the
                ' numbers. Inserting, removing or reordering a line shifts every later value for
                ' anything that reads these files in sequence.
                StrModello = combo2.Text & Chr(13) & Chr(10)
                StrModello = StrModello & combo3.Text & Chr(13) & Chr(10)
                ' Str puts a leading space before non-negative numbers and always uses a period as
                ' decimal separator; Trim removes the space. For example, 65 becomes " 65" and
                ' then "65", and 0.5 becomes " .5" and then ".5".
                StrModello = StrModello & Trim(Str(MMain.PreferenzeGenerali.GraficoScreenDefault)) & Chr(13) & Chr(10)

                StrModello = StrModello & Trim(Str(GraficoAvanzato.AreaPercentualeYGrafico)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.AreaPercentualeYIndicatore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.AreaPercentualeYVolume)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.AreaSbalzoNumeroGiorni)) & Chr(13) & Chr(10)

                ' Boolean flags are written through CInt, so True is stored as -1 and False as 0.
                StrModello = StrModello & CInt(GraficoAvanzato.AsseYSxPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.AsseYSxTestoPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.AsseYDxPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.AsseYDxTestoPlot) & Chr(13) & Chr(10)

                ' AssiColore through SfondoColore are written as their numeric values with the
                ' same Trim(Str(...)) step.
                StrModello = StrModello & Trim(Str(GraficoAvanzato.AssiColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.GrigliaXPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GrigliaXColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GrigliaXStile)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.SfondoColore)) & Chr(13) & Chr(10)

                StrModello = StrModello & CInt(GraficoAvanzato.SLTPOn) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.SLTPOff) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.SLTPEstesi) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.SLTPColoreSL)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.SLTPColoreTP)) & Chr(13) & Chr(10)

                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoCandeleColoreBorderUp)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoCandeleColoreFillUp)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoCandeleColoreBorderDown)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoCandeleColoreFillDown)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoBarreColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoLineareColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoLineareSpessore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile1Colore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile1Stile)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile2Colore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile2Stile)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile3Colore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.GraficoMediaMobile3Stile)) & Chr(13) & Chr(10)

                ' Bollinger and PSAR follow the flag-then-properties order used in most groups.
                StrModello = StrModello & CInt(GraficoAvanzato.BollingerPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.BollingerColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.BollingerStile)) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.PSARPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.PSARColore)) & Chr(13) & Chr(10)

                StrModello = StrModello & CInt(GraficoAvanzato.IndicatoreBarre) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.IndicatoreColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.IndicatoreSpessore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.IndicatoreMediaMobileColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.IndicatoreMediaMobileStile)) & Chr(13) & Chr(10)

                StrModello = StrModello & Trim(Str(GraficoAvanzato.VolumeColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.VolumeMediaMobileColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.VolumeMediaMobileSpessore)) & Chr(13) & Chr(10)

                StrModello = StrModello & CInt(GraficoAvanzato.EquityLinePlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.EquityLineLongShort) & Chr(13) & Chr(10)

                StrModello = StrModello & Trim(Str(GraficoAvanzato.EquityLineColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.EquityLineStile)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.EquityLineSpessore)) & Chr(13) & Chr(10)

                StrModello = StrModello & CInt(GraficoAvanzato.OperazioniPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.OperazioniBuyColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.OperazioniSellColore)) & Chr(13) & Chr(10)

                ' TSPrincipaleBuyColore is written before TSPrincipalePlot, unlike the secondary
                ' group below, where the flag comes first. These positions must be kept as they
                ' are.
                StrModello = StrModello & Trim(Str(GraficoAvanzato.TSPrincipaleBuyColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.TSPrincipalePlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.TSPrincipaleSellColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.TSSecondarioPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.TSSecondarioBuyColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.TSSecondarioSellColore)) & Chr(13) & Chr(10)

                StrModello = StrModello & CInt(GraficoAvanzato.EntitaPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.SimboliPTLPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.FibonacciLinePlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.FibonacciFanPlot) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.FibonacciFanIncrociatiPlot) & Chr(13) & Chr(10)

                StrModello = StrModello & Trim(Str(GraficoAvanzato.PTLUpColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & Trim(Str(GraficoAvanzato.PTLDownColore)) & Chr(13) & Chr(10)
                StrModello = StrModello & CInt(GraficoAvanzato.PivotPlot) & Chr(13) & Chr(10)

                ' TSVolumePlot is the last value; like every line, it ends with CRLF, so the file
                ' ends with a line break.
                StrModello = StrModello & CInt(GraficoAvanzato.TSVolumePlot) & Chr(13) & Chr(10)

                ' Err.Clear isolates the write error. With the old file already deleted, append
                ' mode creates a new file holding only StrModello.
                Err.Clear()
                My.Computer.FileSystem.WriteAllText(nomefile, StrModello, True)
                If Err.Number <> 0 Then
                    MsgBox("Impossibile salvare il file modello: " & Err.Description, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                ' flagregen stays False while combo4 is cleared and refilled, the same guard used
                ' in SettGraficoAvanzato.
                flagregen = False

                combo4.Items.Clear()

                ' A single-space entry is always item 0, ahead of the model names.
                combo4.Items.Add(" ")

                ' Only .mgx files directly inside Modelli are listed; subfolders are not searched.
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(MMain.path_db & "Modelli", FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
                    ' Removes the folder and its separator. For example, with path_db "D:\Dati\",
                    ' the folder is "D:\Dati\Modelli" (15 characters), so Mid starts at character
                    ' 17 of "D:\Dati\Modelli\Base.mgx" and gives "Base.mgx". The next line drops
                    ' the last four characters, leaving "Base".
                    nomemod = Mid(Trim(foundFile), Len(MMain.path_db & "Modelli") + 2)
                    nomemod = Mid(nomemod, 1, Len(Trim(nomemod)) - 4)
                    combo4.Items.Add(nomemod)
                Next foundFile

                ' flagregen is reset only on this path; when the save dialog is cancelled or an
                ' error exits early, it is never changed.
                flagregen = True
            End If
        End With
    End Sub

#End Region

End Class
