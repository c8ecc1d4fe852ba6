Imports System.Data.OleDb
Imports System.IO
Imports MSDataSrc
Imports System.Runtime
Partial Module MMain
    'Dichiarazioni Generiche
    Public Const HKEY_CURRENT_USER As Long = &H80000001
    Public Const HKEY_USERS As Long = &H80000003


    Public VER As String
    Public PROGRAM As String
    Public AUTOR As String
    Public NOTREG1 As String
    Public NOTREG2 As String

    Public PGLABEL As String
    Public PWDDB As String
    Public MirotoLic As String            'stringa licenza miroto
    Public LicDEMA As Integer               'flag licenza Miroto+DEMA
    Public Const SW_SHOWNORMAL As Short = 1 'costante per ShellExecute
    Public FileBackup As String             'stringa file di backup

    Public keyword1, strrcom As String, accesso As Short, utente As String, azienda As String, codice As String, name_prg As String, path_htm As String
    Public ndbscad As Integer
    Public valorebarra As Single
    Public fgettickdir As Integer
    Public ftipoprefer As Integer
    Public ftipolistey As Integer
    Public streditticker As String
    Public oralancio
    Public eodagg As Integer
    ''' <summary>
    ''' Set to -1 while a historical download runs and back to FALSE when it ends.
    ''' </summary>
    Public flagstorico As Integer
    ''' <summary>
    ''' Checked only between tickers, and cleared at the end of each download.
    ''' </summary>
    Public stopaggstor As Integer
    Public tipsce As Integer
    Public fscegli As Integer
    Public fscegliMS As Integer
    Public tkscegliMS As String
    Public index_parent As Integer
    Public index_node As Integer
    Public ascan As Integer
    Public dtoperaz
    Public pzoperaz As Single
    Public insersing As Integer
    Public handlerScan, handlerTab
    Public handlerAnap, handlerObblig

    Public windowsPosX As Integer
    Public windowsPosY As Integer
    Public windowsWidth As Integer
    Public windowsHeight As Integer
    Public windowsMove As Integer

    Public NumDirsT As Integer


    Public rnprimotitolo As Long
    Public rnportafoglio As Long
    ''' <summary>
    ''' Its Titoli row supplies the basket whose securities become the new list.
    ''' </summary>
    Public rntitolo As Long
    Public str_t_popol As String
    Public str_t_gener As String
    Public str_t_xover As String
    Public str_t_mutat As String
    Public str_t_ini As String
    Public str_t_fin As String
    Public str_t_capitale As String
    Public str_t_parlb0 As String
    Public str_t_parub0 As String
    Public str_t_parlb1 As String
    Public str_t_parub1 As String
    Public str_t_parlb2 As String
    Public str_t_parub2 As String
    Public str_t_parlb3 As String
    Public str_t_parub3 As String
    Public str_t_parlb4 As String
    Public str_t_parub4 As String
    Public str_t_parlb5 As String
    Public str_t_parub5 As String
    Public str_chkFields0 As String

    'struct strutture
    Public PreferenzeGenerali As StructPreferenzeGenerali
    Public Lista2DownloadStorici() As StructLista2Download
    ''' <summary>
    ''' The download loop reads entries 0 to NumTitoliStorici - 1, so this count must not exceed the
    ''' array length. With 0 the loop body never runs.
    ''' </summary>
    Public NumTitoliStorici As Integer
    Public Lista2DownloadEOD() As StructLista2Download
    Public NumTitoliEOD As Integer
    Public OptGraficoAvanzato As StructGraficoAvanzato

    Public scanlistpar As String
    Public nsecsegef As Integer
    Public nsecscan As Integer  'periodo in secondi alla quale viene eseguita la procedura di scan (da preferenze)
    Public flagallscattati As Integer
    Public nochangemin As Integer
    Public oktrovatoms As Integer
    Public eseguiupdate As Integer
    ''' <summary>
    ''' Cleared at the start of each download and refilled by NewCrumb. It is sent as the Cookie
    ''' header, and crumbstr goes as the crumb query parameter.
    ''' </summary>
    Public cookstr As String
    Public crumbstr As String
    Public crumbflag As Boolean = False

    'dichiarazioni localizzazione strumento
    Public scambiaimpint As Integer
    Public Value_sDecimal_C_U As String
    Public Value_sDecimal_U_1 As String
    Public Value_sThousand_C_U As String
    Public Value_sThousand_U_1 As String
    Public Value_sMonDecimal_C_U As String
    Public Value_sMonDecimal_U_1 As String
    Public Value_sMonThousand_C_U As String
    Public Value_sMonThousand_U_1 As String
    Public Value_sMonDecimalSep_C_U As String
    Public Value_sMonDecimalSep_U_1 As String
    Public Value_sMonThousandSep_C_U As String
    Public Value_sMonThousandSep_U_1 As String
    Public Value_sTime_C_U As String
    Public Value_sTime_U_1 As String
    Public Value_sTimeFormat_C_U As String
    Public Value_sTimeFormat_U_1 As String
    Public Value_sDateSep_C_U As String
    Public Value_sDateFormat_C_U As String

    ''' <summary>
    ''' "Temp\" and folder names are appended directly, so this value must end with a backslash.
    ''' </summary>
    Public path_db As String
    Public name_db As String
    Public name_db2 As String
    Public cmdsql As String
    ''' <summary>
    ''' f_chap updates TradingSystems through this connection with ExecuteNonQuery, which needs the
    ''' connection already open.
    ''' </summary>
    Public DBConnessione As OleDbConnection
    ''' <summary>
    ''' The Titoli queries go through this connection via a DataAdapter.
    ''' </summary>
    Public DBConnessione2 As OleDbConnection


    ''' <summary>
    ''' Joins the trimmed name fields, spreads the characters over 140 positions, reorders five
    ''' slices, XORs the result with GeneraStr, then hashes it with HFCode. The result is compared
    ''' with the trimmed cod. It returns -1 on a match, the usual VB True value, and 0 otherwise.
    ''' </summary>
    Public Function CheckECode(ByVal paro As String, ByVal para As String, ByVal cod As String) As Integer
        Dim codnew As String
        Dim codref As String

        ' This branch only shows a message and replaces the local copies of paro and para. Both
        ' are ByVal, so the caller's values stay unchanged, but the check below runs on the
        ' replaced text and so yields a different code.
        If Trim(paro) = "Bianchi Marco" And Trim(para) = "Privato" And Trim(cod) = "<REVOKED_LICENSE_CODE>" Then
            paro = "Utente Disattivato!!!"
            para = "Acquistare la licenza!!!"
            MsgBox(NOTREG1 + "  Utente Disattivato!!!   Acquistare la licenza!!!", MsgBoxStyle.Critical, PGLABEL)
        End If

        Dim valutazione As String = Trim(paro) + Trim(para)
        Dim i As Integer
        Dim ss As String = ""
        ' Each character is followed by filler from PutString with a count of 140 \ length - 1, so
        ' a 10-character input gets a count of 13. With an empty input the loop does not run, and
        ' the next line gives 140 spaces.
        For i = 1 To Len(valutazione)
            ss += Mid(valutazione, i, 1) + PutString(140 \ Len(valutazione) - 1, Chr(36 + i \ 2))
        Next i
        ' Padding and cutting to exactly 140 keeps every later Mid index, up to 140, inside the
        ' string.
        valutazione = Mid(ss + Space(140), 1, 140)
        ' The slices 21-50, 51-90, 91-110, 1-20 and 111-140 are 30+40+20+20+30 = 140 characters,
        ' so this is a reordering with nothing lost or repeated.
        valutazione = Mid(valutazione, 21, 30) + Mid(valutazione, 51, 40) + Mid(valutazione, 91, 20) + Mid(valutazione, 1, 20) + Mid(valutazione, 111, 30)
        ss = GeneraStr() : codnew = ""
        ' Position i is XORed with position i of the fixed string, which is 140 characters long on
        ' every call.
        For i = 1 To 140
            codnew += Incrocio(Mid(valutazione, i, 1), Mid(ss, i, 1))
        Next
        codref = HFCode(codnew)
        If Trim(cod) = codref Then
            Return -1
        Else
            Return 0
        End If
    End Function

    'genera stringa di 140 caratteri
    Public Function GeneraStr() As String
        Dim i As Integer
        Dim p1 As Integer
        Dim p2 As Integer
        Dim strg As String
        Dim p3 As Integer
        Dim p4 As Integer

        strg = ""
        p3 = 32
        p4 = 126
        p1 = 1
        p2 = 1
        ' The result depends only on i, so every call returns the same 140 characters. Each
        ' position takes p1 and p2 from the range i falls in and adds them into the character
        ' code.
        For i = 1 To 140
            If i < 3 Then
                p1 = 1
            ElseIf i >= 3 And i < 6 Then
                p1 = 5
            ElseIf i >= 6 And i < 10 Then
                p1 = 3
            ElseIf i >= 10 And i < 15 Then
                p1 = 7
            ElseIf i >= 15 And i < 23 Then
                p1 = 9
            ElseIf i >= 23 And i < 29 Then
                p1 = 32
            ElseIf i >= 29 And i < 36 Then
                p1 = 16
            ElseIf i >= 36 And i < 45 Then
                p1 = 27
            ElseIf i >= 45 And i < 52 Then
                p1 = 24
            ElseIf i >= 52 And i < 61 Then
                p1 = 35
            ElseIf i >= 61 And i < 70 Then
                p1 = 13
            ElseIf i >= 70 And i < 80 Then
                p1 = 8
            ElseIf i >= 80 And i < 88 Then
                p1 = 12
            ElseIf i >= 88 And i < 96 Then
                p1 = 43
            ElseIf i >= 96 And i < 103 Then
                p1 = 19
            ElseIf i >= 103 And i < 110 Then
                p1 = 21
            ElseIf i >= 110 And i < 119 Then
                p1 = 12
            ElseIf i >= 119 And i < 128 Then
                p1 = 5
            ElseIf i >= 128 And i < 135 Then
                p1 = 32
            ElseIf i >= 135 Then
                p1 = 41
            End If
            If i < 4 Then
                p2 = 7
            ElseIf i >= 4 And i < 21 Then
                p2 = 10
            ElseIf i >= 21 And i < 37 Then
                p2 = 12
            ElseIf i >= 37 And i < 45 Then
                p2 = 6
            ElseIf i >= 45 And i < 53 Then
                p2 = 16
            ElseIf i >= 53 And i < 62 Then
                p2 = 19
            ElseIf i >= 62 And i < 68 Then
                p2 = 29
            ElseIf i >= 68 And i < 74 Then
                p2 = 31
            ElseIf i >= 74 Then
                p2 = 55
            End If
            ' CInt rounds the quotient to the nearest integer, with halves going to the even
            ' value. The terms i \ 9 and 70 - i make the code drift down as i grows.
            strg += (Chr(p3 + p1 + p2 + CInt((p1 * p2 + i + i) / i) - (i \ 9) + (70 - i)))
        Next
        Return strg
    End Function

    'inserisce caratteri in una stringa 
    Public Function Incrocio(ByVal cha1 As String, ByVal cha2 As String) As String
        Dim temp As Integer
        ' Both Asc values fit in one byte, so their XOR is also below 256.
        temp = Asc(cha1) Xor Asc(cha2)
        Return Chr(temp)
    End Function

    ''' <summary>
    ''' With no As clause the return type is Object, holding at most 24 characters. Every loop reads
    ''' 140 positions, so a shorter input makes Asc fail on an empty Mid.
    ''' </summary>
    Public Function HFCode(ByVal strcfr As String)
        Dim c As Char
        Dim i, vn, va As Integer
        Dim p1, p2, p3, p4, p5, p6 As Double
        Dim s1, strRis As String
        Dim r1 As String = ""
        Dim validchar As String = ""

        p1 = 0 : p2 = 0 : p3 = 0 : p4 = 0 : p5 = 1 : p6 = 1 : s1 = "" : c = ""
        ' p1 is the sum of all 140 character codes.
        For i = 1 To 140
            p1 += CLng(Asc(Mid(strcfr, i, 1)))
        Next i
        For i = 1 To 140
            c = CChar(Mid(strcfr, i, 1))
            ' And binds tighter than Or, so this tests A-Z or a-z. The collection stops once 11
            ' letters are gathered.
            If Asc(c) > 64 And Asc(c) < 91 Or Asc(c) > 96 And Asc(c) < 123 Then
                validchar = validchar & c
                If Len(validchar) > 10 Then Exit For
            End If
        Next i
        ' p2 sums positions 2-7, p3 is the code at 16, and p4 sums positions 22-25.
        For i = 2 To 7
            p2 += Asc(Mid(strcfr, i, 1))
        Next i
        p3 = Asc(Mid(strcfr, 16, 1))
        For i = 22 To 25
            p4 += Asc(Mid(strcfr, i, 1))
        Next i
        For i = 36 To 38
            ' p5 is the product of three codes, below 17 million. Its digits are then reversed
            ' into r1, so "123456" becomes "654321".
            p5 *= Asc(Mid(strcfr, i, 1))
        Next i
        i = Len(Trim(Str(p5)))
        Do While i >= 1
            r1 = r1 & Mid(Trim(Str(p5)), i, 1)
            i -= 1
        Loop
        For i = 71 To 76
            ' p6 multiplies six codes held as a Double. The product stays below 10^15, so Str
            ' gives plain digits.
            p6 *= Asc(Mid(strcfr, i, 1))
        Next i
        ' With fewer than 8 letters, all the letters come first. Otherwise letters 6, 3, 5 and 1
        ' lead and letters 7-10 sit in the middle, so the order depends on how many letters were
        ' found.
        If Len(validchar) < 8 Then
            strRis = Trim(validchar) & Trim(Str(p4)) & Trim(Str(p1)) & Format(p3, "000") & Trim(Str(p2)) & Trim(Str(p6)) & r1
        Else
            strRis = Mid(validchar, 6, 1) & Mid(validchar, 3, 1) & Mid(validchar, 5, 1) & Mid(validchar, 1, 1) & Trim(Str(p4)) & Trim(Str(p2)) & Trim(Str(p1)) & Mid(validchar, 7, 4) & Trim(Str(p6)) & Format(p3, "000") & r1
        End If
        ' Only the first 24 characters are kept, so the trailing numbers are often cut off.
        HFCode = Mid(strRis, 1, 24)
    End Function

End Module
