Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'p12Visualizzazione
        '
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox37)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox27)
        Me.p12Visualizzazione.Controls.Add(Me.Label65)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox36)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox34)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox35)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox32)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox33)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox31)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox30)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp7)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp6)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp5)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp4)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp3)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp2)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp1)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox29)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox26)
        Me.p12Visualizzazione.Controls.Add(Me.Label45)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoToolTip)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoOnTop)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoMDIChild)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox22)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox18)
        Me.p12Visualizzazione.Controls.Add(Me.Label30)
        Me.p12Visualizzazione.Location = New System.Drawing.Point(1333, 63)
        Me.p12Visualizzazione.Margin = New System.Windows.Forms.Padding(4)
        Me.p12Visualizzazione.Name = "p12Visualizzazione"
        Me.p12Visualizzazione.Size = New System.Drawing.Size(832, 625)
        Me.p12Visualizzazione.TabIndex = 15
        '
        'ch_visp8
        '
        Me.ch_visp8.AutoSize = True
        Me.ch_visp8.Location = New System.Drawing.Point(53, 549)
        Me.ch_visp8.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp8.Name = "ch_visp8"
        Me.ch_visp8.Size = New System.Drawing.Size(597, 21)
        Me.ch_visp8.TabIndex = 145
        Me.ch_visp8.Text = "Dati Odierni: Attiva o Disattiva il Test dei Trailing Stop Loss dopo ogni Aggiorn" & _
            "amento Dati"
        Me.ch_visp8.UseVisualStyleBackColor = True
        '
        'PictureBox39
        '
        Me.PictureBox39.Image = Global.BridaLor.My.Resources.Resources.Cancella
        Me.PictureBox39.Location = New System.Drawing.Point(500, 263)
        Me.PictureBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox39.TabIndex = 46
        Me.PictureBox39.TabStop = False
        '
        'PictureBox40
        '
        Me.PictureBox40.Image = Global.BridaLor.My.Resources.Resources.PTL
        Me.PictureBox40.Location = New System.Drawing.Point(500, 235)
        Me.PictureBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox40.TabIndex = 45
        Me.PictureBox40.TabStop = False
        '
        'PictureBox41
        '
        Me.PictureBox41.Image = Global.BridaLor.My.Resources.Resources.PointerHS
        Me.PictureBox41.Location = New System.Drawing.Point(500, 207)
        Me.PictureBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox41.TabIndex = 44
        Me.PictureBox41.TabStop = False
        '
        'ch_vispgr3
        '
        Me.ch_vispgr3.AutoSize = True
        Me.ch_vispgr3.Location = New System.Drawing.Point(53, 263)
        Me.ch_vispgr3.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_vispgr3.Name = "ch_vispgr3"
        Me.ch_vispgr3.Size = New System.Drawing.Size(277, 21)
        Me.ch_vispgr3.TabIndex = 137
        Me.ch_vispgr3.Text = "Cancella una Entità grafica dallo Studio"
        Me.ch_vispgr3.UseVisualStyleBackColor = True
        '
        'ch_vispgr2
        '
        Me.ch_vispgr2.AutoSize = True
        Me.ch_vispgr2.Location = New System.Drawing.Point(53, 235)
        Me.ch_vispgr2.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_vispgr2.Name = "ch_vispgr2"
        Me.ch_vispgr2.Size = New System.Drawing.Size(360, 21)
        Me.ch_vispgr2.TabIndex = 136
        Me.ch_vispgr2.Text = "Seleziona una Trendline per Allarme di Perforazione"
        Me.ch_vispgr2.UseVisualStyleBackColor = True
        '
        'ch_vispgr1
        '
        Me.ch_vispgr1.AutoSize = True
        Me.ch_vispgr1.Location = New System.Drawing.Point(53, 207)
        Me.ch_vispgr1.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_vispgr1.Name = "ch_vispgr1"
        Me.ch_vispgr1.Size = New System.Drawing.Size(161, 21)
        Me.ch_vispgr1.TabIndex = 135
        Me.ch_vispgr1.Text = "Cursore di Selezione"
        Me.ch_vispgr1.UseVisualStyleBackColor = True
        '
        'PictureBox37
        '
        Me.PictureBox37.Image = Global.BridaLor.My.Resources.Resources.Taskp
        Me.PictureBox37.Location = New System.Drawing.Point(21, 166)
        Me.PictureBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox37.TabIndex = 38
        Me.PictureBox37.TabStop = False
        '
        'GroupBox27
        '
        Me.GroupBox27.Location = New System.Drawing.Point(21, 188)
        Me.GroupBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox27.TabIndex = 37
        Me.GroupBox27.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(48, 165)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(534, 24)
        Me.Label65.TabIndex = 36
        Me.Label65.Text = "Visualizzazione Pulsanti aggiuntivi del Grafico Avanzato"
        '
        'PictureBox36
        '
        Me.PictureBox36.Image = Global.BridaLor.My.Resources.Resources.SLeTP
        Me.PictureBox36.Location = New System.Drawing.Point(500, 502)
        Me.PictureBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox36.TabIndex = 35
        Me.PictureBox36.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.Image = Global.BridaLor.My.Resources.Resources.graphhs
        Me.PictureBox34.Location = New System.Drawing.Point(500, 474)
        Me.PictureBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox34.TabIndex = 34
        Me.PictureBox34.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = Global.BridaLor.My.Resources.Resources.Gmultipli
        Me.PictureBox35.Location = New System.Drawing.Point(500, 445)
        Me.PictureBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox35.TabIndex = 33
        Me.PictureBox35.TabStop = False
        '
        'PictureBox32
        '
        Me.PictureBox32.Image = Global.BridaLor.My.Resources.Resources.GraficoJC1
        Me.PictureBox32.Location = New System.Drawing.Point(500, 417)
        Me.PictureBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox32.TabIndex = 32
        Me.PictureBox32.TabStop = False
        '
        'PictureBox33
        '
        Me.PictureBox33.Image = Global.BridaLor.My.Resources.Resources.PageUpHS
        Me.PictureBox33.Location = New System.Drawing.Point(500, 389)
        Me.PictureBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox33.TabIndex = 31
        Me.PictureBox33.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.Image = Global.BridaLor.My.Resources.Resources.PropertiesHS1
        Me.PictureBox31.Location = New System.Drawing.Point(795, 386)
        Me.PictureBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox31.TabIndex = 30
        Me.PictureBox31.TabStop = False
        Me.PictureBox31.Visible = False
        '
        'PictureBox30
        '
        Me.PictureBox30.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.PictureBox30.Location = New System.Drawing.Point(500, 360)
        Me.PictureBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox30.TabIndex = 29
        Me.PictureBox30.TabStop = False
        '
        'ch_visp7
        '
        Me.ch_visp7.AutoSize = True
        Me.ch_visp7.Location = New System.Drawing.Point(53, 502)
        Me.ch_visp7.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp7.Name = "ch_visp7"
        Me.ch_visp7.Size = New System.Drawing.Size(371, 21)
        Me.ch_visp7.TabIndex = 144
        Me.ch_visp7.Text = "Allarmi:   Reimposta gli Allarmi Stop Loss e Take Profit"
        Me.ch_visp7.UseVisualStyleBackColor = True
        '
        'ch_visp6
        '
        Me.ch_visp6.AutoSize = True
        Me.ch_visp6.Location = New System.Drawing.Point(53, 474)
        Me.ch_visp6.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp6.Name = "ch_visp6"
        Me.ch_visp6.Size = New System.Drawing.Size(344, 21)
        Me.ch_visp6.TabIndex = 143
        Me.ch_visp6.Text = "Analisi:   Statistiche sui Rendimenti del Portafoglio"
        Me.ch_visp6.UseVisualStyleBackColor = True
        '
        'ch_visp5
        '
        Me.ch_visp5.AutoSize = True
        Me.ch_visp5.Location = New System.Drawing.Point(53, 445)
        Me.ch_visp5.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp5.Name = "ch_visp5"
        Me.ch_visp5.Size = New System.Drawing.Size(234, 21)
        Me.ch_visp5.TabIndex = 142
        Me.ch_visp5.Text = "Grafici:   Apri un Grafico Lineare"
        Me.ch_visp5.UseVisualStyleBackColor = True
        '
        'ch_visp4
        '
        Me.ch_visp4.AutoSize = True
        Me.ch_visp4.Location = New System.Drawing.Point(53, 417)
        Me.ch_visp4.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp4.Name = "ch_visp4"
        Me.ch_visp4.Size = New System.Drawing.Size(276, 21)
        Me.ch_visp4.TabIndex = 141
        Me.ch_visp4.Text = "Grafici:   Apri Grafico da File Metastock"
        Me.ch_visp4.UseVisualStyleBackColor = True
        '
        'ch_visp3
        '
        Me.ch_visp3.AutoSize = True
        Me.ch_visp3.Location = New System.Drawing.Point(53, 389)
        Me.ch_visp3.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp3.Name = "ch_visp3"
        Me.ch_visp3.Size = New System.Drawing.Size(423, 21)
        Me.ch_visp3.TabIndex = 140
        Me.ch_visp3.Text = "Portafogli:   Acquista o Vendi un Titolo del Portafoglio corrente"
        Me.ch_visp3.UseVisualStyleBackColor = True
        '
        'ch_visp2
        '
        Me.ch_visp2.AutoSize = True
        Me.ch_visp2.Location = New System.Drawing.Point(542, 386)
        Me.ch_visp2.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp2.Name = "ch_visp2"
        Me.ch_visp2.Size = New System.Drawing.Size(288, 21)
        Me.ch_visp2.TabIndex = 139
        Me.ch_visp2.Text = "Titoli:   Modifica le Proprietà di tutti i Titoli"
        Me.ch_visp2.UseVisualStyleBackColor = True
        Me.ch_visp2.Visible = False
        '
        'ch_visp1
        '
        Me.ch_visp1.AutoSize = True
        Me.ch_visp1.Location = New System.Drawing.Point(53, 360)
        Me.ch_visp1.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visp1.Name = "ch_visp1"
        Me.ch_visp1.Size = New System.Drawing.Size(257, 21)
        Me.ch_visp1.TabIndex = 138
        Me.ch_visp1.Text = "Titoli:   Aggiorna i Dati da Metastock"
        Me.ch_visp1.UseVisualStyleBackColor = True
        '
        'PictureBox29
        '
        Me.PictureBox29.Image = Global.BridaLor.My.Resources.Resources.Taskp
        Me.PictureBox29.Location = New System.Drawing.Point(21, 318)
        Me.PictureBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox29.TabIndex = 21
        Me.PictureBox29.TabStop = False
        '
        'GroupBox26
        '
        Me.GroupBox26.Location = New System.Drawing.Point(21, 340)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox26.TabIndex = 20
        Me.GroupBox26.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(48, 316)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(560, 24)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "Visualizzazione Pulsanti aggiuntivi delle Barre di Comando"
        '
        'ch_GraficoToolTip
        '
        Me.ch_GraficoToolTip.AutoSize = True
        Me.ch_GraficoToolTip.Location = New System.Drawing.Point(53, 107)
        Me.ch_GraficoToolTip.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoToolTip.Name = "ch_GraficoToolTip"
        Me.ch_GraficoToolTip.Size = New System.Drawing.Size(620, 21)
        Me.ch_GraficoToolTip.TabIndex = 134
        Me.ch_GraficoToolTip.Text = "Visualizza i Tool Tip di aiuto sul cursore per l'esecuzione dei comandi nella fin" & _
            "estra dei Grafici"
        Me.ch_GraficoToolTip.UseVisualStyleBackColor = True
        '
        'ch_GraficoOnTop
        '
        Me.ch_GraficoOnTop.AutoSize = True
        Me.ch_GraficoOnTop.Location = New System.Drawing.Point(53, 79)
        Me.ch_GraficoOnTop.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoOnTop.Name = "ch_GraficoOnTop"
        Me.ch_GraficoOnTop.Size = New System.Drawing.Size(434, 21)
        Me.ch_GraficoOnTop.TabIndex = 133
        Me.ch_GraficoOnTop.Text = "Visualizza le Finestre dei Grafici sopra a tutte le altre per default"
        Me.ch_GraficoOnTop.UseVisualStyleBackColor = True
        '
        'ch_GraficoMDIChild
        '
        Me.ch_GraficoMDIChild.AutoSize = True
        Me.ch_GraficoMDIChild.Location = New System.Drawing.Point(53, 50)
        Me.ch_GraficoMDIChild.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoMDIChild.Name = "ch_GraficoMDIChild"
        Me.ch_GraficoMDIChild.Size = New System.Drawing.Size(466, 21)
        Me.ch_GraficoMDIChild.TabIndex = 132
        Me.ch_GraficoMDIChild.Text = "Aggancia per default le Finestre dei Grafici nel Desktop di Miroto"
        Me.ch_GraficoMDIChild.UseVisualStyleBackColor = True
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = Global.BridaLor.My.Resources.Resources.WindowsHS
        Me.PictureBox22.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox22.TabIndex = 5
        Me.PictureBox22.TabStop = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(48, 9)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(301, 24)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Impostazioni di Visualizzazione"
        '
        'p11Allarmi
        '
        Me.p11Allarmi.Controls.Add(Me.ch_testtsvol)
        Me.p11Allarmi.Controls.Add(Me.ch_testtsl)
        Me.p11Allarmi.Controls.Add(Me.ch_opengridall)
        Me.p11Allarmi.Controls.Add(Me.Label26)
        Me.p11Allarmi.Controls.Add(Me.ch_visualall)
        Me.p11Allarmi.Controls.Add(Me.Label20)
        Me.p11Allarmi.Controls.Add(Me.ch_testtspr)
        Me.p11Allarmi.Controls.Add(Me.ch_testptl)
        Me.p11Allarmi.Controls.Add(Me.ch_testsltp)
        Me.p11Allarmi.Controls.Add(Me.PictureBox20)
        Me.p11Allarmi.Controls.Add(Me.GroupBox16)
        Me.p11Allarmi.Controls.Add(Me.Label28)
        Me.p11Allarmi.Location = New System.Drawing.Point(1333, 63)
        Me.p11Allarmi.Margin = New System.Windows.Forms.Padding(4)
        Me.p11Allarmi.Name = "p11Allarmi"
        Me.p11Allarmi.Size = New System.Drawing.Size(832, 625)
        Me.p11Allarmi.TabIndex = 13
        '
        'ch_testtsvol
        '
        Me.ch_testtsvol.AutoSize = True
        Me.ch_testtsvol.Location = New System.Drawing.Point(53, 210)
        Me.ch_testtsvol.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_testtsvol.Name = "ch_testtsvol"
        Me.ch_testtsvol.Size = New System.Drawing.Size(349, 21)
        Me.ch_testtsvol.TabIndex = 4
        Me.ch_testtsvol.Text = "Esegui il Test dei Trading Systems sui Volumi attivi"
        Me.ch_testtsvol.UseVisualStyleBackColor = True
        '
        'ch_testtsl
        '
        Me.ch_testtsl.AutoSize = True
        Me.ch_testtsl.Location = New System.Drawing.Point(53, 182)
        Me.ch_testtsl.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_testtsl.Name = "ch_testtsl"
        Me.ch_testtsl.Size = New System.Drawing.Size(289, 21)
        Me.ch_testtsl.TabIndex = 3
        Me.ch_testtsl.Text = "Esegui il Test dei Trailing Stop Loss attivi"
        Me.ch_testtsl.UseVisualStyleBackColor = True
        '
        'ch_opengridall
        '
        Me.ch_opengridall.AutoSize = True
        Me.ch_opengridall.Location = New System.Drawing.Point(53, 338)
        Me.ch_opengridall.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_opengridall.Name = "ch_opengridall"
        Me.ch_opengridall.Size = New System.Drawing.Size(345, 21)
        Me.ch_opengridall.TabIndex = 6
        Me.ch_opengridall.Text = "Apri la Griglia di tutti gli Allarmi scattati dopo i Test"
        Me.ch_opengridall.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(49, 276)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(324, 17)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "Opzioni per la visualizzazione degli Allarmi:"
        '
        'ch_visualall
        '
        Me.ch_visualall.AutoSize = True
        Me.ch_visualall.Location = New System.Drawing.Point(53, 310)
        Me.ch_visualall.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visualall.Name = "ch_visualall"
        Me.ch_visualall.Size = New System.Drawing.Size(410, 21)
        Me.ch_visualall.TabIndex = 5
        Me.ch_visualall.Text = "Visualizza tutti gli Allarmi (Audio e Video) scattati dopo i Test"
        Me.ch_visualall.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(49, 63)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(404, 17)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Azioni da compiere a fine Download/Importazione Dati:"
        '
        'ch_testtspr
        '
        Me.ch_testtspr.AutoSize = True
        Me.ch_testtspr.Location = New System.Drawing.Point(53, 154)
        Me.ch_testtspr.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_testtspr.Name = "ch_testtspr"
        Me.ch_testtspr.Size = New System.Drawing.Size(341, 21)
        Me.ch_testtspr.TabIndex = 2
        Me.ch_testtspr.Text = "Esegui il Test sui Trading Systems Principali attivi"
        Me.ch_testtspr.UseVisualStyleBackColor = True
        '
        'ch_testptl
        '
        Me.ch_testptl.AutoSize = True
        Me.ch_testptl.Location = New System.Drawing.Point(53, 126)
        Me.ch_testptl.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_testptl.Name = "ch_testptl"
        Me.ch_testptl.Size = New System.Drawing.Size(376, 21)
        Me.ch_testptl.TabIndex = 1
        Me.ch_testptl.Text = "Esegui il Test sulle Perforazioni delle Trendline attivate"
        Me.ch_testptl.UseVisualStyleBackColor = True
        '
        'ch_testsltp
        '
        Me.ch_testsltp.AutoSize = True
        Me.ch_testsltp.Location = New System.Drawing.Point(53, 97)
        Me.ch_testsltp.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_testsltp.Name = "ch_testsltp"
        Me.ch_testsltp.Size = New System.Drawing.Size(334, 21)
        Me.ch_testsltp.TabIndex = 0
        Me.ch_testsltp.Text = "Esegui il Test degli Stop Loss e Take Profit attivi"
        Me.ch_testsltp.UseVisualStyleBackColor = True
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = Global.BridaLor.My.Resources.Resources.WarningHS1
        Me.PictureBox20.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 5
        Me.PictureBox20.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(48, 9)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(202, 24)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Opzioni degli Allarmi"
        '
        'p09Genetico
        '
        Me.p09Genetico.Controls.Add(Me.GroupBox28)
        Me.p09Genetico.Controls.Add(Me.GroupBox29)
        Me.p09Genetico.Controls.Add(Me.PictureBox19)
        Me.p09Genetico.Controls.Add(Me.GroupBox15)
        Me.p09Genetico.Controls.Add(Me.Label27)
        Me.p09Genetico.Location = New System.Drawing.Point(1333, 63)
        Me.p09Genetico.Margin = New System.Windows.Forms.Padding(4)
        Me.p09Genetico.Name = "p09Genetico"
        Me.p09Genetico.Size = New System.Drawing.Size(832, 625)
        Me.p09Genetico.TabIndex = 12
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.t_parub5)
        Me.GroupBox28.Controls.Add(Me.t_parub4)
        Me.GroupBox28.Controls.Add(Me.t_parlb5)
        Me.GroupBox28.Controls.Add(Me.t_parlb4)
        Me.GroupBox28.Controls.Add(Me.Label68)
        Me.GroupBox28.Controls.Add(Me.Label69)
        Me.GroupBox28.Controls.Add(Me.Label70)
        Me.GroupBox28.Controls.Add(Me.Label71)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(53, 465)
        Me.GroupBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Size = New System.Drawing.Size(733, 123)
        Me.GroupBox28.TabIndex = 7
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Intervalli predefiniti per i Parametri da Ottimizzare (Incrocio tra 2 MM):"
        '
        't_parub5
        '
        Me.t_parub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub5.Location = New System.Drawing.Point(340, 78)
        Me.t_parub5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parub5.MaxLength = 60
        Me.t_parub5.Name = "t_parub5"
        Me.t_parub5.Size = New System.Drawing.Size(76, 23)
        Me.t_parub5.TabIndex = 128
        '
        't_parub4
        '
        Me.t_parub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub4.Location = New System.Drawing.Point(340, 49)
        Me.t_parub4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parub4.MaxLength = 60
        Me.t_parub4.Name = "t_parub4"
        Me.t_parub4.Size = New System.Drawing.Size(76, 23)
        Me.t_parub4.TabIndex = 126
        '
        't_parlb5
        '
        Me.t_parlb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb5.Location = New System.Drawing.Point(207, 78)
        Me.t_parlb5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb5.MaxLength = 60
        Me.t_parlb5.Name = "t_parlb5"
        Me.t_parlb5.Size = New System.Drawing.Size(76, 23)
        Me.t_parlb5.TabIndex = 127
        '
        't_parlb4
        '
        Me.t_parlb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb4.Location = New System.Drawing.Point(207, 49)
        Me.t_parlb4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb4.MaxLength = 60
        Me.t_parlb4.Name = "t_parlb4"
        Me.t_parlb4.Size = New System.Drawing.Size(76, 23)
        Me.t_parlb4.TabIndex = 125
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(336, 30)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(67, 17)
        Me.Label68.TabIndex = 144
        Me.Label68.Text = "Massimo:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(203, 30)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(56, 17)
        Me.Label69.TabIndex = 142
        Me.Label69.Text = "Minimo:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(25, 81)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(149, 17)
        Me.Label70.TabIndex = 140
        Me.Label70.Text = "Giorni Media Mobile 2:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(25, 53)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(149, 17)
        Me.Label71.TabIndex = 138
        Me.Label71.Text = "Giorni Media Mobile 1:"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ch_longshort)
        Me.GroupBox29.Controls.Add(Me.ch_equityc)
        Me.GroupBox29.Controls.Add(Me.t_parlb13)
        Me.GroupBox29.Controls.Add(Me.t_parlb11)
        Me.GroupBox29.Controls.Add(Me.t_mutat)
        Me.GroupBox29.Controls.Add(Me.t_xover)
        Me.GroupBox29.Controls.Add(Me.t_gener)
        Me.GroupBox29.Controls.Add(Me.t_popol)
        Me.GroupBox29.Controls.Add(Me.t_parlb12)
        Me.GroupBox29.Controls.Add(Me.t_parlb10)
        Me.GroupBox29.Controls.Add(Me.t_capitale)
        Me.GroupBox29.Controls.Add(Me.Label72)
        Me.GroupBox29.Controls.Add(Me.Label73)
        Me.GroupBox29.Controls.Add(Me.Label76)
        Me.GroupBox29.Controls.Add(Me.Label77)
        Me.GroupBox29.Controls.Add(Me.Label78)
        Me.GroupBox29.Controls.Add(Me.Label80)
        Me.GroupBox29.Controls.Add(Me.Label81)
        Me.GroupBox29.Controls.Add(Me.Label82)
        Me.GroupBox29.Controls.Add(Me.Label83)
        Me.GroupBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(53, 65)
        Me.GroupBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Size = New System.Drawing.Size(733, 368)
        Me.GroupBox29.TabIndex = 6
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Valori predefiniti dei Dati di Elaborazione:"
        '
        'ch_longshort
        '
        Me.ch_longshort.AutoSize = True
        Me.ch_longshort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_longshort.Location = New System.Drawing.Point(29, 324)
        Me.ch_longshort.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_longshort.Name = "ch_longshort"
        Me.ch_longshort.Size = New System.Drawing.Size(222, 21)
        Me.ch_longshort.TabIndex = 124
        Me.ch_longshort.Text = "Operazioni sia Long che Short"
        Me.ch_longshort.UseVisualStyleBackColor = True
        '
        'ch_equityc
        '
        Me.ch_equityc.AutoSize = True
        Me.ch_equityc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_equityc.Location = New System.Drawing.Point(29, 295)
        Me.ch_equityc.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_equityc.Name = "ch_equityc"
        Me.ch_equityc.Size = New System.Drawing.Size(358, 21)
        Me.ch_equityc.TabIndex = 123
        Me.ch_equityc.Text = "Equity Line di tipo Cumulativo (anzichè Semplificata)"
        Me.ch_equityc.UseVisualStyleBackColor = True
        '
        't_parlb13
        '
        Me.t_parlb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb13.Location = New System.Drawing.Point(611, 234)
        Me.t_parlb13.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb13.MaxLength = 60
        Me.t_parlb13.Name = "t_parlb13"
        Me.t_parlb13.Size = New System.Drawing.Size(93, 23)
        Me.t_parlb13.TabIndex = 122
        '
        't_parlb11
        '
        Me.t_parlb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb11.Location = New System.Drawing.Point(611, 206)
        Me.t_parlb11.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb11.MaxLength = 60
        Me.t_parlb11.Name = "t_parlb11"
        Me.t_parlb11.Size = New System.Drawing.Size(93, 23)
        Me.t_parlb11.TabIndex = 120
        '
        't_mutat
        '
        Me.t_mutat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mutat.Location = New System.Drawing.Point(248, 119)
        Me.t_mutat.Margin = New System.Windows.Forms.Padding(4)
        Me.t_mutat.MaxLength = 60
        Me.t_mutat.Name = "t_mutat"
        Me.t_mutat.Size = New System.Drawing.Size(93, 23)
        Me.t_mutat.TabIndex = 117
        '
        't_xover
        '
        Me.t_xover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_xover.Location = New System.Drawing.Point(248, 91)
        Me.t_xover.Margin = New System.Windows.Forms.Padding(4)
        Me.t_xover.MaxLength = 60
        Me.t_xover.Name = "t_xover"
        Me.t_xover.Size = New System.Drawing.Size(93, 23)
        Me.t_xover.TabIndex = 116
        '
        't_gener
        '
        Me.t_gener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gener.Location = New System.Drawing.Point(248, 63)
        Me.t_gener.Margin = New System.Windows.Forms.Padding(4)
        Me.t_gener.MaxLength = 60
        Me.t_gener.Name = "t_gener"
        Me.t_gener.Size = New System.Drawing.Size(93, 23)
        Me.t_gener.TabIndex = 115
        '
        't_popol
        '
        Me.t_popol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_popol.Location = New System.Drawing.Point(248, 34)
        Me.t_popol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_popol.MaxLength = 60
        Me.t_popol.Name = "t_popol"
        Me.t_popol.Size = New System.Drawing.Size(93, 23)
        Me.t_popol.TabIndex = 114
        '
        't_parlb12
        '
        Me.t_parlb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb12.Location = New System.Drawing.Point(248, 234)
        Me.t_parlb12.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb12.MaxLength = 60
        Me.t_parlb12.Name = "t_parlb12"
        Me.t_parlb12.Size = New System.Drawing.Size(93, 23)
        Me.t_parlb12.TabIndex = 121
        '
        't_parlb10
        '
        Me.t_parlb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb10.Location = New System.Drawing.Point(248, 206)
        Me.t_parlb10.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb10.MaxLength = 60
        Me.t_parlb10.Name = "t_parlb10"
        Me.t_parlb10.Size = New System.Drawing.Size(93, 23)
        Me.t_parlb10.TabIndex = 119
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(248, 177)
        Me.t_capitale.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale.MaxLength = 60
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.Size = New System.Drawing.Size(93, 23)
        Me.t_capitale.TabIndex = 118
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(453, 238)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(143, 17)
        Me.Label72.TabIndex = 140
        Me.Label72.Text = "Commissioni % (Out):"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(453, 209)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(131, 17)
        Me.Label73.TabIndex = 138
        Me.Label73.Text = "Commissioni % (In):"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(24, 238)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(164, 17)
        Me.Label76.TabIndex = 132
        Me.Label76.Text = "Commissioni Fisse (Out):"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(24, 209)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(152, 17)
        Me.Label77.TabIndex = 130
        Me.Label77.Text = "Commissioni Fisse (In):"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(24, 181)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(132, 17)
        Me.Label78.TabIndex = 128
        Me.Label78.Text = "Capitale Iniziale (€):"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(24, 123)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(163, 17)
        Me.Label80.TabIndex = 124
        Me.Label80.Text = "Probabilità di Mutazione:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(24, 95)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(162, 17)
        Me.Label81.TabIndex = 122
        Me.Label81.Text = "Probabilità di Crossover:"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(24, 66)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(217, 17)
        Me.Label82.TabIndex = 120
        Me.Label82.Text = "Numero Massimo di Generazioni:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(24, 38)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(209, 17)
        Me.Label83.TabIndex = 118
        Me.Label83.Text = "Numero Individui (Popolazione):"
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = Global.BridaLor.My.Resources.Resources.Taskp
        Me.PictureBox19.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 5
        Me.PictureBox19.TabStop = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(48, 9)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(308, 24)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Opzioni dell'Algoritmo Genetico"
        '
        'p08GraficiLineari
        '
        Me.p08GraficiLineari.Controls.Add(Me.SvuotaLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.LoadLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.SaveLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT12)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT12)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo12)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT11)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT11)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo11)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT10)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT10)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo10)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT9)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT9)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo9)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT8)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT8)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo8)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT7)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT7)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo7)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT6)
    End Sub

End Class
