''' <summary>
''' Lets the user view and switch the current user's Windows decimal and thousands separators, and
''' choose whether this window is shown again. On load it reads sDecimal and sThousand from the
''' International registry key into shared MMain fields and two labels, and sets the checkbox from
''' the stored preference. Two buttons overwrite the number and currency separators as a swapped
''' pair, period/comma or comma/period. Closing saves the checkbox back to the preference. Two other
''' buttons open a PDF guide and an online help page.
''' </summary>
Public Class f_impint

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        ' Unchecked (0) gives False, while Checked (1) and Indeterminate (2) both give True.
        MMain.PreferenzeGenerali.MostraFinestraOpzioniInternazionali = CType(ch_nonmostrare.CheckState, Boolean)
        Me.Close()
    End Sub
    Private Sub f_impint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' recupera valore sDecimal e sThousand 
        MMain.Value_sDecimal_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")
        MMain.Value_sThousand_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", "")
        l_car1.Text = MMain.Value_sDecimal_C_U
        l_car2.Text = MMain.Value_sThousand_C_U
        ' A stored -1 becomes 1 (Checked) through Math.Abs, and 0 stays Unchecked.
        ch_nonmostrare.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.MostraFinestraOpzioniInternazionali))
    End Sub
    Private Sub asspunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles asspunto.Click
        ' Number and currency separators are written together so they stay paired, and the labels
        ' are set from constants rather than read back from the registry.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", ",")
        l_car1.Text = "."
        l_car2.Text = ","
        ' Only the registry changes here; the MMain separator fields still hold the values read at
        ' load.
        MsgBox("L'impostazione del punto come separatore decimale è avvenuta con successo. " & vbCrLf & _
               "Si consiglia di riavviare BridaLor per rendere effettive le modifiche nel programma.")
    End Sub
    Private Sub assvirgola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles assvirgola.Click
        ' Mirror of the period handler with the two characters swapped.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", ".")
        l_car1.Text = ","
        l_car2.Text = "."
        MsgBox("L'impostazione della virgola come separatore decimale è avvenuta con successo. " & vbCrLf & _
               "Si consiglia di riavviare BridaLor per rendere effettive le modifiche nel programma.")
    End Sub
    Private Sub guidaexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guidaexcel.Click
        On Error Resume Next
        ' The working folder is the root of the application's drive, for example "C:\". Show mode
        ' SW_SHOWNORMAL opens a normal window, and any failure is skipped silently.
        ShellExecute(Me.Handle.ToInt32, vbNullString, path_db & "Documenti\ImpostazioniExcel.pdf", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
    Private Sub aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aiuto.Click
        On Error Resume Next
        ' Same call as the PDF guide, but the target is a web address, so the system's default
        ' handler for it opens the page.
        ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.software-help.example/guida-online/installazione-e-primo-avviamento", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
