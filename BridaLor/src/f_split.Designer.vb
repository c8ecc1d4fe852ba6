<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_split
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_split))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.eseguicancellazione = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.t_valore = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.r_dividi = New System.Windows.Forms.RadioButton
        Me.r_moltiplica = New System.Windows.Forms.RadioButton
        Me.r_split = New System.Windows.Forms.RadioButton
        Me.r_differenze = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.r_titolo = New System.Windows.Forms.RadioButton
        Me.r_alltitoli = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.l_help1 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
        Me.r_periodo = New System.Windows.Forms.RadioButton
        Me.r_alldata = New System.Windows.Forms.RadioButton
        Me.separatore1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.l_prop = New System.Windows.Forms.Label
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.aiuto = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Location = New System.Drawing.Point(5, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(793, 576)
        Me.Panel1.TabIndex = 4
        '
        'eseguicancellazione
        '
        Me.eseguicancellazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eseguicancellazione.ForeColor = System.Drawing.Color.Blue
        Me.eseguicancellazione.Image = Global.BridaLor.My.Resources.Resources.Cancella
        Me.eseguicancellazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eseguicancellazione.Location = New System.Drawing.Point(187, 528)
        Me.eseguicancellazione.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.eseguicancellazione.Name = "eseguicancellazione"
        Me.eseguicancellazione.Size = New System.Drawing.Size(399, 31)
        Me.eseguicancellazione.TabIndex = 11
        Me.eseguicancellazione.Text = "&Esegui l'Elaborazione con i Parametri selezionati"
        Me.eseguicancellazione.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.r_split)
        Me.GroupBox1.Controls.Add(Me.r_differenze)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.separatore1)
        Me.GroupBox1.Controls.Add(Me.Label4)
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
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.t_valore)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.r_dividi)
        Me.Panel4.Controls.Add(Me.r_moltiplica)
        Me.Panel4.Location = New System.Drawing.Point(59, 103)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(688, 70)
        Me.Panel4.TabIndex = 25
        '
        't_valore
        '
        Me.t_valore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_valore.Location = New System.Drawing.Point(465, 22)
        Me.t_valore.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_valore.Name = "t_valore"
        Me.t_valore.Size = New System.Drawing.Size(212, 23)
        Me.t_valore.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(404, 26)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Valore:"
        '
        'r_dividi
        '
        Me.r_dividi.AutoSize = True
        Me.r_dividi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_dividi.Location = New System.Drawing.Point(67, 39)
        Me.r_dividi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_dividi.Name = "r_dividi"
        Me.r_dividi.Size = New System.Drawing.Size(192, 21)
        Me.r_dividi.TabIndex = 3
        Me.r_dividi.Text = "Dividi per un Valore libero"
        Me.r_dividi.UseVisualStyleBackColor = True
        '
        'r_moltiplica
        '
        Me.r_moltiplica.AutoSize = True
        Me.r_moltiplica.Checked = True
        Me.r_moltiplica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_moltiplica.Location = New System.Drawing.Point(67, 10)
        Me.r_moltiplica.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_moltiplica.Name = "r_moltiplica"
        Me.r_moltiplica.Size = New System.Drawing.Size(216, 21)
        Me.r_moltiplica.TabIndex = 2
        Me.r_moltiplica.TabStop = True
        Me.r_moltiplica.Text = "Moltiplica per un Valore libero"
        Me.r_moltiplica.UseVisualStyleBackColor = True
        '
        'r_split
        '
        Me.r_split.AutoSize = True
        Me.r_split.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_split.Location = New System.Drawing.Point(29, 75)
        Me.r_split.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_split.Name = "r_split"
        Me.r_split.Size = New System.Drawing.Size(398, 21)
        Me.r_split.TabIndex = 1
        Me.r_split.Text = "Trasforma o effettua uno Split sui Valori della Serie Storica"
        Me.r_split.UseVisualStyleBackColor = True
        '
        'r_differenze
        '
        Me.r_differenze.AutoSize = True
        Me.r_differenze.Checked = True
        Me.r_differenze.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_differenze.Location = New System.Drawing.Point(29, 34)
        Me.r_differenze.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_differenze.Name = "r_differenze"
        Me.r_differenze.Size = New System.Drawing.Size(628, 21)
        Me.r_differenze.TabIndex = 0
        Me.r_differenze.TabStop = True
        Me.r_differenze.Text = "Ricalcola tutti i valori Percentuali di Differenza dei Prezzi Giornalieri rispetto" & _
            " ai giorni precedenti"
        Me.r_differenze.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(73, 201)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(673, 4)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(168, 209)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(362, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Applica le precedenti opzioni di Trasformazione sui Dati:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.r_titolo)
        Me.Panel3.Controls.Add(Me.r_alltitoli)
        Me.Panel3.Location = New System.Drawing.Point(169, 358)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(577, 70)
        Me.Panel3.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(323, 14)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 15)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "NOTA:  forte dispendio di memoria e tempo !!!"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.PictureBox1.Location = New System.Drawing.Point(299, 12)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 60
        Me.PictureBox1.TabStop = False
        '
        'r_titolo
        '
        Me.r_titolo.AutoSize = True
        Me.r_titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_titolo.Location = New System.Drawing.Point(51, 39)
        Me.r_titolo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_titolo.Name = "r_titolo"
        Me.r_titolo.Size = New System.Drawing.Size(150, 21)
        Me.r_titolo.TabIndex = 10
        Me.r_titolo.Text = "Seleziona un Titolo"
        Me.r_titolo.UseVisualStyleBackColor = True
        '
        'r_alltitoli
        '
        Me.r_alltitoli.AutoSize = True
        Me.r_alltitoli.Checked = True
        Me.r_alltitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_alltitoli.Location = New System.Drawing.Point(51, 10)
        Me.r_alltitoli.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_alltitoli.Name = "r_alltitoli"
        Me.r_alltitoli.Size = New System.Drawing.Size(241, 21)
        Me.r_alltitoli.TabIndex = 9
        Me.r_alltitoli.TabStop = True
        Me.r_alltitoli.Text = "Tutti i Titoli presenti nel Database"
        Me.r_alltitoli.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.l_help1)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.DTPicker2)
        Me.Panel2.Controls.Add(Me.DTPicker1)
        Me.Panel2.Controls.Add(Me.r_periodo)
        Me.Panel2.Controls.Add(Me.r_alldata)
        Me.Panel2.Location = New System.Drawing.Point(172, 230)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(575, 70)
        Me.Panel2.TabIndex = 19
        '
        'l_help1
        '
        Me.l_help1.AutoSize = True
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(320, 14)
        Me.l_help1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(255, 15)
        Me.l_help1.TabIndex = 59
        Me.l_help1.Text = "NOTA:  forte dispendio di memoria e tempo !!!"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(296, 12)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 58
        Me.PictureBox5.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(415, 41)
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
        Me.Label2.Location = New System.Drawing.Point(265, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "da:"
        '
        'DTPicker2
        '
        Me.DTPicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker2.Location = New System.Drawing.Point(440, 36)
        Me.DTPicker2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(111, 23)
        Me.DTPicker2.TabIndex = 8
        Me.DTPicker2.Value = New Date(2007, 12, 31, 0, 0, 0, 0)
        '
        'DTPicker1
        '
        Me.DTPicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker1.Location = New System.Drawing.Point(296, 37)
        Me.DTPicker1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(111, 23)
        Me.DTPicker1.TabIndex = 7
        Me.DTPicker1.Value = New Date(2007, 1, 1, 0, 0, 0, 0)
        '
        'r_periodo
        '
        Me.r_periodo.AutoSize = True
        Me.r_periodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_periodo.Location = New System.Drawing.Point(51, 39)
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
        Me.r_alldata.Location = New System.Drawing.Point(51, 10)
        Me.r_alldata.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.r_alldata.Name = "r_alldata"
        Me.r_alldata.Size = New System.Drawing.Size(162, 21)
        Me.r_alldata.TabIndex = 5
        Me.r_alldata.TabStop = True
        Me.r_alldata.Text = "Tutti i Dati in Archivio"
        Me.r_alldata.UseVisualStyleBackColor = True
        '
        'separatore1
        '
        Me.separatore1.Location = New System.Drawing.Point(160, 329)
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
        Me.Label4.Size = New System.Drawing.Size(367, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Applica le precedenti opzioni di Trasformazione sui Titoli:"
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = Global.BridaLor.My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-27, -23)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Funzioni Avanzate di Trasformazione delle Serie Storiche"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(652, 590)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(128, 31)
        Me.ButtonChiudi.TabIndex = 12
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(13, 590)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 72
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'f_split
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(805, 633)
        Me.Controls.Add(Me.aiuto)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_split"
        Me.Text = "Funzioni Avanzate di Trasformazione dei Dati ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents l_prop As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents eseguicancellazione As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents separatore1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents r_alltitoli As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents r_periodo As System.Windows.Forms.RadioButton
    Friend WithEvents r_alldata As System.Windows.Forms.RadioButton
    Friend WithEvents r_titolo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents r_differenze As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents r_dividi As System.Windows.Forms.RadioButton
    Friend WithEvents r_moltiplica As System.Windows.Forms.RadioButton
    Friend WithEvents r_split As System.Windows.Forms.RadioButton
    Friend WithEvents t_valore As System.Windows.Forms.TextBox
    Friend WithEvents l_help1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
