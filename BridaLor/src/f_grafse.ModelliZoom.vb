' Loads a saved chart model from a text file into the shared chart preferences and the form's
' check boxes, stores the chosen model name on the current security's database row, and resets or
' steps back the visible date window held in t_data1 and t_data2. The model loader reads combo4's
' text, while the backward step reads the period in combo2. Each handler that changes the chart
' clears flagregen before touching controls, and sets it back to True just before calling
' area.Refresh. Every handler runs under On Error Resume Next, so a failing statement is skipped
' and execution goes on with the next line.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the path as path_db plus "Modelli\" plus the selected name plus ".mgx". When no such
    ''' file exists, nothing at all changes: not the preferences, the controls nor flagregen.
    ''' </summary>
    Private Sub combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo4.SelectedIndexChanged
        On Error Resume Next
        Dim nomefile As String = MMain.path_db & "Modelli\" & Me.combo4.Text & ".mgx"
        If My.Computer.FileSystem.FileExists(nomefile) Then
            Dim infile As System.IO.StreamReader
            flagregen = False
            ' Picks the preference block that the file's values are applied on top of:
            ' GraficoTitoli when GraficoScreenDefault is 1, GraficoFondi when it is 2. For any
            ' other value, GraficoAvanzato keeps whatever it already held.
            If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
                GraficoAvanzato = MMain.PreferenzeGenerali.GraficoTitoli
            ElseIf MMain.PreferenzeGenerali.GraficoScreenDefault = 2 Then
                GraficoAvanzato = MMain.PreferenzeGenerali.GraficoFondi
            End If
            infile = My.Computer.FileSystem.OpenTextFileReader(nomefile)
            ' PivotPlot is forced off before reading, so a file that ends before the pivot line
            ' leaves pivot off. Every other field read below keeps its previous value when the
            ' file is shorter than the full list.
            GraficoAvanzato.PivotPlot = False
            ' The file holds one value per line in a fixed order. Each read is guarded by
            ' EndOfStream, so a short file simply stops assigning. Inserting, removing or
            ' reordering a read shifts every later value onto the wrong field, so this order must
            ' match whatever writes .mgx files.
            If Not infile.EndOfStream Then
                Me.combo2.Text = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                Me.combo3.Text = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' The third line replaces GraficoScreenDefault. The write-back after the loop uses
                ' this new value, not the one that chose the source block above. For example, a
                ' file carrying 2 that is loaded while 1 was active starts from GraficoTitoli but
                ' is stored into GraficoFondi.
                MMain.PreferenzeGenerali.GraficoScreenDefault = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' These assignments take the raw line text, and Visual Basic converts it
                ' implicitly to the property's type. A line that cannot be converted raises an
                ' error, so that assignment is skipped and the old value stays.
                GraficoAvanzato.AreaPercentualeYGrafico = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AreaPercentualeYIndicatore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AreaPercentualeYVolume = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AreaSbalzoNumeroGiorni = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' Flags are stored as integers: "0" gives False and any non-zero value, such as
                ' "1" or "-1", gives True. ReadLine runs before CInt, so a non-numeric line is
                ' still consumed and the flag is left unchanged. Because the line is consumed, the
                ' following fields stay aligned.
                GraficoAvanzato.AsseYSxPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AsseYSxTestoPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AsseYDxPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AsseYDxTestoPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.AssiColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GrigliaXPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GrigliaXColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GrigliaXStile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' The background colour is read here and later passed to Color.FromArgb, so this
                ' line must hold an integer ARGB value.
                GraficoAvanzato.SfondoColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SLTPOn = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SLTPOff = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SLTPEstesi = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SLTPColoreSL = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SLTPColoreTP = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoCandeleColoreBorderUp = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoCandeleColoreFillUp = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoCandeleColoreBorderDown = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoCandeleColoreFillDown = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoBarreColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoLineareColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoLineareSpessore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile1Colore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile1Stile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile2Colore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile2Stile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile3Colore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.GraficoMediaMobile3Stile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.BollingerPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.BollingerColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.BollingerStile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.PSARPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.PSARColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.IndicatoreBarre = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.IndicatoreColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.IndicatoreSpessore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.IndicatoreMediaMobileColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.IndicatoreMediaMobileStile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.VolumeColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.VolumeMediaMobileColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.VolumeMediaMobileSpessore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EquityLinePlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EquityLineLongShort = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EquityLineColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EquityLineStile = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EquityLineSpessore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.OperazioniPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.OperazioniBuyColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.OperazioniSellColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' For the main trading system the buy colour comes before the plot flag. The
                ' secondary system below has the flag first, and each must be kept in its own
                ' order.
                GraficoAvanzato.TSPrincipaleBuyColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.TSPrincipalePlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.TSPrincipaleSellColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.TSSecondarioPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.TSSecondarioBuyColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.TSSecondarioSellColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.EntitaPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.SimboliPTLPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.FibonacciLinePlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.FibonacciFanPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.FibonacciFanIncrociatiPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.PTLUpColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                GraficoAvanzato.PTLDownColore = infile.ReadLine
            End If
            If Not infile.EndOfStream Then
                ' The pivot flag is one of the last lines, so only complete files switch pivots
                ' back on after the reset above.
                GraficoAvanzato.PivotPlot = CBool(CInt(infile.ReadLine))
            End If
            If Not infile.EndOfStream Then
                ' TSVolumePlot is the final value read; any further lines in the file are ignored.
                GraficoAvanzato.TSVolumePlot = CBool(CInt(infile.ReadLine))
            End If
            infile.Close()
            ' Pivot colours are not stored in the file. They are always copied from the three
            ' moving-average colours, so changing a moving-average colour in a model also changes
            ' the matching pivot colour.
            GraficoAvanzato.PivotColore1 = GraficoAvanzato.GraficoMediaMobile1Colore
            GraficoAvanzato.PivotColore2 = GraficoAvanzato.GraficoMediaMobile2Colore
            GraficoAvanzato.PivotColore3 = GraficoAvanzato.GraficoMediaMobile3Colore
            ' Writes the updated settings back into the block chosen by the GraficoScreenDefault
            ' value just read from the file. For values other than 1 or 2, nothing is stored back.
            If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
                MMain.PreferenzeGenerali.GraficoTitoli = GraficoAvanzato
            ElseIf MMain.PreferenzeGenerali.GraficoScreenDefault = 2 Then
                MMain.PreferenzeGenerali.GraficoFondi = GraficoAvanzato
            End If
            ' Brings the drawing area's background and every visibility check box into line with
            ' the loaded settings.
            area.BackColor = System.Drawing.Color.FromArgb(GraficoAvanzato.SfondoColore)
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
            ' Set only after all controls have been updated, right before the single redraw.
            flagregen = True
            area.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Records the currently selected model name on the Titoli row whose RN equals myrntitolo,
    ''' writing it to the Aux1 column. It also keeps the name in ParametriATT.ModelloGrafico30.
    ''' </summary>
    Private Sub ApplyModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyModello.Click
        On Error Resume Next
        Dim MyCmdTitoli As System.Data.OleDb.OleDbCommand
        ' Only the first 30 characters of the name are kept; for example, a 35-character name
        ' loses its last 5. The result then passes through MMain.CheckBlank before use.
        ParametriATT.ModelloGrafico30 = MMain.CheckBlank(Mid(Me.combo4.Text, 1, 30))
        MMain.cmdsql = ("UPDATE Titoli SET Aux1=%s WHERE RN=%n ")
        ' The model name and myrntitolo are handed to SetParSQL together with the template holding
        ' %s and %n, and cmdsql is then used as the final command text.
        MMain.SetParSQL(MMain.cmdsql, ParametriATT.ModelloGrafico30, myrntitolo)
        MyCmdTitoli = New System.Data.OleDb.OleDbCommand
        With MyCmdTitoli
            .Connection = MMain.DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = MMain.cmdsql
            ' Runs on MMain.DBConnessione2, which is not opened here. If it is closed or the
            ' update fails, the error is swallowed and the row stays as it was.
            .ExecuteNonQuery()
        End With
        MyCmdTitoli = Nothing
    End Sub

    ''' <summary>
    ''' Widens the date window to the full available range, then redraws the chart.
    ''' </summary>
    Private Sub ZTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZTutto.Click
        On Error Resume Next
        flagregen = False
        ' For Metastock data the range runs from the date of the element at index 1 of
        ' MMS2Mom.MSDati2 up to the current time.
        If ParametriATT.TipoMetastock Then
            t_data1.Value = MMS2Mom.MSDati2(1).Data
            t_data2.Value = Now
        Else
            ' A single space in Data1 or Data2 is treated as "no date", so that end of the window
            ' keeps its current value.
            If ParametriATT.Data1 <> " " Then
                t_data1.Value = ParametriATT.Data1
            End If
            If ParametriATT.Data2 <> " " Then
                t_data2.Value = ParametriATT.Data2
            End If
        End If
        flagregen = True
        area.Refresh()
    End Sub

    ''' <summary>
    ''' Steps the window back in time. The end date moves back by about half the selected period,
    ''' and the start date is then set one full period before the new end. For example, with "6
    ''' Mesi" and an end of 30 June, the end becomes 30 March and the start 30 September of the year
    ''' before.
    ''' </summary>
    Private Sub ZIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZIndietro.Click
        On Error Resume Next
        flagregen = False
        If Me.combo2.Text = "1 Mese" Then
            ' The one-month view moves back by two weeks ("ww") instead of by half a month.
            t_data2.Value = DateAdd("ww", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf Me.combo2.Text = "2 Mesi" Then
            t_data2.Value = DateAdd("m", -1, t_data2.Value)
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf Me.combo2.Text = "3 Mesi" Then
            t_data2.Value = DateAdd("m", -1, t_data2.Value)
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf Me.combo2.Text = "4 Mesi" Then
            t_data2.Value = DateAdd("m", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf Me.combo2.Text = "5 Mesi" Then
            ' Odd periods move back by half rounded down: 5 months moves 2, 7 moves 3 and 9 moves
            ' 4.
            t_data2.Value = DateAdd("m", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf Me.combo2.Text = "6 Mesi" Then
            t_data2.Value = DateAdd("m", -3, t_data2.Value)
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf Me.combo2.Text = "7 Mesi" Then
            t_data2.Value = DateAdd("m", -3, t_data2.Value)
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf Me.combo2.Text = "8 Mesi" Then
            t_data2.Value = DateAdd("m", -4, t_data2.Value)
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf Me.combo2.Text = "9 Mesi" Then
            t_data2.Value = DateAdd("m", -4, t_data2.Value)
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf Me.combo2.Text = "10 Mesi" Then
            t_data2.Value = DateAdd("m", -5, t_data2.Value)
            t_data1.Value = DateAdd("m", -10, t_data2.Value)
        ElseIf Me.combo2.Text = "1 Anno" Then
            ' One year moves back 6 months, and the start is then set a year ("yyyy") before the
            ' new end.
            t_data2.Value = DateAdd("m", -6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf Me.combo2.Text = "2 Anni" Then
            t_data2.Value = DateAdd("yyyy", -1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf Me.combo2.Text = "3 Anni" Then
            t_data2.Value = DateAdd("yyyy", -1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf Me.combo2.Text = "4 Anni" Then
            t_data2.Value = DateAdd("yyyy", -2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf Me.combo2.Text = "5 Anni" Then
            t_data2.Value = DateAdd("yyyy", -2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf Me.combo2.Text = "6 Anni" Then
            t_data2.Value = DateAdd("yyyy", -3, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf Me.combo2.Text = "8 Anni" Then
            t_data2.Value = DateAdd("yyyy", -4, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf Me.combo2.Text = "10 Anni" Then
            t_data2.Value = DateAdd("yyyy", -5, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf Me.combo2.Text = "12 Anni" Then
            t_data2.Value = DateAdd("yyyy", -6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf Me.combo2.Text = "15 Anni" Then
            ' Fifteen years moves back 7 years, again half rounded down. Texts not listed in this
            ' chain, such as "7 Anni", leave both dates unchanged, though the chart is still
            ' redrawn.
            t_data2.Value = DateAdd("yyyy", -7, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf Me.combo2.Text = "20 Anni" Then
            t_data2.Value = DateAdd("yyyy", -10, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf Me.combo2.Text = "30 Anni" Then
            t_data2.Value = DateAdd("yyyy", -15, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If
        ' Restored only after both dates are set, so that the redraw below sees the finished
        ' window.
        flagregen = True
        area.Refresh()
    End Sub
End Class
