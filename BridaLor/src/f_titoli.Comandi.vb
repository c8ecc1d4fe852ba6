' Runs the command buttons of the securities form: deleting a security with every record tied to
' it, creating a new one with default settings, opening web pages for its ticker, and opening the
' related grids and dialogs. State is shared through module-level variables. rntitolo holds the RN
' of the security on screen, and f_scegli also uses it to return its pick. nosavedata is set to -1
' for the length of each reload (LoadGTitoli, then CercaRNTitolo or LoadTDati) and put back to 0
' afterwards. Handlers that switch away from the security or reload it call SaveCampi first.
Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form


    '****************************************************
    'CANCELLAZIONE DI UN TITOLO
    '****************************************************
    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click

        ' An rntitolo of 0 means no security is selected, so there is nothing to delete.
        If rntitolo = 0 Then
            Exit Sub
        End If

        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rntit As Long


        ' Before deleting, the RN of the row below the current one is kept (column 3 holds the RN)
        ' so the selection can move there afterwards. For example, deleting row 2 of 5 keeps row
        ' 3's RN. On the last row it is 0, which later selects the first row instead.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
            rntit = 0
        Else
            rntit = DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex + 1).Value
        End If

        If DataGridView1.Rows.Count > 0 Then

            ' Nothing is removed unless SeiSicuroNo reports that the user confirmed; l_prop
            ' supplies the name shown in the question.
            If SeiSicuroNo("Vuoi veramente eliminare il Titolo " & Trim(l_prop.Text) & " con tutti i suoi Dati e Grafici ?") Then


                '****CANCELLAZIONE DEL TITOLO****

                cmdsql = "DELETE FROM Titoli WHERE RN=%n "
                ' SetParSQL is given the statement and the RN as text, and cmdsql is then run as
                ' it stands. Titoli is matched on RN, while every later table is matched on
                ' RNTitolo with the same rntitolo, so rntitolo must not change until the last
                ' delete has run.
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    ' Each statement runs on its own through DBConnessione2 with ExecuteNonQuery,
                    ' in the order written.
                    .ExecuteNonQuery()
                End With
                cmd = Nothing


                '****CANCELLAZIONE DEGLI ALLARMI DEL TITOLO****

                cmdsql = "DELETE FROM Allarmi WHERE RNTitolo=%n "
                ' Alarms, genetic data, chart elements, operations, SLeTP pairings, portfolio
                ' entries and personal values follow, each removed by the same pattern.
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing

                '****CANCELLAZIONE DEI DATI GENETICO DEL TITOLO****

                cmdsql = "DELETE FROM DatiGenetico WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing

                '****CANCELLAZIONE DEGLI ELEMENTI GRAFICI DEL TITOLO****

                cmdsql = "DELETE FROM ElementiGrafici WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing


                '****CANCELLAZIONE DELLE OPERAZIONI DEL TITOLO****

                cmdsql = "DELETE FROM Operazioni WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing

                '****CANCELLAZIONE DEGLI ELEMENTI ABBINAMENTO SLeTP DEL TITOLO****

                cmdsql = "DELETE FROM SLeTP WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing

                '****CANCELLAZIONE DEL TITOLO DAL PORTAFOGLIO****
                cmdsql = "DELETE FROM TitoliPortafoglio WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing

                '****CANCELLAZIONE DEI VALORI PERSONALI DEL TITOLO****
                cmdsql = "DELETE FROM Valori WHERE RNTitolo=%n "
                Call SetParSQL(cmdsql, CStr(rntitolo))
                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmd = Nothing


                ' The remembered neighbour becomes the current security before the list is rebuilt
                ' without the deleted row.
                rntitolo = rntit

                ' nosavedata stays -1 while the grid and fields are reloaded, and is returned to 0
                ' at the end.
                nosavedata = -1
                LoadGTitoli()
                ClearCampi()

                ' A 0 here means the deleted row was the last one. The first row of the reloaded
                ' grid is then selected and its data loaded, and if the grid is now empty the
                ' handler simply leaves.
                If rntitolo = 0 Then
                    If DataGridView1.Rows.Count > 0 Then
                        DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                        rntitolo = DataGridView1.Item(3, 0).Value
                        LoadTDati()
                    Else
                        Exit Sub
                    End If
                Else
                    ' Otherwise CercaRNTitolo finds the remembered RN in the reloaded list.
                    CercaRNTitolo()
                End If


                nosavedata = 0
                fscegli = 0
            End If
        End If

    End Sub


    '****************************************************
    'CREARE UN NUOVO TITOLO
    '****************************************************
    Private Sub nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuovo.Click
        ' SaveCampi runs before the current security is replaced by the new one.
        Call SaveCampi()

        Dim nome As String = ""


        ' InputBox returns an empty string both on Cancel and on empty input, and both stop the
        ' creation here.
        nome = InputBox("Digita la Descrizione del nuovo Titolo:" & Chr(13) & Chr(10) & " (massimo 60 caratteri)", "Creazione di un nuovo Titolo ...")
        If nome = "" Then Exit Sub

        ' Names longer than 60 characters are cut to the first 60. For example, a 75-character
        ' name keeps characters 1 to 60, and the Trim below then drops any spaces left at the cut.
        If Len(nome) > 60 Then
            nome = Microsoft.VisualBasic.Mid(nome, 1, 60)
        End If

        ' nosavedata is -1 from the insert until the reload below has finished.
        nosavedata = -1
        cmdsql = "INSERT INTO Titoli (Nome) VALUES (%s) "
        ' The name is trimmed, then passed through CheckBlankSQL and ClearPercent, before it fills
        ' the %s placeholder.
        Call SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim(nome))))

        Dim cmd As New System.Data.OleDb.OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing


        '****IMPOSTAZIONI VALORI DI DEFAULT****

        Dim da2 As System.Data.OleDb.OleDbDataAdapter
        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text


        ' The new row's RN is read as the largest RN in Titoli, which is the first row of this
        ' descending sort.
        cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
        cmd.CommandText = cmdsql
        da2 = New System.Data.OleDb.OleDbDataAdapter
        da2.SelectCommand = cmd
        Dim ds6 As New DataSet

        da2.Fill(ds6)
        ' On an empty result rntitolo keeps its earlier value.
        If ds6.Tables(0).Rows.Count > 0 Then
            rntitolo = ds6.Tables(0).Rows(0).Item(0)
        End If

        ds6 = Nothing
        da2 = Nothing
        cmd = Nothing


        '********
        'SEGNALO LE IMPOSTAZIONI DI DEFAULT
        '********

        Call UpdateDefaultTitoli(rntitolo)

        ' The reloaded list is searched for the new RN, with the same fallback to the first row as
        ' after a delete.
        LoadGTitoli()
        ClearCampi()

        If rntitolo = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                rntitolo = DataGridView1.Item(3, 0).Value
                LoadTDati()
            Else
                ' When the grid is empty, the flag is restored before leaving so later edits are
                ' not treated as a reload.
                nosavedata = 0
                Exit Sub
            End If
        Else
            CercaRNTitolo()
        End If

        nosavedata = 0
        ' Focus goes to the name box so the new security can be edited at once.
        t_nome.Focus()
        fscegli = 0
    End Sub


    '****************************************************
    'APRI PAGINA YAHOO per il TITOLO
    '****************************************************
    Private Sub apriyahoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apriyahoo.Click

        ' SaveCampi runs before the browser takes over.
        Call SaveCampi()

        ' Nothing is opened when the list is empty; the ticker comes from t_ticker3.
        If DataGridView1.Rows.Count > 0 Then
            ' The page address is the configured base plus the trimmed ticker. The working
            ' directory is the root of the drive holding the program, e.g. "C:\" for a program
            ' under "C:\Program Files". The last argument SW_SHOWNORMAL shows the window normally.
            ShellExecute(Me.Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPaginaTitolo & Trim(t_ticker3.Text), Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        End If

    End Sub


    '****************************************************
    'GRIGLIA GENERALE DEI TITOLI
    '****************************************************
    Private Sub griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles griglia.Click

        Call SaveCampi()

        ' The general grid opens as an MDI child of frmMain, and this form then closes. This is
        ' why SaveCampi runs first.
        f_gridtitoli.MdiParent = frmMain
        f_gridtitoli.Show()
        Me.Close()
    End Sub


    '****************************************************
    'FINESTRA DI ELIMINAZIONE DEI TITOLI
    '****************************************************
    Private Sub eliminazioniavanzate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminazioniavanzate.Click

        ' The shared deletion window is labelled for securities before it is shown, and it stays
        ' open alongside this form.
        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()

    End Sub


    '**********************************************************************
    'MODIFICA LE PROPRIETA' DI UN TITOLO
    '**********************************************************************
    Private Sub proprieta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proprieta.Click

        Dim fprop As f_proptitoli
        fprop = New f_proptitoli

        ' Saved before the modal dialog; the list and the security on screen are reloaded, unsaved,
        ' after it closes so changed properties show up (its f_scegli may have changed rntitolo).
        Call SaveCampi()

        fprop.ShowDialog()
        ' The RN held in numrigacurrrn becomes current again, and CercaRNTitolo finds it in the
        ' reloaded list.
        rntitolo = numrigacurrrn
        nosavedata = -1
        LoadGTitoli()
        CercaRNTitolo()
        nosavedata = 0

    End Sub


    '**********************************************************************
    'CERCA UN TICKER NELLA PAGINA DEI TICKER DI METASTOCK
    '**********************************************************************
    Private Sub cercatickerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickerms.Click

        ' Errors raised while the viewer runs or while its pick is copied are skipped, so
        ' fscegliMS is still reset at the end.
        On Error Resume Next
        ' The viewer returns its choice in tkscegliMS. It is cleared first, so an empty value
        ' afterwards means nothing was chosen. fscegliMS is 2 only while the viewer is open.
        tkscegliMS = ""
        fscegliMS = 2

        Dim cercaticker As ExplorerStyleViewer

        cercaticker = New ExplorerStyleViewer

        cercaticker.ShowDialog()


        'SCEGLI QUALCOSA
        If tkscegliMS <> "" Then
            ' The chosen ticker is passed through ClearNPC and trimmed before it goes into
            ' t_ticker1.
            t_ticker1.Text = Trim(ClearNPC(tkscegliMS))
        End If

        fscegliMS = 0

    End Sub

    '**********************************************************************
    'EDITA TUTTI I DATI DI UN TITOLO
    '**********************************************************************
    Private Sub EditDati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDati.Click

        ' The data grid opens as a non-modal MDI child of frmMain, so this form stays usable.
        f_griddati.MdiParent = frmMain
        f_griddati.Show()

    End Sub


    '***********************************************************
    'CERCA UN TITOLO DA YAHOO FINANCE
    '*********************************************************
    Private Sub cercatickeryah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickeryah.Click

        ' The configured search page is opened with the trimmed ticker from t_ticker3 appended.
        ' Unlike the page button, this one neither calls SaveCampi nor checks for rows.
        ShellExecute(Me.Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca & Trim(t_ticker3.Text), Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)


    End Sub

    Private Sub ch_metastock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_metastock.CheckedChanged
        ' Unchecking blanks the file label with a single space, while checking leaves the label as
        ' it is.
        If ch_metastock.CheckState = CheckState.Unchecked Then l_filemetastock.Text = " "
    End Sub


    '**********************************************************************
    'MODIFICA, AGGIUNGI, ELIMINA SLeTP
    '**********************************************************************
    Private Sub modificasltp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modificasltp.Click

        ' The SLeTP grid opens modally through its default instance.
        f_gridsltp.ShowDialog()

    End Sub

    '**********************************************************************
    'GESTIONE DEL GENETICO PER TRADING SYSTEMS
    '**********************************************************************
    Private Sub ConsultaGenetico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaGenetico.Click

        ' The genetic results grid opens as a non-modal MDI child of frmMain.
        f_gridgene.MdiParent = frmMain
        f_gridgene.Show()

    End Sub

    Private Sub ElaboraGenetico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElaboraGenetico.Click

        Dim genet As f_genetico

        ' A new f_genetico is created on each click and shown non-modally outside the MDI frame,
        ' so several can be open at once.
        genet = New f_genetico

        genet.Show()

    End Sub

    '**********************************************************************
    'SCEGLI TITOLO 1
    '**********************************************************************
    Private Sub ScegliT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT1.Click

        ' f_scegli returns its choice through rntitolo, the same variable that holds this form's
        ' current security, which is put back on the security on screen once the choice is taken.
        f_scegli.ShowDialog()
        ' An rntitolo of 0 after the dialog means no security was picked, so the name is cleared
        ' and t_rnvaluta is set to 0. Otherwise the name from GetNameTitolo and its RN are shown.
        If rntitolo = 0 Then
            t_Titolo1.Text = ""
            t_rnvaluta.Text = 0
        Else
            t_Titolo1.Text = GetNameTitolo(rntitolo)
            t_rnvaluta.Text = rntitolo
        End If
        ' Restoring rntitolo from numrigacurrrn puts the form back on its own security.
        rntitolo = numrigacurrrn


    End Sub

    '**********************************************************************
    'SCEGLI TITOLO 2
    '**********************************************************************
    Private Sub ScegliT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT2.Click

        f_scegli.ShowDialog()
        ' This works the same way as the first picker, but fills t_Titolo2 and t_rnbenchmark.
        If rntitolo = 0 Then
            t_Titolo2.Text = ""
            t_rnbenchmark.Text = 0
        Else
            t_Titolo2.Text = GetNameTitolo(rntitolo)
            t_rnbenchmark.Text = rntitolo
        End If
        ' The form's own security is restored after the pick has been copied.
        rntitolo = numrigacurrrn

    End Sub

    '**************************************
    ' IMPORTA DATI ANAGRAFICI DEL DATABASE
    '**************************************
    Private Sub importanagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importanagrafica.Click

        ' SaveCampi runs before the modal import starts.
        Call SaveCampi()

        ' Modal import; the list and the security on screen are reloaded, unsaved, afterwards to
        ' show imported records.
        f_importanag.ShowDialog()
        nosavedata = -1
        LoadGTitoli()
        CercaRNTitolo()
        nosavedata = 0

    End Sub

    Private Sub EditListeYahoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditListeYahoo.Click

        Dim flstY As f_modificaliste

        flstY = New f_modificaliste

        ' ftipolistey is set to 2 before the list editor is shown modally.
        ftipolistey = 2
        flstY.ShowDialog()

    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' A failure to launch the help page is ignored, and these help buttons use the same
        ' pattern.
        On Error Resume Next
        ' ShellExecute opens the online help page on managing securities with the system's default
        ' handler.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/gestione-e-modifica-dei-titoli", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    Private Sub AiutoForzaRelativa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoForzaRelativa.Click
        On Error Resume Next
        ' This button opens the help page on the relative strength calculation.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/calcolo-della-forza-relativa", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    Private Sub AiutoTSPrincipale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoTSPrincipale.Click
        On Error Resume Next
        ' This button opens the help page on the main trading system.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/trading-system-principale", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    Private Sub AiutoTSSecondari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoTSSecondari.Click
        On Error Resume Next
        ' This button opens the help page on the secondary trading systems based on indicators.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/trading-systems-secondari-sugli-indicatori", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    Private Sub AiutoObbligazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoObbligazioni.Click
        On Error Resume Next
        ' This button opens the help page on automatic bond analysis.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/analisi-automatica-dei-titoli-obbligazionari", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    Private Sub AiutoAllarmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AiutoAllarmi.Click
        On Error Resume Next
        ' This button opens the help page on managing alarms.
        ShellExecute(Me.Handle.ToInt32, Nothing, "https://www.guida-programma.example/guida-online/gestione-di-tutti-gli-allarmi", Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

End Class
