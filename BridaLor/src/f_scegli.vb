''' <summary>
''' Lets the user pick one security from the Titoli table, either from a tree, from a name list, by
''' text search over the tree nodes, or by looking it up on a chosen column. MostraTitoli fills the
''' name combo and rebuilds the tree with four roots in a fixed order: current portfolio,
''' trading-flagged securities, own archive and external archive. The folder loaders address those
''' roots by index, so the order of its calls matters. Every route to a choice ends in Ritorno,
''' which saves the keep-tree preference, sets DialogResult OK and hides the form, leaving the
''' record number in rntitolo. Load builds the tree only while fscegli is unset, while Activated
''' restores the label, checkbox and caption each time the hidden instance is shown again.
''' </summary>
Public Class f_scegli

    '#######################################################
    '#######################################################
    '#######################################################
    '
    'FORM PER SELEZIONARE I TITOLI 
    '
    '#######################################################
    '#######################################################
    '#######################################################

    Dim ss1 As String, ss2 As String, ss3 As String, ss4 As String
    ''' <summary>
    ''' v_rn holds the RN of each combo1 entry at the same index and is filled by LoadLista;
    ''' combo1_KeyUp uses it to turn the selected index into a record number.
    ''' </summary>
    Dim rnnum As Long, v_rn() As Long
    ''' <summary>
    ''' Set True while MostraTitoli rebuilds the lists, and tested by combo1_KeyUp and
    ''' cercaticker_Click so that no selection is returned during a reload. It is declared Integer,
    ''' so True is stored as -1 and Not floading is true only when it holds 0.
    ''' </summary>
    Dim floading As Integer
    Dim searchindex As Integer
    ''' <summary>
    ''' Becomes True once CallRecursive has finished a full pass over the tree; trova_Click ignores
    ''' clicks until then, and PrintRecursive stops descending while it is set.
    ''' </summary>
    Dim finericerca As Boolean
    ''' <summary>
    ''' Holds the matches of the last search in depth-first order; it grows in steps of 20 slots, so
    ''' its upper bound is above numsearchele and only the first numsearchele entries are
    ''' meaningful.
    ''' </summary>
    Dim searchlist() As TreeNode
    ''' <summary>
    ''' Number of matches stored in searchlist by the current search; reset to 0 by CallRecursive
    ''' before each walk.
    ''' </summary>
    Dim numsearchele As Integer
    ''' <summary>
    ''' Index into searchlist of the match currently selected; it starts at 0 and trova_Click moves
    ''' it forward, never past the last match.
    ''' </summary>
    Dim cursearchele As Integer

    ' BUTTON 'OK' 
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'SELEZIONE DEL TITOLO CORRENTE  E RITORNO AL CHIAMANTE 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'AZZERA LA VARIABILE GLOBALE 'RNTITOLO' PER IL RITORNO AL CHIAMANTE
        rntitolo = 0
        ' index_node and index_parent are cleared first, so a press with no valid selection leaves
        ' them at zero rather than at the previous choice.
        index_node = 0
        index_parent = 0

        'SELEZIONE DEL NODO CORRENTE E RITORNO AL CHIAMANTE
        If tree.SelectedNode IsNot Nothing AndAlso tree.SelectedNode.IsSelected Then
            ' Only leaves receive a Tag from the loaders, holding the security's RN; root and
            ' folder nodes are given none.
            rntitolo = tree.SelectedNode.Tag

        End If

        'SE IL TITOLO E' VALIDO TORNERA' AL CHIAMANTE CON IL VALORE DELLA VARIABILE GLOBALE 'RNTITOLO' GIA' CARICOTA
        ' CON AL NOMINATIVO/RN DEL TITOLO CORRENTE SELEZIONATO 
        If rntitolo <> 0 Then
            ' The parent index locates the leaf inside its folder or root. For a portfolio leaf,
            ' for example, the parent is root 0 and index_node is the leaf's position in portfolio
            ' order.
            index_parent = tree.SelectedNode.Parent.Index
            index_node = tree.SelectedNode.Index
            ' Ritorno hides the form with DialogResult OK; when no record number was found, the
            ' dialog simply stays open.
            Ritorno()

        End If

    End Sub ' ////////////////////////////////////////////////////////////////

    'BUTTON 'ESCI CON CANCEL' 
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        '' - AZZERA IL VALORE DELLA VARIABILE GLOBALE 'RNTITOLO'
        ''   CHE SARA' UN INDICATORE DI RITORNO AL METTERSI AL FORM CHIAMANTE
        rntitolo = 0
        ' Unlike Ritorno, cancelling does not write the keep-tree checkbox into the preferences,
        ' so a change made to it here is not stored.
        DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hiding rather than closing keeps this instance and its built tree for the next showing.
        Me.Hide()

    End Sub ' ////////////////////////////////////////////////////////////////

    ''' <summary>
    ''' Rebuilds combo1 and the whole tree from the database. Roots are added in the order the
    ''' loaders index them: 0 portfolio, 1 trading-flagged, 2 own archive, 3 external archive.
    ''' Adding another root before them would shift the Nodes(2) and Nodes(3) used below and in the
    ''' folder loaders.
    ''' </summary>
    Public Sub MostraTitoli()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'CARICA L'ALBERO CON DOPPIO LIVELLO (NODI E FOGLIE)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Cursor.Current = Cursors.WaitCursor

        ' LoadLista does not touch the tree; it refills combo1 and rebuilds v_rn so the combo
        ' indexes match the new list.
        LoadLista()
        tree.Nodes.Clear()
        ' Both loaders add their root even when they add no leaves, which keeps the two archive
        ' roots at indexes 2 and 3.
        LoadTreePortafoglio()
        LoadTreeFlagTrading()
        tree.Nodes.Add("m", "Archivio di Miroto", 4)

        'CARICA PER TIPOLOGIA DI TITOLO  (ES. USA GIAPY  PANX)
        Dim tTitoloTipologia As String = ""
        Dim indice2 As Integer = 0

        Dim mDataApp2 As OleDb.OleDbDataAdapter
        Dim mCommand2 As OleDb.OleDbCommand
        mCommand2 = New OleDb.OleDbCommand
        ' With TipoMetastock fixed at 0 by HAVING, the grouping yields one sorted row per distinct
        ' Tipo, and each row becomes a type folder under root 2.
        cmdsql = "SELECT Titoli.Tipo, Titoli.TipoMetastock FROM Titoli GROUP BY Titoli.Tipo, Titoli.TipoMetastock HAVING (((Titoli.TipoMetastock)=0)) ORDER BY Titoli.Tipo, Titoli.TipoMetastock"
        With mCommand2
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        mDataApp2 = New OleDb.OleDbDataAdapter
        mDataApp2.SelectCommand = mCommand2

        Dim mDataSetModulo2 As DataSet
        mDataSetModulo2 = New DataSet
        mDataApp2.Fill(mDataSetModulo2)

        If mDataSetModulo2.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            Dim i As Integer = 0

            For Each mRiga In mDataSetModulo2.Tables(0).Rows
                ' i advances only for non-null types, so it always equals the index of the type
                ' node just added, which LoadTreeFlagFolder receives as nindex. A row with a null
                ' Tipo adds nothing. Example: types AZ and IND give nodes "m0" and "m1" and calls
                ' with nindex 0 and 1.
                If Not IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = mRiga.Item("Tipo")
                    ' Str puts a leading space before a non-negative number, so Trim(Str(0)) is
                    ' "0" and the key becomes "m0".
                    tree.Nodes(2).Nodes.Add("m" & Trim(Str(i)), Trim(mRiga.Item("Tipo")), 4)
                    ' An nfield of 1 makes the leaves under each basket folder show only the
                    ' security name.
                    LoadTreeFlagFolder(i, Trim(mRiga.Item("Tipo")), 1)
                    i = i + 1
                End If
            Next mRiga

        End If

        mDataSetModulo2 = Nothing
        mDataApp2 = Nothing
        mCommand2 = Nothing

        ' The same pass is repeated for rows with a nonzero TipoMetastock, placing type folders
        ' under root 3 with keys starting "s" and filling them through LoadTreeFlagFolderMSNew.
        tree.Nodes.Add("s", "Archivio esterno in formato Metastock", 4)
        tTitoloTipologia = ""
        indice2 = 0

        mCommand2 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.Tipo, Titoli.TipoMetastock FROM Titoli GROUP BY Titoli.Tipo, Titoli.TipoMetastock HAVING (((Titoli.TipoMetastock)<>0)) ORDER BY Titoli.Tipo, Titoli.TipoMetastock"
        With mCommand2
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        mDataApp2 = New OleDb.OleDbDataAdapter
        mDataApp2.SelectCommand = mCommand2

        mDataSetModulo2 = New DataSet
        mDataApp2.Fill(mDataSetModulo2)

        If mDataSetModulo2.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            Dim i As Integer = 0

            For Each mRiga In mDataSetModulo2.Tables(0).Rows
                If Not IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = mRiga.Item("Tipo")
                    tree.Nodes(3).Nodes.Add("s" & Trim(Str(i)), Trim(mRiga.Item("Tipo")), 4)
                    LoadTreeFlagFolderMSNew(i, Trim(mRiga.Item("Tipo")), 1)
                    i = i + 1
                End If
            Next mRiga

        End If

        mDataSetModulo2 = Nothing
        mDataApp2 = Nothing
        mCommand2 = Nothing

        ' The default cursor comes back only after both archive roots have been filled.
        Cursor.Current = Cursors.Default

    End Sub ' ////////////////////////////////////////////////////////////////

    ''' <summary>
    ''' Fills combo1 with every security that has a name, sorted by name and then basket, and
    ''' records each one's RN in v_rn at the matching index.
    ''' </summary>
    Private Sub LoadLista()

        combo1.Items.Clear()

        Dim i As Integer = 0

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titoli.Nome, Titoli.Paniere, Titoli.RN FROM Titoli ORDER BY Titoli.Nome, Titoli.Paniere "
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            ' v_rn gets ten spare slots beyond the row count; only the indexes below the number of
            ' added items are filled.
            ReDim v_rn(mDataSet1.Tables(0).Rows.Count + 10)
            Dim mRiga As DataRow
            For Each mRiga In mDataSet1.Tables(0).Rows
                If Not IsDBNull(mRiga.Item("Nome")) Then
                    ' The name is trimmed, padded with spaces and cut to exactly 60 characters so
                    ' the basket column lines up in the list. For example, "ENI" becomes ENI plus
                    ' 57 spaces, followed by " [" & basket & "]". A null basket shows as "[ ]".
                    ss2 = Mid$(Trim(mRiga.Item("Nome")) & Space(60), 1, 60)
                    If IsDBNull(mRiga.Item("Paniere")) Then
                        ss1 = " "
                    Else
                        ss1 = Trim(mRiga.Item("Paniere"))
                    End If
                    combo1.Items.Add(ss2 & " [" & ss1 & "]")
                    ' i advances with each added item, which keeps v_rn(i) aligned with
                    ' combo1.Items(i); rows with a null Nome are skipped by both.
                    v_rn(i) = mRiga.Item("RN")
                    i = i + 1
                End If
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

        ' Selects the first entry so SelectedIndex is valid after a refill; an empty list leaves
        ' it at -1.
        If combo1.Items.Count > 0 Then combo1.SelectedIndex = 0

    End Sub

    'CARICA L'ALBERO A DOPPIO LIVELLO, PORTAFOGLI, NODI E FOGLIE (PIU' UNA FATTORIALIZZAZIONE PER IL TIPO DI TITOLO)
    Private Sub LoadTreePortafoglio()

        ' Root 0 is added even when no portfolio is open, so the other roots keep their indexes.
        tree.Nodes.Add("p", "Titoli del Portafoglio Corrente", 12)

        ' rnportafoglio is used as a flag: any nonzero value counts as an open portfolio, and zero
        ' skips the query and leaves root 0 empty.
        If rnportafoglio Then

            Dim mDataApp1 As OleDb.OleDbDataAdapter
            Dim mCommand1 As OleDb.OleDbCommand
            mCommand1 = New OleDb.OleDbCommand
            With mCommand1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                ' Joins the portfolio entries to their securities and keeps the portfolio's own NP
                ' order.
                .CommandText = "SELECT TitoliPortafoglio.NP, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RN " & _
                    "FROM Titoli INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo " & _
                    "WHERE (((TitoliPortafoglio.RNPortafoglio)=" & Trim(Str(rnportafoglio)) & ")) " & _
                    "ORDER BY TitoliPortafoglio.NP"
            End With

            mDataApp1 = New OleDb.OleDbDataAdapter
            mDataApp1.SelectCommand = mCommand1

            Dim mDataSet1 As DataSet
            mDataSet1 = New DataSet
            mDataApp1.Fill(mDataSet1)

            If mDataSet1.Tables(0).Rows.Count > 0 Then
                Dim mRiga As DataRow
                Dim flg As Integer
                Dim i As Integer = 0
                For Each mRiga In mDataSet1.Tables(0).Rows
                    ' Icon 6 marks a portfolio security not flagged for trading, and icon 2 one
                    ' that is flagged.
                    If mRiga.Item("FlagTrading") = 0 Then
                        flg = 6
                    Else
                        flg = 2
                    End If
                    If IsDBNull(mRiga.Item("Paniere")) Then
                        ss1 = " "
                    Else
                        ss1 = mRiga.Item("Paniere")
                    End If
                    If IsDBNull(mRiga.Item("Nome")) Then
                        ss2 = " "
                    Else
                        ss2 = mRiga.Item("Nome")
                    End If
                    If IsDBNull(mRiga.Item("Tipo")) Then
                        ss3 = " "
                    Else
                        ss3 = mRiga.Item("Tipo")
                    End If
                    ' The key is "p" plus the RN, so RN 42 gives "p42". The text is basket, name
                    ' and type in brackets, with a single space standing for any null field.
                    tree.Nodes(0).Nodes.Add("p" & Trim(Str(mRiga.Item("RNTitolo"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", flg)
                    ' Every row adds exactly one leaf, so i is the position of the leaf just added
                    ' and the Tag lands on it.
                    tree.Nodes(0).Nodes(i).Tag() = mRiga.Item("RNTitolo")
                    i = i + 1
                Next mRiga
            End If

            mDataSet1 = Nothing
            mDataApp1 = Nothing
            mCommand1 = Nothing

        End If

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A DOPPIO LIVELLO, NODI E FOGLIE, PER LE AZIONI SELEZIONATE PER IL TRADING (PIU' UNA FATTORIALIZZAZIONE PER IL TIPO DI TITOLO)
    Private Sub LoadTreeFlagTrading()

        ' Root 1 is also added unconditionally, even when no security is flagged.
        tree.Nodes.Add("t", "Titoli Selezionati per il Trading", 13)

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' Any nonzero FlagTrading selects a security, and every leaf here uses icon 2.
            .CommandText = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
                "FROM Titoli WHERE Titoli.FlagTrading<>0 " & _
                "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            Dim flg As Integer
            Dim i As Integer = 0

            For Each mRiga In mDataSet1.Tables(0).Rows
                flg = 2
                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If
                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If
                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If
                ' Keys start with "t", so a security that is both in the portfolio and flagged
                ' appears twice, under the distinct keys "p" & RN and "t" & RN.
                tree.Nodes(1).Nodes.Add("t" & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", flg)
                tree.Nodes(1).Nodes(i).Tag() = mRiga.Item("RN")
                i = i + 1
            Next mRiga

        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 2 LIVELLI, NODI PER TIPOLOGIA DI TITOLO E FOGLIE PER I TITOLI RAGGRUPPATI PER TIPO O PANIERE
    'NB.-   SE nfield=1   VISUALIZZA SOLO IL NOME DEL TITOLO
    'NB.-   SE nfield=2   VISUALIZZA IL PANIERE E IL NOME DEL TITOLO
    '
    Private Sub LoadTreeFlagTipo(ByVal nindex As Integer, ByVal strtipo As String, ByVal nfield As Integer)

        ' This flat variant puts each security of the given type as a leaf directly under type
        ' folder nindex of root 2, with no basket level.
        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE(?)" & _
            " AND TipoMetastock=0" & _
            " ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            ' Both sides are uppercased in SQL, so the type matches regardless of case, and a
            ' Nothing strtipo is sent as an empty string. OLE DB binds ? placeholders by position,
            ' so the "@tipo" name is only a label.
            .Parameters.AddWithValue("@tipo", If(strtipo, ""))
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            Dim i As Integer = 0
            For Each mRiga In mDataSet1.Tables(0).Rows
                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If
                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If
                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If
                ' nfield picks the leaf text: 1 gives the name only, 2 the basket and name, and 3
                ' adds the type in brackets.
                If nfield = 1 Then
                    tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                ElseIf nfield = 2 Then
                    tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                ElseIf nfield = 3 Then
                    tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                End If
                ' Leaves are added in row order, so i indexes the leaf just added.
                tree.Nodes(2).Nodes(nindex).Nodes(i).Tag() = mRiga.Item("RN")
                i = i + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 3 LIVELLI, NODI PER TIPOLOGIA DI TITOLO E SOTTO NODI PER PANIERE, E FOGLIE PER I TITOLI RAGGRUPPATI PER TIPO O PANIERE
    'NB.-   SE nfield=1   VISUALIZZA SOLO IL NOME DEL TITOLO
    'NB.-   SE nfield=2   VISUALIZZA IL PANIERE E IL NOME DEL TITOLO
    '
    Private Sub LoadTreeFlagFolder(ByVal nindex As Integer, ByVal strtipo As String, ByVal nfield As Integer)

        ' ts1 remembers the trimmed basket of the folder currently being filled, and n_par counts
        ' the folders opened so far.
        Dim ts1 As String = ""
        Dim ts2 As String = ""
        Dim n_par As Integer = 0
        Dim indice2 As Integer = 0
        Dim indice3 As Integer = 0

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=? AND TipoMetastock=0 " & _
            "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            ' Here the parameter is uppercased in .NET before binding and only the column is
            ' uppercased in SQL, which gives the same case-insensitive match as in
            ' LoadTreeFlagTipo.
            .Parameters.AddWithValue("@tipo", UCase(If(strtipo, "")))
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            indice2 = 0
            indice3 = 0
            For Each mRiga In mDataSet1.Tables(0).Rows

                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If

                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If

                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If

                ' Rows arrive sorted by Tipo, Paniere and Nome, so each basket's securities are
                ' contiguous. The first row, and a row whose trimmed basket differs from the
                ' previous one, ignoring case, opens a new folder; otherwise the row joins the last
                ' folder at n_par - 1. For example, baskets A, a, B give folder 0 with two leaves and
                ' folder 1 with one leaf.
                If n_par = 0 Or UCase(ts1) <> UCase(Trim(ss1)) Then
                    ' The folder key is "m" & nindex & n_par, so type 1, folder 0 gives "m10".
                    ' Leaf keys append the RN, so RN 57 in that folder gives "m1057".
                    tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par)), ss1, 4)
                    If nfield = 1 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    ' indice3 is the position of the next leaf in the current folder. It is reset
                    ' to 0 when a folder opens, which tags the folder's first leaf, and is
                    ' incremented after every row.
                    indice3 = 0
                    tree.Nodes(2).Nodes(nindex).Nodes(n_par).Nodes(indice3).Tag() = mRiga.Item("RN")
                    n_par = n_par + 1
                    ts1 = Trim(ss1)
                Else
                    If nfield = 1 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(2).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    ' The row joins the last folder opened, and indice3 has counted the leaves
                    ' already in it, so it indexes the leaf just added. For example, the third row
                    ' of a folder tags Nodes(2).
                    tree.Nodes(2).Nodes(nindex).Nodes(n_par - 1).Nodes(indice3).Tag() = mRiga.Item("RN")
                End If
                indice2 = indice2 + 1
                indice3 = indice3 + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 3 LIVELLI, NODI PER TIPOLOGIA DI TITOLO E SOTTO NODI PER PANIERE, E FOGLIE PER I TITOLI RAGGRUPPATI PER TIPO O PANIERE
    'NB.-   SE nfield=1   VISUALIZZA SOLO IL NOME DEL TITOLO
    'NB.-   SE nfield=2   VISUALIZZA IL PANIERE E IL NOME DEL TITOLO
    '
    Private Sub LoadTreeFlagFolderMSNew(ByVal nindex As Integer, ByVal strtipo As String, ByVal nfield As Integer)

        ' Uses the same algorithm as LoadTreeFlagFolder for the external archive: rows with a
        ' nonzero TipoMetastock, with folders and leaves under root 3 and keys starting with "s".
        Dim ts1 As String = ""
        Dim ts2 As String = ""
        Dim n_par As Integer = 0
        Dim indice2 As Integer = 0
        Dim indice3 As Integer = 0

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=? AND TipoMetastock<>0 " & _
            "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .Parameters.AddWithValue("@tipo", UCase(If(strtipo, "")))
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            indice2 = 0
            indice3 = 0
            For Each mRiga In mDataSet1.Tables(0).Rows

                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If

                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If

                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If

                ' A new basket folder opens for the first row, or when the basket changes,
                ' ignoring case and surrounding spaces. Consecutive rows with an equal basket
                ' share folder n_par - 1.
                If n_par = 0 Or UCase(ts1) <> UCase(Trim(ss1)) Then
                    tree.Nodes(3).Nodes(nindex).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par)), ss1, 4)
                    If nfield = 1 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    ' indice3 is restarted for each new folder, so it follows the leaf positions
                    ' of the folder being filled.
                    indice3 = 0
                    tree.Nodes(3).Nodes(nindex).Nodes(n_par).Nodes(indice3).Tag() = mRiga.Item("RN")
                    n_par = n_par + 1
                    ts1 = Trim(ss1)
                Else
                    If nfield = 1 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(3).Nodes(nindex).Nodes(n_par - 1).Nodes.Add("s" & Trim(Str(nindex)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    tree.Nodes(3).Nodes(nindex).Nodes(n_par - 1).Nodes(indice3).Tag() = mRiga.Item("RN")
                End If
                indice2 = indice2 + 1
                indice3 = indice3 + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 4 LIVELLI, 1-LIVELLO (NODI PER FONDO, POI 2-LIVELLO (NODI PER TIPOLOGIA DI TITOLO), POI 3-LIVELLO
    '(SOTTO NODI PER PANIERE), E INFINE FOGLIE PER I TITOLI RAGGRUPPATI PER TIPO O PANIERE
    'NB.-   SE nfield=1   VISUALIZZA SOLO IL NOME DEL TITOLO
    'NB.-   SE nfield=2   VISUALIZZA IL PANIERE E IL NOME DEL TITOLO
    '
    Private Sub LoadTreeFlagFundFolder(ByVal nindex1 As Integer, ByVal nindex2 As Integer, ByVal strtipo As String, ByVal nfield As Integer)

        ' Adds one more level than LoadTreeFlagFolder: basket folders go under node nindex2 of
        ' type node nindex1 in root 2, and the keys concatenate both indexes and the folder
        ' number.
        Dim ts1 As String = ""
        Dim ts2 As String = ""
        Dim n_par As Integer = 0
        Dim indice2 As Integer = 0
        Dim indice3 As Integer = 0

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE(?)" & _
            " AND TipoMetastock=0" & _
            " ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            ' The type is compared with UCASE on both sides, so case does not matter, and Nothing
            ' is sent as an empty string.
            .Parameters.AddWithValue("@tipo", If(strtipo, ""))
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            indice2 = 0
            indice3 = 0
            For Each mRiga In mDataSet1.Tables(0).Rows

                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If

                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If

                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If

                ' A folder opens when the trimmed basket differs from ts1, ignoring case. ts1
                ' starts empty, so the first row with a non-blank basket opens folder 0.
                If UCase(ts1) <> UCase(Trim(ss1)) Then
                    ' As an example, nindex1 0, nindex2 2 and folder 1 give the folder key "m021",
                    ' and RN 8 inside it gives the leaf key "m0218".
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par)), ss1, 4)
                    If nfield = 1 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    ' indice3 restarts at 0 for each folder, so the Tag is set on the first leaf
                    ' just added and later rows follow it by position.
                    indice3 = 0
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par).Nodes(indice3).Tag() = mRiga.Item("RN")
                    n_par = n_par + 1
                    ts1 = Trim(ss1)
                Else
                    If nfield = 1 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    ElseIf nfield = 2 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2, 8)
                    ElseIf nfield = 3 Then
                        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                    End If
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(n_par - 1).Nodes(indice3).Tag() = mRiga.Item("RN")
                End If
                indice2 = indice2 + 1
                indice3 = indice3 + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 3 LIVELLI, NODI PER TIPOLOGIA DI TITOLO E SOTTO NODI PER PANIERE, E FOGLIE PER I TITOLI RAGGRUPPATI IN ORDINE ALFABETICO
    'NB.-   SE nfield=1   VISUALIZZA SOLO IL NOME DEL TITOLO
    'NB.-   SE nfield=2   VISUALIZZA IL PANIERE E IL NOME DEL TITOLO
    '
    Private Sub LoadTreeAlfabetFolder(ByVal nindex1 As Integer, ByVal nindex2 As Integer, ByVal strtipo As String, ByVal nfield As Integer)

        ' Sorting by name only places leaves straight under node nindex2 of node nindex1, in
        ' alphabetical order, with no basket folders; i is the index of each new leaf.
        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE(?)" & _
            " AND TipoMetastock=0" & _
            " ORDER BY Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .Parameters.AddWithValue("@tipo", If(strtipo, ""))
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            Dim i As Integer = 0
            For Each mRiga In mDataSet1.Tables(0).Rows
                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If
                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If
                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If
                If nfield = 1 Then
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                ElseIf nfield = 2 Then
                    ' With nfield 2 this loader shows the name first and the basket in brackets,
                    ' the reverse of the other loaders.
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(mRiga.Item("RN"))), ss2 & "    (" & ss1 & ")", 8)
                ElseIf nfield = 3 Then
                    tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(mRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
                End If
                tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(i).Tag() = mRiga.Item("RN")
                i = i + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'CARICA L'ALBERO A 2 LIVELLI, NODI PER TIPOLOGIA DI TITOLO E FOGLIE PER I TITOLI DEL FORMATO METASTOCK RAGGRUPPATI PER TIPO O PANIERE
    Private Sub LoadTreeFlagFolderMS()

        ' Builds basket folders directly under root 3 for all rows with a nonzero TipoMetastock,
        ' without type folders; the leaves show only the name.
        Dim ts1 As String = ""
        Dim ts2 As String = ""
        Dim n_par As Integer = 0
        Dim indice2 As Integer = 0
        Dim indice3 As Integer = 0

        Dim mDataApp1 As OleDb.OleDbDataAdapter
        Dim mCommand1 As OleDb.OleDbCommand
        mCommand1 = New OleDb.OleDbCommand
        cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE TipoMetastock<>0 " & _
            "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
        With mCommand1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        mDataApp1 = New OleDb.OleDbDataAdapter
        mDataApp1.SelectCommand = mCommand1

        Dim mDataSet1 As DataSet
        mDataSet1 = New DataSet
        mDataApp1.Fill(mDataSet1)

        If mDataSet1.Tables(0).Rows.Count > 0 Then
            Dim mRiga As DataRow
            indice2 = 0
            indice3 = 0
            For Each mRiga In mDataSet1.Tables(0).Rows

                If IsDBNull(mRiga.Item("Paniere")) Then
                    ss1 = " "
                Else
                    ss1 = mRiga.Item("Paniere")
                End If

                If IsDBNull(mRiga.Item("Nome")) Then
                    ss2 = " "
                Else
                    ss2 = mRiga.Item("Nome")
                End If

                If IsDBNull(mRiga.Item("Tipo")) Then
                    ss3 = " "
                Else
                    ss3 = mRiga.Item("Tipo")
                End If

                ' A new folder opens when the trimmed basket differs from ts1, ignoring case. ts1
                ' starts empty, and equal consecutive baskets share folder n_par - 1.
                If UCase(ts1) <> UCase(Trim(ss1)) Then
                    ' The folder key is "s" & n_par and the leaf key appends the RN, so folder 3
                    ' and RN 12 give "s312".
                    tree.Nodes(3).Nodes.Add("s" & Trim(Str(n_par)), ss1, 4)
                    tree.Nodes(3).Nodes(n_par).Nodes.Add("s" & Trim(Str(n_par)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    indice3 = 0
                    tree.Nodes(3).Nodes(n_par).Nodes(indice3).Tag() = mRiga.Item("RN")
                    n_par = n_par + 1
                    ts1 = Trim(ss1)
                Else
                    tree.Nodes(3).Nodes(n_par - 1).Nodes.Add("s" & Trim(Str(n_par - 1)) & Trim(Str(mRiga.Item("RN"))), ss2, 8)
                    tree.Nodes(3).Nodes(n_par - 1).Nodes(indice3).Tag() = mRiga.Item("RN")
                End If
                indice2 = indice2 + 1
                indice3 = indice3 + 1
            Next mRiga
        End If

        mDataSet1 = Nothing
        mDataApp1 = Nothing
        mCommand1 = Nothing

    End Sub ' ////////////////////////////////////////////////////////////////

    'button cerca
    Private Sub cerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerca.Click
        ' Turning HideSelection off keeps the match highlighted while focus moves on to the trova
        ' button.
        tree.HideSelection = False
        CallRecursive(tree)
    End Sub

    ''' <summary>
    ''' Pre-order walk: a node is tested before its children, so matches are stored in the order
    ''' they appear in the fully expanded tree. The test is a case-insensitive substring match of
    ''' the trimmed search text against the node text. An empty search text makes InStr return 1, so
    ''' every node matches.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode)

        If finericerca Then
            Exit Sub
        End If

        If InStr(UCase(n.Text), UCase(Trim(t_cerca.Text))) > 0 Then

            numsearchele = numsearchele + 1
            ' The array grows by 20 slots when the count passes its upper bound. Example: the 21st
            ' match sees 21 > 20, the array grows to 41 slots, and the match is stored at index
            ' 20.
            If numsearchele > searchlist.GetUpperBound(0) Then
                ReDim Preserve searchlist(searchlist.GetUpperBound(0) + 20)
            End If
            searchlist(numsearchele - 1) = n

        End If

        Dim tn As TreeNode
        For Each tn In n.Nodes
            PrintRecursive(tn)
        Next

    End Sub

    ''' <summary>
    ''' Resets the search state, walks every root, marks the search finished and selects the first
    ''' match. Focus then moves to trova, so a press on it steps to the next match.
    ''' </summary>
    Private Sub CallRecursive(ByVal aTreeView As TreeView)
        finericerca = False
        searchlist = Nothing
        ReDim searchlist(20)
        numsearchele = 0
        cursearchele = 0
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n)
        Next
        finericerca = True
        ' With no match, the current selection is left as it was.
        If numsearchele > 0 Then
            tree.SelectedNode = searchlist(cursearchele)
            tree.Focus()
            trova.Select()
        End If
    End Sub

    Private Sub t_cerca_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_cerca.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box runs the same search as the button; the handler ignores its
            ' arguments, so Nothing is passed.
            Call cerca_Click(Nothing, Nothing)
        End If

    End Sub

    'button trova
    Private Sub trova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trova.Click
        ' Steps to the next match and stops on the last: with three matches, successive clicks
        ' select indexes 1, 2 and 2. A new search starts again from the first match.
        If finericerca Then
            If numsearchele > 0 Then
                If cursearchele < numsearchele - 1 Then
                    cursearchele = cursearchele + 1
                End If
                tree.SelectedNode = searchlist(cursearchele)
                tree.Focus()
                trova.Select()
            End If
        End If
    End Sub

    Private Sub combo1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles combo1.KeyUp
        ' Any error in this handler is skipped by On Error Resume Next.
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then

            ' Keystrokes that arrive while the lists are being rebuilt return nothing.
            If Not floading Then

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'SELEZIONE DEL NODO CORRENTE 'COMBO-VOCE'  E RITORNO AL CHIAMANTE
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                rntitolo = 0

                ' If the typed text matches no item, SelectedIndex is -1 and reading v_rn(-1)
                ' raises an error that is skipped. rntitolo then stays at the 0 set just before,
                ' so nothing is returned.
                rntitolo = v_rn(combo1.SelectedIndex)
                If rntitolo <> 0 Then
                    Call Ritorno()
                End If

            End If

        End If

    End Sub

    Private Sub tree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree.DoubleClick
        ' Errors are skipped by On Error Resume Next, so a missing selection, or a root node with
        ' no Parent, just leaves the values set below unchanged.
        On Error Resume Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'SELEZIONE DEL NODO CORRENTE SULL'ALBERO E RITORNO AL CHIAMANTE
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        rntitolo = 0
        index_parent = 0
        index_node = 0
        ' Only leaves carry a Tag with an RN, so a double click on a root or folder node does not
        ' pick a security.
        If tree.SelectedNode.IsSelected Then
            rntitolo = tree.SelectedNode.Tag()
        End If
        If rntitolo <> 0 Then
            ' Ritorno only hides the form, and the rest of this handler still runs before the
            ' caller resumes, so the index assignments after it record the leaf position just as
            ' the OK button does.
            Call Ritorno()
            index_parent = tree.SelectedNode.Parent.Index
            index_node = tree.SelectedNode.Index
        End If

    End Sub

    ''' <summary>
    ''' The checkbox state is stored as 0 or 1 in PreferenzeGenerali, and Activated reads it back to
    ''' set the checkbox at the next showing. tipsce is reset to 0, so the next showing uses the
    ''' normal caption unless it is set again. Setting DialogResult on a modal form ends ShowDialog,
    ''' and Hide keeps the instance alive.
    ''' </summary>
    Public Sub Ritorno()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'RITORNA AL CHIAMANTE 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        On Error Resume Next
        If ch_noaggalbero.CheckState = CheckState.Unchecked Then
            PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0
        Else
            PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 1
        End If
        tipsce = 0
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub

    Private Sub aggalbero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggalbero.Click
        ' If the reload raises an error, execution resumes after the call, so floading is still
        ' reset to False.
        On Error Resume Next
        floading = True
        ' Sorted stays off so nodes keep query order; the loaders tag leaves by position, which
        ' relies on each node staying where it was added.
        tree.Sorted = False
        Call MostraTitoli()
        floading = False
    End Sub

    ''' <summary>
    ''' Looks up a security on the column named in combo2 (Ticker3 after the first load), matching
    ''' any value that contains the typed text. The text is wrapped in % on both sides. Only the
    ''' first returned row's RN is used, so when several rows match, whichever the database delivers
    ''' first is chosen.
    ''' </summary>
    Private Sub cercaticker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercaticker.Click

        Dim mcont As Long = 0

        Dim mDataApp2 As OleDb.OleDbDataAdapter
        Dim mCommand2 As OleDb.OleDbCommand
        mCommand2 = New OleDb.OleDbCommand
        With mCommand2
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            cmdsql = "SELECT RN FROM Titoli WHERE " & Trim(Me.combo2.Text) & " LIKE ? "
            .CommandText = cmdsql
            .Parameters.AddWithValue("@ticker", "%" & Trim(Me.t_cercaticker.Text) & "%")
        End With
        mDataApp2 = New OleDb.OleDbDataAdapter
        mDataApp2.SelectCommand = mCommand2

        Dim mDataSet2 As DataSet
        mDataSet2 = New DataSet
        mDataApp2.Fill(mDataSet2)

        If mDataSet2.Tables(0).Rows.Count > 0 Then
            ' Item(0) is RN, the only column selected.
            mcont = mDataSet2.Tables(0).Rows(0).Item(0)
            If Not floading Then

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'SELEZIONE DEL NODO CORRENTE 'COMBO-VOCE'  E RITORNO AL CHIAMANTE
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If mcont <> 0 Then
                    rntitolo = mcont
                    Call Ritorno()
                End If

            End If
        Else
            ' When nothing is found, rntitolo is left untouched and focus returns to the ticker
            ' box for another try.
            MsgBox("Titolo o Indice non trovato in Archivio !!!   Ridigitare il Ticker ...", MsgBoxStyle.Critical, PGLABEL)
            t_cercaticker.Focus()
        End If

        mDataSet2 = Nothing
        mDataApp2 = Nothing
        mCommand2 = Nothing

    End Sub

    Private Sub t_cercaticker_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_cercaticker.KeyUp
        ' Enter in the ticker box runs the same lookup as the button.
        If e.KeyCode = Keys.Enter Then Call cercaticker_Click(Nothing, Nothing)
    End Sub

    Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click
        'VISUALIZZA LA FORM DI SELEZIONE DEL PORTAFOGLIO OPERATIVO CORRENTE 
        Dim f_openport As New f_openport
        ' TopMost keeps the portfolio dialog above this form. Once it closes, the label and the
        ' tree are rebuilt, because the open portfolio may have changed and root 0 depends on it.
        f_openport.TopMost = True
        f_openport.ShowDialog()
        If rnportafoglio Then
            l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        Else
            l_nomep.Text = ""
        End If
        floading = True
        tree.Sorted = False
        Call MostraTitoli()
        floading = False
    End Sub

    ''' <summary>
    ''' Opens the online help page through ShellExecute with a null verb, which applies the default
    ''' action for the address; any error from the call is skipped.
    ''' </summary>
    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        On Error Resume Next
        ' The working folder is the root of the drive holding the program, so "D:\Apps\Miroto"
        ' gives "D:\".
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.guida-programma.example/guida-online/ricerca-e-selezione-dei-titoli", vbNullString, _
            Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Runs on every activation, including each time the hidden instance is shown again. It
    ''' refreshes the portfolio label, restores the checkbox from the preference written by Ritorno,
    ''' and picks the caption from tipsce, where 1 asks for any security of the basket to export.
    ''' </summary>
    Private Sub f_scegli_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'ATTIVAZIONE DEL 'RICARICAMENTO' DELL'ALBERO PER LA SELEZIONE DEI TITOLI
        'IL PORTAFOGLIO VA SOTTO IL NODO PRIMO
        If rnportafoglio Then
            l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        Else
            l_nomep.Text = ""
        End If
        If PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0 Then
            ch_noaggalbero.CheckState = CheckState.Unchecked
        Else
            ch_noaggalbero.CheckState = CheckState.Checked
        End If
        If tipsce = 1 Then
            Text = "Selezionare un Titolo qualunque del Paniere da Esportare ..."
        Else
            Text = "Selezionare il Titolo Desiderato ..."
        End If
        ' Keyboard navigation starts in the tree.
        tree.Select()
    End Sub

    Private Sub f_scegli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup runs only while fscegli is unset, and the flag is set at once. The tree is built
        ' when it is empty or when the keep-tree box is unchecked; Or evaluates both tests.
        If Not fscegli Then
            fscegli = True
            If tree.Nodes.Count = 0 Or ch_noaggalbero.CheckState = CheckState.Unchecked Then
                ' This is the default column used by cercaticker_Click for the lookup.
                combo2.Text = "Ticker3"
                floading = True
                ' Sorted is turned off before the build so that the position-based Tag assignments
                ' in the loaders land on the leaves just added.
                tree.Sorted = False
                Call MostraTitoli()
                floading = False
            End If
        End If
    End Sub

End Class
