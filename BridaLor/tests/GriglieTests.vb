''' <summary>
''' The grid editors bound to a table: rows added by typing in the grid's new-row line.
''' </summary>
Public Class GriglieTests

    ' Types testo in the cell (colonna, riga) of g as a user does: makes it current, edits it, ends.
    Private Shared Sub Scrivi(ByVal g As DataGridView, ByVal colonna As Integer, ByVal riga As Integer, ByVal testo As String)
        ' BeginEdit works only on the current cell, so the cell is made current first; EndEdit
        ' then commits the typed text to the cell's value, as leaving the editor would.
        g.CurrentCell = g(colonna, riga)
        g.BeginEdit(True)
        g.EditingControl.Text = testo
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub NellaGrigliaDeiPrezziUnaRigaSiAggiungeScrivendoNellaRigaNuova()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Acme')")
        rntitolo = CInt(Leggi("SELECT RN FROM Titoli").Rows(0)(0))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 10)", rntitolo, New Date(2024, 3, 14))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 11)", rntitolo, New Date(2024, 3, 15))
        Dim f As f_griddati = Forms.f_griddati
        f.Show()
        Dim g As DataGridView = f.DataGridView1
        ' Entering the new-row line and leaving it adds nothing.
        g.CurrentCell = g(0, g.Rows.Count - 1)
        g.Refresh()
        g.CurrentCell = g(0, 0)
        Dim riga As Integer = g.Rows.Count - 1
        g.CurrentCell = g(0, riga)
        g.Refresh()
        Scrivi(g, 0, riga, "20/03/2024")
        Scrivi(g, 1, riga, "12")
        ' Leaving the new row commits it to the bound table, so it is already there when salva
        ' writes the changes.
        g.CurrentCell = g(0, 0)
        f.salva.PerformClick()
        f.Close()
        Dim v As DataTable = Leggi("SELECT Data, Chiusura, Differenza, Apertura, RNTitolo FROM Valori ORDER BY Data")
        Assert.Equal(3, v.Rows.Count)
        ' Differenza comes from the previous close: (12 - 11) / 11 * 100 = 9.0909, which is 9.091
        ' once rounded. Dates are formatted and every other value is rounded to three places and
        ' turned to text, so the whole row compares as strings.
        Assert.Equal({"20/03/2024", "12", "9.091", "0", CStr(rntitolo)}, v.Rows(2).ItemArray.Select(Function(x) If(TypeOf x Is Date, Format(x, "dd/MM/yyyy"), CStr(Math.Round(CDbl(x), 3)))))
    End Sub

    <Fact>
    Public Sub NellaGrigliaDeiPrezziUnaChiusuraCambiataRifaLaDifferenzaDellaRigaSeguente()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Acme')")
        rntitolo = CInt(Leggi("SELECT RN FROM Titoli").Rows(0)(0))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (?, ?, 10, 0)", rntitolo, New Date(2024, 3, 14))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (?, ?, 11, 10)", rntitolo, New Date(2024, 3, 15))
        Dim f As f_griddati = Forms.f_griddati
        f.Show()
        Dim g As DataGridView = f.DataGridView1
        Scrivi(g, 1, 0, "8")
        g.CurrentCell = g(0, 1)
        f.salva.PerformClick()
        f.Close()
        ' Changing the first close alters the change of the row after it: (11 - 8) / 8 * 100 =
        ' 37.5, which replaces the stored 10.
        Assert.Equal({37.5}, Leggi("SELECT Differenza FROM Valori WHERE Data=#03/15/2024#").Rows.Cast(Of DataRow).Select(Function(r) Math.Round(CDbl(r(0)), 3)))
    End Sub

End Class
