' Imports a list of financial instruments into the Titoli table. The form offers two sources: one
' opens the f_selpan dialog, and the other reads a semicolon-delimited CSV file row by row. For
' each CSV row, the code looks up an existing record by the cleaned Ticker1 field (column 3). It
' updates that record if found, or inserts a new one and then reads back its RN. Rows are written
' through DBConnessione2, and the run records the first RN it touches in rnprimotitolo. When it
' finishes, it resets fscegli to 0.
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO

Public Class f_importanag
    Private Sub f_importanag_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Every time the form loads, the Miroto CSV source is selected.
        r_importafida.Checked = False
        r_importamiroto.Checked = True

    End Sub
    ''' <summary>
    ''' Both branches close the form afterwards. The f_selpan dialog is modal, so it has finished
    ''' and been disposed before Me.Close runs.
    ''' </summary>
    Private Sub importanagrafica_Click(sender As Object, e As EventArgs) Handles importanagrafica.Click

        If r_importafida.Checked = True Then
            f_selpan.ShowDialog()
            f_selpan.Dispose()
        Else
            ImportaAnMiroto()
        End If

        Me.Close()

    End Sub
    Private Sub aiuto_Click(sender As System.Object, e As System.EventArgs) Handles aiuto.Click

        ' Any error from building the arguments or from ShellExecute is ignored, so the help
        ' button fails silently.
        On Error Resume Next

        Dim hwnd As Integer
        ' The form's window handle becomes the owner window passed to ShellExecute.
        hwnd = Me.Handle.ToInt32
        Dim Nofile As String = Nothing
        Dim nMcommand As String = "https://www.helpsite.example/guida-online/wizard-import-dati-fida"
        Dim Nopar As String = Nothing
        ' Takes the first character of the application folder and builds that drive's root as the
        ' working directory, so an application in C:\Prog gives "C:\".
        Dim Ncartdef As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"

        ' SW_SHOWNORMAL asks ShellExecute to show the window normally.
        ShellExecute(hwnd, Nofile, nMcommand, Nopar, Ncartdef, SW_SHOWNORMAL)

    End Sub

    Private Sub ImportaAnMiroto()

        Dim NomeFileAnag As String
        Dim rsSQL As OleDbDataAdapter
        Dim comando As OleDbCommand
        Dim ds As DataSet
        Dim codanag As Integer

        Dim ofdir As OpenFileDialog = New OpenFileDialog
        ofdir.Title = "Seleziona il File di Anagrafica MDC da caricare ..."
        ' The folder name is appended directly to path_db, so path_db must already end with a
        ' separator.
        ofdir.InitialDirectory = path_db & "Import"
        ofdir.AddExtension = True
        ofdir.DefaultExt = "mdc"
        ofdir.Multiselect = False
        ofdir.Filter = "File Anagrafica MDC (*.csv)|*.csv"

        Dim idtitolo As Long

        ' If the dialog is cancelled, the name is left empty and no file is read. The closing
        ' message, cursor reset and fscegli reset still run.
        If ofdir.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim Filedir = ofdir.FileName
            NomeFileAnag = Filedir
        Else
            NomeFileAnag = ""
        End If

        PrintMsg("Importa Anagrafica da File Miroto Data Client ...")
        Cursor.Current = Cursors.WaitCursor
        If NomeFileAnag <> "" Then
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomeFileAnag)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(";")
                Dim currentRow As String()
                Dim riga As Long
                'Loop through all fields in the file. 
                'If any lines are corrupt, report an error and continue parsing. 
                While Not MyReader.EndOfData
                    Try
                        ' Taken before ReadFields, so it holds the number of the line about to be
                        ' parsed, which the second catch reports.
                        riga = MyReader.LineNumber
                        currentRow = MyReader.ReadFields()
                        ' Skips the header row, recognised only by a first field of "Nome". Any
                        ' other first value is treated as data.
                        If Trim(currentRow(0)) <> "Nome" Then
                            idtitolo = 0
                            'verifica se esiste già in Anagrafica Titoli
                            comando = New OleDbCommand
                            comando.Connection = DBConnessione2
                            comando.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "
                            comando.CommandText = cmdsql
                            ' OleDb fills "?" placeholders by position, not by name. This single
                            ' value matches the one placeholder.
                            comando.Parameters.AddWithValue("@Ticker1", Trim(ClearNPC(currentRow(3))))
                            rsSQL = New OleDbDataAdapter
                            rsSQL.SelectCommand = comando
                            ds = New DataSet
                            rsSQL.Fill(ds)
                            'carica i dati di questo strumento ...
                            If ds.Tables(0).Rows.Count > 0 Then
                                ' When several records share the ticker, the RN from the first row
                                ' returned is used.
                                idtitolo = ds.Tables(0).Rows(0).Item(0)
                                ' rnprimotitolo is only set while it is 0. It therefore keeps the
                                ' first RN matched or inserted and is not cleared here.
                                If rnprimotitolo = 0 Then
                                    rnprimotitolo = idtitolo
                                End If
                                'non lo riversa !!
                                codanag = -1
                            End If
                            ds = Nothing
                            rsSQL = Nothing
                            comando = Nothing
                            ' An idtitolo of 0 means the lookup found nothing. The ElseIf below
                            ' covers every other case.
                            If idtitolo = 0 Then   'lo aggiunge
                                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Ticker3, TickerIsin, TickerBloomberg, Valuta, Mercato, Emittente, Scadenza, LottoMin, Cedola, Rendimento, Rating, Paese) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?) "
                                comando = New OleDbCommand
                                With comando
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    ' AddParTitolo adds its 16 values in the same order as the
                                    ' column list, which keeps each value on its placeholder.
                                    AddParTitolo(comando, currentRow)
                                    .ExecuteNonQuery()
                                End With
                                comando = Nothing
                                comando = New OleDbCommand
                                comando.Connection = DBConnessione2
                                comando.CommandType = CommandType.Text
                                ' Takes the largest RN as the id of the row just inserted. This
                                ' relies on the new row receiving the highest RN.
                                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                                comando.CommandText = cmdsql
                                rsSQL = New OleDbDataAdapter
                                rsSQL.SelectCommand = comando
                                ds = New DataSet
                                rsSQL.Fill(ds)
                                'carica i dati di questo strumento ...
                                If ds.Tables(0).Rows.Count > 0 Then
                                    idtitolo = ds.Tables(0).Rows(0).Item(0)
                                    If rnprimotitolo = 0 Then
                                        rnprimotitolo = idtitolo
                                    End If
                                End If
                                ds = Nothing
                                rsSQL = Nothing
                                comando = Nothing
                                codanag = -1
                                ' Only newly inserted records are passed to UpdateDefaultTitoli.
                                ' Updated ones are not.
                                UpdateDefaultTitoli(idtitolo)
                            ElseIf idtitolo <> 0 Then   'lo aggiorna
                                cmdsql = "UPDATE Titoli SET Nome=?, Tipo=?, Paniere=?, Ticker1=?, Ticker3=?, TickerIsin=?, TickerBloomberg=?, Valuta=?, Mercato=?, Emittente=?, Scadenza=?, LottoMin=?, Cedola=?, Rendimento=?, Rating=?, Paese=? WHERE RN=? "
                                comando = New OleDbCommand
                                With comando
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    AddParTitolo(comando, currentRow)
                                    ' Added after the 16 field values so that it lands on the
                                    ' final "?" in WHERE RN=?.
                                    .Parameters.AddWithValue("@RN", idtitolo)
                                    .ExecuteNonQuery()
                                End With
                                comando = Nothing
                            End If
                        End If
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        ' Malformed lines and rows with bad or missing fields are caught. The
                        ' parser then carries on with the next line.
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    Catch ex2 As Exception When TypeOf ex2 Is InvalidCastException OrElse TypeOf ex2 Is OverflowException OrElse TypeOf ex2 Is IndexOutOfRangeException
                        ' Catches a row with fewer than 16 fields (IndexOutOfRange) or a LottoMin
                        ' that CInt cannot convert. Such a row is skipped without writing
                        ' anything.
                        MsgBox("Line " & riga & " is not valid and will be skipped.")
                    End Try

                End While
            End Using
            System.Windows.Forms.Application.DoEvents()
        End If

        System.Windows.Forms.Application.DoEvents()
        PrintMsg("Fine Caricamento Anagrafica ...")
        ' Runs whether or not a file was chosen, restoring the cursor that was set to wait before
        ' the loop.
        CursorOn()
        Cursor.Current = Cursors.Default
        fscegli = 0

    End Sub

    ''' <summary>
    ''' Fills the parameters for both the INSERT and the UPDATE from CSV columns 0 to 15. The order
    ''' must stay the same as the column order in both SQL statements.
    ''' </summary>
    Private Sub AddParTitolo(ByVal cmd As OleDbCommand, ByVal campi As String())
        With cmd.Parameters
            .AddWithValue("@Nome", Trim(campi(0)))
            .AddWithValue("@Tipo", Trim(campi(1)))
            .AddWithValue("@Paniere", Trim(campi(2)))
            ' Ticker1 is cleaned with ClearNPC here, just as in the lookup query, so the stored
            ' value matches what the next import will search for.
            .AddWithValue("@Ticker1", Trim(ClearNPC(campi(3))))
            .AddWithValue("@Ticker3", Trim(campi(4)))
            .AddWithValue("@TickerIsin", Trim(campi(5)))
            .AddWithValue("@TickerBloomberg", Trim(campi(6)))
            .AddWithValue("@Valuta", Trim(campi(7)))
            .AddWithValue("@Mercato", Trim(campi(8)))
            .AddWithValue("@Emittente", Trim(campi(9)))
            .AddWithValue("@Scadenza", Trim(campi(10)))
            ' CInt raises an exception on non-numeric text, which sends the whole row to the
            ' catch.
            .AddWithValue("@LottoMin", CInt(campi(11)))
            ' Val never fails. It reads leading digits and always uses a period as the decimal
            ' separator, so "3.5%" gives 3.5, "2,5" gives 2 and "n/a" gives 0.
            .AddWithValue("@Cedola", Val(campi(12)))
            .AddWithValue("@Rendimento", Val(campi(13)))
            .AddWithValue("@Rating", Trim(campi(14)))
            .AddWithValue("@Paese", Trim(campi(15)))
        End With
    End Sub

End Class
