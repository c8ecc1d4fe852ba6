''' <summary>
''' Registration form where the user enters user name, company and code, and the result is saved as
''' the program's registration state. The form loads the shared utente, azienda and codice values
''' into the three text boxes, and the text-change handlers enable OK once CheckECode returns
''' nonzero. OK writes either the entered values or the NOTREG placeholders to row RN=3 of
''' TradingSystems and to the two "Settings" registry entries, and sets PGLABEL. Cancel ends the
''' whole application, while Button1 continues with the placeholders and calls VerFormat1. The
''' remaining links open web pages or a mail client through ShellExecute.
''' </summary>
Public Class f_text

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        utente = text_1.Text
        azienda = text_2.Text
        codice = text_3.Text

        ' The shared globals are assigned before this check, so they keep the typed values even if
        ' the code is rejected, until the else branch overwrites them.
        If (CheckECode(utente, azienda, codice) <> 0) Then

            Dim command As New OleDb.OleDbCommand
            With command
                .Connection = DBConnessione
                .CommandType = CommandType.Text
                ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
                ' must stay in Titolo, Portafoglio, Mercato order.
                .CommandText = "UPDATE TradingSystems SET Titolo=?, Portafoglio=?, Mercato=? WHERE RN=3"
                .Parameters.AddWithValue("@Titolo", CheckBlank(Trim(utente)))
                .Parameters.AddWithValue("@Portafoglio", CheckBlank(Trim(azienda)))
                .Parameters.AddWithValue("@Mercato", CheckBlank(Trim(codice)))
                .ExecuteNonQuery()
            End With
            command = Nothing

            Dim bb As String = utente
            Dim cc As String = azienda
            Dim dd As String = codice

            ' Set1 is built from user and company joined with no separator, so "ab" + "cd" and "a"
            ' + "bcd" both pass "abcd" to IncrS.
            SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(bb + cc)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(dd)))

            ' For example, company "XYZ" gives a label ending in "  [XYZ]" after the user name.
            PGLABEL = PROGRAM + "  Ver. " + VER + "  -  " + utente + "  [" + azienda + "]"

            Me.Close()

        Else

            ' On a rejected code, the placeholders replace all three values in the database row,
            ' the registry and the title label, the same way a valid code would.
            utente = NOTREG1
            azienda = NOTREG2
            codice = NOTREG1
            PGLABEL = NOTREG1 + " " + NOTREG2

            Dim command As New OleDb.OleDbCommand
            With command
                .Connection = DBConnessione
                .CommandTimeout = 20
                .CommandType = CommandType.Text
                .CommandText = "UPDATE TradingSystems SET Titolo=?, Portafoglio=?, Mercato=? WHERE RN=3"
                .Parameters.AddWithValue("@Titolo", CheckBlank(Trim(utente)))
                .Parameters.AddWithValue("@Portafoglio", CheckBlank(Trim(azienda)))
                .Parameters.AddWithValue("@Mercato", CheckBlank(Trim(codice)))
                .ExecuteNonQuery()
            End With
            command = Nothing

            Dim bb As String = utente
            Dim cc As String = azienda
            Dim dd As String = codice

            SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(bb + cc)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(dd)))

            ' OK stays disabled until one of the TextChanged handlers sees a code that CheckECode
            ' accepts.
            OK.Enabled = False
            MsgBox(PGLABEL, MsgBoxStyle.Critical, utente)

        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' After closing the form and the connections, End stops the process, so nothing after this
        ' handler runs.
        Close() : CloseAllConn() : End
    End Sub

    Private Sub f_text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        text_1.Text = utente
        text_2.Text = azienda
        text_3.Text = codice
    End Sub

    Private Sub lblink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink1.LinkClicked

        Dim hWnd As Int32
        hWnd = Me.Handle.ToInt32

        Dim strFile As String = "https://www.tradingvendor.example/"
        ' Working directory is the application's drive root, e.g. "C:\Apps\Miroto" gives "C:\".
        Dim strDir As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hWnd, Nothing, strFile, Nothing, strDir, SW_SHOWNORMAL)
    End Sub
    Private Sub lblink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink2.LinkClicked

        Dim hWnd As Int32
        hWnd = Me.Handle.ToInt32
        Dim strFile As String = "mailto:software@tradingvendor.example"
        Dim strDir As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hWnd, Nothing, strFile, Nothing, strDir, SW_SHOWNORMAL)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        utente = NOTREG1
        azienda = NOTREG2
        codice = NOTREG1
        ' The same placeholder state as a rejected code, but nothing is written to the database or
        ' the registry here.
        PGLABEL = NOTREG1 + " " + NOTREG2

        Me.Close()

        VerFormat1()

    End Sub

    Private Sub text_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_1.TextChanged

        ' The handlers only ever enable OK, so editing a field never disables it again.
        If (CheckECode(text_1.Text, text_2.Text, text_3.Text) <> 0) Then
            OK.Enabled = True
        End If

    End Sub

    Private Sub text_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_2.TextChanged
        If (CheckECode(text_1.Text, text_2.Text, text_3.Text) <> 0) Then
            OK.Enabled = True
        End If
    End Sub

    Private Sub text_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_3.TextChanged
        ' Unlike the other two fields, the code box is checked only when it holds exactly 24
        ' characters, so partial codes never reach CheckECode from here.
        If Len(text_3.Text) = 24 Then
            If (CheckECode(text_1.Text, text_2.Text, text_3.Text) <> 0) Then
                OK.Enabled = True
            End If
        End If
    End Sub

    Private Sub acquista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acquista.Click
        Dim hWnd As Int32
        hWnd = Me.Handle.ToInt32

        Dim strFile As String = "https://www.tradingvendor.example/licenza"
        Dim strDir As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hWnd, Nothing, strFile, Nothing, strDir, SW_SHOWNORMAL)
    End Sub

    Private Sub info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles info.Click
        ' Any error raised while opening the page is ignored, and the handler returns without a
        ' message.
        On Error Resume Next
        Dim hWnd As Int32
        hWnd = Me.Handle.ToInt32

        Dim strFile As String = "https://www.tradingvendor.example/licenza"
        Dim strDir As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hWnd, vbNullString, strFile, Nothing, strDir, SW_SHOWNORMAL)
    End Sub

    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        On Error Resume Next
        Dim hWnd As Int32
        hWnd = Me.Handle.ToInt32

        Dim strFile As String = "https://www.tradingvendor.example/guida-online/installazione-e-primo-avviamento"
        Dim strDir As String = Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\"
        ShellExecute(hWnd, vbNullString, strFile, Nothing, strDir, SW_SHOWNORMAL)
    End Sub
End Class
