<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_chap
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.t_vecchia = New System.Windows.Forms.TextBox
        Me.t_nuova = New System.Windows.Forms.TextBox
        Me.t_conferma = New System.Windows.Forms.TextBox
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password &attuale:"
        '
        't_vecchia
        '
        Me.t_vecchia.Location = New System.Drawing.Point(170, 19)
        Me.t_vecchia.Name = "t_vecchia"
        Me.t_vecchia.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_vecchia.Size = New System.Drawing.Size(200, 20)
        Me.t_vecchia.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Nuova password:"
        '
        't_nuova
        '
        Me.t_nuova.Location = New System.Drawing.Point(170, 49)
        Me.t_nuova.Name = "t_nuova"
        Me.t_nuova.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_nuova.Size = New System.Drawing.Size(200, 20)
        Me.t_nuova.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "&Conferma nuova password:"
        '
        't_conferma
        '
        Me.t_conferma.Location = New System.Drawing.Point(170, 79)
        Me.t_conferma.Name = "t_conferma"
        Me.t_conferma.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_conferma.Size = New System.Drawing.Size(200, 20)
        Me.t_conferma.TabIndex = 5
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(162, 118)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 6
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(271, 118)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 7
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'f_chap
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(390, 158)
        Me.Controls.Add(Me.annulla)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.t_conferma)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.t_nuova)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t_vecchia)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_chap"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modifica la password di accesso ..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_vecchia As System.Windows.Forms.TextBox
    Friend WithEvents t_nuova As System.Windows.Forms.TextBox
    Friend WithEvents t_conferma As System.Windows.Forms.TextBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
End Class
