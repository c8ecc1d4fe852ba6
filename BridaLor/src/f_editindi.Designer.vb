<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editindi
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
    'Si può modificare utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editindi))
        Me.ok = New System.Windows.Forms.Button()
        Me.annulla = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.combo3 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.t_ggadx = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.t_ggmmadx = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.t_ggvs = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.t_ggmmvs = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.t_ggmmobv = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.t_ggsto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.t_ggmmsto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.t_ggpc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t_ggmmpc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_ggmmmacd = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.t_ggroc = New System.Windows.Forms.TextBox()
        Me.t_ggmmroc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_ggrsi = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_ggmmrsi = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t_ggvol = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.t_ggmm3 = New System.Windows.Forms.TextBox()
        Me.t_ggmm2 = New System.Windows.Forms.TextBox()
        Me.t_ggbb = New System.Windows.Forms.TextBox()
        Me.t_ggmm1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.t_ndevstd = New System.Windows.Forms.TextBox()
        Me.ck_mm3 = New System.Windows.Forms.CheckBox()
        Me.ck_mm2 = New System.Windows.Forms.CheckBox()
        Me.ck_mm1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.caricamod = New System.Windows.Forms.Button()
        Me.salvamod = New System.Windows.Forms.Button()
        Me.t_ggcmo = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.t_ggmmcmo = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox6.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.SuspendLayout
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(438, 612)
        Me.ok.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(132, 31)
        Me.ok.TabIndex = 26
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = true
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(596, 612)
        Me.annulla.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(132, 31)
        Me.annulla.TabIndex = 27
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = true
        '
        'GroupBox6
        '
        Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox6.Controls.Add(Me.t_ggcmo)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.t_ggmmcmo)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.combo3)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.t_ggadx)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.t_ggmmadx)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.t_ggvs)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.t_ggmmvs)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.t_ggmmobv)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.t_ggsto)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.t_ggmmsto)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.t_ggpc)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.t_ggmmpc)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.t_ggmmmacd)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.t_ggroc)
        Me.GroupBox6.Controls.Add(Me.t_ggmmroc)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.t_ggrsi)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.t_ggmmrsi)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.t_ggvol)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.t_ggmm3)
        Me.GroupBox6.Controls.Add(Me.t_ggmm2)
        Me.GroupBox6.Controls.Add(Me.t_ggbb)
        Me.GroupBox6.Controls.Add(Me.t_ggmm1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.t_ndevstd)
        Me.GroupBox6.Controls.Add(Me.ck_mm3)
        Me.GroupBox6.Controls.Add(Me.ck_mm2)
        Me.GroupBox6.Controls.Add(Me.ck_mm1)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(747, 502)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Parametri Tecnici per il Grafico Avanzato:"
        '
        'combo3
        '
        Me.combo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.combo3.FormattingEnabled = true
        Me.combo3.Location = New System.Drawing.Point(155, 462)
        Me.combo3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.combo3.MaxDropDownItems = 24
        Me.combo3.MaxLength = 20
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(377, 25)
        Me.combo3.TabIndex = 23
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(13, 466)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(132, 17)
        Me.Label25.TabIndex = 96
        Me.Label25.Text = "Indicatore Preferito:"
        '
        't_ggadx
        '
        Me.t_ggadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggadx.Location = New System.Drawing.Point(340, 388)
        Me.t_ggadx.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggadx.MaxLength = 60
        Me.t_ggadx.Name = "t_ggadx"
        Me.t_ggadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggadx.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(472, 391)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 17)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "Giorni Media Mobile:"
        '
        't_ggmmadx
        '
        Me.t_ggmmadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmadx.Location = New System.Drawing.Point(616, 388)
        Me.t_ggmmadx.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmadx.MaxLength = 60
        Me.t_ggmmadx.Name = "t_ggmmadx"
        Me.t_ggmmadx.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmadx.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 391)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(314, 17)
        Me.Label14.TabIndex = 93
        Me.Label14.Text = "ADX                                                  Giorni Base:"
        '
        't_ggvs
        '
        Me.t_ggvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggvs.Location = New System.Drawing.Point(340, 358)
        Me.t_ggvs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggvs.MaxLength = 60
        Me.t_ggvs.Name = "t_ggvs"
        Me.t_ggvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvs.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(472, 362)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 17)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "Giorni Media Mobile:"
        '
        't_ggmmvs
        '
        Me.t_ggmmvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmvs.Location = New System.Drawing.Point(616, 358)
        Me.t_ggmmvs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmvs.MaxLength = 60
        Me.t_ggmmvs.Name = "t_ggmmvs"
        Me.t_ggmmvs.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmvs.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 362)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(315, 17)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "Volatilità Storica                                Giorni Base:"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(472, 332)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 17)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "Giorni Media Mobile:"
        '
        't_ggmmobv
        '
        Me.t_ggmmobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmobv.Location = New System.Drawing.Point(616, 329)
        Me.t_ggmmobv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmobv.MaxLength = 60
        Me.t_ggmmobv.Name = "t_ggmmobv"
        Me.t_ggmmobv.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmobv.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 332)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 17)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "OBV"
        '
        't_ggsto
        '
        Me.t_ggsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggsto.Location = New System.Drawing.Point(340, 299)
        Me.t_ggsto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggsto.MaxLength = 60
        Me.t_ggsto.Name = "t_ggsto"
        Me.t_ggsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggsto.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(472, 303)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 17)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = "Giorni Media Mobile:"
        '
        't_ggmmsto
        '
        Me.t_ggmmsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmsto.Location = New System.Drawing.Point(616, 299)
        Me.t_ggmmsto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmsto.MaxLength = 60
        Me.t_ggmmsto.Name = "t_ggmmsto"
        Me.t_ggmmsto.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmsto.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 303)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(311, 17)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Stocastico                                        Giorni Base:"
        '
        't_ggpc
        '
        Me.t_ggpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggpc.Location = New System.Drawing.Point(340, 270)
        Me.t_ggpc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggpc.MaxLength = 60
        Me.t_ggpc.Name = "t_ggpc"
        Me.t_ggpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggpc.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(472, 273)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 17)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Giorni Media Mobile:"
        '
        't_ggmmpc
        '
        Me.t_ggmmpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmpc.Location = New System.Drawing.Point(616, 270)
        Me.t_ggmmpc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmpc.MaxLength = 60
        Me.t_ggmmpc.Name = "t_ggmmpc"
        Me.t_ggmmpc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmpc.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 273)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(313, 17)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Pista Ciclica                                      Giorni Base:"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(472, 244)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 17)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Giorni Media Mobile:"
        '
        't_ggmmmacd
        '
        Me.t_ggmmmacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmmacd.Location = New System.Drawing.Point(616, 240)
        Me.t_ggmmmacd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmmacd.MaxLength = 60
        Me.t_ggmmmacd.Name = "t_ggmmmacd"
        Me.t_ggmmmacd.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmmacd.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 244)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 17)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "MACD"
        '
        't_ggroc
        '
        Me.t_ggroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggroc.Location = New System.Drawing.Point(340, 210)
        Me.t_ggroc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggroc.MaxLength = 60
        Me.t_ggroc.Name = "t_ggroc"
        Me.t_ggroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggroc.TabIndex = 11
        '
        't_ggmmroc
        '
        Me.t_ggmmroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmroc.Location = New System.Drawing.Point(616, 210)
        Me.t_ggmmroc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmroc.MaxLength = 60
        Me.t_ggmmroc.Name = "t_ggmmroc"
        Me.t_ggmmroc.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmroc.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 214)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 17)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "ROC                                                 Giorni Base:"
        '
        't_ggrsi
        '
        Me.t_ggrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggrsi.Location = New System.Drawing.Point(340, 181)
        Me.t_ggrsi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggrsi.MaxLength = 60
        Me.t_ggrsi.Name = "t_ggrsi"
        Me.t_ggrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggrsi.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(472, 185)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Giorni Media Mobile:"
        '
        't_ggmmrsi
        '
        Me.t_ggmmrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmrsi.Location = New System.Drawing.Point(616, 181)
        Me.t_ggmmrsi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmmrsi.MaxLength = 60
        Me.t_ggmmrsi.Name = "t_ggmmrsi"
        Me.t_ggmmrsi.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmrsi.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 185)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(312, 17)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "RSI                                                   Giorni Base:"
        '
        't_ggvol
        '
        Me.t_ggvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggvol.Location = New System.Drawing.Point(340, 151)
        Me.t_ggvol.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggvol.MaxLength = 60
        Me.t_ggvol.Name = "t_ggvol"
        Me.t_ggvol.Size = New System.Drawing.Size(93, 23)
        Me.t_ggvol.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 155)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(316, 17)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Volume                        Giorni Base Media Mobile:"
        '
        't_ggmm3
        '
        Me.t_ggmm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmm3.Location = New System.Drawing.Point(340, 92)
        Me.t_ggmm3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmm3.MaxLength = 60
        Me.t_ggmm3.Name = "t_ggmm3"
        Me.t_ggmm3.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm3.TabIndex = 5
        '
        't_ggmm2
        '
        Me.t_ggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmm2.Location = New System.Drawing.Point(340, 63)
        Me.t_ggmm2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmm2.MaxLength = 60
        Me.t_ggmm2.Name = "t_ggmm2"
        Me.t_ggmm2.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm2.TabIndex = 3
        '
        't_ggbb
        '
        Me.t_ggbb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggbb.Location = New System.Drawing.Point(340, 122)
        Me.t_ggbb.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggbb.MaxLength = 60
        Me.t_ggbb.Name = "t_ggbb"
        Me.t_ggbb.Size = New System.Drawing.Size(93, 23)
        Me.t_ggbb.TabIndex = 6
        '
        't_ggmm1
        '
        Me.t_ggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmm1.Location = New System.Drawing.Point(340, 33)
        Me.t_ggmm1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ggmm1.MaxLength = 60
        Me.t_ggmm1.Name = "t_ggmm1"
        Me.t_ggmm1.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmm1.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(472, 126)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(139, 17)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Num. Deviazioni Std:"
        '
        't_ndevstd
        '
        Me.t_ndevstd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ndevstd.Location = New System.Drawing.Point(616, 122)
        Me.t_ndevstd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ndevstd.MaxLength = 60
        Me.t_ndevstd.Name = "t_ndevstd"
        Me.t_ndevstd.Size = New System.Drawing.Size(93, 23)
        Me.t_ndevstd.TabIndex = 7
        '
        'ck_mm3
        '
        Me.ck_mm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ck_mm3.Location = New System.Drawing.Point(16, 94)
        Me.ck_mm3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ck_mm3.Name = "ck_mm3"
        Me.ck_mm3.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm3.TabIndex = 4
        Me.ck_mm3.Text = "Attiva la Media Mobile 3             Giorni Base:"
        Me.ck_mm3.UseVisualStyleBackColor = true
        '
        'ck_mm2
        '
        Me.ck_mm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ck_mm2.Location = New System.Drawing.Point(16, 64)
        Me.ck_mm2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ck_mm2.Name = "ck_mm2"
        Me.ck_mm2.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm2.TabIndex = 2
        Me.ck_mm2.Text = "Attiva la Media Mobile 2              Giorni Base:"
        Me.ck_mm2.UseVisualStyleBackColor = true
        '
        'ck_mm1
        '
        Me.ck_mm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ck_mm1.Location = New System.Drawing.Point(16, 34)
        Me.ck_mm1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ck_mm1.Name = "ck_mm1"
        Me.ck_mm1.Size = New System.Drawing.Size(319, 22)
        Me.ck_mm1.TabIndex = 0
        Me.ck_mm1.Text = "Attiva la Media Mobile 1              Giorni Base:"
        Me.ck_mm1.UseVisualStyleBackColor = true
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 126)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(317, 17)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Bollinger Bands                                 Giorni Base:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.caricamod)
        Me.GroupBox1.Controls.Add(Me.salvamod)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 524)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(747, 78)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Salva o Recupera tutti i Parametri Tecnici del Titolo:"
        '
        'caricamod
        '
        Me.caricamod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.caricamod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.caricamod.Location = New System.Drawing.Point(405, 32)
        Me.caricamod.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.caricamod.Name = "caricamod"
        Me.caricamod.Size = New System.Drawing.Size(280, 30)
        Me.caricamod.TabIndex = 25
        Me.caricamod.Text = "Carica tutti i Parametri da File Modello"
        Me.caricamod.UseVisualStyleBackColor = true
        '
        'salvamod
        '
        Me.salvamod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.salvamod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salvamod.Location = New System.Drawing.Point(63, 32)
        Me.salvamod.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.salvamod.Name = "salvamod"
        Me.salvamod.Size = New System.Drawing.Size(280, 30)
        Me.salvamod.TabIndex = 24
        Me.salvamod.Text = "Salva tutti i Parametri su File Modello"
        Me.salvamod.UseVisualStyleBackColor = true
        '
        't_ggcmo
        '
        Me.t_ggcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggcmo.Location = New System.Drawing.Point(340, 419)
        Me.t_ggcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggcmo.MaxLength = 60
        Me.t_ggcmo.Name = "t_ggcmo"
        Me.t_ggcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggcmo.TabIndex = 129
        '
        'Label63
        '
        Me.Label63.AutoSize = true
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label63.Location = New System.Drawing.Point(472, 422)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(137, 17)
        Me.Label63.TabIndex = 132
        Me.Label63.Text = "Giorni Media Mobile:"
        '
        't_ggmmcmo
        '
        Me.t_ggmmcmo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.t_ggmmcmo.Location = New System.Drawing.Point(616, 419)
        Me.t_ggmmcmo.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ggmmcmo.MaxLength = 60
        Me.t_ggmmcmo.Name = "t_ggmmcmo"
        Me.t_ggmmcmo.Size = New System.Drawing.Size(93, 23)
        Me.t_ggmmcmo.TabIndex = 130
        '
        'Label65
        '
        Me.Label65.AutoSize = true
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label65.Location = New System.Drawing.Point(12, 422)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(312, 17)
        Me.Label65.TabIndex = 131
        Me.Label65.Text = "CMO Composite Miroto             Giorni Base:"
        '
        'f_editindi
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(779, 656)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "f_editindi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parametri Tecnici del Titolo ..."
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents t_ggvol As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents t_ggmm3 As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmm2 As System.Windows.Forms.TextBox
    Friend WithEvents t_ggbb As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmm1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t_ndevstd As System.Windows.Forms.TextBox
    Friend WithEvents ck_mm3 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_mm2 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_mm1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents caricamod As System.Windows.Forms.Button
    Friend WithEvents salvamod As System.Windows.Forms.Button
    Friend WithEvents t_ggadx As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmadx As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents t_ggvs As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmvs As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmobv As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents t_ggsto As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmsto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_ggpc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmpc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmmacd As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_ggroc As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmmroc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_ggrsi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmrsi As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents t_ggcmo As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmcmo As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
End Class
