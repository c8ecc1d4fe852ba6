<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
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
        Me.SuspendLayout()
        '
        'l_titolo
        '
        Me.l_titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titolo.ForeColor = System.Drawing.Color.Navy
        Me.l_titolo.Location = New System.Drawing.Point(12, 60)
        Me.l_titolo.Name = "l_titolo"
        Me.l_titolo.Size = New System.Drawing.Size(426, 40)
        Me.l_titolo.TabIndex = 0
        Me.l_titolo.Text = "Miroto Trader"
        Me.l_titolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l_versione
        '
        Me.l_versione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_versione.Location = New System.Drawing.Point(12, 110)
        Me.l_versione.Name = "l_versione"
        Me.l_versione.Size = New System.Drawing.Size(426, 22)
        Me.l_versione.TabIndex = 1
        Me.l_versione.Text = "Versione"
        Me.l_versione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l_copyright
        '
        Me.l_copyright.Location = New System.Drawing.Point(12, 200)
        Me.l_copyright.Name = "l_copyright"
        Me.l_copyright.Size = New System.Drawing.Size(426, 22)
        Me.l_copyright.TabIndex = 2
        Me.l_copyright.Text = "Copyright"
        Me.l_copyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(450, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.l_copyright)
        Me.Controls.Add(Me.l_versione)
        Me.Controls.Add(Me.l_titolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents l_titolo As System.Windows.Forms.Label
    Friend WithEvents l_versione As System.Windows.Forms.Label
    Friend WithEvents l_copyright As System.Windows.Forms.Label
End Class
