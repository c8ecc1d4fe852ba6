' Exports daily price rows for one title, for every title of the current title's basket, or for
' the titles of a portfolio, into a delimited text file. After the f_scegli dialog closes, the
' routine proceeds only when rntitolo is nonzero. It builds one SQL query over the Titoli and
' Valori tables, limited to the dates in t_expdal..t_expal. Each row is turned into a line whose
' columns follow the order set in combo0..combo10. The header line and all data lines are
' collected in memory and written in one call. The routine shares rntitolo, rnportafoglio, cmdsql,
' tipsce, DBConnessione2 and path_db with the rest of the form.
Imports System.IO

Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

#Region " Routines di Esportazione Titoli in Formati Ascii, Html, Pdf, ... "

#Region " Routine di Esportazione Titoli su Foglio Excel "

    '* ----------------------------------------------------
    '* EsportaSu
    '* Routine di Esportazione dei Titoli su File ASCII
    '* ----------------------------------------------------
    Private Sub EsportaSu()

        ' Eleven slots (0 to 10), one per field combo; the first blank entry ends the field list
        ' for every row.
        Dim listacampi(10) As String
        Dim allcampi As String
        Dim i As Long
        Dim j As Long
        Dim Dati, DatiCampi As String
        Dim nomefile As String
        Dim mydatas As OleDb.OleDbDataAdapter
        Dim mycommand As OleDb.OleDbCommand
        Dim mydatasets As DataSet
        Dim myrows As DataRow

        ' Starts empty, so the file name and the basket parameter still have a value when the
        ' basket lookup returns no row.
        Dim nomepaniere As String = ""

        Dim nomesimbolo As String = ""

        ' Scelta Tipi di Prezzo da Esportare
        If ch_expall.Checked Then tipsce = 1 Else tipsce = 0
        ' tipsce is set from ch_expall before the dialog opens; the code then tests rntitolo to
        ' decide whether to export.
        f_scegli.ShowDialog()

        ' Ok? Allora segui la procedura
        If rntitolo <> 0 Then

            ' Costruisci dataset
            If ch_expall.Checked Then

                ' Recupera nome del Paniere
                mycommand = New OleDb.OleDbCommand
                mycommand.Connection = DBConnessione2
                mycommand.CommandType = CommandType.Text
                ' Str gives a leading space for non-negative numbers and Trim removes it, e.g. 42
                ' -> " 42" -> "42".
                cmdsql = "SELECT Paniere FROM Titoli WHERE RN=" & Trim(Str(rntitolo))
                mycommand.CommandText = cmdsql
                mydatas = New OleDb.OleDbDataAdapter
                mydatas.SelectCommand = mycommand
                mydatasets = New DataSet
                mydatas.Fill(mydatasets)
                If mydatasets.Tables(0).Rows.Count > 0 Then
                    ' Only the first row is read; with no matching title, nomepaniere stays "" and
                    ' that empty text becomes the basket filter below.
                    nomepaniere = mydatasets.Tables(0).Rows(0).Item(0)
                Else
                    nomepaniere = ""
                End If
                ' Clearing the references lets the same variables be reused for the main query.
                mydatasets = Nothing
                mydatas = Nothing
                mycommand = Nothing

                ' Esportazione per Paniere oppure per Portafoglio?
                If rnportafoglio = 0 Then
                    ' Esportazione per Paniere
                    cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, " & _
                            "Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo "
                    ' Dates go into #...# literals as MM/dd/yyyy with the month first, e.g. 5
                    ' March 2021 -> #03/05/2021#; both ends of the range are inclusive.
                    cmdsql = cmdsql & "FROM Titoli, Valori WHERE Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & _
                             "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & _
                             "# AND Titoli.RN=Valori.RNTitolo AND Titoli.Paniere=? ORDER BY Titoli.Nome, Valori.Data"
                Else
                    ' Esportazione per Portafoglio
                    cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, " & _
                            "Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo, " & _
                            "TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP "
                    ' Rows come grouped by the portfolio position NP and then by date, so each
                    ' title's prices stay together in portfolio order.
                    cmdsql = cmdsql & "FROM Titoli, Valori, TitoliPortafoglio WHERE Titoli.RN=TitoliPortafoglio.RNTitolo AND " & _
                             "TitoliPortafoglio.RNPortafoglio=" & Trim(Str(rnportafoglio)) & _
                             " AND Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & _
                             "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & _
                             "# AND Titoli.RN=Valori.RNTitolo ORDER BY TitoliPortafoglio.NP, Valori.Data"
                    ' In portfolio mode the file name is based on the last portfolio name from the
                    ' preferences, replacing the basket name read above.
                    nomepaniere = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio

                End If

                ' Esportazione del solo titolo corrente
            Else
                ' Single-title export: one title's rows, ordered by date only.
                cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, " & _
                        "Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo "
                cmdsql = cmdsql & "FROM Titoli, Valori WHERE Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & _
                        "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & _
                        "# AND Titoli.RN=Valori.RNTitolo AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data"
            End If

            ' Prepara il data adapter per i tipi di prezzo
            mycommand = New OleDb.OleDbCommand
            mycommand.Connection = DBConnessione2
            mycommand.CommandType = CommandType.Text
            mycommand.CommandText = cmdsql
            ' Same condition under which the basket query, the only one with a "?" placeholder,
            ' was built; OleDb binds the value by position, so its name does not matter.
            If ch_expall.Checked AndAlso rnportafoglio = 0 Then
                mycommand.Parameters.AddWithValue("@Paniere", Trim(nomepaniere))
            End If
            mydatas = New OleDb.OleDbDataAdapter
            mydatas.SelectCommand = mycommand
            mydatasets = New DataSet
            mydatas.Fill(mydatasets)
            ' When the date range yields no rows, no file dialog is shown and nothing is written.
            If mydatasets.Tables(0).Rows.Count > 0 Then
                ' Scegli Nome di File
                Dim djtit As New System.Windows.Forms.SaveFileDialog
                If ch_expall.Checked Then
                    djtit.Title = "Esporta i Dati dei Titoli del Paniere su File ASCII ..."
                    ' Mid(...,2) keeps c_estensione's text from its second character on and
                    ' appends it to the basket or portfolio name; CheckSlash then processes the
                    ' result.
                    djtit.FileName = CheckSlash(nomepaniere & Mid(c_estensione.Text, 2))
                Else
                    Select Case combot.Text
                        ' Items 2..7 are Ticker1..Ticker6 in the SELECT order; if combot matches
                        ' no case, nomesimbolo stays "".
                        Case "Ticker 1" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(2))
                        Case "Ticker 2" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(3))
                        Case "Ticker 3" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(4))
                        Case "Ticker 4" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(5))
                        Case "Ticker 5" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(6))
                        Case "Ticker 6" : nomesimbolo = Trim(mydatasets.Tables(0).Rows(0).Item(7))
                    End Select
                    djtit.Title = "Esporta i Dati del Titolo su File ASCII ..."
                    djtit.FileName = CheckSlash(nomesimbolo & Mid(c_estensione.Text, 2))
                End If
                djtit.InitialDirectory = path_db & "Export\Ascii\"
                ' With AddExtension off, the typed name is used as is and DefaultExt is not
                ' appended.
                djtit.AddExtension = False
                djtit.DefaultExt = "prn"
                djtit.OverwritePrompt = True
                djtit.Filter = "File PRN (*.prn)|*.prn|File CSV (*.csv)|*.csv|File TXT (*.txt)|*.txt|Tutti i File (*.*)|*.*"
                ' FilterIndex counts from 1 and SelectedIndex from 0, so the first extension entry
                ' selects the PRN filter.
                djtit.FilterIndex = c_estensione.SelectedIndex + 1

                If djtit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    nomefile = djtit.FileName
                    CursorOff("Esportazione Dati su File ASCII in corso ...")

                    ' Crea Dati
                    If My.Computer.FileSystem.FileExists(nomefile) Then
                        ' The existing file must be deleted because the write below appends;
                        ' otherwise new lines would follow the old content.
                        Kill(nomefile)
                    End If
                    ' Passo 1: recupera le preferenze di campi, separatori, etc dalla maschera
                    allcampi = ""
                    listacampi(0) = combo0.Text
                    listacampi(1) = combo1.Text
                    listacampi(2) = combo2.Text
                    listacampi(3) = combo3.Text
                    listacampi(4) = combo4.Text
                    listacampi(5) = combo5.Text
                    listacampi(6) = combo6.Text
                    listacampi(7) = combo7.Text
                    listacampi(8) = combo8.Text
                    listacampi(9) = combo9.Text
                    listacampi(10) = combo10.Text
                    ' Passo 2: per ogni Titolo che appare nel Dataset, costruisci il File di Esportazione
                    i = 0

                    ' i counts rows across all titles, so the header line is emitted once per
                    ' file, not once per title.
                    For Each myrows In mydatasets.Tables(0).Rows

                        frmMain.ToolStripStatusLabel.Text = "Esportazione su File ASCII in corso.  Titolo: " + myrows("Nome")

                        ' The ticker is resolved again for every row because a basket or portfolio
                        ' export mixes titles.
                        Select Case combot.Text
                            Case "Ticker 1" : nomesimbolo = Trim(myrows("Ticker1"))
                            Case "Ticker 2" : nomesimbolo = Trim(myrows("Ticker2"))
                            Case "Ticker 3" : nomesimbolo = Trim(myrows("Ticker3"))
                            Case "Ticker 4" : nomesimbolo = Trim(myrows("Ticker4"))
                            Case "Ticker 5" : nomesimbolo = Trim(myrows("Ticker5"))
                            Case "Ticker 6" : nomesimbolo = Trim(myrows("Ticker6"))
                        End Select

                        Dati = ""
                        DatiCampi = ""
                        For j = 0 To 10
                            ' Combos after the first blank one are ignored even if they hold a
                            ' field.
                            If Trim(listacampi(j)) = "" Then
                                Exit For
                            End If
                            ' Each known field adds its value plus the delimiter, and on the first
                            ' row also a header tag; " " and unknown texts add nothing.
                            Select Case listacampi(j)
                                Case "Ticker"
                                    Dati = Dati & nomesimbolo & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<ticker>" & c_delimit.Text
                                    End If
                                Case "Periodo (verrà ignorato)"
                                    ' Period, time and open interest are not stored, so the
                                    ' constants D, 00:00 and 0 fill those columns.
                                    Dati = Dati & "D" & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<per>" & c_delimit.Text
                                    End If
                                Case "Data"
                                    ' The date layout comes from the format text in combod.
                                    Dati = Dati & Format(myrows("Data"), combod.Text) & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<date>" & c_delimit.Text
                                    End If
                                Case "Ora (verrà ignorata)"
                                    Dati = Dati & "00:00" & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<time>" & c_delimit.Text
                                    End If
                                Case "Apertura"
                                    ' Prices get four decimals, e.g. 12.5 -> "12.5000", using the
                                    ' current culture's decimal separator.
                                    Dati = Dati & Format(myrows("Apertura"), "0.0000") & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<open>" & c_delimit.Text
                                    End If
                                Case "Massimo"
                                    Dati = Dati & Format(myrows("Massimo"), "0.0000") & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<high>" & c_delimit.Text
                                    End If
                                Case "Minimo"
                                    Dati = Dati & Format(myrows("Minimo"), "0.0000") & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<low>" & c_delimit.Text
                                    End If
                                Case "Chiusura"
                                    Dati = Dati & Format(myrows("Chiusura"), "0.0000") & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<close>" & c_delimit.Text
                                    End If
                                Case "Volume"
                                    ' Volume is formatted like the prices, e.g. 1500 ->
                                    ' "1500.0000".
                                    Dati = Dati & Format(myrows("Volume"), "0.0000") & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<vol>" & c_delimit.Text
                                    End If
                                Case "Open/Interest (verrà ignorato)"
                                    Dati = Dati & "0" & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<o/i>" & c_delimit.Text
                                    End If
                                Case "Descrizione Titolo"
                                    Dati = Dati & Trim(myrows("Nome")) & c_delimit.Text
                                    If i = 0 Then
                                        DatiCampi = DatiCampi & "<name>" & c_delimit.Text
                                    End If
                                Case " "
                            End Select
                        Next
                        If i = 0 Then
                            ' Removes exactly one trailing character, the last delimiter, e.g.
                            ' "AAA;03/05/2021;" -> "AAA;03/05/2021"; Math.Max keeps the length
                            ' from going negative when no field was added.
                            allcampi = allcampi & Mid(DatiCampi, 1, Math.Max(Len(DatiCampi) - 1, 0)) & vbCrLf
                        End If
                        allcampi = allcampi & Mid(Dati, 1, Math.Max(Len(Dati) - 1, 0)) & vbCrLf
                        i = i + 1
                        ' Lets the form repaint the status label and respond while long exports
                        ' run.
                        Application.DoEvents()
                    Next

                    ' The whole file is written in one call from the text built in memory; append
                    ' is on, but the file was deleted above.
                    My.Computer.FileSystem.WriteAllText(nomefile, allcampi, True)

                    ' The progress bar is set to 100 only after the write, with no steps in
                    ' between.
                    ValBarraAvanzamento(100)
                    PrintMsg("Fine Esportazione Dati su File ASCII ...")
                    CursorOn()
                End If
            End If
            ' The query objects are released whether or not a file was written.
            mydatasets = Nothing
            mydatas = Nothing
            mycommand = Nothing


        End If

    End Sub

#End Region

#End Region


End Class
