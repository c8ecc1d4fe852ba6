' Runs one of two batch edits on the Valori price table over DBConnessione2: it either stores the
' percentage change of each close from the previous close of the same title, or divides or
' multiplies all four prices by a factor typed by the user. Each pass builds a SELECT that can be
' narrowed by a date range and by a title picked in f_scegli. It loads the rows into a DataSet
' ordered by title and date, edits them in memory and writes them back through an OleDbDataAdapter
' that finds each record by RN. The radio-button handlers enable only the inputs the chosen
' options use.
Imports System.Data.OleDb

Public Class f_split

    Private Sub f_split_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at the current date and time; they are read only when the period
        ' filter is chosen.
        DTPicker1.Value = Now()
        DTPicker2.Value = Now()
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Close()
    End Sub

    Private Sub eseguicancellazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eseguicancellazione.Click
        ' With On Error Resume Next, a failing statement is skipped, so the cursor restore at the
        ' end is still reached; an empty price stays empty. A read or write of the database that
        ' fails is shown after the adapter update.
        On Error Resume Next
        Dim daValori As OleDbDataAdapter
        Dim cmd As OleDbCommand
        Dim dsValori As DataSet
        Dim dRow As DataRow
        Dim par2 As OleDbParameter
        Dim Partecipa As Single
        Dim DivMoltip As Single
        Dim IDTit As Long
        Dim ID As Long
        Dim Lett As String = ""
        Dim Filtro(1) As String

        ' An empty, non-numeric or zero value would turn every selected price into infinity or 0.
        If r_split.Checked = True And Val(t_valore.Text) = 0 Then
            MsgBox("Valore non valido !!!   Digitare un Valore diverso da zero ...", MsgBoxStyle.Exclamation, PGLABEL)
            Exit Sub
        End If

        ' A result of 0 ends the click before the title dialog or any database work.
        If SeiSicuroNo("Vuoi veramente proseguire l'elaborazione con le opzioni selezionate ?") = 0 Then
            Exit Sub
        End If

        If r_titolo.Checked = True Then
            ' rntitolo is shared with f_scegli: it is zeroed before the dialog, so a value still 0
            ' afterwards means no title was picked and the click ends.
            rntitolo = 0
            f_scegli.ShowDialog()
            If rntitolo = 0 Then Exit Sub
            ID = rntitolo
        Else
            ID = 0
        End If

        ' CursorOff is paired with the CursorOn at the end of the method.
        CursorOff("Elaborazioni sul DataBase di Miroto in corso ...")
        Cursor.Current = Cursors.WaitCursor()

        If r_differenze.Checked = True Then
            'calcola la differenza percentuale
            cmdsql = "SELECT RNTitolo, Data, Chiusura, Differenza, RN FROM Valori WHERE Chiusura>=0 "
            ' Chiusura>=0 keeps rows with a negative or NULL close out of both the calculation and
            ' the update. Each filter goes into Lett with its %d or %n markers, is passed to
            ' SetParSQL together with the Filtro values, and is then appended to cmdsql as an
            ' extra AND clause.
            If r_periodo.Checked = True Then
                Lett = "AND Data>=%d AND Data<=%d "
                ReDim Filtro(1)
                Filtro(0) = DTPicker1.Value
                Filtro(1) = DTPicker2.Value
                SetParSQL(Lett, Filtro)
                cmdsql = cmdsql & Lett
            End If
            If r_titolo.Checked = True Then
                Lett = "AND RNTitolo=%n "
                ReDim Filtro(0)
                Filtro(0) = ID
                SetParSQL(Lett, Filtro)
                cmdsql = cmdsql & Lett
            End If
            ' Ordering by title and then by date lets the loop below compare each close with the
            ' previous close of the same title.
            cmdsql = cmdsql & "ORDER BY RNTitolo, Data "
            daValori = New OleDbDataAdapter(cmdsql, DBConnessione2)

            'genera i comandi x update
            daValori.UpdateCommand = New OleDbCommand("UPDATE Valori SET Differenza = @Differenza WHERE RN = @RN", DBConnessione2)
            ' OleDb binds parameters by position, not by name, so the order of the Add calls must
            ' follow the order of the placeholders in the UPDATE text.
            daValori.UpdateCommand.Parameters.Add("@Differenza", OleDbType.Single, 32, "Differenza")
            daValori.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")
            par2 = daValori.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
            par2.SourceColumn = "RN"
            par2.SourceVersion = DataRowVersion.Original
            dsValori = New DataSet
            daValori.Fill(dsValori, "Valori")

            If dsValori.Tables(0).Rows.Count > 0 Then
                IDTit = 0
                Partecipa = 0
                DivMoltip = 0
                Partecipa = 0

                ' Each row adds 90/count to the progress bar, so the loop adds 90 in all and the
                ' call after the update adds the last 10.
                For Each dRow In dsValori.Tables(0).Rows()
                    'aggiorna la barra di avanzamento
                    ValBarraAvanzamento(90.0 / dsValori.Tables(0).Rows.Count)
                    ' Partecipa holds the previous close of the same title. A new RNTitolo resets
                    ' it, so the first row of each title gets 0. Example: closes of 10 and then 12
                    ' give ((12 / 10) - 1) * 100 = 20 on the second row. A zero close on either
                    ' side stores 0.
                    If dRow(0) <> IDTit Then
                        Partecipa = 0
                        IDTit = dRow(0)
                    End If
                    DivMoltip = dRow(2)
                    If Partecipa <> 0 And DivMoltip <> 0 Then
                        Partecipa = ((DivMoltip / Partecipa) - 1) * 100
                    Else
                        Partecipa = 0
                    End If
                    dRow(3) = Partecipa
                    Partecipa = dRow(2)
                Next
            End If

            'aggiornamento con metodo automatic della class Adapter
            Err.Clear()
            ' Update sends the UPDATE command for each row the loop changed, and the original RN
            ' value selects the record.
            daValori.Update(dsValori, "Valori")
            If Err.Number <> 0 Then MsgBox("Errore durante le Elaborazioni sul DataBase di Miroto: " & Err.Description, MsgBoxStyle.Critical, PGLABEL)
            dsValori = Nothing
            daValori = Nothing
            cmd = Nothing

            'aggiorna la barra di avanzamento
            ValBarraAvanzamento(10)
        End If

        If r_split.Checked = True Then
            'esegue la moltiplicazione o la divisione x il valore indicato
            If r_moltiplica.Checked = True Then
                ' Every price is divided by DivMoltip, so multiplying uses its reciprocal.
                ' Example: a value of 2 turns a close of 100 into 50 when dividing; when
                ' multiplying, DivMoltip is 0.5 and 100 / 0.5 gives 200.
                DivMoltip = 1 / Val(t_valore.Text)
            Else
                DivMoltip = Val(t_valore.Text)
            End If

            ' Uses the same filters and ordering as the difference pass, but also reads the
            ' opening, low and high prices so that all four can be rescaled.
            cmdsql = "SELECT RNTitolo, Data, Chiusura, Apertura, Minimo, Massimo, RN FROM Valori WHERE Chiusura>=0 "
            If r_periodo.Checked = True Then
                Lett = "AND Data>=%d AND Data<=%d "
                ReDim Filtro(1)
                Filtro(0) = DTPicker1.Value
                Filtro(1) = DTPicker2.Value
                SetParSQL(Lett, Filtro)
                cmdsql = cmdsql & Lett
            End If
            If r_titolo.Checked = True Then
                Lett = "AND RNTitolo=%n "
                ReDim Filtro(0)
                Filtro(0) = ID
                SetParSQL(Lett, Filtro)
                cmdsql = cmdsql & Lett
            End If
            cmdsql = cmdsql & "ORDER BY RNTitolo, Data "
            daValori = New OleDbDataAdapter(cmdsql, DBConnessione2)

            'genera i comandi x update
            daValori.UpdateCommand = New OleDbCommand("UPDATE Valori SET Chiusura = @Chiusura, Apertura = @Apertura, Minimo = @Minimo, Massimo = @Massimo WHERE RN = @RN", DBConnessione2)
            daValori.UpdateCommand.Parameters.Add("@Chiusura", OleDbType.Single, 32, "Chiusura")
            daValori.UpdateCommand.Parameters.Add("@Apertura", OleDbType.Single, 32, "Apertura")
            daValori.UpdateCommand.Parameters.Add("@Minimo", OleDbType.Single, 32, "Minimo")
            daValori.UpdateCommand.Parameters.Add("@Massimo", OleDbType.Single, 32, "Massimo")
            daValori.UpdateCommand.Parameters.Add("@RN", OleDbType.Integer, 32, "RN")
            par2 = daValori.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
            par2.SourceColumn = "RN"
            par2.SourceVersion = DataRowVersion.Original
            dsValori = New DataSet
            daValori.Fill(dsValori, "Valori")

            If dsValori.Tables(0).Rows.Count > 0 Then
                For Each dRow In dsValori.Tables(0).Rows()
                    'aggiorna la barra di avanzamento
                    ValBarraAvanzamento(90.0 / dsValori.Tables(0).Rows.Count)
                    ' Chiusura, Apertura, Minimo and Massimo are divided in place. They are
                    ' written back through Single parameters, so the results carry single
                    ' precision.
                    dRow(2) = dRow(2) / DivMoltip
                    dRow(3) = dRow(3) / DivMoltip
                    dRow(4) = dRow(4) / DivMoltip
                    dRow(5) = dRow(5) / DivMoltip
                Next
            End If

            'aggiornamento con metodo automatic della class Adapter
            Err.Clear()
            ' Only the rescaled rows are sent, and each one is matched by its RN.
            daValori.Update(dsValori, "Valori")
            If Err.Number <> 0 Then MsgBox("Errore durante le Elaborazioni sul DataBase di Miroto: " & Err.Description, MsgBoxStyle.Critical, PGLABEL)
            dsValori = Nothing
            daValori = Nothing
            cmd = Nothing

            'aggiorna la barra di avanzamento
            ValBarraAvanzamento(10)
        End If

        ' Restores the normal cursor that was replaced by the wait cursor before the database
        ' work.
        Cursor.Current = Cursors.Default()
        CursorOn()

    End Sub

    Private Sub r_differenze_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_differenze.CheckedChanged
        ' Panel4 is disabled while the difference option is chosen. r_split_CheckedChanged applies
        ' the opposite rule, so the two handlers keep Panel4 enabled only for a split.
        If r_differenze.Checked = True Then
            Panel4.Enabled = False
        Else
            Panel4.Enabled = True
        End If
    End Sub

    Private Sub r_split_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_split.CheckedChanged
        If r_split.Checked = True Then
            Panel4.Enabled = True
        Else
            Panel4.Enabled = False
        End If
    End Sub

    Private Sub r_alldata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_alldata.CheckedChanged
        ' The date labels and pickers are disabled when all data is chosen, because the period
        ' filter is then not used.
        If r_alldata.Checked = True Then
            Label2.Enabled = False
            Label3.Enabled = False
            DTPicker1.Enabled = False
            DTPicker2.Enabled = False
        Else
            Label2.Enabled = True
            Label3.Enabled = True
            DTPicker1.Enabled = True
            DTPicker2.Enabled = True
        End If
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        On Error Resume Next
        ' Opens the help page with the system's default handler; On Error Resume Next ignores a
        ' failure to start it.
        System.Diagnostics.Process.Start("https://www.guida-programma.example/guida-online/altre-funzioni-avanzate-di-gestione-dei-dati")
    End Sub
End Class
