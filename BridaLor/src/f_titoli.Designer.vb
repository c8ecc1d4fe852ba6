Partial Class f_titoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_titoli))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.AiutoObbligazioni = New System.Windows.Forms.Button()
        Me.t_dtscad = New System.Windows.Forms.DateTimePicker()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.t_emittente = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.t_paese = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.t_rating = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.t_rendimento = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.t_cedola = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.t_lottominimo = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.t_mercato = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.t_isin = New System.Windows.Forms.TextBox()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.l_text = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.c_commento = New System.Windows.Forms.ComboBox()
        Me.combo2 = New System.Windows.Forms.ComboBox()
        Me.combo1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_nome = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ch_metastock = New System.Windows.Forms.CheckBox()
        Me.l_filemetastock = New System.Windows.Forms.Label()
        Me.l_ultimoval = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.EditDati = New System.Windows.Forms.Button()
        Me.l_data2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.l_data1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.t_tickerbloomberg = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cercatickeryah = New System.Windows.Forms.Button()
        Me.cercatickerms = New System.Windows.Forms.Button()
        Me.t_ticker5 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.t_ticker6 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t_ticker3 = New System.Windows.Forms.TextBox()
        Me.t_ticker2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.t_ticker4 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.t_ticker1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.t_ggcmo = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.t_ggmmcmo = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.t_ggadx = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t_ggmmadx = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.t_ggvs = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.t_ggmmvs = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.t_ggmmobv = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.t_ggsto = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.t_ggmmsto = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.t_ggpc = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.t_ggmmpc = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.t_ggmmmacd = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.t_ggroc = New System.Windows.Forms.TextBox()
        Me.t_ggmmroc = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.t_ggrsi = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.t_ggmmrsi = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.combo3 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.t_ggvol = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.t_ggmm3 = New System.Windows.Forms.TextBox()
        Me.t_ggmm2 = New System.Windows.Forms.TextBox()
        Me.t_ggbb = New System.Windows.Forms.TextBox()
        Me.t_ggmm1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.t_ndevstd = New System.Windows.Forms.TextBox()
        Me.ck_mm3 = New System.Windows.Forms.CheckBox()
        Me.ck_mm2 = New System.Windows.Forms.CheckBox()
        Me.ck_mm1 = New System.Windows.Forms.CheckBox()
        Me.combo4 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ch_AttivaTSVol = New System.Windows.Forms.CheckBox()
        Me.AiutoTSSecondari = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.t_sogliaadx = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.t_sogliapc = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.t_sogliavol = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.t_sogliamacd = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.t_sogliaobv = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.t_sogliaroc = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.t_sogliasto = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.t_sogliarsi = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ch_AttivaTSSEC = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.AiutoTSPrincipale = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.l_dtalelab = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ElaboraGenetico = New System.Windows.Forms.Button()
        Me.ConsultaGenetico = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.t_tsprggmm2 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.t_tsprggmm1 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ch_AttivaTSPR = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.apriyahoo = New System.Windows.Forms.Button()
        Me._lblLabels_7 = New System.Windows.Forms.Label()
        Me.ck_trading = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.c_note2 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.t_note2 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.c_note1 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.t_note1 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AiutoAllarmi = New System.Windows.Forms.Button()
        Me.t_tslsoglia = New System.Windows.Forms.TextBox()
        Me.t_tslnumgg = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ck_trailstoploss = New System.Windows.Forms.CheckBox()
        Me.modificasltp = New System.Windows.Forms.Button()
        Me.ck_tssecondario = New System.Windows.Forms.CheckBox()
        Me.ck_tsprimario = New System.Windows.Forms.CheckBox()
        Me.ck_ptlribasso = New System.Windows.Forms.CheckBox()
        Me.ck_ptlrialzo = New System.Windows.Forms.CheckBox()
        Me.ck_takeprofit = New System.Windows.Forms.CheckBox()
        Me.ck_stoploss = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.AiutoForzaRelativa = New System.Windows.Forms.Button()
        Me.t_rnbenchmark = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.t_rnvaluta = New System.Windows.Forms.TextBox()
        Me.ScegliT2 = New System.Windows.Forms.Button()
        Me.t_Titolo2 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.t_ggfr = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ch_AttivaFR = New System.Windows.Forms.CheckBox()
        Me.ScegliT1 = New System.Windows.Forms.Button()
        Me.t_Titolo1 = New System.Windows.Forms.TextBox()
        Me.l_prop = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.EditListeYahoo = New System.Windows.Forms.Button()
        Me.importanagrafica = New System.Windows.Forms.Button()
        Me.proprieta = New System.Windows.Forms.Button()
        Me.eliminazioniavanzate = New System.Windows.Forms.Button()
        Me.griglia = New System.Windows.Forms.Button()
        Me.elimina = New System.Windows.Forms.Button()
        Me.nuovo = New System.Windows.Forms.Button()
        Me.cercatit = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.aiuto)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Location = New System.Drawing.Point(399, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(793, 604)
        Me.Panel1.TabIndex = 4
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(712, 11)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 73
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.ItemSize = New System.Drawing.Size(143, 22)
        Me.TabControl1.Location = New System.Drawing.Point(8, 55)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 543)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(768, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati Generali"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox14.Controls.Add(Me.AiutoObbligazioni)
        Me.GroupBox14.Controls.Add(Me.t_dtscad)
        Me.GroupBox14.Controls.Add(Me.Label64)
        Me.GroupBox14.Controls.Add(Me.t_emittente)
        Me.GroupBox14.Controls.Add(Me.Label68)
        Me.GroupBox14.Controls.Add(Me.t_paese)
        Me.GroupBox14.Controls.Add(Me.Label69)
        Me.GroupBox14.Controls.Add(Me.t_rating)
        Me.GroupBox14.Controls.Add(Me.Label74)
        Me.GroupBox14.Controls.Add(Me.t_rendimento)
        Me.GroupBox14.Controls.Add(Me.Label75)
        Me.GroupBox14.Controls.Add(Me.t_cedola)
        Me.GroupBox14.Controls.Add(Me.Label76)
        Me.GroupBox14.Controls.Add(Me.t_lottominimo)
        Me.GroupBox14.Controls.Add(Me.Label77)
        Me.GroupBox14.Controls.Add(Me.Label79)
        Me.GroupBox14.Controls.Add(Me.t_mercato)
        Me.GroupBox14.Controls.Add(Me.Label80)
        Me.GroupBox14.Controls.Add(Me.Label81)
        Me.GroupBox14.Controls.Add(Me.t_isin)
        Me.GroupBox14.Controls.Add(Me.Combo5)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(18, 193)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Size = New System.Drawing.Size(732, 279)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Dati di Mercato e Dati per le Obbligazioni"
        '
        'AiutoObbligazioni
        '
        Me.AiutoObbligazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoObbligazioni.Image = My.Resources.Resources.Help
        Me.AiutoObbligazioni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AiutoObbligazioni.Location = New System.Drawing.Point(277, 149)
        Me.AiutoObbligazioni.Margin = New System.Windows.Forms.Padding(4)
        Me.AiutoObbligazioni.Name = "AiutoObbligazioni"
        Me.AiutoObbligazioni.Size = New System.Drawing.Size(68, 32)
        Me.AiutoObbligazioni.TabIndex = 74
        Me.AiutoObbligazioni.Text = "Aiuto"
        Me.AiutoObbligazioni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AiutoObbligazioni.UseVisualStyleBackColor = True
        '
        't_dtscad
        '
        Me.t_dtscad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dtscad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_dtscad.Location = New System.Drawing.Point(112, 170)
        Me.t_dtscad.Margin = New System.Windows.Forms.Padding(4)
        Me.t_dtscad.Name = "t_dtscad"
        Me.t_dtscad.Size = New System.Drawing.Size(113, 23)
        Me.t_dtscad.TabIndex = 7
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(13, 33)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 17)
        Me.Label64.TabIndex = 10
        Me.Label64.Text = "Emittente:"
        '
        't_emittente
        '
        Me.t_emittente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_emittente.Location = New System.Drawing.Point(112, 30)
        Me.t_emittente.Margin = New System.Windows.Forms.Padding(4)
        Me.t_emittente.MaxLength = 40
        Me.t_emittente.Name = "t_emittente"
        Me.t_emittente.Size = New System.Drawing.Size(521, 23)
        Me.t_emittente.TabIndex = 0
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(419, 111)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(52, 17)
        Me.Label68.TabIndex = 14
        Me.Label68.Text = "Paese:"
        '
        't_paese
        '
        Me.t_paese.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_paese.Location = New System.Drawing.Point(520, 108)
        Me.t_paese.Margin = New System.Windows.Forms.Padding(4)
        Me.t_paese.MaxLength = 5
        Me.t_paese.Name = "t_paese"
        Me.t_paese.Size = New System.Drawing.Size(113, 23)
        Me.t_paese.TabIndex = 4
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(11, 229)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(53, 17)
        Me.Label69.TabIndex = 19
        Me.Label69.Text = "Rating:"
        '
        't_rating
        '
        Me.t_rating.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rating.Location = New System.Drawing.Point(112, 226)
        Me.t_rating.Margin = New System.Windows.Forms.Padding(4)
        Me.t_rating.MaxLength = 15
        Me.t_rating.Name = "t_rating"
        Me.t_rating.Size = New System.Drawing.Size(273, 23)
        Me.t_rating.TabIndex = 9
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(11, 144)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(88, 17)
        Me.Label74.TabIndex = 15
        Me.Label74.Text = "Rendimento:"
        '
        't_rendimento
        '
        Me.t_rendimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rendimento.Location = New System.Drawing.Point(112, 141)
        Me.t_rendimento.Margin = New System.Windows.Forms.Padding(4)
        Me.t_rendimento.MaxLength = 15
        Me.t_rendimento.Name = "t_rendimento"
        Me.t_rendimento.Size = New System.Drawing.Size(113, 23)
        Me.t_rendimento.TabIndex = 5
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(419, 144)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(56, 17)
        Me.Label75.TabIndex = 16
        Me.Label75.Text = "Cedola:"
        '
        't_cedola
        '
        Me.t_cedola.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_cedola.Location = New System.Drawing.Point(520, 141)
        Me.t_cedola.Margin = New System.Windows.Forms.Padding(4)
        Me.t_cedola.MaxLength = 15
        Me.t_cedola.Name = "t_cedola"
        Me.t_cedola.Size = New System.Drawing.Size(113, 23)
        Me.t_cedola.TabIndex = 6
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(419, 175)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(92, 17)
        Me.Label76.TabIndex = 18
        Me.Label76.Text = "Lotto Minimo:"
        '
        't_lottominimo
        '
        Me.t_lottominimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_lottominimo.Location = New System.Drawing.Point(520, 172)
        Me.t_lottominimo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_lottominimo.MaxLength = 15
        Me.t_lottominimo.Name = "t_lottominimo"
        Me.t_lottominimo.Size = New System.Drawing.Size(113, 23)
        Me.t_lottominimo.TabIndex = 8
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(11, 175)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(75, 17)
        Me.Label77.TabIndex = 17
        Me.Label77.Text = "Scadenza:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(419, 80)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(63, 17)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "Mercato:"
        '
        't_mercato
        '
        Me.t_mercato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mercato.Location = New System.Drawing.Point(520, 77)
        Me.t_mercato.Margin = New System.Windows.Forms.Padding(4)
        Me.t_mercato.MaxLength = 5
        Me.t_mercato.Name = "t_mercato"
        Me.t_mercato.Size = New System.Drawing.Size(113, 23)
        Me.t_mercato.TabIndex = 2
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(11, 111)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(52, 17)
        Me.Label80.TabIndex = 13
        Me.Label80.Text = "Valuta:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(11, 80)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(84, 17)
        Me.Label81.TabIndex = 11
        Me.Label81.Text = "Codice ISIN:"
        '
        't_isin
        '
        Me.t_isin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_isin.Location = New System.Drawing.Point(112, 77)
        Me.t_isin.Margin = New System.Windows.Forms.Padding(4)
        Me.t_isin.MaxLength = 15
        Me.t_isin.Name = "t_isin"
        Me.t_isin.Size = New System.Drawing.Size(233, 23)
        Me.t_isin.TabIndex = 1
        '
        'Combo5
        '
        Me.Combo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.Location = New System.Drawing.Point(112, 108)
        Me.Combo5.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo5.MaxDropDownItems = 24
        Me.Combo5.MaxLength = 5
        Me.Combo5.Name = "Combo5"
        Me.Combo5.Size = New System.Drawing.Size(113, 25)
        Me.Combo5.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.l_text)
        Me.GroupBox1.Controls.Add(Me.Picture1)
        Me.GroupBox1.Controls.Add(Me.c_commento)
        Me.GroupBox1.Controls.Add(Me.combo2)
        Me.GroupBox1.Controls.Add(Me.combo1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_nome)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(732, 162)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati Anagrafici"
        '
        'l_text
        '
        Me.l_text.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.l_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_text.Location = New System.Drawing.Point(414, 53)
        Me.l_text.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text.Name = "l_text"
        Me.l_text.Size = New System.Drawing.Size(312, 29)
        Me.l_text.TabIndex = 63
        Me.l_text.Text = "NOTA: nei nomi il carattere ""%"" verrà sostituito con ""+"""
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Picture1.Image = My.Resources.Resources.Help
        Me.Picture1.Location = New System.Drawing.Point(390, 53)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(16, 16)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 62
        Me.Picture1.TabStop = False
        '
        'c_commento
        '
        Me.c_commento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_commento.FormattingEnabled = True
        Me.c_commento.Location = New System.Drawing.Point(113, 121)
        Me.c_commento.Margin = New System.Windows.Forms.Padding(4)
        Me.c_commento.MaxDropDownItems = 24
        Me.c_commento.MaxLength = 60
        Me.c_commento.Name = "c_commento"
        Me.c_commento.Size = New System.Drawing.Size(484, 25)
        Me.c_commento.TabIndex = 3
        '
        'combo2
        '
        Me.combo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.FormattingEnabled = True
        Me.combo2.Location = New System.Drawing.Point(113, 89)
        Me.combo2.Margin = New System.Windows.Forms.Padding(4)
        Me.combo2.MaxDropDownItems = 24
        Me.combo2.MaxLength = 60
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(484, 25)
        Me.combo2.TabIndex = 2
        '
        'combo1
        '
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(113, 57)
        Me.combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.combo1.MaxLength = 20
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(231, 25)
        Me.combo1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 126)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Asset Class:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 94)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 17)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Paniere:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 62)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Descrizione:"
        '
        't_nome
        '
        Me.t_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nome.Location = New System.Drawing.Point(113, 26)
        Me.t_nome.Margin = New System.Windows.Forms.Padding(4)
        Me.t_nome.MaxLength = 60
        Me.t_nome.Name = "t_nome"
        Me.t_nome.Size = New System.Drawing.Size(595, 23)
        Me.t_nome.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(768, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Ticker e Valori"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ch_metastock)
        Me.GroupBox2.Controls.Add(Me.l_filemetastock)
        Me.GroupBox2.Controls.Add(Me.l_ultimoval)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.EditDati)
        Me.GroupBox2.Controls.Add(Me.l_data2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.l_data1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(17, 316)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(732, 182)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Valori del Titolo"
        '
        'ch_metastock
        '
        Me.ch_metastock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_metastock.Location = New System.Drawing.Point(16, 116)
        Me.ch_metastock.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_metastock.Name = "ch_metastock"
        Me.ch_metastock.Size = New System.Drawing.Size(365, 22)
        Me.ch_metastock.TabIndex = 36
        Me.ch_metastock.Text = "Archivio Dati su File Metastock:"
        Me.ch_metastock.UseVisualStyleBackColor = True
        '
        'l_filemetastock
        '
        Me.l_filemetastock.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_filemetastock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_filemetastock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_filemetastock.Location = New System.Drawing.Point(16, 139)
        Me.l_filemetastock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_filemetastock.Name = "l_filemetastock"
        Me.l_filemetastock.Size = New System.Drawing.Size(693, 25)
        Me.l_filemetastock.TabIndex = 37
        Me.l_filemetastock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l_ultimoval
        '
        Me.l_ultimoval.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_ultimoval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_ultimoval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ultimoval.Location = New System.Drawing.Point(144, 82)
        Me.l_ultimoval.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_ultimoval.Name = "l_ultimoval"
        Me.l_ultimoval.Size = New System.Drawing.Size(117, 25)
        Me.l_ultimoval.TabIndex = 34
        Me.l_ultimoval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 86)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Ultimo valore:"
        '
        'EditDati
        '
        Me.EditDati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditDati.Image = My.Resources.Resources.EditTableHS
        Me.EditDati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditDati.Location = New System.Drawing.Point(363, 50)
        Me.EditDati.Margin = New System.Windows.Forms.Padding(4)
        Me.EditDati.Name = "EditDati"
        Me.EditDati.Size = New System.Drawing.Size(133, 31)
        Me.EditDati.TabIndex = 35
        Me.EditDati.Text = "Edit dei Dati"
        Me.EditDati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EditDati.UseVisualStyleBackColor = True
        '
        'l_data2
        '
        Me.l_data2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_data2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_data2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_data2.Location = New System.Drawing.Point(144, 53)
        Me.l_data2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_data2.Name = "l_data2"
        Me.l_data2.Size = New System.Drawing.Size(117, 25)
        Me.l_data2.TabIndex = 33
        Me.l_data2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 57)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 17)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Data ultimo valore:"
        '
        'l_data1
        '
        Me.l_data1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_data1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_data1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_data1.Location = New System.Drawing.Point(144, 25)
        Me.l_data1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_data1.Name = "l_data1"
        Me.l_data1.Size = New System.Drawing.Size(117, 25)
        Me.l_data1.TabIndex = 32
        Me.l_data1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 28)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 17)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Data primo valore:"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.t_tickerbloomberg)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cercatickeryah)
        Me.GroupBox5.Controls.Add(Me.cercatickerms)
        Me.GroupBox5.Controls.Add(Me.t_ticker5)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.t_ticker6)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.t_ticker3)
        Me.GroupBox5.Controls.Add(Me.t_ticker2)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.t_ticker4)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.t_ticker1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(732, 296)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticker per l'importazione dei Dati"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(12, 242)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(299, 17)
        Me.Label59.TabIndex = 34
        Me.Label59.Text = "Ticker 7   (Anagrafica Miroto Data Client):"
        '
        't_tickerbloomberg
        '
        Me.t_tickerbloomberg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tickerbloomberg.Location = New System.Drawing.Point(363, 238)
        Me.t_tickerbloomberg.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tickerbloomberg.MaxLength = 15
        Me.t_tickerbloomberg.Name = "t_tickerbloomberg"
        Me.t_tickerbloomberg.Size = New System.Drawing.Size(161, 23)
        Me.t_tickerbloomberg.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(533, 105)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 17)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "<----"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(533, 38)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "<----"
        '
        'cercatickeryah
        '
        Me.cercatickeryah.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cercatickeryah.ForeColor = System.Drawing.Color.Blue
        Me.cercatickeryah.Image = My.Resources.Resources.FindHS
        Me.cercatickeryah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatickeryah.Location = New System.Drawing.Point(581, 97)
        Me.cercatickeryah.Margin = New System.Windows.Forms.Padding(4)
        Me.cercatickeryah.Name = "cercatickeryah"
        Me.cercatickeryah.Size = New System.Drawing.Size(128, 31)
        Me.cercatickeryah.TabIndex = 27
        Me.cercatickeryah.Text = "Cerca Ticker"
        Me.cercatickeryah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatickeryah.UseVisualStyleBackColor = True
        '
        'cercatickerms
        '
        Me.cercatickerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cercatickerms.ForeColor = System.Drawing.Color.Blue
        Me.cercatickerms.Image = My.Resources.Resources.FindHS
        Me.cercatickerms.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatickerms.Location = New System.Drawing.Point(581, 31)
        Me.cercatickerms.Margin = New System.Windows.Forms.Padding(4)
        Me.cercatickerms.Name = "cercatickerms"
        Me.cercatickerms.Size = New System.Drawing.Size(128, 31)
        Me.cercatickerms.TabIndex = 23
        Me.cercatickerms.Text = "Cerca Ticker"
        Me.cercatickerms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatickerms.UseVisualStyleBackColor = True
        '
        't_ticker5
        '
        Me.t_ticker5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker5.Location = New System.Drawing.Point(363, 167)
        Me.t_ticker5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker5.MaxLength = 30
        Me.t_ticker5.Name = "t_ticker5"
        Me.t_ticker5.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker5.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 206)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(187, 17)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Ticker 6   (Anagrafica FIDA):"
        '
        't_ticker6
        '
        Me.t_ticker6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker6.Location = New System.Drawing.Point(363, 202)
        Me.t_ticker6.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker6.MaxLength = 30
        Me.t_ticker6.Name = "t_ticker6"
        Me.t_ticker6.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker6.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 171)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 17)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Ticker 5   (Libero):"
        '
        't_ticker3
        '
        Me.t_ticker3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker3.Location = New System.Drawing.Point(363, 101)
        Me.t_ticker3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker3.MaxLength = 30
        Me.t_ticker3.Name = "t_ticker3"
        Me.t_ticker3.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker3.TabIndex = 26
        '
        't_ticker2
        '
        Me.t_ticker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker2.Location = New System.Drawing.Point(363, 68)
        Me.t_ticker2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker2.MaxLength = 30
        Me.t_ticker2.Name = "t_ticker2"
        Me.t_ticker2.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker2.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 138)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 17)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Ticker 4   (Libero):"
        '
        't_ticker4
        '
        Me.t_ticker4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker4.Location = New System.Drawing.Point(363, 134)
        Me.t_ticker4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker4.MaxLength = 30
        Me.t_ticker4.Name = "t_ticker4"
        Me.t_ticker4.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker4.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 105)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(256, 17)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Ticker 3 (Dati Storici e EOD da Yahoo):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 71)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(279, 17)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Ticker 2 (Aggiornamento RT da File Excel):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 38)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 17)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Ticker 1 (Dati Storici su File Metastock nativo):"
        '
        't_ticker1
        '
        Me.t_ticker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker1.Location = New System.Drawing.Point(363, 34)
        Me.t_ticker1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker1.MaxLength = 30
        Me.t_ticker1.Name = "t_ticker1"
        Me.t_ticker1.Size = New System.Drawing.Size(161, 23)
        Me.t_ticker1.TabIndex = 22
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(768, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parametri e Indicatori"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.t_ggcmo)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.t_ggmmcmo)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.t_ggadx)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.t_ggmmadx)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.t_ggvs)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.t_ggmmvs)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.t_ggmmobv)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.t_ggsto)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.t_ggmmsto)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.t_ggpc)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.t_ggmmpc)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.t_ggmmmacd)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.t_ggroc)
        Me.GroupBox6.Controls.Add(Me.t_ggmmroc)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.t_ggrsi)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.t_ggmmrsi)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.combo3)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.t_ggvol)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.t_ggmm3)
        Me.GroupBox6.Controls.Add(Me.t_ggmm2)
        Me.GroupBox6.Controls.Add(Me.t_ggbb)
        Me.GroupBox6.Controls.Add(Me.t_ggmm1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.t_ndevstd)
        Me.GroupBox6.Controls.Add(Me.ck_mm3)
        Me.GroupBox6.Controls.Add(Me.ck_mm2)
        Me.GroupBox6.Controls.Add(Me.ck_mm1)
        Me.GroupBox6.Controls.Add(Me.combo4)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(732, 487)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Parametri Tecnici per il Grafico"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(471, 226)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(137, 17)
        Me.Label66.TabIndex = 129
        Me.Label66.Text = "Giorni Media Mobile:"
        '
        't_ggcmo
        '
        Me.t_ggcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggcmo.Location = New System.Drawing.Point(340, 422)
        Me.t_ggcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggcmo.MaxLength = 60
        Me.t_ggcmo.Name = "t_ggcmo"
        Me.t_ggcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggcmo.TabIndex = 55
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(472, 425)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(137, 17)
        Me.Label63.TabIndex = 128
        Me.Label63.Text = "Giorni Media Mobile:"
        '
        't_ggmmcmo
        '
        Me.t_ggmmcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmcmo.Location = New System.Drawing.Point(616, 422)
        Me.t_ggmmcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmcmo.MaxLength = 60
        Me.t_ggmmcmo.Name = "t_ggmmcmo"
        Me.t_ggmmcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmcmo.TabIndex = 56
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(12, 425)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(312, 17)
        Me.Label65.TabIndex = 127
        Me.Label65.Text = "CMO Composite Miroto             Giorni Base:"
        '
        't_ggadx
        '
        Me.t_ggadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggadx.Location = New System.Drawing.Point(340, 392)
        Me.t_ggadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggadx.MaxLength = 60
        Me.t_ggadx.Name = "t_ggadx"
        Me.t_ggadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggadx.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(472, 395)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 17)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Giorni Media Mobile:"
        '
        't_ggmmadx
        '
        Me.t_ggmmadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmadx.Location = New System.Drawing.Point(616, 392)
        Me.t_ggmmadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmadx.MaxLength = 60
        Me.t_ggmmadx.Name = "t_ggmmadx"
        Me.t_ggmmadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmadx.TabIndex = 54
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 395)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(314, 17)
        Me.Label22.TabIndex = 122
        Me.Label22.Text = "ADX                                                  Giorni Base:"
        '
        't_ggvs
        '
        Me.t_ggvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvs.Location = New System.Drawing.Point(340, 363)
        Me.t_ggvs.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggvs.MaxLength = 60
        Me.t_ggvs.Name = "t_ggvs"
        Me.t_ggvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvs.TabIndex = 51
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(472, 367)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(137, 17)
        Me.Label28.TabIndex = 120
        Me.Label28.Text = "Giorni Media Mobile:"
        '
        't_ggmmvs
        '
        Me.t_ggmmvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmvs.Location = New System.Drawing.Point(616, 363)
        Me.t_ggmmvs.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmvs.MaxLength = 60
        Me.t_ggmmvs.Name = "t_ggmmvs"
        Me.t_ggmmvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmvs.TabIndex = 52
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 367)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(315, 17)
        Me.Label29.TabIndex = 118
        Me.Label29.Text = "Volatilità Storica                                Giorni Base:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(472, 339)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(137, 17)
        Me.Label30.TabIndex = 116
        Me.Label30.Text = "Giorni Media Mobile:"
        '
        't_ggmmobv
        '
        Me.t_ggmmobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmobv.Location = New System.Drawing.Point(616, 335)
        Me.t_ggmmobv.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmobv.MaxLength = 60
        Me.t_ggmmobv.Name = "t_ggmmobv"
        Me.t_ggmmobv.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmobv.TabIndex = 50
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 339)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 17)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "OBV"
        '
        't_ggsto
        '
        Me.t_ggsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggsto.Location = New System.Drawing.Point(340, 307)
        Me.t_ggsto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggsto.MaxLength = 60
        Me.t_ggsto.Name = "t_ggsto"
        Me.t_ggsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggsto.TabIndex = 48
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(472, 310)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(137, 17)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Giorni Media Mobile:"
        '
        't_ggmmsto
        '
        Me.t_ggmmsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmsto.Location = New System.Drawing.Point(616, 307)
        Me.t_ggmmsto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmsto.MaxLength = 60
        Me.t_ggmmsto.Name = "t_ggmmsto"
        Me.t_ggmmsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmsto.TabIndex = 49
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 310)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(311, 17)
        Me.Label33.TabIndex = 111
        Me.Label33.Text = "Stocastico                                        Giorni Base:"
        '
        't_ggpc
        '
        Me.t_ggpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggpc.Location = New System.Drawing.Point(340, 278)
        Me.t_ggpc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggpc.MaxLength = 60
        Me.t_ggpc.Name = "t_ggpc"
        Me.t_ggpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggpc.TabIndex = 46
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(472, 282)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(137, 17)
        Me.Label34.TabIndex = 109
        Me.Label34.Text = "Giorni Media Mobile:"
        '
        't_ggmmpc
        '
        Me.t_ggmmpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmpc.Location = New System.Drawing.Point(616, 278)
        Me.t_ggmmpc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmpc.MaxLength = 60
        Me.t_ggmmpc.Name = "t_ggmmpc"
        Me.t_ggmmpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmpc.TabIndex = 47
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 282)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(313, 17)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "Pista Ciclica                                      Giorni Base:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(472, 254)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 17)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Giorni Media Mobile:"
        '
        't_ggmmmacd
        '
        Me.t_ggmmmacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmmacd.Location = New System.Drawing.Point(616, 250)
        Me.t_ggmmmacd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmmacd.MaxLength = 60
        Me.t_ggmmmacd.Name = "t_ggmmmacd"
        Me.t_ggmmmacd.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmmacd.TabIndex = 45
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 254)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 17)
        Me.Label37.TabIndex = 103
        Me.Label37.Text = "MACD"
        '
        't_ggroc
        '
        Me.t_ggroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggroc.Location = New System.Drawing.Point(340, 222)
        Me.t_ggroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggroc.MaxLength = 60
        Me.t_ggroc.Name = "t_ggroc"
        Me.t_ggroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggroc.TabIndex = 43
        '
        't_ggmmroc
        '
        Me.t_ggmmroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmroc.Location = New System.Drawing.Point(616, 222)
        Me.t_ggmmroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmroc.MaxLength = 60
        Me.t_ggmmroc.Name = "t_ggmmroc"
        Me.t_ggmmroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmroc.TabIndex = 44
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 226)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(312, 17)
        Me.Label38.TabIndex = 101
        Me.Label38.Text = "ROC                                                 Giorni Base:"
        '
        't_ggrsi
        '
        Me.t_ggrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggrsi.Location = New System.Drawing.Point(340, 194)
        Me.t_ggrsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggrsi.MaxLength = 60
        Me.t_ggrsi.Name = "t_ggrsi"
        Me.t_ggrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggrsi.TabIndex = 41
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(472, 197)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(137, 17)
        Me.Label39.TabIndex = 99
        Me.Label39.Text = "Giorni Media Mobile:"
        '
        't_ggmmrsi
        '
        Me.t_ggmmrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmrsi.Location = New System.Drawing.Point(616, 194)
        Me.t_ggmmrsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmrsi.MaxLength = 60
        Me.t_ggmmrsi.Name = "t_ggmmrsi"
        Me.t_ggmmrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmrsi.TabIndex = 42
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(12, 197)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(312, 17)
        Me.Label40.TabIndex = 97
        Me.Label40.Text = "RSI                                                   Giorni Base:"
        '
        'combo3
        '
        Me.combo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo3.FormattingEnabled = True
        Me.combo3.Location = New System.Drawing.Point(188, 454)
        Me.combo3.Margin = New System.Windows.Forms.Padding(4)
        Me.combo3.MaxDropDownItems = 24
        Me.combo3.MaxLength = 20
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(424, 25)
        Me.combo3.TabIndex = 57
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 458)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(132, 17)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Indicatore Preferito:"
        '
        't_ggvol
        '
        Me.t_ggvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvol.Location = New System.Drawing.Point(340, 165)
        Me.t_ggvol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggvol.MaxLength = 60
        Me.t_ggvol.Name = "t_ggvol"
        Me.t_ggvol.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvol.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 169)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(316, 17)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Volume                        Giorni Base Media Mobile:"
        '
        't_ggmm3
        '
        Me.t_ggmm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm3.Location = New System.Drawing.Point(340, 109)
        Me.t_ggmm3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm3.MaxLength = 60
        Me.t_ggmm3.Name = "t_ggmm3"
        Me.t_ggmm3.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm3.TabIndex = 37
        '
        't_ggmm2
        '
        Me.t_ggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm2.Location = New System.Drawing.Point(340, 80)
        Me.t_ggmm2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm2.MaxLength = 60
        Me.t_ggmm2.Name = "t_ggmm2"
        Me.t_ggmm2.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm2.TabIndex = 35
        '
        't_ggbb
        '
        Me.t_ggbb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggbb.Location = New System.Drawing.Point(340, 137)
        Me.t_ggbb.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggbb.MaxLength = 60
        Me.t_ggbb.Name = "t_ggbb"
        Me.t_ggbb.Size = New System.Drawing.Size(93, 23)
        Me.t_ggbb.TabIndex = 38
        '
        't_ggmm1
        '
        Me.t_ggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm1.Location = New System.Drawing.Point(340, 52)
        Me.t_ggmm1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm1.MaxLength = 60
        Me.t_ggmm1.Name = "t_ggmm1"
        Me.t_ggmm1.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm1.TabIndex = 33
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(472, 141)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(139, 17)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Num. Deviazioni Std:"
        '
        't_ndevstd
        '
        Me.t_ndevstd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ndevstd.Location = New System.Drawing.Point(616, 137)
        Me.t_ndevstd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ndevstd.MaxLength = 60
        Me.t_ndevstd.Name = "t_ndevstd"
        Me.t_ndevstd.Size = New System.Drawing.Size(93, 23)
        Me.t_ndevstd.TabIndex = 39
        '
        'ck_mm3
        '
        Me.ck_mm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm3.Location = New System.Drawing.Point(16, 110)
        Me.ck_mm3.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm3.Name = "ck_mm3"
        Me.ck_mm3.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm3.TabIndex = 36
        Me.ck_mm3.Text = "Attiva la Media Mobile 3              Giorni Base:"
        Me.ck_mm3.UseVisualStyleBackColor = True
        '
        'ck_mm2
        '
        Me.ck_mm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm2.Location = New System.Drawing.Point(16, 82)
        Me.ck_mm2.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm2.Name = "ck_mm2"
        Me.ck_mm2.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm2.TabIndex = 34
        Me.ck_mm2.Text = "Attiva la Media Mobile 2              Giorni Base:"
        Me.ck_mm2.UseVisualStyleBackColor = True
        '
        'ck_mm1
        '
        Me.ck_mm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm1.Location = New System.Drawing.Point(16, 53)
        Me.ck_mm1.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm1.Name = "ck_mm1"
        Me.ck_mm1.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm1.TabIndex = 32
        Me.ck_mm1.Text = "Attiva la Media Mobile 1              Giorni Base:"
        Me.ck_mm1.UseVisualStyleBackColor = True
        '
        'combo4
        '
        Me.combo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.FormattingEnabled = True
        Me.combo4.Location = New System.Drawing.Point(188, 22)
        Me.combo4.Margin = New System.Windows.Forms.Padding(4)
        Me.combo4.MaxDropDownItems = 24
        Me.combo4.MaxLength = 30
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(424, 25)
        Me.combo4.Sorted = True
        Me.combo4.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 141)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(317, 17)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Bollinger Bands                                 Giorni Base:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 26)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(169, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Modello Grafico Preferito:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(768, 513)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Trading Systems"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox11.Controls.Add(Me.ch_AttivaTSVol)
        Me.GroupBox11.Controls.Add(Me.AiutoTSSecondari)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.PictureBox4)
        Me.GroupBox11.Controls.Add(Me.t_sogliaadx)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.t_sogliapc)
        Me.GroupBox11.Controls.Add(Me.Label51)
        Me.GroupBox11.Controls.Add(Me.t_sogliavol)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.t_sogliamacd)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.t_sogliaobv)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.t_sogliaroc)
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.t_sogliasto)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.t_sogliarsi)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.ch_AttivaTSSEC)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(17, 322)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Size = New System.Drawing.Size(732, 177)
        Me.GroupBox11.TabIndex = 11
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Trading System Secondario"
        '
        'ch_AttivaTSVol
        '
        Me.ch_AttivaTSVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSVol.Location = New System.Drawing.Point(328, 28)
        Me.ch_AttivaTSVol.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaTSVol.Name = "ch_AttivaTSVol"
        Me.ch_AttivaTSVol.Size = New System.Drawing.Size(256, 22)
        Me.ch_AttivaTSVol.TabIndex = 1
        Me.ch_AttivaTSVol.Text = "Attiva il Trading System sui Volumi"
        Me.ch_AttivaTSVol.UseVisualStyleBackColor = True
        '
        'AiutoTSSecondari
        '
        Me.AiutoTSSecondari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoTSSecondari.Image = My.Resources.Resources.Help
        Me.AiutoTSSecondari.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AiutoTSSecondari.Location = New System.Drawing.Point(629, 20)
        Me.AiutoTSSecondari.Margin = New System.Windows.Forms.Padding(4)
        Me.AiutoTSSecondari.Name = "AiutoTSSecondari"
        Me.AiutoTSSecondari.Size = New System.Drawing.Size(68, 32)
        Me.AiutoTSSecondari.TabIndex = 2
        Me.AiutoTSSecondari.Text = "Aiuto"
        Me.AiutoTSSecondari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AiutoTSSecondari.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(37, 60)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(657, 17)
        Me.Label53.TabIndex = 137
        Me.Label53.Text = "NOTA:  I Trading Systems Secondari sono basati sull'incrocio dell'Indicatore con l" & _
            "a sua Media Mobile."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Help
        Me.PictureBox4.Location = New System.Drawing.Point(15, 58)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 136
        Me.PictureBox4.TabStop = False
        '
        't_sogliaadx
        '
        Me.t_sogliaadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaadx.Location = New System.Drawing.Point(651, 141)
        Me.t_sogliaadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaadx.MaxLength = 60
        Me.t_sogliaadx.Name = "t_sogliaadx"
        Me.t_sogliaadx.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaadx.TabIndex = 10
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(603, 145)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 17)
        Me.Label50.TabIndex = 135
        Me.Label50.Text = "ADX:"
        '
        't_sogliapc
        '
        Me.t_sogliapc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliapc.Location = New System.Drawing.Point(651, 113)
        Me.t_sogliapc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliapc.MaxLength = 60
        Me.t_sogliapc.Name = "t_sogliapc"
        Me.t_sogliapc.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliapc.TabIndex = 6
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(603, 117)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(30, 17)
        Me.Label51.TabIndex = 133
        Me.Label51.Text = "PC:"
        '
        't_sogliavol
        '
        Me.t_sogliavol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliavol.Location = New System.Drawing.Point(475, 141)
        Me.t_sogliavol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliavol.MaxLength = 60
        Me.t_sogliavol.Name = "t_sogliavol"
        Me.t_sogliavol.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliavol.TabIndex = 9
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(404, 145)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 17)
        Me.Label48.TabIndex = 131
        Me.Label48.Text = "Volatilità:"
        '
        't_sogliamacd
        '
        Me.t_sogliamacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliamacd.Location = New System.Drawing.Point(475, 113)
        Me.t_sogliamacd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliamacd.MaxLength = 60
        Me.t_sogliamacd.Name = "t_sogliamacd"
        Me.t_sogliamacd.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliamacd.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(404, 117)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(51, 17)
        Me.Label49.TabIndex = 129
        Me.Label49.Text = "MACD:"
        '
        't_sogliaobv
        '
        Me.t_sogliaobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaobv.Location = New System.Drawing.Point(276, 141)
        Me.t_sogliaobv.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaobv.MaxLength = 60
        Me.t_sogliaobv.Name = "t_sogliaobv"
        Me.t_sogliaobv.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaobv.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(225, 145)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 17)
        Me.Label46.TabIndex = 127
        Me.Label46.Text = "Obv:"
        '
        't_sogliaroc
        '
        Me.t_sogliaroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaroc.Location = New System.Drawing.Point(276, 113)
        Me.t_sogliaroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaroc.MaxLength = 60
        Me.t_sogliaroc.Name = "t_sogliaroc"
        Me.t_sogliaroc.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaroc.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(225, 117)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(42, 17)
        Me.Label47.TabIndex = 125
        Me.Label47.Text = "ROC:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(12, 87)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(173, 17)
        Me.Label45.TabIndex = 123
        Me.Label45.Text = "Soglia % rispetto Min/Max:"
        '
        't_sogliasto
        '
        Me.t_sogliasto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliasto.Location = New System.Drawing.Point(97, 141)
        Me.t_sogliasto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliasto.MaxLength = 60
        Me.t_sogliasto.Name = "t_sogliasto"
        Me.t_sogliasto.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliasto.TabIndex = 7
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 145)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 17)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Stocastico:"
        '
        't_sogliarsi
        '
        Me.t_sogliarsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliarsi.Location = New System.Drawing.Point(97, 113)
        Me.t_sogliarsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliarsi.MaxLength = 60
        Me.t_sogliarsi.Name = "t_sogliarsi"
        Me.t_sogliarsi.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliarsi.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(12, 117)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 17)
        Me.Label43.TabIndex = 118
        Me.Label43.Text = "RSI:"
        '
        'ch_AttivaTSSEC
        '
        Me.ch_AttivaTSSEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSSEC.Location = New System.Drawing.Point(16, 28)
        Me.ch_AttivaTSSEC.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaTSSEC.Name = "ch_AttivaTSSEC"
        Me.ch_AttivaTSSEC.Size = New System.Drawing.Size(280, 22)
        Me.ch_AttivaTSSEC.TabIndex = 0
        Me.ch_AttivaTSSEC.Text = "Attiva il Trading System sugli Indicatori"
        Me.ch_AttivaTSSEC.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox7.Controls.Add(Me.AiutoTSPrincipale)
        Me.GroupBox7.Controls.Add(Me.GroupBox12)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.PictureBox3)
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm2)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm1)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.ch_AttivaTSPR)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(732, 303)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Trading System Primario"
        '
        'AiutoTSPrincipale
        '
        Me.AiutoTSPrincipale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoTSPrincipale.Image = My.Resources.Resources.Help
        Me.AiutoTSPrincipale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AiutoTSPrincipale.Location = New System.Drawing.Point(328, 18)
        Me.AiutoTSPrincipale.Margin = New System.Windows.Forms.Padding(4)
        Me.AiutoTSPrincipale.Name = "AiutoTSPrincipale"
        Me.AiutoTSPrincipale.Size = New System.Drawing.Size(68, 32)
        Me.AiutoTSPrincipale.TabIndex = 128
        Me.AiutoTSPrincipale.Text = "Aiuto"
        Me.AiutoTSPrincipale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AiutoTSPrincipale.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.l_dtalelab)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.Label55)
        Me.GroupBox12.Controls.Add(Me.PictureBox6)
        Me.GroupBox12.Controls.Add(Me.Label54)
        Me.GroupBox12.Controls.Add(Me.PictureBox5)
        Me.GroupBox12.Controls.Add(Me.ElaboraGenetico)
        Me.GroupBox12.Controls.Add(Me.ConsultaGenetico)
        Me.GroupBox12.Location = New System.Drawing.Point(16, 132)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(697, 160)
        Me.GroupBox12.TabIndex = 127
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ottimizzazione dei Parametri mediante Algoritmo Genetico:"
        '
        'l_dtalelab
        '
        Me.l_dtalelab.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_dtalelab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_dtalelab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_dtalelab.Location = New System.Drawing.Point(212, 26)
        Me.l_dtalelab.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_dtalelab.Name = "l_dtalelab"
        Me.l_dtalelab.Size = New System.Drawing.Size(117, 25)
        Me.l_dtalelab.TabIndex = 134
        Me.l_dtalelab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(33, 30)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(170, 17)
        Me.Label57.TabIndex = 133
        Me.Label57.Text = "Data ultima Elaborazione:"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(333, 117)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(369, 17)
        Me.Label55.TabIndex = 132
        Me.Label55.Text = "NOTA:  Lista dei Migliori Parametri elaborati precedentemente."
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Help
        Me.PictureBox6.Location = New System.Drawing.Point(312, 114)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 131
        Me.PictureBox6.TabStop = False
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(333, 74)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(369, 17)
        Me.Label54.TabIndex = 130
        Me.Label54.Text = "NOTA:  Finestra per Calcolare i Parametri Migliori con l'AG."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(312, 71)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 129
        Me.PictureBox5.TabStop = False
        '
        'ElaboraGenetico
        '
        Me.ElaboraGenetico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElaboraGenetico.Image = My.Resources.Resources.RepeatHS
        Me.ElaboraGenetico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ElaboraGenetico.Location = New System.Drawing.Point(36, 65)
        Me.ElaboraGenetico.Margin = New System.Windows.Forms.Padding(4)
        Me.ElaboraGenetico.Name = "ElaboraGenetico"
        Me.ElaboraGenetico.Size = New System.Drawing.Size(244, 31)
        Me.ElaboraGenetico.TabIndex = 59
        Me.ElaboraGenetico.Text = "Elabora con Algoritmo Genetico"
        Me.ElaboraGenetico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ElaboraGenetico.UseVisualStyleBackColor = True
        '
        'ConsultaGenetico
        '
        Me.ConsultaGenetico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConsultaGenetico.Image = My.Resources.Resources.TableHS
        Me.ConsultaGenetico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ConsultaGenetico.Location = New System.Drawing.Point(36, 108)
        Me.ConsultaGenetico.Margin = New System.Windows.Forms.Padding(4)
        Me.ConsultaGenetico.Name = "ConsultaGenetico"
        Me.ConsultaGenetico.Size = New System.Drawing.Size(244, 31)
        Me.ConsultaGenetico.TabIndex = 60
        Me.ConsultaGenetico.Text = "Consulta i Dati già Elaborati"
        Me.ConsultaGenetico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ConsultaGenetico.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(313, 79)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(369, 17)
        Me.Label52.TabIndex = 124
        Me.Label52.Text = "NOTA:  Trading System basato sull'incrocio di due Medie Mobili."
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Help
        Me.PictureBox3.Location = New System.Drawing.Point(291, 77)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 123
        Me.PictureBox3.TabStop = False
        '
        't_tsprggmm2
        '
        Me.t_tsprggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm2.Location = New System.Drawing.Point(207, 90)
        Me.t_tsprggmm2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tsprggmm2.MaxLength = 60
        Me.t_tsprggmm2.Name = "t_tsprggmm2"
        Me.t_tsprggmm2.Size = New System.Drawing.Size(69, 23)
        Me.t_tsprggmm2.TabIndex = 58
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(12, 94)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(185, 17)
        Me.Label42.TabIndex = 122
        Me.Label42.Text = "Giorni Base Media Mobile 2:"
        '
        't_tsprggmm1
        '
        Me.t_tsprggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm1.Location = New System.Drawing.Point(207, 62)
        Me.t_tsprggmm1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tsprggmm1.MaxLength = 60
        Me.t_tsprggmm1.Name = "t_tsprggmm1"
        Me.t_tsprggmm1.Size = New System.Drawing.Size(69, 23)
        Me.t_tsprggmm1.TabIndex = 57
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(12, 65)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(185, 17)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "Giorni Base Media Mobile 1:"
        '
        'ch_AttivaTSPR
        '
        Me.ch_AttivaTSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSPR.Location = New System.Drawing.Point(16, 28)
        Me.ch_AttivaTSPR.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaTSPR.Name = "ch_AttivaTSPR"
        Me.ch_AttivaTSPR.Size = New System.Drawing.Size(197, 22)
        Me.ch_AttivaTSPR.TabIndex = 56
        Me.ch_AttivaTSPR.Text = "Attiva il Trading System"
        Me.ch_AttivaTSPR.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(768, 513)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Info e Annotazioni"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.apriyahoo)
        Me.GroupBox8.Controls.Add(Me._lblLabels_7)
        Me.GroupBox8.Controls.Add(Me.ck_trading)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(732, 101)
        Me.GroupBox8.TabIndex = 13
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Info sul  Titolo"
        '
        'apriyahoo
        '
        Me.apriyahoo.BackColor = System.Drawing.SystemColors.Control
        Me.apriyahoo.Cursor = System.Windows.Forms.Cursors.Default
        Me.apriyahoo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.apriyahoo.Image = CType(resources.GetObject("apriyahoo.Image"), System.Drawing.Image)
        Me.apriyahoo.Location = New System.Drawing.Point(494, 39)
        Me.apriyahoo.Margin = New System.Windows.Forms.Padding(4)
        Me.apriyahoo.Name = "apriyahoo"
        Me.apriyahoo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.apriyahoo.Size = New System.Drawing.Size(215, 46)
        Me.apriyahoo.TabIndex = 69
        Me.apriyahoo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.apriyahoo.UseVisualStyleBackColor = False
        '
        '_lblLabels_7
        '
        Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabels_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabels_7.Location = New System.Drawing.Point(104, 63)
        Me._lblLabels_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabels_7.Name = "_lblLabels_7"
        Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_7.Size = New System.Drawing.Size(374, 22)
        Me._lblLabels_7.TabIndex = 51
        Me._lblLabels_7.Text = "Apri il Browser con la pagina del Titolo su Yahoo Finanza:"
        Me._lblLabels_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck_trading
        '
        Me.ck_trading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trading.Location = New System.Drawing.Point(16, 23)
        Me.ck_trading.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_trading.Name = "ck_trading"
        Me.ck_trading.Size = New System.Drawing.Size(416, 22)
        Me.ck_trading.TabIndex = 68
        Me.ck_trading.Text = "Titolo Preferito o Segnalato per il Trading"
        Me.ck_trading.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox10.Controls.Add(Me.c_note2)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.t_note2)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(17, 313)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(732, 184)
        Me.GroupBox10.TabIndex = 10
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Analisi di Lungo Periodo"
        '
        'c_note2
        '
        Me.c_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note2.FormattingEnabled = True
        Me.c_note2.Location = New System.Drawing.Point(113, 34)
        Me.c_note2.Margin = New System.Windows.Forms.Padding(4)
        Me.c_note2.MaxDropDownItems = 24
        Me.c_note2.MaxLength = 30
        Me.c_note2.Name = "c_note2"
        Me.c_note2.Size = New System.Drawing.Size(332, 25)
        Me.c_note2.TabIndex = 72
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 71)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 17)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Note:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 38)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 17)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Operatività:"
        '
        't_note2
        '
        Me.t_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note2.Location = New System.Drawing.Point(113, 68)
        Me.t_note2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_note2.MaxLength = 60
        Me.t_note2.Multiline = True
        Me.t_note2.Name = "t_note2"
        Me.t_note2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note2.Size = New System.Drawing.Size(596, 100)
        Me.t_note2.TabIndex = 73
        '
        'GroupBox9
        '
        Me.GroupBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox9.Controls.Add(Me.c_note1)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.t_note1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(17, 121)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(732, 184)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Analisi di Breve Periodo"
        '
        'c_note1
        '
        Me.c_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note1.FormattingEnabled = True
        Me.c_note1.Location = New System.Drawing.Point(113, 34)
        Me.c_note1.Margin = New System.Windows.Forms.Padding(4)
        Me.c_note1.MaxDropDownItems = 24
        Me.c_note1.MaxLength = 30
        Me.c_note1.Name = "c_note1"
        Me.c_note1.Size = New System.Drawing.Size(332, 25)
        Me.c_note1.TabIndex = 70
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 71)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 17)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Note:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 38)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(81, 17)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Operatività:"
        '
        't_note1
        '
        Me.t_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note1.Location = New System.Drawing.Point(113, 68)
        Me.t_note1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_note1.MaxLength = 60
        Me.t_note1.Multiline = True
        Me.t_note1.Name = "t_note1"
        Me.t_note1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note1.Size = New System.Drawing.Size(596, 100)
        Me.t_note1.TabIndex = 71
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 26)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(768, 513)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Allarmi e Forza Relativa"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AiutoAllarmi)
        Me.GroupBox4.Controls.Add(Me.t_tslsoglia)
        Me.GroupBox4.Controls.Add(Me.t_tslnumgg)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.ck_trailstoploss)
        Me.GroupBox4.Controls.Add(Me.modificasltp)
        Me.GroupBox4.Controls.Add(Me.ck_tssecondario)
        Me.GroupBox4.Controls.Add(Me.ck_tsprimario)
        Me.GroupBox4.Controls.Add(Me.ck_ptlribasso)
        Me.GroupBox4.Controls.Add(Me.ck_ptlrialzo)
        Me.GroupBox4.Controls.Add(Me.ck_takeprofit)
        Me.GroupBox4.Controls.Add(Me.ck_stoploss)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 11)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(731, 213)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Gestione Allarmi"
        '
        'AiutoAllarmi
        '
        Me.AiutoAllarmi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoAllarmi.Image = My.Resources.Resources.Help
        Me.AiutoAllarmi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AiutoAllarmi.Location = New System.Drawing.Point(376, 54)
        Me.AiutoAllarmi.Margin = New System.Windows.Forms.Padding(4)
        Me.AiutoAllarmi.Name = "AiutoAllarmi"
        Me.AiutoAllarmi.Size = New System.Drawing.Size(68, 32)
        Me.AiutoAllarmi.TabIndex = 129
        Me.AiutoAllarmi.Text = "Aiuto"
        Me.AiutoAllarmi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AiutoAllarmi.UseVisualStyleBackColor = True
        '
        't_tslsoglia
        '
        Me.t_tslsoglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslsoglia.Location = New System.Drawing.Point(177, 173)
        Me.t_tslsoglia.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tslsoglia.MaxLength = 10
        Me.t_tslsoglia.Name = "t_tslsoglia"
        Me.t_tslsoglia.Size = New System.Drawing.Size(49, 23)
        Me.t_tslsoglia.TabIndex = 71
        '
        't_tslnumgg
        '
        Me.t_tslnumgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslnumgg.Location = New System.Drawing.Point(440, 173)
        Me.t_tslnumgg.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tslnumgg.MaxLength = 10
        Me.t_tslnumgg.Name = "t_tslnumgg"
        Me.t_tslnumgg.Size = New System.Drawing.Size(49, 23)
        Me.t_tslnumgg.TabIndex = 72
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(230, 177)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(134, 17)
        Me.Label56.TabIndex = 64
        Me.Label56.Text = "% dal Top di prezzo"
        '
        'ck_trailstoploss
        '
        Me.ck_trailstoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trailstoploss.Location = New System.Drawing.Point(20, 175)
        Me.ck_trailstoploss.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_trailstoploss.Name = "ck_trailstoploss"
        Me.ck_trailstoploss.Size = New System.Drawing.Size(217, 22)
        Me.ck_trailstoploss.TabIndex = 70
        Me.ck_trailstoploss.Text = "Trailing Stop Loss:"
        Me.ck_trailstoploss.UseVisualStyleBackColor = True
        '
        'modificasltp
        '
        Me.modificasltp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modificasltp.Image = My.Resources.Resources.SLeTP
        Me.modificasltp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.modificasltp.Location = New System.Drawing.Point(524, 52)
        Me.modificasltp.Margin = New System.Windows.Forms.Padding(4)
        Me.modificasltp.Name = "modificasltp"
        Me.modificasltp.Size = New System.Drawing.Size(157, 31)
        Me.modificasltp.TabIndex = 73
        Me.modificasltp.Text = "Modifica SL e TP"
        Me.modificasltp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.modificasltp.UseVisualStyleBackColor = True
        '
        'ck_tssecondario
        '
        Me.ck_tssecondario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tssecondario.Location = New System.Drawing.Point(20, 150)
        Me.ck_tssecondario.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_tssecondario.Name = "ck_tssecondario"
        Me.ck_tssecondario.Size = New System.Drawing.Size(217, 22)
        Me.ck_tssecondario.TabIndex = 69
        Me.ck_tssecondario.Text = "TS Secondario"
        Me.ck_tssecondario.UseVisualStyleBackColor = True
        '
        'ck_tsprimario
        '
        Me.ck_tsprimario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tsprimario.Location = New System.Drawing.Point(20, 126)
        Me.ck_tsprimario.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_tsprimario.Name = "ck_tsprimario"
        Me.ck_tsprimario.Size = New System.Drawing.Size(217, 22)
        Me.ck_tsprimario.TabIndex = 68
        Me.ck_tsprimario.Text = "TS Primario"
        Me.ck_tsprimario.UseVisualStyleBackColor = True
        '
        'ck_ptlribasso
        '
        Me.ck_ptlribasso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlribasso.Location = New System.Drawing.Point(20, 101)
        Me.ck_ptlribasso.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_ptlribasso.Name = "ck_ptlribasso"
        Me.ck_ptlribasso.Size = New System.Drawing.Size(217, 22)
        Me.ck_ptlribasso.TabIndex = 67
        Me.ck_ptlribasso.Text = "Rottura Trendline al ribasso"
        Me.ck_ptlribasso.UseVisualStyleBackColor = True
        '
        'ck_ptlrialzo
        '
        Me.ck_ptlrialzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlrialzo.Location = New System.Drawing.Point(20, 76)
        Me.ck_ptlrialzo.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_ptlrialzo.Name = "ck_ptlrialzo"
        Me.ck_ptlrialzo.Size = New System.Drawing.Size(217, 22)
        Me.ck_ptlrialzo.TabIndex = 66
        Me.ck_ptlrialzo.Text = "Rottura Trendline al rialzo"
        Me.ck_ptlrialzo.UseVisualStyleBackColor = True
        '
        'ck_takeprofit
        '
        Me.ck_takeprofit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_takeprofit.Location = New System.Drawing.Point(20, 52)
        Me.ck_takeprofit.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_takeprofit.Name = "ck_takeprofit"
        Me.ck_takeprofit.Size = New System.Drawing.Size(217, 22)
        Me.ck_takeprofit.TabIndex = 65
        Me.ck_takeprofit.Text = "Take Profit"
        Me.ck_takeprofit.UseVisualStyleBackColor = True
        '
        'ck_stoploss
        '
        Me.ck_stoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_stoploss.Location = New System.Drawing.Point(20, 27)
        Me.ck_stoploss.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_stoploss.Name = "ck_stoploss"
        Me.ck_stoploss.Size = New System.Drawing.Size(217, 22)
        Me.ck_stoploss.TabIndex = 64
        Me.ck_stoploss.Text = "Stop Loss"
        Me.ck_stoploss.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(363, 177)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(191, 17)
        Me.Label58.TabIndex = 66
        Me.Label58.Text = "delle ultime               giornate"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox13.Controls.Add(Me.AiutoForzaRelativa)
        Me.GroupBox13.Controls.Add(Me.t_rnbenchmark)
        Me.GroupBox13.Controls.Add(Me.Label62)
        Me.GroupBox13.Controls.Add(Me.t_rnvaluta)
        Me.GroupBox13.Controls.Add(Me.ScegliT2)
        Me.GroupBox13.Controls.Add(Me.t_Titolo2)
        Me.GroupBox13.Controls.Add(Me.Label61)
        Me.GroupBox13.Controls.Add(Me.t_ggfr)
        Me.GroupBox13.Controls.Add(Me.Label60)
        Me.GroupBox13.Controls.Add(Me.ch_AttivaFR)
        Me.GroupBox13.Controls.Add(Me.ScegliT1)
        Me.GroupBox13.Controls.Add(Me.t_Titolo1)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(17, 238)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Size = New System.Drawing.Size(732, 217)
        Me.GroupBox13.TabIndex = 10
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Parametri per il calcolo della Forza Relativa"
        '
        'AiutoForzaRelativa
        '
        Me.AiutoForzaRelativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoForzaRelativa.Image = My.Resources.Resources.Help
        Me.AiutoForzaRelativa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AiutoForzaRelativa.Location = New System.Drawing.Point(377, 18)
        Me.AiutoForzaRelativa.Margin = New System.Windows.Forms.Padding(4)
        Me.AiutoForzaRelativa.Name = "AiutoForzaRelativa"
        Me.AiutoForzaRelativa.Size = New System.Drawing.Size(68, 32)
        Me.AiutoForzaRelativa.TabIndex = 128
        Me.AiutoForzaRelativa.Text = "Aiuto"
        Me.AiutoForzaRelativa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AiutoForzaRelativa.UseVisualStyleBackColor = True
        '
        't_rnbenchmark
        '
        Me.t_rnbenchmark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rnbenchmark.Location = New System.Drawing.Point(613, 117)
        Me.t_rnbenchmark.Margin = New System.Windows.Forms.Padding(4)
        Me.t_rnbenchmark.MaxLength = 60
        Me.t_rnbenchmark.Name = "t_rnbenchmark"
        Me.t_rnbenchmark.Size = New System.Drawing.Size(69, 23)
        Me.t_rnbenchmark.TabIndex = 127
        Me.t_rnbenchmark.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(12, 121)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(300, 17)
        Me.Label62.TabIndex = 126
        Me.Label62.Text = "Benchmark di riferimento per il Titolo corrente:"
        '
        't_rnvaluta
        '
        Me.t_rnvaluta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rnvaluta.Location = New System.Drawing.Point(613, 54)
        Me.t_rnvaluta.Margin = New System.Windows.Forms.Padding(4)
        Me.t_rnvaluta.MaxLength = 60
        Me.t_rnvaluta.Name = "t_rnvaluta"
        Me.t_rnvaluta.Size = New System.Drawing.Size(69, 23)
        Me.t_rnvaluta.TabIndex = 125
        Me.t_rnvaluta.Visible = False
        '
        'ScegliT2
        '
        Me.ScegliT2.Location = New System.Drawing.Point(17, 144)
        Me.ScegliT2.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT2.Name = "ScegliT2"
        Me.ScegliT2.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT2.TabIndex = 77
        Me.ScegliT2.Text = "Scegli"
        Me.ScegliT2.UseVisualStyleBackColor = True
        '
        't_Titolo2
        '
        Me.t_Titolo2.Location = New System.Drawing.Point(116, 145)
        Me.t_Titolo2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo2.Name = "t_Titolo2"
        Me.t_Titolo2.ReadOnly = True
        Me.t_Titolo2.Size = New System.Drawing.Size(567, 23)
        Me.t_Titolo2.TabIndex = 78
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(12, 57)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(553, 17)
        Me.Label61.TabIndex = 122
        Me.Label61.Text = "Eventuale conversione in Valuta da utilizzare per il calcolo della FR del Titolo " & _
            "corrente:"
        '
        't_ggfr
        '
        Me.t_ggfr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggfr.Location = New System.Drawing.Point(209, 179)
        Me.t_ggfr.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggfr.MaxLength = 60
        Me.t_ggfr.Name = "t_ggfr"
        Me.t_ggfr.Size = New System.Drawing.Size(69, 23)
        Me.t_ggfr.TabIndex = 79
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(12, 183)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(181, 17)
        Me.Label60.TabIndex = 121
        Me.Label60.Text = "Giorni Base Forza Relativa:"
        '
        'ch_AttivaFR
        '
        Me.ch_AttivaFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaFR.Location = New System.Drawing.Point(16, 28)
        Me.ch_AttivaFR.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaFR.Name = "ch_AttivaFR"
        Me.ch_AttivaFR.Size = New System.Drawing.Size(305, 22)
        Me.ch_AttivaFR.TabIndex = 74
        Me.ch_AttivaFR.Text = "Attiva il calcolo della Forza Relativa"
        Me.ch_AttivaFR.UseVisualStyleBackColor = True
        '
        'ScegliT1
        '
        Me.ScegliT1.Location = New System.Drawing.Point(16, 84)
        Me.ScegliT1.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT1.Name = "ScegliT1"
        Me.ScegliT1.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT1.TabIndex = 75
        Me.ScegliT1.Text = "Scegli"
        Me.ScegliT1.UseVisualStyleBackColor = True
        '
        't_Titolo1
        '
        Me.t_Titolo1.Location = New System.Drawing.Point(115, 84)
        Me.t_Titolo1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo1.Name = "t_Titolo1"
        Me.t_Titolo1.ReadOnly = True
        Me.t_Titolo1.Size = New System.Drawing.Size(568, 23)
        Me.t_Titolo1.TabIndex = 76
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-27, -28)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Selezionare un Titolo"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Elenco dei Titoli:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.CausesValidation = False
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(5, 33)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(387, 298)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.EditListeYahoo)
        Me.GroupBox3.Controls.Add(Me.importanagrafica)
        Me.GroupBox3.Controls.Add(Me.proprieta)
        Me.GroupBox3.Controls.Add(Me.eliminazioniavanzate)
        Me.GroupBox3.Controls.Add(Me.griglia)
        Me.GroupBox3.Controls.Add(Me.elimina)
        Me.GroupBox3.Controls.Add(Me.nuovo)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 341)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(387, 221)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Operazioni sui Titoli"
        '
        'EditListeYahoo
        '
        Me.EditListeYahoo.Image = My.Resources.Resources.PublishPlanHS1
        Me.EditListeYahoo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditListeYahoo.Location = New System.Drawing.Point(8, 22)
        Me.EditListeYahoo.Margin = New System.Windows.Forms.Padding(4)
        Me.EditListeYahoo.Name = "EditListeYahoo"
        Me.EditListeYahoo.Size = New System.Drawing.Size(365, 31)
        Me.EditListeYahoo.TabIndex = 0
        Me.EditListeYahoo.Text = "Crea/Modifica le Liste Titoli di Download da &Yahoo"
        Me.EditListeYahoo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EditListeYahoo.UseVisualStyleBackColor = True
        '
        'importanagrafica
        '
        Me.importanagrafica.Image = My.Resources.Resources.MoveToFolderHS
        Me.importanagrafica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.importanagrafica.Location = New System.Drawing.Point(8, 61)
        Me.importanagrafica.Margin = New System.Windows.Forms.Padding(4)
        Me.importanagrafica.Name = "importanagrafica"
        Me.importanagrafica.Size = New System.Drawing.Size(365, 31)
        Me.importanagrafica.TabIndex = 1
        Me.importanagrafica.Text = "&Importa un'intera Anagrafica Titoli"
        Me.importanagrafica.UseVisualStyleBackColor = True
        '
        'proprieta
        '
        Me.proprieta.Image = My.Resources.Resources.PropertiesHS1
        Me.proprieta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.proprieta.Location = New System.Drawing.Point(8, 176)
        Me.proprieta.Margin = New System.Windows.Forms.Padding(4)
        Me.proprieta.Name = "proprieta"
        Me.proprieta.Size = New System.Drawing.Size(365, 31)
        Me.proprieta.TabIndex = 6
        Me.proprieta.Text = "&Modifica le Proprietà di tutti i Titoli"
        Me.proprieta.UseVisualStyleBackColor = True
        '
        'eliminazioniavanzate
        '
        Me.eliminazioniavanzate.Image = My.Resources.Resources.Cancella
        Me.eliminazioniavanzate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eliminazioniavanzate.Location = New System.Drawing.Point(197, 138)
        Me.eliminazioniavanzate.Margin = New System.Windows.Forms.Padding(4)
        Me.eliminazioniavanzate.Name = "eliminazioniavanzate"
        Me.eliminazioniavanzate.Size = New System.Drawing.Size(176, 31)
        Me.eliminazioniavanzate.TabIndex = 5
        Me.eliminazioniavanzate.Text = "Eliminazioni &Avanzate"
        Me.eliminazioniavanzate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.eliminazioniavanzate.UseVisualStyleBackColor = True
        '
        'griglia
        '
        Me.griglia.Image = My.Resources.Resources.ShowGridlinesHS
        Me.griglia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.griglia.Location = New System.Drawing.Point(8, 138)
        Me.griglia.Margin = New System.Windows.Forms.Padding(4)
        Me.griglia.Name = "griglia"
        Me.griglia.Size = New System.Drawing.Size(176, 31)
        Me.griglia.TabIndex = 4
        Me.griglia.Text = "&Griglia Edit dei Titoli"
        Me.griglia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.griglia.UseVisualStyleBackColor = True
        '
        'elimina
        '
        Me.elimina.Enabled = False
        Me.elimina.Image = My.Resources.Resources.Cancella
        Me.elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.elimina.Location = New System.Drawing.Point(197, 99)
        Me.elimina.Margin = New System.Windows.Forms.Padding(4)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(176, 31)
        Me.elimina.TabIndex = 3
        Me.elimina.Text = "&Elimina Titolo Corrente"
        Me.elimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.elimina.UseVisualStyleBackColor = True
        '
        'nuovo
        '
        Me.nuovo.Image = My.Resources.Resources.NewDocumentHS
        Me.nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuovo.Location = New System.Drawing.Point(8, 99)
        Me.nuovo.Margin = New System.Windows.Forms.Padding(4)
        Me.nuovo.Name = "nuovo"
        Me.nuovo.Size = New System.Drawing.Size(176, 31)
        Me.nuovo.TabIndex = 2
        Me.nuovo.Text = "Crea un &Nuovo Titolo"
        Me.nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.nuovo.UseVisualStyleBackColor = True
        '
        'cercatit
        '
        Me.cercatit.Location = New System.Drawing.Point(252, 5)
        Me.cercatit.Margin = New System.Windows.Forms.Padding(4)
        Me.cercatit.Name = "cercatit"
        Me.cercatit.Size = New System.Drawing.Size(116, 25)
        Me.cercatit.TabIndex = 0
        Me.cercatit.Text = "Cerca Titolo"
        Me.cercatit.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.FindHS
        Me.PictureBox2.Location = New System.Drawing.Point(223, 7)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 52
        Me.PictureBox2.TabStop = False
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(141, 575)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(115, 31)
        Me.ButtonChiudi.TabIndex = 2
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'f_titoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1197, 615)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cercatit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_titoli"
        Me.Text = "Archivio di tutti i Titoli ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
