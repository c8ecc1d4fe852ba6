<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_portafogli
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_portafogli))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.l_analisip = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.t_percliquiditaa = New System.Windows.Forms.TextBox()
        Me.t_percobbligazionaria = New System.Windows.Forms.TextBox()
        Me.t_percflessibilia = New System.Windows.Forms.TextBox()
        Me.t_percbilanciatia = New System.Windows.Forms.TextBox()
        Me.t_percazionaria = New System.Windows.Forms.TextBox()
        Me.t_percsicava = New System.Windows.Forms.TextBox()
        Me.t_percliquidita = New System.Windows.Forms.TextBox()
        Me.t_percobbligazionari = New System.Windows.Forms.TextBox()
        Me.t_percflessibili = New System.Windows.Forms.TextBox()
        Me.t_percbilanciati = New System.Windows.Forms.TextBox()
        Me.t_percazionari = New System.Windows.Forms.TextBox()
        Me.t_percsicav = New System.Windows.Forms.TextBox()
        Me.ButtonSalvaAsset = New System.Windows.Forms.Button()
        Me.ButtonCaricaAsset = New System.Windows.Forms.Button()
        Me.ButtonGeneraAsset = New System.Windows.Forms.Button()
        Me.l_analisi = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.t_commento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t_tipologia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_gestore = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_nome = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.muovigiu = New System.Windows.Forms.Button()
        Me.muovisu = New System.Windows.Forms.Button()
        Me.eliminatitolo = New System.Windows.Forms.Button()
        Me.aggiungi = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.l_prop = New System.Windows.Forms.Label()
        Me.listaport = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ButtonAttiva = New System.Windows.Forms.Button()
        Me.ButtonElimina = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.eliminazioni = New System.Windows.Forms.Button()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Location = New System.Drawing.Point(281, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(793, 604)
        Me.Panel1.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.Help
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(712, 14)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 32)
        Me.Button2.TabIndex = 75
        Me.Button2.Text = "Aiuto"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(143, 22)
        Me.TabControl1.Location = New System.Drawing.Point(8, 55)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 543)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(768, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati del Portafoglio corrente"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.PBar2)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.PBar1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.l_analisip)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.t_percliquiditaa)
        Me.GroupBox2.Controls.Add(Me.t_percobbligazionaria)
        Me.GroupBox2.Controls.Add(Me.t_percflessibilia)
        Me.GroupBox2.Controls.Add(Me.t_percbilanciatia)
        Me.GroupBox2.Controls.Add(Me.t_percazionaria)
        Me.GroupBox2.Controls.Add(Me.t_percsicava)
        Me.GroupBox2.Controls.Add(Me.t_percliquidita)
        Me.GroupBox2.Controls.Add(Me.t_percobbligazionari)
        Me.GroupBox2.Controls.Add(Me.t_percflessibili)
        Me.GroupBox2.Controls.Add(Me.t_percbilanciati)
        Me.GroupBox2.Controls.Add(Me.t_percazionari)
        Me.GroupBox2.Controls.Add(Me.t_percsicav)
        Me.GroupBox2.Controls.Add(Me.ButtonSalvaAsset)
        Me.GroupBox2.Controls.Add(Me.ButtonCaricaAsset)
        Me.GroupBox2.Controls.Add(Me.ButtonGeneraAsset)
        Me.GroupBox2.Controls.Add(Me.l_analisi)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(17, 207)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(732, 281)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Composizione e Analisi Asset Allocation"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(369, 116)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(268, 17)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "         Prudente                        Aggressivo"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(369, 130)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(357, 17)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Statico                         Dinamico                            100%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(369, 100)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(328, 17)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "                     Equilibrato                        Speculativo"
        '
        'PBar2
        '
        Me.PBar2.Location = New System.Drawing.Point(375, 160)
        Me.PBar2.Margin = New System.Windows.Forms.Padding(4)
        Me.PBar2.Maximum = 469
        Me.PBar2.Name = "PBar2"
        Me.PBar2.Size = New System.Drawing.Size(347, 28)
        Me.PBar2.Step = 1
        Me.PBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBar2.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(369, 145)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(357, 17)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "|              |              |             |             |              |              |"
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(375, 58)
        Me.PBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.PBar1.Maximum = 469
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(347, 28)
        Me.PBar1.Step = 1
        Me.PBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBar1.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(371, 207)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(164, 17)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Tipologia Asset Previsto:"
        '
        'l_analisip
        '
        Me.l_analisip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_analisip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_analisip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_analisip.Location = New System.Drawing.Point(540, 202)
        Me.l_analisip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_analisip.Name = "l_analisip"
        Me.l_analisip.Size = New System.Drawing.Size(181, 25)
        Me.l_analisip.TabIndex = 40
        Me.l_analisip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(369, 84)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(357, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "|              |              |             |             |              |              |"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(371, 25)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(157, 17)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Tipologia Asset Attuale:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(292, 25)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 17)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Attuale:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(223, 25)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 17)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Prevista:"
        '
        't_percliquiditaa
        '
        Me.t_percliquiditaa.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percliquiditaa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percliquiditaa.Location = New System.Drawing.Point(291, 203)
        Me.t_percliquiditaa.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percliquiditaa.MaxLength = 10
        Me.t_percliquiditaa.Name = "t_percliquiditaa"
        Me.t_percliquiditaa.ReadOnly = True
        Me.t_percliquiditaa.Size = New System.Drawing.Size(57, 23)
        Me.t_percliquiditaa.TabIndex = 34
        Me.t_percliquiditaa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percobbligazionaria
        '
        Me.t_percobbligazionaria.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percobbligazionaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percobbligazionaria.Location = New System.Drawing.Point(291, 172)
        Me.t_percobbligazionaria.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percobbligazionaria.MaxLength = 10
        Me.t_percobbligazionaria.Name = "t_percobbligazionaria"
        Me.t_percobbligazionaria.ReadOnly = True
        Me.t_percobbligazionaria.Size = New System.Drawing.Size(57, 23)
        Me.t_percobbligazionaria.TabIndex = 33
        Me.t_percobbligazionaria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percflessibilia
        '
        Me.t_percflessibilia.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percflessibilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percflessibilia.Location = New System.Drawing.Point(291, 140)
        Me.t_percflessibilia.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percflessibilia.MaxLength = 10
        Me.t_percflessibilia.Name = "t_percflessibilia"
        Me.t_percflessibilia.ReadOnly = True
        Me.t_percflessibilia.Size = New System.Drawing.Size(57, 23)
        Me.t_percflessibilia.TabIndex = 32
        Me.t_percflessibilia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percbilanciatia
        '
        Me.t_percbilanciatia.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percbilanciatia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percbilanciatia.Location = New System.Drawing.Point(291, 110)
        Me.t_percbilanciatia.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percbilanciatia.MaxLength = 10
        Me.t_percbilanciatia.Name = "t_percbilanciatia"
        Me.t_percbilanciatia.ReadOnly = True
        Me.t_percbilanciatia.Size = New System.Drawing.Size(57, 23)
        Me.t_percbilanciatia.TabIndex = 31
        Me.t_percbilanciatia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percazionaria
        '
        Me.t_percazionaria.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percazionaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percazionaria.Location = New System.Drawing.Point(291, 79)
        Me.t_percazionaria.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percazionaria.MaxLength = 10
        Me.t_percazionaria.Name = "t_percazionaria"
        Me.t_percazionaria.ReadOnly = True
        Me.t_percazionaria.Size = New System.Drawing.Size(57, 23)
        Me.t_percazionaria.TabIndex = 30
        Me.t_percazionaria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percsicava
        '
        Me.t_percsicava.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.t_percsicava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percsicava.Location = New System.Drawing.Point(291, 48)
        Me.t_percsicava.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percsicava.MaxLength = 10
        Me.t_percsicava.Name = "t_percsicava"
        Me.t_percsicava.ReadOnly = True
        Me.t_percsicava.Size = New System.Drawing.Size(57, 23)
        Me.t_percsicava.TabIndex = 29
        Me.t_percsicava.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percliquidita
        '
        Me.t_percliquidita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percliquidita.Location = New System.Drawing.Point(224, 203)
        Me.t_percliquidita.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percliquidita.MaxLength = 10
        Me.t_percliquidita.Name = "t_percliquidita"
        Me.t_percliquidita.Size = New System.Drawing.Size(57, 23)
        Me.t_percliquidita.TabIndex = 15
        Me.t_percliquidita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percobbligazionari
        '
        Me.t_percobbligazionari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percobbligazionari.Location = New System.Drawing.Point(224, 172)
        Me.t_percobbligazionari.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percobbligazionari.MaxLength = 10
        Me.t_percobbligazionari.Name = "t_percobbligazionari"
        Me.t_percobbligazionari.Size = New System.Drawing.Size(57, 23)
        Me.t_percobbligazionari.TabIndex = 14
        Me.t_percobbligazionari.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percflessibili
        '
        Me.t_percflessibili.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percflessibili.Location = New System.Drawing.Point(224, 140)
        Me.t_percflessibili.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percflessibili.MaxLength = 10
        Me.t_percflessibili.Name = "t_percflessibili"
        Me.t_percflessibili.Size = New System.Drawing.Size(57, 23)
        Me.t_percflessibili.TabIndex = 13
        Me.t_percflessibili.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percbilanciati
        '
        Me.t_percbilanciati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percbilanciati.Location = New System.Drawing.Point(224, 110)
        Me.t_percbilanciati.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percbilanciati.MaxLength = 10
        Me.t_percbilanciati.Name = "t_percbilanciati"
        Me.t_percbilanciati.Size = New System.Drawing.Size(57, 23)
        Me.t_percbilanciati.TabIndex = 12
        Me.t_percbilanciati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percazionari
        '
        Me.t_percazionari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percazionari.Location = New System.Drawing.Point(224, 79)
        Me.t_percazionari.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percazionari.MaxLength = 10
        Me.t_percazionari.Name = "t_percazionari"
        Me.t_percazionari.Size = New System.Drawing.Size(57, 23)
        Me.t_percazionari.TabIndex = 11
        Me.t_percazionari.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_percsicav
        '
        Me.t_percsicav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_percsicav.Location = New System.Drawing.Point(224, 48)
        Me.t_percsicav.Margin = New System.Windows.Forms.Padding(4)
        Me.t_percsicav.MaxLength = 10
        Me.t_percsicav.Name = "t_percsicav"
        Me.t_percsicav.Size = New System.Drawing.Size(57, 23)
        Me.t_percsicav.TabIndex = 10
        Me.t_percsicav.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonSalvaAsset
        '
        Me.ButtonSalvaAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalvaAsset.Location = New System.Drawing.Point(245, 242)
        Me.ButtonSalvaAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSalvaAsset.Name = "ButtonSalvaAsset"
        Me.ButtonSalvaAsset.Size = New System.Drawing.Size(216, 31)
        Me.ButtonSalvaAsset.TabIndex = 18
        Me.ButtonSalvaAsset.Text = "Salva Asset su file Modello"
        Me.ButtonSalvaAsset.UseVisualStyleBackColor = True
        '
        'ButtonCaricaAsset
        '
        Me.ButtonCaricaAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCaricaAsset.Location = New System.Drawing.Point(16, 242)
        Me.ButtonCaricaAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonCaricaAsset.Name = "ButtonCaricaAsset"
        Me.ButtonCaricaAsset.Size = New System.Drawing.Size(216, 31)
        Me.ButtonCaricaAsset.TabIndex = 17
        Me.ButtonCaricaAsset.Text = "Carica Asset da file Modello"
        Me.ButtonCaricaAsset.UseVisualStyleBackColor = True
        '
        'ButtonGeneraAsset
        '
        Me.ButtonGeneraAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGeneraAsset.Location = New System.Drawing.Point(495, 242)
        Me.ButtonGeneraAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonGeneraAsset.Name = "ButtonGeneraAsset"
        Me.ButtonGeneraAsset.Size = New System.Drawing.Size(216, 31)
        Me.ButtonGeneraAsset.TabIndex = 16
        Me.ButtonGeneraAsset.Text = "Generatore di Asset Allocation"
        Me.ButtonGeneraAsset.UseVisualStyleBackColor = True
        '
        'l_analisi
        '
        Me.l_analisi.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_analisi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_analisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_analisi.Location = New System.Drawing.Point(540, 21)
        Me.l_analisi.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_analisi.Name = "l_analisi"
        Me.l_analisi.Size = New System.Drawing.Size(181, 25)
        Me.l_analisi.TabIndex = 19
        Me.l_analisi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 206)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Valute, Liquidità e PCT:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 175)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(202, 17)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "ETF, Fondi e Titoli Obblig. (%):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 144)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "ETF e Fondi Flessibili (%):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 113)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(175, 17)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "ETF e Fondi Bilanciati (%):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 82)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(208, 17)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Titoli, ETF e Fondi Azionari (%):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 52)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 17)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Futures e Derivati (%):"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.t_commento)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.t_tipologia)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.t_gestore)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_nome)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(732, 178)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Archiviazione"
        '
        't_commento
        '
        Me.t_commento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_commento.Location = New System.Drawing.Point(113, 135)
        Me.t_commento.Margin = New System.Windows.Forms.Padding(4)
        Me.t_commento.MaxLength = 60
        Me.t_commento.Name = "t_commento"
        Me.t_commento.Size = New System.Drawing.Size(570, 23)
        Me.t_commento.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 138)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Commento:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Tipologia:"
        '
        't_tipologia
        '
        Me.t_tipologia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tipologia.Location = New System.Drawing.Point(113, 101)
        Me.t_tipologia.Margin = New System.Windows.Forms.Padding(4)
        Me.t_tipologia.MaxLength = 40
        Me.t_tipologia.Name = "t_tipologia"
        Me.t_tipologia.Size = New System.Drawing.Size(409, 23)
        Me.t_tipologia.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Gestore:"
        '
        't_gestore
        '
        Me.t_gestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gestore.Location = New System.Drawing.Point(113, 68)
        Me.t_gestore.Margin = New System.Windows.Forms.Padding(4)
        Me.t_gestore.MaxLength = 50
        Me.t_gestore.Name = "t_gestore"
        Me.t_gestore.Size = New System.Drawing.Size(524, 23)
        Me.t_gestore.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Descrizione:"
        '
        't_nome
        '
        Me.t_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nome.Location = New System.Drawing.Point(113, 34)
        Me.t_nome.Margin = New System.Windows.Forms.Padding(4)
        Me.t_nome.MaxLength = 30
        Me.t_nome.Name = "t_nome"
        Me.t_nome.Size = New System.Drawing.Size(307, 23)
        Me.t_nome.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(768, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lista Titoli del Portafoglio corrente"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.muovigiu)
        Me.GroupBox4.Controls.Add(Me.muovisu)
        Me.GroupBox4.Controls.Add(Me.eliminatitolo)
        Me.GroupBox4.Controls.Add(Me.aggiungi)
        Me.GroupBox4.Controls.Add(Me.DataGridView1)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(17, 11)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(732, 478)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lista di tutti i Titoli del Portafoglio"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.SychronizeListHS
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(520, 436)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(195, 27)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Esporta su Lista Yahoo"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'muovigiu
        '
        Me.muovigiu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovigiu.Image = My.Resources.Resources.giu
        Me.muovigiu.Location = New System.Drawing.Point(454, 436)
        Me.muovigiu.Margin = New System.Windows.Forms.Padding(4)
        Me.muovigiu.Name = "muovigiu"
        Me.muovigiu.Size = New System.Drawing.Size(29, 27)
        Me.muovigiu.TabIndex = 24
        Me.muovigiu.UseVisualStyleBackColor = True
        '
        'muovisu
        '
        Me.muovisu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovisu.Image = My.Resources.Resources.su
        Me.muovisu.Location = New System.Drawing.Point(421, 436)
        Me.muovisu.Margin = New System.Windows.Forms.Padding(4)
        Me.muovisu.Name = "muovisu"
        Me.muovisu.Size = New System.Drawing.Size(29, 27)
        Me.muovisu.TabIndex = 23
        Me.muovisu.UseVisualStyleBackColor = True
        '
        'eliminatitolo
        '
        Me.eliminatitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eliminatitolo.Image = My.Resources.Resources.DeleteFolderHS
        Me.eliminatitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eliminatitolo.Location = New System.Drawing.Point(166, 436)
        Me.eliminatitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.eliminatitolo.Name = "eliminatitolo"
        Me.eliminatitolo.Size = New System.Drawing.Size(139, 27)
        Me.eliminatitolo.TabIndex = 22
        Me.eliminatitolo.Text = "Elimina Titolo"
        Me.eliminatitolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.eliminatitolo.UseVisualStyleBackColor = True
        '
        'aggiungi
        '
        Me.aggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiungi.Image = My.Resources.Resources.MoveToFolderHS
        Me.aggiungi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiungi.Location = New System.Drawing.Point(19, 437)
        Me.aggiungi.Margin = New System.Windows.Forms.Padding(4)
        Me.aggiungi.Name = "aggiungi"
        Me.aggiungi.Size = New System.Drawing.Size(139, 27)
        Me.aggiungi.TabIndex = 21
        Me.aggiungi.Text = "Aggiungi Titolo"
        Me.aggiungi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aggiungi.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.CausesValidation = False
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(19, 36)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(696, 384)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(319, 442)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 17)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Sposta Titolo:"
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-27, -28)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 5
        Me.l_prop.Text = "Selezionare un Portafoglio"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'listaport
        '
        Me.listaport.FormattingEnabled = True
        Me.listaport.HorizontalScrollbar = True
        Me.listaport.ItemHeight = 16
        Me.listaport.Location = New System.Drawing.Point(5, 31)
        Me.listaport.Margin = New System.Windows.Forms.Padding(4)
        Me.listaport.Name = "listaport"
        Me.listaport.Size = New System.Drawing.Size(267, 404)
        Me.listaport.Sorted = False
        Me.listaport.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Elenco dei Portafogli:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonAttiva)
        Me.GroupBox3.Controls.Add(Me.ButtonElimina)
        Me.GroupBox3.Controls.Add(Me.ButtonNew)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 454)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(268, 98)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Operazioni sui Portafogli"
        '
        'ButtonAttiva
        '
        Me.ButtonAttiva.Enabled = False
        Me.ButtonAttiva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonAttiva.Image = My.Resources.Resources.OpenSelectedItemHS1
        Me.ButtonAttiva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAttiva.Location = New System.Drawing.Point(19, 59)
        Me.ButtonAttiva.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAttiva.Name = "ButtonAttiva"
        Me.ButtonAttiva.Size = New System.Drawing.Size(231, 27)
        Me.ButtonAttiva.TabIndex = 3
        Me.ButtonAttiva.Text = "&Attiva il Portafoglio"
        Me.ButtonAttiva.UseVisualStyleBackColor = True
        '
        'ButtonElimina
        '
        Me.ButtonElimina.Enabled = False
        Me.ButtonElimina.Image = My.Resources.Resources.Cancella
        Me.ButtonElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonElimina.Location = New System.Drawing.Point(139, 25)
        Me.ButtonElimina.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonElimina.Name = "ButtonElimina"
        Me.ButtonElimina.Size = New System.Drawing.Size(111, 27)
        Me.ButtonElimina.TabIndex = 2
        Me.ButtonElimina.Text = "&Elimina"
        Me.ButtonElimina.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Image = My.Resources.Resources.NewDocumentHS
        Me.ButtonNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonNew.Location = New System.Drawing.Point(19, 25)
        Me.ButtonNew.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(112, 27)
        Me.ButtonNew.TabIndex = 1
        Me.ButtonNew.Text = "&Nuovo"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'eliminazioni
        '
        Me.eliminazioni.Image = My.Resources.Resources.Cancella
        Me.eliminazioni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eliminazioni.Location = New System.Drawing.Point(11, 575)
        Me.eliminazioni.Margin = New System.Windows.Forms.Padding(4)
        Me.eliminazioni.Name = "eliminazioni"
        Me.eliminazioni.Size = New System.Drawing.Size(115, 31)
        Me.eliminazioni.TabIndex = 4
        Me.eliminazioni.Text = "Elimina&zioni"
        Me.eliminazioni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.eliminazioni.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(151, 575)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(115, 31)
        Me.ButtonChiudi.TabIndex = 5
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'f_portafogli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1081, 615)
        Me.Controls.Add(Me.eliminazioni)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.listaport)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_portafogli"
        Me.Text = "Archivio di tutti i Portafogli e Liste Titoli ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents listaport As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_tipologia As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_gestore As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_nome As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents l_analisi As System.Windows.Forms.Label
    Friend WithEvents ButtonSalvaAsset As System.Windows.Forms.Button
    Friend WithEvents ButtonCaricaAsset As System.Windows.Forms.Button
    Friend WithEvents ButtonGeneraAsset As System.Windows.Forms.Button
    Friend WithEvents t_percliquidita As System.Windows.Forms.TextBox
    Friend WithEvents t_percobbligazionari As System.Windows.Forms.TextBox
    Friend WithEvents t_percflessibili As System.Windows.Forms.TextBox
    Friend WithEvents t_percbilanciati As System.Windows.Forms.TextBox
    Friend WithEvents t_percazionari As System.Windows.Forms.TextBox
    Friend WithEvents t_percsicav As System.Windows.Forms.TextBox
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAttiva As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents muovisu As System.Windows.Forms.Button
    Friend WithEvents eliminatitolo As System.Windows.Forms.Button
    Friend WithEvents aggiungi As System.Windows.Forms.Button
    Friend WithEvents muovigiu As System.Windows.Forms.Button
    Friend WithEvents l_prop As System.Windows.Forms.Label
    Friend WithEvents eliminazioni As System.Windows.Forms.Button
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents t_percliquiditaa As System.Windows.Forms.TextBox
    Friend WithEvents t_percobbligazionaria As System.Windows.Forms.TextBox
    Friend WithEvents t_percflessibilia As System.Windows.Forms.TextBox
    Friend WithEvents t_percbilanciatia As System.Windows.Forms.TextBox
    Friend WithEvents t_percazionaria As System.Windows.Forms.TextBox
    Friend WithEvents t_percsicava As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents l_analisip As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents t_commento As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
