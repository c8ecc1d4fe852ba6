<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_LoginForm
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
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.t_password = New System.Windows.Forms.TextBox
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(17, 22)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(110, 13)
        Me.PasswordLabel.TabIndex = 0
        Me.PasswordLabel.Text = "&Password di accesso:"
        '
        't_password
        '
        Me.t_password.Location = New System.Drawing.Point(20, 42)
        Me.t_password.Name = "t_password"
        Me.t_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_password.Size = New System.Drawing.Size(300, 20)
        Me.t_password.TabIndex = 1
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(112, 80)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 2
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(221, 80)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 3
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'f_LoginForm
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(340, 120)
        Me.Controls.Add(Me.annulla)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.t_password)
        Me.Controls.Add(Me.PasswordLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_LoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accesso a Miroto Trader ..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents t_password As System.Windows.Forms.TextBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
End Class
