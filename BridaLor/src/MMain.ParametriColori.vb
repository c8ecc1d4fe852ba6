' Converts between colour and number formats and reads or updates a security's analysis settings
' in the database. The database routines share the module-level cmdsql string and the
' DBConnessione2 connection. ReadParTitolo fills a StructParamAT from the Valori and Titoli
' tables, and UpdateDefaultTitoli writes default values into one Titoli row. For colours,
' LongToRGB and RGBToLong go through 8-bit and 24-bit binary strings built by DecToBin/DecToBin24
' and read back by BinToDec/BinToDec24. Every routine uses On Error Resume Next, so a failing step
' is skipped and execution goes on with whatever values were already set.
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Reflection


Partial Module MMain

    ''' <summary>
    ''' Maps a zero-based column index to a single spreadsheet letter by adding 65, the code of "A".
    ''' For example, 0 gives "A" and 25 gives "Z". The value 10000 gives "&lt;assente&gt;". Any
    ''' other index outside 0..25, including negatives, falls back to "A".
    ''' </summary>
    Public Function Pos2ExcelCol(ByVal numcol As Integer) As String
        'colonna virtuale
        On Error Resume Next
        Pos2ExcelCol = "A"
        If numcol = 10000 Then
            Pos2ExcelCol = "<assente>"
        Else
            numcol = numcol + 65
            If numcol > 64 And numcol < 91 Then
                Pos2ExcelCol = Chr(numcol)
            Else
                Pos2ExcelCol = "A"
            End If
        End If
    End Function

    ''' <summary>
    ''' Walks the text one character at a time. Slashes and backslashes become "-", "*" becomes "+"
    ''' and "?" becomes "_". For example, "a/b?" gives "a-b_". Empty input returns an empty string.
    ''' </summary>
    Function CheckSlash(ByVal testo As String) As String
        'sostituisce caratteri "pericolosi" per themestr o htmlstr
        On Error Resume Next

        Dim sss As String, i As Integer
        CheckSlash = ""
        For i = 1 To Len(testo)
            sss = Mid(testo, i, 1)
            If sss = "/" Then sss = "-"
            If sss = "\" Then sss = "-"
            If sss = "*" Then sss = "+"
            If sss = "?" Then sss = "_"
            CheckSlash = CheckSlash & sss
        Next
    End Function

    Sub UpdateDefaultTitoli(ByVal rntit As Long)
        On Error Resume Next
        ' Resets the ADX, CMO and volatility settings and the Aux1 chart text of the Titoli row
        ' whose RN equals rntit. The number is turned into text with Str and trimmed of the
        ' leading space that Str adds for positive values.
        cmdsql = "UPDATE Titoli SET TSSecSogliaPercVolatilita=0, GGBaseADX=14, GGMediaADX=14, TSSecSogliaPercADX=0, Aux1='Analisi Candlestick 6 Mesi', GGBaseCMO=4, GGMediaCMO=3 WHERE RN=" & Trim(Str(rntit))
        Dim DbC As New OleDb.OleDbCommand
        With DbC
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        DbC = Nothing
    End Sub


    ''' <summary>
    ''' Runs three queries in turn. The first two take the earliest and latest Data in Valori for
    ''' the security, and the third copies every analysis parameter from its Titoli row into the
    ''' returned structure. Data1 and Data2 stay a single space when the security has no Valori
    ''' rows.
    ''' </summary>
    Public Function ReadParTitolo(ByVal rntitolotmp As Object) As StructParamAT
        On Error Resume Next
        Dim DbA As OleDb.OleDbDataAdapter
        Dim DbC As OleDb.OleDbCommand
        Dim Ds As DataSet
        Dim Row As DataRow
        Dim StructParAT As New StructParamAT
        StructParAT.Data1 = " "
        StructParAT.Data2 = " "
        DbC = New OleDb.OleDbCommand
        DbC.Connection = DBConnessione2
        DbC.CommandType = CommandType.Text
        'prima data
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data "
        ' The query holds a %n marker and is handed to SetParSQL together with the record number
        ' before it is executed.
        SetParSQL(cmdsql, rntitolotmp)
        DbC.CommandText = cmdsql
        DbA = New OleDb.OleDbDataAdapter
        DbA.SelectCommand = DbC
        Ds = New DataSet
        DbA.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            StructParAT.Data1 = Ds.Tables(0).Rows(0).Item(0)
        End If
        Ds = Nothing
        DbA = Nothing
        DbC = Nothing
        'ultima data
        DbC = New OleDb.OleDbCommand
        DbC.Connection = DBConnessione2
        DbC.CommandType = CommandType.Text
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data DESC "
        SetParSQL(cmdsql, rntitolotmp)
        DbC.CommandText = cmdsql
        DbA = New OleDb.OleDbDataAdapter
        DbA.SelectCommand = DbC
        Ds = New DataSet
        DbA.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            ' With DESC and TOP 1 there is at most one row, so Rows.Count - 1 is 0, the same row
            ' as the first.
            StructParAT.Data2 = Ds.Tables(0).Rows(Ds.Tables(0).Rows.Count - 1).Item(0)
        End If
        Ds = Nothing
        DbA = Nothing
        DbC = Nothing
        'parametri analisi tecnica
        DbC = New OleDb.OleDbCommand
        DbC.Connection = DBConnessione2
        DbC.CommandType = CommandType.Text
        cmdsql = "SELECT * FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolotmp)
        DbC.CommandText = cmdsql
        DbA = New OleDb.OleDbDataAdapter
        DbA.SelectCommand = DbC
        Ds = New DataSet
        DbA.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            ' If more than one Titoli row has the same RN, the values of the last row overwrite
            ' the earlier ones.
            For Each Row In Ds.Tables(0).Rows
                StructParAT.Nome = Trim(ChkDBNull(Row("Nome")))
                StructParAT.Paniere = Trim(ChkDBNull(Row("Paniere")))
                StructParAT.Ticker1 = Trim(ChkDBNull(Row("Ticker1")))
                StructParAT.Ticker2 = Trim(ChkDBNull(Row("Ticker2")))
                StructParAT.Ticker3 = Trim(ChkDBNull(Row("Ticker3")))
                StructParAT.Ticker4 = Trim(ChkDBNull(Row("Ticker4")))
                StructParAT.Ticker5 = Trim(ChkDBNull(Row("Ticker5")))
                StructParAT.Ticker6 = Trim(ChkDBNull(Row("Ticker6")))
                ' Numeric columns are assigned without ChkDBNull. A NULL here raises an error that
                ' On Error Resume Next skips, so that field keeps its previous value.
                StructParAT.GGMediaM1 = Row("GGMediaM1")
                StructParAT.AttivazioneMM1 = Row("AttivazioneMM1")
                StructParAT.GGMediaM2 = Row("GGMediaM2")
                StructParAT.AttivazioneMM2 = Row("AttivazioneMM2")
                StructParAT.GGMediaM3 = Row("GGMediaM3")
                StructParAT.AttivazioneMM3 = Row("AttivazioneMM3")
                StructParAT.GGBaseRSI = Row("GGBaseRSI")
                StructParAT.GGMediaMRSI = Row("GGMediaMRSI")
                StructParAT.GGBaseROC = Row("GGBaseROC")
                StructParAT.GGMediaMROC = Row("GGMediaMROC")
                StructParAT.GGMediaMMACD = Row("GGMediaMMACD")
                StructParAT.GGPistaC = Row("GGPistaC")
                StructParAT.GGMediaPistaC = Row("GGMediaPistaC")
                StructParAT.GGMediaVolume = Row("GGMediaVolume")
                StructParAT.AttivazioneTSPr = Row("AttivazioneTSPr")
                StructParAT.TipoTSPr = Row("TipoTSPr")
                StructParAT.TSPrGGBaseRSI = Row("TSPrGGBaseRSI")
                StructParAT.TSPrSogliaRSI = Row("TSPrSogliaRSI")
                StructParAT.TSPrGGBaseROC = Row("TSPrGGBaseROC")
                StructParAT.TSPrGGMediaMROC = Row("TSPrGGMediaMROC")
                StructParAT.TSPrGGMediaM1 = Row("TSPrGGMediaM1")
                StructParAT.TSPrGGMediaM2 = Row("TSPrGGMediaM2")
                StructParAT.AttivazioneTSSec = Row("AttivazioneTSSec")
                StructParAT.TSSecSogliaPercRSI = Row("TSSecSogliaPercRSI")
                StructParAT.TSSecSogliaPercROC = Row("TSSecSogliaPercROC")
                StructParAT.TSSecSogliaPercMACD = Row("TSSecSogliaPercMACD")
                StructParAT.TSSecSogliaPercPC = Row("TSSecSogliaPercPC")
                StructParAT.AllarmeTSPr = Row("AllarmeTSPr")
                StructParAT.AllarmeTSSec = Row("AllarmeTSSec")
                StructParAT.AllarmePerfUp = Row("AllarmePerfUp")
                StructParAT.AllarmePerfDown = Row("AllarmePerfDown")
                StructParAT.AllarmeSL = Row("AllarmeSL")
                StructParAT.AllarmeTP = Row("AllarmeTP")
                StructParAT.TSCommissInFisse = Row("TSCommissInFisse")
                StructParAT.TSCommissInPerc = Row("TSCommissInPerc")
                StructParAT.TSCommissOutFisse = Row("TSCommissOutFisse")
                StructParAT.TSCommissOutPerc = Row("TSCommissOutPerc")
                StructParAT.PreferenzaTS = Row("PreferenzaTS")
                StructParAT.FlagTrading = Row("FlagTrading")
                StructParAT.GGBaseStocastico = Row("GGBaseStocastico")
                StructParAT.GGMediaStocastico = Row("GGMediaStocastico")
                StructParAT.TSSecSogliaPercStocastico = Row("TSSecSogliaPercStocastico")
                StructParAT.GGMediaOBV = Row("GGMediaOBV")
                StructParAT.TSSecSogliaPercOBV = Row("TSSecSogliaPercOBV")
                StructParAT.GGBaseBollinger = Row("GGBaseBollinger")
                StructParAT.NSTDDEVBollinger = Row("NSTDDEVBollinger")
                StructParAT.GGBaseVolatilita = Row("GGBaseVolatilita")
                StructParAT.GGMediaVolatilita = Row("GGMediaVolatilita")
                ' The Aux1 column is stored as ModelloGrafico30, the same column
                ' UpdateDefaultTitoli fills with the chart text.
                StructParAT.ModelloGrafico30 = Trim(ChkDBNull(Row("Aux1")))
                StructParAT.TSSecSogliaPercVolatilita = Row("TSSecSogliaPercVolatilita")
                StructParAT.GGBaseADX = Row("GGBaseADX")
                StructParAT.GGMediaADX = Row("GGMediaADX")
                StructParAT.TSSecSogliaPercADX = Row("TSSecSogliaPercADX")
                StructParAT.TipoMetastock = Row("TipoMetastock")
                StructParAT.FileMetastock = Trim(ChkDBNull(Row("FileMetastock")))
                StructParAT.AllarmeTSL = Trim(ChkDBNull(Row("AllarmeTSL"))) 'per errori in Ids
                StructParAT.TSLSoglia = Trim(ChkDBNull(Row("TSLSoglia")))
                StructParAT.TSLNumGG = Trim(ChkDBNull(Row("TSLNumGG")))
                StructParAT.GGBaseDEMA = Row("GGBaseDEMA")
                StructParAT.GGBaseSMA = Row("GGBaseSMA")
                StructParAT.GGBaseCMO = Row("GGBaseCMO")
                StructParAT.GGMediaCMO = Row("GGMediaCMO")
                StructParAT.DemaSL = Row("DemaSL")
                StructParAT.DemaTRSL = Row("DemaTRSL")
                StructParAT.DemaPercMin = Row("DemaPercMin")
                StructParAT.DemaPercDelta = Row("DemaPercDelta")
                StructParAT.DemaPercSupSma = Row("DemaPercSupSma")
                StructParAT.DemaPercLiquid = Row("DemaPercLiquid")
                StructParAT.AttivazioneTSVol = Row("AttivazioneTSVol")
                StructParAT.AllarmeTSVol = Trim(ChkDBNull(Row("AllarmeTSVol"))) 'per errori in Ids
            Next
        End If
        Ds = Nothing
        DbA = Nothing
        DbC = Nothing
        Return StructParAT
    End Function

    'Converte un colore (lungo) in formato RGB (r,g,b)

    Public Function LongToRGB(ByVal lrgb As Long) As StructColorRGB
        ' DecToBin24 gives 24 bits, most significant first. Characters 17-24 (the low byte) become
        ' red, 9-16 become green and 1-8 (the high byte) become blue. For example, 255 gives
        ' "000000000000000011111111", which is r=255, g=0, b=0.
        On Error Resume Next
        Dim srgb As String
        srgb = DecToBin24(lrgb)
        LongToRGB.r = BinToDec(Mid(srgb, 17, 8))
        LongToRGB.g = BinToDec(Mid(srgb, 9, 8))
        LongToRGB.b = BinToDec(Mid(srgb, 1, 8))
    End Function

    Function RGBToLong(ByVal col_r As Integer, ByVal col_g As Integer, ByVal col_b As Integer) As Long
        'Converte un colore in formato rgb (r,g,b) in formato lungo
        On Error Resume Next
        ' Only scol_b is declared As String here. The other two are Object, but they still hold
        ' the strings that DecToBin returns.
        Dim scol_r, scol_g, scol_b As String
        Dim stottot As String
        scol_r = DecToBin(col_r)
        scol_g = DecToBin(col_g)
        scol_b = DecToBin(col_b)
        ' Blue goes first because it is the high byte, which makes this the inverse of LongToRGB
        ' for components from 0 to 255. For example, r=255, g=0, b=0 gives "00000000" + "00000000"
        ' + "11111111", which is 255.
        stottot = scol_b + scol_g + scol_r
        RGBToLong = BinToDec24(stottot)
    End Function


    'Converte un numero decimale in binario su 24 bit

    Public Function DecToBin24(ByVal numdec As Long) As String
        On Error Resume Next
        Dim resto, divisor, appResult As Long
        Dim stbin As String
        divisor = numdec
        stbin = ""
        ' Repeated integer division by 2. Each remainder is put in front of the string. For
        ' example, 6 gives remainder 0 (6 to 3), then 1 (3 to 1), then 1 (1 to 0), which is "110".
        Do While divisor <> 0
            appResult = divisor
            divisor = divisor \ 2
            resto = appResult - (divisor * 2)
            stbin = Trim(Str(resto)) + stbin
        Loop
        DecToBin24 = Mid("00000000000000000000000", 1, 24 - Len(stbin)) + stbin
    End Function

    '   Converte un numero binario un un numero decimale

    Public Function BinToDec(ByVal stbin As String)
        On Error Resume Next
        Dim numdec As Integer
        ' A string shorter than 8 is padded with zeros on the right, not the left, so "1" is read
        ' as "10000000", which is 128. Only the first 8 characters are weighted, so any longer
        ' input is truncated.
        If Len(stbin) < 8 Then stbin = Mid(stbin + "00000000", 1, 8)
        numdec = 0
        ' Each character is a fixed binary weight from 128 down to 1. A character that is not a
        ' digit fails in CInt and is skipped by the error handler.
        numdec = numdec + CInt(Mid(stbin, 1, 1)) * 128
        numdec = numdec + CInt(Mid(stbin, 2, 1)) * 64
        numdec = numdec + CInt(Mid(stbin, 3, 1)) * 32
        numdec = numdec + CInt(Mid(stbin, 4, 1)) * 16
        numdec = numdec + CInt(Mid(stbin, 5, 1)) * 8
        numdec = numdec + CInt(Mid(stbin, 6, 1)) * 4
        numdec = numdec + CInt(Mid(stbin, 7, 1)) * 2
        numdec = numdec + CInt(Mid(stbin, 8, 1)) * 1
        BinToDec = numdec
    End Function

    Public Function StrToRGB(ByVal stin As String) As StructColorRGB
        On Error Resume Next
        Dim i, ifase As Integer
        Dim sb As String
        ifase = 0
        sb = ""
        ' Text before the first comma is red and text before the second comma is green. Everything
        ' else that is not a comma goes into blue. For example, "12,34,56" gives r=12, g=34, b=56,
        ' and "1,2,3,4" gives b=34, because later commas are dropped.
        For i = 1 To Len(stin)
            If Mid(stin, i, 1) = "," Then
                If ifase = 0 Then
                    StrToRGB.r = CInt(sb)
                    sb = ""
                    ifase = 1
                ElseIf ifase = 1 Then
                    StrToRGB.g = CInt(sb)
                    sb = ""
                    ifase = 2
                End If
            Else
                sb = sb + Mid(stin, i, 1)
            End If
        Next i
        ' Blue is converted once the loop ends, so input with no comma puts the whole string into
        ' blue and leaves r and g unset.
        StrToRGB.b = CInt(sb)
    End Function

    Public Function DecToBin(ByVal numdec As Long) As String
        On Error Resume Next
        Dim resto, divisor, appResult As Long
        Dim stbin As String
        divisor = numdec
        stbin = ""
        ' This uses the same division by 2 as DecToBin24, but pads on the left to 8 characters.
        ' For example, 5 gives "101", which becomes "00000101".
        Do While divisor <> 0
            appResult = divisor
            divisor = divisor \ 2
            resto = appResult - (divisor * 2)
            stbin = Trim(Str(resto)) + stbin
        Loop
        DecToBin = Mid("00000000", 1, 8 - Len(stbin)) + stbin
    End Function

    Function BinToDec24(ByVal NumeroBin As String) As Double
        On Error Resume Next
        Dim numdec As Integer
        Dim i As Integer
        ' Works on a string of any length, from right to left. Each digit is multiplied by 2
        ' raised to its distance from the last character. For example, "110" gives 0*1 + 1*2 + 1*4
        ' = 6. The result is a Double, which RGBToLong returns as a Long.
        For i = Len(NumeroBin) To 1 Step -1
            numdec = CInt(Mid(NumeroBin, i, 1))
            BinToDec24 = BinToDec24 + numdec * 2 ^ (Len(NumeroBin) - i)
        Next i
    End Function

End Module
