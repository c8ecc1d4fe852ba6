<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_genetico
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_genetico))
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pbar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.uscita = New System.Windows.Forms.ToolStripButton()
        Me.ricors = New System.Windows.Forms.ToolStripButton()
        Me.stopelab = New System.Windows.Forms.ToolStripButton()
        Me.calc = New System.Windows.Forms.ToolStripButton()
        Me.applicaval = New System.Windows.Forms.ToolStripButton()
        Me.grigliadati = New System.Windows.Forms.ToolStripButton()
        Me.Preferenze = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.CopiaReport = New System.Windows.Forms.Button()
        Me.listr = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.t_parres5 = New System.Windows.Forms.TextBox()
        Me.t_parres4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.t_parub5 = New System.Windows.Forms.TextBox()
        Me.t_parub4 = New System.Windows.Forms.TextBox()
        Me.t_parlb5 = New System.Windows.Forms.TextBox()
        Me.t_parlb4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkFields0 = New System.Windows.Forms.CheckBox()
        Me.chkFields4 = New System.Windows.Forms.CheckBox()
        Me.t_parlb13 = New System.Windows.Forms.TextBox()
        Me.t_parlb11 = New System.Windows.Forms.TextBox()
        Me.t_capitale2 = New System.Windows.Forms.TextBox()
        Me.t_fin = New System.Windows.Forms.TextBox()
        Me.t_mutat = New System.Windows.Forms.TextBox()
        Me.t_xover = New System.Windows.Forms.TextBox()
        Me.t_gener = New System.Windows.Forms.TextBox()
        Me.t_popol = New System.Windows.Forms.TextBox()
        Me.t_parlb12 = New System.Windows.Forms.TextBox()
        Me.t_parlb10 = New System.Windows.Forms.TextBox()
        Me.t_capitale = New System.Windows.Forms.TextBox()
        Me.t_ini = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.ToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.StatusStrip.Size = New System.Drawing.Size(993, 22)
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
        Me.pbar1.Size = New System.Drawing.Size(400, 16)
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uscita, Me.ricors, Me.stopelab, Me.calc, Me.applicaval, Me.grigliadati, Me.Preferenze})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(993, 27)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'uscita
        '
        Me.uscita.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.uscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.uscita.Name = "uscita"
        Me.uscita.Size = New System.Drawing.Size(69, 24)
        Me.uscita.Text = "Uscita"
        Me.uscita.ToolTipText = "Uscita e Ritorno a Miroto"
        '
        'ricors
        '
        Me.ricors.Image = Global.BridaLor.My.Resources.Resources.RepeatHS
        Me.ricors.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ricors.Name = "ricors"
        Me.ricors.Size = New System.Drawing.Size(162, 24)
        Me.ricors.Text = "Lancia Elaborazione"
        Me.ricors.ToolTipText = "Lancia l'Elaborazione dell'Algoritmo Genetico"
        '
        'stopelab
        '
        Me.stopelab.Image = Global.BridaLor.My.Resources.Resources.NoAction
        Me.stopelab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stopelab.Name = "stopelab"
        Me.stopelab.Size = New System.Drawing.Size(99, 24)
        Me.stopelab.Text = "Interrompi"
        Me.stopelab.ToolTipText = "Interrompi l'Elaborazione"
        '
        'calc
        '
        Me.calc.Image = Global.BridaLor.My.Resources.Resources.compareversionsHS
        Me.calc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.calc.Name = "calc"
        Me.calc.Size = New System.Drawing.Size(120, 24)
        Me.calc.Text = "Calcola Valori"
        Me.calc.ToolTipText = "Calcola Fitness con i Risultati Correnti"
        '
        'applicaval
        '
        Me.applicaval.Image = Global.BridaLor.My.Resources.Resources.ImportXMLHS
        Me.applicaval.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.applicaval.Name = "applicaval"
        Me.applicaval.Size = New System.Drawing.Size(122, 24)
        Me.applicaval.Text = "Applica Valori"
        Me.applicaval.ToolTipText = "Applica i Parametri Calcolati al Titolo"
        '
        'grigliadati
        '
        Me.grigliadati.Image = Global.BridaLor.My.Resources.Resources.TableHS
        Me.grigliadati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.grigliadati.Name = "grigliadati"
        Me.grigliadati.Size = New System.Drawing.Size(128, 24)
        Me.grigliadati.Text = "Consulta Valori"
        Me.grigliadati.ToolTipText = "Consulta la Griglia delle Elaborazioni Migliori"
        '
        'Preferenze
        '
        Me.Preferenze.Image = Global.BridaLor.My.Resources.Resources.Taskp
        Me.Preferenze.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Preferenze.Name = "Preferenze"
        Me.Preferenze.Size = New System.Drawing.Size(99, 24)
        Me.Preferenze.Text = "Preferenze"
        Me.Preferenze.ToolTipText = "Apri la finestra di impostazione delle Preferenze per l'AG"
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
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox2)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.ToolStripContainer.ContentPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(993, 529)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.Size = New System.Drawing.Size(993, 578)
        Me.ToolStripContainer.TabIndex = 7
        Me.ToolStripContainer.Text = "ToolStripContainer1"
        '
        'ToolStripContainer.TopToolStripPanel
        '
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.ToolStrip)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.aiuto)
        Me.GroupBox3.Controls.Add(Me.CopiaReport)
        Me.GroupBox3.Controls.Add(Me.listr)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(512, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(471, 484)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report:"
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(393, 446)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 72
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'CopiaReport
        '
        Me.CopiaReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopiaReport.Location = New System.Drawing.Point(10, 447)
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
        Me.listr.Size = New System.Drawing.Size(451, 412)
        Me.listr.TabIndex = 20
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.t_parres5)
        Me.GroupBox2.Controls.Add(Me.t_parres4)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.t_parub5)
        Me.GroupBox2.Controls.Add(Me.t_parub4)
        Me.GroupBox2.Controls.Add(Me.t_parlb5)
        Me.GroupBox2.Controls.Add(Me.t_parlb4)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 366)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(495, 123)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parametri da Ottimizzare (Incrocio tra 2 MM):"
        '
        't_parres5
        '
        Me.t_parres5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parres5.Location = New System.Drawing.Point(372, 78)
        Me.t_parres5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parres5.MaxLength = 60
        Me.t_parres5.Name = "t_parres5"
        Me.t_parres5.Size = New System.Drawing.Size(76, 23)
        Me.t_parres5.TabIndex = 19
        '
        't_parres4
        '
        Me.t_parres4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parres4.Location = New System.Drawing.Point(372, 49)
        Me.t_parres4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parres4.MaxLength = 60
        Me.t_parres4.Name = "t_parres4"
        Me.t_parres4.Size = New System.Drawing.Size(76, 23)
        Me.t_parres4.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(368, 30)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 17)
        Me.Label13.TabIndex = 147
        Me.Label13.Text = "Risultato:"
        '
        't_parub5
        '
        Me.t_parub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub5.Location = New System.Drawing.Point(267, 78)
        Me.t_parub5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parub5.MaxLength = 60
        Me.t_parub5.Name = "t_parub5"
        Me.t_parub5.Size = New System.Drawing.Size(76, 23)
        Me.t_parub5.TabIndex = 18
        '
        't_parub4
        '
        Me.t_parub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub4.Location = New System.Drawing.Point(267, 49)
        Me.t_parub4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parub4.MaxLength = 60
        Me.t_parub4.Name = "t_parub4"
        Me.t_parub4.Size = New System.Drawing.Size(76, 23)
        Me.t_parub4.TabIndex = 15
        '
        't_parlb5
        '
        Me.t_parlb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb5.Location = New System.Drawing.Point(161, 78)
        Me.t_parlb5.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb5.MaxLength = 60
        Me.t_parlb5.Name = "t_parlb5"
        Me.t_parlb5.Size = New System.Drawing.Size(76, 23)
        Me.t_parlb5.TabIndex = 17
        '
        't_parlb4
        '
        Me.t_parlb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb4.Location = New System.Drawing.Point(161, 49)
        Me.t_parlb4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb4.MaxLength = 60
        Me.t_parlb4.Name = "t_parlb4"
        Me.t_parlb4.Size = New System.Drawing.Size(76, 23)
        Me.t_parlb4.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(263, 30)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 17)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Massimo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(157, 30)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 17)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "Minimo:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 81)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 17)
        Me.Label11.TabIndex = 140
        Me.Label11.Text = "Giorni Media Mobile 2:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 53)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 17)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "Giorni Media Mobile 1:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkFields0)
        Me.GroupBox1.Controls.Add(Me.chkFields4)
        Me.GroupBox1.Controls.Add(Me.t_parlb13)
        Me.GroupBox1.Controls.Add(Me.t_parlb11)
        Me.GroupBox1.Controls.Add(Me.t_capitale2)
        Me.GroupBox1.Controls.Add(Me.t_fin)
        Me.GroupBox1.Controls.Add(Me.t_mutat)
        Me.GroupBox1.Controls.Add(Me.t_xover)
        Me.GroupBox1.Controls.Add(Me.t_gener)
        Me.GroupBox1.Controls.Add(Me.t_popol)
        Me.GroupBox1.Controls.Add(Me.t_parlb12)
        Me.GroupBox1.Controls.Add(Me.t_parlb10)
        Me.GroupBox1.Controls.Add(Me.t_capitale)
        Me.GroupBox1.Controls.Add(Me.t_ini)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(495, 353)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Elaborazione:"
        '
        'chkFields0
        '
        Me.chkFields0.AutoSize = True
        Me.chkFields0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFields0.Location = New System.Drawing.Point(9, 314)
        Me.chkFields0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFields0.Name = "chkFields0"
        Me.chkFields0.Size = New System.Drawing.Size(222, 21)
        Me.chkFields0.TabIndex = 13
        Me.chkFields0.Text = "Operazioni sia Long che Short"
        Me.chkFields0.UseVisualStyleBackColor = True
        '
        'chkFields4
        '
        Me.chkFields4.AutoSize = True
        Me.chkFields4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFields4.Location = New System.Drawing.Point(9, 286)
        Me.chkFields4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFields4.Name = "chkFields4"
        Me.chkFields4.Size = New System.Drawing.Size(358, 21)
        Me.chkFields4.TabIndex = 12
        Me.chkFields4.Text = "Equity Line di tipo Cumulativo (anzichè Semplificata)"
        Me.chkFields4.UseVisualStyleBackColor = True
        '
        't_parlb13
        '
        Me.t_parlb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb13.Location = New System.Drawing.Point(395, 240)
        Me.t_parlb13.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb13.MaxLength = 60
        Me.t_parlb13.Name = "t_parlb13"
        Me.t_parlb13.Size = New System.Drawing.Size(92, 23)
        Me.t_parlb13.TabIndex = 11
        '
        't_parlb11
        '
        Me.t_parlb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb11.Location = New System.Drawing.Point(395, 212)
        Me.t_parlb11.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb11.MaxLength = 60
        Me.t_parlb11.Name = "t_parlb11"
        Me.t_parlb11.Size = New System.Drawing.Size(92, 23)
        Me.t_parlb11.TabIndex = 9
        '
        't_capitale2
        '
        Me.t_capitale2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale2.Location = New System.Drawing.Point(395, 183)
        Me.t_capitale2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale2.MaxLength = 60
        Me.t_capitale2.Name = "t_capitale2"
        Me.t_capitale2.Size = New System.Drawing.Size(92, 23)
        Me.t_capitale2.TabIndex = 7
        '
        't_fin
        '
        Me.t_fin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_fin.Location = New System.Drawing.Point(395, 155)
        Me.t_fin.Margin = New System.Windows.Forms.Padding(4)
        Me.t_fin.MaxLength = 60
        Me.t_fin.Name = "t_fin"
        Me.t_fin.Size = New System.Drawing.Size(92, 23)
        Me.t_fin.TabIndex = 5
        '
        't_mutat
        '
        Me.t_mutat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mutat.Location = New System.Drawing.Point(217, 110)
        Me.t_mutat.Margin = New System.Windows.Forms.Padding(4)
        Me.t_mutat.MaxLength = 60
        Me.t_mutat.Name = "t_mutat"
        Me.t_mutat.Size = New System.Drawing.Size(76, 23)
        Me.t_mutat.TabIndex = 3
        '
        't_xover
        '
        Me.t_xover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_xover.Location = New System.Drawing.Point(217, 81)
        Me.t_xover.Margin = New System.Windows.Forms.Padding(4)
        Me.t_xover.MaxLength = 60
        Me.t_xover.Name = "t_xover"
        Me.t_xover.Size = New System.Drawing.Size(76, 23)
        Me.t_xover.TabIndex = 2
        '
        't_gener
        '
        Me.t_gener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gener.Location = New System.Drawing.Point(217, 53)
        Me.t_gener.Margin = New System.Windows.Forms.Padding(4)
        Me.t_gener.MaxLength = 60
        Me.t_gener.Name = "t_gener"
        Me.t_gener.Size = New System.Drawing.Size(76, 23)
        Me.t_gener.TabIndex = 1
        '
        't_popol
        '
        Me.t_popol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_popol.Location = New System.Drawing.Point(217, 25)
        Me.t_popol.Margin = New System.Windows.Forms.Padding(4)
        Me.t_popol.MaxLength = 60
        Me.t_popol.Name = "t_popol"
        Me.t_popol.Size = New System.Drawing.Size(76, 23)
        Me.t_popol.TabIndex = 0
        '
        't_parlb12
        '
        Me.t_parlb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb12.Location = New System.Drawing.Point(161, 240)
        Me.t_parlb12.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb12.MaxLength = 60
        Me.t_parlb12.Name = "t_parlb12"
        Me.t_parlb12.Size = New System.Drawing.Size(92, 23)
        Me.t_parlb12.TabIndex = 10
        '
        't_parlb10
        '
        Me.t_parlb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb10.Location = New System.Drawing.Point(161, 212)
        Me.t_parlb10.Margin = New System.Windows.Forms.Padding(4)
        Me.t_parlb10.MaxLength = 60
        Me.t_parlb10.Name = "t_parlb10"
        Me.t_parlb10.Size = New System.Drawing.Size(92, 23)
        Me.t_parlb10.TabIndex = 8
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(161, 183)
        Me.t_capitale.Margin = New System.Windows.Forms.Padding(4)
        Me.t_capitale.MaxLength = 60
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.Size = New System.Drawing.Size(92, 23)
        Me.t_capitale.TabIndex = 6
        '
        't_ini
        '
        Me.t_ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ini.Location = New System.Drawing.Point(161, 155)
        Me.t_ini.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ini.MaxLength = 60
        Me.t_ini.Name = "t_ini"
        Me.t_ini.Size = New System.Drawing.Size(92, 23)
        Me.t_ini.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(259, 244)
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
        Me.Label6.Location = New System.Drawing.Point(259, 215)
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
        Me.Label7.Location = New System.Drawing.Point(259, 187)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 17)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Capitale Finale:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(259, 159)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 17)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Data Finale:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 244)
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
        Me.Label2.Location = New System.Drawing.Point(4, 215)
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
        Me.Label3.Location = New System.Drawing.Point(4, 187)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 17)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Capitale Iniziale (€):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 159)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Data Iniziale:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 113)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(163, 17)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "Probabilità di Mutazione:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(4, 85)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(162, 17)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "Probabilità di Crossover:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 57)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(217, 17)
        Me.Label34.TabIndex = 120
        Me.Label34.Text = "Numero Massimo di Generazioni:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 28)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(209, 17)
        Me.Label36.TabIndex = 118
        Me.Label36.Text = "Numero Individui (Popolazione):"
        '
        'f_genetico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStripContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_genetico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Algoritmo Genetico per l'Ottimizzazione dei Parametri dei Trading Systems del Tit" & _
    "olo ..."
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
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
    Friend WithEvents stopelab As System.Windows.Forms.ToolStripButton
    Friend WithEvents calc As System.Windows.Forms.ToolStripButton
    Friend WithEvents applicaval As System.Windows.Forms.ToolStripButton
    Friend WithEvents grigliadati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents t_mutat As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents t_xover As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents t_gener As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents t_popol As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_parlb12 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_parlb10 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_capitale As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_ini As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_parlb13 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_parlb11 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_capitale2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_fin As System.Windows.Forms.TextBox
    Friend WithEvents chkFields4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFields0 As System.Windows.Forms.CheckBox
    Friend WithEvents t_parres5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parres4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t_parub5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parub4 As System.Windows.Forms.TextBox
    Friend WithEvents t_parlb5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parlb4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listr As System.Windows.Forms.ListBox
    Friend WithEvents CopiaReport As System.Windows.Forms.Button
    Friend WithEvents Preferenze As System.Windows.Forms.ToolStripButton
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
