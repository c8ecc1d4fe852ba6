''' <summary>
''' Preferences (f_opzioni and its dialogs), their keeping across starts, the workspace layouts,
''' the tool bars and windows, and the ticker bar.
''' </summary>
Public Class PreferenzeTests

    ''' <summary>
    ''' The program's title is the application name under which GetSetting, SaveSetting and
    ''' DeleteSetting keep the preferences, the same name that Avvia uses as PROGRAM when it wipes a
    ''' user's saved settings.
    ''' </summary>
    Private Shared ReadOnly Titolo As String = BridaLor.My.MyProject.Application.Info.Title

    ' Three securities, today's values of the first two, and two download lists of the user's.
    Private Shared Sub Dati(ByVal d As String)
        ' The tests below depend on these three rows taking RN 1, 2 and 3 in this order on the
        ' fresh database: "2,1" in the ticker list means ENEL then ENI, and Valori links to them
        ' by those numbers.
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Ticker3) VALUES ('ENI SPA', 'Azioni', 'FTSEMIB', 'ENI', 'ENI3')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Ticker3) VALUES ('ENEL SPA', 'Azioni', 'FTSEMIB', 'ENEL', 'ENEL3')")
        Esegui("INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, Ticker3) VALUES ('FIAT', 'Azioni', 'FTSEMIB', 'F', 'F3')")
        ' Both closes are dated Today, so that the ticker bar finds them as the latest values;
        ' FIAT gets no row in Valori.
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (1, ?, 14.256, 1.5)", Today)
        Esegui("INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (2, ?, 1234.5, -2.25)", Today)
        ' Only the file name without ".lis" appears in the page's list of daily lists. The folder
        ' exists only because Avvia created it, so d must be the folder that Avvia returned.
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Banche.lis"), "ENI.MI,ENI" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "Liste Titoli Yahoo", "Energia.lis"), "ENEL.MI,ENEL" & vbCrLf)
    End Sub

    ' Runs azione; the dialog of type T that it shows is driven by risposta.
    Private Shared Sub Dialogo(Of T As Form)(ByVal azione As Action, ByVal risposta As Action(Of T))
        ' fatto makes risposta run once, even if the timer ticks again before the dialog has
        ' closed. It is also asserted at the end, so a dialog that never appears fails the test
        ' instead of passing silently.
        Dim fatto As Boolean = False
        ' A Windows Forms timer ticks on the UI thread while the dialog's own modal loop pumps
        ' messages, so it reaches the dialog while azione has not yet returned.
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' Mostrata leaves out a dialog that is already visible but still
                                ' inside its Load, whose controls risposta could not yet set.
                                Dim d As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) Mostrata(x))
                                If d IsNot Nothing AndAlso Not fatto Then
                                    fatto = True
                                    risposta(d)
                                End If
                            End Sub
        tm.Start()
        Try
            azione()
        Finally
            ' The timer is stopped even if azione throws, so that it does not keep ticking into
            ' later tests.
            tm.Stop()
        End Try
        Assert.True(fatto)
    End Sub

    Private Shared Function Testi(ByVal barra As ToolStrip) As String()
        ' The first two items of the bar are skipped. The items that remain are one per security
        ' of the list, in the list's order.
        Return barra.Items.Cast(Of ToolStripItem)().Skip(2).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub LePreferenzeSiApronoSullaPaginaRichiestaEOKLeSalva()
        Dati(Avvia())
        ' This holds RNs from the archive: ENEL (2) first, then ENI (1). The page shows them by
        ' their Ticker3.
        PreferenzeGenerali.TickerBarListaTitoli = "2,1"
        ' ftipoprefer chooses the page that f_opzioni opens on: 1 opens "Dati Yahoo", and 10 (next
        ' test) opens "Dati di Licenza".
        ftipoprefer = 1
        Dim f As New f_opzioni
        f.Show()
        Assert.Equal("Dati Yahoo", f.TreeView1.SelectedNode.Text)
        ' A Left of 3 shows that the chosen page's panel has been moved into view.
        Assert.Equal(3, f.p01Yahoo.Left)
        Assert.Equal({"Banche", "Energia"}, f.c_listaodierni.Items.Cast(Of String)().OrderBy(Function(s) s))
        Assert.Equal("Ticker3", f.c_ntickerbar.Text)
        ' Each list entry is padded, and its first 20 characters hold the ticker, so Mid and Trim
        ' recover it.
        Assert.Equal({"ENEL3", "ENI3"}, f.listtitbarra.Items.Cast(Of String)().Select(Function(s) Trim(Mid(s, 1, 20))))
        f.c_listaodierni.Text = "Energia"
        f.t_minuti.Text = "15"
        f.c_numfieldms.Text = "6"
        ' A radius below 1 is a mistake that the save mends to 1.
        f.t_GraficoDimPoint.Text = "0"
        ' Moving entry 0 (ENEL3, RN 2) down swaps the two entries, so the list is saved as "1,2".
        f.listtitbarra.SelectedIndex = 0
        f.muovigiu.PerformClick()
        ' OK saves every field that was typed and then hides the window, as the Visible check and
        ' the asserts that follow show.
        f.ok.PerformClick()
        Assert.False(f.Visible)
        Assert.Equal("Energia", PreferenzeGenerali.YahooEODListaTitoli)
        Assert.Equal(15.0F, PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
        Assert.Equal(6, PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi)
        Assert.Equal(1, PreferenzeGenerali.GraficoTitoli.EntitaDimPoint)
        Assert.Equal("1,2", PreferenzeGenerali.TickerBarListaTitoli)
    End Sub

    <Fact>
    Public Sub AnnullaChiudeSenzaSalvare()
        Avvia()
        ' The licence page is chosen, so the Yahoo field typed next is not on the visible page;
        ' Annulla must still drop it.
        ftipoprefer = 10
        Dim f As New f_opzioni
        f.Show()
        Assert.Equal("Dati di Licenza", f.TreeView1.SelectedNode.Text)
        Assert.Equal(3, f.p14DatiRegistr.Left)
        f.t_minuti.Text = "15"
        f.annulla.PerformClick()
        Assert.False(f.Visible)
        ' The value is still 1.0, the one it held before the dialog, so the typed 15 was not
        ' saved.
        Assert.Equal(1.0F, PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
    End Sub

    <Fact>
    Public Sub IPulsantiDeiGraficiLineariEDegliStoriciSonoCollegati()
        Avvia()
        ' Both linear-chart securities are set first, so that the clearing click has something to
        ' reset.
        PreferenzeGenerali.LineareTitolo1 = 1
        PreferenzeGenerali.LineareTitolo12 = 2
        PreferenzeGenerali.MetastockCartellaPrincipale = "/tmp"
        ftipoprefer = 5
        Dim f As New f_opzioni
        f.Show()
        f.SvuotaLTitoli.PerformClick()
        Assert.Equal(0L, PreferenzeGenerali.LineareTitolo1)
        Assert.Equal(0L, PreferenzeGenerali.LineareTitolo12)
        f.CartFintrade.PerformClick()
        ' This button fills the path field with a fixed folder, whatever path the preferences
        ' held.
        Assert.Equal("C:\FINTRADE\BD", f.t_pathms.Text)
        f.c_intervallostorici.SelectedItem = "6 Mesi"
        ' Choosing "6 Mesi" moves the start date (DTPicker1) to six months before the end date
        ' (DTPicker2). Only the dates are compared, because the pickers also carry a time of day.
        Assert.Equal(DateAdd("m", -6, f.DTPicker2.Value).Date, f.DTPicker1.Value.Date)
        f.Close()
    End Sub

    <Fact>
    Public Sub ISottodialoghiScrivonoLePreferenzeDeiGraficiEDiYahoo()
        Avvia()
        ftipoprefer = 4
        Dim f As New f_opzioni
        f.Show()
        ' Each sub-dialog is opened from a button of page 4. Its OK writes straight into
        ' PreferenzeGenerali, before f_opzioni is confirmed.
        Dialogo(Of f_editoptvis)(Sub() f.buttvisualt.PerformClick(), Sub(d)
                                                                         d.visbollinger.Checked = True
                                                                         d.ok.PerformClick()
                                                                     End Sub)
        Assert.True(PreferenzeGenerali.GraficoTitoli.BollingerPlot)
        Dialogo(Of f_editoptgra)(Sub() f.buttcolorf.PerformClick(), Sub(d)
                                                                        ' The colour box is found by its name inside the
                                                                        ' colori panel. The preference stores it as an ARGB
                                                                        ' integer, which is why the assert compares
                                                                        ' ToArgb().
                                                                        d.colori.Controls("SfondoColore").BackColor = Drawing.Color.Yellow
                                                                        d.ok.PerformClick()
                                                                    End Sub)
        Assert.Equal(Drawing.Color.Yellow.ToArgb(), PreferenzeGenerali.GraficoFondi.SfondoColore)
        Dialogo(Of f_editoptgra2)(Sub() f.buttlayoutt.PerformClick(), Sub(d)
                                                                          ' The value is raised by 3 from whatever share the
                                                                          ' dialog opened with, so the test does not depend on
                                                                          ' the default layout.
                                                                          d.NumericUpDown1.Value = d.NumericUpDown1.Value + 3
                                                                          d.ok.PerformClick()
                                                                      End Sub)
        ' The share added to the indicator is taken from the volume.
        Assert.Equal(100.0F, PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico + PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume)
        Dialogo(Of f_editparamy)(Sub() f.opzioniavanzatey.PerformClick(), Sub(d)
                                                                              ' Whatever is typed here is kept exactly as the
                                                                              ' first part of the history web address.
                                                                              d.t_webstorici1.Text = "http://127.0.0.1:8080/v8/finance/chart/"
                                                                              d.ok.PerformClick()
                                                                          End Sub)
        Assert.Equal("http://127.0.0.1:8080/v8/finance/chart/", PreferenzeGenerali.YahooAvanzateWebStoriciP1)
        f.Close()
    End Sub

    <Fact>
    Public Sub LePreferenzeSopravvivonoAlRiavvioEReimpostaRiportaIDefault()
        Avvia()
        Try
            PreferenzeGenerali.TickerBarListaTitoli = "2,1"
            PreferenzeGenerali.YahooEODListaTitoli = "Energia"
            PreferenzeGenerali.GeneticoProbabilitaCrossover = 0.75
            ' After the save, both strings are blanked in memory, so the asserts after
            ' ReadPreferenze can only pass if the values came back from the stored settings.
            SavePreferenze()
            PreferenzeGenerali.TickerBarListaTitoli = ""
            PreferenzeGenerali.YahooEODListaTitoli = ""
            ' The next start reads them before the program sets its culture, in the user's.
            Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InstalledUICulture
            ReadPreferenze()
            ' The culture is put back to the one Avvia set, so that the rest of the test formats
            ' numbers as before.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Assert.Equal("2,1", PreferenzeGenerali.TickerBarListaTitoli)
            Assert.Equal("Energia", PreferenzeGenerali.YahooEODListaTitoli)
            ' The comparison allows for 5 decimal places, because the probability is stored and
            ' read back as a number in text form.
            Assert.Equal(0.75, PreferenzeGenerali.GeneticoProbabilitaCrossover, 5)
            ' With 0, the main window does not reopen a saved workspace when it starts.
            PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0
            Dim m As frmMain = Forms.frmMain
            m.Show()
            ' Answering No leaves every preference as it was.
            Messaggi(Sub() m.RipristinaPreferenzeDefault.PerformClick(), DialogResult.No)
            Assert.Equal("2,1", PreferenzeGenerali.TickerBarListaTitoli)
            ' The same click, answered Yes, shows this single question, and the reset then empties
            ' the ticker list.
            Assert.Equal({"Si desidera cancellare tutte le Preferenze attuali e reimpostarle con i valori di default ?"}, Messaggi(Sub() m.RipristinaPreferenzeDefault.PerformClick(), DialogResult.Yes))
            Assert.Equal("", PreferenzeGenerali.TickerBarListaTitoli)
            ' After the reset, the stored settings hold the default values again; the Yahoo list
            ' is back to its sample name.
            Assert.Equal("LISTA ESEMPIO", GetSetting(Titolo, "Settings\Options", "YahooEODListaTitoli", ""))
        Finally
            ' DeleteSetting raises an error when the section does not exist, so it is called only
            ' when some setting was saved.
            If GetAllSettings(Titolo, "Settings\Options") IsNot Nothing Then DeleteSetting(Titolo, "Settings\Options")
        End Try
    End Sub

    <Fact>
    Public Sub LAreaDiLavoroSiSalvaAllaChiusuraESiRiapreAllAvvio()
        Avvia()
        ' With 1, closing the main window writes the open windows to Default.alx, and the next
        ' start reopens them.
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 1
        PreferenzeGenerali.GeneraleCaricaManualePDF = 0
        Dim m As frmMain = Forms.frmMain
        m.Show()
        m.ArchivioPortafoglio.PerformClick()
        Forms.f_portafogli.Location = New Drawing.Point(40, 30)
        m.Close()
        ' Each line of Default.alx begins with the form's name followed by its X and Y position.
        Assert.Contains("f_portafogli,40,30,", File.ReadAllText(path_db & "Modelli\Default.alx"))
        ' My.Forms gives a new frmMain once the previous one has been closed and disposed, which
        ' stands in for a restart.
        m = Forms.frmMain
        m.Show()
        ' The portfolio window comes back as a child of the new main window, at the position that
        ' was saved.
        Assert.Same(m, Forms.f_portafogli.MdiParent)
        Assert.Equal(New Drawing.Point(40, 30), Forms.f_portafogli.Location)
        m.Close()
    End Sub

    <Fact>
    Public Sub EsciSalvaLaDisposizioneEChiudeTutteLeFinestre()
        Avvia()
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0
        Dim m As frmMain = Forms.frmMain
        m.Show()
        m.ArchivioPortafoglio.PerformClick()
        ' Exit saves the layout even though the workspace option is 0, and then closes every
        ' window.
        m.ExitToolStripMenuItem.PerformClick()
        ' The program's loop takes the quit message that Exit leaves.
        Application.DoEvents()
        Assert.Empty(Application.OpenForms)
        ' The layout holds the main window first and then its one child, in that order.
        Assert.Equal({"frmMain", "f_portafogli"}, File.ReadAllLines(path_db & "Modelli\Default.alx").Select(Function(r) r.Split(","c)(0)))
    End Sub

    <Fact>
    Public Sub LeBarreELeFinestreSiDispongonoESiRicordanoAlRiavvio()
        Avvia()
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0
        Dim m As frmMain = Forms.frmMain
        m.Show()
        ' Each of these menu items toggles its bar. From the start state, the first click hides
        ' the main bar and the second shows the history download bar.
        m.ToolBarToolStripMenuItem.PerformClick()
        m.StoriciToolStripMenuItem.PerformClick()
        Assert.False(m.ToolStrip.Visible)
        Assert.True(m.DownloadSTToolStrip.Visible)
        m.ArchivioPortafoglio.PerformClick()
        ' EditAll opens a second child window, so there are two windows to tile.
        m.EditAll.PerformClick()
        m.TileVerticalToolStripMenuItem.PerformClick()
        Assert.Equal(2, m.MdiChildren.Length)
        ' Vertical tiling puts the windows side by side: the same Top and different Lefts.
        Assert.Equal(m.MdiChildren(0).Top, m.MdiChildren(1).Top)
        Assert.NotEqual(m.MdiChildren(0).Left, m.MdiChildren(1).Left)
        ' This item closes every child window but leaves the main window open.
        m.Chiuditutto2.PerformClick()
        Assert.Empty(m.MdiChildren)
        m.Close()
        m = Forms.frmMain
        m.Show()
        Assert.False(m.ToolStrip.Visible)
        Assert.True(m.DownloadSTToolStrip.Visible)
        ' Clicking both items again puts the bars back before the window is closed.
        m.ToolBarToolStripMenuItem.PerformClick()
        m.StoriciToolStripMenuItem.PerformClick()
        m.Close()
    End Sub

    <Fact>
    Public Sub LaBarraDeiTickerMostraGliUltimiValoriEApreIlGrafico()
        Dati(Avvia())
        PreferenzeGenerali.TickerBarListaTitoli = "2,1,3"
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0
        ' The bar is stored as hidden, so the menu click below is what shows it.
        SaveSetting(Titolo, "Settings", "Tickerbar", "0")
        Dim m As frmMain = Forms.frmMain
        m.Show()
        m.TickerToolStripMenuItem.PerformClick()
        Assert.True(m.TickerToolStrip.Visible)
        ' Before the first tick of the ticker timer, every security shows zero values.
        Assert.Equal({"ENEL3 0.00 0.00%", "ENI3 0.00 0.00%", "F3 0.00 0.00%"}, Testi(m.TickerToolStrip))
        ' The timer interval is shortened so that the first update happens well inside the
        ' 5-second wait.
        m.TimerTicker.Interval = 50
        Dim t0 As Date = Now
        ' The loop waits until the first entry no longer shows a zero change, or until 5 seconds
        ' have passed.
        Do While Testi(m.TickerToolStrip)(0).EndsWith(" 0.00%") AndAlso Now < t0.AddSeconds(5)
            Application.DoEvents()
        Loop
        ' FIAT has no close today: it stays at zero.
        Assert.Equal({"ENEL3 1,234.50 -2.25%", "ENI3 14.256 1.50%", "F3 0.000 0.00%"}, Testi(m.TickerToolStrip))
        ' A click on ENI3 (Mono's PerformClick raises no ItemClicked: the pointer clicks it).
        rntitolo = 0
        ' Item 3 is ENI3: the bar's first two items are not tickers, item 2 is ENEL3 and item 3 is
        ' ENI3. The 5-pixel offset puts the pointer inside the button.
        Dim p As Drawing.Point = m.TickerToolStrip.PointToScreen(m.TickerToolStrip.Items(3).Bounds.Location + New Drawing.Size(5, 5))
        ' xdotool moves and clicks the real pointer, so this step needs a running X display with
        ' xdotool installed.
        Process.Start("xdotool", "mousemove " & p.X & " " & p.Y & " click 1").WaitForExit()
        t0 = Now
        ' rntitolo was set to 0 above, so the loop waits until the click handler stores the
        ' clicked security.
        Do While rntitolo = 0 AndAlso Now < t0.AddSeconds(5)
            Application.DoEvents()
        Loop
        ' ENI's RN is 1, and exactly one chart window was opened for it.
        Assert.Equal(1L, rntitolo)
        Assert.Single(Application.OpenForms.OfType(Of f_grafse)())
        ' Clicking the menu item again hides the bar and stops its timer.
        m.TickerToolStripMenuItem.PerformClick()
        Assert.False(m.TimerTicker.Enabled)
        m.Close()
    End Sub

End Class
