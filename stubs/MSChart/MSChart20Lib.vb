''' <summary>
''' Stand-in for the object model and enums of the MSChart 2.0 ActiveX library (MSChart20Lib),
''' which cannot be had here. It holds what f_graflin's DrawGraph sets on its chart: plot, axes,
''' series pens, backdrop and legend; AxMSChart20Lib.AxMSChart reads them when it paints. The enum
''' values are this stand-in's own; Solid = 1 and SingleLine = 1 because the code also writes 1 for them.
''' </summary>
Namespace Global.MSChart20Lib

    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
        VtChAxisIdY2 = 2
    End Enum

    Public Enum VtPenStyle
        VtPenStyleNull = 0
        VtPenStyleSolid = 1
    End Enum

    Public Enum VtPenCap
        VtPenCapButt = 1
    End Enum

    Public Enum VtFrameStyle
        VtFrameStyleSingleLine = 1
    End Enum

    Public Class VtColor
        Friend Colore As Color
        Friend Sub New(ByVal c As Color)
            Colore = c
        End Sub
        Public Sub [Set](ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
            Colore = Color.FromArgb(r, g, b)
        End Sub
    End Class

    ''' <summary>Widths are in twentieths of a pixel; at least one pixel is drawn.</summary>
    Public Class VtPen
        Public ReadOnly VtColor As VtColor
        Public Width As Single = 20
        Public Style As VtPenStyle
        Public Cap As VtPenCap
        Friend Sub New(ByVal c As Color, ByVal st As VtPenStyle)
            VtColor = New VtColor(c)
            Style = st
        End Sub
        Friend Function Crea() As Pen
            Crea = New Pen(VtColor.Colore, Math.Max(1.0F, Width / 20))
            Dim lc = If(Cap = VtPenCap.VtPenCapButt, Drawing2D.LineCap.Flat, Drawing2D.LineCap.Round)
            Crea.StartCap = lc
            Crea.EndCap = lc
        End Function
    End Class

    ''' <summary>Style is taken as a System.Drawing.FontStyle, Size in points.</summary>
    Public Class VtFont
        Public ReadOnly VtColor As New VtColor(Color.Black)
        Public Style As Integer
        Public Name As String = "Arial"
        Public Size As Single = 8
        Friend Function Crea() As Font
            Return New Font(Name, Size, CType(Style, FontStyle))
        End Function
    End Class

    Public Class VtTextLayout
        ''' <summary>
        ''' Only stored: labels are always drawn level and unwrapped, whereas MSChart aligns, turns
        ''' and wraps its text by these.
        ''' </summary>
        Public HorzAlignment As Integer
        Public VertAlignment As Integer
        Public Orientation As Integer
        Public WordWrap As Boolean
    End Class

    Public Class VtLabel
        Public ReadOnly VtFont As New VtFont
        Public ReadOnly TextLayout As New VtTextLayout
    End Class

    ''' <summary>An axis has one set of labels, number 1.</summary>
    Public Class VtLabels
        Private ReadOnly uno As New VtLabel
        Default Public ReadOnly Property Item(ByVal index As Integer) As VtLabel
            Get
                If index <> 1 Then Throw New ArgumentOutOfRangeException("index")
                Return uno
            End Get
        End Property
    End Class

    Public Class VtCategoryScale
        Public DivisionsPerLabel As Integer = 1
        Public DivisionsPerTick As Integer = 1
        Public LabelTick As Boolean
    End Class

    Public Class VtValueScale
        Public Auto As Boolean = True
        Public Maximum As Double = 100
        Public Minimum As Double = 0
        Public MajorDivision As Integer = 5
        Public MinorDivision As Integer = 1
    End Class

    Public Class VtTick
        ''' <summary>
        ''' Only stored: ticks are always drawn outward, below the X axis and left of the Y axis,
        ''' whereas MSChart places or hides them by this style.
        ''' </summary>
        Public Style As Integer
    End Class

    Public Class VtAxisGrid
        Public ReadOnly MajorPen As New VtPen(Color.Silver, VtPenStyle.VtPenStyleNull)
        Public ReadOnly MinorPen As New VtPen(Color.Gainsboro, VtPenStyle.VtPenStyleNull)
    End Class

    Public Class VtAxis
        Public ReadOnly Pen As New VtPen(Color.Black, VtPenStyle.VtPenStyleSolid)
        Public ReadOnly Labels As New VtLabels
        Public ReadOnly CategoryScale As New VtCategoryScale
        Public ReadOnly ValueScale As New VtValueScale
        Public ReadOnly Tick As New VtTick
        Public ReadOnly AxisGrid As New VtAxisGrid
    End Class

    Public Class VtSeriesMarker
        Public Show As Boolean
    End Class

    Public Class VtStatLine
        ''' <summary>
        ''' Only stored: no statistic line is drawn, whereas MSChart draws the minimum, maximum,
        ''' mean, standard deviation or regression lines its bits pick.
        ''' </summary>
        Public Flag As Integer
    End Class

    Public Class VtSeries
        Public ReadOnly Pen As VtPen
        Public LegendText As String = ""
        Public ReadOnly SeriesMarker As New VtSeriesMarker
        Public ReadOnly StatLine As New VtStatLine
        Friend Sub New(ByVal c As Color)
            Pen = New VtPen(c, VtPenStyle.VtPenStyleSolid)
        End Sub
    End Class

    ''' <summary>One series per data column, numbered from 1; the chart sizes it with ColumnCount.</summary>
    Public Class VtSeriesCollection
        Private Shared ReadOnly tinte() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta}
        Friend ReadOnly Lista As New List(Of VtSeries)
        Default Public ReadOnly Property Item(ByVal index As Integer) As VtSeries
            Get
                Return Lista(index - 1)
            End Get
        End Property
        Friend Sub Dimensiona(ByVal n As Integer)
            Do While Lista.Count < n
                Lista.Add(New VtSeries(tinte(Lista.Count Mod tinte.Length)))
            Loop
            If Lista.Count > n Then Lista.RemoveRange(n, Lista.Count - n)
        End Sub
    End Class

    Public Class VtPlot
        Public ReadOnly SeriesCollection As New VtSeriesCollection
        Private ReadOnly assi() As VtAxis = {New VtAxis, New VtAxis, New VtAxis}
        Public Function Axis(ByVal id As VtChAxisId, Optional ByVal index As Integer = 1) As VtAxis
            Return assi(id)
        End Function
    End Class

    Public Class VtFrame
        Public ReadOnly FrameColor As New VtColor(Color.Black)
        Public Style As VtFrameStyle
        Public Width As Single = 20
    End Class

    Public Class VtBrush
        Public ReadOnly FillColor As New VtColor(Color.White)
    End Class

    Public Class VtFill
        Public ReadOnly Brush As New VtBrush
    End Class

    Public Class VtBackdrop
        Public ReadOnly Frame As New VtFrame
        Public ReadOnly Fill As New VtFill
    End Class

    Public Class VtLocation
        Public LocationType As Integer
    End Class

    ''' <summary>The legend is drawn at the right of the plot, whatever LocationType holds.</summary>
    Public Class VtLegend
        Public ReadOnly Location As New VtLocation
        Public ReadOnly Backdrop As New VtBackdrop
        Public ReadOnly VtFont As New VtFont
    End Class

End Namespace
