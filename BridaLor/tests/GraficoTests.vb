Imports System.Drawing
Imports System.Reflection

''' <summary>
''' The advanced chart (f_grafse): drawing, drawing tools, stop loss / take profit, other actions.
''' </summary>
Public Class GraficoTests

    ''' <summary>
    ''' The flags reach public and private instance members alike, so the helpers below can read the
    ''' chart's internal fields, call its layout methods and raise the protected mouse handlers of
    ''' its area.
    ''' </summary>
    Private Const Membri As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ' A security with its analysis parameters and, going back from today, the prices of as many
    ' weekdays as asked: a wave that rises and falls. Gives back its RN.
    Private Shared Function Titolo(ByVal nome As String, ByVal giorni As Integer) As Integer
        ' Values are bound positionally to the ? marks: the name, then the upper-cased name as
        ' Ticker1 and the same with ".MI" as Ticker3; the other parameters are fixed literals,
        ' with -1 being the Visual Basic value of True for the flag columns.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Ticker3, GGMediaM1, AttivazioneMM1, GGBaseRSI, GGMediaMRSI, GGBaseROC, GGMediaMROC, GGMediaMMACD, GGBaseBollinger, NSTDDEVBollinger, GGMediaVolume, AttivazioneTSPr, TSPrGGMediaM1, TSPrGGMediaM2, GGBaseDEMA, GGBaseSMA, Aux1, PreferenzaTS) " &
               "VALUES (?, 'Azioni', 'Prova', ?, ?, 3, -1, 14, 9, 10, 9, 9, 20, 2, 20, -1, 5, 20, 20, 5, '', 'MACD')", nome, UCase(nome), UCase(nome) & ".MI")
        ' The new row is taken to be the one with the highest RN, which holds only while nothing
        ' else inserts into Titoli between the two statements.
        Dim rn As Integer = CInt(Leggi("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        ' Dates run backwards from today, so the last bar of the chart is today whenever today is
        ' a weekday.
        Dim d As Date = Today
        Dim i As Integer = giorni
        ' i counts the weekdays still to write: today gets i = giorni and the oldest day gets 1;
        ' weekend days only move the date.
        Do While i > 0
            If d.DayOfWeek <> DayOfWeek.Saturday And d.DayOfWeek <> DayOfWeek.Sunday Then
                ' The close follows a sine wave of amplitude 2 around 10, always inside 8..12,
                ' with a period of about 94 weekdays; for example giorni = 300 gives today 10 + 2
                ' * sin(20), about 11.83.
                Dim c As Double = 10 + 2 * Math.Sin(i / 15)
                ' The open uses i + 1, which is the close of the next newer weekday, so rising and
                ' falling candles alternate with the wave.
                Dim o As Double = 10 + 2 * Math.Sin((i + 1) / 15)
                ' Low and high sit 0.1 outside the body, and the volume 1000 + i grows toward
                ' today.
                Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, 0)", rn, d, o, Math.Min(o, c) - 0.1, Math.Max(o, c) + 0.1, c, 1000 + i)
                i -= 1
            End If
            d = d.AddDays(-1)
        Loop
        Return rn
    End Function

    ' Opens the chart of a security as the menu does, in a window of a known size.
    Private Shared Function Apri(ByVal rn As Integer) As f_grafse
        ' The chart picks its security from the shared rntitolo, so it has to be set before the
        ' form is built and shown.
        rntitolo = rn
        Dim g As New f_grafse
        g.Show()
        ' The size is fixed after Show, and DoEvents lets the pending resize and paint run so the
        ' layout fields exist before a test reads them.
        g.Size = New Size(1000, 700)
        Application.DoEvents()
        Return g
    End Function

    Private Shared Function Campo(ByVal g As f_grafse, ByVal nome As String) As Object
        ' GetField returns Nothing for a name that does not exist, so a misspelt field fails here
        ' with a null reference instead of a clear message.
        Return GetType(f_grafse).GetField(nome, Membri).GetValue(g)
    End Function

    Private Shared Function Chiama(ByVal g As f_grafse, ByVal nome As String, ByVal ParamArray a() As Object) As Object
        ' Arguments go through MethodInfo.Invoke as given, so callers pass them with the types the
        ' chart's own methods expect, as the Single casts below do.
        Return GetType(f_grafse).GetMethod(nome, Membri).Invoke(g, a)
    End Function

    ' The chart as it is painted now (the paint also lays out the scales that the mouse reads).
    Private Shared Function Immagine(ByVal g As f_grafse) As Bitmap
        ' The bitmap has the size of the area, so the pixel positions from X and Y can index it
        ' directly.
        Dim b As New Bitmap(g.area.Width, g.area.Height)
        ' DrawToBitmap runs the area's paint into the bitmap; tests call this before X, Y or mouse
        ' events so the scales match the current period and size.
        g.area.DrawToBitmap(b, g.area.ClientRectangle)
        Return b
    End Function

    ' The mouse on the chart area, as the user moves and presses it.
    Private Shared Sub Mouse(ByVal g As f_grafse, ByVal evento As String, ByVal x As Single, ByVal y As Single, Optional ByVal b As MouseButtons = MouseButtons.None)
        ' The protected OnMouseDown/OnMouseMove/OnMouseUp of the area are invoked directly, so its
        ' handlers run as for a real event without moving the real cursor; coordinates are rounded
        ' to whole pixels by CInt.
        GetType(Control).GetMethod("On" & evento, Membri).Invoke(g.area, {New MouseEventArgs(b, 1, CInt(x), CInt(y), 0)})
    End Sub

    Private Shared Sub Clic(ByVal g As f_grafse, ByVal x As Single, ByVal y As Single)
        ' A click is a left press followed by a release on the same pixel, the pair that the
        ' drawing tools read as one point.
        Mouse(g, "MouseDown", x, y, MouseButtons.Left)
        Mouse(g, "MouseUp", x, y, MouseButtons.Left)
    End Sub

    ' Bar i and value v in pixels of the area, by the chart's own layout.
    Private Shared Function X(ByVal g As f_grafse, ByVal i As Integer) As Single
        ' XBarra maps a bar index of VettDatiGiorno to its horizontal pixel in the area.
        Return CSng(Chiama(g, "XBarra", CSng(i)))
    End Function

    Private Shared Function Y(ByVal g As f_grafse, ByVal v As Single) As Single
        ' YPrezzo maps a price to its pixel row in the price area.
        Return CSng(Chiama(g, "YPrezzo", v))
    End Function

    Private Shared Function Barre(ByVal g As f_grafse) As DatiGiorno()
        ' VettDatiGiorno is read back as it is after the last paint; the tests take index numval
        ' as the last bar and numval2 as the count of visible bars.
        Return CType(Campo(g, "VettDatiGiorno"), DatiGiorno())
    End Function

    ' The value that the title shows after "Valore:".
    Private Shared Function Valore(ByVal g As f_grafse) As Single
        ' Val reads the number that follows the label, skipping spaces and stopping at the first
        ' character that is not part of it, and always uses "." as decimal sign; "Valore:  10.53"
        ' gives 10.53.
        Return CSng(Val(g.Text.Substring(g.Text.IndexOf("Valore:") + 7)))
    End Function

    ' Whether a pixel of this colour lies in the column x between the rows y1 and y2.
    Private Shared Function Colonna(ByVal b As Bitmap, ByVal x As Single, ByVal y1 As Single, ByVal y2 As Single, ByVal c As Color) As Boolean
        ' The two rows may come in either order and are clipped to the bitmap height; y1 = 120.4
        ' and y2 = 80 scan rows 80 to 120. x must lie inside the bitmap.
        For yy As Integer = CInt(Math.Max(Math.Min(y1, y2), 0)) To CInt(Math.Min(Math.Max(y1, y2), b.Height - 1))
            ' Colours are compared by ToArgb because Color equality also compares names, and a
            ' named colour would not equal the same ARGB read from a pixel.
            If b.GetPixel(CInt(x), yy).ToArgb = c.ToArgb Then Return True
        Next
        Return False
    End Function

    ' Types nome in a file window (or in an input box) and confirms it.
    Private Shared Sub Conferma(ByVal f As Form, ByVal nome As String)
        ' Every nested control is gathered breadth first, since the name box and the buttons may
        ' sit inside panels rather than directly on the form.
        Dim c As New List(Of Control)
        Dim q As New Queue(Of Control)({f})
        Do While q.Count > 0
            For Each x As Control In q.Dequeue().Controls
                c.Add(x) : q.Enqueue(x)
            Next
        Loop
        ' An editable combo is preferred over text boxes; only when the form has none is the first
        ' TextBox used.
        Dim testo As Control = c.OfType(Of ComboBox).FirstOrDefault(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
        If testo Is Nothing Then testo = c.OfType(Of TextBox).First()
        testo.Text = nome
        ' First throws if no button reads OK, Save or Open, so a dialog with other captions fails
        ' here.
        c.OfType(Of Button).First(Function(x) x.Text = "OK" Or x.Text = "Save" Or x.Text = "Open").PerformClick()
    End Sub

    <Fact>
    Public Sub IlGraficoAvanzatoDisegnaPrezziIndicatoreEVolumiDelPeriodo()
        Avvia()
        ' 300 weekdays cover more than a year, so the "1 Anno" period is full of prices.
        Dim rn As Integer = Titolo("Alfa", 300)
        Dim g As f_grafse = Apri(rn)
        g.combo2.Text = "1 Anno"
        g.combo1.Text = "RSI"
        Dim b As Bitmap = Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim numval As Integer = CInt(Campo(g, "numval"))
        Dim numval2 As Integer = CInt(Campo(g, "numval2"))
        ' The visible bars are the days from the start date of the period to today.
        Assert.Equal(CInt(Leggi("SELECT COUNT(*) FROM Valori WHERE RNTitolo=" & rn & " AND Data>=#" & Format(g.t_data1.Value, "MM/dd/yyyy") & "#").Rows(0)(0)), numval2)
        Assert.Equal(Today, CDate(v(numval).Data))
        ' Under the mouse the title shows the date of the bar and the price of the height.
        Mouse(g, "MouseMove", X(g, numval), Y(g, v(numval).Chiusura))
        Assert.StartsWith("Alfa  [Prova]     Data:  " & Format(Today, "dd/MM/yy") & "   Valore:  ", g.Text)
        ' The tolerance of 0.02 absorbs the rounding of the position to whole pixels.
        Assert.InRange(Valore(g), v(numval).Chiusura - 0.02!, v(numval).Chiusura + 0.02!)
        ' numval - numval2 + 1 is the first visible bar: with numval = 300 and numval2 = 260 it is
        ' bar 41.
        Mouse(g, "MouseMove", X(g, numval - numval2 + 1), Y(g, 11))
        Assert.Contains("Data:  " & Format(CDate(v(numval - numval2 + 1).Data), "dd/MM/yy"), g.Text)
        Assert.InRange(Valore(g), 10.98!, 11.02!)
        ' A falling candle is filled with its colour, the volumes and the RSI have theirs.
        Dim i As Integer = Enumerable.Range(numval - numval2 + 1, numval2).First(Function(k) v(k).Chiusura < v(k).Apertura - 0.05)
        Assert.Equal(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreFillDown, b.GetPixel(CInt(X(g, i)), CInt(Y(g, (v(i).Apertura + v(i).Chiusura) / 2))).ToArgb)
        ' Half the bar's volume falls inside the volume column, away from its top edge.
        Assert.Equal(PreferenzeGenerali.GraficoTitoli.VolumeColore, b.GetPixel(CInt(X(g, i)), CInt(Chiama(g, "YVolume", v(i).Volume / 2))).ToArgb)
        ' The RSI line crosses the column of bar i somewhere between the rows of 0 and 100, so the
        ' whole band is scanned.
        Assert.True(Colonna(b, X(g, i), Chiama(g, "YIndicatore", 0!), Chiama(g, "YIndicatore", 100!), Color.FromArgb(PreferenzeGenerali.GraficoTitoli.IndicatoreColore)))
        Assert.InRange(v(numval).Indicatore, 0, 100)
        g.Close()
    End Sub

    <Fact>
    Public Sub UnaTrendlineDisegnataSiSalvaESiRidisegnaAllaRiapertura()
        Avvia()
        ' 200 weekdays leave room for points 60 bars before the last one.
        Dim rn As Integer = Titolo("Alfa", 200)
        Dim g As f_grafse = Apri(rn)
        ' The first paint lays out the scales that X, Y and the clicks rely on.
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' The two-point tool takes its points from the next two clicks, here on the lows of bars n
        ' - 60 and n - 20.
        g.Trend2P.PerformClick()
        Clic(g, X(g, n - 60), Y(g, v(n - 60).Minimo))
        Clic(g, X(g, n - 20), Y(g, v(n - 20).Minimo))
        ' The entity is stored at once, with the dates of the clicked bars and the prices of the
        ' clicked heights.
        Dim r As DataRow = Leggi("SELECT Tipo, DataP1, ValoreP1, DataP2, ValoreP2, Colore, Spessore FROM ElementiGrafici").Rows(0)
        Assert.Equal({"LINE", v(n - 60).Data, v(n - 20).Data}, {r(0), r(1), r(3)})
        Assert.InRange(CSng(r(2)), v(n - 60).Minimo - 0.02!, v(n - 60).Minimo + 0.02!)
        Assert.InRange(CSng(r(4)), v(n - 20).Minimo - 0.02!, v(n - 20).Minimo + 0.02!)
        g.Close()
        ' The chart is opened again, so the line seen next can only come from the stored row.
        g = Apri(rn)
        Dim b As Bitmap = Immagine(g)
        ' The colour is kept as a single integer and split into its red, green and blue parts.
        Dim c As StructColorRGB = LongToRGB(r(5))
        ' Bar n - 40 lies halfway between the two points, so a straight line passes there at the
        ' mean of the two prices; two rows above and below are scanned for rounding.
        Assert.True(Colonna(b, X(g, n - 40), Y(g, (r(2) + r(4)) / 2) - 2, Y(g, (r(2) + r(4)) / 2) + 2, Color.FromArgb(c.r, c.g, c.b)))
        g.Close()
    End Sub

    <Fact>
    Public Sub GliStrumentiDiDisegnoSalvanoModificanoSelezionanoECancellanoLeEntita()
        Avvia()
        Dim rn As Integer = Titolo("Alfa", 200)
        Dim g As f_grafse = Apri(rn)
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' Each tool with its clicks, on bars n - k at the price 10 + k / 100.
        Dim strumenti As New List(Of Tuple(Of ToolStripItem, Integer()))
        ' Each tool gets bars at distinct k, so every entity has its own first point at price 10 +
        ' k / 100, for instance k = 100 at 11.00 and k = 97 at 10.97, and can be hit alone later.
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend3P, {100, 90, 80}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend3PSbalzo, {99, 89, 79}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend2PExt, {98, 88}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend2POrizz, {97, 87}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend1POrizz, {96}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend2PVert, {95, 85}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Trend1PVert, {94}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.TrendParall, {93, 83, 73}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Rettangolo, {92, 82}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.Cerchio, {91, 81}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.PuntoPrezzo, {90}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.FibLines, {89, 79}))
        strumenti.Add(Tuple.Create(Of ToolStripItem, Integer())(g.FibFan, {88, 78}))
        ' A tool is armed by its button, then takes as many clicks as its list holds.
        For Each s In strumenti
            s.Item1.PerformClick()
            For Each k As Integer In s.Item2
                Clic(g, X(g, n - k), Y(g, 10 + k / 100))
            Next
        Next
        ' The text tool first asks for its text in a dialog, answered with "nota", and then takes
        ' its place from the next click.
        Dialoghi(Sub() g.Testo.PerformClick(), Sub(f) Conferma(f, "nota"))
        Clic(g, X(g, n - 50), Y(g, 10.5))
        ' The rows come in the order of the tools, one each, which also ties each type code to its
        ' tool.
        Assert.Equal({"LPSM", "LALM", "LATU", "LORI", "LORT", "LVER", "LVET", "LPAR", "RETT", "CIRC", "LABQ", "RFIB", "FGAN", "TEXT"},
                     Leggi("SELECT Tipo FROM ElementiGrafici ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(q) q(0)).ToArray())
        ' LPSM is the three-point line, stored with the dates of bars n - 100, n - 90 and n - 80.
        Assert.Equal({v(n - 100).Data, v(n - 90).Data, v(n - 80).Data}, Leggi("SELECT DataP1, DataP2, DataP3 FROM ElementiGrafici WHERE Tipo='LPSM'").Rows(0).ItemArray)
        Assert.Equal("nota", Leggi("SELECT Testo FROM ElementiGrafici WHERE Tipo='TEXT'").Rows(0)(0))
        ' Every entity is drawn: the mark of its first point is in the colour of the tool.
        Dim b As Bitmap = Immagine(g)
        ' The three-point line begins at bar n - 100 at 11.00, where its mark is drawn in the
        ' colour of the colour button.
        Assert.Equal(g.ColorButton.ForeColor.ToArgb, b.GetPixel(CInt(X(g, n - 100)), CInt(Y(g, 11))).ToArgb)
        Assert.Equal(g.ColorButton.ForeColor.ToArgb, b.GetPixel(CInt(X(g, n - 50)), CInt(Y(g, 10.5))).ToArgb)
        ' Modify stretches the second point, the colour and the width follow the buttons, the
        ' trendline becomes the one of the break alarm, and erase removes one and then all.
        g.ButCursor.PerformClick()
        ' The first click at bar n - 98 and 10.98 picks the first point of the extended two-point
        ' line (LATU); the second click gives its new second point.
        g.ModifyEntity.PerformClick()
        Clic(g, X(g, n - 98), Y(g, 10.98))
        Clic(g, X(g, n - 30), Y(g, 11.5))
        ' Blue and width 1 are chosen first, then ModifyColor applies them to the entity clicked
        ' next.
        g.ColorBlu.PerformClick()
        g.Spess1.PerformClick()
        g.ModifyColor.PerformClick()
        Clic(g, X(g, n - 98), Y(g, 10.98))
        ' SelectPTL marks the clicked line as the one watched for a break, which shows in its
        ' Testo field.
        g.SelectPTL.PerformClick()
        Clic(g, X(g, n - 98), Y(g, 10.98))
        Dim r As DataRow = Leggi("SELECT DataP2, ValoreP2, Colore, Spessore, Testo FROM ElementiGrafici WHERE Tipo='LATU'").Rows(0)
        Assert.Equal(v(n - 30).Data, r(0))
        Assert.InRange(CSng(r(1)), 11.48!, 11.52!)
        ' 255 * 65536 = 16711680 puts 255 in the third byte, the place of blue in this
        ' red-green-blue integer, whose other two bytes are zero.
        Assert.Equal({255 * 65536, 1, "TRENDLINE"}, {CInt(r(2)), CInt(r(3)), r(4)})
        ' The eraser removes only the entity hit by the click, here the first point of the
        ' horizontal two-point line (LORI) at bar n - 97.
        g.EraseEntity.PerformClick()
        Clic(g, X(g, n - 97), Y(g, 10.97))
        Assert.Equal(0, Leggi("SELECT * FROM ElementiGrafici WHERE Tipo='LORI'").Rows.Count)
        ' Erasing all asks first; the answer Yes goes to the question, which is checked word for
        ' word.
        Assert.Equal({"Vuoi eliminare definitivamente tutte le Entità Grafiche dal Grafico corrente ?"}, Messaggi(Sub() g.EraseAll.PerformClick(), DialogResult.Yes))
        Assert.Equal(0, Leggi("SELECT * FROM ElementiGrafici").Rows.Count)
        g.Close()
    End Sub

    <Fact>
    Public Sub UnaCancellazioneCliccataFuoriDalleBarreNonToccaLeEntita()
        Avvia()
        ' A fresh database is used, so the table starts empty.
        Dim g As f_grafse = Apri(Titolo("Alfa", 200))
        Immagine(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        g.PuntoPrezzo.PerformClick()
        Clic(g, X(g, n - 50), Y(g, 10.5))
        ' A click at the same price but left of the first visible bar hits no entity.
        g.EraseEntity.PerformClick()
        ' n - numval2 is the bar just before the first visible one, and two pixels further left
        ' puts the click outside the plotted bars at the price of the point.
        Clic(g, X(g, n - CInt(Campo(g, "numval2"))) - 2, Y(g, 10.5))
        Assert.Equal(1, Leggi("SELECT * FROM ElementiGrafici WHERE Tipo='LABQ'").Rows.Count)
        g.Close()
    End Sub

    <Fact>
    Public Sub StopLossETakeProfitSiInserisconoSpengonoSpostanoECancellanoSulGrafico()
        Avvia()
        Dim rn As Integer = Titolo("Alfa", 200)
        Dim g As f_grafse = Apri(rn)
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' The stops are placed around the last close c, half a unit above and below.
        Dim c As Single = v(n).Chiusura
        g.NuovoSLTP.PerformClick()
        ' A level clicked above the close is stored as ">" (take profit on a break upward), one
        ' below as "<" (stop loss on a break downward).
        Clic(g, X(g, n), Y(g, c + 0.5!))
        Clic(g, X(g, n), Y(g, c - 0.5!))
        Assert.Equal({">|Perforazione al Rialzo della Resistenza|True", "<|Perforazione al Ribasso del Supporto|True"},
                     Leggi("SELECT Tipo, [Note], Attivo FROM SLeTP ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
        Dim b As Bitmap = Immagine(g)
        ' The level is drawn to the right of the last bar, so ten pixels past it the take-profit
        ' colour must show.
        Assert.Equal(PreferenzeGenerali.GraficoTitoli.SLTPColoreTP, b.GetPixel(CInt(X(g, n) + 10), CInt(Y(g, CSng(Leggi("SELECT Valore FROM SLeTP WHERE Tipo='>'").Rows(0)(0))))).ToArgb)
        g.ButCursor.PerformClick()
        ' The on/off tool switches the level clicked, here the take profit, to inactive.
        g.SLTPOnOff.PerformClick()
        Clic(g, X(g, n), Y(g, c + 0.5!))
        ' Moving takes two clicks: the first picks the stop loss at c - 0.5, the second gives its
        ' new price c - 1.
        g.SLTPMove.PerformClick()
        Clic(g, X(g, n), Y(g, c - 0.5!))
        Clic(g, X(g, n), Y(g, c - 1))
        Assert.Equal(False, Leggi("SELECT Attivo FROM SLeTP WHERE Tipo='>'").Rows(0)(0))
        Assert.InRange(CSng(Leggi("SELECT Valore FROM SLeTP WHERE Tipo='<'").Rows(0)(0)), c - 1.02!, c - 0.98!)
        ' The delete tool works for one click only, so it is armed again before the second level.
        g.EliminaUnoStopLossOTakeProfitToolStripMenuItem.PerformClick()
        Clic(g, X(g, n), Y(g, c + 0.5!))
        g.EliminaUnoStopLossOTakeProfitToolStripMenuItem.PerformClick()
        Clic(g, X(g, n), Y(g, c - 1))
        Assert.Equal(0, Leggi("SELECT * FROM SLeTP").Rows.Count)
        ' With none left, moving one is cancelled.
        g.SLTPMove.PerformClick()
        ' Once the table is empty the move tool stops at the click with this message and changes
        ' nothing.
        Assert.Equal({"Operazione annullata !!!  Nessun SL o TP presente in Archivio ..."}, Messaggi(Sub() Clic(g, X(g, n), Y(g, c))))
        g.Close()
    End Sub

    <Fact>
    Public Sub IlGraficoSiSalvaComeImmagineSiEsportaInCsvESiApplicaUnModello()
        ' Avvia gives back the data folder, under which the exports and the models are written.
        Dim d As String = Avvia()
        Dim rn As Integer = Titolo("Alfa", 200)
        Dim g As f_grafse = Apri(rn)
        ' Both plot flags are shared preferences; two presses of SwitchScreen bring the toggle
        ' back to where it was while redrawing the chart with them.
        PreferenzeGenerali.GraficoTitoli.TSPrincipalePlot = True
        PreferenzeGenerali.GraficoTitoli.EquityLinePlot = True
        g.SwitchScreen.PerformClick()
        g.SwitchScreen.PerformClick()
        Dialoghi(Sub() g.SaveImage.PerformClick(), Sub(f) Conferma(f, "alfa"))
        ' The Using block releases the file once its size is read.
        Using b As New Bitmap(Path.Combine(d, "Export", "Bitmap", "alfa.jpg"))
            Assert.Equal(g.area.Size, b.Size)
        End Using
        Dialoghi(Sub() g.ExportGrafico.PerformClick(), Sub(f) Conferma(f, "alfa.csv"))
        ' The export goes to Export\Ascii under the data folder with the name typed in the dialog.
        Dim righe() As String = File.ReadAllLines(Path.Combine(d, "Export", "Ascii", "alfa.csv"))
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        Assert.Equal("Data,Chiusura,MediaM1,SegnaleTS,Equity,Apertura,Minimo,Massimo,Volume", righe(0))
        ' One line per visible bar plus the header.
        Assert.Equal(CInt(Campo(g, "numval2")) + 1, righe.Length)
        ' Str puts a space before positive numbers and always writes "." as decimal sign; Trim
        ' removes the space, so the text matches what the export writes.
        Assert.Equal(Format(Today, "yyyy/MM/dd") & "," & Trim(Str(v(n).Chiusura)) & "," & Trim(Str(v(n).MediaM1)), String.Join(",", righe(righe.Length - 1).Split(","c).Take(3)))
        ' Out of the market (signal 0) the equity stays as it is.
        For k As Integer = 2 To righe.Length - 1
            ' Column 3 is the trading signal and column 4 the equity: two lines in a row out of
            ' the market must carry the same equity.
            If righe(k).Split(","c)(3) = "0" And righe(k - 1).Split(","c)(3) = "0" Then Assert.Equal(righe(k - 1).Split(","c)(4), righe(k).Split(","c)(4))
        Next
        ' At least one bar is in the market, so the equity check cannot hold merely because no
        ' signal ever opens.
        Assert.Contains(righe.Skip(1), Function(r) r.Split(","c)(3) = "1")
        Dialoghi(Sub() g.SaveModello.PerformClick(), Sub(f) Conferma(f, "mio"))
        ' The model is written to the Modelli folder with the .mgx extension.
        Assert.True(File.Exists(Path.Combine(d, "Modelli", "mio.mgx")))
        ' Choosing the model sets the bar type back to the one it was saved with, undoing "Barre".
        g.combo3.Text = "Barre"
        g.combo4.Text = "mio"
        Assert.Equal("Candlestick", g.combo3.Text)
        g.ApplyModello.PerformClick()
        ' Applying the model records its name in the security's Aux1.
        Assert.Equal("mio", Leggi("SELECT Aux1 FROM Titoli WHERE RN=" & rn).Rows(0)(0))
        g.Close()
    End Sub

    <Fact>
    Public Sub LeAreeSeguonoLeQuoteEIlBordoTrascinatoLeCambia()
        Avvia()
        Dim g As f_grafse = Apri(Titolo("Alfa", 100))
        Immagine(g)
        ' yarea is the height of the chart area in pixels, read after the paint.
        Dim yarea As Long = CLng(Campo(g, "yarea"))
        ' The indicator ends and the volumes begin where their shares of the height say.
        Assert.InRange(yarea - (CLng(Campo(g, "oiy")) - CLng(Campo(g, "hind")) / 2), yarea * 17 \ 100 - 1, yarea * 17 \ 100 + 1)
        Assert.InRange(CLng(Campo(g, "ogy")), yarea * 13 \ 100 - 1, yarea * 13 \ 100 + 1)
        ' Dragging the border of the indicator down to a third of the height makes its share 33%.
        Dim bordo As Single = yarea - (CLng(Campo(g, "oiy")) - CLng(Campo(g, "hind")) / 2)
        ' The press on the border starts the drag, the move with the button held carries it, and
        ' the release fixes the new share in the preferences.
        Mouse(g, "MouseDown", 300, bordo, MouseButtons.Left)
        Mouse(g, "MouseMove", 300, yarea / 3, MouseButtons.Left)
        Mouse(g, "MouseUp", 300, yarea / 3, MouseButtons.Left)
        Immagine(g)
        Assert.InRange(PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore, 32.9!, 33.4!)
        Assert.InRange(yarea - (CLng(Campo(g, "oiy")) - CLng(Campo(g, "hind")) / 2), yarea \ 3 - 2, yarea \ 3 + 2)
        ' The shares are shared preferences, so they are put back to the values the other tests
        ' expect.
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = 17
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = 70
        g.Close()
    End Sub

    <Fact>
    Public Sub LeBarreSettimanaliMensiliEHeikinAshiRaggruppanoIGiorni()
        Avvia()
        Dim rn As Integer = Titolo("Alfa", 200)
        Dim g As f_grafse = Apri(rn)
        ' The bars are built from daily prices grouped by week.
        g.combo3.Text = "Candlestick 1 Sett."
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' The bar before the last is a whole week: open of its Monday, close of its Friday.
        Dim fine As Date = CDate(v(n - 1).Data)
        ' Dates after fine - 7 up to fine are the five weekdays of that week, as the next two
        ' checks confirm.
        Dim giorni As DataTable = Leggi("SELECT Apertura, Minimo, Massimo, Chiusura, Volume FROM Valori WHERE RNTitolo=" & rn & " AND Data>#" & Format(fine.AddDays(-7), "MM/dd/yyyy") & "# AND Data<=#" & Format(fine, "MM/dd/yyyy") & "# ORDER BY Data")
        Assert.Equal(DayOfWeek.Friday, fine.DayOfWeek)
        Assert.Equal(5, giorni.Rows.Count)
        ' A weekly bar takes the open of its first day, the lowest low, the highest high, the
        ' close of its last day and the sum of the volumes.
        Assert.Equal({CSng(giorni.Rows(0)(0)), giorni.Rows.Cast(Of DataRow).Min(Function(r) CSng(r(1))), giorni.Rows.Cast(Of DataRow).Max(Function(r) CSng(r(2))), CSng(giorni.Rows(4)(3)), giorni.Rows.Cast(Of DataRow).Sum(Function(r) CSng(r(4)))},
                     {v(n - 1).Apertura, v(n - 1).Minimo, v(n - 1).Massimo, v(n - 1).Chiusura, v(n - 1).Volume})
        g.combo3.Text = "Barre 1 Mese"
        Immagine(g)
        v = Barre(g)
        n = CInt(Campo(g, "numval"))
        ' The last monthly bar is the current month, possibly still in progress.
        Assert.Equal(Today.Month, CDate(v(n).Data).Month)
        ' Its volume is the sum of every daily volume from the first of the month.
        Assert.Equal(CInt(Leggi("SELECT SUM(Volume) FROM Valori WHERE RNTitolo=" & rn & " AND Data>=#" & Format(New Date(Today.Year, Today.Month, 1), "MM/dd/yyyy") & "#").Rows(0)(0)), CInt(v(n).Volume))
        ' Heikin Ashi: each candle opens halfway on the previous one, so a steady rise of closes
        ' below their opens draws rising (up-coloured) candles.
        Esegui("UPDATE Valori SET Apertura=Chiusura+0.05")
        g.combo3.Text = "Heikin Ashi"
        Dim b As Bitmap = Immagine(g)
        v = Barre(g)
        n = CInt(Campo(g, "numval"))
        ' Only a rise of more than 0.05 over the previous close is taken, enough to show in the
        ' Heikin Ashi candle.
        Dim i As Integer = Enumerable.Range(n - 60, 60).First(Function(k) v(k).Chiusura > v(k - 1).Chiusura + 0.05)
        ' The level checked is the average of the bar's open, high, low and close; up to 30 rows
        ' below it the up border colour must appear.
        Dim ha As Single = (v(i).Apertura + v(i).Massimo + v(i).Minimo + v(i).Chiusura) / 4
        Assert.True(Colonna(b, X(g, i), Y(g, ha), Y(g, ha) + 30, Color.FromArgb(PreferenzeGenerali.GraficoTitoli.GraficoCandeleColoreBorderUp)))
        g.Close()
    End Sub

    <Fact>
    Public Sub IndicatoriMedieBandePivotSuValoriNoti()
        Avvia()
        ' The database is fresh, so this security gets RN 1, which the prices below refer to.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, GGMediaM1, AttivazioneMM1, GGBaseRSI, GGMediaMRSI, GGBaseROC, GGMediaMROC, GGMediaMMACD, GGBaseBollinger, NSTDDEVBollinger, GGMediaVolume, Aux1) VALUES ('Retta', 'Azioni', 'Prova', 3, -1, 14, 9, 10, 9, 9, 20, 2, 5, '')")
        ' Closes that rise by one a day: 101, 102, ... up to yesterday.
        Dim d As Date = Today.AddDays(-1)
        ' Every calendar day is written, weekends included, going back from yesterday; yesterday
        ' has i = 120 and close 220, the oldest day close 101.
        For i As Integer = 120 To 1 Step -1
            Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume) VALUES (1, ?, ?, ?, ?, ?, 1000)", d, 100 + i, 99 + i, 101 + i, 100 + i)
            d = d.AddDays(-1)
        Next
        ' Only yesterday's bar changes, to high 110, low 90 and close 100, for the pivots; the
        ' bars before it keep the straight rise.
        Esegui("UPDATE Valori SET Massimo=110, Minimo=90, Chiusura=100 WHERE Data=?", Today.AddDays(-1))
        Dim g As f_grafse = Apri(1)
        PreferenzeGenerali.GraficoTitoli.BollingerPlot = True
        PreferenzeGenerali.GraficoTitoli.PivotPlot = True
        g.SwitchScreen.PerformClick()
        g.SwitchScreen.PerformClick()
        g.combo1.Text = "RSI"
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        ' The last bar is yesterday, so n is the day before it, with close 219 still on the
        ' straight line.
        Dim n As Integer = CInt(Campo(g, "numval")) - 1
        ' Every step up to bar n is a rise, so RSI reaches its top of 100.
        Assert.Equal(100, v(n).Indicatore)
        ' The average of 3 days runs one behind a straight line, the bands of 20 days are two
        ' standard deviations of 20 steps apart from their mean.
        Assert.Equal(v(n).Chiusura - 1, v(n).MediaM1, 3)
        ' The closes 200..219 have mean 209.5 and, as 20 consecutive integers, standard deviation
        ' sqrt((20^2 - 1) / 12) = sqrt(399 / 12), about 5.77, so the upper band is about 221.03.
        Assert.Equal(v(n).Chiusura - 9.5 + 2 * Math.Sqrt(399 / 12), v(n).BollingerB1, 3)
        ' In a steady rise the parabolic stop stays below the lows.
        Assert.True(v(n).PSAR < v(n).Minimo)
        g.combo1.Text = "ROC"
        Immagine(g)
        ' The 10-day rate of change is 100 * (219 - 209) / 209, about 4.785.
        Assert.Equal(100 * 10 / (v(n).Chiusura - 10), Barre(g)(n).Indicatore, 3)
        g.combo1.Text = "MACD"
        Immagine(g)
        ' In a steady rise the fast average is above the slow one, so MACD is positive.
        Assert.True(Barre(g)(n).Indicatore > 0)
        ' The floor pivots of the last bar (high 110, low 90, close 100).
        Assert.Equal({90.0!, 110.0!, 80.0!, 120.0!, 60.0!, 140.0!}, {"ValPivot1S", "ValPivot1R", "ValPivot2S", "ValPivot2R", "ValPivot3S", "ValPivot3R"}.Select(Function(p) CSng(Campo(g, p))).ToArray())
        ' The plot flags are shared preferences and are switched off again for the other tests.
        PreferenzeGenerali.GraficoTitoli.BollingerPlot = False
        PreferenzeGenerali.GraficoTitoli.PivotPlot = False
        g.Close()
    End Sub

    <Fact>
    Public Sub StocasticoECmoRestanoNellaLoroScalaQuandoIPrezziSiFermano()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, GGBaseStocastico, GGMediaStocastico, GGBaseCMO, GGMediaCMO, Aux1) VALUES ('Ferma', 'Azioni', 'Prova', 14, 3, 4, 3, '')")
        ' Closes that rise by one a day up to 200, then stand still at 200 for the last 40 days.
        For i As Integer = 0 To 139
            ' Closes rise from 100 and reach 200 at i = 100, then stay at 200 through i = 139, the
            ' last 40 days up to today; open, low and high equal the close.
            Dim c As Double = Math.Min(100 + i, 200)
            Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume) VALUES (1, ?, ?, ?, ?, ?, 1000)", Today.AddDays(i - 139), c, c, c, c)
        Next
        Dim g As f_grafse = Apri(1)
        ' The close on top of a still window keeps the stochastic at the top of 0..100.
        g.combo1.Text = "Stocastico"
        Immagine(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' The close equals the highest high of the window, so the stochastic stays at 100 rather
        ' than dividing by a zero range.
        Assert.Equal(100, Barre(g)(n).Indicatore, 3)
        g.combo1.Text = "CMO Comp.Mom."
        Immagine(g)
        ' With no change over the window the momentum ratio would be 0 / 0, so a NaN is ruled out
        ' first.
        Assert.False(Single.IsNaN(Barre(g)(n).Indicatore))
        Assert.InRange(Barre(g)(n).Indicatore, -100, 100)
        g.Close()
    End Sub

    <Fact>
    Public Sub QuindiciAnniInAvantiTengonoQuindiciAnni()
        Avvia()
        Dim g As f_grafse = Apri(Titolo("Alfa", 100))
        g.combo2.Text = "15 Anni"
        ' Only the date part is compared, since the pickers may carry a time.
        Dim fine As Date = g.t_data2.Value.Date
        ' A step back and a step forward must give back the same 15 years, end and start alike.
        g.ZIndietro.PerformClick()
        g.ZAvanti.PerformClick()
        Assert.Equal({fine, fine.AddYears(-15)}, {g.t_data2.Value.Date, g.t_data1.Value.Date})
        g.Close()
    End Sub

    <Fact>
    Public Sub ZoomPanERotellaSpostanoIlPeriodo()
        Avvia()
        ' 300 weekdays reach further back than the shifted periods below.
        Dim rn As Integer = Titolo("Alfa", 300)
        Dim g As f_grafse = Apri(rn)
        g.combo2.Text = "6 Mesi"
        Dim fine As Date = g.t_data2.Value.Date
        ' The step back moves both dates by half the 6-month period: the end 3 months back, the
        ' start 9.
        g.ZIndietro.PerformClick()
        Assert.Equal({fine.AddMonths(-3), fine.AddMonths(-9)}, {g.t_data2.Value.Date, g.t_data1.Value.Date})
        g.ZAvanti.PerformClick()
        Assert.Equal(fine, g.t_data2.Value.Date)
        g.ZTutto.PerformClick()
        ' ZTutto starts the period at the oldest price in the table.
        Assert.Equal(CDate(Leggi("SELECT MIN(Data) FROM Valori").Rows(0)(0)), g.t_data1.Value.Date)
        ' The window picked with two clicks becomes the period.
        g.combo2.Text = "6 Mesi"
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' The window tool takes two clicks whose bars become the new start and end; the height 300
        ' plays no part.
        g.ZFinestra.PerformClick()
        Clic(g, X(g, n - 40), 300)
        Clic(g, X(g, n - 10), 300)
        Assert.Equal({CDate(v(n - 40).Data), CDate(v(n - 10).Data)}, {g.t_data1.Value.Date, g.t_data2.Value.Date})
        ' Dragging with the middle button moves both dates back by the days dragged over.
        Immagine(g)
        v = Barre(g)
        n = CInt(Campo(g, "numval"))
        ' The count is in calendar days, so five bars that span a weekend give 7.
        Dim giorni As Integer = CInt(DateDiff("d", CDate(v(n - 5).Data), CDate(v(n).Data)))
        fine = g.t_data2.Value.Date
        ' Dragging with the middle button from bar n - 5 to bar n pulls the period back by the
        ' days between them.
        Mouse(g, "MouseDown", X(g, n - 5), 300, MouseButtons.Middle)
        Mouse(g, "MouseMove", X(g, n), 300, MouseButtons.Middle)
        Mouse(g, "MouseUp", X(g, n), 300, MouseButtons.Middle)
        Assert.Equal(fine.AddDays(-giorni), g.t_data2.Value.Date)
        ' The wheel turned back widens the period (zoom, the default), or scrolls it.
        fine = g.t_data2.Value.Date
        Dim inizio As Date = g.t_data1.Value.Date
        ' A delta of -120 is one notch of the wheel turned back; with zoom on, only the start
        ' moves back.
        GetType(Control).GetMethod("OnMouseWheel", Membri).Invoke(g.area, {New MouseEventArgs(MouseButtons.None, 0, 300, 300, -120)})
        Assert.True(g.t_data1.Value.Date < inizio)
        Assert.Equal(fine, g.t_data2.Value.Date)
        ' The wheel mode is a shared preference, set to scroll here and set back to zoom at the
        ' end.
        PreferenzeGenerali.GraficoScrollWZoom = False
        inizio = g.t_data1.Value.Date
        GetType(Control).GetMethod("OnMouseWheel", Membri).Invoke(g.area, {New MouseEventArgs(MouseButtons.None, 0, 300, 300, -120)})
        Assert.True(g.t_data2.Value.Date < fine)
        ' Scrolling moves both dates together, so the length of the period is kept.
        Assert.Equal(DateDiff("d", inizio, fine), DateDiff("d", g.t_data1.Value.Date, g.t_data2.Value.Date))
        PreferenzeGenerali.GraficoScrollWZoom = True
        g.Close()
    End Sub

    <Fact>
    Public Sub UnTitoloSenzaPrezziMostraIlGraficoVuotoENonSalvaEntita()
        Avvia()
        ' A security with no prices at all.
        Dim g As f_grafse = Apri(Titolo("Vuoto", 0))
        Dim b As Bitmap = Immagine(g)
        ' With no prices the last-bar index stays 0.
        Assert.Equal(0, CInt(Campo(g, "numval")))
        Mouse(g, "MouseMove", 300, 300)
        ' The title still shows the labels, with no date and no value.
        Assert.StartsWith("Vuoto  [Prova]     Data:  Valore:", g.Text)
        g.Trend2P.PerformClick()
        ' Two clicks with the two-point tool store nothing when there are no bars.
        Clic(g, 300, 300)
        Clic(g, 400, 250)
        Assert.Equal(0, Leggi("SELECT * FROM ElementiGrafici").Rows.Count)
        g.Close()
    End Sub

    <Fact>
    Public Sub SuccessivoEPrecedenteUnAcquistoDalPuntoCliccatoELeNoteDelTrading()
        Avvia()
        ' The fresh database numbers them 1 and 2, so the chart opens on Alfa.
        Titolo("Alfa", 100)
        Titolo("Beta", 100)
        Dim g As f_grafse = Apri(1)
        ' The security picked in the tree is the start of the steps to the next and previous one.
        Dialoghi(Sub() g.ApriAltroGrafico.PerformClick(),
                 Sub(f)
                     Dim sc As f_scegli = TryCast(f, f_scegli)
                     If sc Is Nothing Then Return
                     ' The handler skips any other form and picks a node four levels down in the
                     ' tree, then confirms the choice.
                     sc.tree.SelectedNode = sc.tree.Nodes(2).Nodes(0).Nodes(0).Nodes(0)
                     sc.OK_Button.PerformClick()
                 End Sub)
        ' The title carries the security's name and its basket, so it shows which one is open.
        g.Successivo.PerformClick()
        Assert.Equal("Beta  [Prova]", g.Text)
        g.Precedente.PerformClick()
        Assert.Equal("Alfa  [Prova]", g.Text)
        ' A buy at the clicked bar and price, in the open portfolio.
        Esegui("INSERT INTO Portafogli (Nome) VALUES ('Mio')")
        ' The buy goes to the open portfolio, held in the shared rnportafoglio.
        rnportafoglio = 1
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' In buy/sell mode a click opens the purchase form with the clicked bar and price.
        g.OperazioneBuySell.PerformClick()
        Dim acquisto As String = ""
        Dialoghi(Sub() Clic(g, X(g, n - 5), Y(g, 10.5)),
                 Sub(f)
                     Dim a As f_acquisto = TryCast(f, f_acquisto)
                     ' The date and the price are taken from the purchase form, then every dialog
                     ' is closed so the click returns.
                     If a IsNot Nothing Then acquisto = a.t_eta.Text & " " & a.t_valq.Text
                     f.Close()
                 End Sub)
        ' Everything before the last space is the date, checked against bar n - 5.
        Assert.Equal(CDate(v(n - 5).Data), CDate(acquisto.Substring(0, acquisto.LastIndexOf(" "))))
        ' The price is the clicked height 10.5, within two hundredths for the pixel rounding.
        Assert.InRange(CSng(Val(acquisto.Substring(acquisto.LastIndexOf(" ")))), 10.48!, 10.52!)
        ' The trading notes of a security that has none yet.
        Dialoghi(Sub() g.AnnotTrading.PerformClick(),
                 Sub(f)
                     Dim e As f_editnote = TryCast(f, f_editnote)
                     e.t_note1.Text = "comprare sopra 11"
                     e.ok.PerformClick()
                 End Sub)
        ' The text written in the notes dialog is stored in NoteBreve of the security.
        Assert.Equal("comprare sopra 11", Leggi("SELECT NoteBreve FROM Titoli WHERE RN=1").Rows(0)(0))
        ' The flag starts off for a new security, so one press sets it to True.
        g.FlagTrading.PerformClick()
        Assert.Equal(True, Leggi("SELECT FlagTrading FROM Titoli WHERE RN=1").Rows(0)(0))
        g.Close()
    End Sub

    <Fact>
    Public Sub ColoriVisibilitaParametriESegnaliDemaDaiDialoghiDelGrafico()
        Dim d As String = Avvia()
        ' LicDEMA is set to -1, True in Visual Basic, before the chart opens.
        LicDEMA = -1
        Dim g As f_grafse = Apri(Titolo("Alfa", 200))
        Dialoghi(Sub() g.ColorScheme.PerformClick(),
                 Sub(f)
                     Dim c As f_editoptgra = CType(f, f_editoptgra)
                     ' The background colour is changed in the scheme dialog; the corner pixel of
                     ' the next paint must take it.
                     c.colori.Controls("SfondoColore").BackColor = Color.Black
                     c.ok.PerformClick()
                 End Sub)
        Assert.Equal(Color.Black.ToArgb, Immagine(g).GetPixel(2, 2).ToArgb)
        Dialoghi(Sub() g.visallopt.PerformClick(),
                 Sub(f)
                     Dim o As f_editoptvis = CType(f, f_editoptvis)
                     o.vispsar.Checked = True
                     o.ok.PerformClick()
                 End Sub)
        ' The visibility chosen in the dialog is mirrored on the chart's own menu item.
        Assert.True(g.vispsar.Checked)
        Dialoghi(Sub() g.PropIndicatore.PerformClick(),
                 Sub(f)
                     Dim p As f_editindi = CType(f, f_editindi)
                     ' The days of the first average become 10, stored in GGMediaM1.
                     p.t_ggmm1.Text = "10"
                     p.ok.PerformClick()
                 End Sub)
        Dim b As Bitmap = Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        Assert.Equal(10, Leggi("SELECT GGMediaM1 FROM Titoli").Rows(0)(0))
        ' The bars start at index 1, so bar 9 does not yet have 10 days behind it and its average
        ' stays 0.
        Assert.Equal(0!, v(9).MediaM1)
        ' Bar 10 is the first with a full window: the mean of the closes of bars 1 to 10.
        Assert.Equal(CSng(Enumerable.Range(1, 10).Average(Function(k) v(k).Chiusura)), v(10).MediaM1, 3)
        ' The parabolic stop is drawn as a point at the height of its value, in its own colour.
        Assert.Equal(PreferenzeGenerali.GraficoTitoli.PSARColore, b.GetPixel(CInt(X(g, n)), CInt(Y(g, v(n).PSAR))).ToArgb)
        ' Buys and sells of a DEMA portfolio file are marked on their bars.
        File.WriteAllText(Path.Combine(d, "Export", "Ascii", "alfa.dem"), Format(CDate(v(n - 30).Data), "dd/MM/yy") & "  ----- Operazione di Acquisto Superamento DEMA -----" & vbCrLf &
                          Format(CDate(v(n - 10).Data), "dd/MM/yy") & "  ----- Operazione di Vendita Stop Loss -----" & vbCrLf)
        Dialoghi(Sub() g.ApriPortDEMA.PerformClick(), Sub(f) Conferma(f, "alfa.dem"))
        g.VisualDEMA.PerformClick()
        b = Immagine(g)
        v = Barre(g)
        ' A buy is marked under the low of its bar, within 25 rows.
        Assert.True(Colonna(b, X(g, n - 30), Y(g, v(n - 30).Minimo), Y(g, v(n - 30).Minimo) + 25, Color.FromArgb(PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore)))
        ' A sell is marked over the high of its bar, within 25 rows.
        Assert.True(Colonna(b, X(g, n - 10), Y(g, v(n - 10).Massimo) - 25, Y(g, v(n - 10).Massimo), Color.FromArgb(PreferenzeGenerali.GraficoTitoli.OperazioniSellColore)))
        Assert.NotEqual(0!, v(n).DEMA)
        g.Close()
    End Sub

    <Fact>
    Public Sub UnPortafoglioDemaDiPiuDiCentoOperazioniSiCaricaTutto()
        Dim d As String = Avvia()
        LicDEMA = -1
        Dim g As f_grafse = Apri(Titolo("Alfa", 200))
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n As Integer = CInt(Campo(g, "numval"))
        ' 120 operations on the last 120 bars, a buy and a sell in turn: the last one a sell today.
        File.WriteAllLines(Path.Combine(d, "Export", "Ascii", "alfa.dem"), Enumerable.Range(0, 120).Select(Function(k) Format(CDate(v(n - 119 + k).Data), "dd/MM/yy") & If(k Mod 2 = 0, "  ----- Operazione di Acquisto Superamento DEMA -----", "  ----- Operazione di Vendita Stop Loss -----")))
        Dialoghi(Sub() g.ApriPortDEMA.PerformClick(), Sub(f) Conferma(f, "alfa.dem"))
        g.VisualDEMA.PerformClick()
        Dim b As Bitmap = Immagine(g)
        ' The mark of the 120th operation on the last bar shows that the loading did not stop
        ' after the first hundred.
        Assert.True(Colonna(b, X(g, n), Y(g, v(n).Massimo) - 25, Y(g, v(n).Massimo), Color.FromArgb(PreferenzeGenerali.GraficoTitoli.OperazioniSellColore)))
        g.Close()
    End Sub

    <Fact>
    Public Sub UnTitoloLegatoAMetastockPrendeIPrezziDalFileEIPiuRecentiDalDatabase()
        Dim d As String = Avvia()
        ' F1.dat: 150 days up to yesterday, 28-byte records of MBF singles (date as yyymmdd).
        Dim mbf As Func(Of Single, Byte()) = Function(x)
                                                  ' GetBytes gives the four bytes of the IEEE single
                                                  ' with the lowest byte first.
                                                  Dim i() As Byte = BitConverter.GetBytes(x)
                                                  ' e gathers the 8-bit exponent from the low seven
                                                  ' bits of the top byte and the high bit of the byte
                                                  ' below it.
                                                  Dim e As Integer = ((i(3) And &H7F) << 1) Or (i(2) >> 7)
                                                  ' The sign bit moves into the top of the third byte
                                                  ' and the fourth byte holds the exponent raised by
                                                  ' 2; 20 has bytes 00 00 A0 41, so e = 131 and the
                                                  ' result is 00 00 20 85.
                                                  Return New Byte() {i(0), i(1), CByte((i(2) And &H7F) Or (i(3) And &H80)), CByte(e + 2)}
                                              End Function
        ' 151 records of 28 bytes: the first one is a header and the rest hold the 150 days.
        Dim buf(28 * 151 - 1) As Byte
        ' Bytes 0 and 2 of the header are set to 151, the number of 28-byte records in the buffer.
        buf(0) = 151 : buf(2) = 151
        For n As Integer = 0 To 149
            Dim g0 As Date = Today.AddDays(n - 150)
            ' The date is stored as (year - 1900) * 10000 + month * 100 + day; the prices rise by
            ' 0.1 a day, so the last day, n = 149, has close 34.9.
            Dim campi() As Single = {(g0.Year - 1900) * 10000 + g0.Month * 100 + g0.Day, 20 + n / 10!, 21 + n / 10!, 19 + n / 10!, 20 + n / 10!, 500}
            For k As Integer = 0 To 5
                ' Each of the six values takes 4 bytes from the start of its record; the last 4
                ' bytes of each record stay zero.
                Array.Copy(mbf(campi(k)), 0, buf, 28 * (n + 1) + 4 * k, 4)
            Next
        Next
        File.WriteAllBytes(Path.Combine(d, "F1.dat"), buf)
        ' TipoMetastock = -1 ties the security to the file, whose full path is stored.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, TipoMetastock, FileMetastock, GGMediaM1, AttivazioneMM1, Aux1) VALUES ('Meta', 'Azioni', 'Prova', -1, ?, 3, -1, '')", Path.Combine(d, "F1.dat"))
        ' Today's price exists only in the database, with values far from the file's.
        Esegui("INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume) VALUES (1, ?, 40, 39, 41, 40, 700)", Today)
        Dim g As f_grafse = Apri(1)
        g.combo2.Text = "3 Mesi"
        Immagine(g)
        Dim v() As DatiGiorno = Barre(g)
        Dim n1 As Integer = CInt(Campo(g, "numval"))
        ' The last bar comes from the database row for today.
        Assert.Equal({CObj(Today), 40.0!, 700.0!}, {v(n1).Data, v(n1).Chiusura, v(n1).Volume})
        ' The bar before it comes from the file: yesterday at 20 + 149 / 10 = 34.9.
        Assert.Equal({CObj(Today.AddDays(-1)), 34.9!}, {v(n1 - 1).Data, v(n1 - 1).Chiusura})
        ' The file has every calendar day, so the visible bars are each day from the start date to
        ' today.
        Assert.Equal(CInt(DateDiff("d", g.t_data1.Value.Date, Today)) + 1, CInt(Campo(g, "numval2")))
        g.Close()
    End Sub

    <Fact>
    Public Sub IlGraficoSiSganciaESiRiagganciaAllaFinestraPrincipale()
        Avvia()
        Dim rn As Integer = Titolo("Alfa", 60)
        Dim f As frmMain = Forms.frmMain
        f.Show()
        rntitolo = rn
        Dim g As New f_grafse
        g.Show()
        ' The chart may open undocked, so it is docked first to start every run from the main
        ' window.
        If Not g.DockWindow.Checked Then g.DockWindow.PerformClick()
        Assert.Same(f, g.MdiParent)
        ' No message may appear while undocking, moving, docking again or closing.
        Assert.Empty(Messaggi(Sub() g.UnDockWindow.PerformClick()))
        Assert.False(g.IsMdiChild)
        Assert.Empty(Messaggi(Sub() g.Left += 10))
        Assert.Empty(Messaggi(Sub() g.DockWindow.PerformClick()))
        Assert.Same(f, g.MdiParent)
        Assert.Empty(Messaggi(Sub() g.Close()))
    End Sub

End Class
