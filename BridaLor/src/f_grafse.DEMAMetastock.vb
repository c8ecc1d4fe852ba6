' Menu and button handlers for the advanced chart form. They cover entity deletion, opening an
' instrument, computing moving-average crossover signals into the per-day array, and loading
' portfolio signals from a ".dem" text file. The handlers share form-level state. rntitolo is the
' instrument number that dialogs exchange, and myrntitolo keeps the one shown on the chart.
' ParametriATT is re-read from that number after any dialog that may change it. VettDtDEMA,
' VettOpeDEMA and NumOpeDEMA hold the loaded operations. Most handlers end with area.Refresh() so
' the chart repaints with the new state.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

#Region "Gestione Entita'"
    ''' <summary>
    ''' If entity plotting is off, the user is asked to turn it on, and declining aborts the delete.
    ''' Otherwise dragtip is set to 15 and a balloon hint asks for a click on the entity's first
    ''' point.
    ''' </summary>
    Private Sub DeleteEnt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEnt.Click
        On Error Resume Next
        Dim ris As Integer
        If Not GraficoAvanzato.EntitaPlot Then
            ' A nonzero answer from SeiSicuro is treated as yes.
            ris = MMain.SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità !!!" & vbCrLf & _
                         "Vuoi attivare la visualizzazione ?")
            If ris Then
                GraficoAvanzato.EntitaPlot = True
                ' The menu check is kept in step with the plotting flag just turned on.
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        dragtip = 15
        Dim TPipEnt As ToolTip = GetAreaHintTip()
        TPipEnt.AutoPopDelay = 1000
        TPipEnt.ToolTipTitle = "Elimina una Entità:"
        TPipEnt.IsBalloon = True
        ' The balloon settings are always applied, but the hint text is attached to area only when
        ' the tooltip preference is on.
        If PreferenzeGenerali.GraficoToolTip Then
            TPipEnt.SetToolTip(area, "Cliccare sul primo punto dell'Entità da eliminare")
        End If
    End Sub


#End Region
#Region "Apertura Titolo"
    ''' <summary>
    ''' Clears any loaded portfolio file and its operation count before a new instrument is chosen,
    ''' so old signals are not drawn on it.
    ''' </summary>
    Private Sub ApriMetastock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApriMetastock.Click
        On Error Resume Next
        fileportdema = ""
        NumOpeDEMA = 0

        Dim frm As New ExplorerStyleViewer
        frm.ShowDialog()
        ' A zero rntitolo after the picker closes means no instrument was chosen.
        If (rntitolo = 0) Then Exit Sub
        myrntitolo = rntitolo
        ' flagregen stays False while the form is reconfigured and becomes True just before the
        ' chart model is applied.
        flagregen = False
        ParametriATT = ReadParTitolo(myrntitolo)
        If ParametriATT.FlagTrading Then
            Me.FlagTrading.Checked = True
        Else
            Me.FlagTrading.Checked = False
        End If
        Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"

        If Me.ch_modpredefinito.Checked Then
            combo1.Text = ParametriATT.PreferenzaTS
            flagregen = True
            ' Assigning the same text would not change combo4, so the chart is refreshed directly;
            ' otherwise the new model is assigned instead of refreshing.
            If combo4.Text = ParametriATT.ModelloGrafico30 Then
                area.Refresh()
            Else
                combo4.Text = ParametriATT.ModelloGrafico30
            End If
        Else
            flagregen = True
            area.Refresh()
        End If
    End Sub


#End Region
#Region "Variabili"
    ''' <summary>
    ''' Fills MediaM1 and MediaM2 with exponential averages of Chiusura over days 1 to numval, then
    ''' marks crossovers in SegnaliTS. It does this only when the main trading system is both active
    ''' and plotted.
    ''' </summary>
    Public Sub RiempiVSTS()
        On Error Resume Next
        Dim newValore As Single
        Dim sommaEMA As Single
        Dim i As Single
        Dim j As Single
        Dim ValMax As Integer
        'MEDIE NOTE
        If (ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot) Then
            ' Index 1 is written even when numval is 0.
            VettDatiGiorno(1).SegnaliTS = -1
            For i = 1 To numval
                ' Days before the period copy the first close. The day equal to the period gets
                ' the simple average of the first N closes, which seeds the EMA. For period 9,
                ' days 1 to 8 hold close(1) and day 9 holds the mean of closes 1 to 9. Day 10 then
                ' gets 0.2*close(10) + 0.8*MediaM1(9), because 2/(9+1) = 0.2.
                If i <= ParametriATT.TSPrGGMediaM1 - 1 Then
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).Chiusura
                Else
                    If i = ParametriATT.TSPrGGMediaM1 Then
                        'media semplice
                        sommaEMA = 0
                        For j = 1 To ParametriATT.TSPrGGMediaM1
                            sommaEMA = sommaEMA + VettDatiGiorno(j).Chiusura
                        Next
                        sommaEMA = sommaEMA / ParametriATT.TSPrGGMediaM1
                        VettDatiGiorno(i).MediaM1 = sommaEMA
                    Else
                        'media esponenziale
                        newValore = 2 / (ParametriATT.TSPrGGMediaM1 + 1)
                        VettDatiGiorno(i).MediaM1 = (newValore * VettDatiGiorno(i).Chiusura) + ((1 - newValore) * (VettDatiGiorno(i - 1).MediaM1))
                    End If
                End If
            Next
            For i = 1 To numval
                ' Same three-phase calculation as above, for the second period.
                If i <= ParametriATT.TSPrGGMediaM2 - 1 Then
                    VettDatiGiorno(i).MediaM2 = VettDatiGiorno(1).Chiusura
                Else
                    If i = ParametriATT.TSPrGGMediaM2 Then
                        'media semplice
                        sommaEMA = 0
                        For j = 1 To ParametriATT.TSPrGGMediaM2
                            sommaEMA = sommaEMA + VettDatiGiorno(j).Chiusura
                        Next
                        sommaEMA = sommaEMA / ParametriATT.TSPrGGMediaM2
                        VettDatiGiorno(i).MediaM2 = sommaEMA
                    Else
                        'media esponenziale
                        newValore = 2 / (ParametriATT.TSPrGGMediaM2 + 1)
                        VettDatiGiorno(i).MediaM2 = (newValore * VettDatiGiorno(i).Chiusura) + ((1 - newValore) * (VettDatiGiorno(i - 1).MediaM2))
                    End If
                End If
            Next
            ' Signals start only after the longer period, so neither average is still in its
            ' warm-up phase.
            ValMax = ParametriATT.TSPrGGMediaM1
            If ValMax < ParametriATT.TSPrGGMediaM2 Then ValMax = ParametriATT.TSPrGGMediaM2
            ' stato 0 means no cross yet, 1 means after an upward cross and 2 after a downward
            ' one. An upward cross is only looked for in states 0 or 2, and a downward one only in
            ' state 1, so signals alternate.
            Dim stato As Integer = 0
            For i = 2 To numval
                If i <= ValMax Then
                    VettDatiGiorno(i).SegnaliTS = -1
                Else
                    If stato = 2 Or stato = 0 Then
                        ' An upward cross is M1 at or below M2 on the previous day and strictly
                        ' above it today. It adds 1 to the day's existing SegnaliTS.
                        If VettDatiGiorno(i - 1).MediaM1 <= VettDatiGiorno(i - 1).MediaM2 And VettDatiGiorno(i).MediaM1 > VettDatiGiorno(i).MediaM2 Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 1
                            stato = 1
                        End If
                    Else
                        If stato = 1 Then
                            ' A downward cross is the mirror case and adds 2.
                            If VettDatiGiorno(i - 1).MediaM1 >= VettDatiGiorno(i - 1).MediaM2 And VettDatiGiorno(i).MediaM1 < VettDatiGiorno(i).MediaM2 Then
                                VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 2
                                stato = 2
                            End If
                        End If

                    End If

                End If
            Next
        End If
    End Sub

    Private Sub redimw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles redimw.Click
        On Error Resume Next
        Dim Riferimentow As Single
        Dim Riferimentoh As Single

        ' Resizes the form to a fixed 1280x720 reference size.
        Riferimentow = 1280
        Riferimentoh = 720
        Me.Width = Riferimentow
        Me.Height = Riferimentoh


    End Sub

