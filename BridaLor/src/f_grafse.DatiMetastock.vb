' Loads an instrument's price series from a Metastock file and extends it with newer database
' rows. It trims the series to the chosen date window and rebuilds it as daily, weekly, monthly,
' quarterly or yearly bars for the chart, then calls the pivot calculation. The form-wide arrays
' MSDati2 and VettDatiGiorno carry data between these steps, together with the counters numval and
' numval2 and the extremes minass, maxass and maxvol. The remaining handlers pin the window or
' record its geometry, and keep the chosen drawing color and line thickness on toolbar buttons.
' They also reload parameters and repaint, and start mouse interactions on the chart area.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    Private Sub RiempiVettMS()
        ' With On Error Resume Next, any failing statement is skipped and execution continues, so
        ' the counters below can end up holding partial results instead of raising. Examples are
        ' an empty result set, a bad cast or an index past the end of MSDati2.
        On Error Resume Next

        'VettDatiGiornaliero
        Dim dati As System.Data.OleDb.OleDbDataAdapter
        Dim comando As System.Data.OleDb.OleDbCommand
        Dim DBDati As System.Data.DataSet
        Dim riga As System.Data.DataRow
        Dim i As Integer, j As Long
        Dim pos1, pos2 As Integer
        Dim mycont As Integer, myriga As Long, mycont2 As Long

        System.Windows.Forms.Application.DoEvents()
        ' LeggiDatiMS fills MSDati2 from the Metastock file with daily ("D") records and returns a
        ' count that the loop below uses as an exclusive upper bound.
        pos2 = LeggiDatiMS(ParametriATT.FileMetastock, PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi, "D", 0)
        System.Windows.Forms.Application.DoEvents()
        ' Entries with an empty date are dropped and dated ones are copied to the next free slot
        ' counted from index 1, so the series is 1-based. Afterwards pos2 is the index of the last
        ' kept entry.
        mycont = 1
        For i = 0 To pos2 - 1
            If MSDati2(i).Data = Nothing Then Continue For
            MSDati2(mycont).Data = MSDati2(i).Data
            MSDati2(mycont).Open = MSDati2(i).Open
            MSDati2(mycont).low = MSDati2(i).low
            MSDati2(mycont).high = MSDati2(i).high
            MSDati2(mycont).Close = MSDati2(i).Close
            MSDati2(mycont).Volume = MSDati2(i).Volume
            mycont = mycont + 1
        Next
        pos2 = mycont - 1

        ' Only rows dated from the day after the last file entry through dtfin are requested, so
        ' database prices extend the file series without overlapping it. ORDER BY keeps the
        ' appended part chronological. SetParSQL fills the %d and %n markers from the array, in
        ' order.
        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "
        SetParSQL(cmdsql, New String() {DateAdd(DateInterval.Day, 1, MSDati2(pos2).Data), dtfin, myrntitolo})
        comando = New OleDb.OleDbCommand

        With comando
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        dati = New System.Data.OleDb.OleDbDataAdapter
        dati.SelectCommand = comando
        DBDati = New System.Data.DataSet

        dati.Fill(DBDati)

        ' Each row is appended after the file entries using the SELECT column order: 0 date, 1
        ' open, 2 low, 3 high, 4 close, 5 volume. Differenza and RNTitolo are fetched but not
        ' stored.
        If DBDati.Tables(0).Rows.Count > 0 Then
            For Each riga In DBDati.Tables(0).Rows
                MSDati2(mycont).Data = riga.Item(0)
                MSDati2(mycont).Open = riga.Item(1)
                MSDati2(mycont).low = riga.Item(2)
                MSDati2(mycont).high = riga.Item(3)
                MSDati2(mycont).Close = riga.Item(4)
                MSDati2(mycont).Volume = riga.Item(5)

                mycont = mycont + 1
            Next
            pos2 = mycont - 1
        End If

        DBDati = Nothing
        dati = Nothing
        comando = Nothing


        ' Two windows are located in the combined series: dtini..dtfin gives numval2 and
        ' dtini2..dtfin gives numval. myi is left at the dtini2 start, which the bar building
        ' uses. Each search takes the first entry on or after its bound, and if no entry reaches
        ' dtfin the end is the last entry, pos2.
        Dim myi As Integer

        myi = 1
        For mycont = 1 To pos2
            ' Formatting to dd/MM/yyyy and parsing back drops the time of day, so only calendar
            ' dates are compared. CDate parses the string using the current culture's date format.
            If CDate(VB.Format(MSDati2(mycont).Data, "dd/MM/yyyy")) >= CDate(VB.Format(dtini, "dd/MM/yyyy")) Then
                myi = mycont
                Exit For
            End If
        Next
        pos1 = pos2
        For mycont = 1 To pos2
            If CDate(VB.Format(MSDati2(mycont).Data, "dd/MM/yyyy")) >= CDate(VB.Format(dtfin, "dd/MM/yyyy")) Then
                pos1 = mycont
                Exit For
            End If
        Next
        ' Example: with entries 1..500, where dtini matches entry 301 and dtfin matches entry 500,
        ' numval2 = 500 - 301 + 1 = 200.
        numval2 = pos1 - myi + 1


        myi = 1
        For mycont = 1 To pos2
            If CDate(VB.Format(MSDati2(mycont).Data, "dd/MM/yyyy")) >= CDate(VB.Format(dtini2, "dd/MM/yyyy")) Then
                myi = mycont
                Exit For
            End If
        Next
        pos1 = pos2
        For mycont = 1 To pos2
            If CDate(VB.Format(MSDati2(mycont).Data, "dd/MM/yyyy")) >= CDate(VB.Format(dtfin, "dd/MM/yyyy")) Then
                pos1 = mycont
                Exit For
            End If
        Next
        ' Continuing the example: if dtini2 matches entry 101, numval = 500 - 101 + 1 = 400, so
        ' the series spans 400 daily rows and the last 200 of them form the dtini window.
        numval = pos1 - myi + 1

        ' ReDim zero-fills every bar, and the aggregation relies on this: a Minimo or Massimo of 0
        ' means not yet set, and Volume sums from 0. minass starts very high and maxass and maxvol
        ' start at 0, so the first qualifying value replaces them.
        If (numval > 0) Then
            ReDim VettDatiGiorno(numval + 1)
            minvol = 0
            minass = 100000000.0#
            maxass = 0
            maxvol = 0

            ' The period number j is DateDiff from 1 Jan 1900 in weeks that start on Monday, and a
            ' change in j opens a new bar. Each bar takes the open of its first day, the date and
            ' close of its last day, the lowest low, the highest high and the summed volume.
            If combo3.SelectedIndex = 4 Or combo3.SelectedIndex = 5 Or combo3.SelectedIndex = 6 Then
                'settimana
                myriga = 1
                mycont2 = 1
                mycont = 1
                j = DateDiff("ww", #1/1/1900#, MSDati2(myi).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(myriga).Apertura = MSDati2(myi).Open
                For i = myi To pos1
                    If j <> DateDiff("ww", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then
                        j = DateDiff("ww", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        myriga = myriga + 1
                        VettDatiGiorno(myriga).Apertura = MSDati2(i).Open
                        ' mycont counts the daily rows processed, starting from 1. Once it reaches
                        ' numval - numval2, the rows belong to the dtini window. Bars opened from
                        ' then on are counted in mycont2, which starts at 1 for the bar already
                        ' open, and they feed minass, maxass and maxvol. Example: numval 400 and
                        ' numval2 200 give a threshold of 200.
                        If mycont >= numval - numval2 Then
                            mycont2 = mycont2 + 1
                        End If
                    End If
                    VettDatiGiorno(myriga).Data = MSDati2(i).Data
                    ' A daily low of exactly 0 can't be told apart from an unset Minimo, so the
                    ' next nonzero low replaces it.
                    If VettDatiGiorno(myriga).Minimo = 0 Or MSDati2(i).low < VettDatiGiorno(myriga).Minimo Then VettDatiGiorno(myriga).Minimo = MSDati2(i).low
                    If VettDatiGiorno(myriga).Massimo = 0 Or MSDati2(i).high > VettDatiGiorno(myriga).Massimo Then VettDatiGiorno(myriga).Massimo = MSDati2(i).high
                    VettDatiGiorno(myriga).Chiusura = MSDati2(i).Close
                    VettDatiGiorno(myriga).Volume = VettDatiGiorno(myriga).Volume + MSDati2(i).Volume
                    ' Adding 0 leaves Differenza at the zero set by ReDim in every aggregated bar.
                    VettDatiGiorno(myriga).Differenza = VettDatiGiorno(myriga).Differenza + 0#
                    If mycont >= numval - numval2 Then
                        ' The extremes are checked after every daily row against the bar still
                        ' being built. A bar's low only falls and its high and volume only rise,
                        ' so the final values match the completed bars. Zero lows are kept out of
                        ' minass.
                        If VettDatiGiorno(myriga).Minimo < minass And VettDatiGiorno(myriga).Minimo <> 0 Then minass = VettDatiGiorno(myriga).Minimo
                        If VettDatiGiorno(myriga).Massimo > maxass Then maxass = VettDatiGiorno(myriga).Massimo
                        If VettDatiGiorno(myriga).Volume > maxvol Then maxvol = VettDatiGiorno(myriga).Volume
                    End If
                    mycont = mycont + 1
                Next
                ' numval becomes the number of bars built, and numval2 the number of bars counted
                ' from the dtini window threshold.
                numval = myriga
                numval2 = mycont2

            ElseIf combo3.SelectedIndex = 7 Or combo3.SelectedIndex = 8 Or combo3.SelectedIndex = 9 Then
                'mese
                myriga = 1
                mycont2 = 1
                mycont = 1
                j = DateDiff("m", #1/1/1900#, MSDati2(myi).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(myriga).Apertura = MSDati2(myi).Open
                For i = myi To pos1
                    If j <> DateDiff("m", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then
                        j = DateDiff("m", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        myriga = myriga + 1
                        VettDatiGiorno(myriga).Apertura = MSDati2(i).Open
                        If mycont >= numval - numval2 Then
                            mycont2 = mycont2 + 1
                        End If
                    End If
                    VettDatiGiorno(myriga).Data = MSDati2(i).Data
                    If VettDatiGiorno(myriga).Minimo = 0 Or MSDati2(i).low < VettDatiGiorno(myriga).Minimo Then VettDatiGiorno(myriga).Minimo = MSDati2(i).low
                    If VettDatiGiorno(myriga).Massimo = 0 Or MSDati2(i).high > VettDatiGiorno(myriga).Massimo Then VettDatiGiorno(myriga).Massimo = MSDati2(i).high
                    VettDatiGiorno(myriga).Chiusura = MSDati2(i).Close
                    VettDatiGiorno(myriga).Volume = VettDatiGiorno(myriga).Volume + MSDati2(i).Volume
                    VettDatiGiorno(myriga).Differenza = VettDatiGiorno(myriga).Differenza + 0#
                    If mycont >= numval - numval2 Then
                        If VettDatiGiorno(myriga).Minimo < minass And VettDatiGiorno(myriga).Minimo <> 0 Then minass = VettDatiGiorno(myriga).Minimo
                        If VettDatiGiorno(myriga).Massimo > maxass Then maxass = VettDatiGiorno(myriga).Massimo
                        If VettDatiGiorno(myriga).Volume > maxvol Then maxvol = VettDatiGiorno(myriga).Volume
                    End If
                    mycont = mycont + 1
                Next
                numval = myriga
                numval2 = mycont2

            ElseIf combo3.SelectedIndex = 10 Or combo3.SelectedIndex = 11 Or combo3.SelectedIndex = 12 Then
                'trimestre
                myriga = 1
                mycont2 = 1
                mycont = 1
                j = DateDiff("q", #1/1/1900#, MSDati2(myi).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(myriga).Apertura = MSDati2(myi).Open
                For i = myi To pos1
                    If j <> DateDiff("q", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then
                        j = DateDiff("q", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        myriga = myriga + 1
                        VettDatiGiorno(myriga).Apertura = MSDati2(i).Open
                        If mycont >= numval - numval2 Then
                            mycont2 = mycont2 + 1
                        End If
                    End If
                    VettDatiGiorno(myriga).Data = MSDati2(i).Data
                    If VettDatiGiorno(myriga).Minimo = 0 Or MSDati2(i).low < VettDatiGiorno(myriga).Minimo Then VettDatiGiorno(myriga).Minimo = MSDati2(i).low
                    If VettDatiGiorno(myriga).Massimo = 0 Or MSDati2(i).high > VettDatiGiorno(myriga).Massimo Then VettDatiGiorno(myriga).Massimo = MSDati2(i).high
                    VettDatiGiorno(myriga).Chiusura = MSDati2(i).Close
                    VettDatiGiorno(myriga).Volume = VettDatiGiorno(myriga).Volume + MSDati2(i).Volume
                    VettDatiGiorno(myriga).Differenza = VettDatiGiorno(myriga).Differenza + 0#
                    If mycont >= numval - numval2 Then
                        If VettDatiGiorno(myriga).Minimo < minass And VettDatiGiorno(myriga).Minimo <> 0 Then minass = VettDatiGiorno(myriga).Minimo
                        If VettDatiGiorno(myriga).Massimo > maxass Then maxass = VettDatiGiorno(myriga).Massimo
                        If VettDatiGiorno(myriga).Volume > maxvol Then maxvol = VettDatiGiorno(myriga).Volume
                    End If
                    mycont = mycont + 1
                Next
                numval = myriga
                numval2 = mycont2

            ElseIf combo3.SelectedIndex = 13 Or combo3.SelectedIndex = 14 Or combo3.SelectedIndex = 15 Then
                'anno
                myriga = 1
                mycont2 = 1
                mycont = 1
                j = DateDiff("yyyy", #1/1/1900#, MSDati2(myi).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(myriga).Apertura = MSDati2(myi).Open
                For i = myi To pos1
                    If j <> DateDiff("yyyy", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then
                        j = DateDiff("yyyy", #1/1/1900#, MSDati2(i).Data, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        myriga = myriga + 1
                        VettDatiGiorno(myriga).Apertura = MSDati2(i).Open
                        If mycont >= numval - numval2 Then
                            mycont2 = mycont2 + 1
                        End If
                    End If
                    VettDatiGiorno(myriga).Data = MSDati2(i).Data
                    If VettDatiGiorno(myriga).Minimo = 0 Or MSDati2(i).low < VettDatiGiorno(myriga).Minimo Then VettDatiGiorno(myriga).Minimo = MSDati2(i).low
                    If VettDatiGiorno(myriga).Massimo = 0 Or MSDati2(i).high > VettDatiGiorno(myriga).Massimo Then VettDatiGiorno(myriga).Massimo = MSDati2(i).high
                    VettDatiGiorno(myriga).Chiusura = MSDati2(i).Close
                    VettDatiGiorno(myriga).Volume = VettDatiGiorno(myriga).Volume + MSDati2(i).Volume
                    VettDatiGiorno(myriga).Differenza = VettDatiGiorno(myriga).Differenza + 0#
                    If mycont >= numval - numval2 Then
                        If VettDatiGiorno(myriga).Minimo < minass And VettDatiGiorno(myriga).Minimo <> 0 Then minass = VettDatiGiorno(myriga).Minimo
                        If VettDatiGiorno(myriga).Massimo > maxass Then maxass = VettDatiGiorno(myriga).Massimo
                        If VettDatiGiorno(myriga).Volume > maxvol Then maxvol = VettDatiGiorno(myriga).Volume
                    End If
                    mycont = mycont + 1
                Next
                numval = myriga
                numval2 = mycont2

            Else
                'giornaliero
                mycont = 1
                For i = myi To pos1
                    VettDatiGiorno(mycont).Data = MSDati2(i).Data
                    VettDatiGiorno(mycont).Apertura = MSDati2(i).Open
                    VettDatiGiorno(mycont).Minimo = MSDati2(i).low
                    VettDatiGiorno(mycont).Massimo = MSDati2(i).high
                    VettDatiGiorno(mycont).Chiusura = MSDati2(i).Close
                    VettDatiGiorno(mycont).Volume = MSDati2(i).Volume
                    VettDatiGiorno(mycont).Differenza = 0
                    If mycont >= numval - numval2 Then
                        If VettDatiGiorno(mycont).Minimo < minass And VettDatiGiorno(mycont).Minimo <> 0 Then minass = VettDatiGiorno(mycont).Minimo
                        If VettDatiGiorno(mycont).Massimo > maxass Then maxass = VettDatiGiorno(mycont).Massimo
                        If VettDatiGiorno(mycont).Volume > maxvol Then maxvol = VettDatiGiorno(mycont).Volume
                    End If
                    mycont = mycont + 1
                Next
            End If
        Else
            ' With no rows in range, the bar array is still reallocated, so VettDatiGiorno(1)
            ' exists and is all zero.
            numval = 0
            ReDim VettDatiGiorno(numval + 1)
        End If
        ' CalcolaPivot runs in every case, including when no bars were built.
        CalcolaPivot()
    End Sub


    ''' <summary>
    ''' While windowsMove is set, the form is put back to the stored position and size after every
    ''' move, which keeps it fixed. Otherwise each move is recorded so those values are current.
    ''' </summary>
    Private Sub f_grafse_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If windowsMove Then
            Me.Left = windowsPosX
            Me.Top = windowsPosY
            Me.Width = windowsWidth
            Me.Height = windowsHeight
        Else
            windowsPosX = Me.Location.X
            windowsPosY = Me.Location.Y
            windowsWidth = Me.Size.Width
            windowsHeight = Me.Size.Height
        End If
    End Sub

    Private Sub f_grafse_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' flagregen gates both saving the new geometry and repainting the chart area, so resizes
        ' made while it is false store nothing.
        If flagregen Then
            windowsPosX = Me.Location.X
            windowsPosY = Me.Location.Y
            windowsWidth = Me.Size.Width
            windowsHeight = Me.Size.Height
            area.Refresh()
        End If
    End Sub

#Region "Colori e Spessori"
    ''' <summary>
    ''' ColorButton's ForeColor holds the currently chosen drawing color, and each color entry just
    ''' overwrites it.
    ''' </summary>
    Private Sub ColorRosso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorRosso.Click
        ColorButton.ForeColor = System.Drawing.Color.Red
    End Sub
    Private Sub ColorBlu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBlu.Click
        ColorButton.ForeColor = System.Drawing.Color.Blue
    End Sub

    ''' <summary>
    ''' The dialog opens on the current color and allows the custom-color panel. Cancelling leaves
    ''' the color unchanged.
    ''' </summary>
    Private Sub ColorPersonalizzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPersonalizzato.Click
        Dim colorDialog1 As New ColorDialog


        colorDialog1.AllowFullOpen = True
        colorDialog1.ShowHelp = True
        colorDialog1.Color = ColorButton.ForeColor
        If (colorDialog1.ShowDialog() = DialogResult.OK) Then
            ColorButton.ForeColor = colorDialog1.Color
        End If
    End Sub
    Private Sub ColorArancione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorArancione.Click
        ColorButton.ForeColor = System.Drawing.Color.Orange
    End Sub

    Private Sub ColorVerde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorVerde.Click
        ' The first argument is alpha, here 255.
        ColorButton.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255, 0)
    End Sub

    Private Sub ColorViola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorViola.Click
        ColorButton.ForeColor = System.Drawing.Color.Magenta
    End Sub

    Private Sub ColorAzzurro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorAzzurro.Click
        ColorButton.ForeColor = System.Drawing.Color.Cyan
    End Sub

    Private Sub ColorGiallo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorGiallo.Click
        ColorButton.ForeColor = System.Drawing.Color.Yellow
    End Sub

    ''' <summary>
    ''' SpessButton.Tag holds the chosen line thickness (1 or 2), and its image mirrors it.
    ''' </summary>
    Private Sub Spess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spess1.Click
        SpessButton.Tag = 1
        SpessButton.Image = My.Resources.Spessore1
    End Sub
    Private Sub Spess2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spess2.Click
        SpessButton.Tag = 2
        SpessButton.Image = My.Resources.Spessore2
    End Sub

    ''' <summary>
    ''' Clicking the main part of the split button reapplies the stored thickness. Any other Tag,
    ''' including an unset one, falls back to thickness 1. With Option Strict Off, the Object Tag is
    ''' compared with the integers by late binding.
    ''' </summary>
    Private Sub SpessButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpessButton.ButtonClick
        Select Case SpessButton.Tag
            Case 1 : Spess1_Click(Nothing, Nothing)
            Case 2 : Spess2_Click(Nothing, Nothing)
            Case Else : Spess1_Click(Nothing, Nothing)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Clearing dragtip leaves any pending drawing mode. The parameters for myrntitolo are reread
    ''' before Refresh forces a repaint that uses them.
    ''' </summary>
    Private Sub RedrawGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedrawGr.Click
        dragtip = 0
        ParametriATT = ReadParTitolo(myrntitolo)
        area.Refresh()
    End Sub

    Private Sub area_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseDown
        Dim prg As New System.Drawing.Point
        Dim prgc As New System.Drawing.Point

        ' A left press stores the height above yarea in valperdiff and sets xprec, yprec and
        ' curcro to -1, meaning no previous point is held.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            valperdiff = yarea - e.Y
            xprec = -1
            yprec = -1
            curcro = -1

        End If
        ' A middle press stores the starting x for panning.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            valxperpan = e.X
        End If


        ' Mode 1 takes no action on press.
        If dragtip = 1 Then

        ElseIf dragtip = 24 Then
            ' In mode 24, a vertical line is drawn at the mouse x between the heights ovy and oiy
            ' + hind/2 above yarea. Adding area.Left/Top turns area coordinates into form
            ' coordinates, and PointToScreen then gives the screen coordinates that
            ' DrawReversibleLine needs. Drawing the same reversible line again restores the
            ' pixels, and xprec and yprec keep the point where it was drawn.
            prg.X = e.X + area.Left
            prg.Y = CInt(yarea - ovy) + area.Top
            prg = Me.PointToScreen(prg)

            prgc.X = e.X + area.Left
            prgc.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
            prgc = Me.PointToScreen(prgc)
            ControlPaint.DrawReversibleLine(prg, prgc, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
            xprec = e.X
            yprec = e.Y
        End If

        ' A press within one pixel of either divider starts a vertical pane resize, and posyscroll
        ' keeps the starting y. tipscrollarea tells which divider was hit: 1 at oiy - hind/2, 2 at
        ' ogy, both measured up from yarea. Example: yarea 400 and ogy 100 hit for e.Y 299 to 301.
        ' The first divider wins if both are in range, and the check runs for any mouse button.
        If e.Y >= yarea - CInt(oiy - hind / 2) - 1 And e.Y <= yarea - CInt(oiy - hind / 2) + 1 Then
            tipscrollarea = 1
            area.Cursor = System.Windows.Forms.Cursors.SizeNS
            flagscrollarea = -1
            posyscroll = e.Y
        ElseIf e.Y >= yarea - CInt(ogy) - 1 And e.Y <= yarea - CInt(ogy) + 1 Then
            tipscrollarea = 2
            area.Cursor = System.Windows.Forms.Cursors.SizeNS
            flagscrollarea = -1
            posyscroll = e.Y
        End If

    End Sub

End Class
