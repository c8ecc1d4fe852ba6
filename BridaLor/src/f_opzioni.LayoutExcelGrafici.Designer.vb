Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT6)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo6)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT5)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT5)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo5)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT4)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT4)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo4)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT3)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT3)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo3)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT2)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT2)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo2)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT1)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT1)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo1)
        Me.p08GraficiLineari.Controls.Add(Me.Label74)
        Me.p08GraficiLineari.Controls.Add(Me.PictureBox17)
        Me.p08GraficiLineari.Controls.Add(Me.GroupBox13)
        Me.p08GraficiLineari.Controls.Add(Me.Label23)
        Me.p08GraficiLineari.Location = New System.Drawing.Point(1333, 63)
        Me.p08GraficiLineari.Margin = New System.Windows.Forms.Padding(4)
        Me.p08GraficiLineari.Name = "p08GraficiLineari"
        Me.p08GraficiLineari.Size = New System.Drawing.Size(832, 625)
        Me.p08GraficiLineari.TabIndex = 10
        '
        'SvuotaLTitoli
        '
        Me.SvuotaLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SvuotaLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SvuotaLTitoli.Location = New System.Drawing.Point(276, 492)
        Me.SvuotaLTitoli.Margin = New System.Windows.Forms.Padding(4)
        Me.SvuotaLTitoli.Name = "SvuotaLTitoli"
        Me.SvuotaLTitoli.Size = New System.Drawing.Size(280, 30)
        Me.SvuotaLTitoli.TabIndex = 111
        Me.SvuotaLTitoli.Text = "Svuota la Lista Titoli da graficare"
        Me.SvuotaLTitoli.UseVisualStyleBackColor = True
        '
        'LoadLTitoli
        '
        Me.LoadLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoadLTitoli.Location = New System.Drawing.Point(276, 532)
        Me.LoadLTitoli.Margin = New System.Windows.Forms.Padding(4)
        Me.LoadLTitoli.Name = "LoadLTitoli"
        Me.LoadLTitoli.Size = New System.Drawing.Size(280, 30)
        Me.LoadLTitoli.TabIndex = 112
        Me.LoadLTitoli.Text = "Carica la Lista Titoli da File Modello"
        Me.LoadLTitoli.UseVisualStyleBackColor = True
        '
        'SaveLTitoli
        '
        Me.SaveLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveLTitoli.Location = New System.Drawing.Point(276, 571)
        Me.SaveLTitoli.Margin = New System.Windows.Forms.Padding(4)
        Me.SaveLTitoli.Name = "SaveLTitoli"
        Me.SaveLTitoli.Size = New System.Drawing.Size(280, 30)
        Me.SaveLTitoli.TabIndex = 113
        Me.SaveLTitoli.Text = "Salva la Lista Titoli su File Modello"
        Me.SaveLTitoli.UseVisualStyleBackColor = True
        '
        'ColorT12
        '
        Me.ColorT12.BackColor = System.Drawing.Color.Black
        Me.ColorT12.Location = New System.Drawing.Point(733, 442)
        Me.ColorT12.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT12.Name = "ColorT12"
        Me.ColorT12.Size = New System.Drawing.Size(65, 26)
        Me.ColorT12.TabIndex = 110
        Me.ColorT12.UseVisualStyleBackColor = False
        '
        'ScegliT12
        '
        Me.ScegliT12.Location = New System.Drawing.Point(53, 442)
        Me.ScegliT12.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT12.Name = "ScegliT12"
        Me.ScegliT12.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT12.TabIndex = 108
        Me.ScegliT12.Text = "Scegli"
        Me.ScegliT12.UseVisualStyleBackColor = True
        '
        't_Titolo12
        '
        Me.t_Titolo12.Location = New System.Drawing.Point(152, 443)
        Me.t_Titolo12.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo12.Name = "t_Titolo12"
        Me.t_Titolo12.ReadOnly = True
        Me.t_Titolo12.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo12.TabIndex = 109
        '
        'ColorT11
        '
        Me.ColorT11.BackColor = System.Drawing.Color.Black
        Me.ColorT11.Location = New System.Drawing.Point(733, 409)
        Me.ColorT11.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT11.Name = "ColorT11"
        Me.ColorT11.Size = New System.Drawing.Size(65, 26)
        Me.ColorT11.TabIndex = 107
        Me.ColorT11.UseVisualStyleBackColor = False
        '
        'ScegliT11
        '
        Me.ScegliT11.Location = New System.Drawing.Point(53, 409)
        Me.ScegliT11.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT11.Name = "ScegliT11"
        Me.ScegliT11.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT11.TabIndex = 105
        Me.ScegliT11.Text = "Scegli"
        Me.ScegliT11.UseVisualStyleBackColor = True
        '
        't_Titolo11
        '
        Me.t_Titolo11.Location = New System.Drawing.Point(152, 410)
        Me.t_Titolo11.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo11.Name = "t_Titolo11"
        Me.t_Titolo11.ReadOnly = True
        Me.t_Titolo11.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo11.TabIndex = 106
        '
        'ColorT10
        '
        Me.ColorT10.BackColor = System.Drawing.Color.Black
        Me.ColorT10.Location = New System.Drawing.Point(733, 375)
        Me.ColorT10.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT10.Name = "ColorT10"
        Me.ColorT10.Size = New System.Drawing.Size(65, 26)
        Me.ColorT10.TabIndex = 104
        Me.ColorT10.UseVisualStyleBackColor = False
        '
        'ScegliT10
        '
        Me.ScegliT10.Location = New System.Drawing.Point(53, 375)
        Me.ScegliT10.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT10.Name = "ScegliT10"
        Me.ScegliT10.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT10.TabIndex = 102
        Me.ScegliT10.Text = "Scegli"
        Me.ScegliT10.UseVisualStyleBackColor = True
        '
        't_Titolo10
        '
        Me.t_Titolo10.Location = New System.Drawing.Point(152, 377)
        Me.t_Titolo10.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo10.Name = "t_Titolo10"
        Me.t_Titolo10.ReadOnly = True
        Me.t_Titolo10.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo10.TabIndex = 103
        '
        'ColorT9
        '
        Me.ColorT9.BackColor = System.Drawing.Color.Black
        Me.ColorT9.Location = New System.Drawing.Point(733, 342)
        Me.ColorT9.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT9.Name = "ColorT9"
        Me.ColorT9.Size = New System.Drawing.Size(65, 26)
        Me.ColorT9.TabIndex = 101
        Me.ColorT9.UseVisualStyleBackColor = False
        '
        'ScegliT9
        '
        Me.ScegliT9.Location = New System.Drawing.Point(53, 342)
        Me.ScegliT9.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT9.Name = "ScegliT9"
        Me.ScegliT9.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT9.TabIndex = 99
        Me.ScegliT9.Text = "Scegli"
        Me.ScegliT9.UseVisualStyleBackColor = True
        '
        't_Titolo9
        '
        Me.t_Titolo9.Location = New System.Drawing.Point(152, 343)
        Me.t_Titolo9.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo9.Name = "t_Titolo9"
        Me.t_Titolo9.ReadOnly = True
        Me.t_Titolo9.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo9.TabIndex = 100
        '
        'ColorT8
        '
        Me.ColorT8.BackColor = System.Drawing.Color.Black
        Me.ColorT8.Location = New System.Drawing.Point(733, 309)
        Me.ColorT8.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT8.Name = "ColorT8"
        Me.ColorT8.Size = New System.Drawing.Size(65, 26)
        Me.ColorT8.TabIndex = 98
        Me.ColorT8.UseVisualStyleBackColor = False
        '
        'ScegliT8
        '
        Me.ScegliT8.Location = New System.Drawing.Point(53, 309)
        Me.ScegliT8.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT8.Name = "ScegliT8"
        Me.ScegliT8.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT8.TabIndex = 96
        Me.ScegliT8.Text = "Scegli"
        Me.ScegliT8.UseVisualStyleBackColor = True
        '
        't_Titolo8
        '
        Me.t_Titolo8.Location = New System.Drawing.Point(152, 310)
        Me.t_Titolo8.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo8.Name = "t_Titolo8"
        Me.t_Titolo8.ReadOnly = True
        Me.t_Titolo8.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo8.TabIndex = 97
        '
        'ColorT7
        '
        Me.ColorT7.BackColor = System.Drawing.Color.Black
        Me.ColorT7.Location = New System.Drawing.Point(733, 276)
        Me.ColorT7.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT7.Name = "ColorT7"
        Me.ColorT7.Size = New System.Drawing.Size(65, 26)
        Me.ColorT7.TabIndex = 95
        Me.ColorT7.UseVisualStyleBackColor = False
        '
        'ScegliT7
        '
        Me.ScegliT7.Location = New System.Drawing.Point(53, 276)
        Me.ScegliT7.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT7.Name = "ScegliT7"
        Me.ScegliT7.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT7.TabIndex = 93
        Me.ScegliT7.Text = "Scegli"
        Me.ScegliT7.UseVisualStyleBackColor = True
        '
        't_Titolo7
        '
        Me.t_Titolo7.Location = New System.Drawing.Point(152, 277)
        Me.t_Titolo7.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo7.Name = "t_Titolo7"
        Me.t_Titolo7.ReadOnly = True
        Me.t_Titolo7.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo7.TabIndex = 94
        '
        'ColorT6
        '
        Me.ColorT6.BackColor = System.Drawing.Color.Black
        Me.ColorT6.Location = New System.Drawing.Point(733, 242)
        Me.ColorT6.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT6.Name = "ColorT6"
        Me.ColorT6.Size = New System.Drawing.Size(65, 26)
        Me.ColorT6.TabIndex = 92
        Me.ColorT6.UseVisualStyleBackColor = False
        '
        'ScegliT6
        '
        Me.ScegliT6.Location = New System.Drawing.Point(53, 242)
        Me.ScegliT6.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT6.Name = "ScegliT6"
        Me.ScegliT6.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT6.TabIndex = 90
        Me.ScegliT6.Text = "Scegli"
        Me.ScegliT6.UseVisualStyleBackColor = True
        '
        't_Titolo6
        '
        Me.t_Titolo6.Location = New System.Drawing.Point(152, 244)
        Me.t_Titolo6.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo6.Name = "t_Titolo6"
        Me.t_Titolo6.ReadOnly = True
        Me.t_Titolo6.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo6.TabIndex = 91
        '
        'ColorT5
        '
        Me.ColorT5.BackColor = System.Drawing.Color.Black
        Me.ColorT5.Location = New System.Drawing.Point(733, 209)
        Me.ColorT5.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT5.Name = "ColorT5"
        Me.ColorT5.Size = New System.Drawing.Size(65, 26)
        Me.ColorT5.TabIndex = 89
        Me.ColorT5.UseVisualStyleBackColor = False
        '
        'ScegliT5
        '
        Me.ScegliT5.Location = New System.Drawing.Point(53, 209)
        Me.ScegliT5.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT5.Name = "ScegliT5"
        Me.ScegliT5.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT5.TabIndex = 87
        Me.ScegliT5.Text = "Scegli"
        Me.ScegliT5.UseVisualStyleBackColor = True
        '
        't_Titolo5
        '
        Me.t_Titolo5.Location = New System.Drawing.Point(152, 210)
        Me.t_Titolo5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo5.Name = "t_Titolo5"
        Me.t_Titolo5.ReadOnly = True
        Me.t_Titolo5.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo5.TabIndex = 88
        '
        'ColorT4
        '
        Me.ColorT4.BackColor = System.Drawing.Color.Black
        Me.ColorT4.Location = New System.Drawing.Point(733, 177)
        Me.ColorT4.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT4.Name = "ColorT4"
        Me.ColorT4.Size = New System.Drawing.Size(65, 26)
        Me.ColorT4.TabIndex = 86
        Me.ColorT4.UseVisualStyleBackColor = False
        '
        'ScegliT4
        '
        Me.ScegliT4.Location = New System.Drawing.Point(53, 177)
        Me.ScegliT4.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT4.Name = "ScegliT4"
        Me.ScegliT4.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT4.TabIndex = 84
        Me.ScegliT4.Text = "Scegli"
        Me.ScegliT4.UseVisualStyleBackColor = True
        '
        't_Titolo4
        '
        Me.t_Titolo4.Location = New System.Drawing.Point(152, 178)
        Me.t_Titolo4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo4.Name = "t_Titolo4"
        Me.t_Titolo4.ReadOnly = True
        Me.t_Titolo4.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo4.TabIndex = 85
        '
        'ColorT3
        '
        Me.ColorT3.BackColor = System.Drawing.Color.Black
        Me.ColorT3.Location = New System.Drawing.Point(733, 144)
        Me.ColorT3.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT3.Name = "ColorT3"
        Me.ColorT3.Size = New System.Drawing.Size(65, 26)
        Me.ColorT3.TabIndex = 83
        Me.ColorT3.UseVisualStyleBackColor = False
        '
        'ScegliT3
        '
        Me.ScegliT3.Location = New System.Drawing.Point(53, 144)
        Me.ScegliT3.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT3.Name = "ScegliT3"
        Me.ScegliT3.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT3.TabIndex = 81
        Me.ScegliT3.Text = "Scegli"
        Me.ScegliT3.UseVisualStyleBackColor = True
        '
        't_Titolo3
        '
        Me.t_Titolo3.Location = New System.Drawing.Point(152, 145)
        Me.t_Titolo3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo3.Name = "t_Titolo3"
        Me.t_Titolo3.ReadOnly = True
        Me.t_Titolo3.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo3.TabIndex = 82
        '
        'ColorT2
        '
        Me.ColorT2.BackColor = System.Drawing.Color.Black
        Me.ColorT2.Location = New System.Drawing.Point(733, 111)
        Me.ColorT2.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT2.Name = "ColorT2"
        Me.ColorT2.Size = New System.Drawing.Size(65, 26)
        Me.ColorT2.TabIndex = 80
        Me.ColorT2.UseVisualStyleBackColor = False
        '
        'ScegliT2
        '
        Me.ScegliT2.Location = New System.Drawing.Point(53, 111)
        Me.ScegliT2.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT2.Name = "ScegliT2"
        Me.ScegliT2.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT2.TabIndex = 78
        Me.ScegliT2.Text = "Scegli"
        Me.ScegliT2.UseVisualStyleBackColor = True
        '
        't_Titolo2
        '
        Me.t_Titolo2.Location = New System.Drawing.Point(152, 112)
        Me.t_Titolo2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo2.Name = "t_Titolo2"
        Me.t_Titolo2.ReadOnly = True
        Me.t_Titolo2.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo2.TabIndex = 79
        '
        'ColorT1
        '
        Me.ColorT1.BackColor = System.Drawing.Color.Black
        Me.ColorT1.Location = New System.Drawing.Point(733, 78)
        Me.ColorT1.Margin = New System.Windows.Forms.Padding(4)
        Me.ColorT1.Name = "ColorT1"
        Me.ColorT1.Size = New System.Drawing.Size(65, 26)
        Me.ColorT1.TabIndex = 77
        Me.ColorT1.UseVisualStyleBackColor = False
        '
        'ScegliT1
        '
        Me.ScegliT1.Location = New System.Drawing.Point(53, 78)
        Me.ScegliT1.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT1.Name = "ScegliT1"
        Me.ScegliT1.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT1.TabIndex = 75
        Me.ScegliT1.Text = "Scegli"
        Me.ScegliT1.UseVisualStyleBackColor = True
        '
        't_Titolo1
        '
        Me.t_Titolo1.Location = New System.Drawing.Point(152, 79)
        Me.t_Titolo1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo1.Name = "t_Titolo1"
        Me.t_Titolo1.ReadOnly = True
        Me.t_Titolo1.Size = New System.Drawing.Size(560, 22)
        Me.t_Titolo1.TabIndex = 76
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(49, 52)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(179, 17)
        Me.Label74.TabIndex = 13
        Me.Label74.Text = "Lista dei Titoli da graficare:"
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = My.Resources.Resources.Gmultipli
        Me.PictureBox17.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 5
        Me.PictureBox17.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(48, 9)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(329, 24)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Opzioni dei Grafici Lineari Multipli"
        '
        'p07GraficiAvanzati
        '
        Me.p07GraficiAvanzati.Controls.Add(Me.t_GraficoDimPoint)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label88)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_spessf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label59)
        Me.p07GraficiAvanzati.Controls.Add(Me.Colorf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label60)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_indicatoref)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label61)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_tipof)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label62)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_periodof)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label63)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_spesst)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label58)
        Me.p07GraficiAvanzati.Controls.Add(Me.Colort)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label55)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_indicatoret)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label54)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_tipot)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label53)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_periodot)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label51)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttvisualf)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttcolorf)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttlayoutf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label47)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoUsaModelloPredefinito)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoScreenDefault)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label57)
        Me.p07GraficiAvanzati.Controls.Add(Me.t_GraficoRefreshCiclicoSecondi)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoRefreshCiclico)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoScrollWZoom)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox27)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox25)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label56)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttvisualt)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttcolort)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttlayoutt)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label48)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox26)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox24)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label49)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox16)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox12)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label22)
        Me.p07GraficiAvanzati.Location = New System.Drawing.Point(1333, 63)
        Me.p07GraficiAvanzati.Margin = New System.Windows.Forms.Padding(4)
        Me.p07GraficiAvanzati.Name = "p07GraficiAvanzati"
        Me.p07GraficiAvanzati.Size = New System.Drawing.Size(832, 625)
        Me.p07GraficiAvanzati.TabIndex = 9
        '
        't_GraficoDimPoint
        '
        Me.t_GraficoDimPoint.Location = New System.Drawing.Point(418, 153)
        Me.t_GraficoDimPoint.Margin = New System.Windows.Forms.Padding(4)
        Me.t_GraficoDimPoint.Name = "t_GraficoDimPoint"
        Me.t_GraficoDimPoint.Size = New System.Drawing.Size(61, 22)
        Me.t_GraficoDimPoint.TabIndex = 59
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(50, 156)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(361, 17)
        Me.Label88.TabIndex = 75
        Me.Label88.Text = "Raggio del Cerchietto di Selezione delle Entità Grafiche:"
        '
        'c_spessf
        '
        Me.c_spessf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_spessf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_spessf.FormattingEnabled = True
        Me.c_spessf.Location = New System.Drawing.Point(532, 520)
        Me.c_spessf.Margin = New System.Windows.Forms.Padding(4)
        Me.c_spessf.MaxDropDownItems = 24
        Me.c_spessf.MaxLength = 60
        Me.c_spessf.Name = "c_spessf"
        Me.c_spessf.Size = New System.Drawing.Size(83, 25)
        Me.c_spessf.TabIndex = 71
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(461, 525)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(72, 17)
        Me.Label59.TabIndex = 68
        Me.Label59.Text = "Spessore:"
        '
        'Colorf
        '
        Me.Colorf.BackColor = System.Drawing.Color.Black
        Me.Colorf.Location = New System.Drawing.Point(288, 520)
        Me.Colorf.Margin = New System.Windows.Forms.Padding(4)
        Me.Colorf.Name = "Colorf"
        Me.Colorf.Size = New System.Drawing.Size(92, 26)
        Me.Colorf.TabIndex = 70
        Me.Colorf.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(112, 523)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(138, 17)
        Me.Label60.TabIndex = 66
        Me.Label60.Text = "Colore Nuove Entità:"
        '
        'c_indicatoref
        '
        Me.c_indicatoref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_indicatoref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_indicatoref.FormattingEnabled = True
        Me.c_indicatoref.Location = New System.Drawing.Point(288, 590)
        Me.c_indicatoref.Margin = New System.Windows.Forms.Padding(4)
        Me.c_indicatoref.MaxDropDownItems = 24
        Me.c_indicatoref.MaxLength = 60
        Me.c_indicatoref.Name = "c_indicatoref"
        Me.c_indicatoref.Size = New System.Drawing.Size(159, 25)
        Me.c_indicatoref.TabIndex = 74
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(112, 594)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(74, 17)
        Me.Label61.TabIndex = 64
        Me.Label61.Text = "Indicatore:"
        '
        'c_tipof
        '
        Me.c_tipof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_tipof.FormattingEnabled = True
        Me.c_tipof.Location = New System.Drawing.Point(503, 554)
        Me.c_tipof.Margin = New System.Windows.Forms.Padding(4)
        Me.c_tipof.MaxDropDownItems = 24
        Me.c_tipof.MaxLength = 60
        Me.c_tipof.Name = "c_tipof"
        Me.c_tipof.Size = New System.Drawing.Size(159, 25)
        Me.c_tipof.TabIndex = 73
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(461, 560)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 17)
        Me.Label62.TabIndex = 62
        Me.Label62.Text = "Tipo:"
        '
        'c_periodof
        '
        Me.c_periodof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_periodof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodof.FormattingEnabled = True
        Me.c_periodof.Location = New System.Drawing.Point(288, 554)
        Me.c_periodof.Margin = New System.Windows.Forms.Padding(4)
        Me.c_periodof.MaxDropDownItems = 24
        Me.c_periodof.MaxLength = 60
        Me.c_periodof.Name = "c_periodof"
        Me.c_periodof.Size = New System.Drawing.Size(159, 25)
        Me.c_periodof.TabIndex = 72
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(112, 558)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(134, 17)
        Me.Label63.TabIndex = 60
        Me.Label63.Text = "Periodo del Grafico:"
        '
        'c_spesst
        '
        Me.c_spesst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_spesst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_spesst.FormattingEnabled = True
        Me.c_spesst.Location = New System.Drawing.Point(532, 328)
        Me.c_spesst.Margin = New System.Windows.Forms.Padding(4)
        Me.c_spesst.MaxDropDownItems = 24
        Me.c_spesst.MaxLength = 60
        Me.c_spesst.Name = "c_spesst"
        Me.c_spesst.Size = New System.Drawing.Size(83, 25)
        Me.c_spesst.TabIndex = 63
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(461, 333)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(72, 17)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "Spessore:"
        '
        'Colort
        '
        Me.Colort.BackColor = System.Drawing.Color.Black
        Me.Colort.Location = New System.Drawing.Point(288, 328)
        Me.Colort.Margin = New System.Windows.Forms.Padding(4)
        Me.Colort.Name = "Colort"
        Me.Colort.Size = New System.Drawing.Size(92, 26)
        Me.Colort.TabIndex = 62
        Me.Colort.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(112, 332)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(138, 17)
        Me.Label55.TabIndex = 55
        Me.Label55.Text = "Colore Nuove Entità:"
        '
        'c_indicatoret
        '
        Me.c_indicatoret.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_indicatoret.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_indicatoret.FormattingEnabled = True
        Me.c_indicatoret.Location = New System.Drawing.Point(288, 398)
        Me.c_indicatoret.Margin = New System.Windows.Forms.Padding(4)
        Me.c_indicatoret.MaxDropDownItems = 24
        Me.c_indicatoret.MaxLength = 60
        Me.c_indicatoret.Name = "c_indicatoret"
        Me.c_indicatoret.Size = New System.Drawing.Size(159, 25)
        Me.c_indicatoret.TabIndex = 66
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(112, 402)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(74, 17)
        Me.Label54.TabIndex = 53
        Me.Label54.Text = "Indicatore:"
        '
        'c_tipot
        '
        Me.c_tipot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_tipot.FormattingEnabled = True
        Me.c_tipot.Location = New System.Drawing.Point(503, 362)
        Me.c_tipot.Margin = New System.Windows.Forms.Padding(4)
        Me.c_tipot.MaxDropDownItems = 24
        Me.c_tipot.MaxLength = 60
        Me.c_tipot.Name = "c_tipot"
        Me.c_tipot.Size = New System.Drawing.Size(159, 25)
        Me.c_tipot.TabIndex = 65
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(461, 368)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 17)
        Me.Label53.TabIndex = 51
        Me.Label53.Text = "Tipo:"
        '
        'c_periodot
        '
        Me.c_periodot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_periodot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodot.FormattingEnabled = True
        Me.c_periodot.Location = New System.Drawing.Point(288, 362)
        Me.c_periodot.Margin = New System.Windows.Forms.Padding(4)
        Me.c_periodot.MaxDropDownItems = 24
        Me.c_periodot.MaxLength = 60
        Me.c_periodot.Name = "c_periodot"
        Me.c_periodot.Size = New System.Drawing.Size(159, 25)
        Me.c_periodot.TabIndex = 64
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(112, 366)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(134, 17)
        Me.Label51.TabIndex = 48
        Me.Label51.Text = "Periodo del Grafico:"
        '
        'buttvisualf
        '
        Me.buttvisualf.ForeColor = System.Drawing.Color.Blue
        Me.buttvisualf.Location = New System.Drawing.Point(624, 480)
        Me.buttvisualf.Margin = New System.Windows.Forms.Padding(4)
        Me.buttvisualf.Name = "buttvisualf"
        Me.buttvisualf.Size = New System.Drawing.Size(160, 30)
        Me.buttvisualf.TabIndex = 69
        Me.buttvisualf.Text = "Visualizzazioni"
        Me.buttvisualf.UseVisualStyleBackColor = True
        '
        'buttcolorf
        '
        Me.buttcolorf.ForeColor = System.Drawing.Color.Blue
        Me.buttcolorf.Location = New System.Drawing.Point(456, 480)
        Me.buttcolorf.Margin = New System.Windows.Forms.Padding(4)
        Me.buttcolorf.Name = "buttcolorf"
        Me.buttcolorf.Size = New System.Drawing.Size(160, 30)
        Me.buttcolorf.TabIndex = 68
        Me.buttcolorf.Text = "Aspetto e Colori"
        Me.buttcolorf.UseVisualStyleBackColor = True
        '
        'buttlayoutf
        '
        Me.buttlayoutf.ForeColor = System.Drawing.Color.Blue
        Me.buttlayoutf.Location = New System.Drawing.Point(288, 480)
        Me.buttlayoutf.Margin = New System.Windows.Forms.Padding(4)
        Me.buttlayoutf.Name = "buttlayoutf"
        Me.buttlayoutf.Size = New System.Drawing.Size(160, 30)
        Me.buttlayoutf.TabIndex = 67
        Me.buttlayoutf.Text = "Layout ed Aree"
        Me.buttlayoutf.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(112, 488)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(150, 17)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "Imposta le Preferenze:"
        '
        'ch_GraficoUsaModelloPredefinito
        '
        Me.ch_GraficoUsaModelloPredefinito.AutoSize = True
        Me.ch_GraficoUsaModelloPredefinito.Location = New System.Drawing.Point(53, 127)
        Me.ch_GraficoUsaModelloPredefinito.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoUsaModelloPredefinito.Name = "ch_GraficoUsaModelloPredefinito"
        Me.ch_GraficoUsaModelloPredefinito.Size = New System.Drawing.Size(440, 21)
        Me.ch_GraficoUsaModelloPredefinito.TabIndex = 58
        Me.ch_GraficoUsaModelloPredefinito.Text = "All'apertura utilizza il Modello Grafico Predefinito del Titolo/Fondo"
        Me.ch_GraficoUsaModelloPredefinito.UseVisualStyleBackColor = True
        '
        'ch_GraficoScreenDefault
        '
        Me.ch_GraficoScreenDefault.AutoSize = True
        Me.ch_GraficoScreenDefault.Location = New System.Drawing.Point(53, 99)
        Me.ch_GraficoScreenDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoScreenDefault.Name = "ch_GraficoScreenDefault"
        Me.ch_GraficoScreenDefault.Size = New System.Drawing.Size(667, 21)
        Me.ch_GraficoScreenDefault.TabIndex = 57
        Me.ch_GraficoScreenDefault.Text = "All'apertura seleziona per default la Visualizzazione Ottimizzata per i Titoli in" & _
    "vece di quella per i Fondi"
        Me.ch_GraficoScreenDefault.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(393, 73)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(57, 17)
        Me.Label57.TabIndex = 40
        Me.Label57.Text = "secondi"
        '
        't_GraficoRefreshCiclicoSecondi
        '
        Me.t_GraficoRefreshCiclicoSecondi.Location = New System.Drawing.Point(323, 69)
        Me.t_GraficoRefreshCiclicoSecondi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_GraficoRefreshCiclicoSecondi.Name = "t_GraficoRefreshCiclicoSecondi"
        Me.t_GraficoRefreshCiclicoSecondi.Size = New System.Drawing.Size(61, 22)
        Me.t_GraficoRefreshCiclicoSecondi.TabIndex = 56
        '
        'ch_GraficoRefreshCiclico
        '
        Me.ch_GraficoRefreshCiclico.AutoSize = True
        Me.ch_GraficoRefreshCiclico.Location = New System.Drawing.Point(53, 72)
        Me.ch_GraficoRefreshCiclico.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoRefreshCiclico.Name = "ch_GraficoRefreshCiclico"
        Me.ch_GraficoRefreshCiclico.Size = New System.Drawing.Size(258, 21)
        Me.ch_GraficoRefreshCiclico.TabIndex = 55
        Me.ch_GraficoRefreshCiclico.Text = "Refresh Automatico del Grafico ogni"
        Me.ch_GraficoRefreshCiclico.UseVisualStyleBackColor = True
        '
        'ch_GraficoScrollWZoom
        '
        Me.ch_GraficoScrollWZoom.AutoSize = True
        Me.ch_GraficoScrollWZoom.Location = New System.Drawing.Point(53, 43)
        Me.ch_GraficoScrollWZoom.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_GraficoScrollWZoom.Name = "ch_GraficoScrollWZoom"
        Me.ch_GraficoScrollWZoom.Size = New System.Drawing.Size(577, 21)
        Me.ch_GraficoScrollWZoom.TabIndex = 54
        Me.ch_GraficoScrollWZoom.Text = "Associa alla Rotella del Mouse il comando di Zoom invece del comando di Sposta Vi" & _
    "sta"
        Me.ch_GraficoScrollWZoom.UseVisualStyleBackColor = True
        '
        'PictureBox27
        '
        Me.PictureBox27.Image = My.Resources.Resources.Grafico1
        Me.PictureBox27.Location = New System.Drawing.Point(21, 443)
        Me.PictureBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox27.TabIndex = 30
        Me.PictureBox27.TabStop = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Location = New System.Drawing.Point(21, 466)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox25.TabIndex = 29
        Me.GroupBox25.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(48, 442)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(530, 24)
        Me.Label56.TabIndex = 28
        Me.Label56.Text = "Preferenze della Visualizzazione Ottimizzata per i Fondi"
        '
        'buttvisualt
        '
        Me.buttvisualt.ForeColor = System.Drawing.Color.Blue
        Me.buttvisualt.Location = New System.Drawing.Point(624, 289)
        Me.buttvisualt.Margin = New System.Windows.Forms.Padding(4)
        Me.buttvisualt.Name = "buttvisualt"
        Me.buttvisualt.Size = New System.Drawing.Size(160, 30)
        Me.buttvisualt.TabIndex = 61
        Me.buttvisualt.Text = "Visualizzazioni"
        Me.buttvisualt.UseVisualStyleBackColor = True
        '
        'buttcolort
        '
        Me.buttcolort.ForeColor = System.Drawing.Color.Blue
        Me.buttcolort.Location = New System.Drawing.Point(456, 289)
        Me.buttcolort.Margin = New System.Windows.Forms.Padding(4)
        Me.buttcolort.Name = "buttcolort"
        Me.buttcolort.Size = New System.Drawing.Size(160, 30)
        Me.buttcolort.TabIndex = 60
        Me.buttcolort.Text = "Aspetto e Colori"
        Me.buttcolort.UseVisualStyleBackColor = True
        '
        'buttlayoutt
        '
        Me.buttlayoutt.ForeColor = System.Drawing.Color.Blue
        Me.buttlayoutt.Location = New System.Drawing.Point(288, 289)
        Me.buttlayoutt.Margin = New System.Windows.Forms.Padding(4)
        Me.buttlayoutt.Name = "buttlayoutt"
        Me.buttlayoutt.Size = New System.Drawing.Size(160, 30)
        Me.buttlayoutt.TabIndex = 59
        Me.buttlayoutt.Text = "Layout ed Aree"
        Me.buttlayoutt.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(112, 296)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(150, 17)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Imposta le Preferenze:"
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = My.Resources.Resources.GraficoJC1
        Me.PictureBox26.Location = New System.Drawing.Point(21, 252)
        Me.PictureBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 11
        Me.PictureBox26.TabStop = False
        '
        'GroupBox24
        '
        Me.GroupBox24.Location = New System.Drawing.Point(21, 274)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox24.TabIndex = 10
        Me.GroupBox24.TabStop = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(48, 250)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(524, 24)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Preferenze della Visualizzazione Ottimizzata per i Titoli"
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = My.Resources.Resources.Taskp
        Me.PictureBox16.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 5
        Me.PictureBox16.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(48, 9)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(269, 24)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Opzioni dei Grafici Avanzati"
        '
        'p03Excel
        '
        Me.p03Excel.Controls.Add(Me.GroupBox20)
        Me.p03Excel.Controls.Add(Me.t_nomefoglio)
        Me.p03Excel.Controls.Add(Me.Label29)
        Me.p03Excel.Controls.Add(Me.Label41)
        Me.p03Excel.Controls.Add(Me.t_secondiexcel)
        Me.p03Excel.Controls.Add(Me.PictureBox21)
        Me.p03Excel.Controls.Add(Me.GroupBox17)
        Me.p03Excel.Controls.Add(Me.Label32)
        Me.p03Excel.Controls.Add(Me.ch_ripetiexcel)
        Me.p03Excel.Controls.Add(Me.sfogliaexcel)
        Me.p03Excel.Controls.Add(Me.t_fileexcel)
        Me.p03Excel.Controls.Add(Me.PictureBox15)
        Me.p03Excel.Controls.Add(Me.Label24)
        Me.p03Excel.Controls.Add(Me.ch_visoptexcel)
        Me.p03Excel.Controls.Add(Me.GroupBox9)
        Me.p03Excel.Controls.Add(Me.Label25)
        Me.p03Excel.Location = New System.Drawing.Point(1333, 63)
        Me.p03Excel.Margin = New System.Windows.Forms.Padding(4)
        Me.p03Excel.Name = "p03Excel"
        Me.p03Excel.Size = New System.Drawing.Size(832, 625)
        Me.p03Excel.TabIndex = 5
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.c_coldiff)
        Me.GroupBox20.Controls.Add(Me.Label40)
    End Sub

End Class
