Imports System.IO

Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    Private Sub LoadLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadLTitoli.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Title = "Carica Lista Titoli da File Modello ..."
        ' path_db is joined without a separator, so it must end with a backslash: "D:\Dati\" gives
        ' "D:\Dati\Modelli".
        OpenFileDialog1.InitialDirectory = path_db & "Modelli"
        ' With AddExtension on, a name typed without an extension gets DefaultExt appended, so
        ' "lista" is opened as "lista.lst".
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.DefaultExt = "lst"
        ' With Multiselect off, FileName holds the single chosen path.
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "File Lista (*.lst)|*.lst"
        ' Cancelling the dialog leaves every slot and every title box unchanged.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim Path As String = OpenFileDialog1.FileName
            ' The file is read line by line and stays open until the Close after the twelfth slot.
            Dim sr As StreamReader = My.Computer.FileSystem.OpenTextFileReader(Path)
            ' Every read is guarded by EndOfStream, so a short file fills only the leading slots.
            ' A three-line file sets slots 1 to 3 and leaves 4 to 12 with their earlier numbers
            ' and names. An empty file changes nothing.
            If sr.EndOfStream = False Then
                ' Val takes the leading number of the line and ignores the rest, so "15" and "15
                ' ENI" both give 15. A blank or non-numeric line is not skipped: it still uses up
                ' its slot and stores 0.
                PreferenzeGenerali.LineareTitolo1 = Val(sr.ReadLine)
                t_Titolo1.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo1)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo2 = Val(sr.ReadLine)
                t_Titolo2.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo2)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo3 = Val(sr.ReadLine)
                t_Titolo3.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo3)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo4 = Val(sr.ReadLine)
                t_Titolo4.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo4)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo5 = Val(sr.ReadLine)
                t_Titolo5.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo5)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo6 = Val(sr.ReadLine)
                t_Titolo6.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo6)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo7 = Val(sr.ReadLine)
                t_Titolo7.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo7)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo8 = Val(sr.ReadLine)
                t_Titolo8.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo8)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo9 = Val(sr.ReadLine)
                t_Titolo9.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo9)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo10 = Val(sr.ReadLine)
                t_Titolo10.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo10)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo11 = Val(sr.ReadLine)
                t_Titolo11.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo11)
            End If
            If sr.EndOfStream = False Then
                PreferenzeGenerali.LineareTitolo12 = Val(sr.ReadLine)
                t_Titolo12.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo12)
            End If
            ' Lines after the twelfth are never read, so extra entries in the file are ignored.
            sr.Close()
        End If
    End Sub

    ''' <summary>
    ''' The same handler is repeated for each of the twelve securities, and each one changes only
    ''' its own button.
    ''' </summary>
    Private Sub ColorT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT1.Click
        Dim dlg As New ColorDialog
        ' AllowFullOpen lets the user expand the dialog to define a custom colour beyond the basic
        ' palette.
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        ' The dialog opens on the current button colour, so Cancel keeps it. The button's
        ' BackColor is where the chosen chart colour for this security is kept.
        dlg.Color = ColorT1.BackColor
        ' The swatch is the only place the choice lives until OK is pressed on the form. Then
        ' SaveParametri turns its red, green and blue into LineareTitolo1Colore.
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT1.BackColor = dlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Same steps as ColorT1_Click, bound to ColorT2. SaveParametri reads this swatch into
    ''' LineareTitolo2Colore.
    ''' </summary>
    Private Sub ColorT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT2.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT2.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT2.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT3.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT3.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT3.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT4.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT4.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT4.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT5.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT5.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT5.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT6.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT6.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT6.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT7.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT7.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT7.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT8.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT8.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT8.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT9.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT9.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT9.BackColor = dlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Same steps again for slot 10, whose swatch SaveParametri stores as LineareTitolo10Colore.
    ''' </summary>
    Private Sub ColorT10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT10.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT10.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT10.BackColor = dlg.Color
        End If
    End Sub

    Private Sub ColorT11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT11.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT11.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT11.BackColor = dlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Last of the twelve handlers. ColorT12's swatch feeds LineareTitolo12Colore when the form is
    ''' saved.
    ''' </summary>
    Private Sub ColorT12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorT12.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = ColorT12.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorT12.BackColor = dlg.Color
        End If
    End Sub

    ''' <summary>
    ''' With a null operation the shell runs the target's default verb, so the web address opens in
    ''' the user's default browser. This form's window handle is passed as the owner of any window
    ''' the shell shows.
    ''' </summary>
    Private Sub lblink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink1.LinkClicked
        ' The working folder is the drive root of the application folder: "C:\Programmi\App" gives
        ' "C:\". The last argument SW_SHOWNORMAL asks the shell to show the target window normally.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.tradingsoft.example/", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' The mailto: scheme makes the shell hand the address to the default mail program instead of a
    ''' browser. The other arguments match lblink1.
    ''' </summary>
    Private Sub lblink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink2.LinkClicked
        ShellExecute(Me.Handle.ToInt32, vbNullString, "mailto:info@tradingsoft.example", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Only the three licence text boxes change here, and SaveParametri does not read them.
    ''' </summary>
    Private Sub caricalic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles caricalic.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Title = "Carica i Dati di Licenza da File LIC ..."
        ' Unlike the list loader, the dialog starts in path_db itself, not in a subfolder of it.
        OpenFileDialog1.InitialDirectory = path_db
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.DefaultExt = "lic"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "File di Licenza (*.LIC)|*.lic"
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            Dim Path As String = OpenFileDialog1.FileName
            Dim sr As StreamReader = My.Computer.FileSystem.OpenTextFileReader(Path)
            ' The licence file is read as three lines in order: user, company, licence code. A
            ' missing line leaves its field as it was.
            If sr.EndOfStream = False Then t_utente.Text = sr.ReadLine
            If sr.EndOfStream = False Then t_azienda.Text = sr.ReadLine
            If sr.EndOfStream = False Then t_licenza.Text = sr.ReadLine
        End If
    End Sub

    Private Sub opzioniint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzioniint.Click
        ' A new f_impint is created on every click rather than reusing one instance.
        Dim fintegrazione As New f_impint
        ' This opens modally, so this window waits until the integration settings are closed.
        fintegrazione.ShowDialog()
    End Sub

    ''' <summary>
    ''' Picks the start of the price-history period from a label, counting back from the end date in
    ''' DTPicker2.
    ''' </summary>
    Private Sub c_intervallostorici_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_intervallostorici.SelectedIndexChanged


        ' The text is matched exactly. A single space means no period and leaves the start date
        ' alone, as does any label not listed here, such as "7 Anni" or "9 Anni".
        If c_intervallostorici.Text = " " Then Exit Sub

        ' Each branch changes only DTPicker1. SaveParametri stores its Text as
        ' YahooStoriciScaricaPeriodoDal, so the choice is kept only if OK is pressed. For an end
        ' date on the 15th, "3 Mesi" gives the 15th three months earlier.
        If c_intervallostorici.Text = "1 Mese" Then
            ' DateAdd clamps to the last valid day of the target month, so a 31 March end date
            ' minus one month gives 28 or 29 February. DTPicker1 is the start of the price history
            ' and is always derived from DTPicker2, the end date; changing DTPicker2 later does
            ' not recompute it. If the result falls outside DTPicker1's MinDate or MaxDate, the
            ' assignment throws.
            DTPicker1.Value = DateAdd("m", -1, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "2 Mesi" Then
            DTPicker1.Value = DateAdd("m", -2, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "3 Mesi" Then
            DTPicker1.Value = DateAdd("m", -3, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "4 Mesi" Then
            DTPicker1.Value = DateAdd("m", -4, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "5 Mesi" Then
            DTPicker1.Value = DateAdd("m", -5, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "6 Mesi" Then
            DTPicker1.Value = DateAdd("m", -6, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "7 Mesi" Then
            DTPicker1.Value = DateAdd("m", -7, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "8 Mesi" Then
            DTPicker1.Value = DateAdd("m", -8, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "9 Mesi" Then
            DTPicker1.Value = DateAdd("m", -9, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "10 Mesi" Then
            DTPicker1.Value = DateAdd("m", -10, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "1 Anno" Then
            DTPicker1.Value = DateAdd("yyyy", -1, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "2 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -2, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "3 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -3, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "4 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -4, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "5 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -5, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "6 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -6, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "8 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -8, DTPicker2.Value)
        ElseIf c_intervallostorici.Text = "10 Anni" Then
            DTPicker1.Value = DateAdd("yyyy", -10, DTPicker2.Value)

        End If

    End Sub

    ''' <summary>
    ''' Opens the online help page for these preferences through the same ShellExecute call that the
    ''' links use.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any failure to open the help page is ignored without a message, unlike the two links
        ' above.
        On Error Resume Next
        ' On Error Resume Next stays in force to the end of this short handler, so it covers only
        ' this call.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.tradingsoft.example/guida-online/impostazione-delle-preferenze-dellutente", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Fills in a fixed Metastock folder path in one click.
    ''' </summary>
    Private Sub CartFintrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CartFintrade.Click
        ' This sets the preference at once, not only the text box, so the folder changes even if
        ' the user then leaves the window another way.
        PreferenzeGenerali.MetastockCartellaPrincipale = "C:\FINTRADE\BD"
        ' On OK, SaveParametri copies t_pathms.Text back into the same preference. An edit typed
        ' into the box after this click therefore replaces the fixed path.
        t_pathms.Text = PreferenzeGenerali.MetastockCartellaPrincipale

    End Sub


End Class
