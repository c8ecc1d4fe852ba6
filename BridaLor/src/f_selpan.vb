' Lets the user choose a tab-delimited file and add its rows to the Titoli table by group. When
' the form loads, the file is read once to list the distinct first words of each row's name
' column. OK reads the same file again, keeps the rows whose first word is selected in the list,
' and inserts into Titoli each one whose Ticker6 is not found there. The file path in nomefil is
' set by the load handler and read by OK, so loading must come first. Other handlers select all or
' no entries, or return the selected entries through a double click.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Data.SqlClient


Public Class f_selpan
    ''' <summary>
    ''' Path of the file picked in the load handler; OK reads it again, and an empty value skips the
    ''' import.
    ''' </summary>
    Public nomefil As String

    ''' <summary>
    ''' Re-reads the chosen file and inserts into Titoli each selected row whose ticker is not yet
    ''' stored. Each row gets the same name split as in the load handler, so its group word can
    ''' match the list entries exactly.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim comScal As OleDbCommand
        Dim adaptScal As OleDbDataAdapter
        Dim dataScal As DataSet
        Dim nomestr As String
        Dim nomeeti As String
        Dim paese As String
        Dim ticker As String
        Dim valuta As String

        Dim i As Integer
        Dim nt As Integer
        Dim nomeeti60 As String
        Dim irn As Long
        Dim itrovatit As Boolean
        Dim tticker As String
        ' Selected list texts, stored from index 1 to nt; slot 0 stays unused.
        Dim v_pan(1000) As String
        Dim Code As String


        nt = listtit.SelectedIndices.Count

        ' SelectedIndices is zero-based, hence i - 1, while v_pan is filled from 1 to match the
        ' search loop below.
        For i = 1 To listtit.SelectedIndices.Count
            v_pan(i) = Trim(listtit.Items(listtit.SelectedIndices(i - 1)).ToString)
        Next


        MMain.PrintMsg("Importa Anagrafica da File FIDA ...")
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If nomefil <> "" Then
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(nomefil)

                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(vbTab)
                Dim currentRow As String()

                ' Loop through all fields in the file.
                ' If any lines are corrupt, report an error and continue parsing.
                While Not MyReader.EndOfData
                    Try
                        ' ReadFields splits on tabs; a line it cannot parse raises
                        ' MalformedLineException, which is caught at the end of the loop so the
                        ' next line is still read.
                        currentRow = MyReader.ReadFields()

                        ' Process current row here.
                        If Trim(currentRow(0)) <> "code" Then
                            ticker = Trim(currentRow(0)) ' ticker
                            tticker = Trim(currentRow(1)) ' ticker noE 
                            nomeeti = Trim(MMain.ClearPercent(currentRow(2)))
                            ' The name is split at its first space: the part before becomes the
                            ' group word (at most 40 characters) and the rest becomes the stored
                            ' name (at most 60). Example: "ABC Global Equity" gives "ABC" and
                            ' "Global Equity"; a single word "XYZ" gives "XYZ" for both.
                            If InStr(nomeeti, " ") > 0 Then
                                nomeeti60 = Mid(nomeeti, 1, InStr(nomeeti, " ") - 1)
                                nomeeti60 = Mid(nomeeti60, 1, 40)
                                nomestr = Mid(nomeeti, InStr(nomeeti, " ") + 1, 60)

                            Else
                                nomeeti60 = Mid(nomeeti, 1, 40)
                                nomestr = Mid(nomeeti, 1, 60)
                            End If
                            valuta = Trim(currentRow(3))
                            paese = Mid(Trim(currentRow(4)), 1, 3)
                            Code = Mid(Trim(currentRow(5)), 1, 3)
                        End If
                        nomeeti60 = Trim(nomeeti60)
                        itrovatit = False
                        If nomeeti60 <> "" Then
                            ' Linear search over the selected entries, using an exact,
                            ' case-sensitive match of trimmed text.
                            For i = 1 To nt
                                If nomeeti60 = v_pan(i) Then
                                    itrovatit = True
                                    Exit For
                                End If
                            Next
                        End If
                        ' A row is imported only if its group word was selected and the second
                        ' column is not empty and not the text "ticker" in any letter case.
                        If (itrovatit = True) And (tticker <> "") And (LCase(tticker) <> "ticker") Then
                            'ok
                            '" ricerca se il titolo è in anagrafica ...
                            irn = 0
                            comScal = New OleDbCommand
                            comScal.Connection = MMain.DBConnessione2
                            comScal.CommandType = CommandType.Text
                            ' OleDb binds ? placeholders by position, so the parameter names are
                            ' only labels and the order of the AddWithValue calls is what counts.
                            cmdsql = "SELECT RN, Nome FROM Titoli WHERE Ticker6=? "
                            comScal.CommandText = cmdsql
                            comScal.Parameters.AddWithValue("@Ticker6", tticker)
                            adaptScal = New OleDbDataAdapter
                            adaptScal.SelectCommand = comScal
                            dataScal = New DataSet()
                            adaptScal.Fill(dataScal)
                            ' Only the first matching row is read; its RN marks the title as
                            ' present, so irn stays 0 only when no row has this Ticker6.
                            If dataScal.Tables(0).Rows.Count > 0 Then
                                irn = CLng(dataScal.Tables(0).Rows(0).Item(0))
                                frmMain.ToolStripStatusLabel.Text = "Importazione da File Anagrafica in corso.  Titolo: " + dataScal.Tables(0).Rows(0).Item(1)
                            End If
                            dataScal = Nothing
                            adaptScal = Nothing
                            comScal = Nothing

                            If irn = 0 Then
                                'il titolo non esiste e dunque è da creare ...
                                '" Il Titolo non è in Anagrafica quindi lo aggiunge ..."
                                If (Trim(nomestr) <> "") Then
                                    nomestr = Trim(nomestr)
                                Else
                                    nomestr = Trim(tticker)
                                End If
                                ' The eight ? placeholders are filled in the order of the
                                ' AddWithValue calls below; the remaining columns get the literal
                                ' values written in the statement.
                                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker6, TickerIsin, Valuta, Paese, Emittente, TSSecSogliaPercVolatilita, GGBaseADX, GGMediaADX, TSSecSogliaPercADX, Aux1, GGBaseCMO, GGMediaCMO) VALUES (?, ?, ?, ?, ?, ?, ?, ?, 0, 14, 14, 0, 'Analisi Candlestick 6 Mesi', 4, 3) "

                                comScal = New OleDbCommand
                                With comScal
                                    .Connection = MMain.DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .Parameters.AddWithValue("@Nome", nomestr)
                                    .Parameters.AddWithValue("@Tipo", "ETF")
                                    .Parameters.AddWithValue("@Paniere", nomeeti60)
                                    .Parameters.AddWithValue("@Ticker6", Trim(tticker))
                                    .Parameters.AddWithValue("@TickerIsin", valuta)
                                    .Parameters.AddWithValue("@Valuta", paese)
                                    .Parameters.AddWithValue("@Paese", Code)
                                    .Parameters.AddWithValue("@Emittente", nomeeti60)
                                    ' Any database exception here is not caught by the Catch
                                    ' below, which handles only MalformedLineException. It leaves
                                    ' the whole handler before the cursor is reset and the form is
                                    ' closed.
                                    .ExecuteNonQuery()
                                End With
                                comScal = Nothing
                                frmMain.ToolStripStatusLabel.Text = "Importazione File Anagrafica FIDA.  Titolo: " & nomestr
                            End If
                        End If
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        ' The exception message is joined after "Line " as it is.
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using
            Application.DoEvents()
        End If

        Application.DoEvents()
        MMain.PrintMsg("Fine Caricamento Anagrafica ...")
        MMain.CursorOn()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Reached whether or not a file name was set.
        MMain.fscegli = 0

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for the file as soon as the form loads and stores its path in nomefil. It then fills
    ''' the list with each distinct group word in the file, in first-seen order. If the dialog is
    ''' cancelled, the list stays empty.
    ''' </summary>
    Private Sub f_selpan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim nomestr As String
        Dim nomeeti As String
        Dim nomeeti60 As String
        ' Distinct group words, kept from index 1 to ntot.
        Dim tittrov(1000) As String


        MMain.PrintMsg("Scandaglio Anagrafica da File FIDA ...")

        Dim ofdimportace As OpenFileDialog
        ofdimportace = New OpenFileDialog
        ofdimportace.Title = "Import Anagrafica da File FIDA ..."
        ofdimportace.InitialDirectory = MMain.path_db + "Import"
        ofdimportace.AddExtension = True
        ofdimportace.DefaultExt = "txt"
        ofdimportace.Multiselect = False
        ofdimportace.Filter = "File FIDA (*.txt)|*.txt|File Miroto (*.csv)|*.csv|Tutti i File (*.*)|*.*"
        ofdimportace.FilterIndex = 1
        ofdimportace.FileName = ""

        Dim itelo As Integer = 0
        Dim ntot As Integer = 0
        Dim olddir As String = ofdimportace.InitialDirectory
        Dim ticker As String
        Dim tticker As String


        ' apre il file per la selezione
        If ofdimportace.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            nomefil = ofdimportace.FileName

            If nomefil <> "" Then
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(nomefil)

                    MyReader.TextFieldType = FileIO.FieldType.Delimited
                    MyReader.SetDelimiters(vbTab)
                    Dim currentRow As String()

                    ' Loop through all fields in the file.
                    ' If any lines are corrupt, report an error and continue parsing.
                    While Not MyReader.EndOfData
                        Try
                            currentRow = MyReader.ReadFields()

                            ' Process current row here.
                            If Trim(currentRow(0)) <> "code" Then
                                ticker = Trim(currentRow(0))
                                tticker = Trim(currentRow(1))
                                nomeeti = Trim(MMain.ClearPercent(currentRow(2)))
                                ' Same split as in OK_Button_Click, so the list entries equal the
                                ' words that the import compares against.
                                If InStr(nomeeti, " ") > 0 Then
                                    nomeeti60 = Mid(nomeeti, 1, InStr(nomeeti, " ") - 1)
                                    nomeeti60 = Mid(nomeeti60, 1, 40)
                                    nomestr = Mid(nomeeti, InStr(nomeeti, " ") + 1, 60)

                                Else ' caso in cui il nome della societa' compreso il suffisso sia di una sola parola ...
                                    nomeeti60 = Mid(nomeeti, 1, 40)
                                    nomestr = Mid(nomeeti, 1, 60)
                                End If
                                nomeeti60 = Trim(nomeeti60)
                                If nomeeti60 <> "" Then
                                    ' The upper bound ntot + 1 is evaluated once when the loop
                                    ' starts, so the last pass reaches one slot past the known
                                    ' entries, and the word is appended there if no earlier slot
                                    ' matched. Example: with ntot = 2 holding "ABC" and "XYZ", a
                                    ' new "DEF" misses at 1 and 2, is stored at 3, and ntot
                                    ' becomes 3; a repeated "ABC" exits at 1.
                                    For itelo = 1 To ntot + 1
                                        If nomeeti60 = tittrov(itelo) Then
                                            Exit For
                                        End If
                                        If itelo = ntot + 1 Then
                                            tittrov(itelo) = nomeeti60
                                            ntot = ntot + 1
                                        End If
                                    Next
                                End If
                            End If

                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                        End Try
                    End While
                End Using
                Application.DoEvents()
            End If

            Application.DoEvents()
        End If

        Application.DoEvents()
        MMain.PrintMsg("Fine Caricamento Anagrafica ...")
        MMain.CursorOn()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' carica la lista dei panieri
        For itelo = 1 To ntot
            listtit.Items.Add(tittrov(itelo))
        Next

    End Sub


    ''' <summary>
    ''' Selects the entries one by one, by index.
    ''' </summary>
    Private Sub tutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tutto.Click
        Dim i As Integer
        For i = 0 To listtit.Items.Count - 1
            listtit.SelectedIndices.Add(i)
        Next
    End Sub

    Private Sub niente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles niente.Click
        listtit.SelectedIndices.Clear()
    End Sub

    ''' <summary>
    ''' Copies the first 16 characters of each selected entry, zero-based, into v_seltit and their
    ''' count into numtitMS, then closes with DialogResult OK. Unlike OK_Button, nothing is imported
    ''' here.
    ''' </summary>
    Private Sub listtit_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listtit.DoubleClick
        Dim pp As Integer
        numtitMS = listtit.SelectedIndices.Count
        For pp = 0 To listtit.SelectedIndices.Count - 1
            v_seltit(pp) = Mid(listtit.Items(listtit.SelectedIndices(pp)).ToString, 1, 16)
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
