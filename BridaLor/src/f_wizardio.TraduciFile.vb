' Lets the user pick one or more delimited text files and rebuilds a single semicolon-separated
' export from them, taking a timestamp and one scaled value from each data row. Each row's date
' and time are joined into a timestamp with a fixed +01:00 offset. Column 93 is multiplied by 2.5
' and written with a comma decimal separator. Lines from every selected file accumulate in
' testoCsv and are written once at the end, replacing the earlier export. A second handler opens
' the online guide through ShellExecute.
Imports System.Data.OleDb

Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim colonne As String() = New String(11) {}
        Dim filelist As String() = New String(10) {}
        Dim daFileCSV As String = "c:\Sviluppo\Progetto\Software\MicroSD\Impianto\SD10\DATA\Import\Esportazione.csv"
        Dim cont As Integer
        Dim datagrid As OleDbDataAdapter
        Dim busInsert As OleDbCommand
        Dim dataset As DataSet
        Dim busString As String
        Dim chiuditrans As Single
        Dim appodg As String
        Dim appoDataFormattata As String
        Dim appoCampoVal As String
        Dim diviDec As Single
        Dim appodatoDec As Single
        Dim appoDec As String
        Dim appoDat As String
        Dim linaggiunta As String
        Dim testoCsv As String = ""

        Dim nomeTitolo As String
        Dim appoTitolo As String

        MMain.PrintMsg("Caricamento Dati da File ASCII ...")

        'Open the Files
        Dim x As Integer

        Dim Acquisizione As System.Windows.Forms.OpenFileDialog

        Acquisizione = New System.Windows.Forms.OpenFileDialog
        Acquisizione.Title = "Import Dati da File ASCII ..."
        Acquisizione.InitialDirectory = "c:\Sviluppo\Progetto\Software\MicroSD\Impianto\SD10\DATA\Import\"
        Acquisizione.AddExtension = True
        Acquisizione.DefaultExt = "csv"
        Acquisizione.Multiselect = True
        ' FilterIndex is 1-based, so the following statement maps index 0 of c_estensione to the
        ' PRN entry, 1 to CSV, and so on.
        Acquisizione.Filter = "File PRN (*.prn)|*.prn|File CSV (*.csv)|*.csv|File TXT (*.txt)|*.txt|Tutti i File (*.*)|*.*"

        'MODALE
        Acquisizione.FilterIndex = c_estensione.SelectedIndex + 1
        Acquisizione.Multiselect = True
        Dim nomefile As String
        Dim file1 As String = ""

        Acquisizione.FileName = ""

        If Acquisizione.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            For x = 0 To Acquisizione.FileNames.Length - 1
                ' Each file gets an equal share of 100, for example 25 when four files are
                ' selected.
                ValBarraAvanzamento(100 / Acquisizione.FileNames.Length)

                frmMain.ToolStripStatusLabel.Text = "Importazione del File ASCII: " & Acquisizione.FileNames(x)
                Cursor.Current = Cursors.WaitCursor
                ' Lets the status label and cursor repaint while the loop keeps the UI thread
                ' busy.
                Application.DoEvents()

                nomefile = Acquisizione.FileNames(x)

                If nomefile <> "" Then

                    Dim parserdellaData As New Microsoft.VisualBasic.FileIO.TextFieldParser(nomefile)
                    ' Using disposes the parser, so the file is closed even if parsing throws.
                    Using parserdellaData
                        'We have delimited data
                        parserdellaData.TextFieldType = FileIO.FieldType.Delimited
                        parserdellaData.SetDelimiters(",")

                        'Parse our data
                        Dim gatto As String()
                        Dim valAppo As Single

                        While Not parserdellaData.EndOfData
                            Try
                                gatto = parserdellaData.ReadFields

                                ' Index 93 is read below, so rows with fewer than 94 fields are
                                ' skipped, as is the header row whose first field is "Data".
                                If gatto.Length < 94 OrElse Trim(gatto(0)) = "Data" Then
                                Else

                                    appoDat = Trim(gatto(0))
                                    ' Takes characters 1-4, 6-7 and 9-10 and rejoins them with
                                    ' hyphens, so any single separator at positions 5 and 8 is
                                    ' accepted.
                                    appoDat = Mid(appoDat, 1, 4) & "-" & Mid(appoDat, 6, 2) & "-" & Mid(appoDat, 9, 2)

                                    appoDec = Trim(gatto(1))
                                    ' Keeps only the first five characters, the hours and minutes
                                    ' part.
                                    appoDec = Mid(appoDec, 1, 5)

                                    appodg = Trim(gatto(93))
                                    valAppo = Val(Trim(appodg))
                                    ' Val always reads a dot as the decimal point, so "4.2"
                                    ' becomes 10.5. Str then gives " 10.5", and Trim removes the
                                    ' leading sign space.
                                    valAppo = (valAppo * 2.5)
                                    appodg = Trim(Str(valAppo))

                                    If InStr(appodg, ".") > 0 Then
                                        ' Replaces the first dot with a comma, turning "10.5" into
                                        ' "10,5". Whole results such as "10" have no dot and pass
                                        ' through unchanged.
                                        appodg = Mid(appodg, 1, InStr(appodg, ".") - 1) & "," & Mid(appodg, InStr(appodg, ".") + 1)
                                    End If

                                    ' Produces a line such as
                                    ' "<date>T<hh:mm>:00.0000000+01:00;10,5", with the seconds and
                                    ' offset fixed.
                                    linaggiunta = appoDat & "T" & appoDec & ":00.0000000+01:00;" & appodg

                                    testoCsv = testoCsv & linaggiunta & vbCrLf

                                End If

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' Reports the bad line, and the While loop then continues with the
                                ' next one.
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            End Try

                        End While

                    End Using

                    Application.DoEvents()

                End If

                Application.DoEvents()

            Next
        End If

        Application.DoEvents()

        ' Runs once after all files are read; when the dialog is cancelled or nothing is parsed,
        ' testoCsv is empty and the previous export is kept.
        If testoCsv <> "" Then
            If My.Computer.FileSystem.FileExists(daFileCSV) Then
                ' The old file is deleted first because WriteAllText is called with append True
                ' and would otherwise add to the old contents.
                Kill(daFileCSV)
            End If
            My.Computer.FileSystem.WriteAllText(daFileCSV, testoCsv, True)
        End If

        Application.DoEvents()

        MMain.PrintMsg("Fine Elaborazione ...")
        MMain.CursorOn()

        Cursor.Current = Cursors.Default

        fscegli = 0

    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        ' Any failure from the ShellExecute call is ignored.
        On Error Resume Next

        ' Opens the online guide with the default handler, using the root of the application's
        ' drive as the working directory.
        Call ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.manuale.example/guida-online/wizard-io-import-dati-da-file", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

End Class
