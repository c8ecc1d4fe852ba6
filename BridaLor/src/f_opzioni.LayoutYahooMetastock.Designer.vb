Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_opzioni))
        Me.GroupBox20.Controls.Add(Me.caricamodexcel)
        Me.GroupBox20.Controls.Add(Me.salvamodexcel)
        Me.GroupBox20.Controls.Add(Me.c_colvol)
        Me.GroupBox20.Controls.Add(Me.Label39)
        Me.GroupBox20.Controls.Add(Me.c_colmax)
        Me.GroupBox20.Controls.Add(Me.Label38)
        Me.GroupBox20.Controls.Add(Me.c_colmin)
        Me.GroupBox20.Controls.Add(Me.Label37)
        Me.GroupBox20.Controls.Add(Me.c_colopen)
        Me.GroupBox20.Controls.Add(Me.Label36)
        Me.GroupBox20.Controls.Add(Me.c_colclose)
        Me.GroupBox20.Controls.Add(Me.Label34)
        Me.GroupBox20.Controls.Add(Me.c_coldata)
        Me.GroupBox20.Controls.Add(Me.Label33)
        Me.GroupBox20.Controls.Add(Me.c_colticker)
        Me.GroupBox20.Controls.Add(Me.Label35)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(53, 176)
        Me.GroupBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox20.Size = New System.Drawing.Size(739, 341)
        Me.GroupBox20.TabIndex = 59
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Definizione del Foglio di Excel per l'aggiornamento:"
        '
        'c_coldiff
        '
        Me.c_coldiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_coldiff.FormattingEnabled = True
        Me.c_coldiff.Location = New System.Drawing.Point(583, 127)
        Me.c_coldiff.Margin = New System.Windows.Forms.Padding(4)
        Me.c_coldiff.MaxDropDownItems = 24
        Me.c_coldiff.MaxLength = 60
        Me.c_coldiff.Name = "c_coldiff"
        Me.c_coldiff.Size = New System.Drawing.Size(121, 25)
        Me.c_coldiff.TabIndex = 45
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(29, 130)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(492, 17)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "Colonna con il campo DIFF (differenza % rispetto al prezzo del giorno prima):"
        '
        'caricamodexcel
        '
        Me.caricamodexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caricamodexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.caricamodexcel.Location = New System.Drawing.Point(401, 302)
        Me.caricamodexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.caricamodexcel.Name = "caricamodexcel"
        Me.caricamodexcel.Size = New System.Drawing.Size(280, 30)
        Me.caricamodexcel.TabIndex = 51
        Me.caricamodexcel.Text = "Carica la Definizione da File Modello"
        Me.caricamodexcel.UseVisualStyleBackColor = True
        '
        'salvamodexcel
        '
        Me.salvamodexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvamodexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salvamodexcel.Location = New System.Drawing.Point(59, 302)
        Me.salvamodexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.salvamodexcel.Name = "salvamodexcel"
        Me.salvamodexcel.Size = New System.Drawing.Size(280, 30)
        Me.salvamodexcel.TabIndex = 50
        Me.salvamodexcel.Text = "Salva la Definizione su File Modello"
        Me.salvamodexcel.UseVisualStyleBackColor = True
        '
        'c_colvol
        '
        Me.c_colvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colvol.FormattingEnabled = True
        Me.c_colvol.Location = New System.Drawing.Point(583, 260)
        Me.c_colvol.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colvol.MaxDropDownItems = 24
        Me.c_colvol.MaxLength = 60
        Me.c_colvol.Name = "c_colvol"
        Me.c_colvol.Size = New System.Drawing.Size(121, 25)
        Me.c_colvol.TabIndex = 49
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(29, 263)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(339, 17)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "Colonna con il campo VOLUME (volume giornaliero):"
        '
        'c_colmax
        '
        Me.c_colmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colmax.FormattingEnabled = True
        Me.c_colmax.Location = New System.Drawing.Point(583, 226)
        Me.c_colmax.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colmax.MaxDropDownItems = 24
        Me.c_colmax.MaxLength = 60
        Me.c_colmax.Name = "c_colmax"
        Me.c_colmax.Size = New System.Drawing.Size(121, 25)
        Me.c_colmax.TabIndex = 48
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(29, 230)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(320, 17)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = "Colonna con il campo MAX (massimo di giornata):"
        '
        'c_colmin
        '
        Me.c_colmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colmin.FormattingEnabled = True
        Me.c_colmin.Location = New System.Drawing.Point(583, 193)
        Me.c_colmin.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colmin.MaxDropDownItems = 24
        Me.c_colmin.MaxLength = 60
        Me.c_colmin.Name = "c_colmin"
        Me.c_colmin.Size = New System.Drawing.Size(121, 25)
        Me.c_colmin.TabIndex = 47
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(29, 197)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(304, 17)
        Me.Label37.TabIndex = 27
        Me.Label37.Text = "Colonna con il campo MIN (minimo di giornata):"
        '
        'c_colopen
        '
        Me.c_colopen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colopen.FormattingEnabled = True
        Me.c_colopen.Location = New System.Drawing.Point(583, 160)
        Me.c_colopen.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colopen.MaxDropDownItems = 24
        Me.c_colopen.MaxLength = 60
        Me.c_colopen.Name = "c_colopen"
        Me.c_colopen.Size = New System.Drawing.Size(121, 25)
        Me.c_colopen.TabIndex = 46
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(29, 164)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(258, 17)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Colonna con il campo OPEN (apertura):"
        '
        'c_colclose
        '
        Me.c_colclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colclose.FormattingEnabled = True
        Me.c_colclose.Location = New System.Drawing.Point(583, 94)
        Me.c_colclose.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colclose.MaxDropDownItems = 24
        Me.c_colclose.MaxLength = 60
        Me.c_colclose.Name = "c_colclose"
        Me.c_colclose.Size = New System.Drawing.Size(121, 25)
        Me.c_colclose.TabIndex = 44
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(29, 97)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(340, 17)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "Colonna con il campo CLOSE/LAST (prezzo attuale):"
        '
        'c_coldata
        '
        Me.c_coldata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_coldata.FormattingEnabled = True
        Me.c_coldata.Location = New System.Drawing.Point(583, 60)
        Me.c_coldata.Margin = New System.Windows.Forms.Padding(4)
        Me.c_coldata.MaxDropDownItems = 24
        Me.c_coldata.MaxLength = 60
        Me.c_coldata.Name = "c_coldata"
        Me.c_coldata.Size = New System.Drawing.Size(121, 25)
        Me.c_coldata.TabIndex = 43
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(29, 64)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(424, 17)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Colonna con il campo DATA (solo Data senza orario se presente):"
        '
        'c_colticker
        '
        Me.c_colticker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colticker.FormattingEnabled = True
        Me.c_colticker.Location = New System.Drawing.Point(583, 27)
        Me.c_colticker.Margin = New System.Windows.Forms.Padding(4)
        Me.c_colticker.MaxDropDownItems = 24
        Me.c_colticker.MaxLength = 60
        Me.c_colticker.Name = "c_colticker"
        Me.c_colticker.Size = New System.Drawing.Size(121, 25)
        Me.c_colticker.TabIndex = 43
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(29, 31)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(541, 17)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Colonna con il campo TICKER (Simbolo che verrà cercato nel Ticker2 di Miroto):"
        '
        't_nomefoglio
        '
        Me.t_nomefoglio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nomefoglio.Location = New System.Drawing.Point(431, 140)
        Me.t_nomefoglio.Margin = New System.Windows.Forms.Padding(4)
        Me.t_nomefoglio.MaxLength = 60
        Me.t_nomefoglio.Name = "t_nomefoglio"
        Me.t_nomefoglio.Size = New System.Drawing.Size(216, 23)
        Me.t_nomefoglio.TabIndex = 42
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(515, 585)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(218, 17)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "secondi (minimo 5, massimo 500)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(49, 144)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(361, 17)
        Me.Label41.TabIndex = 37
        Me.Label41.Text = "Nome del Foglio di Lavoro del File Excel a cui collegarsi:"
        '
        't_secondiexcel
        '
        Me.t_secondiexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_secondiexcel.Location = New System.Drawing.Point(449, 581)
        Me.t_secondiexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_secondiexcel.MaxLength = 60
        Me.t_secondiexcel.Name = "t_secondiexcel"
        Me.t_secondiexcel.Size = New System.Drawing.Size(61, 23)
        Me.t_secondiexcel.TabIndex = 53
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox21.Location = New System.Drawing.Point(21, 542)
        Me.PictureBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 40
        Me.PictureBox21.TabStop = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Location = New System.Drawing.Point(21, 564)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox17.TabIndex = 39
        Me.GroupBox17.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(48, 540)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(451, 24)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Ripetizione ciclica dell'aggiornamento da Excel"
        '
        'ch_ripetiexcel
        '
        Me.ch_ripetiexcel.AutoSize = True
        Me.ch_ripetiexcel.Location = New System.Drawing.Point(53, 583)
        Me.ch_ripetiexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_ripetiexcel.Name = "ch_ripetiexcel"
        Me.ch_ripetiexcel.Size = New System.Drawing.Size(341, 21)
        Me.ch_ripetiexcel.TabIndex = 52
        Me.ch_ripetiexcel.Text = "Ripeti l'aggiornamento dei Dati da File Excel ogni:"
        Me.ch_ripetiexcel.UseVisualStyleBackColor = True
        '
        'sfogliaexcel
        '
        Me.sfogliaexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sfogliaexcel.Location = New System.Drawing.Point(676, 105)
        Me.sfogliaexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.sfogliaexcel.Name = "sfogliaexcel"
        Me.sfogliaexcel.Size = New System.Drawing.Size(116, 30)
        Me.sfogliaexcel.TabIndex = 41
        Me.sfogliaexcel.Text = "Sfoglia"
        Me.sfogliaexcel.UseVisualStyleBackColor = True
        '
        't_fileexcel
        '
        Me.t_fileexcel.Location = New System.Drawing.Point(53, 108)
        Me.t_fileexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_fileexcel.Name = "t_fileexcel"
        Me.t_fileexcel.Size = New System.Drawing.Size(593, 22)
        Me.t_fileexcel.TabIndex = 40
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox15.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 5
        Me.PictureBox15.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(49, 89)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(342, 17)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "File Excel per l'aggiornamento automatico Real Time:"
        '
        'ch_visoptexcel
        '
        Me.ch_visoptexcel.AutoSize = True
        Me.ch_visoptexcel.Location = New System.Drawing.Point(53, 50)
        Me.ch_visoptexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visoptexcel.Name = "ch_visoptexcel"
        Me.ch_visoptexcel.Size = New System.Drawing.Size(624, 21)
        Me.ch_visoptexcel.TabIndex = 39
        Me.ch_visoptexcel.Text = "Visualizza questa finestra di Impostazione prima di ogni lancio dell'Aggiornamento" & _
    " RT da Excel"
        Me.ch_visoptexcel.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(48, 9)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(458, 24)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Parametri Generali dell'aggiornamento da Excel"
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-1, -17)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(27, 12, 27, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(844, 90)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Opzioni generali del programma Miroto Trader"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p02Metastock
        '
        Me.p02Metastock.Controls.Add(Me.CartFintrade)
        Me.p02Metastock.Controls.Add(Me.c_numfieldms)
        Me.p02Metastock.Controls.Add(Me.Label66)
        Me.p02Metastock.Controls.Add(Me.ch_aggdescr)
        Me.p02Metastock.Controls.Add(Me.Label18)
        Me.p02Metastock.Controls.Add(Me.PictureBox11)
        Me.p02Metastock.Controls.Add(Me.ch_creatitoli)
        Me.p02Metastock.Controls.Add(Me.r_importadef)
        Me.p02Metastock.Controls.Add(Me.g_datirecenti)
        Me.p02Metastock.Controls.Add(Me.l_help1)
        Me.p02Metastock.Controls.Add(Me.PictureBox5)
        Me.p02Metastock.Controls.Add(Me.r_importrecenti)
        Me.p02Metastock.Controls.Add(Me.r_importall)
        Me.p02Metastock.Controls.Add(Me.sfogliams)
        Me.p02Metastock.Controls.Add(Me.t_pathms)
        Me.p02Metastock.Controls.Add(Me.PictureBox6)
        Me.p02Metastock.Controls.Add(Me.Label11)
        Me.p02Metastock.Controls.Add(Me.ch_visualizzaopt)
        Me.p02Metastock.Controls.Add(Me.GroupBox5)
        Me.p02Metastock.Controls.Add(Me.Label12)
        Me.p02Metastock.Location = New System.Drawing.Point(1333, 63)
        Me.p02Metastock.Margin = New System.Windows.Forms.Padding(4)
        Me.p02Metastock.Name = "p02Metastock"
        Me.p02Metastock.Size = New System.Drawing.Size(832, 625)
        Me.p02Metastock.TabIndex = 4
        '
        'CartFintrade
        '
        Me.CartFintrade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CartFintrade.Location = New System.Drawing.Point(603, 99)
        Me.CartFintrade.Margin = New System.Windows.Forms.Padding(4)
        Me.CartFintrade.Name = "CartFintrade"
        Me.CartFintrade.Size = New System.Drawing.Size(219, 30)
        Me.CartFintrade.TabIndex = 2
        Me.CartFintrade.Text = "Imposta cartella Winborsa MDC"
        Me.CartFintrade.UseVisualStyleBackColor = True
        '
        'c_numfieldms
        '
        Me.c_numfieldms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_numfieldms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numfieldms.FormattingEnabled = True
        Me.c_numfieldms.Location = New System.Drawing.Point(515, 219)
        Me.c_numfieldms.Margin = New System.Windows.Forms.Padding(4)
        Me.c_numfieldms.MaxDropDownItems = 24
        Me.c_numfieldms.MaxLength = 60
        Me.c_numfieldms.Name = "c_numfieldms"
        Me.c_numfieldms.Size = New System.Drawing.Size(80, 25)
        Me.c_numfieldms.Sorted = True
        Me.c_numfieldms.TabIndex = 32
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(136, 223)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(372, 17)
        Me.Label66.TabIndex = 64
        Me.Label66.Text = "Tipo di File Dati Metastock da leggere (Numero di Campi):"
        '
        'ch_aggdescr
        '
        Me.ch_aggdescr.AutoSize = True
        Me.ch_aggdescr.Location = New System.Drawing.Point(53, 578)
        Me.ch_aggdescr.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_aggdescr.Name = "ch_aggdescr"
        Me.ch_aggdescr.Size = New System.Drawing.Size(649, 21)
        Me.ch_aggdescr.TabIndex = 38
        Me.ch_aggdescr.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Miroto ad ogni importazione " & _
    "da File Metastock"
        Me.ch_aggdescr.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(193, 176)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(599, 36)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = resources.GetString("Label18.Text")
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.Help
        Me.PictureBox11.Location = New System.Drawing.Point(169, 174)
        Me.PictureBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 61
        Me.PictureBox11.TabStop = False
        '
        'ch_creatitoli
        '
        Me.ch_creatitoli.AutoSize = True
        Me.ch_creatitoli.Location = New System.Drawing.Point(53, 546)
        Me.ch_creatitoli.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_creatitoli.Name = "ch_creatitoli"
        Me.ch_creatitoli.Size = New System.Drawing.Size(648, 21)
        Me.ch_creatitoli.TabIndex = 37
        Me.ch_creatitoli.Text = "Durante l'importazione Crea tutti i Titoli incontrati che non sono presenti nell'A" & _
    "rchivio di Miroto"
        Me.ch_creatitoli.UseVisualStyleBackColor = True
        '
        'r_importadef
        '
        Me.r_importadef.AutoSize = True
        Me.r_importadef.Checked = True
        Me.r_importadef.Location = New System.Drawing.Point(53, 149)
        Me.r_importadef.Margin = New System.Windows.Forms.Padding(4)
        Me.r_importadef.Name = "r_importadef"
        Me.r_importadef.Size = New System.Drawing.Size(720, 21)
        Me.r_importadef.TabIndex = 31
        Me.r_importadef.TabStop = True
        Me.r_importadef.Text = "Importa solo le Definizioni dei Titoli senza i Dati (per consultare direttamente i" & _
    " Titoli sulla Base Dati Metastock)"
        Me.r_importadef.UseVisualStyleBackColor = True
        '
        'g_datirecenti
        '
        Me.g_datirecenti.Controls.Add(Me.Label17)
        Me.g_datirecenti.Controls.Add(Me.PictureBox10)
        Me.g_datirecenti.Controls.Add(Me.ch_split)
        Me.g_datirecenti.Controls.Add(Me.Label10)
        Me.g_datirecenti.Controls.Add(Me.c_numerogg)
        Me.g_datirecenti.Controls.Add(Me.Label9)
        Me.g_datirecenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.g_datirecenti.Location = New System.Drawing.Point(107, 299)
        Me.g_datirecenti.Margin = New System.Windows.Forms.Padding(4)
        Me.g_datirecenti.Name = "g_datirecenti"
        Me.g_datirecenti.Padding = New System.Windows.Forms.Padding(4)
        Me.g_datirecenti.Size = New System.Drawing.Size(663, 151)
        Me.g_datirecenti.TabIndex = 58
        Me.g_datirecenti.TabStop = False
        Me.g_datirecenti.Text = "Opzioni Aggiornamento Dati Recenti:"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(83, 108)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(499, 36)
        Me.Label17.TabIndex = 59
        Me.Label17.Text = "NOTA:  selezionando questa opzione, verrà importata l'intera Serie Storica del Ti" & _
    "tolo se nella Base Dati Metastock verrà riscontrata l'esecuzione di una nuova op" & _
    "erazione di Split."
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.Help
        Me.PictureBox10.Location = New System.Drawing.Point(59, 106)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 58
        Me.PictureBox10.TabStop = False
        '
        'ch_split
        '
        Me.ch_split.AutoSize = True
        Me.ch_split.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_split.Location = New System.Drawing.Point(33, 80)
        Me.ch_split.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_split.Name = "ch_split"
        Me.ch_split.Size = New System.Drawing.Size(512, 21)
        Me.ch_split.TabIndex = 35
        Me.ch_split.Text = "Verifica eventuali Split effettuati sui Titoli da aggiornare anche su Miroto"
        Me.ch_split.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(397, 36)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Giornate"
        '
        'c_numerogg
        '
        Me.c_numerogg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numerogg.FormattingEnabled = True
        Me.c_numerogg.Location = New System.Drawing.Point(244, 32)
        Me.c_numerogg.Margin = New System.Windows.Forms.Padding(4)
        Me.c_numerogg.MaxDropDownItems = 24
        Me.c_numerogg.MaxLength = 60
        Me.c_numerogg.Name = "c_numerogg"
        Me.c_numerogg.Size = New System.Drawing.Size(140, 25)
        Me.c_numerogg.TabIndex = 34
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 36)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Aggiorna solo i Dati delle ultime"
        '
        'l_help1
        '
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(189, 501)
        Me.l_help1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(416, 17)
        Me.l_help1.TabIndex = 57
        Me.l_help1.Text = "NOTA:  selezionando questa opzione l'importazione sarà molto lenta !!!"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(165, 497)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 56
        Me.PictureBox5.TabStop = False
        '
        'r_importrecenti
        '
        Me.r_importrecenti.AutoSize = True
        Me.r_importrecenti.Location = New System.Drawing.Point(53, 268)
        Me.r_importrecenti.Margin = New System.Windows.Forms.Padding(4)
        Me.r_importrecenti.Name = "r_importrecenti"
        Me.r_importrecenti.Size = New System.Drawing.Size(693, 21)
        Me.r_importrecenti.TabIndex = 33
        Me.r_importrecenti.Text = "Importa solo i Dati più Recenti (Aggiornamento per allineare i Dati di Miroto a" & _
    "lla Base Dati Metastock)"
        Me.r_importrecenti.UseVisualStyleBackColor = True
        '
        'r_importall
        '
        Me.r_importall.AutoSize = True
        Me.r_importall.Location = New System.Drawing.Point(53, 474)
        Me.r_importall.Margin = New System.Windows.Forms.Padding(4)
        Me.r_importall.Name = "r_importall"
        Me.r_importall.Size = New System.Drawing.Size(568, 21)
        Me.r_importall.TabIndex = 36
        Me.r_importall.Text = "Importa nell'Archivio di Miroto tutti i Dati di tutti i Titoli presenti nei Fil" & _
    "es Metastock"
        Me.r_importall.UseVisualStyleBackColor = True
        '
        'sfogliams
        '
        Me.sfogliams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sfogliams.Location = New System.Drawing.Point(515, 99)
        Me.sfogliams.Margin = New System.Windows.Forms.Padding(4)
        Me.sfogliams.Name = "sfogliams"
        Me.sfogliams.Size = New System.Drawing.Size(80, 30)
        Me.sfogliams.TabIndex = 1
        Me.sfogliams.Text = "Sfoglia"
        Me.sfogliams.UseVisualStyleBackColor = True
        '
        't_pathms
        '
        Me.t_pathms.Location = New System.Drawing.Point(53, 103)
        Me.t_pathms.Margin = New System.Windows.Forms.Padding(4)
        Me.t_pathms.Name = "t_pathms"
        Me.t_pathms.Size = New System.Drawing.Size(438, 22)
        Me.t_pathms.TabIndex = 0
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Metastock
        Me.PictureBox6.Location = New System.Drawing.Point(21, 10)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(49, 84)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 17)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Cartella Principale della Base Dati Metastock:"
        '
        'ch_visualizzaopt
        '
        Me.ch_visualizzaopt.AutoSize = True
        Me.ch_visualizzaopt.Location = New System.Drawing.Point(53, 50)
        Me.ch_visualizzaopt.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_visualizzaopt.Name = "ch_visualizzaopt"
        Me.ch_visualizzaopt.Size = New System.Drawing.Size(595, 21)
        Me.ch_visualizzaopt.TabIndex = 28
        Me.ch_visualizzaopt.Text = "Visualizza questa finestra di Impostazione prima di ogni Aggiornamento Dati da Me" & _
    "tastock"
        Me.ch_visualizzaopt.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(21, 32)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(48, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(434, 24)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Parametri dell'importazione da file Metastock"
        '
        'p01Yahoo
        '
        Me.p01Yahoo.Controls.Add(Me.l_text)
        Me.p01Yahoo.Controls.Add(Me.Picture1)
        Me.p01Yahoo.Controls.Add(Me.Label6)
        Me.p01Yahoo.Controls.Add(Me.c_intervallostorici)
        Me.p01Yahoo.Controls.Add(Me.l_aldt)
        Me.p01Yahoo.Controls.Add(Me.DTPicker2)
        Me.p01Yahoo.Controls.Add(Me.DTPicker1)
        Me.p01Yahoo.Controls.Add(Me.r_storiciperiodo)
        Me.p01Yahoo.Controls.Add(Me.r_storici5y)
        Me.p01Yahoo.Controls.Add(Me.opzioniavanzatey)
        Me.p01Yahoo.Controls.Add(Me.Label5)
        Me.p01Yahoo.Controls.Add(Me.PictureBox9)
        Me.p01Yahoo.Controls.Add(Me.GroupBox8)
        Me.p01Yahoo.Controls.Add(Me.Label16)
        Me.p01Yahoo.Controls.Add(Me.ch_importdescr)
        Me.p01Yahoo.Controls.Add(Me.t_lanciohhmm)
        Me.p01Yahoo.Controls.Add(Me.ch_lanciogg)
        Me.p01Yahoo.Controls.Add(Me.ch_dwnlavvio)
        Me.p01Yahoo.Controls.Add(Me.ch_lferiali)
        Me.p01Yahoo.Controls.Add(Me.t_ahhmm)
        Me.p01Yahoo.Controls.Add(Me.l_alle)
        Me.p01Yahoo.Controls.Add(Me.t_dahhmm)
        Me.p01Yahoo.Controls.Add(Me.ch_lintervallo)
        Me.p01Yahoo.Controls.Add(Me.l_minuti)
        Me.p01Yahoo.Controls.Add(Me.t_minuti)
        Me.p01Yahoo.Controls.Add(Me.PictureBox8)
        Me.p01Yahoo.Controls.Add(Me.GroupBox7)
        Me.p01Yahoo.Controls.Add(Me.Label14)
        Me.p01Yahoo.Controls.Add(Me.ch_ciclico)
        Me.p01Yahoo.Controls.Add(Me.ch_eliminatxt)
        Me.p01Yahoo.Controls.Add(Me.PictureBox7)
        Me.p01Yahoo.Controls.Add(Me.GroupBox6)
        Me.p01Yahoo.Controls.Add(Me.Label15)
        Me.p01Yahoo.Controls.Add(Me.gestliste2)
        Me.p01Yahoo.Controls.Add(Me.c_listaodierni)
        Me.p01Yahoo.Controls.Add(Me.Label7)
        Me.p01Yahoo.Controls.Add(Me.gestliste)
        Me.p01Yahoo.Controls.Add(Me.c_listastorici)
        Me.p01Yahoo.Controls.Add(Me.Label13)
        Me.p01Yahoo.Controls.Add(Me.PictureBox3)
        Me.p01Yahoo.Controls.Add(Me.ch_importa)
        Me.p01Yahoo.Controls.Add(Me.GroupBox2)
        Me.p01Yahoo.Controls.Add(Me.PictureBox4)
        Me.p01Yahoo.Controls.Add(Me.ch_creatit)
        Me.p01Yahoo.Controls.Add(Me.GroupBox3)
        Me.p01Yahoo.Controls.Add(Me.Label8)
        Me.p01Yahoo.Location = New System.Drawing.Point(1333, 63)
        Me.p01Yahoo.Margin = New System.Windows.Forms.Padding(4)
        Me.p01Yahoo.Name = "p01Yahoo"
        Me.p01Yahoo.Size = New System.Drawing.Size(832, 625)
        Me.p01Yahoo.TabIndex = 3
        '
        'l_text
        '
        Me.l_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_text.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_text.Location = New System.Drawing.Point(122, 94)
        Me.l_text.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_text.Name = "l_text"
        Me.l_text.Size = New System.Drawing.Size(274, 34)
        Me.l_text.TabIndex = 61
        Me.l_text.Text = "Creando le proprie liste per il Download si potrà facimente personalizzare il data" & _
    "base Titoli"
        '
        'Picture1
        '
        Me.Picture1.Image = My.Resources.Resources.Help
        Me.Picture1.Location = New System.Drawing.Point(98, 97)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(16, 16)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 60
        Me.Picture1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 140)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(238, 17)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Opzioni per il Download degli Storici:"
        '
        'c_intervallostorici
        '
        Me.c_intervallostorici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_intervallostorici.FormattingEnabled = True
        Me.c_intervallostorici.Location = New System.Drawing.Point(685, 166)
        Me.c_intervallostorici.Margin = New System.Windows.Forms.Padding(4)
        Me.c_intervallostorici.MaxDropDownItems = 24
        Me.c_intervallostorici.MaxLength = 60
        Me.c_intervallostorici.Name = "c_intervallostorici"
        Me.c_intervallostorici.Size = New System.Drawing.Size(120, 25)
        Me.c_intervallostorici.TabIndex = 5
        '
        'l_aldt
        '
        Me.l_aldt.AutoSize = True
        Me.l_aldt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_aldt.Location = New System.Drawing.Point(535, 171)
        Me.l_aldt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_aldt.Name = "l_aldt"
        Me.l_aldt.Size = New System.Drawing.Size(23, 17)
        Me.l_aldt.TabIndex = 57
        Me.l_aldt.Text = "al:"
        '
        'DTPicker2
        '
        Me.DTPicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker2.Location = New System.Drawing.Point(559, 166)
        Me.DTPicker2.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(111, 23)
        Me.DTPicker2.TabIndex = 4
        Me.DTPicker2.Value = New Date(2007, 12, 31, 0, 0, 0, 0)
        '
        'DTPicker1
        '
        Me.DTPicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker1.Location = New System.Drawing.Point(421, 166)
        Me.DTPicker1.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(111, 23)
        Me.DTPicker1.TabIndex = 3
        Me.DTPicker1.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'r_storiciperiodo
        '
        Me.r_storiciperiodo.AutoSize = True
        Me.r_storiciperiodo.Location = New System.Drawing.Point(256, 168)
        Me.r_storiciperiodo.Margin = New System.Windows.Forms.Padding(4)
        Me.r_storiciperiodo.Name = "r_storiciperiodo"
        Me.r_storiciperiodo.Size = New System.Drawing.Size(165, 21)
        Me.r_storiciperiodo.TabIndex = 2
        Me.r_storiciperiodo.TabStop = True
        Me.r_storiciperiodo.Text = "Scarica il periodo dal:"
        Me.r_storiciperiodo.UseVisualStyleBackColor = True
        '
        'r_storici5y
        '
        Me.r_storici5y.AutoSize = True
        Me.r_storici5y.Checked = True
        Me.r_storici5y.Location = New System.Drawing.Point(53, 168)
        Me.r_storici5y.Margin = New System.Windows.Forms.Padding(4)
        Me.r_storici5y.Name = "r_storici5y"
        Me.r_storici5y.Size = New System.Drawing.Size(173, 21)
        Me.r_storici5y.TabIndex = 8
        Me.r_storici5y.TabStop = True
        Me.r_storici5y.Text = "Scarica gli ultimi 5 anni"
        Me.r_storici5y.UseVisualStyleBackColor = True
        '
        'opzioniavanzatey
        '
        Me.opzioniavanzatey.ForeColor = System.Drawing.Color.Blue
        Me.opzioniavanzatey.Location = New System.Drawing.Point(607, 588)
        Me.opzioniavanzatey.Margin = New System.Windows.Forms.Padding(4)
        Me.opzioniavanzatey.Name = "opzioniavanzatey"
        Me.opzioniavanzatey.Size = New System.Drawing.Size(185, 30)
        Me.opzioniavanzatey.TabIndex = 27
        Me.opzioniavanzatey.Text = "Impostazioni Avanzate"
        Me.opzioniavanzatey.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 596)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(530, 17)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Impostazioni Avanzate per il Download da Yahoo (modificare con estrema cautela):"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.Web
        Me.PictureBox9.Location = New System.Drawing.Point(21, 554)
        Me.PictureBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 50
        Me.PictureBox9.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(21, 576)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(791, 4)
        Me.GroupBox8.TabIndex = 49
        Me.GroupBox8.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(48, 553)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(219, 24)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Impostazioni Avanzate"
        '
        'ch_importdescr
        '
        Me.ch_importdescr.AutoSize = True
        Me.ch_importdescr.Location = New System.Drawing.Point(53, 327)
        Me.ch_importdescr.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
