' Loads security master lists and their price histories from one or more folders into
' MetaStockSecurity.MSArray. Callers register folders with AddPath and optional "Name (SYMBOL)"
' filters with AddSymbol, then call ReadData. For each folder ReadData parses EMASTER, then
' XMASTER, and then MASTER only when no EMASTER exists; each is a file of fixed-size records whose
' first record is a header. Each master entry becomes a MetaStockFLData holding an EMasterData,
' and unless SymbolsOnly is set, the matching F-numbered data file is read into a list of
' StockData. The private helpers turn byte ranges into strings, little-endian integers,
' floating-point values and dates.
Imports System.Math

<Serializable()> Public Class MetaStockSecurity

    ''' <summary>
    ''' Folders searched by ReadData in insertion order; AddPath only admits paths that exist when
    ''' they are added.
    ''' </summary>
    Public DirNames As ArrayList = New ArrayList
    ''' <summary>
    ''' Filter keys compared against "Name (SYMBOL)" with the symbol upper-cased, e.g. name Gold and
    ''' symbol gc give "Gold (GC)"; an empty list reads every security.
    ''' </summary>
    Public Symbols As ArrayList = New ArrayList
    ''' <summary>
    ''' When True, ReadData records every master entry regardless of Symbols and never opens data
    ''' files, so each entry's Data stays Nothing.
    ''' </summary>
    Public SymbolsOnly As Boolean = False
    ''' <summary>
    ''' Result of the last ReadData; marked NonSerialized, so it is Nothing after deserialization
    ''' until ReadData runs again.
    ''' </summary>
    <NonSerialized()> Public MSArray As ArrayList

    Sub New()

    End Sub

    ''' <summary>
    ''' A missing folder shows a message box and then throws, so nothing is added.
    ''' </summary>
    Sub AddPath(ByVal Path As String)
        If Not IO.Directory.Exists(Path) Then
            MsgBox("Error in path")
            Throw New Exception("Error in path")
        End If

        DirNames.Add(Path)

    End Sub

    ''' <summary>
    ''' Stored as given, with no duplicate or case check; it must equal the "Name (SYMBOL)" key
    ''' exactly for that security's data to be read.
    ''' </summary>
    Sub AddSymbol(ByVal Sym As String)
        Symbols.Add(Sym)
    End Sub

    ''' <summary>
    ''' Rebuilds MSArray from scratch on every call, discarding earlier results; with no folders it
    ''' is left empty. VB file numbers 1 and 2 serve the master and data files in turn, each closed
    ''' before the same number is opened again.
    ''' </summary>
    Sub ReadData()
        ' Reused for every record; since it is a structure, each MSArray.Add stores a boxed copy,
        ' and Data is reset before each data read so entries don't share a list.
        Dim MSData As MetaStockFLData
        ' 192 bytes, one EMASTER record.
        Dim MBuffer(191) As Byte
        Dim XMBuffer(52) As Byte
        ' 150 bytes, one XMASTER record.
        Dim Buffer(149) As Byte
        MSArray = New ArrayList

        If DirNames.Count = 0 Then Exit Sub

        Dim s As String

        For Each s In DirNames
            'read the master files
            If IO.File.Exists(s & "\EMASTER") Then
                FileOpen(1, s & "\EMASTER", OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 192)

                FileGet(1, MBuffer)
                ' The first record is the header; a zero first byte skips this folder, and the
                ' next folder is read.
                If MBuffer(0) = 0 Then
                    FileClose(1)
                    Continue For
                End If
                ' Each following record describes one security; the offsets below are byte
                ' positions inside the 192-byte record.
                Do Until EOF(1)
                    FileGet(1, MBuffer)

                    ' A single byte, so EMASTER file numbers run 0 to 255 and name the data file
                    ' F<n>.dat, e.g. 7 gives F7.dat.
                    MSData.Info.FileNumber = MBuffer(2)
                    MSData.Info.Symbol = GetBufferString(MBuffer, 11, 24)
                    MSData.Info.ShortName = GetBufferString(MBuffer, 32, 47)
                    MSData.Info.Name = GetBufferString(MBuffer, 139, 184)
                    ' The dividend uses the GetBufferMBF reader while its adjustment uses the
                    ' GetBufferSingle reader.
                    MSData.Info.LastDividend = GetBufferMBF(MBuffer, 131, 134)
                    MSData.Info.LastDividendAdjust = GetBufferSingle(MBuffer, 135, 138)
                    ' Dates are stored as floats in a YYMMDD or century-prefixed form; see
                    ' GetBufferDate.
                    MSData.Info.FirstDate = GetBufferDate(MBuffer, 64, 67)
                    MSData.Info.LastDate = GetBufferDate(MBuffer, 72, 75)

                    ' A blank long name falls back to the short name, so the filter key for such
                    ' entries is built from the short name.
                    If Trim(MSData.Info.Name) = "" Then
                        MSData.Info.Name = MSData.Info.ShortName
                    End If

                    ' SymbolsOnly takes precedence over the Symbols filter.
                    If SymbolsOnly Then
                        MSArray.Add(MSData)
                    ElseIf Symbols.Count = 0 OrElse (Symbols.Count > 0 AndAlso Symbols.Contains(String.Format("{0} ({1})", MSData.Info.Name, MSData.Info.Symbol.ToUpper))) Then
                        'read the data file
                        Dim ss As String = s & "\F" & CStr(MSData.Info.FileNumber) & ".dat"
                        ' Cleared first so a missing data file leaves Data as Nothing rather than
                        ' the previous security's list.
                        MSData.Data = Nothing
                        If IO.File.Exists(ss) Then
                            Dim DBuffer(27) As Byte

                            MSData.Data = New ArrayList

                            FileOpen(2, ss, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 28)
                            ' The first 28-byte record of the data file is a header and is
                            ' discarded.
                            FileGet(2, DBuffer)
                            Do Until EOF(2)
                                Try
                                    ' A failed read ends this file's loop, keeping the rows
                                    ' already parsed.
                                    FileGet(2, DBuffer)
                                Catch ex As Exception
                                    Exit Do
                                End Try

                                ' A row whose date or values cannot be converted is dropped and
                                ' reading continues with the next row.
                                Try
                                    Dim SD As StockData
                                    ' Bytes 0-3 hold the date as a float in the same YYMMDD
                                    ' layout, converted by GetBufferDateLong.
                                    SD.ReferenceData = GetBufferDateLong(DBuffer, 0, 3)
                                    SD.Open = GetBufferMBF(DBuffer, 4, 7)
                                    SD.High = GetBufferMBF(DBuffer, 8, 11)
                                    SD.Low = GetBufferMBF(DBuffer, 12, 15)
                                    SD.Close = GetBufferMBF(DBuffer, 16, 19)
                                    ' Values come back as Single and are widened to Double in
                                    ' StockData.
                                    SD.Volume = GetBufferMBF(DBuffer, 20, 23)
                                    SD.OpenInterest = GetBufferMBF(DBuffer, 24, 27)
                                    MSData.Data.Add(SD)
                                Catch ex As Exception

                                End Try

                            Loop

                            FileClose(2)
                        End If 'file F(n).dat exists
                        ' Added even when the data file is missing, in which case Data is Nothing
                        ' for this entry.
                        MSArray.Add(MSData)
                    End If
                Loop

                FileClose(1)
            End If

            'read the XMaster data
            If IO.File.Exists(s & "\XMASTER") Then
                ' The first 150-byte record read below is the XMASTER header.
                FileOpen(1, s & "\XMASTER", OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 150)
                Dim XHeader1 As Short

                FileGet(1, Buffer)
                XHeader1 = CShort(GetXMasterInt(Buffer, 10, 11))

                Do Until EOF(1)
                    FileGet(1, Buffer)

                    ' Two-byte little-endian file number, so XMASTER entries can go above 255 and
                    ' point to F<n>.mwd, e.g. bytes 0xE8, 0x03 give 1000 and F1000.mwd.
                    MSData.Info.FileNumber = GetXMasterInt(Buffer, 65, 66)
                    MSData.Info.Symbol = GetBufferString(Buffer, 1, 15)
                    MSData.Info.Name = GetBufferString(Buffer, 16, 61)
                    MSData.Info.LastDividend = 0
                    MSData.Info.LastDividendAdjust = 0
                    ' XMASTER dates are four-byte integers such as 20050314, parsed by
                    ' GetXMasterDate.
                    MSData.Info.FirstDate = GetXMasterDate(Buffer, 104, 107)
                    MSData.Info.LastDate = GetXMasterDate(Buffer, 116, 119)
                    If SymbolsOnly Then
                        MSArray.Add(MSData)
                    ElseIf Symbols.Count = 0 OrElse (Symbols.Count > 0 AndAlso Symbols.Contains(String.Format("{0} ({1})", MSData.Info.Name, MSData.Info.Symbol.ToUpper))) Then
                        'read the data file
                        Dim ss As String = s & "\F" & CStr(MSData.Info.FileNumber) & ".mwd"
                        MSData.Data = Nothing
                        If IO.File.Exists(ss) Then
                            Dim DBuffer(27) As Byte

                            MSData.Data = New ArrayList

                            FileOpen(2, ss, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 28)
                            ' Discards the data file's header record.
                            FileGet(2, DBuffer)
                            Do Until EOF(2)
                                ' Here the read and the parse share one Try, so a failed read is
                                ' swallowed like a bad row instead of ending the loop.
                                Try
                                    FileGet(2, DBuffer)
                                    Dim SD As StockData
                                    SD.ReferenceData = GetBufferDateLong(DBuffer, 0, 3)
                                    SD.Open = GetBufferMBF(DBuffer, 4, 7)
                                    SD.High = GetBufferMBF(DBuffer, 8, 11)
                                    SD.Low = GetBufferMBF(DBuffer, 12, 15)
                                    SD.Close = GetBufferMBF(DBuffer, 16, 19)
                                    SD.Volume = GetBufferMBF(DBuffer, 20, 23)
                                    SD.OpenInterest = GetBufferMBF(DBuffer, 24, 27)
                                    MSData.Data.Add(SD)
                                Catch ex As Exception

                                End Try

                            Loop

                            FileClose(2)
                        End If 'file F(n).mwd exists
                        MSArray.Add(MSData)
                    End If
                Loop '! EOF
                FileClose(1)
            End If

            'read old master files
            If Not IO.File.Exists(s & "\EMASTER") And IO.File.Exists(s & "\MASTER") Then
                FileOpen(1, s & "\MASTER", OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 52)
                FileGet(1, XMBuffer)
                ' As with EMASTER, a zero first byte in the header skips this folder.
                If XMBuffer(0) = 0 Then
                    FileClose(1)
                    Continue For
                End If
                Do Until EOF(1)
                    FileGet(1, XMBuffer)

                    ' The file number is the first byte of each MASTER record, so values run 0 to
                    ' 255.
                    MSData.Info.FileNumber = XMBuffer(0)
                    MSData.Info.Symbol = GetBufferString(XMBuffer, 36, 49)
                    MSData.Info.Name = GetBufferString(XMBuffer, 7, 22)
                    MSData.Info.LastDividend = 0
                    MSData.Info.LastDividendAdjust = 0
                    ' MASTER dates use GetBufferDateLong, the same reader as the rows in the data
                    ' files.
                    MSData.Info.FirstDate = GetBufferDateLong(XMBuffer, 25, 28)
                    MSData.Info.LastDate = GetBufferDateLong(XMBuffer, 29, 32)

                    If SymbolsOnly Then
                        MSArray.Add(MSData)
                    ElseIf Symbols.Count = 0 OrElse (Symbols.Count > 0 AndAlso Symbols.Contains(String.Format("{0} ({1})", MSData.Info.Name, MSData.Info.Symbol.ToUpper))) Then
                        'read the data file
                        Dim ss As String = s & "\F" & CStr(MSData.Info.FileNumber) & ".dat"
                        MSData.Data = Nothing
                        If IO.File.Exists(ss) Then
                            Dim DBuffer(27) As Byte

                            MSData.Data = New ArrayList

                            FileOpen(2, ss, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, 28)
                            FileGet(2, DBuffer)
                            Do Until EOF(2)
                                Try
                                    FileGet(2, DBuffer)
                                Catch ex As Exception
                                    Exit Do
                                End Try
                                Try
                                    Dim SD As StockData
                                    SD.ReferenceData = GetBufferDateLong(DBuffer, 0, 3)

                                    SD.Open = GetBufferMBF(DBuffer, 4, 7)
                                    SD.High = GetBufferMBF(DBuffer, 8, 11)
                                    SD.Low = GetBufferMBF(DBuffer, 12, 15)
                                    SD.Close = GetBufferMBF(DBuffer, 16, 19)
                                    SD.Volume = GetBufferMBF(DBuffer, 20, 23)
                                    SD.OpenInterest = GetBufferMBF(DBuffer, 24, 27)
                                    MSData.Data.Add(SD)
                                Catch ex As Exception

                                End Try
                            Loop

                            FileClose(2)
                        End If 'file F(n).dat exists
                        MSArray.Add(MSData)
                    End If
                Loop

                FileClose(1)
            End If

        Next 'directory name

    End Sub

    ''' <summary>
    ''' Reads bytes B..E through GetBufferSingle and parses the decimal text of the value as a date.
    ''' A leading "1" is taken as a century flag and dropped: 1050314 gives year 05, month 03, day
    ''' 14; otherwise the first two digits are the year, so 990314 gives 99, 03, 14. The two-digit
    ''' year goes to DateSerial, which picks its century. Text that is too short or not numeric
    ''' makes Substring or CInt throw.
    ''' </summary>
    Private Function GetBufferDate(ByVal Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Date
        Dim d As Single = GetBufferSingle(Buffer, B, E)
        Dim D_S As String = d.ToString()
        Dim myY, myM, myD As Integer
        If D_S.Substring(0, 1) = "1" Then
            myY = CInt(D_S.Substring(1, 2))
            myM = CInt(D_S.Substring(3, 2))
            myD = CInt(D_S.Substring(5, 2))
        Else
            myY = CInt(D_S.Substring(0, 2))
            myM = CInt(D_S.Substring(2, 2))
            myD = CInt(D_S.Substring(4, 2))
        End If

        Dim MyDate As Date = DateSerial(myY, myM, myD)

        Return MyDate
    End Function

    ''' <summary>
    ''' Same digit split as GetBufferDate, but the value comes from GetBufferMBF and is turned into
    ''' text with CStr; data-file rows and MASTER dates use this one.
    ''' </summary>
    Private Function GetBufferDateLong(ByVal Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Date
        Dim d As Single = GetBufferMBF(Buffer, B, E)
        Dim D_S As String = CStr(d)
        Dim myY, myM, myD As Integer
        If D_S.Substring(0, 1) = "1" Then
            myY = CInt(D_S.Substring(1, 2))
            myM = CInt(D_S.Substring(3, 2))
            myD = CInt(D_S.Substring(5, 2))
        Else
            myY = CInt(D_S.Substring(0, 2))
            myM = CInt(D_S.Substring(2, 2))
            myD = CInt(D_S.Substring(4, 2))
        End If

        Dim MyDate As Date = DateSerial(myY, myM, myD)

        Return MyDate
    End Function

    ''' <summary>
    ''' Reads bytes B..E as a little-endian integer and splits its digits as YYYYMMDD, e.g. 20050314
    ''' becomes 14 March 2005; fewer than eight digits make Substring throw.
    ''' </summary>
    Private Function GetXMasterDate(ByRef Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Date
        Dim st As String = CStr(GetXMasterInt(Buffer, B, E))
        Dim MyDate As Date = DateSerial(CInt(st.Substring(0, 4)), CInt(st.Substring(4, 2)), CInt(st.Substring(6, 2)))
        Return MyDate
    End Function

    ''' <summary>
    ''' Builds a little-endian unsigned value, each byte weighted by 256 to the power of its
    ''' position from B: bytes 0x10, 0x27 give 16 + 39*256 = 10000. The arithmetic runs in Double
    ''' through ^, so a four-byte value above Integer.MaxValue makes CInt throw an
    ''' OverflowException.
    ''' </summary>
    Private Function GetXMasterInt(ByRef Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Integer
        Dim count As Integer = 0
        Dim MyInt As Integer

        For i As Integer = B To E
            MyInt = CInt(MyInt + Buffer(i) * (256 ^ count))
            count = count + 1
        Next

        Return MyInt
    End Function

    ''' <summary>
    ''' Copies bytes B..E as characters through Chr and stops at the first zero byte, so zero-padded
    ''' fixed-width fields come back without padding while trailing spaces stay. Limits past the
    ''' buffer show a message box and then throw.
    ''' </summary>
    Private Function GetBufferString(ByVal Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As String
        Dim S As String = ""
        If B > Buffer.GetLength(0) OrElse E > Buffer.GetLength(0) Then
            MsgBox("String out of range")
            Throw New Exception("String out of range")
        End If
        For I As Integer = B To E
            If Buffer(I) = 0 Then Exit For
            S = S & Chr(Buffer(I))
        Next
        Return S
    End Function

    ''' <summary>
    ''' Packs the raw bytes B..E into a string, one Chr per byte, and hands it to QB2VB.CVS for
    ''' conversion; used for EMASTER dates and the dividend adjustment.
    ''' </summary>
    Private Function GetBufferSingle(ByVal Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Single
        If B > Buffer.GetLength(0) OrElse E > Buffer.GetLength(0) Then
            MsgBox("Single out of range")
            Throw New Exception("Single out of range")
        End If
        Dim S As String = ""
        For I As Integer = B To E
            S = S & Chr(Buffer(I))
        Next
        Dim MySingle As Single = QB2VB.CVS(S)
        Return MySingle
    End Function

    ''' <summary>
    ''' Same byte packing as GetBufferSingle but converted by QB2VB.CVSMBF; used for price fields,
    ''' data-file dates, MASTER dates and the EMASTER dividend.
    ''' </summary>
    Private Function GetBufferMBF(ByVal Buffer() As Byte, ByVal B As Integer, ByVal E As Integer) As Single
        If B > Buffer.GetLength(0) OrElse E > Buffer.GetLength(0) Then
            MsgBox("MBF out of range")
            Throw New Exception("MBF out of range")
        End If
        Dim S As String = ""
        For I As Integer = B To E
            S = S & Chr(Buffer(I))
        Next
        Dim MySingle As Single = QB2VB.CVSMBF(S)
        Return MySingle
    End Function

End Class

''' <summary>
''' Per-security header data shared by all three master formats; ShortName is filled only from
''' EMASTER records.
''' </summary>
Public Structure EMasterData 'each object in the security array
    Public FileNumber As Integer
    Public Symbol As String
    Public Name As String
    Public ShortName As String
    Public FirstDate As Date
    Public LastDate As Date
    Public LastDividend As Double
    Public LastDividendAdjust As Double
End Structure

''' <summary>
''' One entry of MSArray; Data is Nothing when SymbolsOnly is set or the security's data file is
''' absent.
''' </summary>
Public Structure MetaStockFLData
    Public Info As EMasterData 'contains info about the area in the Security Master file
    ''' <summary>
    ''' Holds boxed StockData values in file order, with the header row excluded.
    ''' </summary>
    Public Data As ArrayList 'array of type StockData
End Structure

''' <summary>
''' One row of a data file: ReferenceData is the row's date, and the price fields are Single values
''' widened to Double.
''' </summary>
Public Structure StockData
    Public ReferenceData As Date
    Public [Open] As Double
    Public High As Double
    Public Low As Double
    Public Close As Double
    Public Volume As Double
    Public OpenInterest As Double
End Structure

Public Structure XmasterHeader
    Public Spare1 As Byte
    Public Spare2 As Byte
End Structure
