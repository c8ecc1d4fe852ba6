''' <summary>
''' Stand-in for the ActiveX chart AxMSChart20Lib.AxMSChart (MSChart 2.0), which cannot be hosted
''' here; only f_graflin uses it. A plain control: it keeps a grid of RowCount x ColumnCount values
''' (Row and Column pick the cell that Data writes, Row the label that RowLabel writes) and paints
''' each column as a line in its series pen, the row labels along X, a value scale on Y, the axis
''' grid lines and, with ShowLegend, the legend. A Data text of "" is no point.
''' </summary>
Namespace Global.AxMSChart20Lib

    ''' <summary>
    ''' Carries nothing, whereas the ChartSelected event of the MSChart ActiveX wrapper carries the
    ''' mouse flags and a cancel value.
    ''' </summary>
    Public Class _DMSChartEvents_ChartSelectedEvent
        Inherits EventArgs
    End Class

    Public Class AxMSChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ChartSelected(ByVal sender As Object, ByVal e As _DMSChartEvents_ChartSelectedEvent)
        Public Event DblClick As EventHandler

        Public ReadOnly Property Plot As New MSChart20Lib.VtPlot
        Public ReadOnly Property Backdrop As New MSChart20Lib.VtBackdrop
        Public ReadOnly Property Legend As New MSChart20Lib.VtLegend
        ''' <summary>
        ''' Only stored: nothing here reads it, whereas MSChart fills its data grid from a bound
        ''' data source.
        ''' </summary>
        Public Property DataSource As Object
        ''' <summary>
        ''' Only stored: the state it holds is never applied, unlike AxHost, which restores the
        ''' control's properties from it.
        ''' </summary>
        Public Property OcxState As AxHost.State
        ' With AutoIncrement, each Data moves to the next row, after the last row to the next column.
        Public Property AutoIncrement As Boolean
        Public Property Row As Integer = 1
        Public Property Column As Integer = 1

        Private valori(,) As Double = {{Double.NaN}} ' (riga, colonna) da 1; NaN = nessun punto
        Private etichette() As String = {""}
        Private legenda As Boolean
        Private ridisegna As Boolean = True
        Private inInit As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property RowCount As Integer
            Get
                Return UBound(etichette)
            End Get
            Set(ByVal value As Integer)
                Dimensiona(value, ColumnCount)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return UBound(valori, 2)
            End Get
            Set(ByVal value As Integer)
                Dimensiona(RowCount, value)
                Plot.SeriesCollection.Dimensiona(value)
            End Set
        End Property

        Public Property RowLabel As String
            Get
                Return etichette(Row)
            End Get
            Set(ByVal value As String)
                etichette(Row) = value
                Cambiato()
            End Set
        End Property

        ''' <summary>A number, or a text read as Val reads it, with either "." or "," as decimal mark.</summary>
        Public Property Data As Object
            Get
                ' Gives back the stored Double, NaN where a cell has no point, while MSChart's
                ' Data gives text.
                Return valori(Row, Column)
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse Trim(value.ToString) = "" Then
                    valori(Row, Column) = Double.NaN
                ElseIf TypeOf value Is String Then
                    valori(Row, Column) = Val(Trim(CStr(value)).Replace(",", "."))
                Else
                    valori(Row, Column) = CDbl(value)
                End If
                If AutoIncrement Then
                    Row += 1
                    If Row > RowCount Then Row = 1 : Column = Column Mod Math.Max(1, ColumnCount) + 1
                End If
                Cambiato()
            End Set
        End Property

        Public Property ShowLegend As Boolean
            Get
                Return legenda
            End Get
            Set(ByVal value As Boolean)
                legenda = value
                Cambiato()
            End Set
        End Property

        ''' <summary>False holds back the redraw after each change until it is True again.</summary>
        Public Property Repaint As Boolean
            Get
                Return ridisegna
            End Get
            Set(ByVal value As Boolean)
                ridisegna = value
                Cambiato()
            End Set
        End Property

        ''' <summary>Puts the picture of the chart on the clipboard.</summary>
        Public Sub EditCopy()
            ' Copies a bitmap only, while MSChart's EditCopy puts a metafile picture and the
            ' chart's data on the clipboard.
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            Clipboard.SetImage(bmp)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            inInit = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            inInit = False
            Invalidate()
        End Sub

        Private Sub Cambiato()
            If ridisegna AndAlso Not inInit Then Invalidate()
        End Sub

        Private Sub Dimensiona(ByVal nr As Integer, ByVal nc As Integer)
            Dim nv(nr, nc) As Double
            For r = 0 To nr
                For c = 0 To nc
                    nv(r, c) = If(r > 0 AndAlso c > 0 AndAlso r <= RowCount AndAlso c <= ColumnCount, valori(r, c), Double.NaN)
                Next
            Next
            valori = nv
            Dim vecchie = RowCount
            ReDim Preserve etichette(nr)
            For r = vecchie + 1 To nr
                etichette(r) = ""
            Next
            Cambiato()
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ChartSelected(Me, New _DMSChartEvents_ChartSelectedEvent)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not inInit Then Disegna(e.Graphics, ClientRectangle)
        End Sub

        Private Shared Sub Riquadro(ByVal g As Graphics, ByVal b As MSChart20Lib.VtBackdrop, ByVal r As Rectangle)
            Using br As New SolidBrush(b.Fill.Brush.FillColor.Colore)
                g.FillRectangle(br, r)
            End Using
            If b.Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleSingleLine Then
                Dim w = Math.Max(1.0F, b.Frame.Width / 20)
                Using pn As New Pen(b.Frame.FrameColor.Colore, w)
                    g.DrawRectangle(pn, r.X + w / 2, r.Y + w / 2, r.Width - w, r.Height - w)
                End Using
            End If
        End Sub

        Private Sub Disegna(ByVal g As Graphics, ByVal r As Rectangle)
            Const Nullo = MSChart20Lib.VtPenStyle.VtPenStyleNull
            Dim ax = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX), ay = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY)
            Dim nr = RowCount, nc = ColumnCount, serie = Plot.SeriesCollection.Lista
            Riquadro(g, Backdrop, r)

            ' Scala dei valori: dai dati (Auto) o da Minimum/Maximum in MajorDivision parti.
            Dim vs = ay.ValueScale, lo = Double.MaxValue, hi = Double.MinValue, nd As Integer
            If vs.Auto Then
                For Each v In valori
                    If Not Double.IsNaN(v) Then lo = Math.Min(lo, v) : hi = Math.Max(hi, v)
                Next
                If lo > hi Then lo = 0 : hi = 1
                If lo = hi Then lo -= 1 : hi += 1
                Dim m = Math.Pow(10, Math.Floor(Math.Log10((hi - lo) / 6))), q = (hi - lo) / 6 / m
                Dim passo = m * If(q < 1.5, 1, If(q < 3.5, 2, If(q < 7.5, 5, 10)))
                lo = Math.Floor(lo / passo) * passo
                hi = Math.Ceiling(hi / passo) * passo
                nd = CInt(Math.Round((hi - lo) / passo))
            Else
                lo = vs.Minimum : hi = vs.Maximum : nd = Math.Max(1, vs.MajorDivision)
                If hi <= lo Then hi = lo + 1
            End If
            Dim dec = Math.Max(0, CInt(-Math.Floor(Math.Log10((hi - lo) / nd) + 0.000001)))

            Using fx = ax.Labels(1).VtFont.Crea(), fy = ay.Labels(1).VtFont.Crea(), fl = Legend.VtFont.Crea(),
                  bx As New SolidBrush(ax.Labels(1).VtFont.VtColor.Colore), by As New SolidBrush(ay.Labels(1).VtFont.VtColor.Colore),
                  bl As New SolidBrush(Legend.VtFont.VtColor.Colore)
                Dim ly(nd) As String, wy As Single = 0
                For i = 0 To nd
                    ly(i) = (lo + i * (hi - lo) / nd).ToString("F" & dec)
                    wy = Math.Max(wy, g.MeasureString(ly(i), fy).Width)
                Next
                Dim lw As Single = 0, riga = fl.Height + 4
                If legenda AndAlso nc > 0 Then
                    For Each s In serie
                        lw = Math.Max(lw, g.MeasureString(s.LegendText, fl).Width)
                    Next
                    lw += 50
                End If
                Dim p = Rectangle.FromLTRB(r.Left + CInt(wy) + 14, r.Top + 12, r.Right - 14 - CInt(lw) - If(lw > 0, 10, 0), r.Bottom - fx.Height - 16)

                If p.Width > 10 AndAlso p.Height > 10 Then
                    Dim yv = Function(v As Double) CSng(p.Bottom - (v - lo) / (hi - lo) * p.Height)
                    ' Griglia orizzontale (secondaria, poi principale) con le etichette della scala.
                    Dim mn = Math.Max(1, vs.MinorDivision)
                    If ay.AxisGrid.MinorPen.Style <> Nullo AndAlso mn > 1 Then
                        Using pn = ay.AxisGrid.MinorPen.Crea()
                            For i = 0 To nd * mn
                                g.DrawLine(pn, p.Left, yv(lo + i * (hi - lo) / (nd * mn)), p.Right, yv(lo + i * (hi - lo) / (nd * mn)))
                            Next
                        End Using
                    End If
                    Using pg = ay.AxisGrid.MajorPen.Crea(), pa = ay.Pen.Crea()
                        For i = 0 To nd
                            Dim y = yv(lo + i * (hi - lo) / nd)
                            If ay.AxisGrid.MajorPen.Style <> Nullo Then g.DrawLine(pg, p.Left, y, p.Right, y)
                            g.DrawLine(pa, p.Left - 4, y, p.Left, y)
                            g.DrawString(ly(i), fy, by, p.Left - 6 - g.MeasureString(ly(i), fy).Width, y - fy.Height / 2.0F)
                        Next
                    End Using

                    If nr > 0 Then
                        Dim cw = p.Width / nr
                        Dim xv = Function(i As Integer) CSng(p.Left + (i - 0.5) * cw)
                        ' Tacche (e griglia verticale) ogni DivisionsPerTick righe.
                        Using pg = ax.AxisGrid.MajorPen.Crea(), pa = ax.Pen.Crea()
                            For i = 1 To nr Step Math.Max(1, ax.CategoryScale.DivisionsPerTick)
                                If ax.AxisGrid.MajorPen.Style <> Nullo Then g.DrawLine(pg, xv(i), p.Top, xv(i), p.Bottom)
                                g.DrawLine(pa, xv(i), p.Bottom, xv(i), p.Bottom + 4)
                            Next
                        End Using
                        ' Etichette ogni DivisionsPerLabel righe, diradate finché non si toccano.
                        Dim wl As Single = 0, dl = Math.Max(1, ax.CategoryScale.DivisionsPerLabel), pl = dl
                        For i = 1 To nr
                            wl = Math.Max(wl, g.MeasureString(etichette(i), fx).Width)
                        Next
                        Do While pl * cw < wl + 8
                            pl += dl
                        Loop
                        For i = 1 To nr Step pl
                            g.DrawString(etichette(i), fx, bx, xv(i) - g.MeasureString(etichette(i), fx).Width / 2, p.Bottom + 6)
                        Next
                        ' Una linea per colonna; un valore mancante interrompe la linea.
                        g.SetClip(p)
                        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        For c = 1 To Math.Min(nc, serie.Count)
                            If serie(c - 1).Pen.Style = Nullo Then Continue For
                            Using pn = serie(c - 1).Pen.Crea(), bm As New SolidBrush(serie(c - 1).Pen.VtColor.Colore)
                                Dim pt As New List(Of PointF)
                                For i = 1 To nr + 1
                                    If i <= nr AndAlso Not Double.IsNaN(valori(i, c)) Then
                                        pt.Add(New PointF(xv(i), yv(valori(i, c))))
                                        If serie(c - 1).SeriesMarker.Show Then g.FillRectangle(bm, xv(i) - 2, yv(valori(i, c)) - 2, 4, 4)
                                    Else
                                        If pt.Count > 1 Then g.DrawLines(pn, pt.ToArray())
                                        pt.Clear()
                                    End If
                                Next
                            End Using
                        Next
                        g.SmoothingMode = Drawing2D.SmoothingMode.Default
                        g.ResetClip()
                    End If
                    Using pn = ax.Pen.Crea()
                        g.DrawLine(pn, p.Left, p.Bottom, p.Right, p.Bottom)
                    End Using
                    Using pn = ay.Pen.Crea()
                        g.DrawLine(pn, p.Left, p.Top, p.Left, p.Bottom)
                    End Using
                End If

                If lw > 0 Then
                    Dim rl As New Rectangle(r.Right - 14 - CInt(lw), r.Top + (r.Height - nc * riga - 8) \ 2, CInt(lw), nc * riga + 8)
                    Riquadro(g, Legend.Backdrop, rl)
                    For c = 1 To Math.Min(nc, serie.Count)
                        Dim y = rl.Top + 4 + (c - 0.5F) * riga
                        If serie(c - 1).Pen.Style <> Nullo Then
                            Using pn = serie(c - 1).Pen.Crea()
                                g.DrawLine(pn, rl.Left + 8, y, rl.Left + 34, y)
                            End Using
                        End If
                        g.DrawString(serie(c - 1).LegendText, fl, bl, rl.Left + 40, y - fl.Height / 2.0F)
                    Next
                End If
            End Using
        End Sub

    End Class

End Namespace
