<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f_DEMA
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
    Friend WithEvents TreeNodeImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_DEMA))
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.uscita = New System.Windows.Forms.ToolStripButton
        Me.ricors = New System.Windows.Forms.ToolStripButton
        Me.calc = New System.Windows.Forms.ToolStripButton
        Me.applicaval = New System.Windows.Forms.ToolStripButton
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CopiaReport = New System.Windows.Forms.Button
        Me.listr = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.t_percliquid = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.t_superamsma = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.t_deltaperminimo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.t_percminimo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.t_trailingstop = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_stoploss = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.t_sma = New System.Windows.Forms.TextBox
        Me.t_dema = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.c_intervallo = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.c_periodo = New System.Windows.Forms.ComboBox
        Me.t_data2 = New System.Windows.Forms.DateTimePicker
        Me.t_data1 = New System.Windows.Forms.DateTimePicker
        Me.scegli = New System.Windows.Forms.Button
        Me.l_nomet = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.t_commoutperc = New System.Windows.Forms.TextBox
        Me.t_comminperc = New System.Windows.Forms.TextBox
        Me.t_capitale2 = New System.Windows.Forms.TextBox
        Me.t_commoutfisse = New System.Windows.Forms.TextBox
        Me.t_comminfisse = New System.Windows.Forms.TextBox
        Me.t_capitale = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.ToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeNodeImageList
        '
        Me.TreeNodeImageList.ImageStream = CType(resources.GetObject("TreeNodeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeNodeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeNodeImageList.Images.SetKeyName(0, "ClosedFolder")
        Me.TreeNodeImageList.Images.SetKeyName(1, "OpenFolder")
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(674, 406)
        '
        'StatusStrip
        '
        Me.StatusStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.pbar1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1092, 22)
        Me.StatusStrip.TabIndex = 6
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.AutoSize = False
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(300, 17)
        Me.ToolStripStatusLabel.Text = "Stato"
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbar1
        '
        Me.pbar1.Name = "pbar1"
        Me.pbar1.Size = New System.Drawing.Size(475, 16)
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uscita, Me.ricors, Me.calc, Me.applicaval})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1092, 27)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'uscita
        '
        Me.uscita.Image = My.Resources.Resources.chiudi
        Me.uscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.uscita.Name = "uscita"
        Me.uscita.Size = New System.Drawing.Size(69, 24)
        Me.uscita.Text = "Uscita"
        Me.uscita.ToolTipText = "Uscita e Ritorno a Miroto"
        '
        'ricors
        '
        Me.ricors.Image = My.Resources.Resources.FormulaEvaluatorHS
        Me.ricors.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ricors.Name = "ricors"
        Me.ricors.Size = New System.Drawing.Size(130, 24)
        Me.ricors.Text = "Lancia Backtest"
        Me.ricors.ToolTipText = "Lancia l'Elaborazione del Backtest"
        '
        'calc
        '
        Me.calc.Image = My.Resources.Resources.compareversionsHS
        Me.calc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.calc.Name = "calc"
        Me.calc.Size = New System.Drawing.Size(306, 24)
        Me.calc.Text = "Calcola Portafoglio con Parametri correnti"
        Me.calc.ToolTipText = "Calcola il Portafoglio con i Parametri correnti"
        '
        'applicaval
        '
        Me.applicaval.Image = My.Resources.Resources.ImportXMLHS
        Me.applicaval.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.applicaval.Name = "applicaval"
        Me.applicaval.Size = New System.Drawing.Size(174, 24)
        Me.applicaval.Text = "Salva Parametri Titolo"
        Me.applicaval.ToolTipText = "Salva i Parametri correnti sul Titolo"
        '
        'ToolStripContainer
        '
        '
        'ToolStripContainer.BottomToolStripPanel
        '
        Me.ToolStripContainer.BottomToolStripPanel.Controls.Add(Me.StatusStrip)
        '
        'ToolStripContainer.ContentPanel
        '
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox3)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.ToolStripContainer.ContentPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(1092, 648)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.Size = New System.Drawing.Size(1092, 697)
        Me.ToolStripContainer.TabIndex = 7
        Me.ToolStripContainer.Text = "ToolStripContainer1"
        '
        'ToolStripContainer.TopToolStripPanel
        '
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.ToolStrip)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CopiaReport)
        Me.GroupBox3.Controls.Add(Me.listr)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(612, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(471, 594)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report:"
        '
        'CopiaReport
        '
        Me.CopiaReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopiaReport.Location = New System.Drawing.Point(55, 549)
        Me.CopiaReport.Margin = New System.Windows.Forms.Padding(4)
        Me.CopiaReport.Name = "CopiaReport"
        Me.CopiaReport.Size = New System.Drawing.Size(369, 31)
        Me.CopiaReport.TabIndex = 21
        Me.CopiaReport.Text = "Copia il Report negli Appunti di Windows"
        Me.CopiaReport.UseVisualStyleBackColor = True
        '
        'listr
        '
        Me.listr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listr.FormattingEnabled = True
        Me.listr.ItemHeight = 17
        Me.listr.Location = New System.Drawing.Point(9, 20)
        Me.listr.Margin = New System.Windows.Forms.Padding(4)
        Me.listr.Name = "listr"
        Me.listr.Size = New System.Drawing.Size(451, 514)
        Me.listr.TabIndex = 20
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.t_percliquid)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.t_superamsma)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.t_deltaperminimo)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.t_percminimo)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.t_trailingstop)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.t_stoploss)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.t_sma)
        Me.GroupBox1.Controls.Add(Me.t_dema)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.c_intervallo)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.c_periodo)
        Me.GroupBox1.Controls.Add(Me.t_data2)
        Me.GroupBox1.Controls.Add(Me.t_data1)
        Me.GroupBox1.Controls.Add(Me.scegli)
        Me.GroupBox1.Controls.Add(Me.l_nomet)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.t_commoutperc)
        Me.GroupBox1.Controls.Add(Me.t_comminperc)
        Me.GroupBox1.Controls.Add(Me.t_capitale2)
        Me.GroupBox1.Controls.Add(Me.t_commoutfisse)
        Me.GroupBox1.Controls.Add(Me.t_comminfisse)
        Me.GroupBox1.Controls.Add(Me.t_capitale)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(595, 594)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Elaborazione:"
        '
        't_percliquid
        '
        Me.t_percliquid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_percliquid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percliquid.Location = New System.Drawing.Point(300, 438)
        Me.t_percliquid.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percliquid.MaxLength = 60
        Me.t_percliquid.Name = "t_percliquid"
        Me.t_percliquid.Size = New System.Drawing.Size(76, 23)
        Me.t_percliquid.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 442)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(221, 17)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "% Annua di Rendimento Liquidità:"
        '
        't_superamsma
        '
        Me.t_superamsma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_superamsma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_superamsma.Location = New System.Drawing.Point(300, 406)
        Me.t_superamsma.Margin = New System.Windows.Forms.Padding(4)
        Me.t_superamsma.MaxLength = 60
        Me.t_superamsma.Name = "t_superamsma"
        Me.t_superamsma.Size = New System.Drawing.Size(76, 23)
        Me.t_superamsma.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 410)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 182
        Me.Label11.Text = "% Titolo/SMA:"
        '
        't_deltaperminimo
        '
        Me.t_deltaperminimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_deltaperminimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_deltaperminimo.Location = New System.Drawing.Point(300, 374)
        Me.t_deltaperminimo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_deltaperminimo.MaxLength = 60
        Me.t_deltaperminimo.Name = "t_deltaperminimo"
        Me.t_deltaperminimo.Size = New System.Drawing.Size(76, 23)
        Me.t_deltaperminimo.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 378)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 17)
        Me.Label10.TabIndex = 180
        Me.Label10.Text = "% Delta Minimo/SMA:"
        '
        't_percminimo
        '
        Me.t_percminimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_percminimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percminimo.Location = New System.Drawing.Point(300, 342)
        Me.t_percminimo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percminimo.MaxLength = 60
        Me.t_percminimo.Name = "t_percminimo"
        Me.t_percminimo.Size = New System.Drawing.Size(76, 23)
        Me.t_percminimo.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 346)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 17)
        Me.Label9.TabIndex = 178
        Me.Label9.Text = "% dal Minimo:"
        '
        't_trailingstop
        '
        Me.t_trailingstop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_trailingstop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_trailingstop.Location = New System.Drawing.Point(300, 310)
        Me.t_trailingstop.Margin = New System.Windows.Forms.Padding(4)
        Me.t_trailingstop.MaxLength = 60
        Me.t_trailingstop.Name = "t_trailingstop"
        Me.t_trailingstop.Size = New System.Drawing.Size(76, 23)
        Me.t_trailingstop.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 314)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 17)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "% Trailing Stop:"
        '
        't_stoploss
        '
        Me.t_stoploss.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_stoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_stoploss.Location = New System.Drawing.Point(300, 278)
        Me.t_stoploss.Margin = New System.Windows.Forms.Padding(4)
        Me.t_stoploss.MaxLength = 60
        Me.t_stoploss.Name = "t_stoploss"
        Me.t_stoploss.Size = New System.Drawing.Size(76, 23)
        Me.t_stoploss.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 282)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 17)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "% Stop Loss:"
        '
        't_sma
        '
        Me.t_sma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_sma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sma.Location = New System.Drawing.Point(300, 246)
        Me.t_sma.Margin = New System.Windows.Forms.Padding(4)
        Me.t_sma.MaxLength = 60
        Me.t_sma.Name = "t_sma"
        Me.t_sma.Size = New System.Drawing.Size(76, 23)
        Me.t_sma.TabIndex = 7
        '
        't_dema
        '
        Me.t_dema.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_dema.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dema.Location = New System.Drawing.Point(300, 214)
        Me.t_dema.Margin = New System.Windows.Forms.Padding(4)
        Me.t_dema.MaxLength = 60
        Me.t_dema.Name = "t_dema"
        Me.t_dema.Size = New System.Drawing.Size(76, 23)
        Me.t_dema.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 250)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(170, 17)
        Me.Label18.TabIndex = 172
        Me.Label18.Text = "Giorni Media Mobile SMA:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 218)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(180, 17)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "Giorni Media Mobile DEMA:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 171)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 17)
        Me.Label17.TabIndex = 168
        Me.Label17.Text = "Intervallo tra i Portafogli del Test:"
        '
        'c_intervallo
        '
        Me.c_intervallo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_intervallo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_intervallo.FormattingEnabled = True
        Me.c_intervallo.Location = New System.Drawing.Point(300, 167)
        Me.c_intervallo.Margin = New System.Windows.Forms.Padding(4)
        Me.c_intervallo.MaxDropDownItems = 24
        Me.c_intervallo.MaxLength = 20
        Me.c_intervallo.Name = "c_intervallo"
        Me.c_intervallo.Size = New System.Drawing.Size(111, 25)
        Me.c_intervallo.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(219, 128)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 17)
        Me.Label16.TabIndex = 166
        Me.Label16.Text = "Data fine:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 128)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 17)
        Me.Label15.TabIndex = 165
        Me.Label15.Text = "Data inizio:"
        '
        'c_periodo
        '
        Me.c_periodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_periodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodo.FormattingEnabled = True
        Me.c_periodo.Location = New System.Drawing.Point(425, 123)
        Me.c_periodo.Margin = New System.Windows.Forms.Padding(4)
        Me.c_periodo.MaxDropDownItems = 24
        Me.c_periodo.MaxLength = 20
        Me.c_periodo.Name = "c_periodo"
        Me.c_periodo.Size = New System.Drawing.Size(153, 25)
        Me.c_periodo.TabIndex = 4
        '
        't_data2
        '
        Me.t_data2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_data2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data2.Location = New System.Drawing.Point(300, 123)
        Me.t_data2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_data2.Name = "t_data2"
        Me.t_data2.Size = New System.Drawing.Size(111, 23)
        Me.t_data2.TabIndex = 3
        '
        't_data1
        '
        Me.t_data1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_data1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data1.Location = New System.Drawing.Point(99, 123)
        Me.t_data1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_data1.Name = "t_data1"
        Me.t_data1.Size = New System.Drawing.Size(111, 23)
        Me.t_data1.TabIndex = 2
        '
        'scegli
        '
        Me.scegli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scegli.Image = My.Resources.Resources.openfolderHS
        Me.scegli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.scegli.Location = New System.Drawing.Point(425, 54)
        Me.scegli.Margin = New System.Windows.Forms.Padding(4)
        Me.scegli.Name = "scegli"
        Me.scegli.Size = New System.Drawing.Size(155, 31)
        Me.scegli.TabIndex = 1
        Me.scegli.Text = "Apri un altro &Titolo"
        Me.scegli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.scegli.UseVisualStyleBackColor = True
        '
        'l_nomet
        '
        Me.l_nomet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_nomet.Location = New System.Drawing.Point(16, 58)
        Me.l_nomet.Margin = New System.Windows.Forms.Padding(4)
        Me.l_nomet.Name = "l_nomet"
        Me.l_nomet.ReadOnly = True
        Me.l_nomet.Size = New System.Drawing.Size(395, 23)
        Me.l_nomet.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 38)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 17)
        Me.Label14.TabIndex = 160
        Me.Label14.Text = "Titolo selezionato:"
        '
        't_commoutperc
        '
        Me.t_commoutperc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_commoutperc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_commoutperc.Location = New System.Drawing.Point(413, 519)
        Me.t_commoutperc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_commoutperc.MaxLength = 60
        Me.t_commoutperc.Name = "t_commoutperc"
        Me.t_commoutperc.Size = New System.Drawing.Size(92, 23)
        Me.t_commoutperc.TabIndex = 17
        '
        't_comminperc
        '
        Me.t_comminperc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_comminperc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_comminperc.Location = New System.Drawing.Point(413, 487)
        Me.t_comminperc.Margin = New System.Windows.Forms.Padding(4)
        Me.t_comminperc.MaxLength = 60
        Me.t_comminperc.Name = "t_comminperc"
        Me.t_comminperc.Size = New System.Drawing.Size(92, 23)
        Me.t_comminperc.TabIndex = 15
        '
        't_capitale2
        '
        Me.t_capitale2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale2.Location = New System.Drawing.Point(413, 551)
        Me.t_capitale2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale2.MaxLength = 60
        Me.t_capitale2.Name = "t_capitale2"
        Me.t_capitale2.Size = New System.Drawing.Size(92, 23)
        Me.t_capitale2.TabIndex = 19
        '
        't_commoutfisse
        '
        Me.t_commoutfisse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_commoutfisse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_commoutfisse.Location = New System.Drawing.Point(180, 519)
        Me.t_commoutfisse.Margin = New System.Windows.Forms.Padding(4)
        Me.t_commoutfisse.MaxLength = 60
        Me.t_commoutfisse.Name = "t_commoutfisse"
        Me.t_commoutfisse.Size = New System.Drawing.Size(92, 23)
        Me.t_commoutfisse.TabIndex = 16
        '
        't_comminfisse
        '
        Me.t_comminfisse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.t_comminfisse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_comminfisse.Location = New System.Drawing.Point(180, 487)
        Me.t_comminfisse.Margin = New System.Windows.Forms.Padding(4)
        Me.t_comminfisse.MaxLength = 60
        Me.t_comminfisse.Name = "t_comminfisse"
        Me.t_comminfisse.Size = New System.Drawing.Size(92, 23)
        Me.t_comminfisse.TabIndex = 14
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(180, 551)
        Me.t_capitale.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale.MaxLength = 60
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.Size = New System.Drawing.Size(92, 23)
        Me.t_capitale.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(277, 523)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 17)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Commissioni % (Out):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(277, 491)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 17)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "Commissioni % (In):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(277, 555)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 17)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Capitale Finale:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 523)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 17)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Commissioni Fisse (Out):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 491)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 17)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Commissioni Fisse (In):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 555)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 17)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Capitale Iniziale (€):"
        '
        'f_DEMA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1092, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStripContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_DEMA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisi e Backtest DEMA del Titolo ..."
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents uscita As System.Windows.Forms.ToolStripButton
    Friend WithEvents ricors As System.Windows.Forms.ToolStripButton
    Friend WithEvents calc As System.Windows.Forms.ToolStripButton
    Friend WithEvents applicaval As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_commoutfisse As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_comminfisse As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_capitale As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_comminperc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_capitale2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listr As System.Windows.Forms.ListBox
    Friend WithEvents CopiaReport As System.Windows.Forms.Button
    Friend WithEvents scegli As System.Windows.Forms.Button
    Friend WithEvents l_nomet As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents t_data2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents t_data1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents c_periodo As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents c_intervallo As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents t_sma As System.Windows.Forms.TextBox
    Friend WithEvents t_dema As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t_commoutperc As System.Windows.Forms.TextBox
    Friend WithEvents t_superamsma As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents t_deltaperminimo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents t_percminimo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t_trailingstop As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_stoploss As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_percliquid As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
