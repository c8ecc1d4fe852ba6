<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_seltms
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_seltms))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.l_text = New System.Windows.Forms.Label
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.niente = New System.Windows.Forms.Button
        Me.tutto = New System.Windows.Forms.Button
        Me.listtit = New System.Windows.Forms.ListBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(247, 554)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(275, 43)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Image = My.Resources.Resources.ok
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(6, 6)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(125, 31)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "&OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Image = My.Resources.Resources.annulla
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(143, 6)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(125, 31)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "&Annulla"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.l_text)
        Me.GroupBox1.Controls.Add(Me.Picture1)
        Me.GroupBox1.Controls.Add(Me.niente)
        Me.GroupBox1.Controls.Add(Me.tutto)
        Me.GroupBox1.Controls.Add(Me.listtit)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(515, 533)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Descrizione e Ticker dei Titoli della Cartella selezionata:"
        '
        'l_text
        '
        Me.l_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_text.Location = New System.Drawing.Point(363, 66)
        Me.l_text.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text.Name = "l_text"
        Me.l_text.Size = New System.Drawing.Size(144, 121)
        Me.l_text.TabIndex = 37
        Me.l_text.Text = "Per l'Importazione di diversi Titoli in un colpo solo è possibile effettuare la s" & _
            "elezione multipla utilizzando i tasti SHIFT o CTRL sulla lista."
        '
        'Picture1
        '
        Me.Picture1.Image = My.Resources.Resources.Help
        Me.Picture1.Location = New System.Drawing.Point(367, 43)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(16, 16)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 36
        Me.Picture1.TabStop = False
        '
        'niente
        '
        Me.niente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.niente.Location = New System.Drawing.Point(368, 426)
        Me.niente.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.niente.Name = "niente"
        Me.niente.Size = New System.Drawing.Size(133, 30)
        Me.niente.TabIndex = 2
        Me.niente.Text = "&Deseleziona Tutti"
        Me.niente.UseVisualStyleBackColor = True
        '
        'tutto
        '
        Me.tutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tutto.Location = New System.Drawing.Point(368, 390)
        Me.tutto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tutto.Name = "tutto"
        Me.tutto.Size = New System.Drawing.Size(133, 30)
        Me.tutto.TabIndex = 1
        Me.tutto.Text = "&Seleziona Tutti"
        Me.tutto.UseVisualStyleBackColor = True
        '
        'listtit
        '
        Me.listtit.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listtit.FormattingEnabled = True
        Me.listtit.ItemHeight = 15
        Me.listtit.Location = New System.Drawing.Point(13, 27)
        Me.listtit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.listtit.Name = "listtit"
        Me.listtit.ScrollAlwaysVisible = True
        Me.listtit.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listtit.Size = New System.Drawing.Size(340, 484)
        Me.listtit.TabIndex = 0
        '
        'f_seltms
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(531, 604)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_seltms"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selezione dei Titoli in formato Metastock ..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents listtit As System.Windows.Forms.ListBox
    Friend WithEvents niente As System.Windows.Forms.Button
    Friend WithEvents tutto As System.Windows.Forms.Button
    Friend WithEvents l_text As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox

End Class
