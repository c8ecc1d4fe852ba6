<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_anap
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_anap))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.l_titoli = New System.Windows.Forms.GroupBox()
        Me.UnDockWindow = New System.Windows.Forms.Button()
        Me.DockWindow = New System.Windows.Forms.Button()
        Me.t_percann = New System.Windows.Forms.TextBox()
        Me.t_perctot = New System.Windows.Forms.TextBox()
        Me.t_capitale = New System.Windows.Forms.TextBox()
        Me.t_margine = New System.Windows.Forms.TextBox()
        Me.t_quote = New System.Windows.Forms.TextBox()
        Me.t_importo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Grafico = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.scegli = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t_dt1 = New System.Windows.Forms.DateTimePicker()
        Me.l_nomep = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.refreshlab = New System.Windows.Forms.Button()
        Me.stopagg = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.aggiorna = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.l_titoli.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.l_titoli, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1321, 549)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'l_titoli
        '
        Me.l_titoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.l_titoli, 2)
        Me.l_titoli.Controls.Add(Me.UnDockWindow)
        Me.l_titoli.Controls.Add(Me.DockWindow)
        Me.l_titoli.Controls.Add(Me.t_percann)
        Me.l_titoli.Controls.Add(Me.t_perctot)
        Me.l_titoli.Controls.Add(Me.t_capitale)
        Me.l_titoli.Controls.Add(Me.t_margine)
        Me.l_titoli.Controls.Add(Me.t_quote)
        Me.l_titoli.Controls.Add(Me.t_importo)
        Me.l_titoli.Controls.Add(Me.Label1)
        Me.l_titoli.Controls.Add(Me.DataGridView1)
        Me.l_titoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titoli.Location = New System.Drawing.Point(4, 78)
        Me.l_titoli.Margin = New System.Windows.Forms.Padding(4)
        Me.l_titoli.Name = "l_titoli"
        Me.l_titoli.Padding = New System.Windows.Forms.Padding(4)
        Me.l_titoli.Size = New System.Drawing.Size(1313, 467)
        Me.l_titoli.TabIndex = 6
        Me.l_titoli.TabStop = False
        '
        'UnDockWindow
        '
        Me.UnDockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnDockWindow.Image = My.Resources.Resources.WindowsHS
        Me.UnDockWindow.Location = New System.Drawing.Point(61, 436)
        Me.UnDockWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(33, 31)
        Me.UnDockWindow.TabIndex = 7
        Me.UnDockWindow.UseVisualStyleBackColor = True
        '
        'DockWindow
        '
        Me.DockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockWindow.Image = My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.Location = New System.Drawing.Point(23, 436)
        Me.DockWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(33, 31)
        Me.DockWindow.TabIndex = 6
        Me.DockWindow.UseVisualStyleBackColor = True
        '
        't_percann
        '
        Me.t_percann.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percann.Location = New System.Drawing.Point(1172, 436)
        Me.t_percann.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percann.Name = "t_percann"
        Me.t_percann.ReadOnly = True
        Me.t_percann.Size = New System.Drawing.Size(105, 23)
        Me.t_percann.TabIndex = 43
        Me.t_percann.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_perctot
        '
        Me.t_perctot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_perctot.Location = New System.Drawing.Point(1064, 436)
        Me.t_perctot.Margin = New System.Windows.Forms.Padding(4)
        Me.t_perctot.Name = "t_perctot"
        Me.t_perctot.ReadOnly = True
        Me.t_perctot.Size = New System.Drawing.Size(105, 23)
        Me.t_perctot.TabIndex = 42
        Me.t_perctot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(945, 436)
        Me.t_capitale.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.ReadOnly = True
        Me.t_capitale.Size = New System.Drawing.Size(116, 23)
        Me.t_capitale.TabIndex = 41
        Me.t_capitale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_margine
        '
        Me.t_margine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_margine.Location = New System.Drawing.Point(840, 436)
        Me.t_margine.Margin = New System.Windows.Forms.Padding(4)
        Me.t_margine.Name = "t_margine"
        Me.t_margine.ReadOnly = True
        Me.t_margine.Size = New System.Drawing.Size(103, 23)
        Me.t_margine.TabIndex = 40
        Me.t_margine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_quote
        '
        Me.t_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_quote.Location = New System.Drawing.Point(732, 436)
        Me.t_quote.Margin = New System.Windows.Forms.Padding(4)
        Me.t_quote.Name = "t_quote"
        Me.t_quote.ReadOnly = True
        Me.t_quote.Size = New System.Drawing.Size(105, 23)
        Me.t_quote.TabIndex = 39
        Me.t_quote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_importo
        '
        Me.t_importo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_importo.Location = New System.Drawing.Point(609, 436)
        Me.t_importo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_importo.Name = "t_importo"
        Me.t_importo.ReadOnly = True
        Me.t_importo.Size = New System.Drawing.Size(120, 23)
        Me.t_importo.TabIndex = 38
        Me.t_importo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(433, 439)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 17)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "VALORI TOTALI:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grafico})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 18)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1295, 409)
        Me.DataGridView1.TabIndex = 5
        '
        'Grafico
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.NullValue = CType(resources.GetObject("DataGridViewCellStyle1.NullValue"), Object)
        Me.Grafico.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grafico.HeaderText = "Graf."
        Me.Grafico.Image = My.Resources.Resources.GraficoJC1
        Me.Grafico.Name = "Grafico"
        Me.Grafico.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.aiuto)
        Me.GroupBox1.Controls.Add(Me.scegli)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.t_dt1)
        Me.GroupBox1.Controls.Add(Me.l_nomep)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.refreshlab)
        Me.GroupBox1.Controls.Add(Me.stopagg)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.aggiorna)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1313, 66)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati Portafoglio da analizzare:"
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(1212, 25)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(78, 32)
        Me.aiuto.TabIndex = 76
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'scegli
        '
        Me.scegli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scegli.Image = My.Resources.Resources.TableHS
        Me.scegli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.scegli.Location = New System.Drawing.Point(499, 26)
        Me.scegli.Margin = New System.Windows.Forms.Padding(4)
        Me.scegli.Name = "scegli"
        Me.scegli.Size = New System.Drawing.Size(189, 31)
        Me.scegli.TabIndex = 0
        Me.scegli.Text = "Apri un altro &Portafoglio"
        Me.scegli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.scegli.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(712, 33)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 17)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Data di riferimento:"
        '
        't_dt1
        '
        Me.t_dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_dt1.Location = New System.Drawing.Point(841, 28)
        Me.t_dt1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_dt1.Name = "t_dt1"
        Me.t_dt1.Size = New System.Drawing.Size(112, 23)
        Me.t_dt1.TabIndex = 1
        '
        'l_nomep
        '
        Me.l_nomep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_nomep.Location = New System.Drawing.Point(107, 30)
        Me.l_nomep.Margin = New System.Windows.Forms.Padding(4)
        Me.l_nomep.Name = "l_nomep"
        Me.l_nomep.ReadOnly = True
        Me.l_nomep.Size = New System.Drawing.Size(367, 23)
        Me.l_nomep.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 33)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Portafoglio:"
        '
        'refreshlab
        '
        Me.refreshlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refreshlab.Image = My.Resources.Resources.RepeatHS
        Me.refreshlab.Location = New System.Drawing.Point(1160, 26)
        Me.refreshlab.Margin = New System.Windows.Forms.Padding(4)
        Me.refreshlab.Name = "refreshlab"
        Me.refreshlab.Size = New System.Drawing.Size(33, 31)
        Me.refreshlab.TabIndex = 3
        Me.refreshlab.UseVisualStyleBackColor = True
        '
        'stopagg
        '
        Me.stopagg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stopagg.Image = My.Resources.Resources.annulla
        Me.stopagg.Location = New System.Drawing.Point(1160, 26)
        Me.stopagg.Margin = New System.Windows.Forms.Padding(4)
        Me.stopagg.Name = "stopagg"
        Me.stopagg.Size = New System.Drawing.Size(33, 31)
        Me.stopagg.TabIndex = 4
        Me.stopagg.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1092, 32)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Aggiorna:"
        '
        'aggiorna
        '
        Me.aggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiorna.Image = My.Resources.Resources.TableHS
        Me.aggiorna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiorna.Location = New System.Drawing.Point(979, 26)
        Me.aggiorna.Margin = New System.Windows.Forms.Padding(4)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Size = New System.Drawing.Size(99, 31)
        Me.aggiorna.TabIndex = 2
        Me.aggiorna.Text = "&Elabora"
        Me.aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aggiorna.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Interval = 60000
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 74)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(145, 19)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(87, 23)
        Me.DateTimePicker1.TabIndex = 5
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(20, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(261, 21)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Applica i Filtri correnti alla Scansione"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Data di riferimento:"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.Fulmine
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(20, 78)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 25)
        Me.Button3.TabIndex = 30
        Me.Button3.Text = "Esegui la &Scansione"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Aggiorna:"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.annulla
        Me.Button2.Location = New System.Drawing.Point(210, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 33
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.RepeatHS
        Me.Button1.Location = New System.Drawing.Point(210, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 31
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(244, 114)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Scansione Titoli:"
        '
        'f_anap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1321, 549)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "f_anap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisi dei Rendimenti dei Titoli del Portafoglio Corrente ..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.l_titoli.ResumeLayout(False)
        Me.l_titoli.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents l_titoli As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents refreshlab As System.Windows.Forms.Button
    Friend WithEvents stopagg As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents aggiorna As System.Windows.Forms.Button
    Friend WithEvents l_nomep As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents scegli As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grafico As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents t_importo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_quote As System.Windows.Forms.TextBox
    Friend WithEvents t_percann As System.Windows.Forms.TextBox
    Friend WithEvents t_perctot As System.Windows.Forms.TextBox
    Friend WithEvents t_capitale As System.Windows.Forms.TextBox
    Friend WithEvents t_margine As System.Windows.Forms.TextBox
    Friend WithEvents DockWindow As System.Windows.Forms.Button
    Friend WithEvents UnDockWindow As System.Windows.Forms.Button
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
