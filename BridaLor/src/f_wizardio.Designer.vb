Partial Class f_wizardio
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_wizardio))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.p04Conclusione = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.l_export1 = New System.Windows.Forms.Label()
        Me.l_export0 = New System.Windows.Forms.Label()
        Me.t_expal = New System.Windows.Forms.DateTimePicker()
        Me.t_expdal = New System.Windows.Forms.DateTimePicker()
        Me.ch_expall = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ch_test = New System.Windows.Forms.CheckBox()
        Me.ch_creatit = New System.Windows.Forms.CheckBox()
        Me.l_text5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.salva = New System.Windows.Forms.Button()
        Me.importa = New System.Windows.Forms.Button()
        Me.combot = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.combod = New System.Windows.Forms.ComboBox()
        Me.l_text21 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.p03Campiascii = New System.Windows.Forms.Panel()
        Me.ch_tickname = New System.Windows.Forms.CheckBox()
        Me.gruppoascii = New System.Windows.Forms.GroupBox()
        Me.l_head = New System.Windows.Forms.Label()
        Me.combo10 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.combo9 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.combo8 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.combo7 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.combo6 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.combo5 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.combo4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.combo3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.combo2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combo0 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.p02Selezione = New System.Windows.Forms.Panel()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.opti1a = New System.Windows.Forms.RadioButton()
        Me.opti1b = New System.Windows.Forms.RadioButton()
        Me.opti1c = New System.Windows.Forms.RadioButton()
        Me.c_delimit = New System.Windows.Forms.ComboBox()
        Me.l_delimit = New System.Windows.Forms.Label()
        Me.c_estensione = New System.Windows.Forms.ComboBox()
        Me.l_estens = New System.Windows.Forms.Label()
        Me.carica = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.p01Benvenuto = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ch_aggdescr = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.l_prop = New System.Windows.Forms.Label()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.avanti = New System.Windows.Forms.Button()
        Me.Indietro = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.p04Conclusione.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p03Campiascii.SuspendLayout()
        Me.gruppoascii.SuspendLayout()
        Me.p02Selezione.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.p01Benvenuto.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.p04Conclusione)
        Me.Panel1.Controls.Add(Me.p03Campiascii)
        Me.Panel1.Controls.Add(Me.p02Selezione)
        Me.Panel1.Controls.Add(Me.p01Benvenuto)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Location = New System.Drawing.Point(5, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(793, 520)
        Me.Panel1.TabIndex = 4
        '
        'p04Conclusione
        '
        Me.p04Conclusione.Controls.Add(Me.GroupBox2)
        Me.p04Conclusione.Controls.Add(Me.GroupBox1)
        Me.p04Conclusione.Controls.Add(Me.l_text5)
        Me.p04Conclusione.Controls.Add(Me.PictureBox5)
        Me.p04Conclusione.Controls.Add(Me.Label17)
        Me.p04Conclusione.Controls.Add(Me.salva)
        Me.p04Conclusione.Controls.Add(Me.importa)
        Me.p04Conclusione.Controls.Add(Me.combot)
        Me.p04Conclusione.Controls.Add(Me.Label26)
        Me.p04Conclusione.Controls.Add(Me.combod)
        Me.p04Conclusione.Controls.Add(Me.l_text21)
        Me.p04Conclusione.Controls.Add(Me.CheckBox4)
        Me.p04Conclusione.Location = New System.Drawing.Point(1333, 62)
        Me.p04Conclusione.Margin = New System.Windows.Forms.Padding(4)
        Me.p04Conclusione.Name = "p04Conclusione"
        Me.p04Conclusione.Size = New System.Drawing.Size(783, 453)
        Me.p04Conclusione.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.l_export1)
        Me.GroupBox2.Controls.Add(Me.l_export0)
        Me.GroupBox2.Controls.Add(Me.t_expal)
        Me.GroupBox2.Controls.Add(Me.t_expdal)
        Me.GroupBox2.Controls.Add(Me.ch_expall)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(22, 214)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(739, 98)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opzioni per l'Esportazione"
        '
        'l_export1
        '
        Me.l_export1.AutoSize = True
        Me.l_export1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_export1.Location = New System.Drawing.Point(375, 62)
        Me.l_export1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_export1.Name = "l_export1"
        Me.l_export1.Size = New System.Drawing.Size(23, 18)
        Me.l_export1.TabIndex = 82
        Me.l_export1.Text = "al:"
        '
        'l_export0
        '
        Me.l_export0.AutoSize = True
        Me.l_export0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_export0.Location = New System.Drawing.Point(20, 62)
        Me.l_export0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_export0.Name = "l_export0"
        Me.l_export0.Size = New System.Drawing.Size(117, 18)
        Me.l_export0.TabIndex = 81
        Me.l_export0.Text = "Esporta Dati dal:"
        '
        't_expal
        '
        Me.t_expal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_expal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_expal.Location = New System.Drawing.Point(407, 57)
        Me.t_expal.Margin = New System.Windows.Forms.Padding(4)
        Me.t_expal.Name = "t_expal"
        Me.t_expal.Size = New System.Drawing.Size(119, 23)
        Me.t_expal.TabIndex = 80
        Me.t_expal.Value = New Date(2007, 12, 31, 0, 0, 0, 0)
        '
        't_expdal
        '
        Me.t_expdal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_expdal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_expdal.Location = New System.Drawing.Point(161, 59)
        Me.t_expdal.Margin = New System.Windows.Forms.Padding(4)
        Me.t_expdal.Name = "t_expdal"
        Me.t_expdal.Size = New System.Drawing.Size(118, 23)
        Me.t_expdal.TabIndex = 79
        Me.t_expdal.Value = New Date(2007, 1, 1, 0, 0, 0, 0)
        '
        'ch_expall
        '
        Me.ch_expall.AutoSize = True
        Me.ch_expall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_expall.Location = New System.Drawing.Point(24, 26)
        Me.ch_expall.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_expall.Name = "ch_expall"
        Me.ch_expall.Size = New System.Drawing.Size(392, 24)
        Me.ch_expall.TabIndex = 78
        Me.ch_expall.Text = "Esporta tutto il Paniere anzichè un singolo Titolo"
        Me.ch_expall.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ch_test)
        Me.GroupBox1.Controls.Add(Me.ch_creatit)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(22, 77)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(739, 126)
        Me.GroupBox1.TabIndex = 83
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opzioni per l'Importazione"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(407, 52)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.MaxDropDownItems = 24
        Me.ComboBox1.MaxLength = 60
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(324, 25)
        Me.ComboBox1.TabIndex = 29
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(127, 52)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.MaxLength = 20
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(152, 25)
        Me.ComboBox2.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(294, 57)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 18)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "e/o il Paniere:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(21, 57)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 18)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Forza il Tipo:"
        '
        'ch_test
        '
        Me.ch_test.AutoSize = True
        Me.ch_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_test.Location = New System.Drawing.Point(24, 92)
        Me.ch_test.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_test.Name = "ch_test"
        Me.ch_test.Size = New System.Drawing.Size(614, 24)
        Me.ch_test.TabIndex = 27
        Me.ch_test.Text = "Esegui anche i Test sugli Allarmi SL, TP e Trendline alla fine dell'Importazione"
        Me.ch_test.UseVisualStyleBackColor = True
        '
        'ch_creatit
        '
        Me.ch_creatit.AutoSize = True
        Me.ch_creatit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_creatit.Location = New System.Drawing.Point(24, 25)
        Me.ch_creatit.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_creatit.Name = "ch_creatit"
        Me.ch_creatit.Size = New System.Drawing.Size(600, 24)
        Me.ch_creatit.TabIndex = 26
        Me.ch_creatit.Text = "Durante l'importazione Crea tutti i Titoli che non sono presenti in Miroto"
        Me.ch_creatit.UseVisualStyleBackColor = True
        '
        'l_text5
        '
        Me.l_text5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_text5.Location = New System.Drawing.Point(296, 341)
        Me.l_text5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text5.Name = "l_text5"
        Me.l_text5.Size = New System.Drawing.Size(428, 30)
        Me.l_text5.TabIndex = 82
        Me.l_text5.Text = "NOTA:  per l'Importazione di diversi file in un colpo solo è possibile effettuare" & _
            " la selezione multipla utilizzando i tasti SHIFT o CTRL sulla lista."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(272, 340)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 81
        Me.PictureBox5.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(268, 384)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(492, 66)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Con questo pulsante puoi salvare in un Modello tutte le opzioni di Import/Export " & _
            "selezionate, per riutilizzarle ad esempio con altri file del medesimo tipo."
        '
        'salva
        '
        Me.salva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salva.Location = New System.Drawing.Point(31, 398)
        Me.salva.Margin = New System.Windows.Forms.Padding(4)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(221, 30)
        Me.salva.TabIndex = 29
        Me.salva.Text = "Salva le Opzioni su File Modello"
        Me.salva.UseVisualStyleBackColor = True
        '
        'importa
        '
        Me.importa.ForeColor = System.Drawing.Color.Blue
        Me.importa.Location = New System.Drawing.Point(31, 332)
        Me.importa.Margin = New System.Windows.Forms.Padding(4)
        Me.importa.Name = "importa"
        Me.importa.Size = New System.Drawing.Size(221, 44)
        Me.importa.TabIndex = 28
        Me.importa.Text = "Scegli il file ed Importa"
        Me.importa.UseVisualStyleBackColor = True
        '
        'combot
        '
        Me.combot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combot.FormattingEnabled = True
        Me.combot.Location = New System.Drawing.Point(527, 39)
        Me.combot.Margin = New System.Windows.Forms.Padding(4)
        Me.combot.MaxDropDownItems = 24
        Me.combot.MaxLength = 60
        Me.combot.Name = "combot"
        Me.combot.Size = New System.Drawing.Size(209, 25)
        Me.combot.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(27, 41)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(432, 20)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "Selezionare il Ticker di Miroto a cui fare riferimento:"
        '
        'combod
        '
        Me.combod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combod.FormattingEnabled = True
        Me.combod.Location = New System.Drawing.Point(527, 6)
        Me.combod.Margin = New System.Windows.Forms.Padding(4)
        Me.combod.MaxDropDownItems = 24
        Me.combod.MaxLength = 60
        Me.combod.Name = "combod"
        Me.combod.Size = New System.Drawing.Size(209, 25)
        Me.combod.TabIndex = 21
        '
        'l_text21
        '
        Me.l_text21.AutoSize = True
        Me.l_text21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text21.Location = New System.Drawing.Point(27, 7)
        Me.l_text21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text21.Name = "l_text21"
        Me.l_text21.Size = New System.Drawing.Size(411, 20)
        Me.l_text21.TabIndex = 68
        Me.l_text21.Text = "Selezionare il Formato del campo Data nel File ASCII:"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox4.TabIndex = 63
        Me.CheckBox4.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'p03Campiascii
        '
        Me.p03Campiascii.Controls.Add(Me.ch_tickname)
        Me.p03Campiascii.Controls.Add(Me.gruppoascii)
        Me.p03Campiascii.Controls.Add(Me.CheckBox2)
        Me.p03Campiascii.Location = New System.Drawing.Point(1333, 62)
        Me.p03Campiascii.Margin = New System.Windows.Forms.Padding(4)
        Me.p03Campiascii.Name = "p03Campiascii"
        Me.p03Campiascii.Size = New System.Drawing.Size(783, 453)
        Me.p03Campiascii.TabIndex = 7
        '
        'ch_tickname
        '
        Me.ch_tickname.AutoSize = True
        Me.ch_tickname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_tickname.Location = New System.Drawing.Point(60, 6)
        Me.ch_tickname.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_tickname.Name = "ch_tickname"
        Me.ch_tickname.Size = New System.Drawing.Size(406, 24)
        Me.ch_tickname.TabIndex = 9
        Me.ch_tickname.Text = "Prendi il Ticker dal nome del file senza estensione"
        Me.ch_tickname.UseVisualStyleBackColor = True
        '
        'gruppoascii
        '
        Me.gruppoascii.Controls.Add(Me.l_head)
        Me.gruppoascii.Controls.Add(Me.combo10)
        Me.gruppoascii.Controls.Add(Me.Label13)
        Me.gruppoascii.Controls.Add(Me.combo9)
        Me.gruppoascii.Controls.Add(Me.Label14)
        Me.gruppoascii.Controls.Add(Me.combo8)
        Me.gruppoascii.Controls.Add(Me.Label9)
        Me.gruppoascii.Controls.Add(Me.combo7)
        Me.gruppoascii.Controls.Add(Me.Label10)
        Me.gruppoascii.Controls.Add(Me.combo6)
        Me.gruppoascii.Controls.Add(Me.Label12)
        Me.gruppoascii.Controls.Add(Me.combo5)
        Me.gruppoascii.Controls.Add(Me.Label6)
        Me.gruppoascii.Controls.Add(Me.combo4)
        Me.gruppoascii.Controls.Add(Me.Label7)
        Me.gruppoascii.Controls.Add(Me.combo3)
        Me.gruppoascii.Controls.Add(Me.Label8)
        Me.gruppoascii.Controls.Add(Me.combo2)
        Me.gruppoascii.Controls.Add(Me.Label5)
        Me.gruppoascii.Controls.Add(Me.combo1)
        Me.gruppoascii.Controls.Add(Me.Label2)
        Me.gruppoascii.Controls.Add(Me.combo0)
        Me.gruppoascii.Controls.Add(Me.Label3)
        Me.gruppoascii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gruppoascii.Location = New System.Drawing.Point(21, 44)
        Me.gruppoascii.Margin = New System.Windows.Forms.Padding(4)
        Me.gruppoascii.Name = "gruppoascii"
        Me.gruppoascii.Padding = New System.Windows.Forms.Padding(4)
        Me.gruppoascii.Size = New System.Drawing.Size(739, 400)
        Me.gruppoascii.TabIndex = 66
        Me.gruppoascii.TabStop = False
        Me.gruppoascii.Text = "Descrivi la sequenza dei campi del file ASCII per l'import/Export:"
        '
        'l_head
        '
        Me.l_head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_head.ForeColor = System.Drawing.Color.Blue
        Me.l_head.Location = New System.Drawing.Point(35, 375)
        Me.l_head.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_head.Name = "l_head"
        Me.l_head.Size = New System.Drawing.Size(696, 20)
        Me.l_head.TabIndex = 51
        Me.l_head.Text = "Es.:"
        '
        'combo10
        '
        Me.combo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo10.FormattingEnabled = True
        Me.combo10.Location = New System.Drawing.Point(357, 340)
        Me.combo10.Margin = New System.Windows.Forms.Padding(4)
        Me.combo10.MaxDropDownItems = 24
        Me.combo10.MaxLength = 60
        Me.combo10.Name = "combo10"
        Me.combo10.Size = New System.Drawing.Size(324, 25)
        Me.combo10.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(35, 341)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(204, 20)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Colonna 11 del File ASCII:"
        '
        'combo9
        '
        Me.combo9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo9.FormattingEnabled = True
        Me.combo9.Location = New System.Drawing.Point(357, 309)
        Me.combo9.Margin = New System.Windows.Forms.Padding(4)
        Me.combo9.MaxDropDownItems = 24
        Me.combo9.MaxLength = 60
        Me.combo9.Name = "combo9"
        Me.combo9.Size = New System.Drawing.Size(324, 25)
        Me.combo9.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(35, 310)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(204, 20)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Colonna 10 del File ASCII:"
        '
        'combo8
        '
        Me.combo8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo8.FormattingEnabled = True
        Me.combo8.Location = New System.Drawing.Point(357, 278)
        Me.combo8.Margin = New System.Windows.Forms.Padding(4)
        Me.combo8.MaxDropDownItems = 24
        Me.combo8.MaxLength = 60
        Me.combo8.Name = "combo8"
        Me.combo8.Size = New System.Drawing.Size(324, 25)
        Me.combo8.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 279)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(195, 20)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Colonna 9 del File ASCII:"
        '
        'combo7
        '
        Me.combo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo7.FormattingEnabled = True
        Me.combo7.Location = New System.Drawing.Point(357, 247)
        Me.combo7.Margin = New System.Windows.Forms.Padding(4)
        Me.combo7.MaxDropDownItems = 24
        Me.combo7.MaxLength = 60
        Me.combo7.Name = "combo7"
        Me.combo7.Size = New System.Drawing.Size(324, 25)
        Me.combo7.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 249)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(195, 20)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Colonna 8 del File ASCII:"
        '
        'combo6
        '
        Me.combo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo6.FormattingEnabled = True
        Me.combo6.Location = New System.Drawing.Point(357, 217)
        Me.combo6.Margin = New System.Windows.Forms.Padding(4)
        Me.combo6.MaxDropDownItems = 24
        Me.combo6.MaxLength = 60
        Me.combo6.Name = "combo6"
        Me.combo6.Size = New System.Drawing.Size(324, 25)
        Me.combo6.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(35, 218)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(195, 20)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Colonna 7 del File ASCII:"
        '
        'combo5
        '
        Me.combo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo5.FormattingEnabled = True
        Me.combo5.Location = New System.Drawing.Point(357, 185)
        Me.combo5.Margin = New System.Windows.Forms.Padding(4)
        Me.combo5.MaxDropDownItems = 24
        Me.combo5.MaxLength = 60
        Me.combo5.Name = "combo5"
        Me.combo5.Size = New System.Drawing.Size(324, 25)
        Me.combo5.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(35, 186)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(195, 20)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Colonna 6 del File ASCII:"
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.FormattingEnabled = True
        Me.combo4.Location = New System.Drawing.Point(357, 154)
        Me.combo4.Margin = New System.Windows.Forms.Padding(4)
        Me.combo4.MaxDropDownItems = 24
        Me.combo4.MaxLength = 60
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(324, 25)
        Me.combo4.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 155)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(195, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Colonna 5 del File ASCII:"
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo3.FormattingEnabled = True
        Me.combo3.Location = New System.Drawing.Point(357, 123)
        Me.combo3.Margin = New System.Windows.Forms.Padding(4)
        Me.combo3.MaxDropDownItems = 24
        Me.combo3.MaxLength = 60
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(324, 25)
        Me.combo3.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 124)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(195, 20)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Colonna 4 del File ASCII:"
        '
        'combo2
        '
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.FormattingEnabled = True
        Me.combo2.Location = New System.Drawing.Point(357, 92)
        Me.combo2.Margin = New System.Windows.Forms.Padding(4)
        Me.combo2.MaxDropDownItems = 24
        Me.combo2.MaxLength = 60
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(324, 25)
        Me.combo2.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 94)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(195, 20)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Colonna 3 del File ASCII:"
        '
        'combo1
        '
        Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(357, 62)
        Me.combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.combo1.MaxDropDownItems = 24
        Me.combo1.MaxLength = 60
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(324, 25)
        Me.combo1.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 63)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 20)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Colonna 2 del File ASCII:"
        '
        'combo0
        '
        Me.combo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo0.FormattingEnabled = True
        Me.combo0.Location = New System.Drawing.Point(357, 31)
        Me.combo0.Margin = New System.Windows.Forms.Padding(4)
        Me.combo0.MaxDropDownItems = 24
        Me.combo0.MaxLength = 60
        Me.combo0.Name = "combo0"
        Me.combo0.Size = New System.Drawing.Size(324, 25)
        Me.combo0.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(195, 20)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Colonna 1 del File ASCII:"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox2.TabIndex = 63
        Me.CheckBox2.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'p02Selezione
        '
        Me.p02Selezione.Controls.Add(Me.GroupBox20)
        Me.p02Selezione.Controls.Add(Me.carica)
        Me.p02Selezione.Controls.Add(Me.CheckBox1)
        Me.p02Selezione.Controls.Add(Me.Label4)
        Me.p02Selezione.Location = New System.Drawing.Point(1333, 62)
        Me.p02Selezione.Margin = New System.Windows.Forms.Padding(4)
        Me.p02Selezione.Name = "p02Selezione"
        Me.p02Selezione.Size = New System.Drawing.Size(783, 453)
        Me.p02Selezione.TabIndex = 6
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.opti1a)
        Me.GroupBox20.Controls.Add(Me.opti1b)
        Me.GroupBox20.Controls.Add(Me.opti1c)
        Me.GroupBox20.Controls.Add(Me.c_delimit)
        Me.GroupBox20.Controls.Add(Me.l_delimit)
        Me.GroupBox20.Controls.Add(Me.c_estensione)
        Me.GroupBox20.Controls.Add(Me.l_estens)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(21, 158)
        Me.GroupBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Size = New System.Drawing.Size(739, 273)
        Me.GroupBox20.TabIndex = 66
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Tipo di Operazione da effettuare:"
        '
        'opti1a
        '
        Me.opti1a.AutoSize = True
        Me.opti1a.Checked = True
        Me.opti1a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opti1a.Location = New System.Drawing.Point(39, 36)
        Me.opti1a.Margin = New System.Windows.Forms.Padding(4)
        Me.opti1a.Name = "opti1a"
        Me.opti1a.Size = New System.Drawing.Size(521, 24)
        Me.opti1a.TabIndex = 4
        Me.opti1a.TabStop = True
        Me.opti1a.Text = "Importazione da File in formato Metastock nativo (formato binario)"
        Me.opti1a.UseVisualStyleBackColor = True
        '
        'opti1b
        '
        Me.opti1b.AutoSize = True
        Me.opti1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opti1b.Location = New System.Drawing.Point(39, 82)
        Me.opti1b.Margin = New System.Windows.Forms.Padding(4)
        Me.opti1b.Name = "opti1b"
        Me.opti1b.Size = New System.Drawing.Size(367, 24)
        Me.opti1b.TabIndex = 5
        Me.opti1b.Text = "Importazione da File di Testo (formato ASCII)"
        Me.opti1b.UseVisualStyleBackColor = True
        '
        'opti1c
        '
        Me.opti1c.AutoSize = True
        Me.opti1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opti1c.Location = New System.Drawing.Point(39, 129)
        Me.opti1c.Margin = New System.Windows.Forms.Padding(4)
        Me.opti1c.Name = "opti1c"
        Me.opti1c.Size = New System.Drawing.Size(369, 24)
        Me.opti1c.TabIndex = 6
        Me.opti1c.Text = "Esportazione su File di Testo (formato ASCII)"
        Me.opti1c.UseVisualStyleBackColor = True
        '
        'c_delimit
        '
        Me.c_delimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_delimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_delimit.FormattingEnabled = True
        Me.c_delimit.Location = New System.Drawing.Point(572, 219)
        Me.c_delimit.Margin = New System.Windows.Forms.Padding(4)
        Me.c_delimit.MaxDropDownItems = 24
        Me.c_delimit.MaxLength = 60
        Me.c_delimit.Name = "c_delimit"
        Me.c_delimit.Size = New System.Drawing.Size(121, 25)
        Me.c_delimit.TabIndex = 8
        '
        'l_delimit
        '
        Me.l_delimit.AutoSize = True
        Me.l_delimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_delimit.Location = New System.Drawing.Point(60, 220)
        Me.l_delimit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_delimit.Name = "l_delimit"
        Me.l_delimit.Size = New System.Drawing.Size(317, 20)
        Me.l_delimit.TabIndex = 31
        Me.l_delimit.Text = "Delimitatore dei campi per i File di Testo:"
        '
        'c_estensione
        '
        Me.c_estensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_estensione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_estensione.FormattingEnabled = True
        Me.c_estensione.Location = New System.Drawing.Point(572, 175)
        Me.c_estensione.Margin = New System.Windows.Forms.Padding(4)
        Me.c_estensione.MaxDropDownItems = 24
        Me.c_estensione.MaxLength = 60
        Me.c_estensione.Name = "c_estensione"
        Me.c_estensione.Size = New System.Drawing.Size(121, 25)
        Me.c_estensione.TabIndex = 7
        '
        'l_estens
        '
        Me.l_estens.AutoSize = True
        Me.l_estens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_estens.Location = New System.Drawing.Point(60, 176)
        Me.l_estens.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_estens.Name = "l_estens"
        Me.l_estens.Size = New System.Drawing.Size(456, 20)
        Me.l_estens.TabIndex = 29
        Me.l_estens.Text = "Estensione da proporre nella Finestra di selezione dei Files:"
        '
        'carica
        '
        Me.carica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.carica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.carica.Location = New System.Drawing.Point(251, 81)
        Me.carica.Margin = New System.Windows.Forms.Padding(4)
        Me.carica.Name = "carica"
        Me.carica.Size = New System.Drawing.Size(280, 30)
        Me.carica.TabIndex = 3
        Me.carica.Text = "Carica le Opzioni da File Modello"
        Me.carica.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox1.TabIndex = 63
        Me.CheckBox1.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(747, 49)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Se hai precedentemente salvato un modello con tutte le opzioni di Importazione/Es" & _
            "portazione per uno specifico tipo di file puoi selezionarlo con questo pulsante:"
        '
        'p01Benvenuto
        '
        Me.p01Benvenuto.Controls.Add(Me.Label15)
        Me.p01Benvenuto.Controls.Add(Me.Label1)
        Me.p01Benvenuto.Controls.Add(Me.ch_aggdescr)
        Me.p01Benvenuto.Controls.Add(Me.Label18)
        Me.p01Benvenuto.Controls.Add(Me.PictureBox11)
        Me.p01Benvenuto.Controls.Add(Me.Label11)
        Me.p01Benvenuto.Location = New System.Drawing.Point(4, 62)
        Me.p01Benvenuto.Margin = New System.Windows.Forms.Padding(4)
        Me.p01Benvenuto.Name = "p01Benvenuto"
        Me.p01Benvenuto.Size = New System.Drawing.Size(783, 453)
        Me.p01Benvenuto.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(59, 250)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(664, 62)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "Premere i pulsanti di navigazione ""Avanti"" e ""Indietro"" per scorrere tutte le schermate" & _
            " di impostazione dei comandi."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 134)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(664, 105)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ch_aggdescr
        '
        Me.ch_aggdescr.AutoSize = True
        Me.ch_aggdescr.Location = New System.Drawing.Point(53, 578)
        Me.ch_aggdescr.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_aggdescr.Name = "ch_aggdescr"
        Me.ch_aggdescr.Size = New System.Drawing.Size(649, 21)
        Me.ch_aggdescr.TabIndex = 63
        Me.ch_aggdescr.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.ch_aggdescr.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(137, 345)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(499, 47)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "NOTA:  consultare la Documentazione in Linea per ulteriori informazioni sui forma" & _
            "ti dei file Metastock ed ASCII."
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.Help
        Me.PictureBox11.Location = New System.Drawing.Point(113, 342)
        Me.PictureBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 61
        Me.PictureBox11.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(59, 41)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(664, 81)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Con questo strumento potrai importare o esportare in maniera guidata le tue Serie" & _
            " Storiche o i Dati dei tuoi Titoli con la possibilità di crearli qualora non esis" & _
            "tano nell'Archivio di Miroto."
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-27, -27)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(362, 533)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(78, 32)
        Me.aiuto.TabIndex = 74
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(25, 535)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(128, 31)
        Me.ButtonChiudi.TabIndex = 2
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'avanti
        '
        Me.avanti.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.avanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.avanti.Image = My.Resources.Resources.GoLtrHS
        Me.avanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.avanti.Location = New System.Drawing.Point(659, 535)
        Me.avanti.Margin = New System.Windows.Forms.Padding(4)
        Me.avanti.Name = "avanti"
        Me.avanti.Size = New System.Drawing.Size(88, 31)
        Me.avanti.TabIndex = 0
        Me.avanti.Text = "&Avanti"
        Me.avanti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.avanti.UseVisualStyleBackColor = True
        '
        'Indietro
        '
        Me.Indietro.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Indietro.Enabled = False
        Me.Indietro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Indietro.Image = My.Resources.Resources.GoRtlHS
        Me.Indietro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Indietro.Location = New System.Drawing.Point(563, 535)
        Me.Indietro.Margin = New System.Windows.Forms.Padding(4)
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(88, 31)
        Me.Indietro.TabIndex = 1
        Me.Indietro.Text = "&Indietro"
        Me.Indietro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Indietro.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(256, 535)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(236, 30)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Traduci Files"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'f_wizardio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(804, 571)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Indietro)
        Me.Controls.Add(Me.avanti)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_wizardio"
        Me.Text = "Wizard per l'Import/Export dei Dati Storici ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p04Conclusione.ResumeLayout(False)
        Me.p04Conclusione.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p03Campiascii.ResumeLayout(False)
        Me.p03Campiascii.PerformLayout()
        Me.gruppoascii.ResumeLayout(False)
        Me.gruppoascii.PerformLayout()
        Me.p02Selezione.ResumeLayout(False)
        Me.p02Selezione.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.p01Benvenuto.ResumeLayout(False)
        Me.p01Benvenuto.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
