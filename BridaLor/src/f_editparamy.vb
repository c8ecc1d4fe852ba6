''' <summary>
''' A dialog for editing the advanced Yahoo Finance web address settings kept in PreferenzeGenerali.
''' On load it fills each field from those preferences and offers preset base addresses in combo
''' boxes. Each TextChanged handler rebuilds a preview label showing a sample address built from the
''' current parts with the ticker ENEL.MI. OK writes every field back to PreferenzeGenerali and
''' closes; Cancel just closes, so the preferences change only through OK.
''' </summary>
Public Class f_editparamy

    Private Sub f_editparamy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        t_webstorici1.Text = PreferenzeGenerali.YahooAvanzateWebStoriciP1
        ' The historical-data preview is the first part followed by a fixed sample ticker and
        ' query string; t_webstorici1_TextChanged repeats this expression, so a change must be
        ' made in both places.
        tl_esstorici.Text = t_webstorici1.Text + "ENEL.MI?period1=1433030400&period2=1496188800&interval=1d&events=history&crumb="

        ' These are only presets: the combo text is then set from the stored preference, which may
        ' be an address not in the list.
        c_webeod1.Items.Add("http://it.old.finance.yahoo.com/")
        c_webeod1.Items.Add("http://it.finance.yahoo.com/")
        c_webeod1.Items.Add("http://uk.finance.yahoo.com/")
        c_webeod1.Items.Add("http://fr.finance.yahoo.com/")
        c_webeod1.Items.Add("http://de.finance.yahoo.com/")
        c_webeod1.Items.Add("http://es.finance.yahoo.com/")
        c_webeod1.Items.Add("http://hk.finance.yahoo.com/")
        c_webeod1.Items.Add("http://download.finance.yahoo.com/")
        ' Setting Text here may raise the TextChanged handlers while t_webeod2 and t_webeod3 still
        ' hold their designer values; the preview is recomputed once all three parts are loaded.
        c_webeod1.Text = PreferenzeGenerali.YahooAvanzateWebEODP1
        t_webeod2.Text = PreferenzeGenerali.YahooAvanzateWebEODP2
        t_webeod3.Text = PreferenzeGenerali.YahooAvanzateWebEODP3
        ' The EOD preview is part 1, then part 2, then the ticker, then part 3; for example "A",
        ' "B" and "C" give "ABENEL.MIC".
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "ENEL.MI" + t_webeod3.Text

        c_webtitolo.Items.Add("http://it.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://uk.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://fr.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://de.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://es.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://hk.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://finance.yahoo.com/q?s=")
        c_webtitolo.Text = PreferenzeGenerali.YahooAvanzateWebPaginaTitolo

        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/it/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/uk/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/fr/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/de/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/es/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/us/cpi/index.html")
        c_webricerca.Text = PreferenzeGenerali.YahooAvanzateWebPAginaRicerca

    End Sub

    Private Sub t_webstorici1_TextChanged(sender As System.Object, e As System.EventArgs) Handles t_webstorici1.TextChanged
        tl_esstorici.Text = t_webstorici1.Text + "ENEL.MI?period1=1433030400&period2=1496188800&interval=1d&events=history&crumb="
    End Sub

    ''' <summary>
    ''' All three EOD handlers share this expression, so the preview follows edits to any one part.
    ''' </summary>
    Private Sub c_webeod1_TextChanged(sender As System.Object, e As System.EventArgs) Handles c_webeod1.TextChanged
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "ENEL.MI" + t_webeod3.Text
    End Sub

    Private Sub t_webeod2_TextChanged(sender As System.Object, e As System.EventArgs) Handles t_webeod2.TextChanged
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "ENEL.MI" + t_webeod3.Text
    End Sub

    Private Sub t_webeod3_TextChanged(sender As System.Object, e As System.EventArgs) Handles t_webeod3.TextChanged
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "ENEL.MI" + t_webeod3.Text
    End Sub

    ''' <summary>
    ''' Nothing is written back, because fields reach PreferenzeGenerali only in ok_Click.
    ''' </summary>
    Private Sub annulla_Click(sender As System.Object, e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    Private Sub ok_Click(sender As System.Object, e As System.EventArgs) Handles ok.Click

        ' Values are stored exactly as typed, with no checking; combo text can be typed freely
        ' rather than chosen from the presets.
        PreferenzeGenerali.YahooAvanzateWebStoriciP1 = t_webstorici1.Text
        PreferenzeGenerali.YahooAvanzateWebEODP1 = c_webeod1.Text
        PreferenzeGenerali.YahooAvanzateWebEODP2 = t_webeod2.Text
        PreferenzeGenerali.YahooAvanzateWebEODP3 = t_webeod3.Text
        PreferenzeGenerali.YahooAvanzateWebPaginaTitolo = c_webtitolo.Text
        PreferenzeGenerali.YahooAvanzateWebPAginaRicerca = c_webricerca.Text

        Me.Close()

    End Sub

End Class
