''' <summary>
''' Drives a four-page help window and starts the course videos and online help pages through the
''' Windows shell. The field nscheda is the only state. The two arrow handlers keep it between 1 and
''' 4, then reset which arrow buttons are enabled, rewrite the caption label and move the matching
''' panel into view while pushing the other three aside. Each filmatoNN handler checks that its
''' video exists in the Filmati folder under path_db and opens it with the program associated with
''' the file, or shows a warning when the file is absent. The aiuto and ButtonN handlers pass a
''' fixed web address to the same shell call, which opens it in the default browser.
''' </summary>
Public Class f_videocorso
    ''' <summary>
    ''' Current page number, from 1 to 4. It is a class field, so it keeps its value between clicks,
    ''' and both arrow handlers read it to choose the caption and the visible panel.
    ''' </summary>
    Dim nscheda As Integer

    ''' <summary>
    ''' Resets the counter to the first page when the form loads. The caption, panel positions and
    ''' arrow states are not touched here, so they stay as laid out until the first arrow click
    ''' recalculates them.
    ''' </summary>
    Private Sub f_videocorso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nscheda = 1
    End Sub

    ''' <summary>
    ''' Moves one page forward, then rebuilds the whole page view from nscheda alone. Example: on
    ''' page 3 a click makes nscheda 4, enables Indietro, disables avanti, writes the "Scheda 4 di
    ''' 4" caption and brings p04Conclusione to Left 3.
    ''' </summary>
    Private Sub avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avanti.Click
        ' The cap keeps the counter at 4 if the handler runs on the last page, so it can never
        ' select a page that has no panel and no caption branch.
        If nscheda < 4 Then
            nscheda = nscheda + 1
        End If

        ' Back is enabled on pages 2 to 4 and disabled only on page 1, because there is no earlier
        ' page to step to.
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        ' Forward is disabled only on page 4. Together with the cap above, this stops the user
        ' from moving past the last page.
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If

        ' Exactly one panel is placed at Left 3, the visible position, and the other three are
        ' moved to Left 1000, off to the right. Adding a page means a new branch here, a new panel
        ' reset to 1000 in every other branch, and a new upper limit in place of 4.
        If nscheda = 1 Then
            ' Str puts a leading space before a positive number: Str(1) gives " 1". Trim removes
            ' it, so the caption reads "Scheda 1 di 4" and not "Scheda  1 di 4".
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Benvenuto nel Software Miroto Trader !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Altre funzioni per la gestione dei Dati"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Studi Grafici e Operatività"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Comandi avanzati di Miroto Trader"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub

    ''' <summary>
    ''' Mirror of avanti_Click: steps back one page, never below 1, then runs the same enable and
    ''' panel logic. Example: from page 2 a click gives nscheda 1, disables Indietro, enables avanti
    ''' and shows p01Benvenuto.
    ''' </summary>
    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        ' The floor keeps the counter at 1 if the handler runs on the first page, so the
        ' Select-like chain below always finds a branch.
        If nscheda > 1 Then
            nscheda = nscheda - 1
        End If
        ' The enable rules here are the same as in avanti_Click. Both handlers must agree, or the
        ' arrow states would depend on which arrow was last clicked.
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If

        ' This panel switch and its caption texts duplicate those in avanti_Click. Changing a
        ' caption or a panel in one handler without the other would make a page look different
        ' depending on the direction the user arrived from.
        If nscheda = 1 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Benvenuto nel Software Miroto Trader !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Altre funzioni per la gestione dei Dati"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Studi Grafici e Operatività"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Comandi avanzati di Miroto Trader"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub

    ''' <summary>
    ''' Closes the window. Nothing needs saving, since the page counter is the only state and it is
    ''' set again to 1 by the Load handler.
    ''' </summary>
    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the first course video with the program the shell associates with its file type, or
    ''' shows an error box when the file is not found. filmato02 to filmato16 repeat these steps and
    ''' differ only in the file name and the message text.
    ''' </summary>
    Private Sub filmato01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato01.Click
        ' With Resume Next, any run-time error in the file lookup or the shell call does not stop
        ' the handler. Execution continues with the next statement, so the user sees no error
        ' message.
        On Error Resume Next
        ' rp takes the result code of the shell call. handle and lretval carry this form's window
        ' handle, passed as the owner window of anything the shell shows.
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        ' Dir$ returns a zero-length result when no file matches, so a length of 0 means the video
        ' is missing. The name is appended directly to path_db, so path_db must end with a path
        ' separator for the path to be valid.
        If Len(Dir$(path_db & "Filmati\01 Introduzione al Software BridaLor.wmv")) <> 0 Then
            handle = Me.Handle
            ' The window handle is converted to a 32-bit integer before it is passed as the first
            ' argument of ShellExecute.
            lretval = handle.ToInt32
            ' An empty verb runs the file's default action. The last argument, SW_SHOWNORMAL, is the
            ' normal-window show command. The working folder is the root of the drive the program
            ' runs from, because only the first character of the program path is kept:
            ' "C:\Programmi\Miroto" gives "C:\". This assumes the program runs from a
            ' drive-letter path.
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\01 Introduzione al Software BridaLor.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            ' Shown instead of the launch when the file is missing. vbCritical gives the box the
            ' error icon, and the second string becomes the box's title.
            MsgBox("Filmato 01 Introduzione al Software Miroto X.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Second video, with the same steps as filmato01_Click. The file name appears as three
    ''' separate string literals: in the Dir$ check, in the launch and in the message. Renaming the
    ''' file means editing all three.
    ''' </summary>
    Private Sub filmato02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato02.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        ' The existence check runs before the launch, so a missing file gives the explicit message
        ' instead of relying on the shell to report anything.
        If Len(Dir$(path_db & "Filmati\02 Caricamento dei Dati Storici Yahoo.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\02 Caricamento dei Dati Storici Yahoo.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 02 Caricamento dei Dati Storici Yahoo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Third video. The check, the launch and the warning follow the same order as in the first
    ''' handler.
    ''' </summary>
    Private Sub filmato03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato03.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\03 Caricamento dei Dati Odierni EOD Yahoo.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\03 Caricamento dei Dati Odierni EOD Yahoo.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 03 Caricamento dei Dati Odierni EOD Yahoo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Fourth video, about using an existing database. The launch path is built from path_db each
    ''' time, so a change of path_db between clicks takes effect at once.
    ''' </summary>
    Private Sub filmato04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato04.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\04 Utilizzo di una Base Dati Metastock.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\04 Utilizzo di una Base Dati Metastock.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 04 Utilizzo di una Base Dati Metastock.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Fifth video. Because of Resume Next, a failure to start the associated player leaves only
    ''' the result code in rp, and it is not shown.
    ''' </summary>
    Private Sub filmato05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato05.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\05 Altri Comandi per la Gestione dei Dati.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\05 Altri Comandi per la Gestione dei Dati.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 05 Altri Comandi per la Gestione dei Dati.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Sixth video, on correcting data errors. Apart from the literals it is the same as
    ''' filmato01_Click.
    ''' </summary>
    Private Sub filmato06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato06.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\06 Risoluzione degli Errori sui Dati.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\06 Risoluzione degli Errori sui Dati.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 06 Risoluzione degli Errori sui Dati.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Seventh video. Like the others, it opens in a separate program, and the form stays usable
    ''' while the video plays.
    ''' </summary>
    Private Sub filmato07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato07.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\07 La Barra dei Ticker.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\07 La Barra dei Ticker.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 07 La Barra dei Ticker.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Eighth video, the first of two parts on the advanced chart. The next handler opens the
    ''' second part.
    ''' </summary>
    Private Sub filmato08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato08.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\08 Il Grafico Avanzato - Parte 1.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\08 Il Grafico Avanzato - Parte 1.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 08 Il Grafico Avanzato - Parte 1.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Ninth video, the second part on the advanced chart. Its file name differs from the eighth
    ''' only in the part number.
    ''' </summary>
    Private Sub filmato09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato09.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\09 Il Grafico Avanzato - Parte 2.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\09 Il Grafico Avanzato - Parte 2.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 09 Il Grafico Avanzato - Parte 2.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Tenth video, on the multiple line chart. The working folder passed is the same drive root
    ''' used by every launch in this form.
    ''' </summary>
    Private Sub filmato10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato10.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\10 Il Grafico Lineare Multiplo.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\10 Il Grafico Lineare Multiplo.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 10 Il Grafico Lineare Multiplo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Eleventh video. The file name is matched exactly as spelled in the string, so the file on
    ''' disk must carry the same spelling.
    ''' </summary>
    Private Sub filmato11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato11.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\11 La Gestione dei Tititoli.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\11 La Gestione dei Tititoli.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 11 La Gestione dei Tititoli.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Twelfth video, on portfolio management. Its warning text differs slightly in wording from
    ''' the other handlers, so a search over the messages may not find it.
    ''' </summary>
    Private Sub filmato12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato12.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\12 La Gestione dei Portafogli.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\12 La Gestione dei Portafogli.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 12 La Gestione dei Portafogli.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Thirteenth video, on advanced analysis commands. The same check-then-launch pattern applies.
    ''' </summary>
    Private Sub filmato13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato13.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\13 Comandi Avanzati di Analisi.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\13 Comandi Avanzati di Analisi.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 13 Comandi Avanzati di Analisi.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Fourteenth video, on alarm management. The result code in rp is overwritten on each click
    ''' and not kept.
    ''' </summary>
    Private Sub filmato14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato14.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\14 Gestione di tutti gli Allarmi.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\14 Gestione di tutti gli Allarmi.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 14 Gestione di tutti gli Allarmi.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Fifteenth video. The literals in the check, the launch and the message are spelled
    ''' separately from each other, so they must be kept identical to the file name by hand.
    ''' </summary>
    Private Sub filmato15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato15.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv ")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv  ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv  non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Sixteenth and last video. Adding a seventeenth means a new button, a new handler following
    ''' this pattern, and a file in the same Filmati folder.
    ''' </summary>
    Private Sub filmato16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato16.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        If Len(Dir$(path_db & "Filmati\16 Uso del Trading System Secondario e Principale.wmv")) <> 0 Then
            handle = Me.Handle
            lretval = handle.ToInt32
            rp = ShellExecute(lretval, vbNullString, path_db & "Filmati\16 Uso del Trading System Secondario e Principale.wmv ", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
        Else
            MsgBox("Filmato 16 Uso del Trading System Secondario e Principale.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.fornitore.example ...", vbCritical, "Videocorso Multimediale  -  BridaLor")
        End If
    End Sub

    ''' <summary>
    ''' Opens the index page of the online guide. With an empty verb, the shell hands a web address
    ''' to the default browser. No existence check applies, and because of Resume Next a failed
    ''' launch is not reported.
    ''' </summary>
    Private Sub aiuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aiuto.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        ' The form handle is still passed as the owner window, as in the video handlers, even
        ' though the target is a web page.
        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/index", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

    ''' <summary>
    ''' Opens the guide page on the work environment. Button6 and Button16 open the same address, so
    ''' a change to that page's link has to be made in all three handlers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/ambiente-di-lavoro-e-desktop-di-miroto-trader", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on managing the stock lists used for downloads. The address is a fixed
    ''' literal, so a moved page needs an edit here.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/gestione-liste-titoli-per-il-download-da-yahoo", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on downloading data from the online source. The call has the same form
    ''' as the other guide buttons.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/download-dati-da-fonte-yahoo", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on importing stocks from an external database, the web companion of the
    ''' fourth video.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/importazione-titoli-da-base-dati-metastock", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on the wizard for importing data from a file. Each button maps to one
    ''' fixed page, with no lookup table.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/wizard-io-import-dati-da-file", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on installation and first start-up. Like the other links, it relies on
    ''' a browser being associated with web addresses.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/installazione-e-primo-avviamento-di-miroto", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)

    End Sub

    ''' <summary>
    ''' Same address as Button1 and Button16. The three buttons differ only in their handler name.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/ambiente-di-lavoro-e-desktop-di-miroto-trader", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on the advanced chart for technical analysis. Button9 opens the same
    ''' address.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/grafico-avanzato-per-lanalisi-tecnica", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Same address as Button5, so both buttons lead to one page and a change to its link must be
    ''' made in both.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/grafico-avanzato-per-lanalisi-tecnica", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on the multiple line chart, the web companion of the tenth video.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/grafico-multiplo-lineare", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on managing and editing stocks. The call pattern is unchanged from the
    ''' other link handlers.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/gestione-e-modifica-dei-titoli", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on creating and managing stock portfolios, the web companion of the
    ''' twelfth video.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/creazione-e-gestione-dei-portafogli-titoli", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on the expert system for portfolio analysis. This subject has no video
    ''' handler of its own.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/sistema-esperto-di-analisi-del-portafoglio", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on alarm management, the web companion of the fourteenth video.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/gestione-di-tutti-gli-allarmi", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Third handler for the work-environment page, matching Button1 and Button6. Keep all three in
    ''' step when the link changes.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/ambiente-di-lavoro-e-desktop-di-miroto-trader", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on the main trading system, the web companion of the sixteenth video.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/trading-system-principale", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Opens the guide page on updating the data client. As with every link here, errors from the
    ''' shell call are ignored.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/guida-online-di-miroto-trader/aggiornamento-winborsa-miroto-data-client", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one opens a page outside the online guide section, on the
    ''' database area of the same site.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        On Error Resume Next
        Dim handle As IntPtr, rp As Long
        Dim lretval As Int32

        handle = Me.Handle
        lretval = handle.ToInt32
        rp = ShellExecute(lretval, vbNullString, "https://www.fornitore.example/base-dati", vbNullString, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

End Class
