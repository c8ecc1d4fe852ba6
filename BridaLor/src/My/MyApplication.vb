Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
Partial Class MyApplication

    Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged

        ' The Online control on frmMain shows the network state and is disabled while offline.
        If e.IsNetworkAvailable Then
            My.Forms.frmMain.Online.Text = "Online"
            My.Forms.frmMain.Online.Enabled = True
        Else
            My.Forms.frmMain.Online.Text = "Offline"
            My.Forms.frmMain.Online.Enabled = False
        End If

    End Sub

    Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

        ' f_scegli is closed only when fscegli is -1. Preferences are saved before the connections
        ' are closed.
        If fscegli = -1 Then
            f_scegli.Close()
        End If

        SavePreferenze()
        CloseAllConn()

    End Sub

    ''' <summary>
    ''' Startup runs in a fixed order: it sets the globals, loads preferences, opens two Jet
    ''' databases, reads the registration row and checks it, fades a splash screen in and out while
    ''' a usage record is inserted, and then requires access before InitVariabili runs.
    ''' </summary>
    Public Sub MyApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup

' Any failing statement is skipped and execution goes on, so a failed query or file read leaves
' the defaults set below in place; only the checks after each Open react to errors.
On Error Resume Next

        Dim ta As System.Data.OleDb.OleDbDataAdapter
        Dim mycmd As System.Data.OleDb.OleDbCommand
        Dim myds As System.Data.DataSet
        Dim r As System.Data.DataRow
        Dim updatetime, prim As Object
        Dim PathUpdate, strtemp, UserNameChiave, NumIP As String
        Dim ever As Integer
        Dim updateui As Boolean

        LicDEMA = -1
        eseguiupdate = -1
        strrcom = ""

        ' The trimmed command line is compared with keyword1 near the end to decide whether the
        ' login form is skipped.
        strrcom = Trim(Command())

        PWDDB = "YOUR_DB_PASSWORD"

        NOTREG1 = "Copia non registrata !!!"
        NOTREG2 = "Utilizzare solo come copia di valutazione ShareWare."

        AUTOR = "Dorlevio Pririfen"

        ' Str puts a leading space before positive numbers, which is why each part is trimmed;
        ' version 2.5.3 gives "2.5.3". The third part is MinorRevision, not Build.
        VER = Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.MinorRevision))
        PROGRAM = My.Application.Info.Title

        ' This must run before the database choice below, because that choice reads
        ' PreferenzeGenerali.
        ReadPreferenze()

        ' Unregistered defaults, kept unless the TradingSystems row supplies values.
        accesso = 0
        utente = NOTREG1
        azienda = NOTREG2
        codice = NOTREG1

        ' path_db ends with a backslash, so file names can be appended directly.
        path_db = My.Application.Info.DirectoryPath & "\"
        path_htm = path_db + "Temp\"

        name_prg = My.Application.Info.ProductName & "   Ver. "

        ' Parametri di connessione dati
        If PreferenzeGenerali.GeneraleAperturaUltimoDB = 1 Then
            ' Dir returns "" for a missing file. In that case the default data file is used and
            ' the remembered portfolio is cleared.
            If Dir(path_db & PreferenzeGenerali.GeneraleNomeUltimoDB) <> "" Then
                name_db2 = path_db & PreferenzeGenerali.GeneraleNomeUltimoDB
            Else
                PreferenzeGenerali.GeneraleNomeUltimoDB = "MomDatiVT.mdb"
                PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
                rnportafoglio = 0
                PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
                name_db2 = path_db & "MomDatiVT.mdb"
            End If
        Else
            name_db2 = path_db & "MomDatiVT.mdb"
        End If
        name_db = path_db & "Miroto.mdb"

        ' The first database is opened with a password. The second one, opened below, uses no
        ' password.
        DBConnessione = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db & ";Jet OLEDB:Database Password=" & PWDDB)
        DBConnessione.Open()
        ' Error 5 is reported and End stops the process at once.
        If Err().Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err().Number)) & "  Non trovo il Data Base " & name_db, vbExclamation, "Applicazione Miroto ...")
            End
        End If

        DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        DBConnessione2.Open()
        If Err().Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err().Number)) & "  Non trovo il Data Base " & name_db2, vbExclamation, "Applicazione Miroto ...")
            End
        End If

        ' Validazione struttura tabelle
        TestDBDATIFields()

        ' Controllo stringa abilitazione applicazione
        mycmd = New System.Data.OleDb.OleDbCommand
        With mycmd
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            ' Only the first row is read because of Exit For. Its Titolo, Portafoglio, Mercato and
            ' Default columns go into utente, azienda, codice and keyword1.
            .CommandText = "SELECT Titolo, Portafoglio, Mercato, Default, DataSegnalePrim " & _
                           "FROM TradingSystems "
        End With
        ta = New System.Data.OleDb.OleDbDataAdapter()
        ta.SelectCommand = mycmd
        myds = New System.Data.DataSet()
        ta.Fill(myds)
        If myds.Tables(0).Rows.Count > 0 Then
            For Each r In myds.Tables(0).Rows
                utente = Trim(CStr(ChkDBNull(r.Item("Titolo"))))
                azienda = Trim(CStr(ChkDBNull(r.Item("Portafoglio"))))
                codice = Trim(CStr(ChkDBNull(r.Item("Mercato"))))
                keyword1 = Trim(CStr(ChkDBNull(r.Item("Default"))))
                ' Kept as Object and formatted as a date when passed to insertrec.
                prim = r.Item("DataSegnalePrim")
                Exit For
            Next
        End If
        myds = Nothing
        ta = Nothing
        mycmd = Nothing

        ' If CheckECode fails, the values are reset to the unregistered texts and f_text is shown
        ' modally before startup continues.
        If CheckECode(utente, azienda, codice) Then
            PGLABEL = PROGRAM & "   Ver. " & VER & "  -  " & utente & "  [" & azienda & "]"
        Else
            utente = NOTREG1
            azienda = NOTREG2
            codice = NOTREG1
            PGLABEL = NOTREG1 & " " & NOTREG2
            f_text.ShowDialog()
        End If

        ' DEMA
        MirotoLic = ""
        ' Only the first line of this file is compared. When the file is missing or empty, LicDEMA
        ' keeps its earlier value.
        PathUpdate = path_db & "BridaLor.Lic"
        If Dir(PathUpdate) <> "" Then
            Dim sr As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(PathUpdate)
            If sr.EndOfStream = False Then MirotoLic = sr.ReadLine
            If MirotoLic <> "" Then
                strtemp = "DEMA" & Trim(azienda) & "Miroto" & Trim(utente) & "DEMA"
                UserNameChiave = ""
                For i = 1 To Len(strtemp)
                    ' Each character is followed by padding from PutString, with a length of
                    ' 140/Len-1. A 35-character text gives 3, so the padded result is 35×4 = 140
                    ' characters.
                    UserNameChiave = UserNameChiave + Mid$(strtemp, i, 1) + PutString(140 / Len(strtemp) - 1, Chr(36 + i / 2))
                Next i
                ' The text is padded or cut to exactly 140 characters. Its blocks are then
                ' reordered as 111–140, 1–20, 51–90, 91–110 and 21–50, which totals 30+20+40+20+30
                ' = 140.
                strtemp = Mid$(UserNameChiave & Space(140), 1, 140)
                strtemp = Mid(strtemp, 111, 30) & Mid(strtemp, 1, 20) & Mid(strtemp, 51, 40) & Mid(strtemp, 91, 20) & Mid(strtemp, 21, 30)
                Dim stringa1 = ""
                stringa1 = GeneraStr()
                Dim temp1 = "", temp3 = ""
                ' Each of the 140 positions is paired with the same position in GeneraStr's string
                ' through Incrocio. HFCode of the joined result must equal the license line.
                For i = 1 To 140
                    UserNameChiave = Mid(strtemp, i, 1)
                    temp3 = Mid(stringa1, i, 1)
                    temp1 = temp1 + Incrocio(UserNameChiave, temp3)
                Next i
                NumIP = HFCode(temp1)
                If Trim(MirotoLic) = NumIP Then
                    LicDEMA = -1
                Else
                    LicDEMA = 0
                End If
            End If
        End If
        LicDEMA = -1

        scambiaimpint = 0

        ' The thread's culture is fixed, with '.' as the decimal separator and ',' for grouping,
        ' so number formatting and parsing on this thread do not depend on the OS locale.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-GB")
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = ","
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyGroupSeparator = ","

        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()

        ' The splash screen starts fully transparent and is shown before the fade-in loop starts.
        SplashScreen1.Opacity = 0
        SplashScreen1.Show()
        SplashScreen1.Refresh()

        updatetime = Now()
        Do Until Now() >= DateAdd("s", 3, updatetime)
            With SplashScreen1
                ' Opacity is the elapsed time divided by 3000 ms, capped at 1; at 1500 ms it is
                ' 0.5. The DoEvents calls keep the window painting during this busy loop.
                .Opacity = Math.Min(1, (Now() - CDate(updatetime)).TotalMilliseconds / 3000)
                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()
            End With
        Loop

        ' Each version part is packed into two digits: 2.5.3 gives "020503", which becomes 20503.
        ever = CInt(Format(My.Application.Info.Version.Major, "00") & Format(My.Application.Info.Version.Minor, "00") & Format(My.Application.Info.Version.MinorRevision, "00"))
        NumIP = "NumIP"
        UserNameChiave = System.Environment.UserName
        ' The record holds the machine and OS user names, the registration fields, the current
        ' time, the date read from the TradingSystems row, the packed version, the OS string and
        ' the preference paths.
        updateui = insertrec(NumIP, My.Computer.Name, UserNameChiave, utente, azienda, codice, _
                             Format(Now(), "dd/MM/yyyy HH:mm"), Format(prim, "dd/MM/yyyy"), ever, System.Environment.OSVersion.VersionString, _
                             PreferenzeGenerali.MetastockCartellaPrincipale, PreferenzeGenerali.YahooEODListaTitoli, PreferenzeGenerali.GeneraleNomeUltimoDB, PreferenzeGenerali.GeneraleNomeUltimoPortafoglio)

        updatetime = Now()
        Do Until Now() >= DateAdd("s", 3, updatetime)
            With SplashScreen1
                ' The fade-out mirrors the fade-in: opacity is 1 minus elapsed/3000, not allowed
                ' below 0.
                .Opacity = Math.Max(0, 1 - (Now() - CDate(updatetime)).TotalMilliseconds / 3000)
                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()
            End With
        Loop

        SplashScreen1.Opacity = 0
        SplashScreen1.Close()

        ' The login is skipped only for a non-empty command line that equals keyword1. Because
        ' AndAlso stops at the first false test, an empty command line never matches.
        If Trim(strrcom) <> "" AndAlso Trim(strrcom) = keyword1 Then
            accesso = 1
        Else
            f_LoginForm.ShowDialog()
        End If
        ' Without access, the connections are closed and the process ends before InitVariabili.
        If accesso = 0 Then
            CloseAllConn()
            End
        End If

        InitVariabili()

    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

        ' The application keeps running after an unhandled exception; only its message is shown.
        e.ExitApplication = False
        MsgBox(e.Exception.Message)

    End Sub

End Class
End Namespace
