''' <summary>
''' The multiple line chart (f_graflin): the securities of LineareTitolo1..12 over the period of
''' the date pickers, one value a day, drawn on the MSChart stand-in.
''' </summary>
Public Class GraficoLineareTests

    Private Shared ReadOnly Inizio As New Date(2024, 3, 4)

    ' A security with closes on the given days after Inizio; gives back its RN.
    Private Shared Function Titolo(ByVal nome As String, ByVal giorni() As Integer, ByVal chiusure() As Double) As Integer
        Esegui("INSERT INTO Titoli (Nome, Paniere) VALUES (?, 'FTSE')", nome)
        Dim rn As Integer = CInt(Leggi("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        For k As Integer = 0 To giorni.Length - 1
            Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, Inizio.AddDays(giorni(k)), chiusure(k))
        Next
        Return rn
    End Function

    ' Opens the chart on the first giorni days from Inizio, showing the values.
    Private Shared Function Grafico(ByVal giorni As Integer, ByVal mancanti As String) As f_graflin
        Dim g As New f_graflin
        g.Show()
        g.combo3.Text = "Valore"
        g.combo4.Text = mancanti
        g.t_data2.Value = Inizio.AddDays(giorni - 1)
        g.t_data1.Value = Inizio
        Return g
    End Function

    Private Shared Function Serie(ByVal g As f_graflin, ByVal colonna As Integer) As Double()
        Dim v(g.gra1.RowCount - 1) As Double
        g.gra1.Column = colonna
        For r As Integer = 1 To g.gra1.RowCount
            g.gra1.Row = r
            v(r - 1) = CDbl(g.gra1.Data)
        Next
        Return v
    End Function

    <Fact>
    Public Sub IlGraficoConfrontaITitoliGiornoPerGiorno()
        Avvia()
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {0, 1, 2}, {10, 11, 12})
        PreferenzeGenerali.LineareTitolo2 = Titolo("Beta", {0, 1, 2}, {20, 19, 18.5})
        Dim g As f_graflin = Grafico(3, "Lineari")
        Assert.Equal(2, g.gra1.ColumnCount)
        Assert.Equal(3, g.gra1.RowCount)
        Assert.Equal({10.0, 11, 12}, Serie(g, 1))
        Assert.Equal({20.0, 19, 18.5}, Serie(g, 2))
        g.gra1.Row = 3
        Assert.Equal("06-03-24", g.gra1.RowLabel)
        Assert.Equal("[FTSE]  Beta", g.gra1.Plot.SeriesCollection.Item(2).LegendText)
        g.Close()
    End Sub

    <Fact>
    Public Sub IGiorniSenzaPrezzoSiRiempionoComeDiceLaScelta()
        Avvia()
        ' Prices on days 1 and 4 only: day 0 comes before any price, days 2-3 are a gap, day 5 after.
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {1, 4}, {10, 16})
        Assert.Equal({0.0, 10, 0, 0, 16, 16}, Serie(Grafico(6, "Nulli"), 1))
        Assert.Equal({0.0, 10, 10, 10, 16, 16}, Serie(Grafico(6, "Lineari"), 1))
        Assert.Equal({0.0, 10, 12, 14, 16, 16}, Serie(Grafico(6, "Interpolati"), 1))
    End Sub

    <Fact>
    Public Sub LaPercentualeTotaleELIntervalloScelto()
        Avvia()
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {0, 1, 2}, {50, 55, 40})
        Dim g As f_graflin = Grafico(3, "Lineari")
        g.combo3.Text = "Differenza % Totale"
        Assert.Equal({0.0, 10, -20}, Serie(g, 1).Select(Function(v) Math.Round(v, 4)))
        ' Five years back from the end: every third day is plotted.
        g.combo2.Text = "5 Anni"
        Assert.Equal(DateAdd("yyyy", -5, g.t_data2.Value), g.t_data1.Value)
        Dim giorni As Long = DateDiff("d", g.t_data1.Value, g.t_data2.Value) + 1
        Assert.Equal(CInt(Math.Ceiling(giorni / 3)), g.gra1.RowCount)
        g.gra1.Row = 2
        Assert.Equal(Format(g.t_data1.Value.AddDays(3), "dd-MM-yy"), g.gra1.RowLabel)
    End Sub

    <Fact>
    Public Sub LeDateNonCopronoLIntervalloNellaBarra()
        Avvia()
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {0, 1, 2}, {10, 11, 12})
        Dim g As f_graflin = Grafico(3, "Lineari")
        Dim periodo As Drawing.Rectangle = g.ToolStrip1.RectangleToScreen(g.combo2.Bounds)
        For Each d As DateTimePicker In {g.t_data1, g.t_data2}
            Assert.False(periodo.IntersectsWith(d.Parent.RectangleToScreen(d.Bounds)), d.Name)
        Next
        g.Close()
    End Sub

    <Fact>
    Public Sub UnTitoloSenzaPrezziLoDiceENonDisegna()
        Avvia()
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {}, {})
        Dim g As f_graflin = Nothing
        Dim testi As List(Of String) = Messaggi(Sub() g = Grafico(3, "Lineari"))
        Assert.Contains("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", testi)
        Assert.Equal(0, g.gra1.RowCount)
    End Sub

    <Fact>
    Public Sub IlGraficoSiSganciaESiRiagganciaAllaFinestraPrincipale()
        Avvia()
        ' Prices of the last days: under Mono the chart loads again, on its default period, when it
        ' leaves the main window.
        Dim oggi As Integer = (Today - Inizio).Days
        PreferenzeGenerali.LineareTitolo1 = Titolo("Alfa", {oggi - 2, oggi - 1, oggi}, {10, 11, 12})
        Dim f As frmMain = Forms.frmMain
        f.Show()
        Dim g As New f_graflin With {.MdiParent = f}
        g.Show()
        Assert.Empty(Messaggi(Sub() g.UnDockWindow.PerformClick()))
        Assert.False(g.IsMdiChild)
        Assert.Empty(Messaggi(Sub() g.Left += 10))
        Assert.Empty(Messaggi(Sub() g.DockWindow.PerformClick()))
        Assert.Same(f, g.MdiParent)
        Assert.Empty(Messaggi(Sub() g.Close()))
    End Sub

End Class
