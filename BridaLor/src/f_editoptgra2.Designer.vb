<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editoptgra2
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editoptgra2))
        Me.ok = New System.Windows.Forms.Button()
        Me.annulla = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.l_help1 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ValoriDef = New System.Windows.Forms.Button()
        Me.t_nggvuoti = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ValoriDefb = New System.Windows.Forms.Button()
        Me.t_nggvuotib = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDown3b = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2b = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1b = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox3b = New System.Windows.Forms.PictureBox()
        Me.PictureBox2b = New System.Windows.Forms.PictureBox()
        Me.PictureBox1b = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1b, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(282, 416)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 5
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(400, 416)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 6
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(508, 401)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.l_help1)
        Me.TabPage1.Controls.Add(Me.PictureBox5)
        Me.TabPage1.Controls.Add(Me.ValoriDef)
        Me.TabPage1.Controls.Add(Me.t_nggvuoti)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.NumericUpDown2)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(500, 375)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Modalità ottimizzata per i Titoli"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'l_help1
        '
        Me.l_help1.AutoSize = True
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(38, 339)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(345, 12)
        Me.l_help1.TabIndex = 61
        Me.l_help1.Text = "NOTA:  digitare il valore 0 per far calcolare a Miroto il numero di giornate vu" & _
            "ote."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(20, 337)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 60
        Me.PictureBox5.TabStop = False
        '
        'ValoriDef
        '
        Me.ValoriDef.Location = New System.Drawing.Point(134, 255)
        Me.ValoriDef.Name = "ValoriDef"
        Me.ValoriDef.Size = New System.Drawing.Size(256, 24)
        Me.ValoriDef.TabIndex = 3
        Me.ValoriDef.Text = "Reimposta le Proporzioni di Default"
        Me.ValoriDef.UseVisualStyleBackColor = True
        '
        't_nggvuoti
        '
        Me.t_nggvuoti.Location = New System.Drawing.Point(312, 313)
        Me.t_nggvuoti.Name = "t_nggvuoti"
        Me.t_nggvuoti.Size = New System.Drawing.Size(78, 20)
        Me.t_nggvuoti.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 316)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(267, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Numero di giornate vuote nella parte destra del Grafico:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(468, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(468, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(468, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Area del Grafico:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Area del Volume:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Area dell'Indicatore:"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 1
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown3.Location = New System.Drawing.Point(408, 223)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown3.TabIndex = 2
        Me.NumericUpDown3.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown2.Location = New System.Drawing.Point(408, 132)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown2.TabIndex = 1
        Me.NumericUpDown2.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(408, 44)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown1.TabIndex = 0
        Me.NumericUpDown1.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(134, 202)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(256, 40)
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(134, 93)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(256, 110)
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(134, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 50)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Ripartizione delle Aree della Finestra Grafica:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.PictureBox4)
        Me.TabPage2.Controls.Add(Me.ValoriDefb)
        Me.TabPage2.Controls.Add(Me.t_nggvuotib)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.NumericUpDown3b)
        Me.TabPage2.Controls.Add(Me.NumericUpDown2b)
        Me.TabPage2.Controls.Add(Me.NumericUpDown1b)
        Me.TabPage2.Controls.Add(Me.PictureBox3b)
        Me.TabPage2.Controls.Add(Me.PictureBox2b)
        Me.TabPage2.Controls.Add(Me.PictureBox1b)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(500, 375)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Modalità ottimizzata per i Fondi"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(38, 339)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(345, 12)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = "NOTA:  digitare il valore 0 per far calcolare a Miroto il numero di giornate vu" & _
            "ote."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Help
        Me.PictureBox4.Location = New System.Drawing.Point(20, 337)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 62
        Me.PictureBox4.TabStop = False
        '
        'ValoriDefb
        '
        Me.ValoriDefb.Location = New System.Drawing.Point(134, 255)
        Me.ValoriDefb.Name = "ValoriDefb"
        Me.ValoriDefb.Size = New System.Drawing.Size(256, 24)
        Me.ValoriDefb.TabIndex = 10
        Me.ValoriDefb.Text = "Reimposta le Proporzioni di Default"
        Me.ValoriDefb.UseVisualStyleBackColor = True
        '
        't_nggvuotib
        '
        Me.t_nggvuotib.Location = New System.Drawing.Point(312, 313)
        Me.t_nggvuotib.Name = "t_nggvuotib"
        Me.t_nggvuotib.Size = New System.Drawing.Size(78, 20)
        Me.t_nggvuotib.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 316)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(267, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Numero di giornate vuote nella parte destra del Grafico:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(468, 225)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(468, 134)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(468, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 134)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Area del Grafico:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 225)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Area del Volume:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Area dell'Indicatore:"
        '
        'NumericUpDown3b
        '
        Me.NumericUpDown3b.DecimalPlaces = 1
        Me.NumericUpDown3b.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown3b.Location = New System.Drawing.Point(408, 223)
        Me.NumericUpDown3b.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown3b.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown3b.Name = "NumericUpDown3b"
        Me.NumericUpDown3b.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown3b.TabIndex = 9
        Me.NumericUpDown3b.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'NumericUpDown2b
        '
        Me.NumericUpDown2b.DecimalPlaces = 1
        Me.NumericUpDown2b.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown2b.Location = New System.Drawing.Point(408, 132)
        Me.NumericUpDown2b.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown2b.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown2b.Name = "NumericUpDown2b"
        Me.NumericUpDown2b.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown2b.TabIndex = 8
        Me.NumericUpDown2b.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'NumericUpDown1b
        '
        Me.NumericUpDown1b.DecimalPlaces = 1
        Me.NumericUpDown1b.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown1b.Location = New System.Drawing.Point(408, 44)
        Me.NumericUpDown1b.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.NumericUpDown1b.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown1b.Name = "NumericUpDown1b"
        Me.NumericUpDown1b.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown1b.TabIndex = 7
        Me.NumericUpDown1b.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'PictureBox3b
        '
        Me.PictureBox3b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3b.Location = New System.Drawing.Point(134, 202)
        Me.PictureBox3b.Name = "PictureBox3b"
        Me.PictureBox3b.Size = New System.Drawing.Size(256, 40)
        Me.PictureBox3b.TabIndex = 44
        Me.PictureBox3b.TabStop = False
        '
        'PictureBox2b
        '
        Me.PictureBox2b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2b.Location = New System.Drawing.Point(134, 93)
        Me.PictureBox2b.Name = "PictureBox2b"
        Me.PictureBox2b.Size = New System.Drawing.Size(256, 110)
        Me.PictureBox2b.TabIndex = 43
        Me.PictureBox2b.TabStop = False
        '
        'PictureBox1b
        '
        Me.PictureBox1b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1b.Location = New System.Drawing.Point(134, 44)
        Me.PictureBox1b.Name = "PictureBox1b"
        Me.PictureBox1b.Size = New System.Drawing.Size(256, 50)
        Me.PictureBox1b.TabIndex = 42
        Me.PictureBox1b.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(217, 13)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Ripartizione delle Aree della Finestra Grafica:"
        '
        'f_editoptgra2
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(532, 445)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editoptgra2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazione del Layout del Grafico Avanzato ..."
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_nggvuoti As System.Windows.Forms.TextBox
    Friend WithEvents t_nggvuotib As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3b As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2b As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1b As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox3b As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2b As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1b As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ValoriDef As System.Windows.Forms.Button
    Friend WithEvents l_help1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ValoriDefb As System.Windows.Forms.Button
End Class
