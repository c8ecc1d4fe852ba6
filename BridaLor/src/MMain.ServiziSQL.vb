Imports MetaStockFL
Imports System.Data.OleDb


Partial Module MMain

    '****************************************************************************************************************************
    'Variabili Globali
    '****************************************************************************************************************************


    Public Function SeiSicuroNo(ByVal mess As String) As Integer
        'ATTENZIONE
        'DefaultButton = 2 per dare priorità al NO!!!!!!!!!! NON TOGLIERLO????????????
        'servo per distruzioni varie ..... essere super sicuri
        On Error Resume Next

        Dim risp As Integer
        ' DefaultButton2 makes No the default, so pressing Enter declines. Keep it, because
        ' callers use this before destructive actions.
        risp = MsgBox(mess, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Sei Sicuro ???")
        If risp = MsgBoxResult.Yes Then
            ' The return type is Integer, so True is stored as -1 and False as 0. Callers get -1
            ' or 0, not 1.
            SeiSicuroNo = True
        Else
            SeiSicuroNo = False
        End If
    End Function

    Public Function SeiSicuro(ByVal mess As String) As Integer
        On Error Resume Next

        Dim risp As Integer
        risp = MsgBox(mess, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Sei Sicuro ???")
        If risp = MsgBoxResult.Yes Then
            SeiSicuro = True
        Else
            SeiSicuro = False
        End If
    End Function

    Public Function SetParSQL(ByRef Str As String, ByVal ParamArray Par() As String) As Boolean
        On Error Resume Next

        'Uso: si modifichi la Str sostituendo i "%s" (stringa), "%d" (data), "%n" (numero) e "%b" (boolean) con
        '     i parametri Par, nell'ordine. Inoltre sostituisce i "\000" con il carattere ASCII 000-255 corrispondente.
        'Errore:
        '     lancia una msgbox e Errore in caso di numero non corrispondente di parametri/sostituzioni
        '     o formato non corretto
        'Nota: il metodo modifica la stringa passata
        '     il risultato è quindi utilizzabile gia' nella chiamata a SetParSQL

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim K0 As Integer
        Dim CN As String
        Dim Car As String

        K0 = 0
        'Sostituisce i parametri nella stringa
        For I = K0 To UBound(Par)
            ' Each pass searches from the start of the string. It therefore finds the first
            ' placeholder not yet replaced, and the parameters must appear in the same order as
            ' the placeholders.
            K = InStr(Str, "%")
            If K = 0 Then
                'Non ci sono altri "%", errore perchè il numero di parametri è superiore a quello delle variabili
                MsgBox("Sono stati forniti più parametri di quelli nella stringa")
                ' Leaving here returns False, and Str keeps the substitutions already made.
                Exit Function
            End If
            Car = Mid(Str, K, 2)
            Select Case Car
                Case "%n", "%?"
                    Str = Left(Str, K - 1) & Par(I) & Mid(Str, K + 2)
                Case "%s"
                    'Per il testo sostituisce gli apici singoli con apici doppi
                    J = 1
                    ' Each single quote is doubled, so l'oro becomes 'l''oro'. Adding 2 to J moves
                    ' past both quotes, so the inserted quote is not matched again.
                    Do Until InStr(J, Par(I), "'") = 0
                        J = InStr(J, Par(I), "'")
                        Par(I) = Left(Par(I), J) & "'" & Mid(Par(I), J + 1)
                        J = J + 2
                    Loop
                    Par(I) = Replace(Par(I), "\", "\092")
                    Str = Left(Str, K - 1) & "'" & Par(I) & "'" & Mid(Str, K + 2)
                Case "%d", "%$"
                    ' Jet/Access date literals are written #MM/dd/yyyy# whatever the regional
                    ' settings are. CDate reads Par(I) using the current culture, so 03/04/2020
                    ' can mean April or March depending on the machine.
                    Str = Left(Str, K - 1) & "#" & Format(CDate(Par(I)), "MM/dd/yyyy") & "#" & Mid(Str, K + 2)
                Case "%o"
                    Str = Left(Str, K - 1) & "#" & Format(CDate(Par(I)), "HH:mm:ss") & "#" & Mid(Str, K + 2)
                Case "%t"
                    Str = Left(Str, K - 1) & "#" & Format(CDate(Par(I)), "MM/dd/yyyy HH:mm:ss") & "#" & Mid(Str, K + 2)
                Case "%b"
                    ' IIf converts the string to Boolean. It accepts "True"/"False" or a number,
                    ' where any nonzero value counts as True.
                    Str = Left(Str, K - 1) & IIf(Par(I), "True", "False") & Mid(Str, K + 2)
            End Select
        Next
        'Controlla che non ci siano "%" rimasti
        K = InStr(Str, "%")
        If K > 0 Then
            MsgBox("Sono stati forniti meno parametri di quelli nella stringa")
            Exit Function
        End If

        'Converte i caratteri speciali (XXX in ascii)
        J = 1
        ' A \ddd sequence with exactly three digits becomes Chr(ddd). For example, \039 becomes an
        ' apostrophe after quote doubling has already run.
        Do Until InStr(J, Str, "\") = 0
            J = InStr(J, Str, "\")
            CN = Mid(Str, J + 1, 3)
            For I = 1 To 3
                If Mid(CN, I, 1) > "9" Or _
                   Mid(CN, I, 1) < "0" Then
                    ' The first non-digit ends the check early. The backslash is then kept as text
                    ' and the scan resumes one character later.
                    I = 3
                    CN = "000"
                    J = J + 1
                End If
            Next
            ' "000" also marks an invalid sequence, so a literal \000 in the template is never
            ' converted.
            If CN <> "000" Then
                Str = Left(Str, J - 1) & Chr(CN) & Mid(Str, J + 4)
                J = J + 1
            ElseIf Mid(Str, J, 4) = "\000" Then
                J = J + 1
            End If
        Loop

        ' True is returned only when the number of placeholders and parameters matched.
        Return True
    End Function

    '*********************************************************************************************************************
    'Inizializza le variabili global
    '*********************************************************************************************************************
    Public Sub InitVariabili()

        On Error Resume Next
        ' PreferenzeGenerali must already be loaded, or the active portfolio starts as 0.
        rnportafoglio = PreferenzeGenerali.GeneraleRNUltimoPortafoglio

        rntitolo = 0
        ftipoprefer = 0
        eodagg = 0
        fscegli = 0
        index_parent = 0
        index_node = 0
        ascan = 0
        flagallscattati = 0
        nochangemin = -1 'nessuno ha changemarket ****

        oktrovatoms = 0

    End Sub

    '*************************************************************************************************
    'Routine per estrarre i dati dal Recordset senza ottenere il Dbnull
    '*************************************************************************************************
    Public Function ChkDBNull(ByRef dato) As Object
        On Error Resume Next
        ' A DBNull field comes back as "" rather than Nothing, so string handling on the result
        ' does not fail.
        If IsDBNull(dato) Then
            ChkDBNull = ""
        Else
            ChkDBNull = dato
        End If
    End Function

    '****************************************************************************************************************************
    'Routine richiamata usualmente per indicare che è stato completato un processo
    '****************************************************************************************************************************
    Public Sub CursorOff(ByRef messaggio As String)

        On Error Resume Next

        'Status Label per messaggio vecchio
        frmMain.Cursor = Cursors.AppStarting
        valorebarra = 0
        frmMain.pbar1.Value = 0
        frmMain.ToolStripStatusLabel.Text = messaggio

    End Sub

    '****************************************************************************************************************************
    'Routine richiamata usualmente per indicare il processo in svolgimento
    '****************************************************************************************************************************
    Public Sub CursorOn()

        On Error Resume Next

        ' The bar is shown full and then reset to 0 at the end. Between processes it always reads
        ' 0.
        frmMain.pbar1.Value = 100
        frmMain.StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB
        If PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = 1 Then
            ' An empty name counts as no portfolio, even when reopening the last portfolio is
            ' enabled.
            If PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = "" Then
                frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
            Else
                frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            End If
        Else
            frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
        End If
        frmMain.Cursor = Cursors.Default
        valorebarra = 0
        frmMain.pbar1.Value = 0

    End Sub

    Public Sub SQLDeletePortafogli()


        On Error Resume Next

        'Cancella Tabelle Portafogli
        'Alimenta la variabile cmdsql con il comando delete SQL
        cmdsql = "DELETE FROM Portafogli "

        'Definisce Recordset
        Dim CMD14 As New OleDbCommand
        With CMD14
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

        ' The saved last portfolio and rnportafoglio are cleared so nothing points to a deleted
        ' row. Because of On Error Resume Next, they are cleared even if the DELETE failed.
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
        rnportafoglio = 0
        frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

    End Sub

    Public Sub SQLDeleteOperazioni(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle Operazioni
        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM Operazioni "
        Else
            ' %n inserts the number without quotes. cmdsql is a shared global, so it is
            ' overwritten on every call.
            cmdsql = "DELETE FROM Operazioni WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD6 As New OleDbCommand
        With CMD6
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteTitoliPortafoglio(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle Titoli Portafoglio
        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM TitoliPortafoglio "
        Else
            cmdsql = "DELETE FROM TitoliPortafoglio WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD9 As New OleDbCommand
        With CMD9
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteTitoli(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle Titoli

        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM Titoli "
        Else
            ' In Titoli the key column is RN. The related tables use RNTitolo instead.
            cmdsql = "DELETE FROM Titoli WHERE RN=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD20 As New OleDbCommand
        With CMD20
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteValori(ByVal titolorn As Long, ByVal data1 As Date, ByVal data2 As Date)

        On Error Resume Next
        'Cancella Tabelle Valori

        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            ' #12:00:00 AM# is the default Date value. Passing it means no date filter, and data2
            ' is then ignored.
            If data1 = #12:00:00 AM# Then
                cmdsql = "DELETE FROM Valori "
            Else
                ' When both dates are equal, only that day is deleted. Otherwise both ends of the
                ' range are included.
                If data1 = data2 Then
                    cmdsql = "DELETE FROM Valori WHERE Data=%d "
                    SetParSQL(cmdsql, CStr(data1))
                Else
                    cmdsql = "DELETE FROM Valori WHERE Data>=%d AND Data<=%d "
                    SetParSQL(cmdsql, CStr(data1), CStr(data2))
                End If
            End If
        Else
            If data1 = #12:00:00 AM# Then
                cmdsql = "DELETE FROM Valori WHERE RNTitolo=%n "
                SetParSQL(cmdsql, CStr(titolorn))
            Else
                If data1 = data2 Then
                    cmdsql = "DELETE FROM Valori WHERE RNTitolo=%n AND Data=%d "
                    SetParSQL(cmdsql, CStr(titolorn), CStr(data1))
                Else
                    cmdsql = "DELETE FROM Valori WHERE RNTitolo=%n AND Data>=%d AND Data<=%d "
                    SetParSQL(cmdsql, CStr(titolorn), CStr(data1), CStr(data2))
                End If
            End If
        End If

        'Definisce Recordset
        Dim CMD21 As New OleDbCommand
        With CMD21
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteDatiGenetico(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle DatiGenetico
        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM DatiGenetico "
        Else
            cmdsql = "DELETE FROM DatiGenetico WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD22 As New OleDbCommand
        With CMD22
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteElementiGrafici(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle ElementiGrafici
        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM ElementiGrafici "
        Else
            cmdsql = "DELETE FROM ElementiGrafici WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD23 As New OleDbCommand
        With CMD23
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteSLeTP(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle SLeTP
        'Alimenta la variabile cmdsql con il comando delete SQL
        If titolorn = 0 Then
            cmdsql = "DELETE FROM SLeTP "
        Else
            cmdsql = "DELETE FROM SLeTP WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD24 As New OleDbCommand
        With CMD24
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub SQLDeleteAlarm(ByVal titolorn As Long)

        On Error Resume Next
        'Cancella Tabelle Alarm
        'Alimenta la variabile cmdsql con il comando delete SQL

        If titolorn = 0 Then
            cmdsql = "DELETE FROM Allarmi "
        Else
            cmdsql = "DELETE FROM Allarmi WHERE RNTitolo=%n "
            SetParSQL(cmdsql, CStr(titolorn))
        End If

        'Definisce Recordset
        Dim CMD10 As New OleDbCommand
        With CMD10
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub ValBarraAvanzamento(ByVal valagg As Single)

        On Error Resume Next
        ' Increments add up across calls. For example, 40 calls with 2.5 reach 100. Anything above
        ' 100 is held at 100, since a larger Value would be rejected by the ProgressBar.
        valorebarra = valorebarra + valagg
        If valorebarra <= 100 Then
            frmMain.pbar1.Value = valorebarra
        Else
            frmMain.pbar1.Value = 100
        End If
        ' DoEvents lets the form repaint during long loops. It also processes clicks and keys from
        ' the user while the job is still running.
        Application.DoEvents()
    End Sub

    Public Function ClearNPC(ByVal sdato As String)

        On Error Resume Next

        Dim tdato As String
        Dim c As Char
        Dim i As Integer
        tdato = ""
        For i = 1 To Len(sdato)
            c = Mid(sdato, i, 1)
            ' Only printable ASCII from 32 to 126 is kept. Tabs, line breaks and accented letters
            ' each become one space, so the length stays the same.
            If Asc(c) > 31 And Asc(c) < 127 Then
                tdato = tdato & c
            Else
                tdato = tdato & " "
            End If
        Next i

        ' The function has no declared type, so it returns Object.
        Return CObj(tdato)

    End Function

    Public Function ClearPercent(ByVal sdato As String)

        On Error Resume Next

        Dim tdato As String
        Dim c As Char
        Dim i As Integer
        tdato = ""
        For i = 1 To Len(sdato)
            c = Mid(sdato, i, 1)
            ' Each character is replaced by exactly one character, so the length is kept. Because
            ' % and \ are removed, the text cannot later be read as a SetParSQL placeholder or a
            ' \ddd escape.
            If CStr(c) = "%" Then
                tdato = tdato + "+"
            Else
                If CStr(c) = "?" Then
                    tdato = tdato + "!"
                Else
                    If CStr(c) = "\" Then
                        tdato = tdato + "_"
                    Else
                        If CStr(c) = "/" Then
                            tdato = tdato + "-"
                        Else
                            If CStr(c) = "|" Then
                                tdato = tdato + " "
                            Else
                                If CStr(c) = Chr(9) Then
                                    tdato = tdato + " "
                                Else
                                    ' Single and double quotes both become ^, so the result
                                    ' carries no quotes into SQL text or delimited fields.
                                    If CStr(c) = "'" Then
                                        tdato = tdato + "^"
                                    Else
                                        If CStr(c) = Chr(34) Then
                                            tdato = tdato + "^"
                                        Else
                                            tdato = tdato + CStr(c)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next i

        Return CObj(tdato)

    End Function

    ''' <summary>
    ''' Mono leaves its MDI window manager on a form's events after MdiParent = Nothing, where it
    ''' fails on each move, show or close of the undocked window: it is taken off before undocking.
    ''' On .NET nothing matches and nothing is removed.
    ''' </summary>
    Public Sub SganciaMdi(ByVal f As Form)
        Dim eventi As System.ComponentModel.EventHandlerList = CType(GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f, Nothing), System.ComponentModel.EventHandlerList)
        For Each t As Type In {GetType(Control), GetType(Form)}
            For Each k As Reflection.FieldInfo In t.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
                Dim h As [Delegate] = If(k.FieldType Is GetType(Object), eventi(k.GetValue(Nothing)), Nothing)
                If h Is Nothing Then Continue For
                For Each d As [Delegate] In h.GetInvocationList()
                    If d.Target IsNot Nothing AndAlso d.Target.GetType().Name = "MdiWindowManager" Then eventi.RemoveHandler(k.GetValue(Nothing), d)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Mono's DataGridView bound to a DataTable adds empty rows when its new-row line is entered and
    ''' fails when the user types in it. Under Mono the grid's own line is turned off and a pending
    ''' row of the table's view stands in for it: the first key typed in it (or a box ticked) puts it
    ''' in the table and a new line follows, as on .NET; a line only entered, which the grid puts in
    ''' the table when it is left, is taken out again. Called before the grid is bound; on .NET it
    ''' does nothing.
    ''' </summary>
    Public Sub RigaNuovaMono(ByVal g As DataGridView)
        ' a grid already served (a form shown again) has its line off
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Not g.AllowUserToAddRows Then Exit Sub
        g.AllowUserToAddRows = False
        Dim v As DataView = Nothing
        Dim nuova As DataRowView = Nothing
        Dim occupato As Boolean
        Dim sistema As Action = Sub()
                                    If v Is Nothing OrElse occupato Then Exit Sub
                                    occupato = True
                                    Try
                                        ' the grid adds a row of its own for a pending row that enters the table
                                        Do While g.Rows.Count > v.Count
                                            g.Rows.RemoveAt(g.Rows.Count - 1)
                                        Loop
                                        If nuova IsNot Nothing AndAlso Not nuova.IsNew Then
                                            If CType(v, IList).IndexOf(nuova) = g.CurrentCellAddress.Y Then Exit Sub
                                            If nuova.Row.RowState = DataRowState.Added Then nuova.Row.Delete()
                                            nuova = Nothing
                                        End If
                                        If nuova Is Nothing Then nuova = v.AddNew()
                                    Finally
                                        occupato = False
                                    End Try
                                End Sub
        AddHandler g.DataSourceChanged, Sub()
                                            v = If(TypeOf g.DataSource Is DataTable, CType(g.DataSource, DataTable).DefaultView, Nothing)
                                            nuova = Nothing
                                            sistema()
                                        End Sub
        ' the user types in the line, or changes a cell without an editing box (a check box)
        Dim scritta As Action = Sub()
                                    If nuova IsNot Nothing AndAlso nuova.IsNew AndAlso g.IsCurrentCellInEditMode AndAlso g.CurrentCellAddress.Y = CType(v, IList).IndexOf(nuova) Then
                                        nuova.EndEdit()
                                        nuova = Nothing
                                        sistema()
                                    End If
                                End Sub
        Dim tasto As KeyPressEventHandler = Sub(s As Object, e As KeyPressEventArgs) scritta()
        AddHandler g.EditingControlShowing, Sub(s As Object, e As DataGridViewEditingControlShowingEventArgs)
                                                RemoveHandler e.Control.KeyPress, tasto
                                                AddHandler e.Control.KeyPress, tasto
                                            End Sub
        AddHandler g.CellValueChanged, Sub(s As Object, e As DataGridViewCellEventArgs)
                                           If e.ColumnIndex = g.CurrentCellAddress.X Then scritta()
                                       End Sub
        AddHandler g.CurrentCellChanged, Sub() sistema()
    End Sub

    ''' <summary>
    ''' The index of the grid row bound to a row of its table, whatever order the grid is sorted in;
    ''' -1 when no row shows it.
    ''' </summary>
    Public Function IndiceRigaGriglia(ByVal g As DataGridView, ByVal riga As DataRow) As Integer
        For Each r As DataGridViewRow In g.Rows
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row Is riga Then Return r.Index
        Next
        Return -1
    End Function

End Module
