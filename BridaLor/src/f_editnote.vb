''' <summary>
''' Lets the user edit the short-term and long-term operativity labels and free-text notes of one
''' Titoli row, the one whose RN equals rntitolo. On load, two combos get fixed label lists, two
''' more get every note already stored in the table, and the current row values fill the editors.
''' Picking a stored note copies it into the matching note text box, so earlier notes can be reused.
''' OK writes all four fields back through one UPDATE on the shared connection DBConnessione2 and
''' closes the form, while Cancel closes without writing. rntitolo and the connection must be set
''' before the form is shown.
''' </summary>
Public Class f_editnote

    Private Sub f_editnote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Operatività Breve
        ':::::::::::::::::::
        c_note1.Items.Add("Fuori")
        c_note1.Items.Add("Fuori (Attenzione)")
        c_note1.Items.Add("Fuori (Neutri)")
        c_note1.Items.Add("Attenzione")
        c_note1.Items.Add("Attenzione (Fuori)")
        c_note1.Items.Add("Attenzione (Entrare)")
        c_note1.Items.Add("Attenzione (Mantenere)")
        c_note1.Items.Add("Attenzione (Neutri)")
        c_note1.Items.Add("Attenzione (Uscire)")
        c_note1.Items.Add("Entrare")
        c_note1.Items.Add("Entrare (Attenzione)")
        c_note1.Items.Add("Mantenere")
        c_note1.Items.Add("Mantenere (Attenzione)")
        c_note1.Items.Add("Accumulare")
        c_note1.Items.Add("Neutri")
        c_note1.Items.Add("Uscire")
        c_note1.Items.Add("Uscire (Attenzione)")
        ' The blank entry lets the user pick no label at all.
        c_note1.Items.Add(" ")
        ' Operatività Lungo
        c_note2.Items.Add("Fuori")
        c_note2.Items.Add("Fuori (Attenzione)")
        c_note2.Items.Add("Attenzione")
        c_note2.Items.Add("Attenzione (Entrare)")
        c_note2.Items.Add("Entrare")
        c_note2.Items.Add("Mantenere")
        c_note2.Items.Add("Mantenere (Attenzione)")
        c_note2.Items.Add("Accumulare")
        c_note2.Items.Add("Neutri")
        c_note2.Items.Add("Attenzione (Uscire)")
        c_note2.Items.Add("Uscire")
        ' The long-term list is shorter than the short-term one and uses a different order, so the
        ' two lists must be edited separately.
        c_note2.Items.Add(" ")
        Dim cmdSQL3 As OleDb.OleDbCommand
        Dim DAd As OleDb.OleDbDataAdapter
        Dim Ds As DataSet
        Dim Rec As DataRow

        ' Riempio ComboBox Operatività Breve
        cmdSQL3 = New OleDb.OleDbCommand
        With cmdSQL3
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' GROUP BY with ORDER BY returns each distinct stored short note once, sorted, so
            ' ct_note1 offers earlier notes as reusable choices.
            .CommandText = "SELECT Titoli.NoteBreve " & _
                           "FROM Titoli " & _
                           "GROUP BY Titoli.NoteBreve ORDER BY Titoli.NoteBreve "
        End With
        DAd = New OleDb.OleDbDataAdapter
        DAd.SelectCommand = cmdSQL3
        Ds = New DataSet
        DAd.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Rec In Ds.Tables(0).Rows
                ' Values are trimmed after grouping, so two stored notes that differ only in
                ' surrounding spaces show up as separate, identical-looking items.
                ct_note1.Items.Add(Trim(ChkDBNull(Rec("NoteBreve"))))
            Next
        End If
        Ds = Nothing : DAd = Nothing : cmdSQL3 = Nothing

        ' Riempio ComboBox Operatività Lungo
        cmdSQL3 = New OleDb.OleDbCommand
        With cmdSQL3
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titoli.NoteLungo " & _
                           "FROM Titoli " & _
                           "GROUP BY Titoli.NoteLungo ORDER BY Titoli.NoteLungo "
        End With
        DAd = New OleDb.OleDbDataAdapter
        DAd.SelectCommand = cmdSQL3
        Ds = New DataSet
        DAd.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Rec In Ds.Tables(0).Rows
                ct_note2.Items.Add(Trim(ChkDBNull(Rec("NoteLungo"))))
            Next
        End If
        Ds = Nothing : DAd = Nothing : cmdSQL3 = Nothing

        cmdSQL3 = New OleDb.OleDbCommand
        With cmdSQL3
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' SetParSQL is given this text with its %n placeholder and rntitolo, and the cmdSQL
            ' text it leaves is what becomes the command text.
            cmdSQL = "SELECT * FROM Titoli " & _
                     "WHERE RN=%n "
            SetParSQL(cmdSQL, rntitolo)                      ' Set Parametri
            .CommandText = cmdSQL
        End With
        DAd = New OleDb.OleDbDataAdapter
        DAd.SelectCommand = cmdSQL3
        Ds = New DataSet
        DAd.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            ' If several rows share this RN, the editors end up holding the last row's values; if
            ' none match, the editors keep what they had.
            For Each Rec In Ds.Tables(0).Rows
                c_note1.Text = Trim(ChkDBNull(Rec("OperativitaBreve")))
                t_note1.Text = Trim(ChkDBNull(Rec("NoteBreve")))
                c_note2.Text = Trim(ChkDBNull(Rec("OperativitaLungo")))
                t_note2.Text = Trim(ChkDBNull(Rec("NoteLungo")))
            Next
        End If
        Ds = Nothing : DAd = Nothing : cmdSQL3 = Nothing


    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim cmdSQL3 As OleDb.OleDbCommand
        ' Aggiorno el
        cmdSQL = "UPDATE Titoli SET OperativitaBreve=%s, NoteBreve=%s, OperativitaLungo=%s, NoteLungo=%s "
        cmdSQL = cmdSQL & "WHERE RN=%n "
        SetParSQL(cmdSQL, CheckBlank(c_note1.Text), CheckBlank(t_note1.Text), CheckBlank(c_note2.Text), CheckBlank(t_note2.Text), rntitolo)
        cmdSQL3 = New OleDb.OleDbCommand
        With cmdSQL3
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdSQL
            ' Unlike DataAdapter.Fill, ExecuteNonQuery does not open the connection by itself, so
            ' DBConnessione2 must already be open here.
            .ExecuteNonQuery()
        End With
        cmdSQL3 = Nothing

        ' The form closes only after the update has run; if the update throws, the form stays
        ' open.
        Me.Close()
    End Sub

    Private Sub ct_note1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_note1.SelectedIndexChanged
        ' Replaces whatever the user had typed in t_note1 with the chosen stored note.
        t_note1.Text = ct_note1.Text
    End Sub

    Private Sub ct_note2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_note2.SelectedIndexChanged
        t_note2.Text = ct_note2.Text
    End Sub
End Class
