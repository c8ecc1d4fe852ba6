Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_PreferenzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RipristinaPreferenzeDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuCreaBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRipristinaBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompattaIlDatabaseCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaListeYahoo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaricaDaYahooToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeMetastock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.WizardImportExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDiTuttiIDatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaWinborsa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaListeYahoo = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaricaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaDaExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioDiTuttiITitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditListeToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.CercaSuMSConPrezzo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.CercaTitoloYahoo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaListaYahooDaPaniere = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaListeTitoliYahooPanieri = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssegnaTickerYahooDaDTS = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortafogliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriUnPortafoglioListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.FunzioniCancellazionePortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferenzeGraficiAvanzati = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeDeiGraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisiObbligazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnalisiForzaRelativa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnalisiBacktestDEMA = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarmiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferenzeAllarmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestTrailinStopLoss = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestTSVolumi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferenzeVisualizzazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoriciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TickerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideocorsoMultimediale = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpManualePDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpGuidaCandlestick = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaratteristicheSoftware = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoLicenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcquistaLicenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaSito = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.UscitaStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.spldatabase = New System.Windows.Forms.ToolStripSplitButton()
        Me.ApriDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaConNomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ArchivioTitToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrigliaTitToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaPropToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeYToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ScaricaEODToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaricaStoriciToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferYahToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeYahToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaDaMetastock = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.OpenPortafoglio = New System.Windows.Forms.ToolStripButton()
        Me.ArchivioPortafoglio = New System.Windows.Forms.ToolStripButton()
        Me.PortBuySell = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ApriGraficoAvanzato = New System.Windows.Forms.ToolStripButton()
        Me.ApriGraficoMS = New System.Windows.Forms.ToolStripButton()
        Me.ApriGraficoLineare = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.Tabelle = New System.Windows.Forms.ToolStripButton()
        Me.Scan = New System.Windows.Forms.ToolStripButton()
        Me.Statistiche = New System.Windows.Forms.ToolStripButton()
        Me.ObbligButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.Allarmi = New System.Windows.Forms.ToolStripButton()
        Me.RiattivaSLTP = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Preferenze = New System.Windows.Forms.ToolStripButton()
        Me.AiutoButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusNameDBLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pbar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.Interrompi = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Online = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Orario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FinestreButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.AffiancaOrizz2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffiancaVert2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sovrapponi2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chiuditutto2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DownloadSTToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.StoricalOption = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.StoricalDownload = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.Metastock = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.Wizard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiornaDaExcelButton = New System.Windows.Forms.ToolStripButton()
        Me.DownloadToolStrip = New System.Windows.Forms.ToolStrip()
        Me.LabelToolStrip = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiornaWinborsaButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CercaYahooButton = New System.Windows.Forms.ToolStripButton()
        Me.EODOption = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.c_EODlista = New System.Windows.Forms.ToolStripComboBox()
        Me.EODDownload = New System.Windows.Forms.ToolStripButton()
        Me.EODCicla = New System.Windows.Forms.ToolStripButton()
        Me.t_EODminuti = New System.Windows.Forms.ToolStripTextBox()
        Me.l_minuti = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.EODTestSLTP = New System.Windows.Forms.ToolStripButton()
        Me.EODTestPTL = New System.Windows.Forms.ToolStripButton()
        Me.EODTestTS = New System.Windows.Forms.ToolStripButton()
        Me.EODTestTSL = New System.Windows.Forms.ToolStripButton()
        Me.EODTestTSVol = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ForzaRelativaButton = New System.Windows.Forms.ToolStripButton()
        Me.AnalisiDEMAButton = New System.Windows.Forms.ToolStripButton()
        Me.TickerToolStrip = New System.Windows.Forms.ToolStrip()
        Me.l_barraticker = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.l_ticker = New System.Windows.Forms.ToolStripLabel()
        Me.TickerBarSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.TimerExcel = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTicker = New System.Windows.Forms.Timer(Me.components)
        Me.RichiediAbbonamentoDati = New System.Windows.Forms.ToolStripMenuItem()
        Me.RichiediAbbonamentoDati2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.DownloadSTToolStrip.SuspendLayout()
        Me.DownloadToolStrip.SuspendLayout()
        Me.TickerToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ToolsMenu, Me.DatiToolStripMenuItem, Me.TitoliToolStripMenuItem, Me.PortafogliToolStripMenuItem, Me.GraficiToolStripMenuItem, Me.AnalisiToolStripMenuItem, Me.AllarmiToolStripMenuItem, Me.UtilitàToolStripMenuItem, Me.ViewMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1550, 28)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_PreferenzeToolStripMenuItem, Me.RipristinaPreferenzeDefault, Me.ToolStripSeparator4, Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem, Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem, Me.ToolStripSeparator44, Me.ToolStripMenuCreaBackup, Me.ToolStripMenuRipristinaBackup, Me.ToolStripSeparator20, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(44, 24)
        Me.FileMenu.Text = "&File"
        '
        'm_PreferenzeToolStripMenuItem
        '
        Me.m_PreferenzeToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.m_PreferenzeToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.m_PreferenzeToolStripMenuItem.Name = "m_PreferenzeToolStripMenuItem"
        Me.m_PreferenzeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.m_PreferenzeToolStripMenuItem.Size = New System.Drawing.Size(480, 24)
        Me.m_PreferenzeToolStripMenuItem.Text = "&Preferenze dell'Utente"
        '
        'RipristinaPreferenzeDefault
        '
        Me.RipristinaPreferenzeDefault.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.RipristinaPreferenzeDefault.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.RipristinaPreferenzeDefault.Name = "RipristinaPreferenzeDefault"
        Me.RipristinaPreferenzeDefault.Size = New System.Drawing.Size(480, 24)
        Me.RipristinaPreferenzeDefault.Text = "Reimposta tutte le Preferenze con i valori di Default"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(477, 6)
        '
        'SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem
        '
        Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.Name = "SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem"
        Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.Size = New System.Drawing.Size(480, 24)
        Me.SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.Text = "Salva Area di Lavoro corrente su File Modello ..."
        '
        'CaricaAreaDiLavoroDaFileModelloToolStripMenuItem
        '
        Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.Name = "CaricaAreaDiLavoroDaFileModelloToolStripMenuItem"
        Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.Size = New System.Drawing.Size(480, 24)
        Me.CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.Text = "Carica Area di Lavoro da File Modello ..."
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(477, 6)
        '
        'ToolStripMenuCreaBackup
        '
        Me.ToolStripMenuCreaBackup.Name = "ToolStripMenuCreaBackup"
        Me.ToolStripMenuCreaBackup.Size = New System.Drawing.Size(480, 24)
        Me.ToolStripMenuCreaBackup.Text = "Crea un Backup di tutti i Dati di Miroto su file esterno ..."
        '
        'ToolStripMenuRipristinaBackup
        '
        Me.ToolStripMenuRipristinaBackup.Name = "ToolStripMenuRipristinaBackup"
        Me.ToolStripMenuRipristinaBackup.Size = New System.Drawing.Size(480, 24)
        Me.ToolStripMenuRipristinaBackup.Text = "Ripristina i Dati di Miroto da un Backup su file esterno ..."
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(477, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.UscitaX
        Me.ExitToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(480, 24)
        Me.ExitToolStripMenuItem.Text = "&Esci"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripSeparator7, Me.CompattaIlDatabaseCorrenteToolStripMenuItem, Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(84, 24)
        Me.EditMenu.Text = "&Database"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(394, 24)
        Me.NewToolStripMenuItem.Text = "&Nuovo Database Dati"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(394, 24)
        Me.OpenToolStripMenuItem.Text = "&Apri Database Dati"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(394, 24)
        Me.SaveToolStripMenuItem.Text = "&Salva con Nome il Database corrente"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(391, 6)
        '
        'CompattaIlDatabaseCorrenteToolStripMenuItem
        '
        Me.CompattaIlDatabaseCorrenteToolStripMenuItem.Name = "CompattaIlDatabaseCorrenteToolStripMenuItem"
        Me.CompattaIlDatabaseCorrenteToolStripMenuItem.Size = New System.Drawing.Size(394, 24)
        Me.CompattaIlDatabaseCorrenteToolStripMenuItem.Text = "&Compatta il Database corrente"
        '
        'SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem
        '
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Name = "SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem"
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Size = New System.Drawing.Size(394, 24)
        Me.SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Text = "Svuota completamente il &Database corrente"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaListeYahoo2, Me.OptionsToolStripMenuItem, Me.ScaricaDaYahooToolStripMenuItem, Me.ToolStripSeparator3, Me.RichiediAbbonamentoDati2, Me.PreferenzeMetastock, Me.ImportaStoriciDaFileMetastockToolStripMenuItem, Me.ToolStripSeparator33, Me.WizardImportExportToolStripMenuItem, Me.ToolStripSeparator35, Me.EditDiTuttiIDatiToolStripMenuItem, Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(95, 24)
        Me.ToolsMenu.Text = "Dati &Storici"
        '
        'ModificaListeYahoo2
        '
        Me.ModificaListeYahoo2.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ModificaListeYahoo2.Name = "ModificaListeYahoo2"
        Me.ModificaListeYahoo2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ModificaListeYahoo2.Size = New System.Drawing.Size(447, 24)
        Me.ModificaListeYahoo2.Text = "Crea/Modifica le Liste Titoli di Download Yahoo"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.OptionsToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.OptionsToolStripMenuItem.Text = "&Preferenze sui Dati Yahoo"
        '
        'ScaricaDaYahooToolStripMenuItem
        '
        Me.ScaricaDaYahooToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ScaricaDaYahooToolStripMenuItem.Name = "ScaricaDaYahooToolStripMenuItem"
        Me.ScaricaDaYahooToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ScaricaDaYahooToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.ScaricaDaYahooToolStripMenuItem.Text = "&Scarica Storici da Yahoo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(444, 6)
        '
        'PreferenzeMetastock
        '
        Me.PreferenzeMetastock.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeMetastock.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeMetastock.Name = "PreferenzeMetastock"
        Me.PreferenzeMetastock.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.PreferenzeMetastock.Size = New System.Drawing.Size(447, 24)
        Me.PreferenzeMetastock.Text = "&Preferenze sull'importazione da File Metastock"
        '
        'ImportaStoriciDaFileMetastockToolStripMenuItem
        '
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.Name = "ImportaStoriciDaFileMetastockToolStripMenuItem"
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.ImportaStoriciDaFileMetastockToolStripMenuItem.Text = "&Importa Storici da File Metastock"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(444, 6)
        '
        'WizardImportExportToolStripMenuItem
        '
        Me.WizardImportExportToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.SychronizeListHS
        Me.WizardImportExportToolStripMenuItem.Name = "WizardImportExportToolStripMenuItem"
        Me.WizardImportExportToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.WizardImportExportToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.WizardImportExportToolStripMenuItem.Text = "&Wizard per l'Import/Export dei Dati"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(444, 6)
        '
        'EditDiTuttiIDatiToolStripMenuItem
        '
        Me.EditDiTuttiIDatiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.EditDiTuttiIDatiToolStripMenuItem.Name = "EditDiTuttiIDatiToolStripMenuItem"
        Me.EditDiTuttiIDatiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.EditDiTuttiIDatiToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.EditDiTuttiIDatiToolStripMenuItem.Text = "&Elaborazioni su tutti i Dati Storici in Archivio"
        '
        'OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem
        '
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Name = "OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem"
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Text = "&Operazioni avanzate di Eliminazione dei Dati"
        '
        'DatiToolStripMenuItem
        '
        Me.DatiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaWinborsa, Me.ToolStripSeparator24, Me.ModificaListeYahoo, Me.PreferenzeSuiDatiOdierniToolStripMenuItem, Me.ScaricaToolStripMenuItem, Me.RipetiCiclicamenteIlDownloadToolStripMenuItem, Me.ToolStripSeparator45, Me.PreferenzeExcel, Me.AggiornaDaExcel, Me.ToolStripSeparator46, Me.EliminaTuttiIDatiDiOggiToolStripMenuItem, Me.ToolStripSeparator47, Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem, Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem, Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem, Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem, Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem})
        Me.DatiToolStripMenuItem.Name = "DatiToolStripMenuItem"
        Me.DatiToolStripMenuItem.Size = New System.Drawing.Size(102, 24)
        Me.DatiToolStripMenuItem.Text = "Dati &Odierni"
        '
        'AggiornaWinborsa
        '
        Me.AggiornaWinborsa.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.AggiornaWinborsa.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.AggiornaWinborsa.Name = "AggiornaWinborsa"
        Me.AggiornaWinborsa.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.AggiornaWinborsa.Size = New System.Drawing.Size(705, 24)
        Me.AggiornaWinborsa.Text = "Aggiorna Ralvavik Miroto Data Client"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(702, 6)
        '
        'ModificaListeYahoo
        '
        Me.ModificaListeYahoo.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ModificaListeYahoo.Name = "ModificaListeYahoo"
        Me.ModificaListeYahoo.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ModificaListeYahoo.Size = New System.Drawing.Size(705, 24)
        Me.ModificaListeYahoo.Text = "Crea/Modifica le Liste Titoli di Download Yahoo"
        '
        'PreferenzeSuiDatiOdierniToolStripMenuItem
        '
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.Name = "PreferenzeSuiDatiOdierniToolStripMenuItem"
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.PreferenzeSuiDatiOdierniToolStripMenuItem.Text = "&Preferenze sui Dati Yahoo"
        '
        'ScaricaToolStripMenuItem
        '
        Me.ScaricaToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.ScaricaToolStripMenuItem.Name = "ScaricaToolStripMenuItem"
        Me.ScaricaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ScaricaToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.ScaricaToolStripMenuItem.Text = "&Scarica i Dati Odierni da Yahoo"
        '
        'RipetiCiclicamenteIlDownloadToolStripMenuItem
        '
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.CheckOnClick = True
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.RepeatHS
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Name = "RipetiCiclicamenteIlDownloadToolStripMenuItem"
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.RipetiCiclicamenteIlDownloadToolStripMenuItem.Text = "&Ripeti ciclicamente il Download dei Dati EOD da Yahoo"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(702, 6)
        '
        'PreferenzeExcel
        '
        Me.PreferenzeExcel.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeExcel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeExcel.Name = "PreferenzeExcel"
        Me.PreferenzeExcel.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.PreferenzeExcel.Size = New System.Drawing.Size(705, 24)
        Me.PreferenzeExcel.Text = "&Preferenze sull'aggiornamento Real Time da File Excel"
        '
        'AggiornaDaExcel
        '
        Me.AggiornaDaExcel.Checked = True
        Me.AggiornaDaExcel.CheckOnClick = True
        Me.AggiornaDaExcel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AggiornaDaExcel.Image = Global.BridaLor.My.Resources.Resources.RepeatHS
        Me.AggiornaDaExcel.Name = "AggiornaDaExcel"
        Me.AggiornaDaExcel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.AggiornaDaExcel.Size = New System.Drawing.Size(705, 24)
        Me.AggiornaDaExcel.Text = "&Aggiorna ciclicamente i Dati Real Time da File Excel"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(702, 6)
        '
        'EliminaTuttiIDatiDiOggiToolStripMenuItem
        '
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem.Name = "EliminaTuttiIDatiDiOggiToolStripMenuItem"
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EliminaTuttiIDatiDiOggiToolStripMenuItem.Text = "&Elimina tutti i Dati di Oggi"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(702, 6)
        '
        'EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem
        '
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.CheckOnClick = True
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Name = "EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem"
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Text = "Effettua il Test degli Allarmi Stop &Loss e Take Profit alla fine dell'Aggiornamen" & _
            "to"
        '
        'EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem
        '
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.CheckOnClick = True
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Name = "EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem"
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Text = "Effettua il Test degli Allarmi di Perforazione &Trendline alla fine dell'Aggiornam" & _
            "ento"
        '
        'EffettuaIlTestSuiTradingSystemsToolStripMenuItem
        '
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.CheckOnClick = True
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Name = "EffettuaIlTestSuiTradingSystemsToolStripMenuItem"
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Text = "Effettua il Test degli Allarmi sui Trading S&ystems alla fine dell'Aggiornamento"
        '
        'EffettuaIlTestSuiTrailingStopToolStripMenuItem
        '
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = True
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.CheckOnClick = True
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Name = "EffettuaIlTestSuiTrailingStopToolStripMenuItem"
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Text = "Effettua il Test degli Allarmi sui &Trailing Stop alla fine dell'Aggiornamento"
        '
        'EffettuaIlTestSuiTSVolumiToolStripMenuItem
        '
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = True
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.CheckOnClick = True
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.Name = "EffettuaIlTestSuiTSVolumiToolStripMenuItem"
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or (System.Windows.Forms.Keys.Shift Or (System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F))), System.Windows.Forms.Keys)
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.Size = New System.Drawing.Size(705, 24)
        Me.EffettuaIlTestSuiTSVolumiToolStripMenuItem.Text = "Effettua il Test degli Allarmi sui TS Volumi alla fine dell'Aggiornamento"
        '
        'TitoliToolStripMenuItem
        '
        Me.TitoliToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivioDiTuttiITitoliToolStripMenuItem, Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem, Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem, Me.EditListeToolStripMenuItem5, Me.ToolStripSeparator18, Me.CercaSuMSConPrezzo, Me.ToolStripSeparator11, Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem, Me.ToolStripSeparator22, Me.CercaTitoloYahoo, Me.CreaListaYahooDaPaniere, Me.EsportaListeTitoliYahooPanieri, Me.AssegnaTickerYahooDaDTS})
        Me.TitoliToolStripMenuItem.Name = "TitoliToolStripMenuItem"
        Me.TitoliToolStripMenuItem.Size = New System.Drawing.Size(55, 24)
        Me.TitoliToolStripMenuItem.Text = "&Titoli"
        '
        'ArchivioDiTuttiITitoliToolStripMenuItem
        '
        Me.ArchivioDiTuttiITitoliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.MoveToFolderHS
        Me.ArchivioDiTuttiITitoliToolStripMenuItem.Name = "ArchivioDiTuttiITitoliToolStripMenuItem"
        Me.ArchivioDiTuttiITitoliToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ArchivioDiTuttiITitoliToolStripMenuItem.Size = New System.Drawing.Size(530, 24)
        Me.ArchivioDiTuttiITitoliToolStripMenuItem.Text = "Archivio di tutti i &Titoli"
        '
        'GrigliaPerLEditDiTuttiITitoliToolStripMenuItem
        '
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.ShowGridlinesHS
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Name = "GrigliaPerLEditDiTuttiITitoliToolStripMenuItem"
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Size = New System.Drawing.Size(530, 24)
        Me.GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Text = "&Griglia per l'Edit dell'Archivio Titoli"
        '
        'ImpostaLeProprietàDeiTitoliToolStripMenuItem
        '
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PropertiesHS
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.Name = "ImpostaLeProprietàDeiTitoliToolStripMenuItem"
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.Size = New System.Drawing.Size(530, 24)
        Me.ImpostaLeProprietàDeiTitoliToolStripMenuItem.Text = "&Modifica le Proprietà di tutti i Titoli"
        '
        'EditListeToolStripMenuItem5
        '
        Me.EditListeToolStripMenuItem5.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.EditListeToolStripMenuItem5.Name = "EditListeToolStripMenuItem5"
        Me.EditListeToolStripMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.EditListeToolStripMenuItem5.Size = New System.Drawing.Size(530, 24)
        Me.EditListeToolStripMenuItem5.Text = "Crea/Modifica le Liste Titoli di Download Yahoo"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(527, 6)
        Me.ToolStripSeparator18.Visible = False
        '
        'CercaSuMSConPrezzo
        '
        Me.CercaSuMSConPrezzo.Image = Global.BridaLor.My.Resources.Resources.compareversionsHS
        Me.CercaSuMSConPrezzo.Name = "CercaSuMSConPrezzo"
        Me.CercaSuMSConPrezzo.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.CercaSuMSConPrezzo.Size = New System.Drawing.Size(530, 24)
        Me.CercaSuMSConPrezzo.Text = "Cerca un Titolo su File Metastock in base al Prezzo"
        Me.CercaSuMSConPrezzo.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(527, 6)
        '
        'FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem
        '
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Name = "FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem"
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Size = New System.Drawing.Size(530, 24)
        Me.FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Text = "Funzioni Avanzate di &Eliminazione dei Titoli"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(527, 6)
        '
        'CercaTitoloYahoo
        '
        Me.CercaTitoloYahoo.Image = Global.BridaLor.My.Resources.Resources.Yahoo
        Me.CercaTitoloYahoo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CercaTitoloYahoo.Name = "CercaTitoloYahoo"
        Me.CercaTitoloYahoo.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CercaTitoloYahoo.Size = New System.Drawing.Size(530, 24)
        Me.CercaTitoloYahoo.Text = "&Cerca un Titolo su Yahoo Finance digitando Nome o Ticker"
        '
        'CreaListaYahooDaPaniere
        '
        Me.CreaListaYahooDaPaniere.Image = Global.BridaLor.My.Resources.Resources.MoveToFolderHS
        Me.CreaListaYahooDaPaniere.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CreaListaYahooDaPaniere.Name = "CreaListaYahooDaPaniere"
        Me.CreaListaYahooDaPaniere.Size = New System.Drawing.Size(530, 24)
        Me.CreaListaYahooDaPaniere.Text = "Crea una Lista Titoli Yahoo da un Paniere dell'Archivio di Miroto"
        '
        'EsportaListeTitoliYahooPanieri
        '
        Me.EsportaListeTitoliYahooPanieri.AutoSize = False
        Me.EsportaListeTitoliYahooPanieri.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.EsportaListeTitoliYahooPanieri.Name = "EsportaListeTitoliYahooPanieri"
        Me.EsportaListeTitoliYahooPanieri.Size = New System.Drawing.Size(417, 22)
        Me.EsportaListeTitoliYahooPanieri.Text = "Crea le Liste Titoli Yahoo da tutti i Panieri dell'Archivio"
        '
        'AssegnaTickerYahooDaDTS
        '
        Me.AssegnaTickerYahooDaDTS.AutoSize = False
        Me.AssegnaTickerYahooDaDTS.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.AssegnaTickerYahooDaDTS.Name = "AssegnaTickerYahooDaDTS"
        Me.AssegnaTickerYahooDaDTS.Size = New System.Drawing.Size(417, 22)
        Me.AssegnaTickerYahooDaDTS.Text = "Genera il Ticker Yahoo da tutti i Ticker Metastock"
        '
        'PortafogliToolStripMenuItem
        '
        Me.PortafogliToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriUnPortafoglioListaToolStripMenuItem, Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem, Me.ToolStripSeparator6, Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem, Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem, Me.ToolStripSeparator38, Me.FunzioniCancellazionePortToolStripMenuItem})
        Me.PortafogliToolStripMenuItem.Name = "PortafogliToolStripMenuItem"
        Me.PortafogliToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PortafogliToolStripMenuItem.Size = New System.Drawing.Size(86, 24)
        Me.PortafogliToolStripMenuItem.Text = "&Portafogli"
        '
        'ApriUnPortafoglioListaToolStripMenuItem
        '
        Me.ApriUnPortafoglioListaToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.OpenSelectedItemHS
        Me.ApriUnPortafoglioListaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ApriUnPortafoglioListaToolStripMenuItem.Name = "ApriUnPortafoglioListaToolStripMenuItem"
        Me.ApriUnPortafoglioListaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ApriUnPortafoglioListaToolStripMenuItem.Size = New System.Drawing.Size(615, 24)
        Me.ApriUnPortafoglioListaToolStripMenuItem.Text = "&Apri un Portafoglio Titoli"
        '
        'ArchivioDeiPortafogliEListeTitoliToolStripMenuItem
        '
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Archivio2
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Name = "ArchivioDeiPortafogliEListeTitoliToolStripMenuItem"
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Size = New System.Drawing.Size(615, 24)
        Me.ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Text = "Archivio dei &Portafogli"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(612, 6)
        '
        'AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem
        '
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PageUpHS
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Name = "AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem"
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Size = New System.Drawing.Size(615, 24)
        Me.AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Text = "Acquista o &Vendi un Titolo del Portafoglio corrente"
        '
        'ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem
        '
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PageUpHS
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Name = "ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem"
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Size = New System.Drawing.Size(615, 24)
        Me.ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Text = "&Lista di tutte le Operazioni di Acquisto o Vendita del Portafoglio corrente"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(612, 6)
        '
        'FunzioniCancellazionePortToolStripMenuItem
        '
        Me.FunzioniCancellazionePortToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.FunzioniCancellazionePortToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.FunzioniCancellazionePortToolStripMenuItem.Name = "FunzioniCancellazionePortToolStripMenuItem"
        Me.FunzioniCancellazionePortToolStripMenuItem.Size = New System.Drawing.Size(615, 24)
        Me.FunzioniCancellazionePortToolStripMenuItem.Text = "Funzioni Avanzate di &Eliminazione dei Portafogli"
        '
        'GraficiToolStripMenuItem
        '
        Me.GraficiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferenzeGraficiAvanzati, Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem, Me.ApriUnGraficoDaFileMetastockToolStripMenuItem, Me.ToolStripSeparator40, Me.PreferenzeDeiGraficiToolStripMenuItem, Me.ApriUnGraficoLineareMultiploToolStripMenuItem, Me.ToolStripSeparator48, Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem})
        Me.GraficiToolStripMenuItem.Name = "GraficiToolStripMenuItem"
        Me.GraficiToolStripMenuItem.Size = New System.Drawing.Size(64, 24)
        Me.GraficiToolStripMenuItem.Text = "&Grafici"
        '
        'PreferenzeGraficiAvanzati
        '
        Me.PreferenzeGraficiAvanzati.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeGraficiAvanzati.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeGraficiAvanzati.Name = "PreferenzeGraficiAvanzati"
        Me.PreferenzeGraficiAvanzati.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.PreferenzeGraficiAvanzati.Size = New System.Drawing.Size(401, 24)
        Me.PreferenzeGraficiAvanzati.Text = "&Preferenze sui Grafici Avanzati"
        '
        'ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem
        '
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.GraficoJC
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Name = "ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem"
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Size = New System.Drawing.Size(401, 24)
        Me.ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Text = "Apri un &Grafico per l'Analisi Tecnica Avanzata"
        '
        'ApriUnGraficoDaFileMetastockToolStripMenuItem
        '
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.GraficoJC
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.Name = "ApriUnGraficoDaFileMetastockToolStripMenuItem"
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.Size = New System.Drawing.Size(401, 24)
        Me.ApriUnGraficoDaFileMetastockToolStripMenuItem.Text = "Apri un Grafico da File &Metastock"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(398, 6)
        '
        'PreferenzeDeiGraficiToolStripMenuItem
        '
        Me.PreferenzeDeiGraficiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeDeiGraficiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeDeiGraficiToolStripMenuItem.Name = "PreferenzeDeiGraficiToolStripMenuItem"
        Me.PreferenzeDeiGraficiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.PreferenzeDeiGraficiToolStripMenuItem.Size = New System.Drawing.Size(401, 24)
        Me.PreferenzeDeiGraficiToolStripMenuItem.Text = "&Preferenze sui Grafici Lineari"
        '
        'ApriUnGraficoLineareMultiploToolStripMenuItem
        '
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.GraficoM
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.Name = "ApriUnGraficoLineareMultiploToolStripMenuItem"
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.Size = New System.Drawing.Size(401, 24)
        Me.ApriUnGraficoLineareMultiploToolStripMenuItem.Text = "&Apri un Grafico Lineare Multiplo"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(398, 6)
        '
        'EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem
        '
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Name = "EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem"
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Size = New System.Drawing.Size(401, 24)
        Me.EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Text = "&Elimina tutte le Entità Grafiche di tutti i Grafici"
        '
        'AnalisiToolStripMenuItem
        '
        Me.AnalisiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem, Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem, Me.ToolStripSeparator41, Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem, Me.AnalisiObbligazioni, Me.ToolStripSeparator16, Me.AnalisiForzaRelativa, Me.ToolStripSeparator23, Me.AnalisiBacktestDEMA})
        Me.AnalisiToolStripMenuItem.Name = "AnalisiToolStripMenuItem"
        Me.AnalisiToolStripMenuItem.Size = New System.Drawing.Size(65, 24)
        Me.AnalisiToolStripMenuItem.Text = "A&nalisi"
        '
        'ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem
        '
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.TableHS
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Name = "ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem"
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Size = New System.Drawing.Size(473, 24)
        Me.ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Text = "Apri una &Tabella per l'Analisi Avanzata di Portafoglio"
        '
        'ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem
        '
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.VSObject_Event
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Name = "ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem"
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Size = New System.Drawing.Size(473, 24)
        Me.ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Text = "&Scansione Avanzata dei Titoli per il Trading"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(470, 6)
        '
        'StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem
        '
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.graphhs
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Name = "StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem"
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Size = New System.Drawing.Size(473, 24)
        Me.StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Text = "Statistiche sui &Rendimenti del Portafoglio"
        '
        'AnalisiObbligazioni
        '
        Me.AnalisiObbligazioni.Image = Global.BridaLor.My.Resources.Resources.compareversionsHS
        Me.AnalisiObbligazioni.Name = "AnalisiObbligazioni"
        Me.AnalisiObbligazioni.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.AnalisiObbligazioni.Size = New System.Drawing.Size(473, 24)
        Me.AnalisiObbligazioni.Text = "Analisi Automatica dei Titoli Obbligazionari"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(470, 6)
        Me.ToolStripSeparator16.Visible = False
        '
        'AnalisiForzaRelativa
        '
        Me.AnalisiForzaRelativa.Image = Global.BridaLor.My.Resources.Resources.FunctionHS
        Me.AnalisiForzaRelativa.Name = "AnalisiForzaRelativa"
        Me.AnalisiForzaRelativa.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.AnalisiForzaRelativa.Size = New System.Drawing.Size(473, 24)
        Me.AnalisiForzaRelativa.Text = "Calcolo Forza Relativa dei Titoli Selezionati ..."
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(470, 6)
        '
        'AnalisiBacktestDEMA
        '
        Me.AnalisiBacktestDEMA.Image = Global.BridaLor.My.Resources.Resources.FormulaEvaluatorHS
        Me.AnalisiBacktestDEMA.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.AnalisiBacktestDEMA.Name = "AnalisiBacktestDEMA"
        Me.AnalisiBacktestDEMA.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AnalisiBacktestDEMA.Size = New System.Drawing.Size(473, 24)
        Me.AnalisiBacktestDEMA.Text = "Analisi e Backtest DEMA di un Titolo ..."
        Me.AnalisiBacktestDEMA.Visible = False
        '
        'AllarmiToolStripMenuItem
        '
        Me.AllarmiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferenzeAllarmi, Me.ToolStripSeparator37, Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem, Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem, Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem, Me.TestTrailinStopLoss, Me.TestTSVolumi, Me.ToolStripSeparator42, Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem, Me.ReimpostaGliAllarmiStopLossToolStripMenuItem, Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem, Me.ToolStripSeparator43, Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem})
        Me.AllarmiToolStripMenuItem.Name = "AllarmiToolStripMenuItem"
        Me.AllarmiToolStripMenuItem.Size = New System.Drawing.Size(69, 24)
        Me.AllarmiToolStripMenuItem.Text = "Alla&rmi"
        '
        'PreferenzeAllarmi
        '
        Me.PreferenzeAllarmi.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeAllarmi.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeAllarmi.Name = "PreferenzeAllarmi"
        Me.PreferenzeAllarmi.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.PreferenzeAllarmi.Size = New System.Drawing.Size(537, 24)
        Me.PreferenzeAllarmi.Text = "&Preferenze sugli Allarmi"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(534, 6)
        '
        'TestSugliAllarmiStopLossETakeProfitToolStripMenuItem
        '
        Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.Name = "TestSugliAllarmiStopLossETakeProfitToolStripMenuItem"
        Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.Text = "Effettua il Test degli Allarmi &Stop Loss e Take Profit"
        '
        'TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem
        '
        Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.Name = "TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem"
        Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.Text = "Effettua il Test degli Allarmi di &Perforazione Trendline"
        '
        'TestDegliAllarmiSuiTradingSystemsToolStripMenuItem
        '
        Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.Name = "TestDegliAllarmiSuiTradingSystemsToolStripMenuItem"
        Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.Text = "Effettua il Test degli Allarmi sui Trading S&ystems"
        '
        'TestTrailinStopLoss
        '
        Me.TestTrailinStopLoss.Name = "TestTrailinStopLoss"
        Me.TestTrailinStopLoss.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.TestTrailinStopLoss.Size = New System.Drawing.Size(537, 24)
        Me.TestTrailinStopLoss.Text = "Effettua il Test degli Allarmi &Trailing Stop"
        '
        'TestTSVolumi
        '
        Me.TestTSVolumi.Name = "TestTSVolumi"
        Me.TestTSVolumi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or (System.Windows.Forms.Keys.Shift Or (System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S))), System.Windows.Forms.Keys)
        Me.TestTSVolumi.Size = New System.Drawing.Size(537, 24)
        Me.TestTSVolumi.Text = "Effettua il Test degli Allarmi sul TS dei Volumi"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(534, 6)
        '
        'VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem
        '
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.WarningHS
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Name = "VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem"
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Text = "&Visualizza la Lista di tutti gli Allarmi scattati"
        '
        'ReimpostaGliAllarmiStopLossToolStripMenuItem
        '
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.SLTP
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.Name = "ReimpostaGliAllarmiStopLossToolStripMenuItem"
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.ReimpostaGliAllarmiStopLossToolStripMenuItem.Text = "&Reimposta gli Allarmi Stop Loss e Take Profit"
        '
        'EliminaTuttiGliAllarmiScattatiToolStripMenuItem
        '
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Name = "EliminaTuttiGliAllarmiScattatiToolStripMenuItem"
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Text = "&Elimina tutti gli Allarmi scattati"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(534, 6)
        '
        'EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem
        '
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.Delete
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Name = "EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem"
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Size = New System.Drawing.Size(537, 24)
        Me.EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Text = "Elimina tutti gli Stop Loss e Take Profit &impostati"
        '
        'UtilitàToolStripMenuItem
        '
        Me.UtilitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem, Me.ToolStripSeparator19, Me.ModificaLaPasswordDiAccessoToolStripMenuItem, Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem})
        Me.UtilitàToolStripMenuItem.Name = "UtilitàToolStripMenuItem"
        Me.UtilitàToolStripMenuItem.Size = New System.Drawing.Size(61, 24)
        Me.UtilitàToolStripMenuItem.Text = "&Utilità"
        '
        'GestioneDelleOpzioniInternazionaliToolStripMenuItem
        '
        Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem.Name = "GestioneDelleOpzioniInternazionaliToolStripMenuItem"
        Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem.Size = New System.Drawing.Size(368, 24)
        Me.GestioneDelleOpzioniInternazionaliToolStripMenuItem.Text = "Gestione delle Opzioni Internazionali"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(365, 6)
        '
        'ModificaLaPasswordDiAccessoToolStripMenuItem
        '
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.PrimaryKeyHS
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem.Name = "ModificaLaPasswordDiAccessoToolStripMenuItem"
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem.Size = New System.Drawing.Size(368, 24)
        Me.ModificaLaPasswordDiAccessoToolStripMenuItem.Text = "Modifica la &Password di accesso"
        '
        'DatiDiRegistrazioneDellaLicenzaToolStripMenuItem
        '
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.ProtectFormHS
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Name = "DatiDiRegistrazioneDellaLicenzaToolStripMenuItem"
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Size = New System.Drawing.Size(368, 24)
        Me.DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Text = "Dati di &Registrazione della Licenza"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferenzeVisualizzazioni, Me.ToolStripSeparator39, Me.ToolBarToolStripMenuItem, Me.StoriciToolStripMenuItem, Me.DownloadToolStripMenuItem, Me.TickerToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(86, 24)
        Me.ViewMenu.Text = "&Visualizza"
        '
        'PreferenzeVisualizzazioni
        '
        Me.PreferenzeVisualizzazioni.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.PreferenzeVisualizzazioni.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreferenzeVisualizzazioni.Name = "PreferenzeVisualizzazioni"
        Me.PreferenzeVisualizzazioni.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PreferenzeVisualizzazioni.Size = New System.Drawing.Size(478, 24)
        Me.PreferenzeVisualizzazioni.Text = "&Preferenze sulle Visualizzazioni"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(475, 6)
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(478, 24)
        Me.ToolBarToolStripMenuItem.Text = "&Barra degli Strumenti Principali"
        '
        'StoriciToolStripMenuItem
        '
        Me.StoriciToolStripMenuItem.CheckOnClick = True
        Me.StoriciToolStripMenuItem.Name = "StoriciToolStripMenuItem"
        Me.StoriciToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.StoriciToolStripMenuItem.Size = New System.Drawing.Size(478, 24)
        Me.StoriciToolStripMenuItem.Text = "Barra per Storici e Comandi Avanzati sui &Dati"
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.Checked = True
        Me.DownloadToolStripMenuItem.CheckOnClick = True
        Me.DownloadToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        Me.DownloadToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.DownloadToolStripMenuItem.Size = New System.Drawing.Size(478, 24)
        Me.DownloadToolStripMenuItem.Text = "Barra per Download ed elaborazioni sui Dati &Odierni"
        '
        'TickerToolStripMenuItem
        '
        Me.TickerToolStripMenuItem.CheckOnClick = True
        Me.TickerToolStripMenuItem.Name = "TickerToolStripMenuItem"
        Me.TickerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.TickerToolStripMenuItem.Size = New System.Drawing.Size(478, 24)
        Me.TickerToolStripMenuItem.Text = "Barra ultimi Valori dei &Ticker correnti"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(478, 24)
        Me.StatusBarToolStripMenuItem.Text = "&Barra di &Stato"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(72, 24)
        Me.WindowsMenu.Text = "Fin&estre"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.CascadeWindowsHS
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(298, 24)
        Me.CascadeToolStripMenuItem.Text = "&Sovrapponi"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.ArrangeSideBySideHS
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(298, 24)
        Me.TileVerticalToolStripMenuItem.Text = "Affianca &Verticalmente"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.TileWindowsHorizontallyHS
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(298, 24)
        Me.TileHorizontalToolStripMenuItem.Text = "Affianca &Orizzontalmente"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(298, 24)
        Me.CloseAllToolStripMenuItem.Text = "C&hiudi tutte"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(298, 24)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Disponi Icone"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VideocorsoMultimediale, Me.HelpManualePDF, Me.HelpGuidaCandlestick, Me.CaratteristicheSoftware, Me.ToolStripSeparator8, Me.InfoLicenza, Me.AcquistaLicenza, Me.RichiediAbbonamentoDati, Me.ConsultaSito, Me.ToolStripSeparator15, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(57, 24)
        Me.HelpMenu.Text = "&Aiuto"
        '
        'VideocorsoMultimediale
        '
        Me.VideocorsoMultimediale.Name = "VideocorsoMultimediale"
        Me.VideocorsoMultimediale.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.VideocorsoMultimediale.Size = New System.Drawing.Size(483, 24)
        Me.VideocorsoMultimediale.Text = "Videocorso Multimediale per l'autoapprendimento ..."
        '
        'HelpManualePDF
        '
        Me.HelpManualePDF.Name = "HelpManualePDF"
        Me.HelpManualePDF.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.HelpManualePDF.Size = New System.Drawing.Size(483, 24)
        Me.HelpManualePDF.Text = "Consulta la &Guida in Linea di Miroto Trader"
        '
        'HelpGuidaCandlestick
        '
        Me.HelpGuidaCandlestick.Name = "HelpGuidaCandlestick"
        Me.HelpGuidaCandlestick.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.HelpGuidaCandlestick.Size = New System.Drawing.Size(483, 24)
        Me.HelpGuidaCandlestick.Text = "Consulta la Guida alle &Candele Giapponesi"
        '
        'CaratteristicheSoftware
        '
        Me.CaratteristicheSoftware.Name = "CaratteristicheSoftware"
        Me.CaratteristicheSoftware.Size = New System.Drawing.Size(483, 24)
        Me.CaratteristicheSoftware.Text = "Consulta le principali caratteristiche del Software Miroto"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(480, 6)
        '
        'InfoLicenza
        '
        Me.InfoLicenza.Name = "InfoLicenza"
        Me.InfoLicenza.Size = New System.Drawing.Size(483, 24)
        Me.InfoLicenza.Text = "Informazioni sulla Licenza di Miroto Trader"
        Me.InfoLicenza.Visible = False
        '
        'AcquistaLicenza
        '
        Me.AcquistaLicenza.Name = "AcquistaLicenza"
        Me.AcquistaLicenza.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.AcquistaLicenza.Size = New System.Drawing.Size(483, 24)
        Me.AcquistaLicenza.Text = "Acquisto Online della Licenza di Miroto Trader"
        '
        'ConsultaSito
        '
        Me.ConsultaSito.Name = "ConsultaSito"
        Me.ConsultaSito.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ConsultaSito.Size = New System.Drawing.Size(483, 24)
        Me.ConsultaSito.Text = "Consulta il Sito ed il Blog di Miroto Software"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(480, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(483, 24)
        Me.AboutToolStripMenuItem.Text = "&Informazioni su Miroto Trader ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UscitaStripButton, Me.ToolStripSeparator9, Me.ToolStripLabel3, Me.spldatabase, Me.ToolStripSeparator49, Me.ToolStripLabel1, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.AggiornaDaMetastock, Me.ToolStripSeparator1, Me.ToolStripLabel5, Me.OpenPortafoglio, Me.ArchivioPortafoglio, Me.PortBuySell, Me.ToolStripSeparator26, Me.ToolStripLabel6, Me.ApriGraficoAvanzato, Me.ApriGraficoMS, Me.ApriGraficoLineare, Me.ToolStripSeparator27, Me.ToolStripLabel7, Me.Tabelle, Me.Scan, Me.Statistiche, Me.ObbligButton, Me.ToolStripSeparator2, Me.ToolStripLabel8, Me.Allarmi, Me.RiattivaSLTP, Me.ToolStripSeparator5, Me.Preferenze, Me.AiutoButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 28)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1550, 43)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'UscitaStripButton
        '
        Me.UscitaStripButton.Image = Global.BridaLor.My.Resources.Resources.UscitaX
        Me.UscitaStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UscitaStripButton.Name = "UscitaStripButton"
        Me.UscitaStripButton.Size = New System.Drawing.Size(53, 40)
        Me.UscitaStripButton.Text = "Uscita"
        Me.UscitaStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.UscitaStripButton.ToolTipText = "Esci da Miroto"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(33, 40)
        Me.ToolStripLabel3.Text = "DB:"
        '
        'spldatabase
        '
        Me.spldatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriDatabaseToolStripMenuItem, Me.NuovoToolStripMenuItem, Me.SalvaConNomeToolStripMenuItem})
        Me.spldatabase.Image = Global.BridaLor.My.Resources.Resources.openfolderHS
        Me.spldatabase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.spldatabase.Name = "spldatabase"
        Me.spldatabase.Size = New System.Drawing.Size(53, 40)
        Me.spldatabase.Text = "Apri"
        Me.spldatabase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.spldatabase.ToolTipText = "Apri un Database Dati"
        '
        'ApriDatabaseToolStripMenuItem
        '
        Me.ApriDatabaseToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.openfolderHS
        Me.ApriDatabaseToolStripMenuItem.Name = "ApriDatabaseToolStripMenuItem"
        Me.ApriDatabaseToolStripMenuItem.Size = New System.Drawing.Size(285, 24)
        Me.ApriDatabaseToolStripMenuItem.Text = "Apri Database Dati"
        '
        'NuovoToolStripMenuItem
        '
        Me.NuovoToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.NewDocumentHS
        Me.NuovoToolStripMenuItem.Name = "NuovoToolStripMenuItem"
        Me.NuovoToolStripMenuItem.Size = New System.Drawing.Size(285, 24)
        Me.NuovoToolStripMenuItem.Text = "Crea Nuovo Database Dati"
        '
        'SalvaConNomeToolStripMenuItem
        '
        Me.SalvaConNomeToolStripMenuItem.Image = Global.BridaLor.My.Resources.Resources.saveHS
        Me.SalvaConNomeToolStripMenuItem.Name = "SalvaConNomeToolStripMenuItem"
        Me.SalvaConNomeToolStripMenuItem.Size = New System.Drawing.Size(285, 24)
        Me.SalvaConNomeToolStripMenuItem.Text = "Salva Database Dati con Nome"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(46, 40)
        Me.ToolStripLabel1.Text = "Titoli:"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivioTitToolStripMenuItem5, Me.GrigliaTitToolStripMenuItem9, Me.ModificaPropToolStripMenuItem10, Me.ListeYToolStripMenuItem5})
        Me.ToolStripSplitButton1.Image = Global.BridaLor.My.Resources.Resources.MoveToFolderHS
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(79, 40)
        Me.ToolStripSplitButton1.Text = "Archivio"
        Me.ToolStripSplitButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSplitButton1.ToolTipText = "Archivio di tutti i Titoli"
        '
        'ArchivioTitToolStripMenuItem5
        '
        Me.ArchivioTitToolStripMenuItem5.Image = Global.BridaLor.My.Resources.Resources.MoveToFolderHS
        Me.ArchivioTitToolStripMenuItem5.Name = "ArchivioTitToolStripMenuItem5"
        Me.ArchivioTitToolStripMenuItem5.Size = New System.Drawing.Size(396, 24)
        Me.ArchivioTitToolStripMenuItem5.Text = "Archivio di tutti i Titoli"
        '
        'GrigliaTitToolStripMenuItem9
        '
        Me.GrigliaTitToolStripMenuItem9.Image = Global.BridaLor.My.Resources.Resources.ShowGridlinesHS
        Me.GrigliaTitToolStripMenuItem9.Name = "GrigliaTitToolStripMenuItem9"
        Me.GrigliaTitToolStripMenuItem9.Size = New System.Drawing.Size(396, 24)
        Me.GrigliaTitToolStripMenuItem9.Text = "Griglia per l'Edit dell'Archivio Titoli"
        '
        'ModificaPropToolStripMenuItem10
        '
        Me.ModificaPropToolStripMenuItem10.Image = Global.BridaLor.My.Resources.Resources.PropertiesHS1
        Me.ModificaPropToolStripMenuItem10.Name = "ModificaPropToolStripMenuItem10"
        Me.ModificaPropToolStripMenuItem10.Size = New System.Drawing.Size(396, 24)
        Me.ModificaPropToolStripMenuItem10.Text = "Modifica tutte le Proprietà dei Titoli"
        '
        'ListeYToolStripMenuItem5
        '
        Me.ListeYToolStripMenuItem5.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ListeYToolStripMenuItem5.Name = "ListeYToolStripMenuItem5"
        Me.ListeYToolStripMenuItem5.Size = New System.Drawing.Size(396, 24)
        Me.ListeYToolStripMenuItem5.Text = "Crea/Modifica le Liste Titoli di Download Yahoo"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScaricaEODToolStripMenuItem5, Me.ScaricaStoriciToolStripMenuItem9, Me.PreferYahToolStripMenuItem10, Me.ListeYahToolStripMenuItem10})
        Me.ToolStripSplitButton2.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(94, 40)
        Me.ToolStripSplitButton2.Text = "Download"
        Me.ToolStripSplitButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSplitButton2.ToolTipText = "Scarica i Dati Odierni da Yahoo"
        '
        'ScaricaEODToolStripMenuItem5
        '
        Me.ScaricaEODToolStripMenuItem5.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.ScaricaEODToolStripMenuItem5.Name = "ScaricaEODToolStripMenuItem5"
        Me.ScaricaEODToolStripMenuItem5.Size = New System.Drawing.Size(396, 24)
        Me.ScaricaEODToolStripMenuItem5.Text = "Scarica Dati Odierni da Yahoo"
        '
        'ScaricaStoriciToolStripMenuItem9
        '
        Me.ScaricaStoriciToolStripMenuItem9.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ScaricaStoriciToolStripMenuItem9.Name = "ScaricaStoriciToolStripMenuItem9"
        Me.ScaricaStoriciToolStripMenuItem9.Size = New System.Drawing.Size(396, 24)
        Me.ScaricaStoriciToolStripMenuItem9.Text = "Scarica i Dati Storici da Yahoo"
        '
        'PreferYahToolStripMenuItem10
        '
        Me.PreferYahToolStripMenuItem10.Image = Global.BridaLor.My.Resources.Resources.Taskp
        Me.PreferYahToolStripMenuItem10.Name = "PreferYahToolStripMenuItem10"
        Me.PreferYahToolStripMenuItem10.Size = New System.Drawing.Size(396, 24)
        Me.PreferYahToolStripMenuItem10.Text = "Preferenze del Download da Yahoo"
        '
        'ListeYahToolStripMenuItem10
        '
        Me.ListeYahToolStripMenuItem10.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.ListeYahToolStripMenuItem10.Name = "ListeYahToolStripMenuItem10"
        Me.ListeYahToolStripMenuItem10.Size = New System.Drawing.Size(396, 24)
        Me.ListeYahToolStripMenuItem10.Text = "Crea/Modifica le Liste Titoli di Download Yahoo"
        '
        'AggiornaDaMetastock
        '
        Me.AggiornaDaMetastock.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.AggiornaDaMetastock.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.AggiornaDaMetastock.Name = "AggiornaDaMetastock"
        Me.AggiornaDaMetastock.Size = New System.Drawing.Size(81, 40)
        Me.AggiornaDaMetastock.Text = "Metastock"
        Me.AggiornaDaMetastock.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AggiornaDaMetastock.ToolTipText = "Aggiorna i Dati da Metastock"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(80, 40)
        Me.ToolStripLabel5.Text = "Portafogli:"
        '
        'OpenPortafoglio
        '
        Me.OpenPortafoglio.Image = Global.BridaLor.My.Resources.Resources.OpenSelectedItemHS
        Me.OpenPortafoglio.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenPortafoglio.Name = "OpenPortafoglio"
        Me.OpenPortafoglio.Size = New System.Drawing.Size(41, 40)
        Me.OpenPortafoglio.Text = "Apri"
        Me.OpenPortafoglio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OpenPortafoglio.ToolTipText = "Apri un Portafoglio"
        '
        'ArchivioPortafoglio
        '
        Me.ArchivioPortafoglio.Image = Global.BridaLor.My.Resources.Resources.Archivio2
        Me.ArchivioPortafoglio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ArchivioPortafoglio.Name = "ArchivioPortafoglio"
        Me.ArchivioPortafoglio.Size = New System.Drawing.Size(67, 40)
        Me.ArchivioPortafoglio.Text = "Archivio"
        Me.ArchivioPortafoglio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ArchivioPortafoglio.ToolTipText = "Archivio Portafogli"
        '
        'PortBuySell
        '
        Me.PortBuySell.Image = Global.BridaLor.My.Resources.Resources.PageUpHS
        Me.PortBuySell.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PortBuySell.Name = "PortBuySell"
        Me.PortBuySell.Size = New System.Drawing.Size(67, 40)
        Me.PortBuySell.Text = "Buy/Sell"
        Me.PortBuySell.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PortBuySell.ToolTipText = "Crea una nuova Operazione Buy/Sell"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(55, 40)
        Me.ToolStripLabel6.Text = "Grafici:"
        '
        'ApriGraficoAvanzato
        '
        Me.ApriGraficoAvanzato.Image = Global.BridaLor.My.Resources.Resources.GraficoJC
        Me.ApriGraficoAvanzato.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriGraficoAvanzato.Name = "ApriGraficoAvanzato"
        Me.ApriGraficoAvanzato.Size = New System.Drawing.Size(41, 40)
        Me.ApriGraficoAvanzato.Text = "Apri"
        Me.ApriGraficoAvanzato.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ApriGraficoAvanzato.ToolTipText = "Apri un Grafico Avanzato"
        '
        'ApriGraficoMS
        '
        Me.ApriGraficoMS.Image = Global.BridaLor.My.Resources.Resources.GraficoJC
        Me.ApriGraficoMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriGraficoMS.Name = "ApriGraficoMS"
        Me.ApriGraficoMS.Size = New System.Drawing.Size(62, 40)
        Me.ApriGraficoMS.Text = "ApriMS"
        Me.ApriGraficoMS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ApriGraficoMS.ToolTipText = "Apri un Grafico da File Metastock"
        '
        'ApriGraficoLineare
        '
        Me.ApriGraficoLineare.Image = Global.BridaLor.My.Resources.Resources.GraficoM
        Me.ApriGraficoLineare.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriGraficoLineare.Name = "ApriGraficoLineare"
        Me.ApriGraficoLineare.Size = New System.Drawing.Size(61, 40)
        Me.ApriGraficoLineare.Text = "Lineare"
        Me.ApriGraficoLineare.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ApriGraficoLineare.ToolTipText = "Apri un Grafico Lineare Multiplo"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(56, 40)
        Me.ToolStripLabel7.Text = "Analisi:"
        '
        'Tabelle
        '
        Me.Tabelle.Image = Global.BridaLor.My.Resources.Resources.TableHS
        Me.Tabelle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tabelle.Name = "Tabelle"
        Me.Tabelle.Size = New System.Drawing.Size(60, 40)
        Me.Tabelle.Text = "Tabelle"
        Me.Tabelle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tabelle.ToolTipText = "Apri una Tabella del Sistema Esperto di Analisi del Portafoglio"
        '
        'Scan
        '
        Me.Scan.Image = Global.BridaLor.My.Resources.Resources.VSObject_Event
        Me.Scan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Scan.Name = "Scan"
        Me.Scan.Size = New System.Drawing.Size(44, 40)
        Me.Scan.Text = "Scan"
        Me.Scan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Scan.ToolTipText = "Scansione Parametrica dei Titoli"
        '
        'Statistiche
        '
        Me.Statistiche.Image = Global.BridaLor.My.Resources.Resources.graphhs
        Me.Statistiche.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Statistiche.Name = "Statistiche"
        Me.Statistiche.Size = New System.Drawing.Size(42, 40)
        Me.Statistiche.Text = "Stat."
        Me.Statistiche.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Statistiche.ToolTipText = "Visualizza l'Analisi dei Rendimenti del Portafoglio"
        '
        'ObbligButton
        '
        Me.ObbligButton.Image = Global.BridaLor.My.Resources.Resources.compareversionsHS
        Me.ObbligButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ObbligButton.Name = "ObbligButton"
        Me.ObbligButton.Size = New System.Drawing.Size(62, 40)
        Me.ObbligButton.Text = "Obblig."
        Me.ObbligButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ObbligButton.ToolTipText = "Visualizza l'Analisi Automatica dei Titoli Obbligazionari"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(59, 40)
        Me.ToolStripLabel8.Text = "Allarmi:"
        '
        'Allarmi
        '
        Me.Allarmi.Image = Global.BridaLor.My.Resources.Resources.WarningHS
        Me.Allarmi.ImageTransparentColor = System.Drawing.Color.Black
        Me.Allarmi.Name = "Allarmi"
        Me.Allarmi.Size = New System.Drawing.Size(63, 40)
        Me.Allarmi.Text = "Scattati"
        Me.Allarmi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Allarmi.ToolTipText = "Lista degli Allarmi Scattati"
        '
        'RiattivaSLTP
        '
        Me.RiattivaSLTP.Image = Global.BridaLor.My.Resources.Resources.SLTP
        Me.RiattivaSLTP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RiattivaSLTP.Name = "RiattivaSLTP"
        Me.RiattivaSLTP.Size = New System.Drawing.Size(63, 40)
        Me.RiattivaSLTP.Text = "Riattiva"
        Me.RiattivaSLTP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RiattivaSLTP.ToolTipText = "Reimposta tutti gli SL e TP"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 43)
        '
        'Preferenze
        '
        Me.Preferenze.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preferenze.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.Preferenze.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Preferenze.Name = "Preferenze"
        Me.Preferenze.Size = New System.Drawing.Size(88, 40)
        Me.Preferenze.Text = "Preferenze"
        Me.Preferenze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Preferenze.ToolTipText = "Visualizza le Preferenze dell'Utente"
        '
        'AiutoButton
        '
        Me.AiutoButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AiutoButton.Image = Global.BridaLor.My.Resources.Resources.Help
        Me.AiutoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AiutoButton.Name = "AiutoButton"
        Me.AiutoButton.Size = New System.Drawing.Size(52, 40)
        Me.AiutoButton.Text = "Aiuto"
        Me.AiutoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AiutoButton.ToolTipText = "Apri la Guida in Linea di Miroto Trader"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.StatusNameDBLabel, Me.pbar1, Me.Interrompi, Me.Online, Me.Orario, Me.FinestreButton})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 567)
        Me.StatusStrip.MinimumSize = New System.Drawing.Size(1280, 0)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1550, 29)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.AutoSize = False
        Me.ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(400, 24)
        Me.ToolStripStatusLabel.Text = "Stato"
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusNameDBLabel
        '
        Me.StatusNameDBLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusNameDBLabel.Name = "StatusNameDBLabel"
        Me.StatusNameDBLabel.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.StatusNameDBLabel.Size = New System.Drawing.Size(129, 24)
        Me.StatusNameDBLabel.Text = "MomDatiVT.mdb"
        '
        'pbar1
        '
        Me.pbar1.Name = "pbar1"
        Me.pbar1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.pbar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbar1.RightToLeftLayout = True
        Me.pbar1.Size = New System.Drawing.Size(320, 23)
        Me.pbar1.Step = 1
        '
        'Interrompi
        '
        Me.Interrompi.Image = Global.BridaLor.My.Resources.Resources.annulla
        Me.Interrompi.Name = "Interrompi"
        Me.Interrompi.Size = New System.Drawing.Size(56, 24)
        Me.Interrompi.Text = "Stop"
        Me.Interrompi.ToolTipText = "Clicca qui per interrompere l'elaborazione"
        '
        'Online
        '
        Me.Online.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.Online.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.Online.Name = "Online"
        Me.Online.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Online.Size = New System.Drawing.Size(84, 24)
        Me.Online.Text = "Offline"
        '
        'Orario
        '
        Me.Orario.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Orario.Name = "Orario"
        Me.Orario.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Orario.Size = New System.Drawing.Size(124, 24)
        Me.Orario.Text = "gio 20 sett 10:58"
        '
        'FinestreButton
        '
        Me.FinestreButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FinestreButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AffiancaOrizz2, Me.AffiancaVert2, Me.Sovrapponi2, Me.Chiuditutto2})
        Me.FinestreButton.Image = Global.BridaLor.My.Resources.Resources.TileWindowsHorizontallyHS
        Me.FinestreButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FinestreButton.Name = "FinestreButton"
        Me.FinestreButton.Size = New System.Drawing.Size(32, 27)
        Me.FinestreButton.Text = "ToolStripSplitButton1"
        Me.FinestreButton.ToolTipText = "Affianca Orizzontalmente"
        '
        'AffiancaOrizz2
        '
        Me.AffiancaOrizz2.Image = Global.BridaLor.My.Resources.Resources.TileWindowsHorizontallyHS
        Me.AffiancaOrizz2.Name = "AffiancaOrizz2"
        Me.AffiancaOrizz2.Size = New System.Drawing.Size(247, 24)
        Me.AffiancaOrizz2.Text = "Affianca &Orizzontalmente"
        '
        'AffiancaVert2
        '
        Me.AffiancaVert2.Image = Global.BridaLor.My.Resources.Resources.ArrangeSideBySideHS
        Me.AffiancaVert2.Name = "AffiancaVert2"
        Me.AffiancaVert2.Size = New System.Drawing.Size(247, 24)
        Me.AffiancaVert2.Text = "Affianca &Verticalmente"
        '
        'Sovrapponi2
        '
        Me.Sovrapponi2.Image = Global.BridaLor.My.Resources.Resources.CascadeWindowsHS
        Me.Sovrapponi2.Name = "Sovrapponi2"
        Me.Sovrapponi2.Size = New System.Drawing.Size(247, 24)
        Me.Sovrapponi2.Text = "&Sovrapponi"
        '
        'Chiuditutto2
        '
        Me.Chiuditutto2.Image = Global.BridaLor.My.Resources.Resources.chiudi
        Me.Chiuditutto2.Name = "Chiuditutto2"
        Me.Chiuditutto2.Size = New System.Drawing.Size(247, 24)
        Me.Chiuditutto2.Text = "C&hiudi tutte"
        '
        'timer1
        '
        Me.timer1.Enabled = True
        Me.timer1.Interval = 5000
        '
        'DownloadSTToolStrip
        '
        Me.DownloadSTToolStrip.AutoSize = False
        Me.DownloadSTToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel9, Me.ToolStripSeparator28, Me.StoricalOption, Me.ToolStripSeparator29, Me.StoricalDownload, Me.ToolStripSeparator31, Me.Metastock, Me.ToolStripSeparator32, Me.Wizard, Me.ToolStripSeparator30, Me.EditAll, Me.ToolStripSeparator21, Me.AggiornaDaExcelButton})
        Me.DownloadSTToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.DownloadSTToolStrip.Location = New System.Drawing.Point(0, 71)
        Me.DownloadSTToolStrip.Name = "DownloadSTToolStrip"
        Me.DownloadSTToolStrip.Size = New System.Drawing.Size(1550, 32)
        Me.DownloadSTToolStrip.Stretch = True
        Me.DownloadSTToolStrip.TabIndex = 13
        Me.DownloadSTToolStrip.Text = "ToolStrip1"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.AutoSize = False
        Me.ToolStripLabel9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(94, 23)
        Me.ToolStripLabel9.Text = "Dati Storici:"
        Me.ToolStripLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripLabel9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 32)
        '
        'StoricalOption
        '
        Me.StoricalOption.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.StoricalOption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StoricalOption.Name = "StoricalOption"
        Me.StoricalOption.Size = New System.Drawing.Size(144, 29)
        Me.StoricalOption.Text = "Preferenze Yahoo"
        Me.StoricalOption.ToolTipText = "Preferenze dei Dati Storici Yahoo"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 32)
        '
        'StoricalDownload
        '
        Me.StoricalDownload.Image = Global.BridaLor.My.Resources.Resources.PublishPlanHS1
        Me.StoricalDownload.ImageTransparentColor = System.Drawing.Color.Black
        Me.StoricalDownload.Name = "StoricalDownload"
        Me.StoricalDownload.Size = New System.Drawing.Size(167, 29)
        Me.StoricalDownload.Text = "Scarica Storici Yahoo"
        Me.StoricalDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StoricalDownload.ToolTipText = "Download Dati Storici da Yahoo"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 32)
        '
        'Metastock
        '
        Me.Metastock.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.Metastock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Metastock.Name = "Metastock"
        Me.Metastock.Size = New System.Drawing.Size(234, 29)
        Me.Metastock.Text = "Importa Dati da File Metastock"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 32)
        '
        'Wizard
        '
        Me.Wizard.Image = Global.BridaLor.My.Resources.Resources.SychronizeListHS
        Me.Wizard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Wizard.Name = "Wizard"
        Me.Wizard.Size = New System.Drawing.Size(174, 29)
        Me.Wizard.Text = "Wizard Import/Export"
        Me.Wizard.ToolTipText = "Wizard Import/Export dei Dati"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 32)
        '
        'EditAll
        '
        Me.EditAll.Image = Global.BridaLor.My.Resources.Resources.EditTableHS
        Me.EditAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditAll.Name = "EditAll"
        Me.EditAll.Size = New System.Drawing.Size(212, 29)
        Me.EditAll.Text = "Elaborazioni sui Dati Storici"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 32)
        '
        'AggiornaDaExcelButton
        '
        Me.AggiornaDaExcelButton.CheckOnClick = True
        Me.AggiornaDaExcelButton.Image = Global.BridaLor.My.Resources.Resources.RepeatHS
        Me.AggiornaDaExcelButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.AggiornaDaExcelButton.Name = "AggiornaDaExcelButton"
        Me.AggiornaDaExcelButton.Size = New System.Drawing.Size(119, 29)
        Me.AggiornaDaExcelButton.Text = "Agg. da Excel"
        Me.AggiornaDaExcelButton.ToolTipText = "Aggiornamento Dati da File Excel"
        '
        'DownloadToolStrip
        '
        Me.DownloadToolStrip.AutoSize = False
        Me.DownloadToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelToolStrip, Me.ToolStripSeparator14, Me.AggiornaWinborsaButton, Me.ToolStripSeparator13, Me.CercaYahooButton, Me.EODOption, Me.ToolStripLabel2, Me.c_EODlista, Me.EODDownload, Me.EODCicla, Me.t_EODminuti, Me.l_minuti, Me.ToolStripSeparator12, Me.EODTestSLTP, Me.EODTestPTL, Me.EODTestTS, Me.EODTestTSL, Me.EODTestTSVol, Me.ToolStripSeparator10, Me.ForzaRelativaButton, Me.AnalisiDEMAButton})
        Me.DownloadToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.DownloadToolStrip.Location = New System.Drawing.Point(0, 103)
        Me.DownloadToolStrip.Name = "DownloadToolStrip"
        Me.DownloadToolStrip.Size = New System.Drawing.Size(1550, 32)
        Me.DownloadToolStrip.Stretch = True
        Me.DownloadToolStrip.TabIndex = 15
        Me.DownloadToolStrip.Text = "ToolStrip1"
        '
        'LabelToolStrip
        '
        Me.LabelToolStrip.AutoSize = False
        Me.LabelToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LabelToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelToolStrip.Name = "LabelToolStrip"
        Me.LabelToolStrip.Size = New System.Drawing.Size(94, 23)
        Me.LabelToolStrip.Text = "Dati Odierni:"
        Me.LabelToolStrip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelToolStrip.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 32)
        '
        'AggiornaWinborsaButton
        '
        Me.AggiornaWinborsaButton.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.AggiornaWinborsaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AggiornaWinborsaButton.Name = "AggiornaWinborsaButton"
        Me.AggiornaWinborsaButton.Size = New System.Drawing.Size(195, 29)
        Me.AggiornaWinborsaButton.Text = "Aggiorna Ralvavik MDC"
        Me.AggiornaWinborsaButton.ToolTipText = "Aggiorna Ralvavik Miroto Data Client"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 32)
        '
        'CercaYahooButton
        '
        Me.CercaYahooButton.Image = Global.BridaLor.My.Resources.Resources.Yahoo
        Me.CercaYahooButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CercaYahooButton.Name = "CercaYahooButton"
        Me.CercaYahooButton.Size = New System.Drawing.Size(66, 29)
        Me.CercaYahooButton.Text = "Cerca"
        Me.CercaYahooButton.ToolTipText = "Cerca titolo su Yahoo"
        '
        'EODOption
        '
        Me.EODOption.Image = Global.BridaLor.My.Resources.Resources.Task
        Me.EODOption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EODOption.Name = "EODOption"
        Me.EODOption.Size = New System.Drawing.Size(81, 29)
        Me.EODOption.Text = "Opzioni"
        Me.EODOption.ToolTipText = "Preferenze del Download dei Dati Odierni da Yahoo"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(42, 29)
        Me.ToolStripLabel2.Text = "Lista:"
        Me.ToolStripLabel2.ToolTipText = "Lista Titoli per il Download da Yahoo"
        '
        'c_EODlista
        '
        Me.c_EODlista.AutoCompleteCustomSource.AddRange(New String() {"Lista di Es. 1", "Lista 2", "Lista 3"})
        Me.c_EODlista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_EODlista.MaxDropDownItems = 24
        Me.c_EODlista.Name = "c_EODlista"
        Me.c_EODlista.Size = New System.Drawing.Size(212, 32)
        '
        'EODDownload
        '
        Me.EODDownload.Image = Global.BridaLor.My.Resources.Resources.Web
        Me.EODDownload.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODDownload.Name = "EODDownload"
        Me.EODDownload.Size = New System.Drawing.Size(98, 29)
        Me.EODDownload.Text = "Download"
        Me.EODDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EODDownload.ToolTipText = "Download dei Dati Odierni da Yahoo"
        '
        'EODCicla
        '
        Me.EODCicla.CheckOnClick = True
        Me.EODCicla.Image = Global.BridaLor.My.Resources.Resources.RepeatHS
        Me.EODCicla.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODCicla.Name = "EODCicla"
        Me.EODCicla.Size = New System.Drawing.Size(102, 29)
        Me.EODCicla.Text = "Ripeti ogni"
        Me.EODCicla.ToolTipText = "Ripeti il Download ogni N minuti"
        '
        't_EODminuti
        '
        Me.t_EODminuti.AutoSize = False
        Me.t_EODminuti.Margin = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.t_EODminuti.Name = "t_EODminuti"
        Me.t_EODminuti.Size = New System.Drawing.Size(35, 27)
        Me.t_EODminuti.Text = "1"
        '
        'l_minuti
        '
        Me.l_minuti.Name = "l_minuti"
        Me.l_minuti.Size = New System.Drawing.Size(37, 29)
        Me.l_minuti.Text = "Min."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 32)
        '
        'EODTestSLTP
        '
        Me.EODTestSLTP.CheckOnClick = True
        Me.EODTestSLTP.Image = Global.BridaLor.My.Resources.Resources.UnCheckBoxHS
        Me.EODTestSLTP.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODTestSLTP.Name = "EODTestSLTP"
        Me.EODTestSLTP.Size = New System.Drawing.Size(96, 29)
        Me.EODTestSLTP.Text = "Test SL-TP"
        Me.EODTestSLTP.ToolTipText = "Esegui il Test SL-TP a fine caricamento"
        '
        'EODTestPTL
        '
        Me.EODTestPTL.CheckOnClick = True
        Me.EODTestPTL.Image = Global.BridaLor.My.Resources.Resources.UnCheckBoxHS
        Me.EODTestPTL.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODTestPTL.Name = "EODTestPTL"
        Me.EODTestPTL.Size = New System.Drawing.Size(82, 29)
        Me.EODTestPTL.Text = "Test PTL"
        Me.EODTestPTL.ToolTipText = "Esegui il Test PTL a fine caricamento"
        '
        'EODTestTS
        '
        Me.EODTestTS.CheckOnClick = True
        Me.EODTestTS.Image = Global.BridaLor.My.Resources.Resources.UnCheckBoxHS
        Me.EODTestTS.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODTestTS.Name = "EODTestTS"
        Me.EODTestTS.Size = New System.Drawing.Size(75, 29)
        Me.EODTestTS.Text = "Test TS"
        Me.EODTestTS.ToolTipText = "Esegui il Test TS a fine caricamento"
        '
        'EODTestTSL
        '
        Me.EODTestTSL.CheckOnClick = True
        Me.EODTestTSL.Image = Global.BridaLor.My.Resources.Resources.UnCheckBoxHS
        Me.EODTestTSL.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODTestTSL.Name = "EODTestTSL"
        Me.EODTestTSL.Size = New System.Drawing.Size(82, 29)
        Me.EODTestTSL.Text = "Test TLS"
        Me.EODTestTSL.ToolTipText = "Esegui il Test Trailing SL a fine caricamento"
        '
        'EODTestTSVol
        '
        Me.EODTestTSVol.CheckOnClick = True
        Me.EODTestTSVol.Image = Global.BridaLor.My.Resources.Resources.UnCheckBoxHS
        Me.EODTestTSVol.ImageTransparentColor = System.Drawing.Color.Black
        Me.EODTestTSVol.Name = "EODTestTSVol"
        Me.EODTestTSVol.Size = New System.Drawing.Size(80, 29)
        Me.EODTestTSVol.Text = "Test Vol"
        Me.EODTestTSVol.ToolTipText = "Esegui il Test TS sui Volumi a fine caricamento"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 32)
        '
        'ForzaRelativaButton
        '
        Me.ForzaRelativaButton.Image = Global.BridaLor.My.Resources.Resources.FunctionHS
        Me.ForzaRelativaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ForzaRelativaButton.Name = "ForzaRelativaButton"
        Me.ForzaRelativaButton.Size = New System.Drawing.Size(122, 24)
        Me.ForzaRelativaButton.Text = "Forza Relativa"
        Me.ForzaRelativaButton.ToolTipText = "Calcola Forza Relativa di tutti i Titoli selezionati"
        '
        'AnalisiDEMAButton
        '
        Me.AnalisiDEMAButton.Image = Global.BridaLor.My.Resources.Resources.FormulaEvaluatorHS
        Me.AnalisiDEMAButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AnalisiDEMAButton.Name = "AnalisiDEMAButton"
        Me.AnalisiDEMAButton.Size = New System.Drawing.Size(119, 24)
        Me.AnalisiDEMAButton.Text = "Analisi DEMA"
        Me.AnalisiDEMAButton.ToolTipText = "Lancia l'Analisi e Backtest DEMA di un Titolo"
        '
        'TickerToolStrip
        '
        Me.TickerToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.l_barraticker, Me.ToolStripSeparator17, Me.l_ticker, Me.TickerBarSeparator})
        Me.TickerToolStrip.Location = New System.Drawing.Point(0, 135)
        Me.TickerToolStrip.Name = "TickerToolStrip"
        Me.TickerToolStrip.Size = New System.Drawing.Size(1550, 25)
        Me.TickerToolStrip.Stretch = True
        Me.TickerToolStrip.TabIndex = 16
        Me.TickerToolStrip.Text = "ToolStrip2"
        '
        'l_barraticker
        '
        Me.l_barraticker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.l_barraticker.Name = "l_barraticker"
        Me.l_barraticker.Size = New System.Drawing.Size(94, 22)
        Me.l_barraticker.Text = "Ultimi Valori:"
        Me.l_barraticker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'l_ticker
        '
        Me.l_ticker.Image = Global.BridaLor.My.Resources.Resources.uguale
        Me.l_ticker.ImageTransparentColor = System.Drawing.Color.Black
        Me.l_ticker.Name = "l_ticker"
        Me.l_ticker.Size = New System.Drawing.Size(139, 22)
        Me.l_ticker.Text = "SPMIB 0.0 -0.00%"
        Me.l_ticker.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'TickerBarSeparator
        '
        Me.TickerBarSeparator.Name = "TickerBarSeparator"
        Me.TickerBarSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'TimerExcel
        '
        Me.TimerExcel.Interval = 10000
        '
        'TimerTicker
        '
        Me.TimerTicker.Interval = 10000
        '
        'RichiediAbbonamentoDati
        '
        Me.RichiediAbbonamentoDati.Name = "RichiediAbbonamentoDati"
        Me.RichiediAbbonamentoDati.Size = New System.Drawing.Size(628, 24)
        Me.RichiediAbbonamentoDati.Text = "Richiedi Abbonamento o Prova del Servizio di Aggiornamento Dati Ralvavik MDC"
        '
        'RichiediAbbonamentoDati2
        '
        Me.RichiediAbbonamentoDati2.Image = Global.BridaLor.My.Resources.Resources.Metastock1
        Me.RichiediAbbonamentoDati2.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.RichiediAbbonamentoDati2.Name = "RichiediAbbonamentoDati2"
        Me.RichiediAbbonamentoDati2.Size = New System.Drawing.Size(628, 24)
        Me.RichiediAbbonamentoDati2.Text = "Richiedi Abbonamento o Prova del Servizio di Aggiornamento Dati Ralvavik MDC"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1550, 596)
        Me.Controls.Add(Me.TickerToolStrip)
        Me.Controls.Add(Me.DownloadToolStrip)
        Me.Controls.Add(Me.DownloadSTToolStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "Miroto Trader"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.DownloadSTToolStrip.ResumeLayout(False)
        Me.DownloadSTToolStrip.PerformLayout()
        Me.DownloadToolStrip.ResumeLayout(False)
        Me.DownloadToolStrip.PerformLayout()
        Me.TickerToolStrip.ResumeLayout(False)
        Me.TickerToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
