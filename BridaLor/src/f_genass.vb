''' <summary>
''' Builds an asset split from an age field and two drop-downs and writes the result into the
''' f_portafogli text boxes. Load fills a four-entry risk-profile list and a numeric list, each
''' defaulting to its first entry. The click handler takes the profile's base equity share and adds
''' 4 points per unit of the second list and an age adjustment. It clamps and rounds that equity
''' share, then divides the remainder between cash and bonds by the profile's cash ratio before
''' closing the form.
''' </summary>
Public Class f_genass

    Private Sub f_genass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        combo1.Items.Add("Ultra Conservativo (minimo rischio)")
        combo1.Items.Add("Conservativo")
        combo1.Items.Add("Accrescitivo")
        combo1.Items.Add("Aggressivo (massimo rischio)")
        combo1.SelectedIndex = 0 ' valore di default ....
        combo2.Items.Add("1")
        combo2.Items.Add("2")
        combo2.Items.Add("3")
        combo2.Items.Add("4")
        combo2.Items.Add("5")
        combo2.Items.Add("6")
        combo2.Items.Add("7")
        combo2.Items.Add("8")
        combo2.Items.Add("9")
        combo2.Items.Add("10")
        combo2.Items.Add("15")
        combo2.Items.Add("30")
        combo2.SelectedIndex = 0 ' valore di default ....

    End Sub

    Private Sub genera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genera.Click

        Dim coeff_tot As Single, coeff_mon As Single, coeff_bon As Single
        Dim coeff_eta As Single
        ' determinazione coefficiente età investitore
        If Val(t_eta.Text) = 0 Then
            MsgBox("Parametro Età non corretto !!!  Reinserire il valore ...  ", MsgBoxStyle.Exclamation, "Applicazione Miroto ...")
            t_eta.Select()
        Else
            ' Ultra-Conservative
            If combo1.SelectedIndex = 0 Then
                ' Since 4.6 / 1.15 = 4, choosing "1" gives 2 + 4 = 6.
                coeff_tot = 2 + Val(combo2.Text) * 4.6 / 1.15
                coeff_mon = 40
                coeff_bon = 60
                ' Conservative
            ElseIf combo1.SelectedIndex = 1 Then
                coeff_tot = 16 + Val(combo2.Text) * 4.6 / 1.15
                coeff_mon = 35
                coeff_bon = 65
                ' Growth
            ElseIf combo1.SelectedIndex = 2 Then
                coeff_tot = 38 + Val(combo2.Text) * 4.6 / 1.15
                coeff_mon = 30
                coeff_bon = 70
                ' Ultra-Aggressive
            ElseIf combo1.SelectedIndex = 3 Then
                coeff_tot = 60 + Val(combo2.Text) * 4.6 / 1.15
                coeff_mon = 100
                coeff_bon = 0
            End If
            ' in base all'età dell'investitore, modifico il coeff. dell'Investimento in Azioni e Variabile ...
            If Val(t_eta.Text) < 35 Then
                ' Both age branches equal 1 - 0.35 * |age - 35|; for example, age 30 gives 1 -
                ' 1.75 = -0.75.
                coeff_eta = 1 - 0.35 * (35 - Val(t_eta.Text))
            ElseIf Val(t_eta.Text) = 35 Then
                coeff_eta = 1
            ElseIf Val(t_eta.Text) > 35 Then
                coeff_eta = 1 - 0.35 * (Val(t_eta.Text) - 35)
            End If
            coeff_tot = coeff_tot + coeff_eta
            If coeff_tot < 0 Then coeff_tot = 0
            If coeff_tot > 100 Then coeff_tot = 100
            ' Format with "0" rounds to a whole number and Val parses it back; for example, 6 -
            ' 0.75 = 5.25 becomes 5.
            coeff_tot = Val(Format$(coeff_tot, "0"))
            ' coeff_eta is reused as the non-equity remainder; continuing the example, 100 - 5 =
            ' 95.
            coeff_eta = 100 - coeff_tot
            ' in base al parametro -propensione al rischio- individuo la ripartizione tra TREASURY MONETARIO e TREASURY BONDS
            coeff_mon = Val(Format$(coeff_eta / 100 * coeff_mon, "0"))
            coeff_bon = 100 - coeff_tot - coeff_mon
            ' At 100% equity both cash and bonds come out 0, so 2 points are moved to cash.
            If coeff_tot = 100 Then
                coeff_tot = 98
                coeff_mon = 2
            End If
            f_portafogli.t_percsicav.Text = "0.00"
            f_portafogli.t_percazionari.Text = Format$(coeff_tot, "0.00")
            f_portafogli.t_percbilanciati.Text = "0.00"
            f_portafogli.t_percflessibili.Text = "0.00"
            f_portafogli.t_percobbligazionari.Text = Format$(coeff_bon, "0.00")
            f_portafogli.t_percliquidita.Text = Format$(coeff_mon, "0.00")
            Me.Close()
        End If
    End Sub
End Class
