' Builds an expected licence string from a fixed text padded to 128 characters, mixes it with the
' output of GeneraStr through Incrocio, then reorders and shifts it with CheckCh. ValDate2
' compares that string with the contents of Miroto.cfg under path_db; if the file is missing, it
' closes both connections and ends the program. The other helpers pad strings, turn blank or null
' field values into a space, escape apostrophes for SQL text, and close the shared connections.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Module MMain

    Function ValDate2() As Integer
        Dim t As Integer
        Dim [As] As String
        Dim campo As String
        Dim i As Integer
        Dim chB As String
        Dim strchB As String
        Dim sss As String

        '****************************************controllo numero di licenza

        [As] = ""
        campo = ""
        chB = ""

        t = 198


        [As] = "Programma" & Format(DateAdd("yyyy", -(t), #1/1/1998#), "dd-MM-yyyy") & "Miroto vX"

        For i = 1 To Len([As])
            ' Each character of the base text is followed by (128 \ length) - 1 filler characters,
            ' for example three for a 30-character text, and the filler character changes every
            ' two positions.
            campo = campo & Mid([As], i, 1) & PutString(((128 \ Len([As])) - 1), Chr(32 + i \ 2))
        Next i

        ' Pads with spaces, then cuts to exactly 128 characters, because the loop below reads
        ' positions up to 128.
        [As] = Mid(campo & Space(128), 1, 128)

        chB = GeneraStr()

        strchB = ""
        ' Starts at 7, so the first six positions never take part.
        For i = 7 To 128
            strchB = strchB & Incrocio(Mid([As], i, 1), Mid(chB, i, 1))
        Next i
        ' Places characters 51-100 first, then 1-50, then 101-128.
        strchB = CheckCh(Mid(strchB, 51, 50) & Mid(strchB, 1, 50) & Mid(strchB, 101, 28))

        '*******************************************************************************

        If Dir((path_db & "Miroto.cfg"), vbNormal) <> "" Then

            sss = My.Computer.FileSystem.ReadAllText(path_db & "Miroto.cfg", System.Text.Encoding.Default)

            ' Trim on both sides keeps leading or trailing spaces in the file from causing a
            ' mismatch.
            If Trim(sss) = Trim(strchB) Then
                ValDate2 = vbTrue
            Else
                ValDate2 = vbFalse
            End If

            ' ValDate runs whether or not the strings matched.
            ValDate()

        Else

            MsgBox(NOTREG1 & " Periodo di valutazione Scaduto !!!   Richiedere il numero di Licenza per effettuare la Registrazione ed utilizzare il Programma.", MsgBoxStyle.Critical, PGLABEL)

            Call CloseAllConn()

            End

        End If

    End Function

    ''' <summary>
    ''' Returns numrip copies of schar; zero or a negative count gives an empty string.
    ''' </summary>
    Function PutString(ByVal numrip As Integer, ByVal schar As Char) As String
        On Error Resume Next
        Dim ii As Integer
        Dim increm As String

        increm = ""
        For ii = 1 To numrip
            increm = increm & schar
        Next ii
        PutString = increm
    End Function

    Function CheckBlank(ByRef campo As Object) As Object
        On Error Resume Next
        ' VarType 8 is String: a blank string becomes one space, and DBNull also becomes a space,
        ' while other types pass unchanged.
        If VarType(campo) = 8 Then
            If Trim(campo) = "" Then
                CheckBlank = Trim(campo) + " "
            Else
                CheckBlank = Trim(campo)
            End If
        Else
            CheckBlank = campo
        End If
        If IsDBNull(campo) Then
            CheckBlank = " "
        End If
    End Function

    Function CheckBlankSQL(ByRef campo As Object) As Object
        On Error Resume Next
        Dim i As Integer
        Dim tm As String
        Dim str As String

        If VarType(campo) = 8 Then
            If Trim(campo) = "" Then
                CheckBlankSQL = Trim(campo) + " "
            Else
                CheckBlankSQL = Trim(campo)
            End If
            str = ""
            For i = 1 To Len(CheckBlankSQL)
                tm = Mid$(CheckBlankSQL, i, 1)
                ' Each % is replaced with +.
                If tm = "%" Then
                    tm = "+"
                End If
                str = str & tm
            Next i
            CheckBlankSQL = str

        Else
            CheckBlankSQL = campo
        End If
        If IsDBNull(campo) Then
            CheckBlankSQL = " "
        End If
    End Function

    Function CheckCh(ByVal sss1 As String) As String
        On Error Resume Next
        Dim m As Char
        Dim i As Integer
        Dim S As String

        S = ""
        For i = 1 To Len(sss1)
            m = Mid(sss1, i, 1)
            ' Codes below 34 are raised by 33, so code 10 becomes 43.
            If Asc(m) < 34 Then m = Chr(Asc(m) + 33)
            S = S & m
        Next i
        CheckCh = S

    End Function

    Function CheckApice(ByVal sss1 As String) As String
        On Error Resume Next
        Dim m As String
        Dim i As Integer
        Dim S As String

        S = ""
        For i = 1 To Len(sss1)
            m = Mid(sss1, i, 1)
            ' Doubling each apostrophe keeps it literal inside a SQL string quoted with
            ' apostrophes.
            If m = "'" Then
                m = "''"
            End If
            S = S & m
        Next i
        CheckApice = S

    End Function

    Sub CloseAllConn()
        ' Resume Next lets the second connection close even if closing the first fails.
        On Error Resume Next

        Call DBConnessione.Close()
        DBConnessione = Nothing
        Call DBConnessione2.Close()
        DBConnessione2 = Nothing

    End Sub

End Module
