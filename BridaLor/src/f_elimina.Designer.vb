<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_elimina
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_elimina))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.eseguicancellazione = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.c_paniere = New System.Windows.Forms.ComboBox()
        Me.r_titolo = New System.Windows.Forms.RadioButton()
        Me.r_paniere = New System.Windows.Forms.RadioButton()
        Me.r_alltitoli = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.r_periodo = New System.Windows.Forms.RadioButton()
        Me.r_alldata = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.separatore1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.c_deletealarm = New System.Windows.Forms.CheckBox()
        Me.c_deletesltp = New System.Windows.Forms.CheckBox()
        Me.c_deleteentita = New System.Windows.Forms.CheckBox()
        Me.c_deleteeod = New System.Windows.Forms.CheckBox()
        Me.c_deletestorici = New System.Windows.Forms.CheckBox()
        Me.c_deletetitoli = New System.Windows.Forms.CheckBox()
        Me.c_deleteport = New System.Windows.Forms.CheckBox()
        Me.c_deleteall = New System.Windows.Forms.CheckBox()
        Me.l_prop = New System.Windows.Forms.Label()
        Me.listacanc = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.eseguicancellazione)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Location = New System.Drawing.Point(233, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(793, 576)
        Me.Panel1.TabIndex = 4
        '
        'eseguicancellazione
        '
        Me.eseguicancellazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eseguicancellazione.ForeColor = System.Drawing.Color.Blue
        Me.eseguicancellazione.Image = My.Resources.Resources.Cancella
        Me.eseguicancellazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eseguicancellazione.Location = New System.Drawing.Point(187, 528)
        Me.eseguicancellazione.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.eseguicancellazione.Name = "eseguicancellazione"
        Me.eseguicancellazione.Size = New System.Drawing.Size(399, 31)
        Me.eseguicancellazione.TabIndex = 17
        Me.eseguicancellazione.Text = "&Esegui la Cancellazione con i Parametri selezionati"
        Me.eseguicancellazione.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.separatore1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.c_deletealarm)
        Me.GroupBox1.Controls.Add(Me.c_deletesltp)
        Me.GroupBox1.Controls.Add(Me.c_deleteentita)
        Me.GroupBox1.Controls.Add(Me.c_deleteeod)
        Me.GroupBox1.Controls.Add(Me.c_deletestorici)
        Me.GroupBox1.Controls.Add(Me.c_deletetitoli)
        Me.GroupBox1.Controls.Add(Me.c_deleteport)
        Me.GroupBox1.Controls.Add(Me.c_deleteall)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 63)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(761, 449)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opzioni del Comando"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.c_paniere)
        Me.Panel3.Controls.Add(Me.r_titolo)
        Me.Panel3.Controls.Add(Me.r_paniere)
        Me.Panel3.Controls.Add(Me.r_alltitoli)
        Me.Panel3.Location = New System.Drawing.Point(169, 358)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(577, 85)
        Me.Panel3.TabIndex = 20
        '
        'c_paniere
        '
        Me.c_paniere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_paniere.Enabled = False
        Me.c_paniere.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_paniere.FormattingEnabled = True
        Me.c_paniere.Location = New System.Drawing.Point(260, 31)
        Me.c_paniere.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_paniere.MaxDropDownItems = 16
        Me.c_paniere.Name = "c_paniere"
        Me.c_paniere.Size = New System.Drawing.Size(307, 25)
        Me.c_paniere.TabIndex = 15
        '
        'r_titolo
        '
        Me.r_titolo.AutoSize = True
        Me.r_titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_titolo.Location = New System.Drawing.Point(69, 60)
        Me.r_titolo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_titolo.Name = "r_titolo"
        Me.r_titolo.Size = New System.Drawing.Size(150, 21)
        Me.r_titolo.TabIndex = 16
        Me.r_titolo.Text = "Seleziona un Titolo"
        Me.r_titolo.UseVisualStyleBackColor = True
        '
        'r_paniere
        '
        Me.r_paniere.AutoSize = True
        Me.r_paniere.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_paniere.Location = New System.Drawing.Point(69, 32)
        Me.r_paniere.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_paniere.Name = "r_paniere"
        Me.r_paniere.Size = New System.Drawing.Size(190, 21)
        Me.r_paniere.TabIndex = 14
        Me.r_paniere.Text = "Tutti i Titoli di un Paniere:"
        Me.r_paniere.UseVisualStyleBackColor = True
        '
        'r_alltitoli
        '
        Me.r_alltitoli.AutoSize = True
        Me.r_alltitoli.Checked = True
        Me.r_alltitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_alltitoli.Location = New System.Drawing.Point(69, 4)
        Me.r_alltitoli.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_alltitoli.Name = "r_alltitoli"
        Me.r_alltitoli.Size = New System.Drawing.Size(241, 21)
        Me.r_alltitoli.TabIndex = 13
        Me.r_alltitoli.TabStop = True
        Me.r_alltitoli.Text = "Tutti i Titoli presenti nel Database"
        Me.r_alltitoli.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DTPicker2)
        Me.Panel2.Controls.Add(Me.DTPicker1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.r_periodo)
        Me.Panel2.Controls.Add(Me.r_alldata)
        Me.Panel2.Location = New System.Drawing.Point(172, 138)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(575, 70)
        Me.Panel2.TabIndex = 19
        '
        'DTPicker2
        '
        Me.DTPicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker2.Location = New System.Drawing.Point(452, 36)
        Me.DTPicker2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(112, 23)
        Me.DTPicker2.TabIndex = 8
        Me.DTPicker2.Value = New Date(2007, 12, 31, 0, 0, 0, 0)
        '
        'DTPicker1
        '
        Me.DTPicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker1.Location = New System.Drawing.Point(305, 37)
        Me.DTPicker1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(112, 23)
        Me.DTPicker1.TabIndex = 7
        Me.DTPicker1.Value = New Date(2007, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(431, 41)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "a:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(277, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "da:"
        '
        'r_periodo
        '
        Me.r_periodo.AutoSize = True
        Me.r_periodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_periodo.Location = New System.Drawing.Point(67, 39)
        Me.r_periodo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_periodo.Name = "r_periodo"
        Me.r_periodo.Size = New System.Drawing.Size(210, 21)
        Me.r_periodo.TabIndex = 6
        Me.r_periodo.Text = "Solo nell'intervallo di Tempo:"
        Me.r_periodo.UseVisualStyleBackColor = True
        '
        'r_alldata
        '
        Me.r_alldata.AutoSize = True
        Me.r_alldata.Checked = True
        Me.r_alldata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_alldata.Location = New System.Drawing.Point(67, 10)
        Me.r_alldata.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_alldata.Name = "r_alldata"
        Me.r_alldata.Size = New System.Drawing.Size(162, 21)
        Me.r_alldata.TabIndex = 5
        Me.r_alldata.TabStop = True
        Me.r_alldata.Text = "Tutti i Dati in Archivio"
        Me.r_alldata.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(73, 329)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(673, 4)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        '
        'separatore1
        '
        Me.separatore1.Location = New System.Drawing.Point(159, 207)
        Me.separatore1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.separatore1.Name = "separatore1"
        Me.separatore1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.separatore1.Size = New System.Drawing.Size(587, 4)
        Me.separatore1.TabIndex = 17
        Me.separatore1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(168, 337)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(317, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Applica le precedenti opzioni di cancellazione su:"
        '
        'c_deletealarm
        '
        Me.c_deletealarm.AutoSize = True
        Me.c_deletealarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deletealarm.Location = New System.Drawing.Point(172, 300)
        Me.c_deletealarm.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deletealarm.Name = "c_deletealarm"
        Me.c_deletealarm.Size = New System.Drawing.Size(280, 21)
        Me.c_deletealarm.TabIndex = 12
        Me.c_deletealarm.Text = "Cancella tutti gli Allarmi scattati sui Titoli"
        Me.c_deletealarm.UseVisualStyleBackColor = True
        '
        'c_deletesltp
        '
        Me.c_deletesltp.AutoSize = True
        Me.c_deletesltp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deletesltp.Location = New System.Drawing.Point(172, 272)
        Me.c_deletesltp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deletesltp.Name = "c_deletesltp"
        Me.c_deletesltp.Size = New System.Drawing.Size(397, 21)
        Me.c_deletesltp.TabIndex = 11
        Me.c_deletesltp.Text = "Cancella tutti gli Stop Loss e Take Profit impostati sui Titoli"
        Me.c_deletesltp.UseVisualStyleBackColor = True
        '
        'c_deleteentita
        '
        Me.c_deleteentita.AutoSize = True
        Me.c_deleteentita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deleteentita.Location = New System.Drawing.Point(172, 244)
        Me.c_deleteentita.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deleteentita.Name = "c_deleteentita"
        Me.c_deleteentita.Size = New System.Drawing.Size(398, 21)
        Me.c_deleteentita.TabIndex = 10
        Me.c_deleteentita.Text = "Cancella tutte le Entità presenti negli Studi Grafici dei Titoli"
        Me.c_deleteentita.UseVisualStyleBackColor = True
        '
        'c_deleteeod
        '
        Me.c_deleteeod.AutoSize = True
        Me.c_deleteeod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deleteeod.Location = New System.Drawing.Point(172, 215)
        Me.c_deleteeod.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deleteeod.Name = "c_deleteeod"
        Me.c_deleteeod.Size = New System.Drawing.Size(297, 21)
        Me.c_deleteeod.TabIndex = 9
        Me.c_deleteeod.Text = "Cancella tutti i Dati di Oggi dei Titoli (EOD)"
        Me.c_deleteeod.UseVisualStyleBackColor = True
        '
        'c_deletestorici
        '
        Me.c_deletestorici.AutoSize = True
        Me.c_deletestorici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deletestorici.Location = New System.Drawing.Point(172, 119)
        Me.c_deletestorici.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deletestorici.Name = "c_deletestorici"
        Me.c_deletestorici.Size = New System.Drawing.Size(249, 21)
        Me.c_deletestorici.TabIndex = 4
        Me.c_deletestorici.Text = "Cancella le Serie Storiche dei Titoli"
        Me.c_deletestorici.UseVisualStyleBackColor = True
        '
        'c_deletetitoli
        '
        Me.c_deletetitoli.AutoSize = True
        Me.c_deletetitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deletetitoli.Location = New System.Drawing.Point(87, 91)
        Me.c_deletetitoli.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deletetitoli.Name = "c_deletetitoli"
        Me.c_deletetitoli.Size = New System.Drawing.Size(489, 21)
        Me.c_deletetitoli.TabIndex = 3
        Me.c_deletetitoli.Text = "Cancella i Titoli con tutti i relativi Dati, Operazioni, Allarmi e Grafici relati" & _
    "vi"
        Me.c_deletetitoli.UseVisualStyleBackColor = True
        '
        'c_deleteport
        '
        Me.c_deleteport.AutoSize = True
        Me.c_deleteport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deleteport.Location = New System.Drawing.Point(87, 63)
        Me.c_deleteport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deleteport.Name = "c_deleteport"
        Me.c_deleteport.Size = New System.Drawing.Size(393, 21)
        Me.c_deleteport.TabIndex = 2
        Me.c_deleteport.Text = "Cancella tutti i Portafogli con le relative Operazioni e Liste"
        Me.c_deleteport.UseVisualStyleBackColor = True
        '
        'c_deleteall
        '
        Me.c_deleteall.AutoSize = True
        Me.c_deleteall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_deleteall.Location = New System.Drawing.Point(29, 34)
        Me.c_deleteall.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.c_deleteall.Name = "c_deleteall"
        Me.c_deleteall.Size = New System.Drawing.Size(476, 21)
        Me.c_deleteall.TabIndex = 1
        Me.c_deleteall.Text = "Svuota completamente e ricompatta l'intero Database corrente dei Dati"
        Me.c_deleteall.UseVisualStyleBackColor = True
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-27, -23)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Selezionare la Funzione di Cancellazione"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'listacanc
        '
        Me.listacanc.FormattingEnabled = True
        Me.listacanc.HorizontalScrollbar = True
        Me.listacanc.ItemHeight = 16
        Me.listacanc.Items.AddRange(New Object() {"SVUOTA IL DATABASE DATI", "ELIMINA PORTAFOGLI", "ELIMINA TITOLI", "ELIMINA DATI STORICI", "ELIMINA DATI ODIERNI", "ELIMINA ENTITÀ GRAFICHE", "ELIMINA SL E TP", "ELIMINA ALLARMI SCATTATI"})
        Me.listacanc.Location = New System.Drawing.Point(5, 32)
        Me.listacanc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.listacanc.MultiColumn = True
        Me.listacanc.Name = "listacanc"
        Me.listacanc.Size = New System.Drawing.Size(219, 372)
        Me.listacanc.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Comandi preimpostati:"
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(51, 535)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(128, 31)
        Me.ButtonChiudi.TabIndex = 18
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(80, 412)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 72
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'f_elimina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(1032, 586)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.listacanc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_elimina"
        Me.Text = "Funzioni Avanzate di Cancellazione [Database: MomDatiVT.mdb] ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents l_prop As System.Windows.Forms.Label
    Friend WithEvents listacanc As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents eseguicancellazione As System.Windows.Forms.Button
    Friend WithEvents c_deleteall As System.Windows.Forms.CheckBox
    Friend WithEvents c_deletetitoli As System.Windows.Forms.CheckBox
    Friend WithEvents c_deleteport As System.Windows.Forms.CheckBox
    Friend WithEvents c_deletestorici As System.Windows.Forms.CheckBox
    Friend WithEvents c_deletealarm As System.Windows.Forms.CheckBox
    Friend WithEvents c_deletesltp As System.Windows.Forms.CheckBox
    Friend WithEvents c_deleteentita As System.Windows.Forms.CheckBox
    Friend WithEvents c_deleteeod As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents separatore1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents r_paniere As System.Windows.Forms.RadioButton
    Friend WithEvents r_alltitoli As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents r_periodo As System.Windows.Forms.RadioButton
    Friend WithEvents r_alldata As System.Windows.Forms.RadioButton
    Friend WithEvents r_titolo As System.Windows.Forms.RadioButton
    Friend WithEvents c_paniere As System.Windows.Forms.ComboBox
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
