<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editticker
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editticker))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_editticker = New System.Windows.Forms.TextBox
        Me.cercatickeryah = New System.Windows.Forms.Button
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.t_editticker)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(432, 577)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Digita i Titoli da aggiungere alla Lista corrente:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 78)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(257, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "                  <TICKER>;<DESCRIZIONE>"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(8, 130)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "                   ..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 116)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "                  AL.MI;ALLEANZA ASS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 100)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Esempi:     ENI.MI;ENI SPA "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(416, 57)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Per ogni nuovoTitolo da aggiungere alla Lista digitare una nuova riga con il Tick" & _
            "er Yahoo e la Descrizione (max 20 caratteri) separati da un punto e virgola:"
        '
        't_editticker
        '
        Me.t_editticker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_editticker.Location = New System.Drawing.Point(8, 150)
        Me.t_editticker.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_editticker.Multiline = True
        Me.t_editticker.Name = "t_editticker"
        Me.t_editticker.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_editticker.Size = New System.Drawing.Size(415, 373)
        Me.t_editticker.TabIndex = 0
        '
        'cercatickeryah
        '
        Me.cercatickeryah.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cercatickeryah.ForeColor = System.Drawing.Color.Blue
        Me.cercatickeryah.Image = My.Resources.Resources.SearchWebHS1
        Me.cercatickeryah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatickeryah.Location = New System.Drawing.Point(39, 550)
        Me.cercatickeryah.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cercatickeryah.Name = "cercatickeryah"
        Me.cercatickeryah.Size = New System.Drawing.Size(385, 31)
        Me.cercatickeryah.TabIndex = 1
        Me.cercatickeryah.Text = "Cerca un Titolo con relativo Ticker su Yahoo Finanza"
        Me.cercatickeryah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatickeryah.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(171, 606)
        Me.ok.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(132, 31)
        Me.ok.TabIndex = 2
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(316, 606)
        Me.annulla.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(132, 31)
        Me.annulla.TabIndex = 3
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'f_editticker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 641)
        Me.Controls.Add(Me.cercatickeryah)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editticker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Digitazione nuovi Titoli e Ticker"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents t_editticker As System.Windows.Forms.TextBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cercatickeryah As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
