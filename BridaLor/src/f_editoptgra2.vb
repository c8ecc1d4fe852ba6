''' <summary>
''' Lets the user split a chart's height among three stacked areas (indicator, chart, volume) as
''' percentages, separately for the GraficoTitoli and GraficoFondi preferences on two tabs, and set
''' a day count for each. Each spinner change rebalances another spinner so the three shares sum to
''' 100, writes all three straight into PreferenzeGenerali and redraws three stacked PictureBoxes as
''' a preview. Because the preferences change live, Load snapshots the starting shares into
''' areeIniziali. The cancel button writes that snapshot back, while OK copies the spinners and the
''' day text boxes. The flagrefresh field switches the ValueChanged handlers off while code sets
''' several spinners in a row.
''' </summary>
Public Class f_editoptgra2

    ''' <summary>
    ''' Gate for the six ValueChanged handlers. While it is 0 they do nothing, so Load and the
    ''' default buttons can fill spinners without triggering rebalances. Setting it to -1 turns them
    ''' on.
    ''' </summary>
    Dim flagrefresh As Integer

    ''' <summary>
    ''' Shares as loaded, put back into the preferences when the dialog is cancelled.
    ''' </summary>
    Dim areeIniziali() As Decimal

    ''' <summary>
    ''' Activated fires every time the form is activated, not only on first display, so the tab goes
    ''' back to this choice whenever the form is reactivated.
    ''' </summary>
    Private Sub f_editoptgra2_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' A GraficoScreenDefault of 1 opens the first tab; any other value opens the second.
        If (PreferenzeGenerali.GraficoScreenDefault = 1) Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If
    End Sub

    Private Sub f_editoptgra2_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Handlers stay off while the spinners are filled. Otherwise setting NumericUpDown1 first
        ' would rebalance against the old value still in NumericUpDown2.
        flagrefresh = 0

        NumericUpDown1.Value = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore
        NumericUpDown2.Value = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico
        NumericUpDown3.Value = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume
        ' Copying the spinner values back makes the preferences hold exactly what the spinners
        ' display, so the snapshot and the later live updates start from the same numbers.
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
        ' The preview scale is two pixels per percent, and each box starts where the previous one
        ' ends. For example, 17/70/13 gives heights 34, 140 and 26, with box 2 at
        ' PictureBox1.Top+34 and box 3 at PictureBox2.Top+140, for 200 pixels in all.
        PictureBox1.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
        PictureBox2.Top = PictureBox1.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
        PictureBox2.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
        PictureBox3.Top = PictureBox2.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
        PictureBox3.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume * 2
        ' The day count is only shown here; nothing reads the box back except OK.
        t_nggvuoti.Text = PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni

        NumericUpDown1b.Value = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore
        NumericUpDown2b.Value = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico
        NumericUpDown3b.Value = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
        PictureBox1b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
        PictureBox2b.Top = PictureBox1b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
        PictureBox2b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
        PictureBox3b.Top = PictureBox2b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
        PictureBox3b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume * 2
        t_nggvuotib.Text = PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni

        ' Taken after the write-back and before the handlers are enabled. Indices 0–2 hold the
        ' GraficoTitoli shares and 3–5 the GraficoFondi shares, the order annulla_Click relies on.
        areeIniziali = New Decimal() {NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value, NumericUpDown1b.Value, NumericUpDown2b.Value, NumericUpDown3b.Value}

        flagrefresh = -1

    End Sub

    ''' <summary>
    ''' The handlers have already written edited shares into the preferences, so cancel must restore
    ''' all six from the snapshot. Day counts need no restore because only OK writes them.
    ''' </summary>
    Private Sub annulla_Click(sender As Object, e As EventArgs) Handles annulla.Click
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = areeIniziali(0)
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = areeIniziali(1)
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = areeIniziali(2)
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = areeIniziali(3)
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = areeIniziali(4)
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = areeIniziali(5)
        Me.Close()
    End Sub

    Private Sub ok_Click(sender As Object, e As EventArgs) Handles ok.Click

        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
        ' Val reads the leading number of the text: "12abc" gives 12, while text that does not
        ' start with a number gives 0.
        PreferenzeGenerali.GraficoTitoli.AreaSbalzoNumeroGiorni = Val(t_nggvuoti.Text)

        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
        PreferenzeGenerali.GraficoFondi.AreaSbalzoNumeroGiorni = Val(t_nggvuotib.Text)

        Me.Close()

    End Sub

    ''' <summary>
    ''' The volume spinner absorbs the change. If fewer than 3 points would remain, this spinner is
    ''' pulled back to leave exactly 3. That assignment re-enters this handler, which then finds 3
    ''' left and sets volume to 3. For example, with NumericUpDown2 at 70, typing 29 leaves 1, so
    ''' the value becomes 27 and volume becomes 3.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        If (flagrefresh = 0) Then

        Else
            If ((100 - NumericUpDown1.Value - NumericUpDown2.Value) >= 3) Then
                ' Setting volume fires NumericUpDown3_ValueChanged, which recomputes
                ' NumericUpDown1 as 100 minus volume minus chart. That equals its current value,
                ' so nothing changes and the cascade stops. For example, 17→20 with chart 70 gives
                ' volume 10, and the volume handler computes 20 again.
                NumericUpDown3.Value = 100 - NumericUpDown1.Value - NumericUpDown2.Value
            Else
                NumericUpDown1.Value = 100 - NumericUpDown2.Value - 3
            End If
            ' The preferences are updated on every change, not only on OK; the preview is redrawn
            ' with the same layout as in Load.
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
            PictureBox1.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Top = PictureBox1.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Top = PictureBox2.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume * 2
        End If

    End Sub

    ''' <summary>
    ''' Same as the NumericUpDown1 handler, but here the chart spinner is the one pulled back. For
    ''' example, with indicator 17, typing 82 leaves 1, so the chart becomes 80 and the re-entered
    ''' handler sets volume to 3.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        If (flagrefresh = 0) Then
        Else
            If ((100 - NumericUpDown1.Value - NumericUpDown2.Value) >= 3) Then
                NumericUpDown3.Value = 100 - NumericUpDown1.Value - NumericUpDown2.Value
            Else
                NumericUpDown2.Value = 100 - NumericUpDown1.Value - 3
            End If
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
            PictureBox1.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Top = PictureBox1.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Top = PictureBox2.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume * 2
        End If

    End Sub

    ''' <summary>
    ''' Changing volume is absorbed by the indicator spinner, not the chart spinner. The indicator
    ''' is kept at 3 or more. For example, with chart 70, typing 28 leaves 2, so volume becomes 27
    ''' and the re-entered handler sets the indicator to 3.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown3.ValueChanged
        If (flagrefresh = 0) Then
        Else
            If ((100 - NumericUpDown3.Value - NumericUpDown2.Value) >= 3) Then
                NumericUpDown1.Value = 100 - NumericUpDown3.Value - NumericUpDown2.Value
            Else
                NumericUpDown3.Value = 100 - NumericUpDown2.Value - 3
            End If
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
            PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
            PictureBox1.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Top = PictureBox1.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
            PictureBox2.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Top = PictureBox2.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
            PictureBox3.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume * 2
        End If
    End Sub

    ''' <summary>
    ''' Mirror of NumericUpDown1_ValueChanged for the second tab: the same rebalance on the b
    ''' spinners, written into GraficoFondi.
    ''' </summary>
    Private Sub NumericUpDown1b_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1b.ValueChanged
        If (flagrefresh = 0) Then
        Else
            If ((100 - NumericUpDown1b.Value - NumericUpDown2b.Value) >= 3) Then
                NumericUpDown3b.Value = 100 - NumericUpDown1b.Value - NumericUpDown2b.Value
            Else
                NumericUpDown1b.Value = 100 - NumericUpDown2b.Value - 3
            End If
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
            PictureBox1b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Top = PictureBox1b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Top = PictureBox2b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume * 2
        End If

    End Sub

    ''' <summary>
    ''' Mirror of NumericUpDown2_ValueChanged for the b spinners: the chart share is pulled back so
    ''' volume keeps at least 3.
    ''' </summary>
    Private Sub NumericUpDown2b_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2b.ValueChanged
        If (flagrefresh = 0) Then
        Else
            If ((100 - NumericUpDown1b.Value - NumericUpDown2b.Value) >= 3) Then
                NumericUpDown3b.Value = 100 - NumericUpDown1b.Value - NumericUpDown2b.Value
            Else
                NumericUpDown2b.Value = 100 - NumericUpDown1b.Value - 3
            End If
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
            PictureBox1b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Top = PictureBox1b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Top = PictureBox2b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume * 2
        End If
    End Sub

    ''' <summary>
    ''' Mirror of NumericUpDown3_ValueChanged for the b spinners: volume changes are absorbed by the
    ''' indicator share, which keeps at least 3.
    ''' </summary>
    Private Sub NumericUpDown3b_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown3b.ValueChanged
        If (flagrefresh = 0) Then
        Else
            If ((100 - NumericUpDown3b.Value - NumericUpDown2b.Value) >= 3) Then
                NumericUpDown1b.Value = 100 - NumericUpDown3b.Value - NumericUpDown2b.Value
            Else
                NumericUpDown3b.Value = 100 - NumericUpDown2b.Value - 3
            End If
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
            PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
            PictureBox1b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Top = PictureBox1b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
            PictureBox2b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Top = PictureBox2b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
            PictureBox3b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume * 2
        End If
    End Sub

    ''' <summary>
    ''' Resets only the first tab's shares to 17/70/13, which sum to 100; its day count is left as
    ''' it is. The handlers are off so intermediate states, such as indicator 17 against the old
    ''' chart value, are not rebalanced.
    ''' </summary>
    Private Sub ValoriDef_Click(sender As Object, e As EventArgs) Handles ValoriDef.Click
        flagrefresh = 0

        NumericUpDown1.Value = 17
        NumericUpDown2.Value = 70
        NumericUpDown3.Value = 13
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = NumericUpDown1.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = NumericUpDown2.Value
        PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = NumericUpDown3.Value
        ' The preview is redrawn by hand because the switched-off handlers did not do it.
        PictureBox1.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
        PictureBox2.Top = PictureBox1.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore * 2
        PictureBox2.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
        PictureBox3.Top = PictureBox2.Top + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico * 2
        PictureBox3.Height = PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume * 2
        ' The spinners now sum to 100, so edits can be rebalanced again.
        flagrefresh = -1

    End Sub

    ''' <summary>
    ''' Same reset for the second tab, touching only GraficoFondi and its preview.
    ''' </summary>
    Private Sub ValoriDefb_Click(sender As Object, e As EventArgs) Handles ValoriDefb.Click

        flagrefresh = 0

        NumericUpDown1b.Value = 17
        NumericUpDown2b.Value = 70
        NumericUpDown3b.Value = 13
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = NumericUpDown1b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = NumericUpDown2b.Value
        PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = NumericUpDown3b.Value
        PictureBox1b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
        PictureBox2b.Top = PictureBox1b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore * 2
        PictureBox2b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
        PictureBox3b.Top = PictureBox2b.Top + PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico * 2
        PictureBox3b.Height = PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume * 2
        flagrefresh = -1

    End Sub

End Class
