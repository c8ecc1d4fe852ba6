Partial Class f_proptitoli
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_proptitoli))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ch_applica09 = New System.Windows.Forms.CheckBox
        Me.ch_applica48 = New System.Windows.Forms.CheckBox
        Me.ch_applica47 = New System.Windows.Forms.CheckBox
        Me.ch_applica46 = New System.Windows.Forms.CheckBox
        Me.ch_applica40 = New System.Windows.Forms.CheckBox
        Me.ch_applica08 = New System.Windows.Forms.CheckBox
        Me.ch_applica07 = New System.Windows.Forms.CheckBox
        Me.ch_applica06 = New System.Windows.Forms.CheckBox
        Me.ch_applica05 = New System.Windows.Forms.CheckBox
        Me.ch_applica04 = New System.Windows.Forms.CheckBox
        Me.ch_applica03 = New System.Windows.Forms.CheckBox
        Me.ch_applica02 = New System.Windows.Forms.CheckBox
        Me.ch_applica01 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ch_applica00 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.t_tslnumgg = New System.Windows.Forms.TextBox
        Me.t_tslsoglia = New System.Windows.Forms.TextBox
        Me.ck_tssecondario = New System.Windows.Forms.CheckBox
        Me.ck_trailstoploss = New System.Windows.Forms.CheckBox
        Me.ck_tsprimario = New System.Windows.Forms.CheckBox
        Me.ck_ptlribasso = New System.Windows.Forms.CheckBox
        Me.ck_ptlrialzo = New System.Windows.Forms.CheckBox
        Me.ck_takeprofit = New System.Windows.Forms.CheckBox
        Me.ck_stoploss = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ch_applica49 = New System.Windows.Forms.CheckBox
        Me.ck_trading = New System.Windows.Forms.CheckBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.t_paese = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Combo5 = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.t_mercato = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.t_emittente = New System.Windows.Forms.TextBox
        Me.c_commento = New System.Windows.Forms.ComboBox
        Me.combo2 = New System.Windows.Forms.ComboBox
        Me.combo1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_nome = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ch_applica51 = New System.Windows.Forms.CheckBox
        Me.ch_applica27 = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ck_metastock = New System.Windows.Forms.CheckBox
        Me.ch_applica45 = New System.Windows.Forms.CheckBox
        Me.ch_applica15 = New System.Windows.Forms.CheckBox
        Me.ch_applica14 = New System.Windows.Forms.CheckBox
        Me.ch_applica13 = New System.Windows.Forms.CheckBox
        Me.ch_applica12 = New System.Windows.Forms.CheckBox
        Me.ch_applica11 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ch_applica10 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.t_tickerbloomberg = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.t_isin = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.t_ticker5 = New System.Windows.Forms.TextBox
        Me.t_ticker6 = New System.Windows.Forms.TextBox
        Me.t_ticker3 = New System.Windows.Forms.TextBox
        Me.t_ticker2 = New System.Windows.Forms.TextBox
        Me.t_ticker4 = New System.Windows.Forms.TextBox
        Me.t_ticker1 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ch_applica52 = New System.Windows.Forms.CheckBox
        Me.ch_applica35 = New System.Windows.Forms.CheckBox
        Me.ch_applica34 = New System.Windows.Forms.CheckBox
        Me.ch_applica33 = New System.Windows.Forms.CheckBox
        Me.ch_applica32 = New System.Windows.Forms.CheckBox
        Me.ch_applica31 = New System.Windows.Forms.CheckBox
        Me.ch_applica30 = New System.Windows.Forms.CheckBox
        Me.ch_applica29 = New System.Windows.Forms.CheckBox
        Me.ch_applica28 = New System.Windows.Forms.CheckBox
        Me.ch_applica22 = New System.Windows.Forms.CheckBox
        Me.ch_applica21 = New System.Windows.Forms.CheckBox
        Me.ch_applica20 = New System.Windows.Forms.CheckBox
        Me.ch_applica19 = New System.Windows.Forms.CheckBox
        Me.ch_applica18 = New System.Windows.Forms.CheckBox
        Me.ch_applica17 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ch_applica16 = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.t_ggcmo = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.t_ggmmcmo = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.t_ggadx = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.t_ggmmadx = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.t_ggvs = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.t_ggmmvs = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.t_ggmmobv = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.t_ggsto = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.t_ggmmsto = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.t_ggpc = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.t_ggmmpc = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.t_ggmmmacd = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.t_ggroc = New System.Windows.Forms.TextBox
        Me.t_ggmmroc = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.t_ggrsi = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.t_ggmmrsi = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.combo3 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.t_ggvol = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.t_ggmm3 = New System.Windows.Forms.TextBox
        Me.t_ggmm2 = New System.Windows.Forms.TextBox
        Me.t_ggbb = New System.Windows.Forms.TextBox
        Me.t_ggmm1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.t_ndevstd = New System.Windows.Forms.TextBox
        Me.ck_mm3 = New System.Windows.Forms.CheckBox
        Me.ck_mm2 = New System.Windows.Forms.CheckBox
        Me.ck_mm1 = New System.Windows.Forms.CheckBox
        Me.combo4 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ch_applica53 = New System.Windows.Forms.CheckBox
        Me.ch_applica39 = New System.Windows.Forms.CheckBox
        Me.ch_applica38 = New System.Windows.Forms.CheckBox
        Me.ch_applica37 = New System.Windows.Forms.CheckBox
        Me.ch_applica36 = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.ch_AttivaTSVol = New System.Windows.Forms.CheckBox
        Me.t_sogliaadx = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.t_sogliapc = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.t_sogliavol = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.t_sogliamacd = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.t_sogliaobv = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.t_sogliaroc = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.t_sogliasto = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.t_sogliarsi = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.ch_AttivaTSSEC = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.t_tsprggmm2 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.t_tsprggmm1 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.ch_AttivaTSPR = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ch_applica26 = New System.Windows.Forms.CheckBox
        Me.ch_applica25 = New System.Windows.Forms.CheckBox
        Me.ch_applica24 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ch_applica23 = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.c_note2 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.t_note2 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.c_note1 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.t_note1 = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ch_applica44 = New System.Windows.Forms.CheckBox
        Me.ch_applica43 = New System.Windows.Forms.CheckBox
        Me.ch_applica42 = New System.Windows.Forms.CheckBox
        Me.ch_applica41 = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.t_rnbenchmark = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.t_rnvaluta = New System.Windows.Forms.TextBox
        Me.ScegliT2 = New System.Windows.Forms.Button
        Me.t_Titolo2 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.t_ggfr = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.ch_AttivaFR = New System.Windows.Forms.CheckBox
        Me.ScegliT1 = New System.Windows.Forms.Button
        Me.t_Titolo1 = New System.Windows.Forms.TextBox
        Me.Cancel = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.c_tipo = New System.Windows.Forms.ComboBox
        Me.r_tipo = New System.Windows.Forms.RadioButton
        Me.c_paniere = New System.Windows.Forms.ComboBox
        Me.r_paniere = New System.Windows.Forms.RadioButton
        Me.r_alltitoli = New System.Windows.Forms.RadioButton
        Me.aiuto = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TabControl1.Location = New System.Drawing.Point(16, 15)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(819, 543)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ch_applica09)
        Me.TabPage1.Controls.Add(Me.ch_applica48)
        Me.TabPage1.Controls.Add(Me.ch_applica47)
        Me.TabPage1.Controls.Add(Me.ch_applica46)
        Me.TabPage1.Controls.Add(Me.ch_applica40)
        Me.TabPage1.Controls.Add(Me.ch_applica08)
        Me.TabPage1.Controls.Add(Me.ch_applica07)
        Me.TabPage1.Controls.Add(Me.ch_applica06)
        Me.TabPage1.Controls.Add(Me.ch_applica05)
        Me.TabPage1.Controls.Add(Me.ch_applica04)
        Me.TabPage1.Controls.Add(Me.ch_applica03)
        Me.TabPage1.Controls.Add(Me.ch_applica02)
        Me.TabPage1.Controls.Add(Me.ch_applica01)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ch_applica00)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(811, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati Generali"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ch_applica09
        '
        Me.ch_applica09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica09.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica09.Location = New System.Drawing.Point(9, 255)
        Me.ch_applica09.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica09.Name = "ch_applica09"
        Me.ch_applica09.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica09.TabIndex = 43
        Me.ch_applica09.Text = "No"
        Me.ch_applica09.UseVisualStyleBackColor = True
        '
        'ch_applica48
        '
        Me.ch_applica48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica48.Location = New System.Drawing.Point(9, 224)
        Me.ch_applica48.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica48.Name = "ch_applica48"
        Me.ch_applica48.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica48.TabIndex = 41
        Me.ch_applica48.Text = "No"
        Me.ch_applica48.UseVisualStyleBackColor = True
        '
        'ch_applica47
        '
        Me.ch_applica47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica47.Location = New System.Drawing.Point(9, 192)
        Me.ch_applica47.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica47.Name = "ch_applica47"
        Me.ch_applica47.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica47.TabIndex = 40
        Me.ch_applica47.Text = "No"
        Me.ch_applica47.UseVisualStyleBackColor = True
        '
        'ch_applica46
        '
        Me.ch_applica46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica46.Location = New System.Drawing.Point(9, 163)
        Me.ch_applica46.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica46.Name = "ch_applica46"
        Me.ch_applica46.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica46.TabIndex = 39
        Me.ch_applica46.Text = "No"
        Me.ch_applica46.UseVisualStyleBackColor = True
        '
        'ch_applica40
        '
        Me.ch_applica40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica40.Location = New System.Drawing.Point(9, 469)
        Me.ch_applica40.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica40.Name = "ch_applica40"
        Me.ch_applica40.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica40.TabIndex = 19
        Me.ch_applica40.Text = "No"
        Me.ch_applica40.UseVisualStyleBackColor = True
        '
        'ch_applica08
        '
        Me.ch_applica08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica08.Location = New System.Drawing.Point(9, 445)
        Me.ch_applica08.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica08.Name = "ch_applica08"
        Me.ch_applica08.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica08.TabIndex = 17
        Me.ch_applica08.Text = "No"
        Me.ch_applica08.UseVisualStyleBackColor = True
        '
        'ch_applica07
        '
        Me.ch_applica07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica07.Location = New System.Drawing.Point(9, 420)
        Me.ch_applica07.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica07.Name = "ch_applica07"
        Me.ch_applica07.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica07.TabIndex = 15
        Me.ch_applica07.Text = "No"
        Me.ch_applica07.UseVisualStyleBackColor = True
        '
        'ch_applica06
        '
        Me.ch_applica06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica06.Location = New System.Drawing.Point(9, 395)
        Me.ch_applica06.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica06.Name = "ch_applica06"
        Me.ch_applica06.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica06.TabIndex = 13
        Me.ch_applica06.Text = "No"
        Me.ch_applica06.UseVisualStyleBackColor = True
        '
        'ch_applica05
        '
        Me.ch_applica05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica05.Location = New System.Drawing.Point(9, 371)
        Me.ch_applica05.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica05.Name = "ch_applica05"
        Me.ch_applica05.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica05.TabIndex = 11
        Me.ch_applica05.Text = "No"
        Me.ch_applica05.UseVisualStyleBackColor = True
        '
        'ch_applica04
        '
        Me.ch_applica04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica04.Location = New System.Drawing.Point(9, 346)
        Me.ch_applica04.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica04.Name = "ch_applica04"
        Me.ch_applica04.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica04.TabIndex = 9
        Me.ch_applica04.Text = "No"
        Me.ch_applica04.UseVisualStyleBackColor = True
        '
        'ch_applica03
        '
        Me.ch_applica03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica03.Location = New System.Drawing.Point(9, 322)
        Me.ch_applica03.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica03.Name = "ch_applica03"
        Me.ch_applica03.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica03.TabIndex = 7
        Me.ch_applica03.Text = "No"
        Me.ch_applica03.UseVisualStyleBackColor = True
        '
        'ch_applica02
        '
        Me.ch_applica02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica02.Location = New System.Drawing.Point(9, 132)
        Me.ch_applica02.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica02.Name = "ch_applica02"
        Me.ch_applica02.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica02.TabIndex = 5
        Me.ch_applica02.Text = "No"
        Me.ch_applica02.UseVisualStyleBackColor = True
        '
        'ch_applica01
        '
        Me.ch_applica01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica01.Location = New System.Drawing.Point(9, 100)
        Me.ch_applica01.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica01.Name = "ch_applica01"
        Me.ch_applica01.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica01.TabIndex = 3
        Me.ch_applica01.Text = "No"
        Me.ch_applica01.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Applica:"
        '
        'ch_applica00
        '
        Me.ch_applica00.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica00.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica00.Location = New System.Drawing.Point(9, 68)
        Me.ch_applica00.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica00.Name = "ch_applica00"
        Me.ch_applica00.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica00.TabIndex = 1
        Me.ch_applica00.Text = "No"
        Me.ch_applica00.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.t_tslnumgg)
        Me.GroupBox4.Controls.Add(Me.t_tslsoglia)
        Me.GroupBox4.Controls.Add(Me.ck_tssecondario)
        Me.GroupBox4.Controls.Add(Me.ck_trailstoploss)
        Me.GroupBox4.Controls.Add(Me.ck_tsprimario)
        Me.GroupBox4.Controls.Add(Me.ck_ptlribasso)
        Me.GroupBox4.Controls.Add(Me.ck_ptlrialzo)
        Me.GroupBox4.Controls.Add(Me.ck_takeprofit)
        Me.GroupBox4.Controls.Add(Me.ck_stoploss)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(77, 297)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(720, 203)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Gestione Allarmi"
        '
        't_tslnumgg
        '
        Me.t_tslnumgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslnumgg.Location = New System.Drawing.Point(489, 170)
        Me.t_tslnumgg.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tslnumgg.MaxLength = 10
        Me.t_tslnumgg.Name = "t_tslnumgg"
        Me.t_tslnumgg.Size = New System.Drawing.Size(61, 23)
        Me.t_tslnumgg.TabIndex = 22
        '
        't_tslsoglia
        '
        Me.t_tslsoglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslsoglia.Location = New System.Drawing.Point(207, 171)
        Me.t_tslsoglia.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tslsoglia.MaxLength = 10
        Me.t_tslsoglia.Name = "t_tslsoglia"
        Me.t_tslsoglia.Size = New System.Drawing.Size(61, 23)
        Me.t_tslsoglia.TabIndex = 21
        '
        'ck_tssecondario
        '
        Me.ck_tssecondario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tssecondario.Location = New System.Drawing.Point(20, 148)
        Me.ck_tssecondario.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_tssecondario.Name = "ck_tssecondario"
        Me.ck_tssecondario.Size = New System.Drawing.Size(217, 22)
        Me.ck_tssecondario.TabIndex = 18
        Me.ck_tssecondario.Text = "TS Secondario"
        Me.ck_tssecondario.UseVisualStyleBackColor = True
        '
        'ck_trailstoploss
        '
        Me.ck_trailstoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trailstoploss.Location = New System.Drawing.Point(20, 172)
        Me.ck_trailstoploss.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_trailstoploss.Name = "ck_trailstoploss"
        Me.ck_trailstoploss.Size = New System.Drawing.Size(628, 22)
        Me.ck_trailstoploss.TabIndex = 20
        Me.ck_trailstoploss.Text = "Trailing Stop Loss                               % dal Top di prezzo delle ul" & _
            "time                      giornate"
        Me.ck_trailstoploss.UseVisualStyleBackColor = True
        '
        'ck_tsprimario
        '
        Me.ck_tsprimario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tsprimario.Location = New System.Drawing.Point(20, 123)
        Me.ck_tsprimario.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_tsprimario.Name = "ck_tsprimario"
        Me.ck_tsprimario.Size = New System.Drawing.Size(217, 22)
        Me.ck_tsprimario.TabIndex = 16
        Me.ck_tsprimario.Text = "TS Primario"
        Me.ck_tsprimario.UseVisualStyleBackColor = True
        '
        'ck_ptlribasso
        '
        Me.ck_ptlribasso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlribasso.Location = New System.Drawing.Point(20, 98)
        Me.ck_ptlribasso.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_ptlribasso.Name = "ck_ptlribasso"
        Me.ck_ptlribasso.Size = New System.Drawing.Size(217, 22)
        Me.ck_ptlribasso.TabIndex = 14
        Me.ck_ptlribasso.Text = "Rottura Trendline al ribasso"
        Me.ck_ptlribasso.UseVisualStyleBackColor = True
        '
        'ck_ptlrialzo
        '
        Me.ck_ptlrialzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlrialzo.Location = New System.Drawing.Point(20, 74)
        Me.ck_ptlrialzo.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_ptlrialzo.Name = "ck_ptlrialzo"
        Me.ck_ptlrialzo.Size = New System.Drawing.Size(217, 22)
        Me.ck_ptlrialzo.TabIndex = 12
        Me.ck_ptlrialzo.Text = "Rottura Trendline al rialzo"
        Me.ck_ptlrialzo.UseVisualStyleBackColor = True
        '
        'ck_takeprofit
        '
        Me.ck_takeprofit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_takeprofit.Location = New System.Drawing.Point(20, 49)
        Me.ck_takeprofit.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_takeprofit.Name = "ck_takeprofit"
        Me.ck_takeprofit.Size = New System.Drawing.Size(217, 22)
        Me.ck_takeprofit.TabIndex = 10
        Me.ck_takeprofit.Text = "Take Profit"
        Me.ck_takeprofit.UseVisualStyleBackColor = True
        '
        'ck_stoploss
        '
        Me.ck_stoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_stoploss.Location = New System.Drawing.Point(20, 25)
        Me.ck_stoploss.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_stoploss.Name = "ck_stoploss"
        Me.ck_stoploss.Size = New System.Drawing.Size(217, 22)
        Me.ck_stoploss.TabIndex = 8
        Me.ck_stoploss.Text = "Stop Loss"
        Me.ck_stoploss.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.ch_applica49)
        Me.GroupBox1.Controls.Add(Me.ck_trading)
        Me.GroupBox1.Controls.Add(Me.Label68)
        Me.GroupBox1.Controls.Add(Me.t_paese)
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.GroupBox1.Controls.Add(Me.Combo5)
        Me.GroupBox1.Controls.Add(Me.Label79)
        Me.GroupBox1.Controls.Add(Me.t_mercato)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.t_emittente)
        Me.GroupBox1.Controls.Add(Me.c_commento)
        Me.GroupBox1.Controls.Add(Me.combo2)
        Me.GroupBox1.Controls.Add(Me.combo1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_nome)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(77, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(720, 282)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Archiviazione"
        '
        'ch_applica49
        '
        Me.ch_applica49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica49.Location = New System.Drawing.Point(353, 216)
        Me.ch_applica49.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica49.Name = "ch_applica49"
        Me.ch_applica49.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica49.TabIndex = 42
        Me.ch_applica49.Text = "No"
        Me.ch_applica49.UseVisualStyleBackColor = True
        '
        'ck_trading
        '
        Me.ck_trading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trading.Location = New System.Drawing.Point(20, 248)
        Me.ck_trading.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_trading.Name = "ck_trading"
        Me.ck_trading.Size = New System.Drawing.Size(441, 22)
        Me.ck_trading.TabIndex = 42
        Me.ck_trading.Text = "Titolo Preferito o segnalato per il Trading"
        Me.ck_trading.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(420, 218)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(52, 17)
        Me.Label68.TabIndex = 24
        Me.Label68.Text = "Paese:"
        '
        't_paese
        '
        Me.t_paese.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_paese.Location = New System.Drawing.Point(521, 215)
        Me.t_paese.Margin = New System.Windows.Forms.Padding(4)
        Me.t_paese.MaxLength = 5
        Me.t_paese.Name = "t_paese"
        Me.t_paese.Size = New System.Drawing.Size(113, 23)
        Me.t_paese.TabIndex = 22
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(12, 218)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(52, 17)
        Me.Label80.TabIndex = 23
        Me.Label80.Text = "Valuta:"
        '
        'Combo5
        '
        Me.Combo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.Location = New System.Drawing.Point(113, 215)
        Me.Combo5.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo5.MaxDropDownItems = 24
        Me.Combo5.MaxLength = 5
        Me.Combo5.Name = "Combo5"
        Me.Combo5.Size = New System.Drawing.Size(113, 25)
        Me.Combo5.TabIndex = 21
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(12, 187)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(63, 17)
        Me.Label79.TabIndex = 20
        Me.Label79.Text = "Mercato:"
        '
        't_mercato
        '
        Me.t_mercato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mercato.Location = New System.Drawing.Point(113, 184)
        Me.t_mercato.Margin = New System.Windows.Forms.Padding(4)
        Me.t_mercato.MaxLength = 5
        Me.t_mercato.Name = "t_mercato"
        Me.t_mercato.Size = New System.Drawing.Size(113, 23)
        Me.t_mercato.TabIndex = 19
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(14, 157)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 17)
        Me.Label64.TabIndex = 18
        Me.Label64.Text = "Emittente:"
        '
        't_emittente
        '
        Me.t_emittente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_emittente.Location = New System.Drawing.Point(113, 154)
        Me.t_emittente.Margin = New System.Windows.Forms.Padding(4)
        Me.t_emittente.MaxLength = 40
        Me.t_emittente.Name = "t_emittente"
        Me.t_emittente.Size = New System.Drawing.Size(521, 23)
        Me.t_emittente.TabIndex = 17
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
        Me.c_commento.TabIndex = 16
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
        Me.combo2.TabIndex = 4
        '
        'combo1
        '
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(113, 57)
        Me.combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.combo1.MaxLength = 20
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(183, 25)
        Me.combo1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 127)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 17)
        Me.Label4.TabIndex = 15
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
        Me.Label5.TabIndex = 13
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
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Descrizione:"
        '
        't_nome
        '
        Me.t_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nome.Location = New System.Drawing.Point(113, 28)
        Me.t_nome.Margin = New System.Windows.Forms.Padding(4)
        Me.t_nome.MaxLength = 60
        Me.t_nome.Name = "t_nome"
        Me.t_nome.Size = New System.Drawing.Size(595, 23)
        Me.t_nome.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ch_applica51)
        Me.TabPage3.Controls.Add(Me.ch_applica27)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.ch_applica45)
        Me.TabPage3.Controls.Add(Me.ch_applica15)
        Me.TabPage3.Controls.Add(Me.ch_applica14)
        Me.TabPage3.Controls.Add(Me.ch_applica13)
        Me.TabPage3.Controls.Add(Me.ch_applica12)
        Me.TabPage3.Controls.Add(Me.ch_applica11)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.ch_applica10)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(811, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Ticker e Dati"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ch_applica51
        '
        Me.ch_applica51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica51.Location = New System.Drawing.Point(9, 245)
        Me.ch_applica51.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica51.Name = "ch_applica51"
        Me.ch_applica51.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica51.TabIndex = 44
        Me.ch_applica51.Text = "No"
        Me.ch_applica51.UseVisualStyleBackColor = True
        '
        'ch_applica27
        '
        Me.ch_applica27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica27.Location = New System.Drawing.Point(9, 361)
        Me.ch_applica27.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica27.Name = "ch_applica27"
        Me.ch_applica27.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica27.TabIndex = 40
        Me.ch_applica27.Text = "No"
        Me.ch_applica27.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ck_metastock)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(77, 333)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(720, 65)
        Me.GroupBox8.TabIndex = 39
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Altre Impostazioni"
        '
        'ck_metastock
        '
        Me.ck_metastock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_metastock.Location = New System.Drawing.Point(20, 27)
        Me.ck_metastock.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_metastock.Name = "ck_metastock"
        Me.ck_metastock.Size = New System.Drawing.Size(260, 22)
        Me.ck_metastock.TabIndex = 23
        Me.ck_metastock.Text = "Archivio Dati su File Metastock"
        Me.ck_metastock.UseVisualStyleBackColor = True
        '
        'ch_applica45
        '
        Me.ch_applica45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica45.Location = New System.Drawing.Point(9, 276)
        Me.ch_applica45.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica45.Name = "ch_applica45"
        Me.ch_applica45.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica45.TabIndex = 38
        Me.ch_applica45.Text = "No"
        Me.ch_applica45.UseVisualStyleBackColor = True
        '
        'ch_applica15
        '
        Me.ch_applica15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica15.Location = New System.Drawing.Point(9, 209)
        Me.ch_applica15.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica15.Name = "ch_applica15"
        Me.ch_applica15.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica15.TabIndex = 37
        Me.ch_applica15.Text = "No"
        Me.ch_applica15.UseVisualStyleBackColor = True
        '
        'ch_applica14
        '
        Me.ch_applica14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica14.Location = New System.Drawing.Point(9, 176)
        Me.ch_applica14.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica14.Name = "ch_applica14"
        Me.ch_applica14.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica14.TabIndex = 35
        Me.ch_applica14.Text = "No"
        Me.ch_applica14.UseVisualStyleBackColor = True
        '
        'ch_applica13
        '
        Me.ch_applica13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica13.Location = New System.Drawing.Point(9, 143)
        Me.ch_applica13.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica13.Name = "ch_applica13"
        Me.ch_applica13.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica13.TabIndex = 33
        Me.ch_applica13.Text = "No"
        Me.ch_applica13.UseVisualStyleBackColor = True
        '
        'ch_applica12
        '
        Me.ch_applica12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica12.Location = New System.Drawing.Point(9, 110)
        Me.ch_applica12.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica12.Name = "ch_applica12"
        Me.ch_applica12.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica12.TabIndex = 31
        Me.ch_applica12.Text = "No"
        Me.ch_applica12.UseVisualStyleBackColor = True
        '
        'ch_applica11
        '
        Me.ch_applica11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica11.Location = New System.Drawing.Point(9, 76)
        Me.ch_applica11.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica11.Name = "ch_applica11"
        Me.ch_applica11.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica11.TabIndex = 30
        Me.ch_applica11.Text = "No"
        Me.ch_applica11.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(5, 7)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 17)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Applica:"
        '
        'ch_applica10
        '
        Me.ch_applica10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica10.Location = New System.Drawing.Point(9, 43)
        Me.ch_applica10.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica10.Name = "ch_applica10"
        Me.ch_applica10.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica10.TabIndex = 28
        Me.ch_applica10.Text = "No"
        Me.ch_applica10.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.t_tickerbloomberg)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.t_isin)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.t_ticker5)
        Me.GroupBox5.Controls.Add(Me.t_ticker6)
        Me.GroupBox5.Controls.Add(Me.t_ticker3)
        Me.GroupBox5.Controls.Add(Me.t_ticker2)
        Me.GroupBox5.Controls.Add(Me.t_ticker4)
        Me.GroupBox5.Controls.Add(Me.t_ticker1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(77, 7)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(720, 309)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticker per l'importazione dei Dati"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 241)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(299, 17)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Ticker 7   (Anagrafica Miroto Data Client):"
        '
        't_tickerbloomberg
        '
        Me.t_tickerbloomberg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tickerbloomberg.Location = New System.Drawing.Point(373, 238)
        Me.t_tickerbloomberg.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tickerbloomberg.MaxLength = 15
        Me.t_tickerbloomberg.Name = "t_tickerbloomberg"
        Me.t_tickerbloomberg.Size = New System.Drawing.Size(173, 23)
        Me.t_tickerbloomberg.TabIndex = 40
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(12, 271)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(84, 17)
        Me.Label59.TabIndex = 28
        Me.Label59.Text = "Codice ISIN:"
        '
        't_isin
        '
        Me.t_isin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_isin.Location = New System.Drawing.Point(373, 268)
        Me.t_isin.Margin = New System.Windows.Forms.Padding(4)
        Me.t_isin.MaxLength = 15
        Me.t_isin.Name = "t_isin"
        Me.t_isin.Size = New System.Drawing.Size(233, 23)
        Me.t_isin.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 206)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(125, 17)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Ticker 6   (Libero):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 171)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 17)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Ticker 5   (Libero):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 138)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(308, 17)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Ticker 4   (Dati dei Fondi Comuni fonte Cabras):"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 105)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(338, 17)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Ticker 3 (Dati Storici e EOD da Yahoo / BorsaeDati):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 71)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(279, 17)
        Me.Label12.TabIndex = 23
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
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Ticker 1 (Dati Storici su File Metastock nativo):"
        '
        't_ticker5
        '
        Me.t_ticker5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker5.Location = New System.Drawing.Point(373, 167)
        Me.t_ticker5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker5.MaxLength = 30
        Me.t_ticker5.Name = "t_ticker5"
        Me.t_ticker5.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker5.TabIndex = 36
        '
        't_ticker6
        '
        Me.t_ticker6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker6.Location = New System.Drawing.Point(373, 202)
        Me.t_ticker6.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker6.MaxLength = 30
        Me.t_ticker6.Name = "t_ticker6"
        Me.t_ticker6.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker6.TabIndex = 38
        '
        't_ticker3
        '
        Me.t_ticker3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker3.Location = New System.Drawing.Point(373, 101)
        Me.t_ticker3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker3.MaxLength = 30
        Me.t_ticker3.Name = "t_ticker3"
        Me.t_ticker3.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker3.TabIndex = 32
        '
        't_ticker2
        '
        Me.t_ticker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker2.Location = New System.Drawing.Point(373, 68)
        Me.t_ticker2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker2.MaxLength = 30
        Me.t_ticker2.Name = "t_ticker2"
        Me.t_ticker2.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker2.TabIndex = 31
        '
        't_ticker4
        '
        Me.t_ticker4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker4.Location = New System.Drawing.Point(373, 134)
        Me.t_ticker4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker4.MaxLength = 30
        Me.t_ticker4.Name = "t_ticker4"
        Me.t_ticker4.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker4.TabIndex = 34
        '
        't_ticker1
        '
        Me.t_ticker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker1.Location = New System.Drawing.Point(373, 34)
        Me.t_ticker1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ticker1.MaxLength = 30
        Me.t_ticker1.Name = "t_ticker1"
        Me.t_ticker1.Size = New System.Drawing.Size(173, 23)
        Me.t_ticker1.TabIndex = 29
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ch_applica52)
        Me.TabPage2.Controls.Add(Me.ch_applica35)
        Me.TabPage2.Controls.Add(Me.ch_applica34)
        Me.TabPage2.Controls.Add(Me.ch_applica33)
        Me.TabPage2.Controls.Add(Me.ch_applica32)
        Me.TabPage2.Controls.Add(Me.ch_applica31)
        Me.TabPage2.Controls.Add(Me.ch_applica30)
        Me.TabPage2.Controls.Add(Me.ch_applica29)
        Me.TabPage2.Controls.Add(Me.ch_applica28)
        Me.TabPage2.Controls.Add(Me.ch_applica22)
        Me.TabPage2.Controls.Add(Me.ch_applica21)
        Me.TabPage2.Controls.Add(Me.ch_applica20)
        Me.TabPage2.Controls.Add(Me.ch_applica19)
        Me.TabPage2.Controls.Add(Me.ch_applica18)
        Me.TabPage2.Controls.Add(Me.ch_applica17)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ch_applica16)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(811, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parametri Tecnici"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ch_applica52
        '
        Me.ch_applica52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica52.Location = New System.Drawing.Point(9, 433)
        Me.ch_applica52.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica52.Name = "ch_applica52"
        Me.ch_applica52.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica52.TabIndex = 78
        Me.ch_applica52.Text = "No"
        Me.ch_applica52.UseVisualStyleBackColor = True
        '
        'ch_applica35
        '
        Me.ch_applica35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica35.Location = New System.Drawing.Point(9, 403)
        Me.ch_applica35.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica35.Name = "ch_applica35"
        Me.ch_applica35.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica35.TabIndex = 74
        Me.ch_applica35.Text = "No"
        Me.ch_applica35.UseVisualStyleBackColor = True
        '
        'ch_applica34
        '
        Me.ch_applica34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica34.Location = New System.Drawing.Point(9, 374)
        Me.ch_applica34.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica34.Name = "ch_applica34"
        Me.ch_applica34.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica34.TabIndex = 71
        Me.ch_applica34.Text = "No"
        Me.ch_applica34.UseVisualStyleBackColor = True
        '
        'ch_applica33
        '
        Me.ch_applica33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica33.Location = New System.Drawing.Point(9, 346)
        Me.ch_applica33.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica33.Name = "ch_applica33"
        Me.ch_applica33.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica33.TabIndex = 69
        Me.ch_applica33.Text = "No"
        Me.ch_applica33.UseVisualStyleBackColor = True
        '
        'ch_applica32
        '
        Me.ch_applica32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica32.Location = New System.Drawing.Point(9, 318)
        Me.ch_applica32.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica32.Name = "ch_applica32"
        Me.ch_applica32.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica32.TabIndex = 66
        Me.ch_applica32.Text = "No"
        Me.ch_applica32.UseVisualStyleBackColor = True
        '
        'ch_applica31
        '
        Me.ch_applica31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica31.Location = New System.Drawing.Point(9, 289)
        Me.ch_applica31.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica31.Name = "ch_applica31"
        Me.ch_applica31.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica31.TabIndex = 63
        Me.ch_applica31.Text = "No"
        Me.ch_applica31.UseVisualStyleBackColor = True
        '
        'ch_applica30
        '
        Me.ch_applica30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica30.Location = New System.Drawing.Point(9, 261)
        Me.ch_applica30.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica30.Name = "ch_applica30"
        Me.ch_applica30.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica30.TabIndex = 61
        Me.ch_applica30.Text = "No"
        Me.ch_applica30.UseVisualStyleBackColor = True
        '
        'ch_applica29
        '
        Me.ch_applica29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica29.Location = New System.Drawing.Point(9, 234)
        Me.ch_applica29.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica29.Name = "ch_applica29"
        Me.ch_applica29.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica29.TabIndex = 58
        Me.ch_applica29.Text = "No"
        Me.ch_applica29.UseVisualStyleBackColor = True
        '
        'ch_applica28
        '
        Me.ch_applica28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica28.Location = New System.Drawing.Point(9, 205)
        Me.ch_applica28.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica28.Name = "ch_applica28"
        Me.ch_applica28.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica28.TabIndex = 55
        Me.ch_applica28.Text = "No"
        Me.ch_applica28.UseVisualStyleBackColor = True
        '
        'ch_applica22
        '
        Me.ch_applica22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica22.Location = New System.Drawing.Point(9, 466)
        Me.ch_applica22.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica22.Name = "ch_applica22"
        Me.ch_applica22.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica22.TabIndex = 77
        Me.ch_applica22.Text = "No"
        Me.ch_applica22.UseVisualStyleBackColor = True
        '
        'ch_applica21
        '
        Me.ch_applica21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica21.Location = New System.Drawing.Point(9, 176)
        Me.ch_applica21.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica21.Name = "ch_applica21"
        Me.ch_applica21.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica21.TabIndex = 53
        Me.ch_applica21.Text = "No"
        Me.ch_applica21.UseVisualStyleBackColor = True
        '
        'ch_applica20
        '
        Me.ch_applica20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica20.Location = New System.Drawing.Point(9, 148)
        Me.ch_applica20.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica20.Name = "ch_applica20"
        Me.ch_applica20.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica20.TabIndex = 50
        Me.ch_applica20.Text = "No"
        Me.ch_applica20.UseVisualStyleBackColor = True
        '
        'ch_applica19
        '
        Me.ch_applica19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica19.Location = New System.Drawing.Point(9, 120)
        Me.ch_applica19.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica19.Name = "ch_applica19"
        Me.ch_applica19.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica19.TabIndex = 47
        Me.ch_applica19.Text = "No"
        Me.ch_applica19.UseVisualStyleBackColor = True
        '
        'ch_applica18
        '
        Me.ch_applica18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica18.Location = New System.Drawing.Point(9, 93)
        Me.ch_applica18.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica18.Name = "ch_applica18"
        Me.ch_applica18.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica18.TabIndex = 44
        Me.ch_applica18.Text = "No"
        Me.ch_applica18.UseVisualStyleBackColor = True
        '
        'ch_applica17
        '
        Me.ch_applica17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica17.Location = New System.Drawing.Point(9, 63)
        Me.ch_applica17.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica17.Name = "ch_applica17"
        Me.ch_applica17.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica17.TabIndex = 41
        Me.ch_applica17.Text = "No"
        Me.ch_applica17.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Applica:"
        '
        'ch_applica16
        '
        Me.ch_applica16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica16.Location = New System.Drawing.Point(9, 33)
        Me.ch_applica16.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica16.Name = "ch_applica16"
        Me.ch_applica16.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica16.TabIndex = 39
        Me.ch_applica16.Text = "No"
        Me.ch_applica16.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox6.Controls.Add(Me.t_ggcmo)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.t_ggmmcmo)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.t_ggadx)
        Me.GroupBox6.Controls.Add(Me.Label9)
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
        Me.GroupBox6.Location = New System.Drawing.Point(77, 7)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(720, 491)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Parametri Tecnici per il Grafico"
        '
        't_ggcmo
        '
        Me.t_ggcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggcmo.Location = New System.Drawing.Point(340, 425)
        Me.t_ggcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggcmo.MaxLength = 60
        Me.t_ggcmo.Name = "t_ggcmo"
        Me.t_ggcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggcmo.TabIndex = 155
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(472, 428)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(137, 17)
        Me.Label63.TabIndex = 158
        Me.Label63.Text = "Giorni Media Mobile:"
        '
        't_ggmmcmo
        '
        Me.t_ggmmcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmcmo.Location = New System.Drawing.Point(616, 425)
        Me.t_ggmmcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmcmo.MaxLength = 60
        Me.t_ggmmcmo.Name = "t_ggmmcmo"
        Me.t_ggmmcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmcmo.TabIndex = 156
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(12, 428)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(312, 17)
        Me.Label65.TabIndex = 157
        Me.Label65.Text = "CMO Composite Miroto             Giorni Base:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(472, 227)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 17)
        Me.Label17.TabIndex = 154
        Me.Label17.Text = "Giorni Media Mobile:"
        '
        't_ggadx
        '
        Me.t_ggadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggadx.Location = New System.Drawing.Point(340, 394)
        Me.t_ggadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggadx.MaxLength = 60
        Me.t_ggadx.Name = "t_ggadx"
        Me.t_ggadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggadx.TabIndex = 75
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(472, 398)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 17)
        Me.Label9.TabIndex = 153
        Me.Label9.Text = "Giorni Media Mobile:"
        '
        't_ggmmadx
        '
        Me.t_ggmmadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmadx.Location = New System.Drawing.Point(616, 394)
        Me.t_ggmmadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmadx.MaxLength = 60
        Me.t_ggmmadx.Name = "t_ggmmadx"
        Me.t_ggmmadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmadx.TabIndex = 76
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 398)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(314, 17)
        Me.Label22.TabIndex = 151
        Me.Label22.Text = "ADX                                                  Giorni Base:"
        '
        't_ggvs
        '
        Me.t_ggvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvs.Location = New System.Drawing.Point(340, 366)
        Me.t_ggvs.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggvs.MaxLength = 60
        Me.t_ggvs.Name = "t_ggvs"
        Me.t_ggvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvs.TabIndex = 72
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(472, 369)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(137, 17)
        Me.Label28.TabIndex = 149
        Me.Label28.Text = "Giorni Media Mobile:"
        '
        't_ggmmvs
        '
        Me.t_ggmmvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmvs.Location = New System.Drawing.Point(616, 366)
        Me.t_ggmmvs.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmvs.MaxLength = 60
        Me.t_ggmmvs.Name = "t_ggmmvs"
        Me.t_ggmmvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmvs.TabIndex = 73
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 369)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(315, 17)
        Me.Label29.TabIndex = 147
        Me.Label29.Text = "Volatilità Storica                                Giorni Base:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(472, 341)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(137, 17)
        Me.Label30.TabIndex = 145
        Me.Label30.Text = "Giorni Media Mobile:"
        '
        't_ggmmobv
        '
        Me.t_ggmmobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmobv.Location = New System.Drawing.Point(616, 337)
        Me.t_ggmmobv.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmobv.MaxLength = 60
        Me.t_ggmmobv.Name = "t_ggmmobv"
        Me.t_ggmmobv.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmobv.TabIndex = 70
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 341)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 17)
        Me.Label31.TabIndex = 143
        Me.Label31.Text = "OBV"
        '
        't_ggsto
        '
        Me.t_ggsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggsto.Location = New System.Drawing.Point(340, 309)
        Me.t_ggsto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggsto.MaxLength = 60
        Me.t_ggsto.Name = "t_ggsto"
        Me.t_ggsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggsto.TabIndex = 67
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(472, 313)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(137, 17)
        Me.Label32.TabIndex = 142
        Me.Label32.Text = "Giorni Media Mobile:"
        '
        't_ggmmsto
        '
        Me.t_ggmmsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmsto.Location = New System.Drawing.Point(616, 309)
        Me.t_ggmmsto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmsto.MaxLength = 60
        Me.t_ggmmsto.Name = "t_ggmmsto"
        Me.t_ggmmsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmsto.TabIndex = 68
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 313)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(311, 17)
        Me.Label33.TabIndex = 140
        Me.Label33.Text = "Stocastico                                        Giorni Base:"
        '
        't_ggpc
        '
        Me.t_ggpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggpc.Location = New System.Drawing.Point(340, 281)
        Me.t_ggpc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggpc.MaxLength = 60
        Me.t_ggpc.Name = "t_ggpc"
        Me.t_ggpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggpc.TabIndex = 64
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(472, 285)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(137, 17)
        Me.Label34.TabIndex = 138
        Me.Label34.Text = "Giorni Media Mobile:"
        '
        't_ggmmpc
        '
        Me.t_ggmmpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmpc.Location = New System.Drawing.Point(616, 281)
        Me.t_ggmmpc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmpc.MaxLength = 60
        Me.t_ggmmpc.Name = "t_ggmmpc"
        Me.t_ggmmpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmpc.TabIndex = 65
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 285)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(313, 17)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = "Pista Ciclica                                      Giorni Base:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(472, 256)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 17)
        Me.Label36.TabIndex = 134
        Me.Label36.Text = "Giorni Media Mobile:"
        '
        't_ggmmmacd
        '
        Me.t_ggmmmacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmmacd.Location = New System.Drawing.Point(616, 253)
        Me.t_ggmmmacd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmmacd.MaxLength = 60
        Me.t_ggmmmacd.Name = "t_ggmmmacd"
        Me.t_ggmmmacd.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmmacd.TabIndex = 62
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 256)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 17)
        Me.Label37.TabIndex = 132
        Me.Label37.Text = "MACD"
        '
        't_ggroc
        '
        Me.t_ggroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggroc.Location = New System.Drawing.Point(340, 224)
        Me.t_ggroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggroc.MaxLength = 60
        Me.t_ggroc.Name = "t_ggroc"
        Me.t_ggroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggroc.TabIndex = 59
        '
        't_ggmmroc
        '
        Me.t_ggmmroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmroc.Location = New System.Drawing.Point(616, 224)
        Me.t_ggmmroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmroc.MaxLength = 60
        Me.t_ggmmroc.Name = "t_ggmmroc"
        Me.t_ggmmroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmroc.TabIndex = 60
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 228)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(312, 17)
        Me.Label38.TabIndex = 130
        Me.Label38.Text = "ROC                                                 Giorni Base:"
        '
        't_ggrsi
        '
        Me.t_ggrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggrsi.Location = New System.Drawing.Point(340, 196)
        Me.t_ggrsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggrsi.MaxLength = 60
        Me.t_ggrsi.Name = "t_ggrsi"
        Me.t_ggrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggrsi.TabIndex = 56
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(472, 200)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(137, 17)
        Me.Label39.TabIndex = 128
        Me.Label39.Text = "Giorni Media Mobile:"
        '
        't_ggmmrsi
        '
        Me.t_ggmmrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmrsi.Location = New System.Drawing.Point(616, 196)
        Me.t_ggmmrsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmrsi.MaxLength = 60
        Me.t_ggmmrsi.Name = "t_ggmmrsi"
        Me.t_ggmmrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmrsi.TabIndex = 57
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(12, 200)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(312, 17)
        Me.Label40.TabIndex = 126
        Me.Label40.Text = "RSI                                                   Giorni Base:"
        '
        'combo3
        '
        Me.combo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo3.FormattingEnabled = True
        Me.combo3.Location = New System.Drawing.Point(188, 457)
        Me.combo3.Margin = New System.Windows.Forms.Padding(4)
        Me.combo3.MaxDropDownItems = 24
        Me.combo3.MaxLength = 20
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(424, 25)
        Me.combo3.TabIndex = 78
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 461)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(132, 17)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Indicatore Preferito:"
        '
        't_ggvol
        '
        Me.t_ggvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvol.Location = New System.Drawing.Point(340, 168)
        Me.t_ggvol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggvol.MaxLength = 60
        Me.t_ggvol.Name = "t_ggvol"
        Me.t_ggvol.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvol.TabIndex = 54
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 171)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(316, 17)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Volume                        Giorni Base Media Mobile:"
        '
        't_ggmm3
        '
        Me.t_ggmm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm3.Location = New System.Drawing.Point(340, 111)
        Me.t_ggmm3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm3.MaxLength = 60
        Me.t_ggmm3.Name = "t_ggmm3"
        Me.t_ggmm3.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm3.TabIndex = 49
        '
        't_ggmm2
        '
        Me.t_ggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm2.Location = New System.Drawing.Point(340, 83)
        Me.t_ggmm2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm2.MaxLength = 60
        Me.t_ggmm2.Name = "t_ggmm2"
        Me.t_ggmm2.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm2.TabIndex = 46
        '
        't_ggbb
        '
        Me.t_ggbb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggbb.Location = New System.Drawing.Point(340, 139)
        Me.t_ggbb.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggbb.MaxLength = 60
        Me.t_ggbb.Name = "t_ggbb"
        Me.t_ggbb.Size = New System.Drawing.Size(93, 23)
        Me.t_ggbb.TabIndex = 51
        '
        't_ggmm1
        '
        Me.t_ggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm1.Location = New System.Drawing.Point(340, 54)
        Me.t_ggmm1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmm1.MaxLength = 60
        Me.t_ggmm1.Name = "t_ggmm1"
        Me.t_ggmm1.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm1.TabIndex = 43
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(472, 143)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(139, 17)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Num. Deviazioni Std:"
        '
        't_ndevstd
        '
        Me.t_ndevstd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ndevstd.Location = New System.Drawing.Point(616, 139)
        Me.t_ndevstd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ndevstd.MaxLength = 60
        Me.t_ndevstd.Name = "t_ndevstd"
        Me.t_ndevstd.Size = New System.Drawing.Size(93, 23)
        Me.t_ndevstd.TabIndex = 52
        '
        'ck_mm3
        '
        Me.ck_mm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm3.Location = New System.Drawing.Point(16, 112)
        Me.ck_mm3.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm3.Name = "ck_mm3"
        Me.ck_mm3.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm3.TabIndex = 48
        Me.ck_mm3.Text = "Attiva la Media Mobile 3              Giorni Base:"
        Me.ck_mm3.UseVisualStyleBackColor = True
        '
        'ck_mm2
        '
        Me.ck_mm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm2.Location = New System.Drawing.Point(16, 85)
        Me.ck_mm2.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm2.Name = "ck_mm2"
        Me.ck_mm2.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm2.TabIndex = 45
        Me.ck_mm2.Text = "Attiva la Media Mobile 2              Giorni Base:"
        Me.ck_mm2.UseVisualStyleBackColor = True
        '
        'ck_mm1
        '
        Me.ck_mm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm1.Location = New System.Drawing.Point(16, 56)
        Me.ck_mm1.Margin = New System.Windows.Forms.Padding(4)
        Me.ck_mm1.Name = "ck_mm1"
        Me.ck_mm1.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm1.TabIndex = 42
        Me.ck_mm1.Text = "Attiva la Media Mobile 1              Giorni Base:"
        Me.ck_mm1.UseVisualStyleBackColor = True
        '
        'combo4
        '
        Me.combo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.FormattingEnabled = True
        Me.combo4.Location = New System.Drawing.Point(188, 25)
        Me.combo4.Margin = New System.Windows.Forms.Padding(4)
        Me.combo4.MaxDropDownItems = 24
        Me.combo4.MaxLength = 30
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(424, 25)
        Me.combo4.Sorted = True
        Me.combo4.TabIndex = 40
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 143)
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
        Me.Label20.Location = New System.Drawing.Point(12, 28)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(169, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Modello Grafico Preferito:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ch_applica53)
        Me.TabPage4.Controls.Add(Me.ch_applica39)
        Me.TabPage4.Controls.Add(Me.ch_applica38)
        Me.TabPage4.Controls.Add(Me.ch_applica37)
        Me.TabPage4.Controls.Add(Me.ch_applica36)
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(811, 513)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Trading Systems"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ch_applica53
        '
        Me.ch_applica53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica53.Location = New System.Drawing.Point(11, 344)
        Me.ch_applica53.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica53.Name = "ch_applica53"
        Me.ch_applica53.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica53.TabIndex = 3
        Me.ch_applica53.Text = "No"
        Me.ch_applica53.UseVisualStyleBackColor = True
        '
        'ch_applica39
        '
        Me.ch_applica39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica39.Location = New System.Drawing.Point(9, 437)
        Me.ch_applica39.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica39.Name = "ch_applica39"
        Me.ch_applica39.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica39.TabIndex = 4
        Me.ch_applica39.Text = "No"
        Me.ch_applica39.UseVisualStyleBackColor = True
        '
        'ch_applica38
        '
        Me.ch_applica38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica38.Location = New System.Drawing.Point(11, 306)
        Me.ch_applica38.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica38.Name = "ch_applica38"
        Me.ch_applica38.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica38.TabIndex = 2
        Me.ch_applica38.Text = "No"
        Me.ch_applica38.UseVisualStyleBackColor = True
        '
        'ch_applica37
        '
        Me.ch_applica37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica37.Location = New System.Drawing.Point(9, 103)
        Me.ch_applica37.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica37.Name = "ch_applica37"
        Me.ch_applica37.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica37.TabIndex = 1
        Me.ch_applica37.Text = "No"
        Me.ch_applica37.UseVisualStyleBackColor = True
        '
        'ch_applica36
        '
        Me.ch_applica36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica36.Location = New System.Drawing.Point(9, 38)
        Me.ch_applica36.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica36.Name = "ch_applica36"
        Me.ch_applica36.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica36.TabIndex = 0
        Me.ch_applica36.Text = "No"
        Me.ch_applica36.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox11.Controls.Add(Me.ch_AttivaTSVol)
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
        Me.GroupBox11.Location = New System.Drawing.Point(77, 278)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Size = New System.Drawing.Size(720, 216)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Trading System Secondario"
        '
        'ch_AttivaTSVol
        '
        Me.ch_AttivaTSVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSVol.Location = New System.Drawing.Point(16, 66)
        Me.ch_AttivaTSVol.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaTSVol.Name = "ch_AttivaTSVol"
        Me.ch_AttivaTSVol.Size = New System.Drawing.Size(314, 22)
        Me.ch_AttivaTSVol.TabIndex = 1
        Me.ch_AttivaTSVol.Text = "Attiva il Trading System sui Volumi"
        Me.ch_AttivaTSVol.UseVisualStyleBackColor = True
        '
        't_sogliaadx
        '
        Me.t_sogliaadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaadx.Location = New System.Drawing.Point(631, 172)
        Me.t_sogliaadx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaadx.MaxLength = 60
        Me.t_sogliaadx.Name = "t_sogliaadx"
        Me.t_sogliaadx.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaadx.TabIndex = 8
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(583, 176)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 17)
        Me.Label50.TabIndex = 135
        Me.Label50.Text = "ADX:"
        '
        't_sogliapc
        '
        Me.t_sogliapc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliapc.Location = New System.Drawing.Point(631, 144)
        Me.t_sogliapc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliapc.MaxLength = 60
        Me.t_sogliapc.Name = "t_sogliapc"
        Me.t_sogliapc.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliapc.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(583, 148)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(30, 17)
        Me.Label51.TabIndex = 133
        Me.Label51.Text = "PC:"
        '
        't_sogliavol
        '
        Me.t_sogliavol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliavol.Location = New System.Drawing.Point(461, 172)
        Me.t_sogliavol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliavol.MaxLength = 60
        Me.t_sogliavol.Name = "t_sogliavol"
        Me.t_sogliavol.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliavol.TabIndex = 7
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(391, 176)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 17)
        Me.Label48.TabIndex = 131
        Me.Label48.Text = "Volatilità:"
        '
        't_sogliamacd
        '
        Me.t_sogliamacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliamacd.Location = New System.Drawing.Point(461, 144)
        Me.t_sogliamacd.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliamacd.MaxLength = 60
        Me.t_sogliamacd.Name = "t_sogliamacd"
        Me.t_sogliamacd.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliamacd.TabIndex = 4
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(391, 148)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(51, 17)
        Me.Label49.TabIndex = 129
        Me.Label49.Text = "MACD:"
        '
        't_sogliaobv
        '
        Me.t_sogliaobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaobv.Location = New System.Drawing.Point(269, 172)
        Me.t_sogliaobv.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaobv.MaxLength = 60
        Me.t_sogliaobv.Name = "t_sogliaobv"
        Me.t_sogliaobv.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaobv.TabIndex = 6
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(219, 176)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 17)
        Me.Label46.TabIndex = 127
        Me.Label46.Text = "Obv:"
        '
        't_sogliaroc
        '
        Me.t_sogliaroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaroc.Location = New System.Drawing.Point(269, 144)
        Me.t_sogliaroc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliaroc.MaxLength = 60
        Me.t_sogliaroc.Name = "t_sogliaroc"
        Me.t_sogliaroc.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliaroc.TabIndex = 3
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(219, 148)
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
        Me.Label45.Location = New System.Drawing.Point(12, 118)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(173, 17)
        Me.Label45.TabIndex = 123
        Me.Label45.Text = "Soglia % rispetto Min/Max:"
        '
        't_sogliasto
        '
        Me.t_sogliasto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliasto.Location = New System.Drawing.Point(97, 172)
        Me.t_sogliasto.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliasto.MaxLength = 60
        Me.t_sogliasto.Name = "t_sogliasto"
        Me.t_sogliasto.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliasto.TabIndex = 91
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 176)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 17)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Stocastico:"
        '
        't_sogliarsi
        '
        Me.t_sogliarsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliarsi.Location = New System.Drawing.Point(97, 144)
        Me.t_sogliarsi.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sogliarsi.MaxLength = 60
        Me.t_sogliarsi.Name = "t_sogliarsi"
        Me.t_sogliarsi.Size = New System.Drawing.Size(61, 23)
        Me.t_sogliarsi.TabIndex = 2
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(12, 148)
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
        Me.ch_AttivaTSSEC.Size = New System.Drawing.Size(314, 22)
        Me.ch_AttivaTSSEC.TabIndex = 0
        Me.ch_AttivaTSSEC.Text = "Attiva il Trading System sugli Indicatori"
        Me.ch_AttivaTSSEC.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm2)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm1)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.ch_AttivaTSPR)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(77, 7)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(720, 263)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Trading System Primario"
        '
        't_tsprggmm2
        '
        Me.t_tsprggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm2.Location = New System.Drawing.Point(207, 110)
        Me.t_tsprggmm2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tsprggmm2.MaxLength = 60
        Me.t_tsprggmm2.Name = "t_tsprggmm2"
        Me.t_tsprggmm2.Size = New System.Drawing.Size(69, 23)
        Me.t_tsprggmm2.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(12, 113)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(185, 17)
        Me.Label42.TabIndex = 122
        Me.Label42.Text = "Giorni Base Media Mobile 2:"
        '
        't_tsprggmm1
        '
        Me.t_tsprggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm1.Location = New System.Drawing.Point(207, 81)
        Me.t_tsprggmm1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tsprggmm1.MaxLength = 60
        Me.t_tsprggmm1.Name = "t_tsprggmm1"
        Me.t_tsprggmm1.Size = New System.Drawing.Size(69, 23)
        Me.t_tsprggmm1.TabIndex = 1
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(12, 85)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(185, 17)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "Giorni Base Media Mobile 1:"
        '
        'ch_AttivaTSPR
        '
        Me.ch_AttivaTSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSPR.Location = New System.Drawing.Point(16, 31)
        Me.ch_AttivaTSPR.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_AttivaTSPR.Name = "ch_AttivaTSPR"
        Me.ch_AttivaTSPR.Size = New System.Drawing.Size(197, 22)
        Me.ch_AttivaTSPR.TabIndex = 0
        Me.ch_AttivaTSPR.Text = "Attiva il Trading System"
        Me.ch_AttivaTSPR.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ch_applica26)
        Me.TabPage5.Controls.Add(Me.ch_applica25)
        Me.TabPage5.Controls.Add(Me.ch_applica24)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.ch_applica23)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(811, 513)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Annotazioni per il Trading"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ch_applica26
        '
        Me.ch_applica26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica26.Location = New System.Drawing.Point(9, 326)
        Me.ch_applica26.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica26.Name = "ch_applica26"
        Me.ch_applica26.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica26.TabIndex = 52
        Me.ch_applica26.Text = "No"
        Me.ch_applica26.UseVisualStyleBackColor = True
        '
        'ch_applica25
        '
        Me.ch_applica25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica25.Location = New System.Drawing.Point(9, 293)
        Me.ch_applica25.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica25.Name = "ch_applica25"
        Me.ch_applica25.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica25.TabIndex = 99
        Me.ch_applica25.Text = "No"
        Me.ch_applica25.UseVisualStyleBackColor = True
        '
        'ch_applica24
        '
        Me.ch_applica24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica24.Location = New System.Drawing.Point(9, 79)
        Me.ch_applica24.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica24.Name = "ch_applica24"
        Me.ch_applica24.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica24.TabIndex = 97
        Me.ch_applica24.Text = "No"
        Me.ch_applica24.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 7)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 17)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Applica:"
        '
        'ch_applica23
        '
        Me.ch_applica23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica23.Location = New System.Drawing.Point(9, 46)
        Me.ch_applica23.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica23.Name = "ch_applica23"
        Me.ch_applica23.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica23.TabIndex = 95
        Me.ch_applica23.Text = "No"
        Me.ch_applica23.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox10.Controls.Add(Me.c_note2)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.t_note2)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(75, 257)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(720, 229)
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
        Me.c_note2.TabIndex = 100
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
        Me.t_note2.Size = New System.Drawing.Size(596, 150)
        Me.t_note2.TabIndex = 101
        '
        'GroupBox9
        '
        Me.GroupBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox9.Controls.Add(Me.c_note1)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.t_note1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(75, 10)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(720, 229)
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
        Me.c_note1.TabIndex = 96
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
        Me.t_note1.Size = New System.Drawing.Size(596, 150)
        Me.t_note1.TabIndex = 98
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ch_applica44)
        Me.TabPage6.Controls.Add(Me.ch_applica43)
        Me.TabPage6.Controls.Add(Me.ch_applica42)
        Me.TabPage6.Controls.Add(Me.ch_applica41)
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 26)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(811, 513)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Forza Relativa"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ch_applica44
        '
        Me.ch_applica44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica44.Location = New System.Drawing.Point(9, 223)
        Me.ch_applica44.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica44.Name = "ch_applica44"
        Me.ch_applica44.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica44.TabIndex = 90
        Me.ch_applica44.Text = "No"
        Me.ch_applica44.UseVisualStyleBackColor = True
        '
        'ch_applica43
        '
        Me.ch_applica43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica43.Location = New System.Drawing.Point(9, 171)
        Me.ch_applica43.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica43.Name = "ch_applica43"
        Me.ch_applica43.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica43.TabIndex = 89
        Me.ch_applica43.Text = "No"
        Me.ch_applica43.UseVisualStyleBackColor = True
        '
        'ch_applica42
        '
        Me.ch_applica42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica42.Location = New System.Drawing.Point(9, 101)
        Me.ch_applica42.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica42.Name = "ch_applica42"
        Me.ch_applica42.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica42.TabIndex = 88
        Me.ch_applica42.Text = "No"
        Me.ch_applica42.UseVisualStyleBackColor = True
        '
        'ch_applica41
        '
        Me.ch_applica41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_applica41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ch_applica41.Location = New System.Drawing.Point(9, 36)
        Me.ch_applica41.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_applica41.Name = "ch_applica41"
        Me.ch_applica41.Size = New System.Drawing.Size(59, 22)
        Me.ch_applica41.TabIndex = 87
        Me.ch_applica41.Text = "No"
        Me.ch_applica41.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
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
        Me.GroupBox13.Location = New System.Drawing.Point(77, 7)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Size = New System.Drawing.Size(720, 262)
        Me.GroupBox13.TabIndex = 11
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Parametri per il calcolo della Forza Relativa"
        '
        't_rnbenchmark
        '
        Me.t_rnbenchmark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rnbenchmark.Location = New System.Drawing.Point(613, 134)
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
        Me.Label62.Location = New System.Drawing.Point(12, 138)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(300, 17)
        Me.Label62.TabIndex = 126
        Me.Label62.Text = "Benchmark di riferimento per il Titolo corrente:"
        '
        't_rnvaluta
        '
        Me.t_rnvaluta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_rnvaluta.Location = New System.Drawing.Point(613, 62)
        Me.t_rnvaluta.Margin = New System.Windows.Forms.Padding(4)
        Me.t_rnvaluta.MaxLength = 60
        Me.t_rnvaluta.Name = "t_rnvaluta"
        Me.t_rnvaluta.Size = New System.Drawing.Size(69, 23)
        Me.t_rnvaluta.TabIndex = 125
        Me.t_rnvaluta.Visible = False
        '
        'ScegliT2
        '
        Me.ScegliT2.Location = New System.Drawing.Point(17, 161)
        Me.ScegliT2.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT2.Name = "ScegliT2"
        Me.ScegliT2.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT2.TabIndex = 77
        Me.ScegliT2.Text = "Scegli"
        Me.ScegliT2.UseVisualStyleBackColor = True
        '
        't_Titolo2
        '
        Me.t_Titolo2.Location = New System.Drawing.Point(116, 162)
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
        Me.Label61.Location = New System.Drawing.Point(12, 65)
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
        Me.t_ggfr.Location = New System.Drawing.Point(209, 214)
        Me.t_ggfr.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggfr.MaxLength = 60
        Me.t_ggfr.Name = "t_ggfr"
        Me.t_ggfr.Size = New System.Drawing.Size(69, 23)
        Me.t_ggfr.TabIndex = 120
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(12, 218)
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
        Me.ScegliT1.Location = New System.Drawing.Point(16, 92)
        Me.ScegliT1.Margin = New System.Windows.Forms.Padding(4)
        Me.ScegliT1.Name = "ScegliT1"
        Me.ScegliT1.Size = New System.Drawing.Size(84, 26)
        Me.ScegliT1.TabIndex = 75
        Me.ScegliT1.Text = "Scegli"
        Me.ScegliT1.UseVisualStyleBackColor = True
        '
        't_Titolo1
        '
        Me.t_Titolo1.Location = New System.Drawing.Point(115, 92)
        Me.t_Titolo1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Titolo1.Name = "t_Titolo1"
        Me.t_Titolo1.ReadOnly = True
        Me.t_Titolo1.Size = New System.Drawing.Size(568, 23)
        Me.t_Titolo1.TabIndex = 76
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = My.Resources.Resources.chiudi
        Me.Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel.Location = New System.Drawing.Point(699, 695)
        Me.Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(132, 31)
        Me.Cancel.TabIndex = 32
        Me.Cancel.Text = "&Chiudi"
        '
        'OK
        '
        Me.OK.Image = My.Resources.Resources.ok
        Me.OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK.Location = New System.Drawing.Point(341, 695)
        Me.OK.Margin = New System.Windows.Forms.Padding(4)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(348, 31)
        Me.OK.TabIndex = 31
        Me.OK.Text = "Applica le &Proprietà selezionate ai Titoli"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(48, 565)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(751, 123)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Applica le Proprietà selezionate a:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.c_tipo)
        Me.Panel3.Controls.Add(Me.r_tipo)
        Me.Panel3.Controls.Add(Me.c_paniere)
        Me.Panel3.Controls.Add(Me.r_paniere)
        Me.Panel3.Controls.Add(Me.r_alltitoli)
        Me.Panel3.Location = New System.Drawing.Point(27, 23)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(716, 92)
        Me.Panel3.TabIndex = 24
        '
        'c_tipo
        '
        Me.c_tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipo.Enabled = False
        Me.c_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_tipo.FormattingEnabled = True
        Me.c_tipo.Location = New System.Drawing.Point(297, 31)
        Me.c_tipo.Margin = New System.Windows.Forms.Padding(4)
        Me.c_tipo.MaxDropDownItems = 16
        Me.c_tipo.Name = "c_tipo"
        Me.c_tipo.Size = New System.Drawing.Size(228, 25)
        Me.c_tipo.TabIndex = 28
        '
        'r_tipo
        '
        Me.r_tipo.AutoSize = True
        Me.r_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_tipo.Location = New System.Drawing.Point(35, 32)
        Me.r_tipo.Margin = New System.Windows.Forms.Padding(4)
        Me.r_tipo.Name = "r_tipo"
        Me.r_tipo.Size = New System.Drawing.Size(169, 21)
        Me.r_tipo.TabIndex = 27
        Me.r_tipo.Text = "Tutti i Titoli di un Tipo:"
        Me.r_tipo.UseVisualStyleBackColor = True
        '
        'c_paniere
        '
        Me.c_paniere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_paniere.Enabled = False
        Me.c_paniere.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_paniere.FormattingEnabled = True
        Me.c_paniere.Location = New System.Drawing.Point(297, 59)
        Me.c_paniere.Margin = New System.Windows.Forms.Padding(4)
        Me.c_paniere.MaxDropDownItems = 16
        Me.c_paniere.Name = "c_paniere"
        Me.c_paniere.Size = New System.Drawing.Size(392, 25)
        Me.c_paniere.TabIndex = 30
        '
        'r_paniere
        '
        Me.r_paniere.AutoSize = True
        Me.r_paniere.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_paniere.Location = New System.Drawing.Point(35, 60)
        Me.r_paniere.Margin = New System.Windows.Forms.Padding(4)
        Me.r_paniere.Name = "r_paniere"
        Me.r_paniere.Size = New System.Drawing.Size(190, 21)
        Me.r_paniere.TabIndex = 29
        Me.r_paniere.Text = "Tutti i Titoli di un Paniere:"
        Me.r_paniere.UseVisualStyleBackColor = True
        '
        'r_alltitoli
        '
        Me.r_alltitoli.AutoSize = True
        Me.r_alltitoli.Checked = True
        Me.r_alltitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_alltitoli.Location = New System.Drawing.Point(35, 4)
        Me.r_alltitoli.Margin = New System.Windows.Forms.Padding(4)
        Me.r_alltitoli.Name = "r_alltitoli"
        Me.r_alltitoli.Size = New System.Drawing.Size(241, 21)
        Me.r_alltitoli.TabIndex = 26
        Me.r_alltitoli.TabStop = True
        Me.r_alltitoli.Text = "Tutti i Titoli presenti nel Database"
        Me.r_alltitoli.UseVisualStyleBackColor = True
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(13, 693)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 72
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'f_proptitoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImage = My.Resources.Resources.sfumatura
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(851, 738)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_proptitoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modifica le Proprietà di tutti i Titoli ..."
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
