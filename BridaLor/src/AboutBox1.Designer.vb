<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
        Me.l_titolo = New System.Windows.Forms.Label
        Me.l_versione = New System.Windows.Forms.Label
        Me.l_copyright = New System.Windows.Forms.Label
        Me.l_descrizione = New System.Windows.Forms.Label
        Me.ok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'l_titolo
        '
        Me.l_titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titolo.Location = New System.Drawing.Point(12, 12)
        Me.l_titolo.Name = "l_titolo"
        Me.l_titolo.Size = New System.Drawing.Size(376, 24)
        Me.l_titolo.TabIndex = 0
        Me.l_titolo.Text = "Titolo"
        '
        'l_versione
        '
        Me.l_versione.Location = New System.Drawing.Point(12, 42)
        Me.l_versione.Name = "l_versione"
        Me.l_versione.Size = New System.Drawing.Size(376, 18)
        Me.l_versione.TabIndex = 1
        Me.l_versione.Text = "Versione"
        '
        'l_copyright
        '
        Me.l_copyright.Location = New System.Drawing.Point(12, 64)
        Me.l_copyright.Name = "l_copyright"
        Me.l_copyright.Size = New System.Drawing.Size(376, 18)
        Me.l_copyright.TabIndex = 2
        Me.l_copyright.Text = "Copyright"
        '
        'l_descrizione
        '
        Me.l_descrizione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_descrizione.Location = New System.Drawing.Point(12, 92)
        Me.l_descrizione.Name = "l_descrizione"
        Me.l_descrizione.Size = New System.Drawing.Size(376, 90)
        Me.l_descrizione.TabIndex = 3
        Me.l_descrizione.Text = "Descrizione"
        '
        'ok
        '
        Me.ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(289, 194)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 4
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'AboutBox1
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ok
        Me.ClientSize = New System.Drawing.Size(400, 231)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.l_descrizione)
        Me.Controls.Add(Me.l_copyright)
        Me.Controls.Add(Me.l_versione)
        Me.Controls.Add(Me.l_titolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informazioni su ..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents l_titolo As System.Windows.Forms.Label
    Friend WithEvents l_versione As System.Windows.Forms.Label
    Friend WithEvents l_copyright As System.Windows.Forms.Label
    Friend WithEvents l_descrizione As System.Windows.Forms.Label
    Friend WithEvents ok As System.Windows.Forms.Button
End Class
