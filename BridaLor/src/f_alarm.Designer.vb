<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_alarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_alarm))
        Me.msgtext = New System.Windows.Forms.Label
        Me.apri = New System.Windows.Forms.Button
        Me.cmdChiudi = New System.Windows.Forms.Button
        Me.tutti = New System.Windows.Forms.Button
        Me.t_rntitall = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'msgtext
        '
        Me.msgtext.BackColor = System.Drawing.SystemColors.Window
        Me.msgtext.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.msgtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msgtext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.msgtext.Location = New System.Drawing.Point(7, 6)
        Me.msgtext.Name = "msgtext"
        Me.msgtext.Size = New System.Drawing.Size(339, 56)
        Me.msgtext.TabIndex = 6
        '
        'apri
        '
        Me.apri.Image = Global.BridaLor.My.Resources.Resources.GraficoJC1
        Me.apri.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.apri.Location = New System.Drawing.Point(360, 22)
        Me.apri.Name = "apri"
        Me.apri.Size = New System.Drawing.Size(66, 27)
        Me.apri.TabIndex = 0
        Me.apri.Text = "&Grafico"
        Me.apri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdChiudi
        '
        Me.cmdChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdChiudi.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.cmdChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChiudi.Location = New System.Drawing.Point(432, 22)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(61, 27)
        Me.cmdChiudi.TabIndex = 1
        Me.cmdChiudi.Text = "&Chiudi"
        Me.cmdChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tutti
        '
        Me.tutti.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.tutti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tutti.Location = New System.Drawing.Point(499, 22)
        Me.tutti.Name = "tutti"
        Me.tutti.Size = New System.Drawing.Size(86, 27)
        Me.tutti.TabIndex = 2
        Me.tutti.Text = "Chiudi &Tutti"
        Me.tutti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_rntitall
        '
        Me.t_rntitall.Location = New System.Drawing.Point(464, 1)
        Me.t_rntitall.Name = "t_rntitall"
        Me.t_rntitall.Size = New System.Drawing.Size(84, 20)
        Me.t_rntitall.TabIndex = 7
        Me.t_rntitall.Visible = False
        '
        'f_alarm
        '
        Me.AcceptButton = Me.apri
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdChiudi
        Me.ClientSize = New System.Drawing.Size(594, 67)
        Me.Controls.Add(Me.t_rntitall)
        Me.Controls.Add(Me.msgtext)
        Me.Controls.Add(Me.apri)
        Me.Controls.Add(Me.cmdChiudi)
        Me.Controls.Add(Me.tutti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_alarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Allarmi e Segnalazioni ..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tutti As System.Windows.Forms.Button
    Friend WithEvents cmdChiudi As System.Windows.Forms.Button
    Friend WithEvents apri As System.Windows.Forms.Button
    Friend WithEvents msgtext As System.Windows.Forms.Label
    Friend WithEvents t_rntitall As System.Windows.Forms.TextBox
End Class
