''' <summary>
''' The Jet stand-in's rules, through the SQL that the program writes.
''' </summary>
Public Class JetTests

    <Fact>
    Public Sub SetParSQLScriveDateBooleaniETestiCheSiRileggonoComeJet()
        Avvia()
        Dim sql As String = "INSERT INTO Allarmi (Data, Ora, Tipo, RNTitolo, Valore, [Note], Letto) VALUES (%d, %t, %s, %n, %n, %s, %b)"
        ' Each % marker takes the next value in order. As the read-back shows, %d is a date, %t a
        ' date with time, %s a quoted text, %n a number and %b a boolean, and the apostrophe in
        ' the note survives the quoting.
        Assert.True(SetParSQL(sql, "15/03/2024", "15/03/2024 14:30:05", "SL", "7", "12.5", "l'oro", "True"))
        Esegui(sql)
        ' Tipo was stored as 'SL', so the match on 'sl' shows that text comparison ignores case.
        sql = "SELECT * FROM Allarmi WHERE Data=%d AND Letto=True AND Tipo='sl'"
        SetParSQL(sql, "15/03/2024")
        Dim r As DataRow = Leggi(sql).Rows(0)
        Assert.Equal(New Date(2024, 3, 15), r("Data"))
        Assert.Equal(New Date(2024, 3, 15, 14, 30, 5), r("Ora"))
        Assert.Equal("l'oro", r("Note"))
        Assert.Equal(True, r("Letto"))
        Assert.Equal(7, r("RNTitolo"))
        Assert.Equal(12.5, CDbl(r("Valore")))
        ' True also matches -1, # literals are read month first, and DATE() gives today, so the
        ' stored day lies between the two bounds.
        Assert.Equal(1, Leggi("SELECT RN FROM Allarmi WHERE Letto=-1 AND Data>#03/14/2024# AND Data<DATE()").Rows.Count)
        Assert.Equal(0, Leggi("SELECT RN FROM Allarmi WHERE Letto=0").Rows.Count)
    End Sub

    <Fact>
    Public Sub SetParSQLScriveITestiConBarraECifreComeSono()
        Avvia()
        Dim sql As String = "INSERT INTO Titoli (Nome, FileMetastock) VALUES (%s, %s)"
        ' Backslashes followed by digits are stored as typed, not read as escapes.
        Assert.True(SetParSQL(sql, "Fondo 1\100", "D:\Borsa\2024\F1.dat"))
        Esegui(sql)
        Assert.Equal({"Fondo 1\100", "D:\Borsa\2024\F1.dat"}, Leggi("SELECT Nome, FileMetastock FROM Titoli").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub TopParametriPerPosizioneENomiDoppiDiColonna()
        Avvia()
        For Each n As String In {"Gamma", "Alfa", "Beta"}
            ' @name markers bind by position; a parameter beyond them is left unused.
            Esegui("INSERT INTO Titoli (Nome, Ticker1) VALUES (@Nome, @Ticker)", n, UCase(n), "in più")
        Next
        ' TOP applies after ORDER BY, so the two names first in order come back, not the first two
        ' inserted.
        Dim t As DataTable = Leggi("SELECT TOP 2 Nome FROM Titoli ORDER BY Nome")
        Assert.Equal({"Alfa", "Beta"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        ' INSERT ... SELECT writes one row for each matching security, and UCASE lets 'BETA' find
        ' 'Beta'.
        Esegui("INSERT INTO SLeTP (RNTitolo, Tipo, Valore, Attivo) SELECT RN, 'TP', 20, True FROM Titoli WHERE UCASE(Nome)=?", "BETA")
        t = Leggi("SELECT Titoli.RN, SLeTP.RN, Nome, Attivo FROM Titoli, SLeTP WHERE Titoli.RN=SLeTP.RNTitolo")
        ' Where two tables share a column name, each such column is named with its table, while
        ' columns with unique names keep the bare name.
        Assert.Equal({"Titoli.RN", "SLeTP.RN", "Nome", "Attivo"}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal("Beta", t.Rows(0)("Nome"))
        Assert.Equal(True, t.Rows(0)("Attivo"))
    End Sub

    <Fact>
    Public Sub UnDatabaseMancanteDaErrore5()
        Avvia()
        ' The error is kept in Err instead of being thrown, so its number can be checked next.
        On Error Resume Next
        Connessione(path_db & "Manca.mdb")
        Assert.Equal(5, Err.Number)
        ' Opening a missing file must not leave an empty database in its place.
        Assert.False(File.Exists(path_db & "Manca.mdb"))
    End Sub

    <Fact>
    Public Sub LaGrigliaDeiPrezziSalvaModificheAggiunteEdEliminazioni()
        Avvia()
        Esegui("INSERT INTO Titoli (Nome) VALUES ('Acme')")
        rntitolo = CInt(Leggi("SELECT RN FROM Titoli").Rows(0)(0))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 10)", rntitolo, New Date(2024, 3, 14))
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 11)", rntitolo, New Date(2024, 3, 15))
        Dim f As f_griddati = Forms.f_griddati
        f.Show()
        Dim t As DataTable = CType(f.DataGridView1.DataSource, DataTable)
        Assert.Equal(2, t.Rows.Count)
        ' The edit, the deletion and the addition all stay pending in the bound table until salva
        ' writes them.
        t.Rows(1)("Chiusura") = 12.5
        t.Rows(0).Delete()
        t.Rows.Add(New Date(2024, 3, 18), 13, 0, 13, 13, 13, 1000)
        f.salva.PerformClick()
        f.Close()
        Dim v As DataTable = Leggi("SELECT Data, Chiusura, RNTitolo FROM Valori ORDER BY Data")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal(New Date(2024, 3, 15), v.Rows(0)("Data"))
        Assert.Equal(12.5, CDbl(v.Rows(0)("Chiusura")))
        Assert.Equal(New Date(2024, 3, 18), v.Rows(1)("Data"))
        ' The added row was given no security, yet it is saved under rntitolo, the security set
        ' above.
        Assert.Equal(rntitolo, v.Rows(1)("RNTitolo"))
    End Sub

End Class
