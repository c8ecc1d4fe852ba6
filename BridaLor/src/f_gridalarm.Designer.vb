<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_gridalarm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_gridalarm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.chiudi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.rileggi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.elimina = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ComboFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DockWindow = New System.Windows.Forms.ToolStripButton()
        Me.UnDockWindow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Grafico = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.aiuto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chiudi, Me.ToolStripSeparator1, Me.rileggi, Me.ToolStripSeparator2, Me.elimina, Me.ToolStripSeparator3, Me.ToolStripLabel2, Me.ComboFiltro, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.DockWindow, Me.UnDockWindow, Me.ToolStripSeparator6, Me.aiuto})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1247, 28)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'chiudi
        '
        Me.chiudi.Image = My.Resources.Resources.UscitaX
        Me.chiudi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chiudi.Name = "chiudi"
        Me.chiudi.Size = New System.Drawing.Size(71, 25)
        Me.chiudi.Text = "Chiudi"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'rileggi
        '
        Me.rileggi.Image = My.Resources.Resources.RepeatHS
        Me.rileggi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.rileggi.Name = "rileggi"
        Me.rileggi.Size = New System.Drawing.Size(76, 25)
        Me.rileggi.Text = "Rileggi"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'elimina
        '
        Me.elimina.Image = My.Resources.Resources.Delete
        Me.elimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(234, 25)
        Me.elimina.Text = "Elimina tutti gli Allarmi scattati"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(77, 25)
        Me.ToolStripLabel2.Text = "Visualizza:"
        '
        'ComboFiltro
        '
        Me.ComboFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFiltro.Items.AddRange(New Object() {"Tutti", "Portafoglio Corrente", "Scattati Oggi", "Stop Loss", "Take Profit", "Perforazione TL Rialzo", "Perforazione TL Ribasso", "TS Acquisto", "TS Vendita", "Trailing Stop Loss"})
        Me.ComboFiltro.MaxDropDownItems = 12
        Me.ComboFiltro.Name = "ComboFiltro"
        Me.ComboFiltro.Size = New System.Drawing.Size(144, 28)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Image = My.Resources.Resources.Help
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(355, 25)
        Me.ToolStripLabel1.Text = "Cliccare sulle Intestazioni di Colonna per Ordinare"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 28)
        '
        'DockWindow
        '
        Me.DockWindow.CheckOnClick = True
        Me.DockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DockWindow.Image = My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(23, 25)
        Me.DockWindow.Text = "DockWindow"
        Me.DockWindow.ToolTipText = "Aggancia la Finestra corrente nel Desktop di Miroto"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.CheckOnClick = True
        Me.UnDockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UnDockWindow.Image = My.Resources.Resources.WindowsHS
        Me.UnDockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(23, 25)
        Me.UnDockWindow.Text = "DockWindow"
        Me.UnDockWindow.ToolTipText = "Sgancia la Finestra corrente nel Desktop di Miroto"
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DataGridView1)
        Me.ToolStripContainer1.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1247, 638)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1247, 666)
        Me.ToolStripContainer1.TabIndex = 2
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grafico})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1247, 638)
        Me.DataGridView1.TabIndex = 1
        '
        'Grafico
        '
        Me.Grafico.HeaderText = "Graf."
        Me.Grafico.Image = My.Resources.Resources.GraficoJC1
        Me.Grafico.Name = "Grafico"
        Me.Grafico.ReadOnly = True
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 28)
        '
        'aiuto
        '
        Me.aiuto.CheckOnClick = True
        Me.aiuto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(23, 25)
        Me.aiuto.ToolTipText = "Apri la Guida in Linea di Miroto"
        '
        'f_gridalarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 666)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "f_gridalarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Griglia di tutti gli Allarmi scattati ..."
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents chiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents rileggi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents elimina As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grafico As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents UnDockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents aiuto As System.Windows.Forms.ToolStripButton
End Class
