<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_scan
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_scan))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UnDockWindow = New System.Windows.Forms.Button()
        Me.DockWindow = New System.Windows.Forms.Button()
        Me.refreshlab = New System.Windows.Forms.Button()
        Me.stopagg = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.aggiorna = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.check1 = New System.Windows.Forms.CheckBox()
        Me.t_dt1 = New System.Windows.Forms.DateTimePicker()
        Me.framet = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.combo2 = New System.Windows.Forms.ComboBox()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Grafico = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.t_ngg = New System.Windows.Forms.TextBox()
        Me.l_ngg = New System.Windows.Forms.Label()
        Me.l_titoli = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combo1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SelezionaT5 = New System.Windows.Forms.Button()
        Me.SelezionaT4 = New System.Windows.Forms.Button()
        Me.SelezionaT3 = New System.Windows.Forms.Button()
        Me.SelezionaT2 = New System.Windows.Forms.Button()
        Me.SelezionaT1 = New System.Windows.Forms.Button()
        Me.list1 = New System.Windows.Forms.ListBox()
        Me.svuota = New System.Windows.Forms.Button()
        Me.elimina = New System.Windows.Forms.Button()
        Me.aggiungi = New System.Windows.Forms.Button()
        Me.salva = New System.Windows.Forms.Button()
        Me.carica = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.framet.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.framet, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 202.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1247, 685)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.UnDockWindow)
        Me.GroupBox1.Controls.Add(Me.DockWindow)
        Me.GroupBox1.Controls.Add(Me.refreshlab)
        Me.GroupBox1.Controls.Add(Me.stopagg)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.aggiorna)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.check1)
        Me.GroupBox1.Controls.Add(Me.t_dt1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(291, 194)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scansione Titoli:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 165)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 17)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Aggancia/sgancia finestra:"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnDockWindow.Image = My.Resources.Resources.WindowsHS
        Me.UnDockWindow.Location = New System.Drawing.Point(240, 158)
        Me.UnDockWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(33, 31)
        Me.UnDockWindow.TabIndex = 34
        Me.UnDockWindow.UseVisualStyleBackColor = True
        '
        'DockWindow
        '
        Me.DockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockWindow.Image = My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.Location = New System.Drawing.Point(201, 158)
        Me.DockWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(33, 31)
        Me.DockWindow.TabIndex = 33
        Me.DockWindow.UseVisualStyleBackColor = True
        '
        'refreshlab
        '
        Me.refreshlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refreshlab.Image = My.Resources.Resources.RepeatHS
        Me.refreshlab.Location = New System.Drawing.Point(240, 123)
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
        Me.stopagg.Location = New System.Drawing.Point(240, 124)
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
        Me.Label2.Location = New System.Drawing.Point(12, 130)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 17)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Riesegui scansione ciclicamente:"
        '
        'aggiorna
        '
        Me.aggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiorna.Image = My.Resources.Resources.Fulmine
        Me.aggiorna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiorna.Location = New System.Drawing.Point(15, 86)
        Me.aggiorna.Margin = New System.Windows.Forms.Padding(4)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Size = New System.Drawing.Size(258, 31)
        Me.aggiorna.TabIndex = 2
        Me.aggiorna.Text = "Lancia la &Scansione Titoli"
        Me.aggiorna.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Data di riferimento:"
        '
        'check1
        '
        Me.check1.AutoSize = True
        Me.check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check1.Location = New System.Drawing.Point(15, 56)
        Me.check1.Margin = New System.Windows.Forms.Padding(4)
        Me.check1.Name = "check1"
        Me.check1.Size = New System.Drawing.Size(261, 21)
        Me.check1.TabIndex = 1
        Me.check1.Text = "Applica i Filtri correnti alla Scansione"
        Me.check1.UseVisualStyleBackColor = True
        '
        't_dt1
        '
        Me.t_dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_dt1.Location = New System.Drawing.Point(158, 19)
        Me.t_dt1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_dt1.Name = "t_dt1"
        Me.t_dt1.Size = New System.Drawing.Size(115, 23)
        Me.t_dt1.TabIndex = 0
        '
        'framet
        '
        Me.framet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.framet, 2)
        Me.framet.Controls.Add(Me.Label6)
        Me.framet.Controls.Add(Me.combo2)
        Me.framet.Controls.Add(Me.aiuto)
        Me.framet.Controls.Add(Me.DataGridView1)
        Me.framet.Controls.Add(Me.Label4)
        Me.framet.Controls.Add(Me.t_ngg)
        Me.framet.Controls.Add(Me.l_ngg)
        Me.framet.Controls.Add(Me.l_titoli)
        Me.framet.Controls.Add(Me.Label3)
        Me.framet.Controls.Add(Me.combo1)
        Me.framet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framet.Location = New System.Drawing.Point(4, 206)
        Me.framet.Margin = New System.Windows.Forms.Padding(4)
        Me.framet.Name = "framet"
        Me.framet.Padding = New System.Windows.Forms.Padding(4)
        Me.framet.Size = New System.Drawing.Size(1239, 475)
        Me.framet.TabIndex = 2
        Me.framet.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(461, 18)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 17)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Time Frame:"
        '
        'combo2
        '
        Me.combo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.FormattingEnabled = True
        Me.combo2.Location = New System.Drawing.Point(555, 15)
        Me.combo2.Margin = New System.Windows.Forms.Padding(4)
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(127, 25)
        Me.combo2.TabIndex = 0
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(359, 10)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(78, 32)
        Me.aiuto.TabIndex = 75
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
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
        Me.DataGridView1.Location = New System.Drawing.Point(4, 43)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1227, 424)
        Me.DataGridView1.TabIndex = 4
        '
        'Grafico
        '
        Me.Grafico.HeaderText = "Graf."
        Me.Grafico.Image = My.Resources.Resources.GraficoJC1
        Me.Grafico.Name = "Grafico"
        Me.Grafico.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(287, 158)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(664, 230)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Elaborazione della Griglia in corso ..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_ngg
        '
        Me.t_ngg.Location = New System.Drawing.Point(1164, 15)
        Me.t_ngg.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ngg.Name = "t_ngg"
        Me.t_ngg.Size = New System.Drawing.Size(61, 23)
        Me.t_ngg.TabIndex = 2
        '
        'l_ngg
        '
        Me.l_ngg.AutoSize = True
        Me.l_ngg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ngg.Location = New System.Drawing.Point(1006, 18)
        Me.l_ngg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_ngg.Name = "l_ngg"
        Me.l_ngg.Size = New System.Drawing.Size(148, 17)
        Me.l_ngg.TabIndex = 11
        Me.l_ngg.Text = "Numero T.Frame Diff.:"
        '
        'l_titoli
        '
        Me.l_titoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titoli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.l_titoli.Location = New System.Drawing.Point(27, 18)
        Me.l_titoli.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_titoli.Name = "l_titoli"
        Me.l_titoli.Size = New System.Drawing.Size(321, 22)
        Me.l_titoli.TabIndex = 10
        Me.l_titoli.Text = "Lista dei Titoli selezionati:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(705, 18)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Indicatore:"
        '
        'combo1
        '
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(787, 15)
        Me.combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(200, 25)
        Me.combo1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.SelezionaT5)
        Me.GroupBox2.Controls.Add(Me.SelezionaT4)
        Me.GroupBox2.Controls.Add(Me.SelezionaT3)
        Me.GroupBox2.Controls.Add(Me.SelezionaT2)
        Me.GroupBox2.Controls.Add(Me.SelezionaT1)
        Me.GroupBox2.Controls.Add(Me.list1)
        Me.GroupBox2.Controls.Add(Me.svuota)
        Me.GroupBox2.Controls.Add(Me.elimina)
        Me.GroupBox2.Controls.Add(Me.aggiungi)
        Me.GroupBox2.Controls.Add(Me.salva)
        Me.GroupBox2.Controls.Add(Me.carica)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(303, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(940, 194)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Impostazione Filtri predefiniti e Regole di Selezione dei Titoli:"
        '
        'SelezionaT5
        '
        Me.SelezionaT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaT5.Image = My.Resources.Resources.Fulmine
        Me.SelezionaT5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaT5.Location = New System.Drawing.Point(16, 149)
        Me.SelezionaT5.Margin = New System.Windows.Forms.Padding(4)
        Me.SelezionaT5.Name = "SelezionaT5"
        Me.SelezionaT5.Size = New System.Drawing.Size(365, 30)
        Me.SelezionaT5.TabIndex = 4
        Me.SelezionaT5.Text = "Titoli con Candela Doji su grafico HeikinAshi"
        Me.SelezionaT5.UseVisualStyleBackColor = True
        '
        'SelezionaT4
        '
        Me.SelezionaT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaT4.Image = My.Resources.Resources.Fulmine
        Me.SelezionaT4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaT4.Location = New System.Drawing.Point(16, 117)
        Me.SelezionaT4.Margin = New System.Windows.Forms.Padding(4)
        Me.SelezionaT4.Name = "SelezionaT4"
        Me.SelezionaT4.Size = New System.Drawing.Size(365, 30)
        Me.SelezionaT4.TabIndex = 3
        Me.SelezionaT4.Text = "Titoli con candela Hammer su grafico CandleStick"
        Me.SelezionaT4.UseVisualStyleBackColor = True
        '
        'SelezionaT3
        '
        Me.SelezionaT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaT3.Image = My.Resources.Resources.Fulmine
        Me.SelezionaT3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaT3.Location = New System.Drawing.Point(16, 85)
        Me.SelezionaT3.Margin = New System.Windows.Forms.Padding(4)
        Me.SelezionaT3.Name = "SelezionaT3"
        Me.SelezionaT3.Size = New System.Drawing.Size(365, 30)
        Me.SelezionaT3.TabIndex = 2
        Me.SelezionaT3.Text = "Titoli con Indicatore in Ipervenduto (poss. rimbalzo)"
        Me.SelezionaT3.UseVisualStyleBackColor = True
        '
        'SelezionaT2
        '
        Me.SelezionaT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaT2.Image = My.Resources.Resources.Fulmine
        Me.SelezionaT2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaT2.Location = New System.Drawing.Point(16, 53)
        Me.SelezionaT2.Margin = New System.Windows.Forms.Padding(4)
        Me.SelezionaT2.Name = "SelezionaT2"
        Me.SelezionaT2.Size = New System.Drawing.Size(365, 30)
        Me.SelezionaT2.TabIndex = 1
        Me.SelezionaT2.Text = "Titoli con Indicatore in Ipercomprato (poss. storno)"
        Me.SelezionaT2.UseVisualStyleBackColor = True
        '
        'SelezionaT1
        '
        Me.SelezionaT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaT1.Image = My.Resources.Resources.Fulmine
        Me.SelezionaT1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaT1.Location = New System.Drawing.Point(16, 21)
        Me.SelezionaT1.Margin = New System.Windows.Forms.Padding(4)
        Me.SelezionaT1.Name = "SelezionaT1"
        Me.SelezionaT1.Size = New System.Drawing.Size(365, 30)
        Me.SelezionaT1.TabIndex = 0
        Me.SelezionaT1.Text = "Titoli con la migliore progressione a 5 gg"
        Me.SelezionaT1.UseVisualStyleBackColor = True
        '
        'list1
        '
        Me.list1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list1.FormattingEnabled = True
        Me.list1.ItemHeight = 17
        Me.list1.Location = New System.Drawing.Point(545, 16)
        Me.list1.Margin = New System.Windows.Forms.Padding(4)
        Me.list1.Name = "list1"
        Me.list1.Size = New System.Drawing.Size(382, 174)
        Me.list1.TabIndex = 10
        '
        'svuota
        '
        Me.svuota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.svuota.Location = New System.Drawing.Point(404, 85)
        Me.svuota.Margin = New System.Windows.Forms.Padding(4)
        Me.svuota.Name = "svuota"
        Me.svuota.Size = New System.Drawing.Size(133, 30)
        Me.svuota.TabIndex = 7
        Me.svuota.Text = "Svuota Lista"
        Me.svuota.UseVisualStyleBackColor = True
        '
        'elimina
        '
        Me.elimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elimina.Location = New System.Drawing.Point(404, 53)
        Me.elimina.Margin = New System.Windows.Forms.Padding(4)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(133, 30)
        Me.elimina.TabIndex = 6
        Me.elimina.Text = "Elimina Regola"
        Me.elimina.UseVisualStyleBackColor = True
        '
        'aggiungi
        '
        Me.aggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiungi.Location = New System.Drawing.Point(404, 21)
        Me.aggiungi.Margin = New System.Windows.Forms.Padding(4)
        Me.aggiungi.Name = "aggiungi"
        Me.aggiungi.Size = New System.Drawing.Size(133, 30)
        Me.aggiungi.TabIndex = 5
        Me.aggiungi.Text = "Aggiungi Regola"
        Me.aggiungi.UseVisualStyleBackColor = True
        '
        'salva
        '
        Me.salva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salva.Location = New System.Drawing.Point(404, 149)
        Me.salva.Margin = New System.Windows.Forms.Padding(4)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(133, 30)
        Me.salva.TabIndex = 9
        Me.salva.Text = "Salva su Modello"
        Me.salva.UseVisualStyleBackColor = True
        '
        'carica
        '
        Me.carica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.carica.Location = New System.Drawing.Point(404, 117)
        Me.carica.Margin = New System.Windows.Forms.Padding(4)
        Me.carica.Name = "carica"
        Me.carica.Size = New System.Drawing.Size(133, 30)
        Me.carica.TabIndex = 8
        Me.carica.Text = "Carica da Modello"
        Me.carica.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Interval = 60000
        '
        'f_scan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 685)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "f_scan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scansione Avanzata dei Titoli per il Trading ..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.framet.ResumeLayout(False)
        Me.framet.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents check1 As System.Windows.Forms.CheckBox
    Friend WithEvents t_dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents framet As System.Windows.Forms.GroupBox
    Friend WithEvents combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aggiorna As Button
    Friend WithEvents refreshlab As Button
    Friend WithEvents list1 As System.Windows.Forms.ListBox
    Friend WithEvents svuota As Button
    Friend WithEvents elimina As Button
    Friend WithEvents aggiungi As Button
    Friend WithEvents salva As Button
    Friend WithEvents carica As Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents timer1 As Timer
    Friend WithEvents stopagg As Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents l_titoli As Label
    Friend WithEvents t_ngg As TextBox
    Friend WithEvents l_ngg As Label
    Friend WithEvents Grafico As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents SelezionaT1 As Button
    Friend WithEvents SelezionaT3 As Button
    Friend WithEvents SelezionaT2 As Button
    Friend WithEvents SelezionaT5 As Button
    Friend WithEvents SelezionaT4 As Button
    Friend WithEvents UnDockWindow As Button
    Friend WithEvents DockWindow As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents aiuto As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents combo2 As ComboBox
End Class
