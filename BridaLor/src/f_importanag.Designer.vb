<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_importanag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_importanag))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.r_importamiroto = New System.Windows.Forms.RadioButton()
        Me.r_importafida = New System.Windows.Forms.RadioButton()
        Me.importanagrafica = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.aiuto)
        Me.GroupBox1.Controls.Add(Me.r_importamiroto)
        Me.GroupBox1.Controls.Add(Me.r_importafida)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(597, 185)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Tipologia/Fonte dell'Anagrafica da importare:"
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(496, 38)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 2
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = true
        '
        'r_importamiroto
        '
        Me.r_importamiroto.AutoSize = true
        Me.r_importamiroto.Checked = true
        Me.r_importamiroto.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.r_importamiroto.Location = New System.Drawing.Point(84, 45)
        Me.r_importamiroto.Margin = New System.Windows.Forms.Padding(4)
        Me.r_importamiroto.Name = "r_importamiroto"
        Me.r_importamiroto.Size = New System.Drawing.Size(325, 21)
        Me.r_importamiroto.TabIndex = 0
        Me.r_importamiroto.TabStop = true
        Me.r_importamiroto.Text = "File di Anagrafica Miroto Data Client (CSV)"
        Me.r_importamiroto.UseVisualStyleBackColor = true
        '
        'r_importafida
        '
        Me.r_importafida.AutoSize = true
        Me.r_importafida.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.r_importafida.Location = New System.Drawing.Point(84, 90)
        Me.r_importafida.Margin = New System.Windows.Forms.Padding(4)
        Me.r_importafida.Name = "r_importafida"
        Me.r_importafida.Size = New System.Drawing.Size(213, 21)
        Me.r_importafida.TabIndex = 1
        Me.r_importafida.Text = "File di Anagrafica FIDA (TXT)"
        Me.r_importafida.UseVisualStyleBackColor = true
        '
        'importanagrafica
        '
        Me.importanagrafica.Image = My.Resources.Resources.MoveToFolderHS
        Me.importanagrafica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.importanagrafica.Location = New System.Drawing.Point(125, 216)
        Me.importanagrafica.Margin = New System.Windows.Forms.Padding(4)
        Me.importanagrafica.Name = "importanagrafica"
        Me.importanagrafica.Size = New System.Drawing.Size(365, 31)
        Me.importanagrafica.TabIndex = 0
        Me.importanagrafica.Text = "&Importa l'Anagrafica Titoli"
        Me.importanagrafica.UseVisualStyleBackColor = true
        '
        'f_importanag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 260)
        Me.Controls.Add(Me.importanagrafica)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "f_importanag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importazione File di Anagrafica Titoli ..."
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents importanagrafica As System.Windows.Forms.Button
    Friend WithEvents r_importafida As System.Windows.Forms.RadioButton
    Friend WithEvents r_importamiroto As System.Windows.Forms.RadioButton
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
