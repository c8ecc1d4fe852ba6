<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editoptvis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editoptvis))
        Me.ok = New System.Windows.Forms.Button()
        Me.annulla = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.visequityls = New System.Windows.Forms.CheckBox()
        Me.visequity = New System.Windows.Forms.CheckBox()
        Me.vistssec = New System.Windows.Forms.CheckBox()
        Me.vistspr = New System.Windows.Forms.CheckBox()
        Me.visoperazioni = New System.Windows.Forms.CheckBox()
        Me.vispivot = New System.Windows.Forms.CheckBox()
        Me.spegni = New System.Windows.Forms.Button()
        Me.accendi = New System.Windows.Forms.Button()
        Me.vissltpestesi = New System.Windows.Forms.CheckBox()
        Me.vissltpoff = New System.Windows.Forms.CheckBox()
        Me.vissltpon = New System.Windows.Forms.CheckBox()
        Me.visindibar = New System.Windows.Forms.CheckBox()
        Me.vispsar = New System.Windows.Forms.CheckBox()
        Me.visbollinger = New System.Windows.Forms.CheckBox()
        Me.visfanincrociati = New System.Windows.Forms.CheckBox()
        Me.visfan = New System.Windows.Forms.CheckBox()
        Me.visritracciamenti = New System.Windows.Forms.CheckBox()
        Me.visptl = New System.Windows.Forms.CheckBox()
        Me.vistrendline = New System.Windows.Forms.CheckBox()
        Me.visgriglia = New System.Windows.Forms.CheckBox()
        Me.vistsvol = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(31, 629)
        Me.ok.Margin = New System.Windows.Forms.Padding(4)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(132, 31)
        Me.ok.TabIndex = 1
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(188, 629)
        Me.annulla.Margin = New System.Windows.Forms.Padding(4)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(132, 31)
        Me.annulla.TabIndex = 2
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.vispivot)
        Me.GroupBox2.Controls.Add(Me.spegni)
        Me.GroupBox2.Controls.Add(Me.accendi)
        Me.GroupBox2.Controls.Add(Me.vissltpestesi)
        Me.GroupBox2.Controls.Add(Me.vissltpoff)
        Me.GroupBox2.Controls.Add(Me.vissltpon)
        Me.GroupBox2.Controls.Add(Me.visindibar)
        Me.GroupBox2.Controls.Add(Me.vispsar)
        Me.GroupBox2.Controls.Add(Me.visbollinger)
        Me.GroupBox2.Controls.Add(Me.visfanincrociati)
        Me.GroupBox2.Controls.Add(Me.visfan)
        Me.GroupBox2.Controls.Add(Me.visritracciamenti)
        Me.GroupBox2.Controls.Add(Me.visptl)
        Me.GroupBox2.Controls.Add(Me.vistrendline)
        Me.GroupBox2.Controls.Add(Me.visgriglia)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(317, 613)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.vistsvol)
        Me.Panel1.Controls.Add(Me.visequityls)
        Me.Panel1.Controls.Add(Me.visequity)
        Me.Panel1.Controls.Add(Me.vistssec)
        Me.Panel1.Controls.Add(Me.vistspr)
        Me.Panel1.Controls.Add(Me.visoperazioni)
        Me.Panel1.Location = New System.Drawing.Point(13, 382)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 178)
        Me.Panel1.TabIndex = 21
        '
        'visequityls
        '
        Me.visequityls.AutoSize = True
        Me.visequityls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visequityls.Location = New System.Drawing.Point(38, 146)
        Me.visequityls.Margin = New System.Windows.Forms.Padding(4)
        Me.visequityls.Name = "visequityls"
        Me.visequityls.Size = New System.Drawing.Size(178, 21)
        Me.visequityls.TabIndex = 18
        Me.visequityls.Text = "Equity Line Long+Short"
        Me.visequityls.UseVisualStyleBackColor = True
        '
        'visequity
        '
        Me.visequity.AutoSize = True
        Me.visequity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visequity.Location = New System.Drawing.Point(14, 118)
        Me.visequity.Margin = New System.Windows.Forms.Padding(4)
        Me.visequity.Name = "visequity"
        Me.visequity.Size = New System.Drawing.Size(100, 21)
        Me.visequity.TabIndex = 17
        Me.visequity.Text = "Equity Line"
        Me.visequity.UseVisualStyleBackColor = True
        '
        'vistssec
        '
        Me.vistssec.AutoSize = True
        Me.vistssec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistssec.Location = New System.Drawing.Point(65, 65)
        Me.vistssec.Margin = New System.Windows.Forms.Padding(4)
        Me.vistssec.Name = "vistssec"
        Me.vistssec.Size = New System.Drawing.Size(205, 21)
        Me.vistssec.TabIndex = 15
        Me.vistssec.Text = "Trading System Secondario"
        Me.vistssec.UseVisualStyleBackColor = True
        '
        'vistspr
        '
        Me.vistspr.AutoSize = True
        Me.vistspr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistspr.Location = New System.Drawing.Point(38, 37)
        Me.vistspr.Margin = New System.Windows.Forms.Padding(4)
        Me.vistspr.Name = "vistspr"
        Me.vistspr.Size = New System.Drawing.Size(190, 21)
        Me.vistspr.TabIndex = 14
        Me.vistspr.Text = "Trading System Pincipale"
        Me.vistspr.UseVisualStyleBackColor = True
        '
        'visoperazioni
        '
        Me.visoperazioni.AutoSize = True
        Me.visoperazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visoperazioni.Location = New System.Drawing.Point(14, 8)
        Me.visoperazioni.Margin = New System.Windows.Forms.Padding(4)
        Me.visoperazioni.Name = "visoperazioni"
        Me.visoperazioni.Size = New System.Drawing.Size(182, 21)
        Me.visoperazioni.TabIndex = 13
        Me.visoperazioni.Text = "Simboli delle Operazioni"
        Me.visoperazioni.UseVisualStyleBackColor = True
        '
        'vispivot
        '
        Me.vispivot.AutoSize = True
        Me.vispivot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vispivot.Location = New System.Drawing.Point(28, 351)
        Me.vispivot.Margin = New System.Windows.Forms.Padding(4)
        Me.vispivot.Name = "vispivot"
        Me.vispivot.Size = New System.Drawing.Size(97, 21)
        Me.vispivot.TabIndex = 12
        Me.vispivot.Text = "Pivot Point"
        Me.vispivot.UseVisualStyleBackColor = True
        '
        'spegni
        '
        Me.spegni.Location = New System.Drawing.Point(172, 573)
        Me.spegni.Margin = New System.Windows.Forms.Padding(4)
        Me.spegni.Name = "spegni"
        Me.spegni.Size = New System.Drawing.Size(115, 28)
        Me.spegni.TabIndex = 20
        Me.spegni.Text = "Spegni Tutto"
        Me.spegni.UseVisualStyleBackColor = True
        '
        'accendi
        '
        Me.accendi.Location = New System.Drawing.Point(32, 573)
        Me.accendi.Margin = New System.Windows.Forms.Padding(4)
        Me.accendi.Name = "accendi"
        Me.accendi.Size = New System.Drawing.Size(115, 28)
        Me.accendi.TabIndex = 19
        Me.accendi.Text = "Accendi Tutto"
        Me.accendi.UseVisualStyleBackColor = True
        '
        'vissltpestesi
        '
        Me.vissltpestesi.AutoSize = True
        Me.vissltpestesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpestesi.Location = New System.Drawing.Point(28, 322)
        Me.vissltpestesi.Margin = New System.Windows.Forms.Padding(4)
        Me.vissltpestesi.Name = "vissltpestesi"
        Me.vissltpestesi.Size = New System.Drawing.Size(264, 21)
        Me.vissltpestesi.TabIndex = 11
        Me.vissltpestesi.Text = "Linee Stop Loss e Take Profit Estese"
        Me.vissltpestesi.UseVisualStyleBackColor = True
        '
        'vissltpoff
        '
        Me.vissltpoff.AutoSize = True
        Me.vissltpoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpoff.Location = New System.Drawing.Point(28, 294)
        Me.vissltpoff.Margin = New System.Windows.Forms.Padding(4)
        Me.vissltpoff.Name = "vissltpoff"
        Me.vissltpoff.Size = New System.Drawing.Size(201, 21)
        Me.vissltpoff.TabIndex = 10
        Me.vissltpoff.Text = "Stop Loss e Take Profit Off"
        Me.vissltpoff.UseVisualStyleBackColor = True
        '
        'vissltpon
        '
        Me.vissltpon.AutoSize = True
        Me.vissltpon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpon.Location = New System.Drawing.Point(28, 266)
        Me.vissltpon.Margin = New System.Windows.Forms.Padding(4)
        Me.vissltpon.Name = "vissltpon"
        Me.vissltpon.Size = New System.Drawing.Size(201, 21)
        Me.vissltpon.TabIndex = 9
        Me.vissltpon.Text = "Stop Loss e Take Profit On"
        Me.vissltpon.UseVisualStyleBackColor = True
        '
        'visindibar
        '
        Me.visindibar.AutoSize = True
        Me.visindibar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visindibar.Location = New System.Drawing.Point(28, 237)
        Me.visindibar.Margin = New System.Windows.Forms.Padding(4)
        Me.visindibar.Name = "visindibar"
        Me.visindibar.Size = New System.Drawing.Size(241, 21)
        Me.visindibar.TabIndex = 8
        Me.visindibar.Text = "Indicatore Rappresentato a Barre"
        Me.visindibar.UseVisualStyleBackColor = True
        '
        'vispsar
        '
        Me.vispsar.AutoSize = True
        Me.vispsar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vispsar.Location = New System.Drawing.Point(28, 209)
        Me.vispsar.Margin = New System.Windows.Forms.Padding(4)
        Me.vispsar.Name = "vispsar"
        Me.vispsar.Size = New System.Drawing.Size(121, 21)
        Me.vispsar.TabIndex = 7
        Me.vispsar.Text = "Parabolic SAR"
        Me.vispsar.UseVisualStyleBackColor = True
        '
        'visbollinger
        '
        Me.visbollinger.AutoSize = True
        Me.visbollinger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visbollinger.Location = New System.Drawing.Point(28, 181)
        Me.visbollinger.Margin = New System.Windows.Forms.Padding(4)
        Me.visbollinger.Name = "visbollinger"
        Me.visbollinger.Size = New System.Drawing.Size(129, 21)
        Me.visbollinger.TabIndex = 6
        Me.visbollinger.Text = "Bollinger Bands"
        Me.visbollinger.UseVisualStyleBackColor = True
        '
        'visfanincrociati
        '
        Me.visfanincrociati.AutoSize = True
        Me.visfanincrociati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visfanincrociati.Location = New System.Drawing.Point(28, 152)
        Me.visfanincrociati.Margin = New System.Windows.Forms.Padding(4)
        Me.visfanincrociati.Name = "visfanincrociati"
        Me.visfanincrociati.Size = New System.Drawing.Size(193, 21)
        Me.visfanincrociati.TabIndex = 5
        Me.visfanincrociati.Text = "Fan di Fibonacci Incrociati"
        Me.visfanincrociati.UseVisualStyleBackColor = True
        '
        'visfan
        '
        Me.visfan.AutoSize = True
        Me.visfan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visfan.Location = New System.Drawing.Point(28, 124)
        Me.visfan.Margin = New System.Windows.Forms.Padding(4)
        Me.visfan.Name = "visfan"
        Me.visfan.Size = New System.Drawing.Size(133, 21)
        Me.visfan.TabIndex = 4
        Me.visfan.Text = "Fan di Fibonacci"
        Me.visfan.UseVisualStyleBackColor = True
        '
        'visritracciamenti
        '
        Me.visritracciamenti.AutoSize = True
        Me.visritracciamenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visritracciamenti.Location = New System.Drawing.Point(28, 96)
        Me.visritracciamenti.Margin = New System.Windows.Forms.Padding(4)
        Me.visritracciamenti.Name = "visritracciamenti"
        Me.visritracciamenti.Size = New System.Drawing.Size(198, 21)
        Me.visritracciamenti.TabIndex = 3
        Me.visritracciamenti.Text = "Ritracciamenti di Fibonacci"
        Me.visritracciamenti.UseVisualStyleBackColor = True
        '
        'visptl
        '
        Me.visptl.AutoSize = True
        Me.visptl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visptl.Location = New System.Drawing.Point(28, 67)
        Me.visptl.Margin = New System.Windows.Forms.Padding(4)
        Me.visptl.Name = "visptl"
        Me.visptl.Size = New System.Drawing.Size(279, 21)
        Me.visptl.TabIndex = 2
        Me.visptl.Text = "Simboli di Perforazione Trendline (PTL)"
        Me.visptl.UseVisualStyleBackColor = True
        '
        'vistrendline
        '
        Me.vistrendline.AutoSize = True
        Me.vistrendline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistrendline.Location = New System.Drawing.Point(28, 39)
        Me.vistrendline.Margin = New System.Windows.Forms.Padding(4)
        Me.vistrendline.Name = "vistrendline"
        Me.vistrendline.Size = New System.Drawing.Size(208, 21)
        Me.vistrendline.TabIndex = 1
        Me.vistrendline.Text = "Trendline ed Entità Grafiche"
        Me.vistrendline.UseVisualStyleBackColor = True
        '
        'visgriglia
        '
        Me.visgriglia.AutoSize = True
        Me.visgriglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visgriglia.Location = New System.Drawing.Point(28, 11)
        Me.visgriglia.Margin = New System.Windows.Forms.Padding(4)
        Me.visgriglia.Name = "visgriglia"
        Me.visgriglia.Size = New System.Drawing.Size(144, 21)
        Me.visgriglia.TabIndex = 0
        Me.visgriglia.Text = "Griglia del Grafico"
        Me.visgriglia.UseVisualStyleBackColor = True
        '
        'vistsvol
        '
        Me.vistsvol.AutoSize = True
        Me.vistsvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistsvol.Location = New System.Drawing.Point(65, 89)
        Me.vistsvol.Margin = New System.Windows.Forms.Padding(4)
        Me.vistsvol.Name = "vistsvol"
        Me.vistsvol.Size = New System.Drawing.Size(180, 21)
        Me.vistsvol.TabIndex = 16
        Me.vistsvol.Text = "Trading System Volume"
        Me.vistsvol.UseVisualStyleBackColor = True
        '
        'f_editoptvis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(349, 668)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editoptvis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opzioni di Visualizzazione ..."
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents vistrendline As System.Windows.Forms.CheckBox
    Friend WithEvents visgriglia As System.Windows.Forms.CheckBox
    Friend WithEvents vistssec As System.Windows.Forms.CheckBox
    Friend WithEvents vistspr As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpestesi As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpoff As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpon As System.Windows.Forms.CheckBox
    Friend WithEvents visindibar As System.Windows.Forms.CheckBox
    Friend WithEvents vispsar As System.Windows.Forms.CheckBox
    Friend WithEvents visbollinger As System.Windows.Forms.CheckBox
    Friend WithEvents visoperazioni As System.Windows.Forms.CheckBox
    Friend WithEvents visfanincrociati As System.Windows.Forms.CheckBox
    Friend WithEvents visfan As System.Windows.Forms.CheckBox
    Friend WithEvents visritracciamenti As System.Windows.Forms.CheckBox
    Friend WithEvents visptl As System.Windows.Forms.CheckBox
    Friend WithEvents visequityls As System.Windows.Forms.CheckBox
    Friend WithEvents visequity As System.Windows.Forms.CheckBox
    Friend WithEvents accendi As System.Windows.Forms.Button
    Friend WithEvents spegni As System.Windows.Forms.Button
    Friend WithEvents vispivot As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents vistsvol As System.Windows.Forms.CheckBox
End Class
