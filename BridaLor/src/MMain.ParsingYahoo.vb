' Converts text into dates, counts and numeric strings. ParseDate rebuilds day-month-year text,
' using CheckMonth for the month part, then hands the result to IsDate and CDate, falling back to
' the current time. For text holding JSON-style arrays, ParseNumFieldY counts elements, and
' ParseDataFieldY copies the element at a chosen 1-based index from the timestamp, open, high,
' low, close and volume arrays into ByRef strings. ClearValuta and ClearYahooPunto strip symbols
' and trailing marks so a value can be read as a number. The procedures share no state, and each
' one continues past runtime errors.
Partial Module MMain
    ''' <summary>
    ''' Returns a Date boxed in Object. It returns Now() when the text lacks two separators of the
    ''' same kind or when the rebuilt string fails IsDate. IsDate and CDate read the rebuilt string
    ''' with the current culture, so which part counts as the day depends on system settings.
    ''' </summary>
    Public Function ParseDate(ByVal stdatet As String) As Object
        On Error Resume Next
        Dim firstoc As Integer
        Dim secondoc As Integer
        ' In the dash form the first part is padded to two digits through Val, the middle part
        ' goes through CheckMonth and the last part is padded, so "5-Mar-21" becomes "05/03/21". A
        ' four-digit year such as "2021" stays as it is, since "00" only sets a minimum width.
        If InStr(1, stdatet, "-") <> 0 Then
            firstoc = InStr(1, stdatet, "-")
            secondoc = InStr(firstoc + 1, stdatet, "-")
            ' With only one dash there is no third part to read.
            If secondoc = 0 Then
                ParseDate = Now()
                Exit Function
            End If
            Dim sreaaa() As String
            ReDim sreaaa(4)
            sreaaa(0) = Format(Val(Mid(stdatet, 1, firstoc - 1)), "00")
            sreaaa(1) = "/"
            sreaaa(2) = CheckMonth(Mid(stdatet, firstoc + 1, secondoc - firstoc - 1))
            sreaaa(3) = "/"
            sreaaa(4) = Format(Val(Mid(stdatet, secondoc + 1)), "00")
            stdatet = Join(sreaaa, "")
            If IsDate(stdatet) = True Then
                ParseDate = CDate(stdatet)
            Else
                ParseDate = Now()
            End If
        Else
            ' The slash form swaps the first two parts and keeps the rest, so "03/15/2020" is
            ' rebuilt as "15/03/2020". No padding or month-name lookup happens in this branch.
            If InStr(1, stdatet, "/") <> 0 Then
                firstoc = InStr(1, stdatet, "/")
                secondoc = InStr(firstoc + 1, stdatet, "/")
                If secondoc = 0 Then
                    ParseDate = Now()
                    Exit Function
                End If
                Dim sreaaa() As String
                ReDim sreaaa(4)
                sreaaa(0) = Mid(stdatet, firstoc + 1, secondoc - firstoc - 1)
                sreaaa(1) = "/"
                sreaaa(2) = Mid(stdatet, 1, firstoc - 1)
                sreaaa(3) = "/"
                sreaaa(4) = Mid(stdatet, secondoc + 1)
                stdatet = Join(sreaaa, "")
                If IsDate(stdatet) = True Then
                    ParseDate = CDate(stdatet)
                Else
                    ParseDate = Now()
                End If
            Else
                ParseDate = Now()
            End If
        End If
    End Function

    ''' <summary>
    ''' Counts the commas after the first "[" and adds one, so "[1,2,3]" gives 3. Every comma up to
    ''' the end of the string is counted, including any after the closing "]". Text with no "["
    ''' leaves the count at 0, so the result is 1.
    ''' </summary>
    Public Function ParseNumFieldY(ByVal stdatet As String) As Integer
        On Error Resume Next
        Dim stotDat As String
        Dim tmpChar As Char
        Dim i As Integer
        Dim ivirgola As Integer
        If InStr(1, stdatet, "[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, "[")
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                End If
            Next i
        End If
        ParseNumFieldY = ivirgola + 1
    End Function

    ''' <summary>
    ''' The six keys are handled the same way. The code finds the first occurrence of "key":[ and
    ''' adds the pattern length minus one to its position, which lands on the "[", then reads from
    ''' just after it. Any output whose key is absent keeps the value the caller passed in. The
    ''' function sets no return value.
    ''' </summary>
    Public Function ParseDataFieldY(ByVal stdatet As String, ByVal numf As Integer, ByRef ssDATE As String, ByRef ssOPEN As String, ByRef ssHIGH As String, ByRef ssLOW As String, ByRef ssCLOSE As String, ByRef ssVOL As String)
        On Error Resume Next
        Dim stotDat As String
        Dim stotDat1 As String
        Dim tmpChar As Char
        Dim i As Integer
        Dim ivirgola As Integer
        Dim tposi As String
        tposi = Trim(stdatet)
        If InStr(1, stdatet, """timestamp"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """timestamp"":[") + 12
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            ' Characters between commas build up in stotDat1, which is cleared after each comma.
            ' When the comma count reaches numf, the loop stops with the numf-th element (1-based)
            ' still held. For example, numf 2 on "10,20,30]" collects "10", clears it at the first
            ' comma, collects "20" and stops at the second comma. The text is copied as it stands,
            ' with no numeric conversion.
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssDATE = stotDat1
        End If
        ' Uses the same scan as the timestamp block, this time on the low array; each later block
        ' repeats it for its own key and output.
        If InStr(1, stdatet, """low"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """low"":[") + 6
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssLOW = stotDat1
        End If
        If InStr(1, stdatet, """open"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """open"":[") + 7
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssOPEN = stotDat1
        End If
        If InStr(1, stdatet, """volume"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """volume"":[") + 9
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssVOL = stotDat1
        End If
        If InStr(1, stdatet, """close"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """close"":[") + 8
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssCLOSE = stotDat1
        End If
        If InStr(1, stdatet, """high"":[") <> 0 Then
            Dim posi As Integer
            posi = InStr(1, stdatet, """high"":[") + 7
            stotDat = Mid(stdatet, posi + 1)
            ivirgola = 0
            stotDat1 = ""
            For i = 1 To Len(stotDat)
                tmpChar = Mid(stotDat, i, 1)
                If tmpChar = "," Then
                    ivirgola = ivirgola + 1
                    If ivirgola = numf Then
                        Exit For
                    End If
                    stotDat1 = ""
                Else
                    stotDat1 = stotDat1 + tmpChar
                End If
            Next i
            ssHIGH = stotDat1
        End If
    End Function
    ''' <summary>
    ''' Maps a month given as digits or as a three-letter abbreviation, Italian or English, to a
    ''' two-digit month string for the dash form in ParseDate. An empty string falls to the lookup
    ''' and so becomes "01".
    ''' </summary>
    Public Function CheckMonth(ByVal stmonth As String) As String
        On Error Resume Next
        ' Two-character input is passed through as a numeric month, and a one-digit month such as
        ' "5" gets its leading zero. Any unknown name becomes "01".
        If Len(stmonth) = 2 Then
            CheckMonth = stmonth
        ElseIf Len(stmonth) = 1 Then
            CheckMonth = "0" & stmonth
        Else
            CheckMonth = "01"
            ' UCase makes "mar", "Mar" and "MAR" all give "03". Only whole three-letter codes
            ' match, so a full name such as "March" keeps the default.
            Select Case UCase(stmonth)
                Case "GEN"
                    CheckMonth = "01"
                Case "JAN"
                    CheckMonth = "01"
                Case "FEB"
                    CheckMonth = "02"
                Case "MAR"
                    CheckMonth = "03"
                Case "APR"
                    CheckMonth = "04"
                Case "MAG"
                    CheckMonth = "05"
                Case "MAY"
                    CheckMonth = "05"
                Case "GIU"
                    CheckMonth = "06"
                Case "JUN"
                    CheckMonth = "06"
                Case "LUG"
                    CheckMonth = "07"
                Case "JUL"
                    CheckMonth = "07"
                Case "AGO"
                    CheckMonth = "08"
                Case "AUG"
                    CheckMonth = "08"
                Case "SET"
                    CheckMonth = "09"
                Case "SEP"
                    CheckMonth = "09"
                Case "OTT"
                    CheckMonth = "10"
                Case "OCT"
                    CheckMonth = "10"
                Case "NOV"
                    CheckMonth = "11"
                Case "DIC"
                    CheckMonth = "12"
                Case "DEC"
                    CheckMonth = "12"
            End Select
        End If
    End Function
    ''' <summary>
    ''' Returns a numeric string whose only decimal mark is ".". The rightmost "." or "," decides
    ''' which character is the decimal separator. Both branches drop double quotes, apostrophes, the
    ''' letter L, spaces, semicolons and percent signs.
    ''' </summary>
    Public Function ClearValuta(ByVal sdato As String)
        On Error Resume Next
        Dim i As Integer
        Dim ctmpCar As Char
        Dim sretStoVal As String
        Dim ivirgolapunto As Integer = 0
        ' Scanning from the end means the first separator found is the rightmost one. Text with
        ' neither separator leaves the flag at 0.
        For i = Len(sdato) To 1 Step -1
            ctmpCar = Mid(sdato, i, 1)
            If ctmpCar = "." Then
                ivirgolapunto = 0
                Exit For
            End If
            If ctmpCar = "," Then
                ivirgolapunto = 1
                Exit For
            End If
        Next
        ' Here the comma is the decimal mark, so dots are dropped as thousands separators and each
        ' comma becomes ".". For example, "1.234,56" gives "1234.56".
        If ivirgolapunto = 1 Then
            sretStoVal = ""
            For i = 1 To Len(sdato)
                ctmpCar = Mid(sdato, i, 1)
                If ctmpCar = """" Then
                Else
                    If ctmpCar = "'" Then
                    Else
                        If ctmpCar = "L" Then
                        Else
                            If ctmpCar = " " Then
                            Else
                                If ctmpCar = "." Then
                                Else
                                    If ctmpCar = "," Then
                                        sretStoVal = sretStoVal + "."
                                    Else
                                        If ctmpCar = ";" Then
                                        Else
                                            If ctmpCar = "%" Then
                                            Else
                                                sretStoVal = sretStoVal + ctmpCar
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        Else
            ' Here the dot is the decimal mark, or there is no separator at all, so commas are
            ' dropped and dots kept. For example, "1,234.56 %" gives "1234.56".
            sretStoVal = ""
            For i = 1 To Len(sdato)
                ctmpCar = Mid(sdato, i, 1)
                If ctmpCar = """" Then
                Else
                    If ctmpCar = "'" Then
                    Else
                        If ctmpCar = "L" Then
                        Else
                            If ctmpCar = " " Then
                            Else
                                If ctmpCar = "," Then
                                Else
                                    If ctmpCar = ";" Then
                                    Else
                                        If ctmpCar = "%" Then
                                        Else
                                            sretStoVal = sretStoVal + ctmpCar
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        End If
        ClearValuta = sretStoVal
    End Function
    ''' <summary>
    ''' Removes a trailing " ." marker and trims the result. Only the final dot is cut by Mid; Trim
    ''' then removes the space left before it.
    ''' </summary>
    Public Function ClearYahooPunto(ByVal sdato As String)
        On Error Resume Next
        ' The first " ." must start at the second-to-last character, which means the text ends
        ' with it. For example, "12.5 ." has length 6 and " ." starts at 5, giving "12.5". If the
        ' text also contains " ." earlier, the test fails even when it ends with one.
        If InStr(sdato, " .") <> 0 And InStr(sdato, " .") = Len(sdato) - 1 Then
            ClearYahooPunto = Trim(Mid(sdato, 1, Len(sdato) - 1))
        Else
            ClearYahooPunto = Trim(sdato)
        End If
    End Function
End Module
