Imports System.Reflection
Imports System.Globalization
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' How every job test begins: the program behind its licence check, as MyApplication_Startup
''' leaves it after the check and the login, on fresh copies of its database files.
''' </summary>
Friend Module Programma

    Private ReadOnly Eseguibile As Assembly = GetType(frmMain).Assembly

    ''' <summary>
    ''' The program's own instances of its forms, the ones that its code names bare.
    ''' </summary>
    ReadOnly Property Forms As BridaLor.My.MyProject.MyForms
        Get
            Return BridaLor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Lays out a data folder with fresh databases, makes it path_db and starts the program's
    ''' state there; gives back the folder.
    ''' </summary>
    Function Avvia() As String
        Chiudi()
        Dim d As String = Path.Combine(Path.GetTempPath(), "bridalor" & Guid.NewGuid().ToString("N"))
        For Each c As String In {"Liste Titoli Yahoo", "Modelli", "Temp", "Export/Ascii", "Export/Bitmap", "Export/Html", "Import/Excel", "Update", "Documenti", "Filmati", "LogGenetico"}
            Directory.CreateDirectory(Path.Combine(d, c))
        Next
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.mdb")
            File.Copy(f, Path.Combine(d, Path.GetFileName(f)))
        Next

        NOTREG1 = "Copia non registrata !!!"
        NOTREG2 = "Utilizzare solo come copia di valutazione ShareWare."
        VER = "1.0.0"
        PROGRAM = BridaLor.My.MyProject.Application.Info.Title
        ' Each test starts as a new user, without the preferences that an earlier test or run saved.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\" & PROGRAM, False)
        ReadPreferenze()
        path_db = d & "\"
        path_htm = path_db & "Temp\"
        name_db = path_db & "Miroto.mdb"
        name_db2 = path_db & PreferenzeGenerali.GeneraleNomeUltimoDB
        If Not File.Exists(Path.Combine(d, PreferenzeGenerali.GeneraleNomeUltimoDB)) Then name_db2 = path_db & "MomDatiVT.mdb"
        DBConnessione = Connessione(name_db)
        DBConnessione2 = Connessione(name_db2)
        TestDBDATIFields()
        utente = NOTREG1
        azienda = NOTREG2
        PGLABEL = NOTREG1 & " " & NOTREG2

        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "."
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = ","
        Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyGroupSeparator = ","
        accesso = 1
        InitVariabili()
        ' The main window is made as soon as a job writes to its status bar, but is not loaded here:
        ' its clock, left running, would start the cyclic download that frmMain_Load sets up.
        Forms.frmMain.timer1.Stop()
        Return d
    End Function

    ''' <summary>
    ''' Closes the windows left open and the connections.
    ''' </summary>
    Sub Chiudi()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        BridaLor.My.MyProject.Forms.frmMain = Nothing
        CloseAllConn()
    End Sub

    ''' <summary>
    ''' A connection of the program's own kind (the Jet stand-in), opened on a .mdb file.
    ''' </summary>
    Function Connessione(ByVal file As String) As Object
        Dim c As Object = Activator.CreateInstance(Eseguibile.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
        c.Open()
        Return c
    End Function

    ''' <summary>
    ''' Runs SQL on the data database through the program's OleDbCommand; values bind to "?".
    ''' </summary>
    Sub Esegui(ByVal sql As String, ParamArray valori() As Object)
        Dim c As Object = Activator.CreateInstance(Eseguibile.GetType("System.Data.OleDb.OleDbCommand"))
        c.Connection = DBConnessione2
        c.CommandText = sql
        For Each v As Object In valori
            c.Parameters.AddWithValue("@p", v)
        Next
        c.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reads SQL from the data database through the program's OleDbDataAdapter.
    ''' </summary>
    Function Leggi(ByVal sql As String) As DataTable
        Dim a As Object = Activator.CreateInstance(Eseguibile.GetType("System.Data.OleDb.OleDbDataAdapter"), sql, DBConnessione2)
        Dim ds As New DataSet
        a.Fill(ds)
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Runs azione and answers each message box that it shows with risposta; gives back their
    ''' texts.
    ''' </summary>
    Function Messaggi(ByVal azione As Action, Optional ByVal risposta As DialogResult = DialogResult.OK) As List(Of String)
        Dim testi As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" AndAlso Mostrata(f) Then
                                       testi.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.DialogResult = risposta
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            azione()
        Finally
            t.Stop()
        End Try
        Return testi
    End Function

    ''' <summary>
    ''' Runs azione and hands each modal window that it opens, message boxes aside, to risposta,
    ''' which fills it in and closes it; windows opened from risposta are handed over too.
    ''' </summary>
    Sub Dialoghi(ByVal azione As Action, ByVal risposta As Action(Of Form))
        Dim aperte As New List(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               aperte.RemoveAll(Function(f) Not f.Visible)
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Mostrata(f) AndAlso f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso Not aperte.Contains(f) Then
                                       aperte.Add(f)
                                       ' Later, so that the timer (which Mono does not re-enter) answers the windows it
                                       ' opens; an answer that fails closes the window, so that the test goes on.
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             risposta(f)
                                                         Catch
                                                             f.Close()
                                                         End Try
                                                     End Sub)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            azione()
        Finally
            t.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Whether a window is there to be answered: shown, with its Load ended. A Load that pumps
    ''' messages (DoEvents) lets the answering timers tick while the window is visible but not yet
    ''' filled; Mono raises Shown, and marks it in shown_raised, only after Load.
    ''' </summary>
    Function Mostrata(ByVal f As Form) As Boolean
        Return f.Visible AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ' Runs each action with the desktop's opener standing for the browser and the players, the next once
    ' the opener has been handed what the last one opens; gives back the files and addresses, in order.
    Function Aperti(ByVal ParamArray azioni() As Action) As String()
        Dim d As String = Path.Combine(Path.GetTempPath(), "apri" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Dim elenco As String = Path.Combine(d, "aperti.txt")
        File.WriteAllText(Path.Combine(d, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & elenco & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(d, "xdg-open") & """").WaitForExit()
        Dim percorso As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", d & ":" & percorso)
        Try
            For n As Integer = 1 To azioni.Length
                azioni(n - 1)()
                For i As Integer = 1 To 300
                    If File.Exists(elenco) AndAlso File.ReadAllLines(elenco).Length >= n Then Exit For
                    Threading.Thread.Sleep(100)
                Next
            Next
            Return If(File.Exists(elenco), File.ReadAllLines(elenco), New String() {})
        Finally
            Environment.SetEnvironmentVariable("PATH", percorso)
        End Try
    End Function

    ''' <summary>
    ''' Answers Mono's window of an open-file dialog as a user does: types the file name, presses Open.
    ''' </summary>
    Sub ScegliFile(ByVal finestra As Form, ByVal nome As String)
        Dim d As Object = finestra.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(finestra)
        CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), ComboBox).Text = nome
        CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), Button).PerformClick()
    End Sub

    ' Answers the program's InputBox with testo.
    Sub Digita(ByVal finestra As Form, ByVal testo As String)
        finestra.Controls.OfType(Of TextBox)().First().Text = testo
        finestra.AcceptButton.PerformClick()
    End Sub

    ' Clicks the button b after choosing the tab page that holds it, as a user does.
    Sub Clicca(ByVal b As Button)
        Dim c As Control = b.Parent
        Do Until TypeOf c Is TabPage
            c = c.Parent
        Loop
        CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
        b.PerformClick()
    End Sub

End Module
