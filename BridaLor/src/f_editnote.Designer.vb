<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editnote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editnote))
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ct_note1 = New System.Windows.Forms.ComboBox
        Me.c_note1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.t_note1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ct_note2 = New System.Windows.Forms.ComboBox
        Me.c_note2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.t_note2 = New System.Windows.Forms.TextBox
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(193, 407)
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
        Me.annulla.Location = New System.Drawing.Point(311, 407)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 7
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox6.Controls.Add(Me.ct_note1)
        Me.GroupBox6.Controls.Add(Me.c_note1)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.t_note1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(412, 188)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Analisi di Breve Periodo:"
        '
        'ct_note1
        '
        Me.ct_note1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ct_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_note1.FormattingEnabled = True
        Me.ct_note1.Location = New System.Drawing.Point(12, 56)
        Me.ct_note1.MaxDropDownItems = 24
        Me.ct_note1.Name = "ct_note1"
        Me.ct_note1.Size = New System.Drawing.Size(347, 21)
        Me.ct_note1.TabIndex = 1
        '
        'c_note1
        '
        Me.c_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note1.FormattingEnabled = True
        Me.c_note1.Location = New System.Drawing.Point(74, 22)
        Me.c_note1.MaxDropDownItems = 24
        Me.c_note1.MaxLength = 30
        Me.c_note1.Name = "c_note1"
        Me.c_note1.Size = New System.Drawing.Size(324, 21)
        Me.c_note1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Operatività:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(365, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Note:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_note1
        '
        Me.t_note1.AcceptsReturn = True
        Me.t_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note1.Location = New System.Drawing.Point(12, 81)
        Me.t_note1.MaxLength = 0
        Me.t_note1.Multiline = True
        Me.t_note1.Name = "t_note1"
        Me.t_note1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note1.Size = New System.Drawing.Size(386, 98)
        Me.t_note1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.ct_note2)
        Me.GroupBox1.Controls.Add(Me.c_note2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.t_note2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 209)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 188)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Analisi di Lungo Periodo:"
        '
        'ct_note2
        '
        Me.ct_note2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ct_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_note2.FormattingEnabled = True
        Me.ct_note2.Location = New System.Drawing.Point(12, 55)
        Me.ct_note2.MaxDropDownItems = 24
        Me.ct_note2.Name = "ct_note2"
        Me.ct_note2.Size = New System.Drawing.Size(347, 21)
        Me.ct_note2.TabIndex = 4
        '
        'c_note2
        '
        Me.c_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note2.FormattingEnabled = True
        Me.c_note2.Location = New System.Drawing.Point(74, 22)
        Me.c_note2.MaxDropDownItems = 24
        Me.c_note2.MaxLength = 30
        Me.c_note2.Name = "c_note2"
        Me.c_note2.Size = New System.Drawing.Size(324, 21)
        Me.c_note2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Operatività:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(365, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Note:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_note2
        '
        Me.t_note2.AcceptsReturn = True
        Me.t_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note2.Location = New System.Drawing.Point(12, 80)
        Me.t_note2.MaxLength = 0
        Me.t_note2.Multiline = True
        Me.t_note2.Name = "t_note2"
        Me.t_note2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note2.Size = New System.Drawing.Size(386, 98)
        Me.t_note2.TabIndex = 5
        '
        'f_editnote
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(436, 437)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editnote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Annotazioni per il Trading ..."
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t_note1 As System.Windows.Forms.TextBox
    Friend WithEvents c_note1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ct_note1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ct_note2 As System.Windows.Forms.ComboBox
    Friend WithEvents c_note2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_note2 As System.Windows.Forms.TextBox
End Class