#End Region
    Private Sub VisualDEMA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisualDEMA.Click
        On Error Resume Next
        ' Flips the DEMA display check and repaints the chart.
        If VisualDEMA.Checked Then
            VisualDEMA.Checked = False
        Else
            VisualDEMA.Checked = True
        End If
        area.Refresh()
    End Sub

    Private Sub EditDatiDEMA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditDatiDEMA.Click
        ' The editor is given the chart's instrument through rntitolo. Parameters are re-read
        ' afterwards because the dialog may have changed them.
        rntitolo = myrntitolo
        Dim frm As New f_DEMA
        frm.ShowDialog()
        ParametriATT = ReadParTitolo(myrntitolo)
        area.Refresh()
    End Sub

    Private Sub ApriPortDEMA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApriPortDEMA.Click
        Dim Adattatore As OleDbDataAdapter
        Dim Sqlq As OleDbCommand
        Dim dtDEMA As DataSet
        Dim dlg As New OpenFileDialog()


        Dim data1 As String
        ' Room for 101 operations, indexes 0 to 100, grown by 100 when full.
        ReDim VettDtDEMA(100)
        ReDim VettOpeDEMA(100)
        fileportdema = ""
        NumOpeDEMA = 0
        dlg.Title = "Carica Segnali Portafoglio DEMA da File ..."
        dlg.InitialDirectory = path_db & "Export\Ascii\"
        dlg.AddExtension = True
        dlg.DefaultExt = "dem"
        dlg.Multiselect = False
        dlg.Filter = "File Portafoglio DEMA (*.dem)|*.dem"

        If (dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            Dim nomefile As String
            nomefile = dlg.FileName
            fileportdema = nomefile
            Using reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(nomefile)
            While Not reader.EndOfStream
                data1 = reader.ReadLine
                ' The capacity check runs before each line, and a line adds at most one operation.
                ' When NumOpeDEMA reaches 101, it exceeds UBound 100, the arrays grow to index
                ' 200, and the write at index 101 fits.
                If NumOpeDEMA > UBound(VettDtDEMA) Then
                    ReDim Preserve VettDtDEMA(UBound(VettDtDEMA) + 100)
                    ReDim Preserve VettOpeDEMA(UBound(VettOpeDEMA) + 100)
                End If
                If (InStr(data1, "Operazione di Acquisto") <> 0) Then
                    NumOpeDEMA = NumOpeDEMA + 1
                    ' The date comes from the first 8 characters of the line, parsed by CDate with
                    ' the current culture.
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(data1, 1, 8))
                    VettOpeDEMA(NumOpeDEMA - 1) = 1
                ElseIf (InStr(data1, "Operazione di Vendita") <> 0) Then
                    NumOpeDEMA = NumOpeDEMA + 1
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(data1, 1, 8))
                    VettOpeDEMA(NumOpeDEMA - 1) = 2
                ElseIf (InStr(data1, "Risultati Portafoglio") <> 0) Then
                    NumOpeDEMA = NumOpeDEMA + 1
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(data1, 1, 8))
                    ' A weekend date is moved back to the latest Valori date on or before it for
                    ' this instrument. If no row exists, the file date is kept.
                    If Weekday(VettDtDEMA(NumOpeDEMA - 1)) = vbSunday Or Weekday(VettDtDEMA(NumOpeDEMA - 1)) = vbSaturday Then
                        Sqlq = New OleDbCommand()
                        Sqlq.Connection = DBConnessione2
                        Sqlq.CommandType = CommandType.Text
                        cmdsql = "SELECT TOP 1 Data FROM Valori WHERE RNTitolo=%n AND Data<=%d ORDER BY Data DESC "
                        ' SetParSQL receives the query and the values for its %n and %d
                        ' placeholders.
                        SetParSQL(cmdsql, myrntitolo, VettDtDEMA(NumOpeDEMA - 1))
                        Sqlq.CommandText = cmdsql
                        Adattatore = New OleDbDataAdapter
                        Adattatore.SelectCommand = Sqlq
                        dtDEMA = New DataSet
                        Adattatore.Fill(dtDEMA)
                        If dtDEMA.Tables(0).Rows.Count > 0 Then
                            VettDtDEMA(NumOpeDEMA - 1) = dtDEMA.Tables(0).Rows(0).Item(0)
                        End If
                        dtDEMA = Nothing
                        Adattatore = Nothing
                        Sqlq = Nothing
                    End If
                    VettOpeDEMA(NumOpeDEMA - 1) = 2
                End If
            End While
            End Using
        Else
            ' On cancel the arrays stay empty, so the repaint draws no portfolio signals.
            fileportdema = ""
        End If
        area.Refresh()

    End Sub

    Private Sub AnnotTrading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnotTrading.Click
        Dim Annot As New f_editnote
        On Error Resume Next
        ' The notes dialog is given the chart's instrument through rntitolo.
        rntitolo = myrntitolo
        Annot.ShowDialog()
    End Sub

    Private Sub Aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aiuto.Click
        On Error Resume Next
        Dim esito As Int32
        ' Opens the online help page. The working directory is the root of the drive the
        ' application runs from; for example, "C:\App" gives "C:\". The returned value is not
        ' checked.
        esito = ShellExecute(Me.Handle.ToInt32, Nothing, "https://help.example/guida-online/grafico-avanzato-per-lanalisi-tecnica", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

End Class
