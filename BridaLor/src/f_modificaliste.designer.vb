<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_modificaliste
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_modificaliste))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.aiuto = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.t_cerca = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TrovaSuccessivo = New System.Windows.Forms.Button()
        Me.CercaTitolo = New System.Windows.Forms.Button()
        Me.edittitolo = New System.Windows.Forms.Button()
        Me.l_help1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.digita = New System.Windows.Forms.Button()
        Me.muovidx = New System.Windows.Forms.Button()
        Me.muovisx = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.treeListe = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.listtit = New System.Windows.Forms.ListBox()
        Me.elimina = New System.Windows.Forms.Button()
        Me.nuovo = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.c_listaliste = New System.Windows.Forms.ComboBox()
        Me.opzioniyahoo = New System.Windows.Forms.Button()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.aiuto)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.elimina)
        Me.GroupBox1.Controls.Add(Me.nuovo)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.c_listaliste)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1137, 670)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'aiuto
        '
        Me.aiuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aiuto.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.aiuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aiuto.Location = New System.Drawing.Point(1050, 22)
        Me.aiuto.Margin = New System.Windows.Forms.Padding(4)
        Me.aiuto.Name = "aiuto"
        Me.aiuto.Size = New System.Drawing.Size(68, 32)
        Me.aiuto.TabIndex = 72
        Me.aiuto.Text = "Aiuto"
        Me.aiuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aiuto.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.t_cerca)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.TrovaSuccessivo)
        Me.GroupBox2.Controls.Add(Me.CercaTitolo)
        Me.GroupBox2.Controls.Add(Me.edittitolo)
        Me.GroupBox2.Controls.Add(Me.l_help1)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.digita)
        Me.GroupBox2.Controls.Add(Me.muovidx)
        Me.GroupBox2.Controls.Add(Me.muovisx)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.treeListe)
        Me.GroupBox2.Controls.Add(Me.listtit)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 70)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1121, 592)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contenuto della Lista corrente:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(539, 27)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(49, 17)
        Me.Label69.TabIndex = 44
        Me.Label69.Text = "Cerca:"
        '
        't_cerca
        '
        Me.t_cerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_cerca.Location = New System.Drawing.Point(597, 24)
        Me.t_cerca.Margin = New System.Windows.Forms.Padding(4)
        Me.t_cerca.MaxLength = 60
        Me.t_cerca.Name = "t_cerca"
        Me.t_cerca.Size = New System.Drawing.Size(175, 23)
        Me.t_cerca.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(63, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(389, 37)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Creando una propria Lista per il Download dei Titoli da Yahoo si potrà popolare " & _
    "il Database in maniera personalizzata"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.PictureBox2.Location = New System.Drawing.Point(39, 35)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'TrovaSuccessivo
        '
        Me.TrovaSuccessivo.Image = Global.BridaLor.My.Resources.Resources.FindHS
        Me.TrovaSuccessivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TrovaSuccessivo.Location = New System.Drawing.Point(942, 20)
        Me.TrovaSuccessivo.Margin = New System.Windows.Forms.Padding(4)
        Me.TrovaSuccessivo.Name = "TrovaSuccessivo"
        Me.TrovaSuccessivo.Size = New System.Drawing.Size(167, 31)
        Me.TrovaSuccessivo.TabIndex = 3
        Me.TrovaSuccessivo.Text = "&Trova Successivo"
        Me.TrovaSuccessivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TrovaSuccessivo.UseVisualStyleBackColor = True
        '
        'CercaTitolo
        '
        Me.CercaTitolo.Image = Global.BridaLor.My.Resources.Resources.FindHS
        Me.CercaTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CercaTitolo.Location = New System.Drawing.Point(790, 20)
        Me.CercaTitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.CercaTitolo.Name = "CercaTitolo"
        Me.CercaTitolo.Size = New System.Drawing.Size(130, 31)
        Me.CercaTitolo.TabIndex = 2
        Me.CercaTitolo.Text = "&Cerca Titolo"
        Me.CercaTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CercaTitolo.UseVisualStyleBackColor = True
        '
        'edittitolo
        '
        Me.edittitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edittitolo.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.edittitolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.edittitolo.Location = New System.Drawing.Point(470, 274)
        Me.edittitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.edittitolo.Name = "edittitolo"
        Me.edittitolo.Size = New System.Drawing.Size(120, 44)
        Me.edittitolo.TabIndex = 6
        Me.edittitolo.Text = "Edita Selez."
        Me.edittitolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.edittitolo.UseVisualStyleBackColor = True
        '
        'l_help1
        '
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(152, 547)
        Me.l_help1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(437, 33)
        Me.l_help1.TabIndex = 37
        Me.l_help1.Text = "NOTA:  per selezionare i Titoli della Lista corrente potete utilizzare il mouse o" & _
    "ppure cliccare tenendo premuto CTRL (somma/sottrazione) o Shift (intervallo)"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.PictureBox1.Location = New System.Drawing.Point(130, 550)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'digita
        '
        Me.digita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digita.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.digita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.digita.Location = New System.Drawing.Point(25, 493)
        Me.digita.Margin = New System.Windows.Forms.Padding(4)
        Me.digita.Name = "digita"
        Me.digita.Size = New System.Drawing.Size(364, 31)
        Me.digita.TabIndex = 7
        Me.digita.Text = "Ricerca su Yahoo, Digita e Aggiungi Nuovi Titoli"
        Me.digita.UseVisualStyleBackColor = True
        '
        'muovidx
        '
        Me.muovidx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovidx.Image = Global.BridaLor.My.Resources.Resources.GoLtrHS
        Me.muovidx.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.muovidx.Location = New System.Drawing.Point(470, 191)
        Me.muovidx.Margin = New System.Windows.Forms.Padding(4)
        Me.muovidx.Name = "muovidx"
        Me.muovidx.Size = New System.Drawing.Size(120, 44)
        Me.muovidx.TabIndex = 5
        Me.muovidx.Text = "Cancella Selez."
        Me.muovidx.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.muovidx.UseVisualStyleBackColor = True
        '
        'muovisx
        '
        Me.muovisx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovisx.Image = Global.BridaLor.My.Resources.Resources.GoRtlHS
        Me.muovisx.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.muovisx.Location = New System.Drawing.Point(470, 139)
        Me.muovisx.Margin = New System.Windows.Forms.Padding(4)
        Me.muovisx.Name = "muovisx"
        Me.muovisx.Size = New System.Drawing.Size(120, 44)
        Me.muovisx.TabIndex = 4
        Me.muovisx.Text = "Aggiungi Selez."
        Me.muovisx.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.muovisx.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(594, 63)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(473, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Selezionare i Titoli o le Liste predefinite da aggiungere alla Lista corrente:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 67)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 17)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Lista alfabetica dei Titoli da scaricare con i relativi Ticker:"
        '
        'treeListe
        '
        Me.treeListe.CheckBoxes = True
        Me.treeListe.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeListe.FullRowSelect = True
        Me.treeListe.HideSelection = False
        Me.treeListe.ImageIndex = 10
        Me.treeListe.ImageList = Me.ImageList1
        Me.treeListe.Location = New System.Drawing.Point(598, 82)
        Me.treeListe.Margin = New System.Windows.Forms.Padding(4)
        Me.treeListe.Name = "treeListe"
        Me.treeListe.SelectedImageIndex = 10
        Me.treeListe.Size = New System.Drawing.Size(512, 502)
        Me.treeListe.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "openfolderHS.png")
        Me.ImageList1.Images.SetKeyName(1, "openHS.png")
        Me.ImageList1.Images.SetKeyName(2, "NewDocumentHS.png")
        Me.ImageList1.Images.SetKeyName(3, "NewFolderHS.png")
        Me.ImageList1.Images.SetKeyName(4, "Folder.ico")
        Me.ImageList1.Images.SetKeyName(5, "Web_WebConfig.ico")
        Me.ImageList1.Images.SetKeyName(6, "UtilityText.ico")
        Me.ImageList1.Images.SetKeyName(7, "folderopen.ico")
        Me.ImageList1.Images.SetKeyName(8, "GraficoJC.png")
        Me.ImageList1.Images.SetKeyName(9, "Grafico.png")
        Me.ImageList1.Images.SetKeyName(10, "GoRtlHS.png")
        '
        'listtit
        '
        Me.listtit.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listtit.FormattingEnabled = True
        Me.listtit.HorizontalScrollbar = True
        Me.listtit.ItemHeight = 15
        Me.listtit.Location = New System.Drawing.Point(8, 86)
        Me.listtit.Margin = New System.Windows.Forms.Padding(4)
        Me.listtit.Name = "listtit"
        Me.listtit.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listtit.Size = New System.Drawing.Size(454, 394)
        Me.listtit.Sorted = True
        Me.listtit.TabIndex = 0
        '
        'elimina
        '
        Me.elimina.Image = Global.BridaLor.My.Resources.Resources.Cancella
        Me.elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.elimina.Location = New System.Drawing.Point(666, 26)
        Me.elimina.Margin = New System.Windows.Forms.Padding(4)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(191, 31)
        Me.elimina.TabIndex = 2
        Me.elimina.Text = "&Elimina la Lista Corrente"
        Me.elimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.elimina.UseVisualStyleBackColor = True
        '
        'nuovo
        '
        Me.nuovo.Image = Global.BridaLor.My.Resources.Resources.NewDocumentHS
        Me.nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuovo.Location = New System.Drawing.Point(466, 26)
        Me.nuovo.Margin = New System.Windows.Forms.Padding(4)
        Me.nuovo.Name = "nuovo"
        Me.nuovo.Size = New System.Drawing.Size(191, 31)
        Me.nuovo.TabIndex = 1
        Me.nuovo.Text = "Crea una &Nuova Lista"
        Me.nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.nuovo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 10)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(214, 17)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Seleziona la Lista Titoli corrente:"
        '
        'c_listaliste
        '
        Me.c_listaliste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listaliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listaliste.FormattingEnabled = True
        Me.c_listaliste.Location = New System.Drawing.Point(16, 29)
        Me.c_listaliste.Margin = New System.Windows.Forms.Padding(4)
        Me.c_listaliste.MaxDropDownItems = 24
        Me.c_listaliste.MaxLength = 60
        Me.c_listaliste.Name = "c_listaliste"
        Me.c_listaliste.Size = New System.Drawing.Size(363, 25)
        Me.c_listaliste.TabIndex = 0
        '
        'opzioniyahoo
        '
        Me.opzioniyahoo.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.opzioniyahoo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.opzioniyahoo.Location = New System.Drawing.Point(13, 682)
        Me.opzioniyahoo.Margin = New System.Windows.Forms.Padding(4)
        Me.opzioniyahoo.Name = "opzioniyahoo"
        Me.opzioniyahoo.Size = New System.Drawing.Size(201, 31)
        Me.opzioniyahoo.TabIndex = 1
        Me.opzioniyahoo.Text = "&Opzioni Avanzate Yahoo"
        Me.opzioniyahoo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opzioniyahoo.UseVisualStyleBackColor = True
        Me.opzioniyahoo.Visible = False
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(1028, 682)
        Me.ButtonChiudi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(115, 31)
        Me.ButtonChiudi.TabIndex = 0
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'f_modificaliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1156, 726)
        Me.Controls.Add(Me.opzioniyahoo)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_modificaliste"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione delle Liste Titoli per il Download Dati da Yahoo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents treeListe As System.Windows.Forms.TreeView
    Friend WithEvents listtit As System.Windows.Forms.ListBox
    Friend WithEvents elimina As System.Windows.Forms.Button
    Friend WithEvents nuovo As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents c_listaliste As System.Windows.Forms.ComboBox
    Friend WithEvents opzioniyahoo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents muovidx As System.Windows.Forms.Button
    Friend WithEvents muovisx As System.Windows.Forms.Button
    Friend WithEvents digita As System.Windows.Forms.Button
    Friend WithEvents l_help1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents edittitolo As System.Windows.Forms.Button
    Friend WithEvents CercaTitolo As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TrovaSuccessivo As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents t_cerca As System.Windows.Forms.TextBox
    Friend WithEvents aiuto As System.Windows.Forms.Button
End Class
