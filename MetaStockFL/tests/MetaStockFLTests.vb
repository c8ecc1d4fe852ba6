Imports System.IO

Public Class MetaStockFLTests

    ' Writes an MBF single (the layout of MetaStock's price and date fields) from an IEEE one.
    Private Shared Function Mbf(ByVal v As Single) As Byte()
        ' The IEEE bytes are little-endian. Byte 3 holds the sign and the top seven exponent bits,
        ' and bit 7 of byte 2 holds the lowest exponent bit.
        Dim i() As Byte = BitConverter.GetBytes(v)
        ' A zero exponent byte means zero to CVSMBF, so zero needs its own all-zero result.
        If v = 0 Then Return New Byte() {0, 0, 0, 0}
        Dim e As Integer = ((i(3) And &H7F) << 1) Or (i(2) >> 7)
        ' The sign moves to bit 7 of byte 2 and the exponent gets 2 added. For example, 1.0 has
        ' IEEE bytes 00 00 80 3F, so e = (0x3F << 1) Or 1 = 127, giving 0, 0, 0, 0x81. The test of
        ' CVSMBF expects exactly these bytes.
        Return New Byte() {i(0), i(1), CByte((i(2) And &H7F) Or (i(3) And &H80)), CByte(e + 2)}
    End Function

    Private Shared Sub Put(ByVal buf() As Byte, ByVal at As Integer, ByVal data() As Byte)
        Array.Copy(data, 0, buf, at, data.Length)
    End Sub

    Private Shared Sub PutText(ByVal buf() As Byte, ByVal at As Integer, ByVal s As String)
        Put(buf, at, Text.Encoding.ASCII.GetBytes(s))
    End Sub

    ' A data file: a 28-byte header, then one 28-byte record a bar (date, O, H, L, C, V, OI).
    Private Shared Sub WriteBars(ByVal path As String, ByVal firstDay As Integer, ByVal count As Integer)
        ' The first 28 bytes are left zero as the header, and bar n starts at 28 × (n + 1).
        Dim buf(28 * (count + 1) - 1) As Byte
        For n As Integer = 0 To count - 1
            Dim at As Integer = 28 * (n + 1)
            ' The close rises by 0.25 per bar. For n = 2 the close is 10.5, the open 10, the high
            ' 11.5, the low 9.5 and the volume 150002, which are the values
            ' ReadsEMasterSecuritiesAndTheirBars checks.
            Dim c As Single = 10 + n * 0.25!
            ' The date is stored as an MBF number. The asserts read 1240313 plus n as consecutive
            ' calendar days.
            Put(buf, at, Mbf(firstDay + n))
            Put(buf, at + 4, Mbf(c - 0.5!))
            Put(buf, at + 8, Mbf(c + 1))
            Put(buf, at + 12, Mbf(c - 1))
            Put(buf, at + 16, Mbf(c))
            Put(buf, at + 20, Mbf(150000 + n))
            Put(buf, at + 24, Mbf(0))
        Next
        File.WriteAllBytes(path, buf)
    End Sub

    Private Shared Function NewFolder() As String
        ' A new GUID folder for each call keeps tests from seeing each other's files.
        Dim d As String = Path.Combine(Path.GetTempPath(), "msfl" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' EMASTER: header byte 0 set; a 192-byte record a security.
    Private Shared Function EMasterFolder() As String
        Dim d As String = NewFolder()
        ' One header and two 192-byte records. The test that zeroes header byte 0 shows the folder
        ' is skipped when that byte is zero.
        Dim buf(192 * 3 - 1) As Byte
        buf(0) = 2
        Dim recs = {New With {.n = 1, .sym = "WDG", .nome = "Widget Societa per Azioni", .breve = "WIDGET SPA"},
                    New With {.n = 2, .sym = "acme", .nome = "", .breve = "ACME SPA"}}
        For k As Integer = 0 To 1
            Dim at As Integer = 192 * (k + 1)
            ' The file number at offset 2 selects the data file F{n}.dat written below.
            buf(at + 2) = CByte(recs(k).n)
            PutText(buf, at + 11, recs(k).sym)
            PutText(buf, at + 32, recs(k).breve)
            ' The first and last dates are written as IEEE singles, while the dividend at 131 is
            ' written as MBF. The asserts expect both read back in those forms.
            Put(buf, at + 64, BitConverter.GetBytes(1240313.0!))
            Put(buf, at + 72, BitConverter.GetBytes(1240315.0!))
            Put(buf, at + 131, Mbf(0.25!))
            Put(buf, at + 135, BitConverter.GetBytes(1.0!))
            ' The second record's long name is empty, which tests the fallback to the short name.
            PutText(buf, at + 139, recs(k).nome)
            WriteBars(d & "/F" & recs(k).n & ".dat", 1240313, 3)
        Next
        File.WriteAllBytes(d & "/EMASTER", buf)
        Return d
    End Function

    Private Shared Function Read(ByVal folder As String, ByVal symbolsOnly As Boolean, ParamArray filter() As String) As ArrayList
        Dim ms As New MetaStockSecurity
        ' Several folders can be passed joined by "|"; they are read in that order, and the
        ' results are appended into one list.
        For Each f As String In folder.Split("|"c)
            ms.AddPath(f.Replace("/", "\"))
        Next
        ms.SymbolsOnly = symbolsOnly
        For Each f As String In filter
            ms.AddSymbol(f)
        Next
        ms.ReadData()
        Return ms.MSArray
    End Function

    <Fact>
    Public Sub ReadsEMasterSecuritiesAndTheirBars()
        Dim l As ArrayList = Read(EMasterFolder(), False)
        Assert.Equal(2, l.Count)
        Dim w As MetaStockFLData = CType(l(0), MetaStockFLData)
        Assert.Equal("WDG", w.Info.Symbol)
        Assert.Equal("Widget Societa per Azioni", w.Info.Name)
        Assert.Equal(New Date(2024, 3, 13), w.Info.FirstDate)
        Assert.Equal(New Date(2024, 3, 15), w.Info.LastDate)
        Assert.Equal(0.25, w.Info.LastDividend)
        Assert.Equal(3, w.Data.Count)
        Dim b As StockData = CType(w.Data(2), StockData)
        Assert.Equal(New Date(2024, 3, 15), b.ReferenceData)
        Assert.Equal(10.5, b.Close)
        Assert.Equal(10, b.Open)
        Assert.Equal(11.5, b.High)
        Assert.Equal(9.5, b.Low)
        Assert.Equal(150002, b.Volume)
        ' A blank long name falls back to the short name.
        Assert.Equal("ACME SPA", CType(l(1), MetaStockFLData).Info.Name)
    End Sub

    <Fact>
    Public Sub SymbolsOnlyListsWithoutBarsAndTheFilterPicksNameAndUpperSymbol()
        Dim d As String = EMasterFolder()
        Dim l As ArrayList = Read(d, True)
        Assert.Equal(2, l.Count)
        Assert.Null(CType(l(0), MetaStockFLData).Data)
        ' The filter form is the short name followed by the symbol in upper case in parentheses.
        ' It matches the entry whose stored symbol is lower-case "acme".
        l = Read(d, False, "ACME SPA (ACME)")
        Assert.Single(l)
        Assert.Equal("acme", CType(l(0), MetaStockFLData).Info.Symbol)
        Assert.Equal(3, CType(l(0), MetaStockFLData).Data.Count)
    End Sub

    <Fact>
    Public Sub ReadsXMasterWithMwdFiles()
        Dim d As String = NewFolder()
        Dim buf(150 * 2 - 1) As Byte
        ' The XMASTER header is 150 bytes, and byte 10 is set; each security then takes a 150-byte
        ' record.
        buf(10) = 1
        PutText(buf, 151, "BIG")
        PutText(buf, 166, "Big Holding")
        ' File number 300 is written as a 16-bit integer. It names F300.mwd, which shows a file
        ' number above the range of the other master files.
        Put(buf, 150 + 65, BitConverter.GetBytes(CShort(300)))
        ' Unlike the other master files, these dates are plain 32-bit integers written as year,
        ' month and day digits.
        Put(buf, 150 + 104, BitConverter.GetBytes(20240313))
        Put(buf, 150 + 116, BitConverter.GetBytes(20240315))
        File.WriteAllBytes(d & "/XMASTER", buf)
        WriteBars(d & "/F300.mwd", 1240313, 3)
        ' The folder's old MASTER and the next folder are read after the XMASTER.
        Dim m(53 * 2 - 1) As Byte
        m(0) = 1
        ' A MASTER record is 53 bytes. Its byte 0 is file number 1, which points to F1.dat, and
        ' that file is never written.
        m(53) = 1
        PutText(m, 53 + 7, "WIDGET SPA")
        Put(m, 53 + 25, Mbf(1240313))
        Put(m, 53 + 29, Mbf(1240315))
        PutText(m, 53 + 36, "WDG")
        File.WriteAllBytes(d & "/MASTER", m)
        Dim l As ArrayList = Read(d & "|" & EMasterFolder(), True)
        ' The first folder's XMASTER entry comes before its MASTER entry, and both come before the
        ' second folder's two EMASTER entries.
        Assert.Equal({"BIG", "WDG", "WDG", "acme"}, l.Cast(Of MetaStockFLData).Select(Function(s) s.Info.Symbol))
        l = Read(d, False)
        Dim x As MetaStockFLData = CType(l(0), MetaStockFLData)
        Assert.Equal(300, x.Info.FileNumber)
        Assert.Equal("Big Holding", x.Info.Name)
        Assert.Equal(New Date(2024, 3, 15), x.Info.LastDate)
        Assert.Equal(3, x.Data.Count)
        ' The second bar's close is 10 + 1 × 0.25.
        Assert.Equal(10.25, CType(x.Data(1), StockData).Close)
        ' F1.dat is missing: the entry gets no bars, not those of F300.mwd.
        Assert.Null(CType(l(1), MetaStockFLData).Data)
    End Sub

    <Fact>
    Public Sub ReadsAnOldMasterWithMbfDates()
        Dim d As String = NewFolder()
        Dim buf(53 * 2 - 1) As Byte
        buf(0) = 1
        buf(53) = 1
        PutText(buf, 53 + 7, "WIDGET SPA")
        ' 991231 has one digit fewer than 1240315. The asserts expect both to be read as valid
        ' first and last dates.
        Put(buf, 53 + 25, Mbf(991231))
        Put(buf, 53 + 29, Mbf(1240315))
        PutText(buf, 53 + 36, "WDG")
        File.WriteAllBytes(d & "/MASTER", buf)
        WriteBars(d & "/F1.dat", 1240313, 3)
        Dim l As ArrayList = Read(d, False)
        Dim m As MetaStockFLData = CType(l(0), MetaStockFLData)
        Assert.Equal("WDG", m.Info.Symbol)
        Assert.Equal("WIDGET SPA", m.Info.Name)
        Assert.Equal(New Date(1999, 12, 31), m.Info.FirstDate)
        Assert.Equal(New Date(2024, 3, 15), m.Info.LastDate)
        Assert.Equal(3, m.Data.Count)
    End Sub

    <Fact>
    Public Sub AZeroHeaderSkipsItsFolderOnly()
        Dim d As String = EMasterFolder()
        Dim b() As Byte = File.ReadAllBytes(d & "/EMASTER")
        b(0) = 0
        File.WriteAllBytes(d & "/EMASTER", b)
        Assert.Empty(Read(d, True))
        ' A skipped folder does not stop the folders after it from being read.
        Assert.Equal(2, Read(d & "|" & EMasterFolder(), True).Count)
    End Sub

    Private Shared Function Chars(ParamArray b() As Byte) As String
        Dim s As String = ""
        For Each x As Byte In b
            ' Each byte becomes one character, and GetBytes recovers it with Asc.
            s &= Chr(x)
        Next
        Return s
    End Function

    <Fact>
    Public Sub ConvertsIeeeAndMbfSingles()
        Assert.Equal(0!, QB2VB.CVS(Chars(0, 0, 0, 0)))
        Assert.Equal(-2.5!, QB2VB.CVS(Chars(0, 0, &H20, &HC0)))
        Assert.Equal(10.25!, QB2VB.CVS(Chars(0, 0, &H24, &H41)))
        ' An exponent byte of zero gives 0 whatever the mantissa bytes hold.
        Assert.Equal(0!, QB2VB.CVSMBF(Chars(&H12, &H34, &H56, 0)))
        Assert.Equal(1.0!, QB2VB.CVSMBF(Chars(0, 0, 0, &H81)))
        Assert.Equal(-1.0!, QB2VB.CVSMBF(Chars(0, 0, &H80, &H81)))
        Assert.Equal(0.25!, QB2VB.CVSMBF(Chars(0, 0, 0, &H7F)))
        ' Traced through CVSMBF, Esp = 0x84 − 2 = 130. Byte 2 stays 0x24 because 130 is even, and
        ' byte 3 becomes 130 >> 1 = 0x41. These are the IEEE bytes that CVS reads as 10.25 a few
        ' lines above.
        Assert.Equal(10.25!, QB2VB.CVSMBF(Chars(0, 0, &H24, &H84)))
        Assert.Equal(150000.0!, QB2VB.CVSMBF(Chars(0, &H7C, &H12, &H92)))
        Assert.Equal(1240315.0!, QB2VB.CVSMBF(Chars(&HD8, &H67, &H17, &H95)))
    End Sub

End Class
