<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_videocorso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_videocorso))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.l_prop = New System.Windows.Forms.Label
        Me.p04Conclusione = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.filmato16 = New System.Windows.Forms.Button
        Me.filmato15 = New System.Windows.Forms.Button
        Me.filmato14 = New System.Windows.Forms.Button
        Me.filmato13 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.p03Campiascii = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.filmato12 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.filmato11 = New System.Windows.Forms.Button
        Me.filmato10 = New System.Windows.Forms.Button
        Me.filmato09 = New System.Windows.Forms.Button
        Me.filmato08 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.p02Selezione = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.filmato07 = New System.Windows.Forms.Button
        Me.filmato06 = New System.Windows.Forms.Button
        Me.filmato05 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.p01Benvenuto = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.filmato04 = New System.Windows.Forms.Button
        Me.filmato03 = New System.Windows.Forms.Button
        Me.filmato02 = New System.Windows.Forms.Button
        Me.filmato01 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ch_aggdescr = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.aiuto = New System.Windows.Forms.Button
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.avanti = New System.Windows.Forms.Button
        Me.Indietro = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.p04Conclusione.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.p03Campiascii.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.p02Selezione.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.p01Benvenuto.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Controls.Add(Me.p04Conclusione)
        Me.Panel1.Controls.Add(Me.p03Campiascii)
        Me.Panel1.Controls.Add(Me.p02Selezione)
        Me.Panel1.Controls.Add(Me.p01Benvenuto)
        Me.Panel1.Location = New System.Drawing.Point(5, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(843, 564)
        Me.Panel1.TabIndex = 4
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-1, -23)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Benvenuto nel Software Miroto Trader !!!"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p04Conclusione
        '
        Me.p04Conclusione.Controls.Add(Me.GroupBox4)
        Me.p04Conclusione.Controls.Add(Me.CheckBox4)
        Me.p04Conclusione.Location = New System.Drawing.Point(1333, 62)
        Me.p04Conclusione.Margin = New System.Windows.Forms.Padding(4)
        Me.p04Conclusione.Name = "p04Conclusione"
        Me.p04Conclusione.Size = New System.Drawing.Size(833, 497)
        Me.p04Conclusione.TabIndex = 8
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button15)
        Me.GroupBox4.Controls.Add(Me.Button16)
        Me.GroupBox4.Controls.Add(Me.Button14)
        Me.GroupBox4.Controls.Add(Me.Button13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.filmato16)
        Me.GroupBox4.Controls.Add(Me.filmato15)
        Me.GroupBox4.Controls.Add(Me.filmato14)
        Me.GroupBox4.Controls.Add(Me.filmato13)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(25, 18)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(787, 459)
        Me.GroupBox4.TabIndex = 70
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Comandi avanzati:"
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Image = My.Resources.Resources.Help
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.Location = New System.Drawing.Point(718, 321)
        Me.Button15.Margin = New System.Windows.Forms.Padding(4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(68, 32)
        Me.Button15.TabIndex = 79
        Me.Button15.Text = "Aiuto"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = My.Resources.Resources.Help
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button16.Location = New System.Drawing.Point(719, 244)
        Me.Button16.Margin = New System.Windows.Forms.Padding(4)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(68, 32)
        Me.Button16.TabIndex = 78
        Me.Button16.Text = "Aiuto"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = My.Resources.Resources.Help
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(719, 153)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(68, 32)
        Me.Button14.TabIndex = 77
        Me.Button14.Text = "Aiuto"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = My.Resources.Resources.Help
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.Location = New System.Drawing.Point(720, 55)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(68, 32)
        Me.Button13.TabIndex = 76
        Me.Button13.Text = "Aiuto"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 315)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(629, 50)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Utilizzo dei Trading Systems nel programma BridaLor, dal TS Secondario a quello " & _
            "Principale con l'ottimizzazione dei parametri mediante Algoritmo Genetico."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(28, 236)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(629, 50)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Comandi di Utilità e Gestione delle Aree di Lavoro per il salvataggio di tutte le " & _
            "finestre aperte nel desktop di Miroto."
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(28, 139)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(629, 70)
        Me.Label16.TabIndex = 73
        Me.Label16.Text = "Gestione di tutti gli Allarmi: Stop Loss, Take Profit, Allarmi sulla Perforazione " & _
            "al rialzo o al ribasso delle trendline, segnali del Trading System e relative gr" & _
            "iglie di archiviazione e modifica."
        '
        'filmato16
        '
        Me.filmato16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato16.Image = My.Resources.Resources.PlayHS
        Me.filmato16.Location = New System.Drawing.Point(681, 322)
        Me.filmato16.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato16.Name = "filmato16"
        Me.filmato16.Size = New System.Drawing.Size(32, 30)
        Me.filmato16.TabIndex = 72
        Me.filmato16.UseVisualStyleBackColor = True
        '
        'filmato15
        '
        Me.filmato15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato15.Image = My.Resources.Resources.PlayHS
        Me.filmato15.Location = New System.Drawing.Point(681, 245)
        Me.filmato15.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato15.Name = "filmato15"
        Me.filmato15.Size = New System.Drawing.Size(32, 30)
        Me.filmato15.TabIndex = 71
        Me.filmato15.UseVisualStyleBackColor = True
        '
        'filmato14
        '
        Me.filmato14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato14.Image = My.Resources.Resources.PlayHS
        Me.filmato14.Location = New System.Drawing.Point(681, 155)
        Me.filmato14.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato14.Name = "filmato14"
        Me.filmato14.Size = New System.Drawing.Size(32, 30)
        Me.filmato14.TabIndex = 70
        Me.filmato14.UseVisualStyleBackColor = True
        '
        'filmato13
        '
        Me.filmato13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato13.Image = My.Resources.Resources.PlayHS
        Me.filmato13.Location = New System.Drawing.Point(681, 57)
        Me.filmato13.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato13.Name = "filmato13"
        Me.filmato13.Size = New System.Drawing.Size(32, 30)
        Me.filmato13.TabIndex = 69
        Me.filmato13.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(28, 41)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(629, 75)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox4.TabIndex = 63
        Me.CheckBox4.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'p03Campiascii
        '
        Me.p03Campiascii.Controls.Add(Me.GroupBox3)
        Me.p03Campiascii.Controls.Add(Me.CheckBox2)
        Me.p03Campiascii.Location = New System.Drawing.Point(1333, 62)
        Me.p03Campiascii.Margin = New System.Windows.Forms.Padding(4)
        Me.p03Campiascii.Name = "p03Campiascii"
        Me.p03Campiascii.Size = New System.Drawing.Size(833, 497)
        Me.p03Campiascii.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.filmato12)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.filmato11)
        Me.GroupBox3.Controls.Add(Me.filmato10)
        Me.GroupBox3.Controls.Add(Me.filmato09)
        Me.GroupBox3.Controls.Add(Me.filmato08)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(25, 18)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(787, 459)
        Me.GroupBox3.TabIndex = 70
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Comandi per la gestione di Studi Grafici e Operatività:"
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = My.Resources.Resources.Help
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(719, 374)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(68, 32)
        Me.Button12.TabIndex = 82
        Me.Button12.Text = "Aiuto"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = My.Resources.Resources.Help
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(719, 297)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(68, 32)
        Me.Button10.TabIndex = 81
        Me.Button10.Text = "Aiuto"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = My.Resources.Resources.Help
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(719, 220)
        Me.Button11.Margin = New System.Windows.Forms.Padding(4)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(68, 32)
        Me.Button11.TabIndex = 80
        Me.Button11.Text = "Aiuto"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = My.Resources.Resources.Help
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(719, 142)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(68, 32)
        Me.Button9.TabIndex = 79
        Me.Button9.Text = "Aiuto"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = My.Resources.Resources.Help
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(719, 55)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(68, 32)
        Me.Button5.TabIndex = 78
        Me.Button5.Text = "Aiuto"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'filmato12
        '
        Me.filmato12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato12.Image = My.Resources.Resources.PlayHS
        Me.filmato12.Location = New System.Drawing.Point(681, 375)
        Me.filmato12.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato12.Name = "filmato12"
        Me.filmato12.Size = New System.Drawing.Size(32, 30)
        Me.filmato12.TabIndex = 77
        Me.filmato12.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(28, 48)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(603, 46)
        Me.Label18.TabIndex = 76
        Me.Label18.Text = "Il Grafico Avanzato - Parte 1   i comandi di base per realizzare Studi Grafici mol" & _
            "to dettagliati."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 367)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(603, 46)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "La Gestione dei Portafogli: finestra per la creazione, ricerca e modifica, imposta" & _
            "zione dei parametri e gestione delle Operazioni Buy/Sell dei Portafogli."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 289)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(603, 46)
        Me.Label10.TabIndex = 74
        Me.Label10.Text = "La Gestione dei Tititoli: finestra per la creazione, ricerca e modifica, imposta" & _
            "zione dei parametri e personalizzazione dei Titoli."
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(28, 213)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(603, 46)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Il Grafico Lineare Multiplo, che consente di graficare e confrontare analiticament" & _
            "e sino a 12 Titoli contemporaneamente."
        '
        'filmato11
        '
        Me.filmato11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato11.Image = My.Resources.Resources.PlayHS
        Me.filmato11.Location = New System.Drawing.Point(681, 299)
        Me.filmato11.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato11.Name = "filmato11"
        Me.filmato11.Size = New System.Drawing.Size(32, 30)
        Me.filmato11.TabIndex = 72
        Me.filmato11.UseVisualStyleBackColor = True
        '
        'filmato10
        '
        Me.filmato10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato10.Image = My.Resources.Resources.PlayHS
        Me.filmato10.Location = New System.Drawing.Point(681, 221)
        Me.filmato10.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato10.Name = "filmato10"
        Me.filmato10.Size = New System.Drawing.Size(32, 30)
        Me.filmato10.TabIndex = 71
        Me.filmato10.UseVisualStyleBackColor = True
        '
        'filmato09
        '
        Me.filmato09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato09.Image = My.Resources.Resources.PlayHS
        Me.filmato09.Location = New System.Drawing.Point(681, 143)
        Me.filmato09.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato09.Name = "filmato09"
        Me.filmato09.Size = New System.Drawing.Size(32, 30)
        Me.filmato09.TabIndex = 70
        Me.filmato09.UseVisualStyleBackColor = True
        '
        'filmato08
        '
        Me.filmato08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato08.Image = My.Resources.Resources.PlayHS
        Me.filmato08.Location = New System.Drawing.Point(681, 57)
        Me.filmato08.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato08.Name = "filmato08"
        Me.filmato08.Size = New System.Drawing.Size(32, 30)
        Me.filmato08.TabIndex = 69
        Me.filmato08.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(28, 143)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(603, 46)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "Il Grafico Avanzato - Parte 2  i comandi più avanzati della finestra grafica."
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox2.TabIndex = 63
        Me.CheckBox2.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'p02Selezione
        '
        Me.p02Selezione.Controls.Add(Me.GroupBox2)
        Me.p02Selezione.Controls.Add(Me.CheckBox1)
        Me.p02Selezione.Location = New System.Drawing.Point(1333, 62)
        Me.p02Selezione.Margin = New System.Windows.Forms.Padding(4)
        Me.p02Selezione.Name = "p02Selezione"
        Me.p02Selezione.Size = New System.Drawing.Size(833, 497)
        Me.p02Selezione.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.filmato07)
        Me.GroupBox2.Controls.Add(Me.filmato06)
        Me.GroupBox2.Controls.Add(Me.filmato05)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(25, 18)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(787, 459)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Altre funzioni per la gestione dei Dati:"
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Resources.Help
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(708, 238)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(68, 32)
        Me.Button6.TabIndex = 82
        Me.Button6.Text = "Aiuto"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = My.Resources.Resources.Help
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(708, 150)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(68, 32)
        Me.Button7.TabIndex = 81
        Me.Button7.Text = "Aiuto"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = My.Resources.Resources.Help
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(708, 56)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(68, 32)
        Me.Button8.TabIndex = 80
        Me.Button8.Text = "Aiuto"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 233)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(629, 117)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Funzioni per la Gestione, utilizzo e personalizzazione della Barra dei Ticker, co" & _
            "n la possibilità di salvare o recuperare l'intera configurazione da e su file mo" & _
            "dello."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 135)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(629, 68)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Possibili soluzioni agli Errori sui Dati Storici presenti nell'Archivio di Moment" & _
            "um generati in seguito a problemi di installazione o a causa delle Impostazioni " & _
            "Internazionali."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(629, 90)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'filmato07
        '
        Me.filmato07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato07.Image = My.Resources.Resources.PlayHS
        Me.filmato07.Location = New System.Drawing.Point(668, 239)
        Me.filmato07.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato07.Name = "filmato07"
        Me.filmato07.Size = New System.Drawing.Size(32, 30)
        Me.filmato07.TabIndex = 71
        Me.filmato07.UseVisualStyleBackColor = True
        '
        'filmato06
        '
        Me.filmato06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato06.Image = My.Resources.Resources.PlayHS
        Me.filmato06.Location = New System.Drawing.Point(668, 151)
        Me.filmato06.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato06.Name = "filmato06"
        Me.filmato06.Size = New System.Drawing.Size(32, 30)
        Me.filmato06.TabIndex = 70
        Me.filmato06.UseVisualStyleBackColor = True
        '
        'filmato05
        '
        Me.filmato05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato05.Image = My.Resources.Resources.PlayHS
        Me.filmato05.Location = New System.Drawing.Point(668, 57)
        Me.filmato05.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato05.Name = "filmato05"
        Me.filmato05.Size = New System.Drawing.Size(32, 30)
        Me.filmato05.TabIndex = 69
        Me.filmato05.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(53, 578)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(649, 21)
        Me.CheckBox1.TabIndex = 63
        Me.CheckBox1.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'p01Benvenuto
        '
        Me.p01Benvenuto.Controls.Add(Me.PictureBox3)
        Me.p01Benvenuto.Controls.Add(Me.GroupBox1)
        Me.p01Benvenuto.Controls.Add(Me.ch_aggdescr)
        Me.p01Benvenuto.Controls.Add(Me.Label11)
        Me.p01Benvenuto.Location = New System.Drawing.Point(4, 62)
        Me.p01Benvenuto.Margin = New System.Windows.Forms.Padding(4)
        Me.p01Benvenuto.Name = "p01Benvenuto"
        Me.p01Benvenuto.Size = New System.Drawing.Size(833, 497)
        Me.p01Benvenuto.TabIndex = 5
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Help
        Me.PictureBox3.Location = New System.Drawing.Point(66, 3)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 124
        Me.PictureBox3.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button18)
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.filmato04)
        Me.GroupBox1.Controls.Add(Me.filmato03)
        Me.GroupBox1.Controls.Add(Me.filmato02)
        Me.GroupBox1.Controls.Add(Me.filmato01)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(25, 73)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(787, 404)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Introduzione al Software e al caricamento dei Dati:"
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = My.Resources.Resources.Metastock
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.Location = New System.Drawing.Point(641, 137)
        Me.Button18.Margin = New System.Windows.Forms.Padding(4)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(138, 32)
        Me.Button18.TabIndex = 3
        Me.Button18.Text = "Prova Winborsa"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = My.Resources.Resources.Help
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button17.Location = New System.Drawing.Point(641, 97)
        Me.Button17.Margin = New System.Windows.Forms.Padding(4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(138, 32)
        Me.Button17.TabIndex = 2
        Me.Button17.Text = "Guida in Linea"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(28, 88)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(583, 89)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = My.Resources.Resources.Help
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(708, 357)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 32)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "Aiuto"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.Help
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(708, 289)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 32)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Aiuto"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.Help
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(708, 209)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 32)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Aiuto"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.Help
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(708, 36)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Aiuto"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(28, 349)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(629, 46)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "In alternativa, sarà possibile importare o solamente collegare Miroto ad una Ba" & _
            "se Dati in formato Metastock, aprendo direttamente i Grafici dai file Metastock." & _
            ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 271)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(629, 68)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 190)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(629, 71)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Un altro modo è quello di sfruttare la potente funzione di Miroto per il downlo" & _
            "ad dei dati pubblicati sui server Yahoo, con la possibilità di personalizzare o " & _
            "aggiungere le proprie Liste Titoli."
        '
        'filmato04
        '
        Me.filmato04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato04.Image = My.Resources.Resources.PlayHS
        Me.filmato04.Location = New System.Drawing.Point(668, 358)
        Me.filmato04.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato04.Name = "filmato04"
        Me.filmato04.Size = New System.Drawing.Size(32, 30)
        Me.filmato04.TabIndex = 8
        Me.filmato04.UseVisualStyleBackColor = True
        '
        'filmato03
        '
        Me.filmato03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato03.Image = My.Resources.Resources.PlayHS
        Me.filmato03.Location = New System.Drawing.Point(668, 290)
        Me.filmato03.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato03.Name = "filmato03"
        Me.filmato03.Size = New System.Drawing.Size(32, 30)
        Me.filmato03.TabIndex = 6
        Me.filmato03.UseVisualStyleBackColor = True
        '
        'filmato02
        '
        Me.filmato02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato02.Image = My.Resources.Resources.PlayHS
        Me.filmato02.Location = New System.Drawing.Point(668, 210)
        Me.filmato02.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato02.Name = "filmato02"
        Me.filmato02.Size = New System.Drawing.Size(32, 30)
        Me.filmato02.TabIndex = 4
        Me.filmato02.UseVisualStyleBackColor = True
        '
        'filmato01
        '
        Me.filmato01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato01.Image = My.Resources.Resources.PlayHS
        Me.filmato01.Location = New System.Drawing.Point(668, 37)
        Me.filmato01.Margin = New System.Windows.Forms.Padding(4)
        Me.filmato01.Name = "filmato01"
        Me.filmato01.Size = New System.Drawing.Size(32, 30)
        Me.filmato01.TabIndex = 0
        Me.filmato01.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(629, 46)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Prima di tutto è necessario conoscere gli strumenti di base del programma: Menù, " & _
            "Toolbar, Desktop di Miroto e funzioni di aiuto sono gli elementi più utilizzati" & _
            "."
        '
        'ch_aggdescr
        '
        Me.ch_aggdescr.AutoSize = True
        Me.ch_aggdescr.Location = New System.Drawing.Point(53, 578)
        Me.ch_aggdescr.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_aggdescr.Name = "ch_aggdescr"
        Me.ch_aggdescr.Size = New System.Drawing.Size(649, 21)
        Me.ch_aggdescr.TabIndex = 63
        Me.ch_aggdescr.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
            "da File Metastock"
        Me.ch_aggdescr.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label11.Location = New System.Drawing.Point(90, 3)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(722, 68)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(390, 576)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 71
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(25, 578)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(128, 31)
        Me.ButtonChiudi.TabIndex = 2
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'avanti
        '
        Me.avanti.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.avanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.avanti.Image = My.Resources.Resources.GoLtrHS
        Me.avanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.avanti.Location = New System.Drawing.Point(700, 578)
        Me.avanti.Margin = New System.Windows.Forms.Padding(4)
        Me.avanti.Name = "avanti"
        Me.avanti.Size = New System.Drawing.Size(88, 31)
        Me.avanti.TabIndex = 0
        Me.avanti.Text = "&Avanti"
        Me.avanti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.avanti.UseVisualStyleBackColor = True
        '
        'Indietro
        '
        Me.Indietro.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Indietro.Enabled = False
        Me.Indietro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Indietro.Image = My.Resources.Resources.GoRtlHS
        Me.Indietro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Indietro.Location = New System.Drawing.Point(604, 578)
        Me.Indietro.Margin = New System.Windows.Forms.Padding(4)
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(88, 31)
        Me.Indietro.TabIndex = 1
        Me.Indietro.Text = "&Indietro"
        Me.Indietro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Indietro.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Video
        Me.PictureBox1.Location = New System.Drawing.Point(327, 578)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Audio
        Me.PictureBox2.Location = New System.Drawing.Point(490, 578)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 74
        Me.PictureBox2.TabStop = False
        '
        'f_videocorso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(855, 615)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.Indietro)
        Me.Controls.Add(Me.avanti)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_videocorso"
        Me.Text = "Come muovere i primi passi nel programma Miroto Trader ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p04Conclusione.ResumeLayout(False)
        Me.p04Conclusione.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.p03Campiascii.ResumeLayout(False)
        Me.p03Campiascii.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.p02Selezione.ResumeLayout(False)
        Me.p02Selezione.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.p01Benvenuto.ResumeLayout(False)
        Me.p01Benvenuto.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents l_prop As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents avanti As System.Windows.Forms.Button
    Friend WithEvents Indietro As System.Windows.Forms.Button
    Friend WithEvents p01Benvenuto As System.Windows.Forms.Panel
    Friend WithEvents ch_aggdescr As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents p02Selezione As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents p03Campiascii As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents p04Conclusione As System.Windows.Forms.Panel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents filmato01 As System.Windows.Forms.Button
    Friend WithEvents filmato02 As System.Windows.Forms.Button
    Friend WithEvents filmato04 As System.Windows.Forms.Button
    Friend WithEvents filmato03 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents filmato07 As System.Windows.Forms.Button
    Friend WithEvents filmato06 As System.Windows.Forms.Button
    Friend WithEvents filmato05 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents filmato16 As System.Windows.Forms.Button
    Friend WithEvents filmato15 As System.Windows.Forms.Button
    Friend WithEvents filmato14 As System.Windows.Forms.Button
    Friend WithEvents filmato13 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents filmato11 As System.Windows.Forms.Button
    Friend WithEvents filmato10 As System.Windows.Forms.Button
    Friend WithEvents filmato09 As System.Windows.Forms.Button
    Friend WithEvents filmato08 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents filmato12 As System.Windows.Forms.Button
    Friend WithEvents aiuto As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
End Class
