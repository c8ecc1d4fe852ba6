Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it has been created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing if InitializeComponent never ran. It is skipped when disposing
            ' is False, the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' Timer1 was created with Me.components, so it is disposed here along with the
                ' form.
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form release its handle even if disposing the components
            ' throws.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_graflin))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.gra1 = New AxMSChart20Lib.AxMSChart()
        Me.t_data2 = New System.Windows.Forms.DateTimePicker()
        Me.t_data1 = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Apri = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.combo2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.combo3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.combo4 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DockWindow = New System.Windows.Forms.ToolStripButton()
        Me.UnDockWindow = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Aiuto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.gra1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.gra1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.ContentPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1275, 698)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1275, 723)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'gra1
        '
        Me.gra1.DataSource = Nothing
        Me.gra1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gra1.Location = New System.Drawing.Point(0, 28)
        Me.gra1.Margin = New System.Windows.Forms.Padding(4)
        Me.gra1.Name = "gra1"
        Me.gra1.OcxState = CType(resources.GetObject("gra1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gra1.Size = New System.Drawing.Size(1275, 670)
        Me.gra1.TabIndex = 6
        '
        't_data2
        '
        Me.t_data2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data2.Location = New System.Drawing.Point(233, 2)
        Me.t_data2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_data2.Name = "t_data2"
        Me.t_data2.Size = New System.Drawing.Size(111, 22)
        Me.t_data2.TabIndex = 1
        '
        't_data1
        '
        Me.t_data1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data1.Location = New System.Drawing.Point(116, 2)
        Me.t_data1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_data1.Name = "t_data1"
        Me.t_data1.Size = New System.Drawing.Size(111, 22)
        Me.t_data1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Apri, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator9, Me.ToolStripSeparator10, Me.combo2, Me.ToolStripSeparator11, Me.combo3, Me.ToolStripSeparator2, Me.combo4, Me.ToolStripSeparator3, Me.SaveImage, Me.ToolStripSeparator4, Me.DockWindow, Me.UnDockWindow, Me.ToolStripSeparator5, Me.Aiuto})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1275, 28)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Apri
        '
        Me.Apri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Apri.Image = My.Resources.Resources.openfolderHS
        Me.Apri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Apri.Name = "Apri"
        Me.Apri.Size = New System.Drawing.Size(23, 25)
        Me.Apri.Text = "ToolStripButton1"
        Me.Apri.ToolTipText = "Apri la lista Titoli con le relative opzioni"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(74, 25)
        Me.ToolStripLabel1.Text = "Intervallo:"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AutoSize = False
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(88, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.AutoSize = False
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(88, 25)
        '
        'combo2
        '
        Me.combo2.AutoSize = False
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.MaxDropDownItems = 26
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(79, 28)
        Me.combo2.ToolTipText = "Impostazione dell'intervallo per il Grafico a ritroso dalla Data di Fine"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 28)
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.MaxDropDownItems = 26
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(185, 28)
        Me.combo3.ToolTipText = "Tipo di Visualizzazione dei Dati"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.MaxDropDownItems = 26
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(185, 28)
        Me.combo4.ToolTipText = "Modalità di Visualizzazione dei Dati Mancanti"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'SaveImage
        '
        Me.SaveImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveImage.Image = My.Resources.Resources.CopyHS
        Me.SaveImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveImage.Name = "SaveImage"
        Me.SaveImage.Size = New System.Drawing.Size(23, 25)
        Me.SaveImage.Text = "Copia il Grafico negli Appunti"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 28)
        '
        'DockWindow
        '
        Me.DockWindow.Checked = True
        Me.DockWindow.CheckOnClick = True
        Me.DockWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DockWindow.Image = My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(23, 25)
        Me.DockWindow.Text = "DockWindow"
        Me.DockWindow.ToolTipText = "Aggancia la Finestra corrente nel Desktop di Miroto"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.CheckOnClick = True
        Me.UnDockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UnDockWindow.Image = My.Resources.Resources.WindowsHS
        Me.UnDockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(23, 25)
        Me.UnDockWindow.Text = "DockWindow"
        Me.UnDockWindow.ToolTipText = "Sgancia la Finestra corrente dal Desktop di Miroto"
        '
        'Timer1
        '
        Me.Timer1.Interval = 45000
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 28)
        '
        'Aiuto
        '
        Me.Aiuto.CheckOnClick = True
        Me.Aiuto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Aiuto.Image = My.Resources.Resources.Help
        Me.Aiuto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Aiuto.Name = "Aiuto"
        Me.Aiuto.Size = New System.Drawing.Size(23, 25)
        Me.Aiuto.ToolTipText = "Apri la Guida in Linea di Miroto Trader"
        '
        'f_graflin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1275, 723)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "f_graflin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grafico Lineare Multiplo ..."
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(false)
        Me.ToolStripContainer1.ContentPanel.PerformLayout
        Me.ToolStripContainer1.ResumeLayout(false)
        Me.ToolStripContainer1.PerformLayout
        CType(Me.gra1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    ''' <summary>
    ''' The strip, both date pickers and gra1 all sit in the content panel, and gra1, docked to
    ''' Fill, takes the 670 px below the 28 px strip.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    ''' <summary>
    ''' Both date pickers sit on the content panel at fixed pixel positions over the toolstrip, not
    ''' as its items, so changing items to their left can leave items under them.
    ''' </summary>
    Friend WithEvents t_data1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' End date of the range. Presets in combo2 count back from this value, but changing it later
    ''' only redraws: t_data1 stays put, so the span can differ from the preset still shown in
    ''' combo2.
    ''' </summary>
    Friend WithEvents t_data2 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Interval 45000 ms is 45 seconds.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' With AutoSize False, each of these two separators holds 88 px, reserving the strip space
    ''' that t_data1 and t_data2 cover at x 116 and x 233.
    ''' </summary>
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' AutoSize is False so the 79 px width holds. All three combos are DropDownList, so only
    ''' listed entries can be picked.
    ''' </summary>
    Friend WithEvents combo2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Its SelectedIndex is copied straight into tipovisg, so reordering or inserting entries
    ''' changes what each value of tipovisg means.
    ''' </summary>
    Friend WithEvents combo3 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Its click sets ftipoprefer to 5 before showing f_opzioni modally, then redraws once the
    ''' dialog has been disposed.
    ''' </summary>
    Friend WithEvents Apri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This hosts an ActiveX control, so the MSChart COM library must be registered for
    ''' InitializeComponent to succeed.
    ''' </summary>
    Friend WithEvents gra1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Its handler stores nothing and only calls DrawGraph when flagregen is True; Load adds three
    ''' entries and selects index 1, "Lineari".
    ''' </summary>
    Friend WithEvents combo4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Clicking calls gra1.EditCopy to copy the chart; no file is written here.
    ''' </summary>
    Friend WithEvents SaveImage As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' DockWindow starts checked and UnDockWindow unchecked. Both toggle on click.
    ''' </summary>
    Friend WithEvents DockWindow As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' While flagregen is False, toggling either button only flips the other's check state and
    ''' leaves MdiParent as it is.
    ''' </summary>
    Friend WithEvents UnDockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' CheckOnClick is True and Aiuto_Click never clears Checked, so the button stays pressed after
    ''' a click.
    ''' </summary>
    Friend WithEvents Aiuto As System.Windows.Forms.ToolStripButton

    Private ParametriATT As MMain.StructParamAT

    Private GraficoAvanzato As MMain.StructGraficoAvanzato

    ''' <summary>
    ''' Copied from rntitolo in Load, so a later change to rntitolo does not reach this form's copy.
    ''' </summary>
    Private myrntitolo As Long


    ''' <summary>
    ''' Gate for every redraw in the shown handlers and for the MdiParent changes made by the dock
    ''' buttons. Load keeps it False while it fills dates and combos, then sets it True right before
    ''' the one initial DrawGraph.
    ''' </summary>
    Private flagregen As Boolean
    Private scalax As Single
    Private scalayv As Single
    Private scalayg As Single
    Private scalayi As Single
    Private xarea As Long
    Private yarea As Long
    Private sb1 As Long
    Private sb2 As Long
    Private sb3 As Long
    Private sb4 As Long
    Private hvol As Long
    Private hind As Long
    Private hgra As Long
    Private lgra As Long
    Private minass As Single
    Private maxass As Single
    Private minvol As Single
    Private maxvol As Single
    Private minind As Single
    Private maxind As Single
    Private ovx As Long
    Private ovy As Long
    Private ogx As Long
    Private ogy As Long
    Private oix As Long
    Private oiy As Long
    Private stepdt As Long
    Private stepgr As Single
    Private stepvl As Single
    Private dragtip As Integer
    Private linep1x As Single
    Private linep1y As Single
    Private linep2x As Single
    Private linep2y As Single
    Private linep3x As Single
    Private linep3y As Single
    Private tind As Integer
    Private stesto As String
    Private rnslotptmp As Long
    Private origyfib As Single
    Private rezfactor As Integer
    Private rezyfactor As Integer
    Private xprec As Long
    Private yprec As Long
    ''' <summary>
    ''' Load resets curcro, valxperpan and flagnorepeat to 0 each time the form loads, before the
    ''' first draw.
    ''' </summary>
    Private curcro As Integer
    Private valperdiff As Single
    Private nishift As Integer

    Private tipovisg As Integer
    Private numval As Integer
    Private numval2 As Integer

    Private volmpr As Single
    Private valpr As Single
    Private mm1pr As Single
    Private mm2pr As Single
    Private mm3pr As Single
    Private bol1pr As Single
    Private bol2pr As Single
    Private psarpr As Single
    Private indpr As Single

    Private mmipr As Single
    Private eqlpr As Single

    Private sformv As String
    Private stitolog As String
    Private nytmp As Integer
    Private divisv As Single
    Private arrot As Single

    Private ik As Single

    Private dtini As Object
    Private dtini2 As Object
    Private dtfin As Object

    Private VettDatiGiorno() As MMain.DatiGiorno
    Private flagscrollarea As Integer
    Private posyscroll As Integer
    Private tipscrollarea As Integer
    Private valxperpan As Integer
    Private flagnorepeat As Integer

End Class
