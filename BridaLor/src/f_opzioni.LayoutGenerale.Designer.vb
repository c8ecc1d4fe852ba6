Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_opzioni))
        '
        'ch_importdescr
        '
        Me.ch_importdescr.Name = "ch_importdescr"
        Me.ch_importdescr.Size = New System.Drawing.Size(358, 21)
        Me.ch_importdescr.TabIndex = 16
        Me.ch_importdescr.Text = "Importa e sovrascivi le Descrizioni dei Titoli importati"
        Me.ch_importdescr.UseVisualStyleBackColor = True
        '
        't_lanciohhmm
        '
        Me.t_lanciohhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_lanciohhmm.Location = New System.Drawing.Point(447, 505)
        Me.t_lanciohhmm.Margin = New System.Windows.Forms.Padding(4)
        Me.t_lanciohhmm.MaxLength = 60
        Me.t_lanciohhmm.Name = "t_lanciohhmm"
        Me.t_lanciohhmm.Size = New System.Drawing.Size(67, 23)
        Me.t_lanciohhmm.TabIndex = 26
        '
        'ch_lanciogg
        '
        Me.ch_lanciogg.AutoSize = True
        Me.ch_lanciogg.Location = New System.Drawing.Point(53, 507)
        Me.ch_lanciogg.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_lanciogg.Name = "ch_lanciogg"
        Me.ch_lanciogg.Size = New System.Drawing.Size(326, 21)
        Me.ch_lanciogg.TabIndex = 25
        Me.ch_lanciogg.Text = "Attiva un lancio giornaliero feriale alle (hh:mm):"
        Me.ch_lanciogg.UseVisualStyleBackColor = True
        '
        'ch_dwnlavvio
        '
        Me.ch_dwnlavvio.AutoSize = True
        Me.ch_dwnlavvio.Location = New System.Drawing.Point(356, 404)
        Me.ch_dwnlavvio.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_dwnlavvio.Name = "ch_dwnlavvio"
        Me.ch_dwnlavvio.Size = New System.Drawing.Size(368, 21)
        Me.ch_dwnlavvio.TabIndex = 18
        Me.ch_dwnlavvio.Text = "Lancia il Download Ciclico ad ogni avvio di Miroto"
        Me.ch_dwnlavvio.UseVisualStyleBackColor = True
        Me.ch_dwnlavvio.Visible = False
        '
        'ch_lferiali
        '
        Me.ch_lferiali.AutoSize = True
        Me.ch_lferiali.Location = New System.Drawing.Point(676, 475)
        Me.ch_lferiali.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_lferiali.Name = "ch_lferiali"
        Me.ch_lferiali.Size = New System.Drawing.Size(135, 21)
        Me.ch_lferiali.TabIndex = 24
        Me.ch_lferiali.Text = "Solo giorni feriali"
        Me.ch_lferiali.UseVisualStyleBackColor = True
        '
        't_ahhmm
        '
        Me.t_ahhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ahhmm.Location = New System.Drawing.Point(600, 473)
        Me.t_ahhmm.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ahhmm.MaxLength = 60
        Me.t_ahhmm.Name = "t_ahhmm"
        Me.t_ahhmm.Size = New System.Drawing.Size(67, 23)
        Me.t_ahhmm.TabIndex = 23
        '
        'l_alle
        '
        Me.l_alle.AutoSize = True
        Me.l_alle.Location = New System.Drawing.Point(515, 476)
        Me.l_alle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_alle.Name = "l_alle"
        Me.l_alle.Size = New System.Drawing.Size(90, 17)
        Me.l_alle.TabIndex = 39
        Me.l_alle.Text = "alle (hh:mm):"
        '
        't_dahhmm
        '
        Me.t_dahhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dahhmm.Location = New System.Drawing.Point(447, 473)
        Me.t_dahhmm.Margin = New System.Windows.Forms.Padding(4)
        Me.t_dahhmm.MaxLength = 60
        Me.t_dahhmm.Name = "t_dahhmm"
        Me.t_dahhmm.Size = New System.Drawing.Size(67, 23)
        Me.t_dahhmm.TabIndex = 22
        '
        'ch_lintervallo
        '
        Me.ch_lintervallo.AutoSize = True
        Me.ch_lintervallo.Location = New System.Drawing.Point(53, 475)
        Me.ch_lintervallo.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_lintervallo.Name = "ch_lintervallo"
        Me.ch_lintervallo.Size = New System.Drawing.Size(404, 21)
        Me.ch_lintervallo.TabIndex = 21
        Me.ch_lintervallo.Text = "Limita il funzionamento all'intervallo di tempo dalle (hh:mm):"
        Me.ch_lintervallo.UseVisualStyleBackColor = True
        '
        'l_minuti
        '
        Me.l_minuti.AutoSize = True
        Me.l_minuti.Location = New System.Drawing.Point(515, 444)
        Me.l_minuti.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_minuti.Name = "l_minuti"
        Me.l_minuti.Size = New System.Drawing.Size(45, 17)
        Me.l_minuti.TabIndex = 36
        Me.l_minuti.Text = "minuti"
        '
        't_minuti
        '
        Me.t_minuti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_minuti.Location = New System.Drawing.Point(447, 441)
        Me.t_minuti.Margin = New System.Windows.Forms.Padding(4)
        Me.t_minuti.MaxLength = 60
        Me.t_minuti.Name = "t_minuti"
        Me.t_minuti.Size = New System.Drawing.Size(67, 23)
        Me.t_minuti.TabIndex = 20
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox8.Location = New System.Drawing.Point(21, 401)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 34
        Me.PictureBox8.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(21, 423)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox7.TabIndex = 33
        Me.GroupBox7.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(48, 400)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(236, 24)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Download Temporizzato"
        '
        'ch_ciclico
        '
        Me.ch_ciclico.AutoSize = True
        Me.ch_ciclico.Location = New System.Drawing.Point(53, 443)
        Me.ch_ciclico.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_ciclico.Name = "ch_ciclico"
        Me.ch_ciclico.Size = New System.Drawing.Size(279, 21)
        Me.ch_ciclico.TabIndex = 19
        Me.ch_ciclico.Text = "Ripeti il Download dei Dati Odierni ogni:"
        Me.ch_ciclico.UseVisualStyleBackColor = True
        '
        'ch_eliminatxt
        '
        Me.ch_eliminatxt.AutoSize = True
        Me.ch_eliminatxt.Location = New System.Drawing.Point(53, 356)
        Me.ch_eliminatxt.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_eliminatxt.Name = "ch_eliminatxt"
        Me.ch_eliminatxt.Size = New System.Drawing.Size(400, 21)
        Me.ch_eliminatxt.TabIndex = 17
        Me.ch_eliminatxt.Text = "Elimina tutti i File TXT dopo il download nella cartella Temp"
        Me.ch_eliminatxt.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.WarningHS1
        Me.PictureBox7.Location = New System.Drawing.Point(21, 229)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 25
        Me.PictureBox7.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(21, 251)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(48, 228)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(346, 24)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Azioni da compiere a fine Download"
        '
        'gestliste2
        '
        Me.gestliste2.ForeColor = System.Drawing.Color.Blue
        Me.gestliste2.Image = My.Resources.Resources.PublishPlanHS1
        Me.gestliste2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gestliste2.Location = New System.Drawing.Point(404, 92)
        Me.gestliste2.Margin = New System.Windows.Forms.Padding(4)
        Me.gestliste2.Name = "gestliste2"
        Me.gestliste2.Size = New System.Drawing.Size(266, 37)
        Me.gestliste2.TabIndex = 1
        Me.gestliste2.Text = "Crea o Modifica le Liste Titoli Yahoo"
        Me.gestliste2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.gestliste2.UseVisualStyleBackColor = True
        '
        'c_listaodierni
        '
        Me.c_listaodierni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listaodierni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listaodierni.FormattingEnabled = True
        Me.c_listaodierni.Location = New System.Drawing.Point(307, 52)
        Me.c_listaodierni.Margin = New System.Windows.Forms.Padding(4)
        Me.c_listaodierni.MaxDropDownItems = 24
        Me.c_listaodierni.MaxLength = 60
        Me.c_listaodierni.Name = "c_listaodierni"
        Me.c_listaodierni.Size = New System.Drawing.Size(363, 25)
        Me.c_listaodierni.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(49, 58)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(234, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Lista Titoli preferita per il Download:"
        '
        'gestliste
        '
        Me.gestliste.ForeColor = System.Drawing.Color.Blue
        Me.gestliste.Location = New System.Drawing.Point(685, 202)
        Me.gestliste.Margin = New System.Windows.Forms.Padding(4)
        Me.gestliste.Name = "gestliste"
        Me.gestliste.Size = New System.Drawing.Size(120, 30)
        Me.gestliste.TabIndex = 7
        Me.gestliste.Text = "Modifica Liste"
        Me.gestliste.UseVisualStyleBackColor = True
        Me.gestliste.Visible = False
        '
        'c_listastorici
        '
        Me.c_listastorici.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listastorici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listastorici.FormattingEnabled = True
        Me.c_listastorici.Location = New System.Drawing.Point(307, 203)
        Me.c_listastorici.Margin = New System.Windows.Forms.Padding(4)
        Me.c_listastorici.MaxDropDownItems = 24
        Me.c_listastorici.MaxLength = 60
        Me.c_listastorici.Name = "c_listastorici"
        Me.c_listastorici.Size = New System.Drawing.Size(363, 25)
        Me.c_listastorici.TabIndex = 6
        Me.c_listastorici.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(49, 207)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(234, 17)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Lista Titoli preferita per il Download:"
        Me.Label13.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Web
        Me.PictureBox3.Location = New System.Drawing.Point(21, 11)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'ch_importa
        '
        Me.ch_importa.AutoSize = True
        Me.ch_importa.Location = New System.Drawing.Point(53, 271)
        Me.ch_importa.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_importa.Name = "ch_importa"
        Me.ch_importa.Size = New System.Drawing.Size(286, 21)
        Me.ch_importa.TabIndex = 14
        Me.ch_importa.Text = "Importa i Dati dalle pagine TXT scaricate"
        Me.ch_importa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(306, 148)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(500, 4)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.PublishPlanHS1
        Me.PictureBox4.Location = New System.Drawing.Point(21, 141)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'ch_creatit
        '
        Me.ch_creatit.AutoSize = True
        Me.ch_creatit.Location = New System.Drawing.Point(53, 299)
        Me.ch_creatit.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_creatit.Name = "ch_creatit"
        Me.ch_creatit.Size = New System.Drawing.Size(387, 21)
        Me.ch_creatit.TabIndex = 15
        Me.ch_creatit.Text = "Crea tutti i Titoli non presenti nel Database di Miroto"
        Me.ch_creatit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(48, 9)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(399, 24)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Download Dati Odierni e Storici da Yahoo"
        '
        'p00Generale
        '
        Me.p00Generale.Controls.Add(Me.opzioniint)
        Me.p00Generale.Controls.Add(Me.Label64)
        Me.p00Generale.Controls.Add(Me.Label86)
        Me.p00Generale.Controls.Add(Me.PictureBox12)
        Me.p00Generale.Controls.Add(Me.PictureBox14)
        Me.p00Generale.Controls.Add(Me.GroupBox4)
        Me.p00Generale.Controls.Add(Me.Label87)
        Me.p00Generale.Controls.Add(Me.ch_openPDF)
        Me.p00Generale.Controls.Add(Me.PictureBox2)
        Me.p00Generale.Controls.Add(Me.GroupBox1)
        Me.p00Generale.Controls.Add(Me.Label3)
        Me.p00Generale.Controls.Add(Me.PictureBox1)
        Me.p00Generale.Controls.Add(Me.t_ultimodb)
        Me.p00Generale.Controls.Add(Me.Label2)
        Me.p00Generale.Controls.Add(Me.c_ultimodb)
        Me.p00Generale.Controls.Add(Me.separatore1)
        Me.p00Generale.Controls.Add(Me.Label1)
        Me.p00Generale.Controls.Add(Me.t_ultimoport)
        Me.p00Generale.Controls.Add(Me.Label4)
        Me.p00Generale.Controls.Add(Me.c_ultimoport)
        Me.p00Generale.Controls.Add(Me.PictureBox13)
        Me.p00Generale.Controls.Add(Me.GroupBox10)
        Me.p00Generale.Controls.Add(Me.Label19)
        Me.p00Generale.Controls.Add(Me.PictureBox25)
        Me.p00Generale.Controls.Add(Me.ch_ambiente)
        Me.p00Generale.Controls.Add(Me.GroupBox23)
        Me.p00Generale.Controls.Add(Me.Label46)
        Me.p00Generale.Location = New System.Drawing.Point(1333, 63)
        Me.p00Generale.Margin = New System.Windows.Forms.Padding(4)
        Me.p00Generale.Name = "p00Generale"
        Me.p00Generale.Size = New System.Drawing.Size(832, 625)
        Me.p00Generale.TabIndex = 0
        '
        'opzioniint
        '
        Me.opzioniint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzioniint.Image = My.Resources.Resources.PublishPlanHS1
        Me.opzioniint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.opzioniint.Location = New System.Drawing.Point(676, 52)
        Me.opzioniint.Margin = New System.Windows.Forms.Padding(4)
        Me.opzioniint.Name = "opzioniint"
        Me.opzioniint.Size = New System.Drawing.Size(127, 46)
        Me.opzioniint.TabIndex = 87
        Me.opzioniint.Text = "Opzioni Internazionali"
        Me.opzioniint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opzioniint.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(49, 50)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(619, 53)
        Me.Label64.TabIndex = 86
        Me.Label64.Text = resources.GetString("Label64.Text")
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(141, 220)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(596, 15)
        Me.Label86.TabIndex = 85
        Me.Label86.Text = "NOTA:  utilizzare gli appositi comandi del Menù File per Aprire o Salvare altre A" & _
    "ree di Lavoro su File Modello."
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.Help
        Me.PictureBox12.Location = New System.Drawing.Point(117, 218)
        Me.PictureBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 84
        Me.PictureBox12.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.SaveFormDesignHS
        Me.PictureBox14.Location = New System.Drawing.Point(21, 140)
        Me.PictureBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 83
        Me.PictureBox14.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(21, 162)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox4.TabIndex = 82
        Me.GroupBox4.TabStop = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(48, 139)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(193, 24)
        Me.Label87.TabIndex = 81
        Me.Label87.Text = "Ambiente di Lavoro"
        '
        'ch_openPDF
        '
        Me.ch_openPDF.AutoSize = True
        Me.ch_openPDF.Location = New System.Drawing.Point(53, 583)
        Me.ch_openPDF.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_openPDF.Name = "ch_openPDF"
        Me.ch_openPDF.Size = New System.Drawing.Size(672, 21)
        Me.ch_openPDF.TabIndex = 8
        Me.ch_openPDF.Text = "Apertura all'avvio del Videocorso per l'autoapprendimento e della Guida in Linea " & _
    "di Miroto Trader"
        Me.ch_openPDF.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Help
        Me.PictureBox2.Location = New System.Drawing.Point(21, 537)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 79
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(21, 559)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 535)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(279, 24)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Istruzioni d'uso del Software"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.openfolderHS
        Me.PictureBox1.Location = New System.Drawing.Point(21, 268)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 75
        Me.PictureBox1.TabStop = False
        '
        't_ultimodb
        '
        Me.t_ultimodb.Location = New System.Drawing.Point(307, 343)
        Me.t_ultimodb.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ultimodb.Name = "t_ultimodb"
        Me.t_ultimodb.ReadOnly = True
        Me.t_ultimodb.Size = New System.Drawing.Size(360, 22)
        Me.t_ultimodb.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(112, 347)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 17)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Nome Database corrente:"
        '
        'c_ultimodb
        '
        Me.c_ultimodb.AutoSize = True
        Me.c_ultimodb.Location = New System.Drawing.Point(53, 309)
        Me.c_ultimodb.Margin = New System.Windows.Forms.Padding(4)
        Me.c_ultimodb.Name = "c_ultimodb"
        Me.c_ultimodb.Size = New System.Drawing.Size(651, 21)
        Me.c_ultimodb.TabIndex = 4
        Me.c_ultimodb.Text = "Apertura all'avvio dell'ultimo Database utilizzato (al posto del Database di defa" & _
    "ult MomDatiVT.mdb)"
        Me.c_ultimodb.UseVisualStyleBackColor = True
        '
        'separatore1
        '
        Me.separatore1.Location = New System.Drawing.Point(21, 292)
        Me.separatore1.Margin = New System.Windows.Forms.Padding(4)
        Me.separatore1.Name = "separatore1"
        Me.separatore1.Padding = New System.Windows.Forms.Padding(4)
        Me.separatore1.Size = New System.Drawing.Size(791, 4)
        Me.separatore1.TabIndex = 71
        Me.separatore1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 268)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(271, 24)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Impostazioni per i Database"
        '
        't_ultimoport
        '
        Me.t_ultimoport.Location = New System.Drawing.Point(307, 479)
        Me.t_ultimoport.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ultimoport.Name = "t_ultimoport"
        Me.t_ultimoport.ReadOnly = True
        Me.t_ultimoport.Size = New System.Drawing.Size(479, 22)
        Me.t_ultimoport.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 482)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 17)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Nome Portafoglio corrente:"
        '
        'c_ultimoport
        '
        Me.c_ultimoport.AutoSize = True
        Me.c_ultimoport.Location = New System.Drawing.Point(53, 444)
        Me.c_ultimoport.Margin = New System.Windows.Forms.Padding(4)
        Me.c_ultimoport.Name = "c_ultimoport"
        Me.c_ultimoport.Size = New System.Drawing.Size(506, 21)
        Me.c_ultimoport.TabIndex = 6
        Me.c_ultimoport.Text = "Apertura all'avvio dell'ultimo Portafoglio utilizzato nella sessione precedente"
        Me.c_ultimoport.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.Archivio
        Me.PictureBox13.Location = New System.Drawing.Point(21, 398)
        Me.PictureBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 66
        Me.PictureBox13.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(21, 420)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox10.TabIndex = 65
        Me.GroupBox10.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(48, 396)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(275, 24)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Impostazioni per i Portafogli"
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = My.Resources.Resources.PropertiesHS1
        Me.PictureBox25.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 16
        Me.PictureBox25.TabStop = False
        '
        'ch_ambiente
        '
        Me.ch_ambiente.AutoSize = True
        Me.ch_ambiente.Location = New System.Drawing.Point(53, 181)
        Me.ch_ambiente.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_ambiente.Name = "ch_ambiente"
        Me.ch_ambiente.Size = New System.Drawing.Size(665, 21)
        Me.ch_ambiente.TabIndex = 3
        Me.ch_ambiente.Text = "Apertura all'avvio delle stesse Finestre presenti alla chiusura precedente (Area " & _
    "di Lavoro Default.alx)"
        Me.ch_ambiente.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox23.TabIndex = 14
        Me.GroupBox23.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(48, 9)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(281, 24)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "Opzioni Internazionali del PC"
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(128, 661)
        Me.annulla.Margin = New System.Windows.Forms.Padding(4)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(109, 31)
        Me.annulla.TabIndex = 2
        Me.annulla.Text = "&Annulla"
        Me.annulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.annulla.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(7, 661)
        Me.ok.Margin = New System.Windows.Forms.Padding(4)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(109, 31)
        Me.ok.TabIndex = 1
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.Help
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(83, 618)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 32)
        Me.Button1.TabIndex = 76
        Me.Button1.Text = "Aiuto"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'f_opzioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(1096, 706)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_opzioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazione delle Preferenze"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p14DatiRegistr.ResumeLayout(False)
        Me.p14DatiRegistr.PerformLayout()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p13BarraTicker.ResumeLayout(False)
        Me.p13BarraTicker.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p12Visualizzazione.ResumeLayout(False)
        Me.p12Visualizzazione.PerformLayout()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p11Allarmi.ResumeLayout(False)
        Me.p11Allarmi.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p09Genetico.ResumeLayout(False)
        Me.p09Genetico.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p08GraficiLineari.ResumeLayout(False)
        Me.p08GraficiLineari.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p07GraficiAvanzati.ResumeLayout(False)
        Me.p07GraficiAvanzati.PerformLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p03Excel.ResumeLayout(False)
        Me.p03Excel.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p02Metastock.ResumeLayout(False)
        Me.p02Metastock.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.g_datirecenti.ResumeLayout(False)
        Me.g_datirecenti.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p01Yahoo.ResumeLayout(False)
        Me.p01Yahoo.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p00Generale.ResumeLayout(False)
        Me.p00Generale.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
