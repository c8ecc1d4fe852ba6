<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExplorerStyleViewer
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.l_text = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.niente = New System.Windows.Forms.Button()
        Me.tutto = New System.Windows.Forms.Button()
        Me.trovatick = New System.Windows.Forms.Button()
        Me.trovadescr = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cercatick = New System.Windows.Forms.Button()
        Me.t_tick = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.cercadescr = New System.Windows.Forms.Button()
        Me.ListaCartelle = New System.Windows.Forms.ListBox()
        Me.sfogliams = New System.Windows.Forms.Button()
        Me.t_descr = New System.Windows.Forms.TextBox()
        Me.t_pathms = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Buttonstop = New System.Windows.Forms.Button()
        Me.setwintrade = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'exitToolStripMenuItem
        '
        Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
        Me.exitToolStripMenuItem.Size = New System.Drawing.Size(102, 24)
        Me.exitToolStripMenuItem.Text = "E&xit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1357, 28)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'fileToolStripMenuItem
        '
        Me.fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.exitToolStripMenuItem})
        Me.fileToolStripMenuItem.Name = "fileToolStripMenuItem"
        Me.fileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.fileToolStripMenuItem.Text = "&File"
        '
        'l_text
        '
        Me.l_text.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.l_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_text.Location = New System.Drawing.Point(583, 632)
        Me.l_text.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text.Name = "l_text"
        Me.l_text.Size = New System.Drawing.Size(401, 32)
        Me.l_text.TabIndex = 61
        Me.l_text.Text = "Per l'Importazione di diversi Titoli in un colpo solo è possibile effettuare la s" & _
    "elezione multipla utilizzando i tasti SHIFT o CTRL sulla lista."
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Picture1.Image = My.Resources.Resources.Help
        Me.Picture1.Location = New System.Drawing.Point(559, 636)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(16, 16)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 60
        Me.Picture1.TabStop = False
        '
        'niente
        '
        Me.niente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.niente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.niente.Location = New System.Drawing.Point(1156, 635)
        Me.niente.Margin = New System.Windows.Forms.Padding(4)
        Me.niente.Name = "niente"
        Me.niente.Size = New System.Drawing.Size(133, 30)
        Me.niente.TabIndex = 14
        Me.niente.Text = "&Deseleziona Tutti"
        Me.niente.UseVisualStyleBackColor = True
        '
        'tutto
        '
        Me.tutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tutto.Location = New System.Drawing.Point(1013, 635)
        Me.tutto.Margin = New System.Windows.Forms.Padding(4)
        Me.tutto.Name = "tutto"
        Me.tutto.Size = New System.Drawing.Size(133, 30)
        Me.tutto.TabIndex = 13
        Me.tutto.Text = "&Seleziona Tutti"
        Me.tutto.UseVisualStyleBackColor = True
        '
        'trovatick
        '
        Me.trovatick.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trovatick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trovatick.Image = My.Resources.Resources.FindHS
        Me.trovatick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.trovatick.Location = New System.Drawing.Point(1171, 52)
        Me.trovatick.Margin = New System.Windows.Forms.Padding(4)
        Me.trovatick.Name = "trovatick"
        Me.trovatick.Size = New System.Drawing.Size(111, 31)
        Me.trovatick.TabIndex = 9
        Me.trovatick.Text = "Successivo"
        Me.trovatick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.trovatick.UseVisualStyleBackColor = True
        '
        'trovadescr
        '
        Me.trovadescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trovadescr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trovadescr.Image = My.Resources.Resources.FindHS
        Me.trovadescr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.trovadescr.Location = New System.Drawing.Point(769, 52)
        Me.trovadescr.Margin = New System.Windows.Forms.Padding(4)
        Me.trovadescr.Name = "trovadescr"
        Me.trovadescr.Size = New System.Drawing.Size(111, 31)
        Me.trovadescr.TabIndex = 6
        Me.trovadescr.Text = "&Successivo"
        Me.trovadescr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.trovadescr.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(901, 37)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 17)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Cerca nel Ticker del Titolo:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 132)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 17)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Cartelle dei Panieri Metastock:"
        '
        'cercatick
        '
        Me.cercatick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cercatick.Image = My.Resources.Resources.FindHS
        Me.cercatick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatick.Location = New System.Drawing.Point(1086, 52)
        Me.cercatick.Margin = New System.Windows.Forms.Padding(4)
        Me.cercatick.Name = "cercatick"
        Me.cercatick.Size = New System.Drawing.Size(77, 31)
        Me.cercatick.TabIndex = 8
        Me.cercatick.Text = "Cerca"
        Me.cercatick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatick.UseVisualStyleBackColor = True
        '
        't_tick
        '
        Me.t_tick.Location = New System.Drawing.Point(904, 56)
        Me.t_tick.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tick.Name = "t_tick"
        Me.t_tick.Size = New System.Drawing.Size(174, 22)
        Me.t_tick.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(411, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(223, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Cerca nella Descrizione del Titolo:"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Image = My.Resources.Resources.ok
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(13, 635)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(132, 30)
        Me.OK_Button.TabIndex = 10
        Me.OK_Button.Text = "&Importa"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Image = My.Resources.Resources.annulla
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(265, 635)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(132, 30)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "&Esci"
        '
        'aiuto
        '
        Me.aiuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(427, 635)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 30)
        Me.aiuto.TabIndex = 15
        Me.aiuto.Text = "&Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'cercadescr
        '
        Me.cercadescr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cercadescr.Image = My.Resources.Resources.FindHS
        Me.cercadescr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercadescr.Location = New System.Drawing.Point(684, 52)
        Me.cercadescr.Margin = New System.Windows.Forms.Padding(4)
        Me.cercadescr.Name = "cercadescr"
        Me.cercadescr.Size = New System.Drawing.Size(77, 31)
        Me.cercadescr.TabIndex = 5
        Me.cercadescr.Text = "&Cerca"
        Me.cercadescr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercadescr.UseVisualStyleBackColor = True
        '
        'ListaCartelle
        '
        Me.ListaCartelle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListaCartelle.FormattingEnabled = True
        Me.ListaCartelle.ItemHeight = 16
        Me.ListaCartelle.Location = New System.Drawing.Point(12, 152)
        Me.ListaCartelle.Name = "ListaCartelle"
        Me.ListaCartelle.Size = New System.Drawing.Size(385, 452)
        Me.ListaCartelle.TabIndex = 3
        '
        'sfogliams
        '
        Me.sfogliams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sfogliams.Image = My.Resources.Resources.openfolderHS
        Me.sfogliams.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.sfogliams.Location = New System.Drawing.Point(215, 86)
        Me.sfogliams.Margin = New System.Windows.Forms.Padding(4)
        Me.sfogliams.Name = "sfogliams"
        Me.sfogliams.Size = New System.Drawing.Size(182, 30)
        Me.sfogliams.TabIndex = 2
        Me.sfogliams.Text = "Seleziona altra cartella"
        Me.sfogliams.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sfogliams.UseVisualStyleBackColor = True
        '
        't_descr
        '
        Me.t_descr.Location = New System.Drawing.Point(414, 56)
        Me.t_descr.Margin = New System.Windows.Forms.Padding(4)
        Me.t_descr.Name = "t_descr"
        Me.t_descr.Size = New System.Drawing.Size(261, 22)
        Me.t_descr.TabIndex = 4
        '
        't_pathms
        '
        Me.t_pathms.Location = New System.Drawing.Point(12, 56)
        Me.t_pathms.Margin = New System.Windows.Forms.Padding(4)
        Me.t_pathms.Name = "t_pathms"
        Me.t_pathms.ReadOnly = True
        Me.t_pathms.Size = New System.Drawing.Size(385, 22)
        Me.t_pathms.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 37)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(270, 17)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Cartella radice della Base Dati Metastock:"
        '
        'Buttonstop
        '
        Me.Buttonstop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Buttonstop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonstop.Image = My.Resources.Resources.annulla
        Me.Buttonstop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonstop.Location = New System.Drawing.Point(169, 635)
        Me.Buttonstop.Margin = New System.Windows.Forms.Padding(4)
        Me.Buttonstop.Name = "Buttonstop"
        Me.Buttonstop.Size = New System.Drawing.Size(68, 30)
        Me.Buttonstop.TabIndex = 11
        Me.Buttonstop.Text = "Stop"
        Me.Buttonstop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonstop.UseVisualStyleBackColor = True
        Me.Buttonstop.Visible = False
        '
        'setwintrade
        '
        Me.setwintrade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.setwintrade.Image = My.Resources.Resources.openfolderHS
        Me.setwintrade.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.setwintrade.Location = New System.Drawing.Point(11, 86)
        Me.setwintrade.Margin = New System.Windows.Forms.Padding(4)
        Me.setwintrade.Name = "setwintrade"
        Me.setwintrade.Size = New System.Drawing.Size(196, 30)
        Me.setwintrade.TabIndex = 1
        Me.setwintrade.Text = "Seleziona Winborsa MDC"
        Me.setwintrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.setwintrade.UseVisualStyleBackColor = True
        '
        'ExplorerStyleViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1357, 677)
        Me.Controls.Add(Me.setwintrade)
        Me.Controls.Add(Me.Buttonstop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.l_text)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.niente)
        Me.Controls.Add(Me.tutto)
        Me.Controls.Add(Me.trovatick)
        Me.Controls.Add(Me.trovadescr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cercatick)
        Me.Controls.Add(Me.t_tick)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.cercadescr)
        Me.Controls.Add(Me.ListaCartelle)
        Me.Controls.Add(Me.sfogliams)
        Me.Controls.Add(Me.t_descr)
        Me.Controls.Add(Me.t_pathms)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ExplorerStyleViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Finestra di Selezione Titoli da File Metastock ..."
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents l_text As Label
    Friend WithEvents Picture1 As PictureBox
    Friend WithEvents niente As Button
    Friend WithEvents tutto As Button
    Friend WithEvents trovatick As Button
    Friend WithEvents trovadescr As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cercatick As Button
    Friend WithEvents t_tick As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents aiuto As Button
    Friend WithEvents cercadescr As Button
    Friend WithEvents ListaCartelle As ListBox
    Friend WithEvents sfogliams As Button
    Friend WithEvents t_descr As TextBox
    Friend WithEvents t_pathms As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Buttonstop As Button
    Friend WithEvents setwintrade As Button
End Class
