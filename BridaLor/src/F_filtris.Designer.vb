<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_filtris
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_filtris))
    Me.ok = New System.Windows.Forms.Button()
    Me.annulla = New System.Windows.Forms.Button()
    Me.GroupBox6 = New System.Windows.Forms.GroupBox()
    Me.tip3 = New System.Windows.Forms.ComboBox()
    Me.tip2 = New System.Windows.Forms.ComboBox()
    Me.ope3 = New System.Windows.Forms.ComboBox()
    Me.text3 = New System.Windows.Forms.TextBox()
    Me.ope2 = New System.Windows.Forms.ComboBox()
    Me.text2 = New System.Windows.Forms.TextBox()
    Me.ope1 = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.text1 = New System.Windows.Forms.TextBox()
    Me.lista1 = New System.Windows.Forms.ComboBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.GroupBox6.SuspendLayout
    Me.SuspendLayout
    '
    'ok
    '
    Me.ok.Image = My.Resources.Resources.ok
    Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ok.Location = New System.Drawing.Point(219, 237)
    Me.ok.Name = "ok"
    Me.ok.Size = New System.Drawing.Size(99, 25)
    Me.ok.TabIndex = 9
    Me.ok.Text = "&OK"
    Me.ok.UseVisualStyleBackColor = true
    '
    'annulla
    '
    Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.annulla.Image = My.Resources.Resources.annulla
    Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.annulla.Location = New System.Drawing.Point(337, 237)
    Me.annulla.Name = "annulla"
    Me.annulla.Size = New System.Drawing.Size(99, 25)
    Me.annulla.TabIndex = 10
    Me.annulla.Text = "&Annulla"
    Me.annulla.UseVisualStyleBackColor = true
    '
    'GroupBox6
    '
    Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.GroupBox6.Controls.Add(Me.tip3)
    Me.GroupBox6.Controls.Add(Me.tip2)
    Me.GroupBox6.Controls.Add(Me.ope3)
    Me.GroupBox6.Controls.Add(Me.text3)
    Me.GroupBox6.Controls.Add(Me.ope2)
    Me.GroupBox6.Controls.Add(Me.text2)
    Me.GroupBox6.Controls.Add(Me.ope1)
    Me.GroupBox6.Controls.Add(Me.Label5)
    Me.GroupBox6.Controls.Add(Me.Label4)
    Me.GroupBox6.Controls.Add(Me.Label3)
    Me.GroupBox6.Controls.Add(Me.text1)
    Me.GroupBox6.Controls.Add(Me.lista1)
    Me.GroupBox6.Controls.Add(Me.Label1)
    Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GroupBox6.Location = New System.Drawing.Point(12, 47)
    Me.GroupBox6.Name = "GroupBox6"
    Me.GroupBox6.Size = New System.Drawing.Size(451, 177)
    Me.GroupBox6.TabIndex = 11
    Me.GroupBox6.TabStop = false
    '
    'tip3
    '
    Me.tip3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.tip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.tip3.FormattingEnabled = true
    Me.tip3.Location = New System.Drawing.Point(12, 136)
    Me.tip3.MaxDropDownItems = 24
    Me.tip3.MaxLength = 30
    Me.tip3.Name = "tip3"
    Me.tip3.Size = New System.Drawing.Size(48, 21)
    Me.tip3.TabIndex = 6
    '
    'tip2
    '
    Me.tip2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.tip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.tip2.FormattingEnabled = true
    Me.tip2.Location = New System.Drawing.Point(12, 110)
    Me.tip2.MaxDropDownItems = 24
    Me.tip2.MaxLength = 30
    Me.tip2.Name = "tip2"
    Me.tip2.Size = New System.Drawing.Size(48, 21)
    Me.tip2.TabIndex = 3
    '
    'ope3
    '
    Me.ope3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ope3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.ope3.FormattingEnabled = true
    Me.ope3.Location = New System.Drawing.Point(71, 136)
    Me.ope3.MaxDropDownItems = 24
    Me.ope3.MaxLength = 30
    Me.ope3.Name = "ope3"
    Me.ope3.Size = New System.Drawing.Size(52, 21)
    Me.ope3.TabIndex = 7
    '
    'text3
    '
    Me.text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.text3.Location = New System.Drawing.Point(137, 136)
    Me.text3.Name = "text3"
    Me.text3.Size = New System.Drawing.Size(300, 20)
    Me.text3.TabIndex = 8
    '
    'ope2
    '
    Me.ope2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ope2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.ope2.FormattingEnabled = true
    Me.ope2.Location = New System.Drawing.Point(71, 110)
    Me.ope2.MaxDropDownItems = 24
    Me.ope2.MaxLength = 30
    Me.ope2.Name = "ope2"
    Me.ope2.Size = New System.Drawing.Size(52, 21)
    Me.ope2.TabIndex = 4
    '
    'text2
    '
    Me.text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.text2.Location = New System.Drawing.Point(137, 110)
    Me.text2.Name = "text2"
    Me.text2.Size = New System.Drawing.Size(300, 20)
    Me.text2.TabIndex = 5
    '
    'ope1
    '
    Me.ope1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ope1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.ope1.FormattingEnabled = true
    Me.ope1.Location = New System.Drawing.Point(71, 84)
    Me.ope1.MaxDropDownItems = 24
    Me.ope1.MaxLength = 30
    Me.ope1.Name = "ope1"
    Me.ope1.Size = New System.Drawing.Size(52, 21)
    Me.ope1.TabIndex = 1
    '
    'Label5
    '
    Me.Label5.AutoSize = true
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.Label5.Location = New System.Drawing.Point(134, 64)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(129, 13)
    Me.Label5.TabIndex = 44
    Me.Label5.Text = "Valore di Riferimento:"
    '
    'Label4
    '
    Me.Label4.AutoSize = true
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.Label4.Location = New System.Drawing.Point(68, 64)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(67, 13)
    Me.Label4.TabIndex = 43
    Me.Label4.Text = "Operatore:"
    '
    'Label3
    '
    Me.Label3.AutoSize = true
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.Label3.Location = New System.Drawing.Point(9, 64)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(39, 13)
    Me.Label3.TabIndex = 42
    Me.Label3.Text = "Mod.:"
    '
    'text1
    '
    Me.text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.text1.Location = New System.Drawing.Point(137, 84)
    Me.text1.Name = "text1"
    Me.text1.Size = New System.Drawing.Size(300, 20)
    Me.text1.TabIndex = 2
    '
    'lista1
    '
    Me.lista1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.lista1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lista1.FormattingEnabled = true
    Me.lista1.Location = New System.Drawing.Point(180, 22)
    Me.lista1.MaxDropDownItems = 24
    Me.lista1.MaxLength = 30
    Me.lista1.Name = "lista1"
    Me.lista1.Size = New System.Drawing.Size(257, 21)
    Me.lista1.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = true
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.Label1.Location = New System.Drawing.Point(9, 25)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(165, 13)
    Me.Label1.TabIndex = 39
    Me.Label1.Text = "Campo da filtrare (Colonna):"
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
    Me.Label2.Location = New System.Drawing.Point(9, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(415, 40)
    Me.Label2.TabIndex = 40
    Me.Label2.Text = "Selezionare la Colonna, gli Operatori, i Valori desiderati e la modalità AND/OR p"& _ 
    "er la Selezione dei Record della Griglia:"
    '
    'f_filtris
    '
    Me.AcceptButton = Me.ok
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.annulla
    Me.ClientSize = New System.Drawing.Size(475, 270)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.GroupBox6)
    Me.Controls.Add(Me.ok)
    Me.Controls.Add(Me.annulla)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "f_filtris"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Aggiungi un nuovo Filtro di Colonna ..."
    Me.GroupBox6.ResumeLayout(false)
    Me.GroupBox6.PerformLayout
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lista1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tip3 As System.Windows.Forms.ComboBox
    Friend WithEvents tip2 As System.Windows.Forms.ComboBox
    Friend WithEvents ope3 As System.Windows.Forms.ComboBox
    Friend WithEvents text3 As System.Windows.Forms.TextBox
    Friend WithEvents ope2 As System.Windows.Forms.ComboBox
    Friend WithEvents text2 As System.Windows.Forms.TextBox
    Friend WithEvents ope1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents text1 As System.Windows.Forms.TextBox
End Class
