Partial Class frmmenu
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DayTool2 As Calendar.DrawTool = New Calendar.DrawTool()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmenu))
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.DayView1 = New Calendar.DayView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaElencoPartiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmissioneFatturaDirettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaRegistroFattureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotaliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaSchedaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicercaModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaElencoAnagraficaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcoloCodiceFiscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneRegistroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotaliSilosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CodiciOperazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficaSiloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaFileExportSIANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametriSIANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeggiGuidaUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficaArticoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AechivioDocumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoricoMovimentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoMovimentoAcquaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuovoMovimentoSansaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaFatturaSansaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DestinazioneSansaEAcquaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportisticaGiacenzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportisticaMovimentazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametriToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressiviToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComuniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CausaliMovimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModalitàPagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodiciIvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelloFatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServizioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdeguaTabelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportFatturaMolituraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportoleificioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoctorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdeguaSIANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdeguaTabellaASIANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficaAConvenzionaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaVenditeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioPartiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioRegistroOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomaticoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TuttiIProduttoInConvenzionaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TuttiIProduttoriAOrigineOlive1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutteLePartiteAOrigineOlive1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TuttiISilosAOrigineOlive1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TuttiGliAppuntamentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SbloccoRegistroOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperazioniDiRegistroOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnagraficaProduttoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DoctorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IpPubblicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.FiltroProduttore = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RitampaFattureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RistampaDDTOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.griglia2 = New System.Windows.Forms.DataGridView()
        Me.giacenza = New System.Windows.Forms.Label()
        Me.progressividocumenti = New System.Windows.Forms.Label()
        Me.partitedainviare = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.t_intestazione = New System.Windows.Forms.ToolStripStatusLabel()
        Me.t_partite = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chk_tutti = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.griglia2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DayView1
        '
        DayTool2.DayView = Me.DayView1
        Me.DayView1.ActiveTool = DayTool2
        Me.DayView1.AllowInplaceEditing = False
        Me.DayView1.AllowNew = False
        Me.DayView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DayView1.DaysToShow = 5
        Me.DayView1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.DayView1.Location = New System.Drawing.Point(229, 413)
        Me.DayView1.Name = "DayView1"
        Me.DayView1.SelectionEnd = New Date(CType(0, Long))
        Me.DayView1.SelectionStart = New Date(CType(0, Long))
        Me.DayView1.Size = New System.Drawing.Size(951, 223)
        Me.DayView1.StartDate = New Date(CType(0, Long))
        Me.DayView1.TabIndex = 51
        Me.DayView1.Text = "DayView1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem8, Me.ToolStripMenuItem6, Me.ToolStripMenuItem28, Me.ToolStripMenuItem12, Me.ServizioToolStripMenuItem, Me.ToolStripMenuItem21})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1181, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.StampaElencoPartiteToolStripMenuItem, Me.ToolStripMenuItem19, Me.ToolStripSeparator1, Me.EmissioneFatturaDirettaToolStripMenuItem, Me.ToolStripSeparator2, Me.StampaRegistroFattureToolStripMenuItem, Me.TotaliToolStripMenuItem, Me.ContabilitàToolStripMenuItem, Me.ToolStripSeparator12, Me.ToolStripMenuItem24, Me.ToolStripMenuItem33, Me.ToolStripMenuItem26, Me.ToolStripSeparator3, Me.EsciToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(53, 20)
        Me.ToolStripMenuItem2.Text = "Partita"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripTextBox1.Text = "Nuova partita"
        '
        'StampaElencoPartiteToolStripMenuItem
        '
        Me.StampaElencoPartiteToolStripMenuItem.Name = "StampaElencoPartiteToolStripMenuItem"
        Me.StampaElencoPartiteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.StampaElencoPartiteToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.StampaElencoPartiteToolStripMenuItem.Text = "Stampa elenco partite"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem19.Text = "Stampa griglia home"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(254, 6)
        '
        'EmissioneFatturaDirettaToolStripMenuItem
        '
        Me.EmissioneFatturaDirettaToolStripMenuItem.Name = "EmissioneFatturaDirettaToolStripMenuItem"
        Me.EmissioneFatturaDirettaToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EmissioneFatturaDirettaToolStripMenuItem.Text = "Emissione fattura diretta"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(254, 6)
        '
        'StampaRegistroFattureToolStripMenuItem
        '
        Me.StampaRegistroFattureToolStripMenuItem.Name = "StampaRegistroFattureToolStripMenuItem"
        Me.StampaRegistroFattureToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.StampaRegistroFattureToolStripMenuItem.Text = "Stampa registro documenti emessi"
        '
        'TotaliToolStripMenuItem
        '
        Me.TotaliToolStripMenuItem.Name = "TotaliToolStripMenuItem"
        Me.TotaliToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.TotaliToolStripMenuItem.Text = "Totali"
        '
        'ContabilitàToolStripMenuItem
        '
        Me.ContabilitàToolStripMenuItem.Name = "ContabilitàToolStripMenuItem"
        Me.ContabilitàToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ContabilitàToolStripMenuItem.Text = "Contabilità"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(254, 6)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem24.Text = "Piano di lavoro giornaliero"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem33.Text = "Piano di lavoro con filtro"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem26.Text = "Planning zoom +/-"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(254, 6)
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovaSchedaToolStripMenuItem, Me.RicercaModificaToolStripMenuItem, Me.StampaElencoAnagraficaToolStripMenuItem, Me.CalcoloCodiceFiscaleToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(76, 20)
        Me.ToolStripMenuItem1.Text = "Anagrafica"
        '
        'NuovaSchedaToolStripMenuItem
        '
        Me.NuovaSchedaToolStripMenuItem.Name = "NuovaSchedaToolStripMenuItem"
        Me.NuovaSchedaToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.NuovaSchedaToolStripMenuItem.Text = "Nuova scheda"
        '
        'RicercaModificaToolStripMenuItem
        '
        Me.RicercaModificaToolStripMenuItem.Name = "RicercaModificaToolStripMenuItem"
        Me.RicercaModificaToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.RicercaModificaToolStripMenuItem.Text = "Ricerca/Modifica"
        '
        'StampaElencoAnagraficaToolStripMenuItem
        '
        Me.StampaElencoAnagraficaToolStripMenuItem.Name = "StampaElencoAnagraficaToolStripMenuItem"
        Me.StampaElencoAnagraficaToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.StampaElencoAnagraficaToolStripMenuItem.Text = "Stampa elenco anagrafica"
        '
        'CalcoloCodiceFiscaleToolStripMenuItem
        '
        Me.CalcoloCodiceFiscaleToolStripMenuItem.Name = "CalcoloCodiceFiscaleToolStripMenuItem"
        Me.CalcoloCodiceFiscaleToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CalcoloCodiceFiscaleToolStripMenuItem.Text = "Calcolo codice fiscale"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestioneRegistroToolStripMenuItem, Me.ToolStripMenuItem18, Me.TotaliSilosToolStripMenuItem, Me.ToolStripSeparator10, Me.CodiciOperazioneToolStripMenuItem, Me.ToolStripMenuItem23, Me.AnagraficaSiloToolStripMenuItem, Me.CreaFileExportSIANToolStripMenuItem, Me.ParametriSIANToolStripMenuItem, Me.LeggiGuidaUploadToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(85, 20)
        Me.ToolStripMenuItem4.Text = "Registro olio"
        '
        'GestioneRegistroToolStripMenuItem
        '
        Me.GestioneRegistroToolStripMenuItem.Name = "GestioneRegistroToolStripMenuItem"
        Me.GestioneRegistroToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.GestioneRegistroToolStripMenuItem.Text = "Gestione registro"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem18.Text = "Confezionamento"
        '
        'TotaliSilosToolStripMenuItem
        '
        Me.TotaliSilosToolStripMenuItem.Name = "TotaliSilosToolStripMenuItem"
        Me.TotaliSilosToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TotaliSilosToolStripMenuItem.Text = "Totali silos"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(179, 6)
        '
        'CodiciOperazioneToolStripMenuItem
        '
        Me.CodiciOperazioneToolStripMenuItem.Name = "CodiciOperazioneToolStripMenuItem"
        Me.CodiciOperazioneToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CodiciOperazioneToolStripMenuItem.Text = "Codici operazione"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem23.Text = "Elenco campi"
        '
        'AnagraficaSiloToolStripMenuItem
        '
        Me.AnagraficaSiloToolStripMenuItem.Name = "AnagraficaSiloToolStripMenuItem"
        Me.AnagraficaSiloToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AnagraficaSiloToolStripMenuItem.Text = "Anagrafica silos"
        '
        'CreaFileExportSIANToolStripMenuItem
        '
        Me.CreaFileExportSIANToolStripMenuItem.Name = "CreaFileExportSIANToolStripMenuItem"
        Me.CreaFileExportSIANToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CreaFileExportSIANToolStripMenuItem.Text = "Crea file export SIAN"
        '
        'ParametriSIANToolStripMenuItem
        '
        Me.ParametriSIANToolStripMenuItem.Name = "ParametriSIANToolStripMenuItem"
        Me.ParametriSIANToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ParametriSIANToolStripMenuItem.Text = "Parametri SIAN"
        '
        'LeggiGuidaUploadToolStripMenuItem
        '
        Me.LeggiGuidaUploadToolStripMenuItem.Name = "LeggiGuidaUploadToolStripMenuItem"
        Me.LeggiGuidaUploadToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LeggiGuidaUploadToolStripMenuItem.Text = "Guida upload SIAN"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnagraficaArticoliToolStripMenuItem, Me.ScaricoToolStripMenuItem, Me.AechivioDocumentiToolStripMenuItem, Me.StoricoMovimentiToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(76, 20)
        Me.ToolStripMenuItem8.Text = "Magazzino"
        '
        'AnagraficaArticoliToolStripMenuItem
        '
        Me.AnagraficaArticoliToolStripMenuItem.Name = "AnagraficaArticoliToolStripMenuItem"
        Me.AnagraficaArticoliToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AnagraficaArticoliToolStripMenuItem.Text = "Anagrafica articoli"
        '
        'ScaricoToolStripMenuItem
        '
        Me.ScaricoToolStripMenuItem.Name = "ScaricoToolStripMenuItem"
        Me.ScaricoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ScaricoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ScaricoToolStripMenuItem.Text = "Scarico"
        '
        'AechivioDocumentiToolStripMenuItem
        '
        Me.AechivioDocumentiToolStripMenuItem.Name = "AechivioDocumentiToolStripMenuItem"
        Me.AechivioDocumentiToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AechivioDocumentiToolStripMenuItem.Text = "Elenco documenti"
        '
        'StoricoMovimentiToolStripMenuItem
        '
        Me.StoricoMovimentiToolStripMenuItem.Name = "StoricoMovimentiToolStripMenuItem"
        Me.StoricoMovimentiToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.StoricoMovimentiToolStripMenuItem.Text = "Storico movimenti"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoMovimentoAcquaToolStripMenuItem, Me.ToolStripSeparator4, Me.NuovoMovimentoSansaToolStripMenuItem, Me.StampaFatturaSansaToolStripMenuItem, Me.ToolStripMenuItem7, Me.DestinazioneSansaEAcquaToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(119, 20)
        Me.ToolStripMenuItem6.Text = "Movimenti derivati"
        '
        'NuovoMovimentoAcquaToolStripMenuItem
        '
        Me.NuovoMovimentoAcquaToolStripMenuItem.Name = "NuovoMovimentoAcquaToolStripMenuItem"
        Me.NuovoMovimentoAcquaToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.NuovoMovimentoAcquaToolStripMenuItem.Text = "Movimento acqua"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(214, 6)
        '
        'NuovoMovimentoSansaToolStripMenuItem
        '
        Me.NuovoMovimentoSansaToolStripMenuItem.Name = "NuovoMovimentoSansaToolStripMenuItem"
        Me.NuovoMovimentoSansaToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.NuovoMovimentoSansaToolStripMenuItem.Text = "Movimento sansa"
        '
        'StampaFatturaSansaToolStripMenuItem
        '
        Me.StampaFatturaSansaToolStripMenuItem.Name = "StampaFatturaSansaToolStripMenuItem"
        Me.StampaFatturaSansaToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.StampaFatturaSansaToolStripMenuItem.Text = "Stampa fattura sansa"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(214, 6)
        '
        'DestinazioneSansaEAcquaToolStripMenuItem
        '
        Me.DestinazioneSansaEAcquaToolStripMenuItem.Name = "DestinazioneSansaEAcquaToolStripMenuItem"
        Me.DestinazioneSansaEAcquaToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.DestinazioneSansaEAcquaToolStripMenuItem.Text = "Destinazione sansa e acqua"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripMenuItem32, Me.ToolStripMenuItem31, Me.ReportisticaGiacenzeToolStripMenuItem, Me.ReportisticaMovimentazioneToolStripMenuItem})
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem28.Text = "Sian web"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem29.Text = "Invio file di Upload"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem30.Text = "Inserimento Registro Carico/Scarico"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem32.Text = "Gestione Registro Carico/Scarico"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem31.Text = "Ricerca soggetti"
        '
        'ReportisticaGiacenzeToolStripMenuItem
        '
        Me.ReportisticaGiacenzeToolStripMenuItem.Name = "ReportisticaGiacenzeToolStripMenuItem"
        Me.ReportisticaGiacenzeToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ReportisticaGiacenzeToolStripMenuItem.Text = "Reportistica giacenze"
        '
        'ReportisticaMovimentazioneToolStripMenuItem
        '
        Me.ReportisticaMovimentazioneToolStripMenuItem.Name = "ReportisticaMovimentazioneToolStripMenuItem"
        Me.ReportisticaMovimentazioneToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ReportisticaMovimentazioneToolStripMenuItem.Text = "Reportistica movimentazione"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametriToolStripMenuItem1, Me.ProgressiviToolStripMenuItem, Me.ToolStripMenuItem9, Me.ToolStripMenuItem27, Me.ComuniToolStripMenuItem, Me.CausaliMovimentoToolStripMenuItem, Me.ModalitàPagamentoToolStripMenuItem, Me.CodiciIvaToolStripMenuItem, Me.ModelloFatturaToolStripMenuItem})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem12.Text = "Tabelle"
        '
        'ParametriToolStripMenuItem1
        '
        Me.ParametriToolStripMenuItem1.Name = "ParametriToolStripMenuItem1"
        Me.ParametriToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.ParametriToolStripMenuItem1.Text = "Parametri"
        '
        'ProgressiviToolStripMenuItem
        '
        Me.ProgressiviToolStripMenuItem.Name = "ProgressiviToolStripMenuItem"
        Me.ProgressiviToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ProgressiviToolStripMenuItem.Text = "Progressivi"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem9.Text = "Progressivi documenti"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem27.Text = "Calcolo Carico Olive da CSV"
        '
        'ComuniToolStripMenuItem
        '
        Me.ComuniToolStripMenuItem.Name = "ComuniToolStripMenuItem"
        Me.ComuniToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ComuniToolStripMenuItem.Text = "Comuni"
        '
        'CausaliMovimentoToolStripMenuItem
        '
        Me.CausaliMovimentoToolStripMenuItem.Name = "CausaliMovimentoToolStripMenuItem"
        Me.CausaliMovimentoToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CausaliMovimentoToolStripMenuItem.Text = "Causali movimento"
        '
        'ModalitàPagamentoToolStripMenuItem
        '
        Me.ModalitàPagamentoToolStripMenuItem.Name = "ModalitàPagamentoToolStripMenuItem"
        Me.ModalitàPagamentoToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ModalitàPagamentoToolStripMenuItem.Text = "Modalità pagamento"
        '
        'CodiciIvaToolStripMenuItem
        '
        Me.CodiciIvaToolStripMenuItem.Name = "CodiciIvaToolStripMenuItem"
        Me.CodiciIvaToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CodiciIvaToolStripMenuItem.Text = "Codici iva"
        '
        'ModelloFatturaToolStripMenuItem
        '
        Me.ModelloFatturaToolStripMenuItem.Name = "ModelloFatturaToolStripMenuItem"
        Me.ModelloFatturaToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ModelloFatturaToolStripMenuItem.Text = "Modello fattura"
        '
        'ServizioToolStripMenuItem
        '
        Me.ServizioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem15, Me.AdeguaTabelleToolStripMenuItem, Me.ToolStripMenuItem5, Me.ToolStripSeparator11, Me.ToolStripMenuItem22, Me.ToolStripMenuItem25, Me.AdeguaSIANToolStripMenuItem, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem10, Me.ToolStripMenuItem17, Me.ToolStripMenuItem3, Me.ToolStripMenuItem11, Me.SbloccoRegistroOlioToolStripMenuItem, Me.ToolStripSeparator5, Me.DoctorToolStripMenuItem1, Me.IpPubblicoToolStripMenuItem})
        Me.ServizioToolStripMenuItem.Name = "ServizioToolStripMenuItem"
        Me.ServizioToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ServizioToolStripMenuItem.Text = "Servizio"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem15.Text = "Aggiornamento software"
        '
        'AdeguaTabelleToolStripMenuItem
        '
        Me.AdeguaTabelleToolStripMenuItem.Name = "AdeguaTabelleToolStripMenuItem"
        Me.AdeguaTabelleToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.AdeguaTabelleToolStripMenuItem.Text = "Adegua tabelle"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem5.Text = "Elimina null"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(265, 6)
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem22.Text = "Upload archivio su server ftp"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportFatturaMolituraToolStripMenuItem, Me.ImportoleificioToolStripMenuItem, Me.DoctorToolStripMenuItem})
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem25.Text = "Download library"
        '
        'ReportFatturaMolituraToolStripMenuItem
        '
        Me.ReportFatturaMolituraToolStripMenuItem.Name = "ReportFatturaMolituraToolStripMenuItem"
        Me.ReportFatturaMolituraToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ReportFatturaMolituraToolStripMenuItem.Text = "Report fattura molitura"
        '
        'ImportoleificioToolStripMenuItem
        '
        Me.ImportoleificioToolStripMenuItem.Name = "ImportoleificioToolStripMenuItem"
        Me.ImportoleificioToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ImportoleificioToolStripMenuItem.Text = "Importoleificio"
        '
        'DoctorToolStripMenuItem
        '
        Me.DoctorToolStripMenuItem.Name = "DoctorToolStripMenuItem"
        Me.DoctorToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.DoctorToolStripMenuItem.Text = "Doctor"
        '
        'AdeguaSIANToolStripMenuItem
        '
        Me.AdeguaSIANToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdeguaTabellaASIANToolStripMenuItem, Me.AnagraficaAConvenzionaleToolStripMenuItem})
        Me.AdeguaSIANToolStripMenuItem.Name = "AdeguaSIANToolStripMenuItem"
        Me.AdeguaSIANToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.AdeguaSIANToolStripMenuItem.Text = "Adegua SIAN"
        '
        'AdeguaTabellaASIANToolStripMenuItem
        '
        Me.AdeguaTabellaASIANToolStripMenuItem.Name = "AdeguaTabellaASIANToolStripMenuItem"
        Me.AdeguaTabellaASIANToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AdeguaTabellaASIANToolStripMenuItem.Text = "Adegua tabella a SIAN"
        '
        'AnagraficaAConvenzionaleToolStripMenuItem
        '
        Me.AnagraficaAConvenzionaleToolStripMenuItem.Name = "AnagraficaAConvenzionaleToolStripMenuItem"
        Me.AnagraficaAConvenzionaleToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AnagraficaAConvenzionaleToolStripMenuItem.Text = "Import codici soggetti SIAN"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem13.Text = "Copia di sicurezza interna"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem14.Text = "Compatta database"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaVenditeToolStripMenuItem, Me.ArchivioPartiteToolStripMenuItem, Me.ArchivioRegistroOlioToolStripMenuItem, Me.ToolStripMenuItem16, Me.ToolStripSeparator6, Me.AutomaticoToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem10.Text = "Azzera archivi per cambio campagna"
        '
        'ListaVenditeToolStripMenuItem
        '
        Me.ListaVenditeToolStripMenuItem.Name = "ListaVenditeToolStripMenuItem"
        Me.ListaVenditeToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ListaVenditeToolStripMenuItem.Text = "Lista vendite"
        '
        'ArchivioPartiteToolStripMenuItem
        '
        Me.ArchivioPartiteToolStripMenuItem.Name = "ArchivioPartiteToolStripMenuItem"
        Me.ArchivioPartiteToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ArchivioPartiteToolStripMenuItem.Text = "Archivio partite"
        '
        'ArchivioRegistroOlioToolStripMenuItem
        '
        Me.ArchivioRegistroOlioToolStripMenuItem.Name = "ArchivioRegistroOlioToolStripMenuItem"
        Me.ArchivioRegistroOlioToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ArchivioRegistroOlioToolStripMenuItem.Text = "Archivio registro olio"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem16.Text = "Archivio fatture"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(181, 6)
        '
        'AutomaticoToolStripMenuItem
        '
        Me.AutomaticoToolStripMenuItem.Name = "AutomaticoToolStripMenuItem"
        Me.AutomaticoToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AutomaticoToolStripMenuItem.Text = "Automatico"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TuttiIProduttoInConvenzionaleToolStripMenuItem, Me.ToolStripMenuItem20, Me.TuttiIProduttoriAOrigineOlive1ToolStripMenuItem, Me.TutteLePartiteAOrigineOlive1ToolStripMenuItem, Me.TuttiISilosAOrigineOlive1ToolStripMenuItem, Me.TuttiGliAppuntamentiToolStripMenuItem, Me.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem})
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem17.Text = "Macro su archivio"
        '
        'TuttiIProduttoInConvenzionaleToolStripMenuItem
        '
        Me.TuttiIProduttoInConvenzionaleToolStripMenuItem.Name = "TuttiIProduttoInConvenzionaleToolStripMenuItem"
        Me.TuttiIProduttoInConvenzionaleToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TuttiIProduttoInConvenzionaleToolStripMenuItem.Text = "Tutti i produttori in Convenzionale"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(337, 22)
        Me.ToolStripMenuItem20.Text = "Tutti i produttori a emissione autofattura"
        '
        'TuttiIProduttoriAOrigineOlive1ToolStripMenuItem
        '
        Me.TuttiIProduttoriAOrigineOlive1ToolStripMenuItem.Name = "TuttiIProduttoriAOrigineOlive1ToolStripMenuItem"
        Me.TuttiIProduttoriAOrigineOlive1ToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TuttiIProduttoriAOrigineOlive1ToolStripMenuItem.Text = "Tutti i produttori a OrigineOlive=1 e stato ditta=IT"
        '
        'TutteLePartiteAOrigineOlive1ToolStripMenuItem
        '
        Me.TutteLePartiteAOrigineOlive1ToolStripMenuItem.Name = "TutteLePartiteAOrigineOlive1ToolStripMenuItem"
        Me.TutteLePartiteAOrigineOlive1ToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TutteLePartiteAOrigineOlive1ToolStripMenuItem.Text = "Tutte le partite a OrigineOlive=1"
        '
        'TuttiISilosAOrigineOlive1ToolStripMenuItem
        '
        Me.TuttiISilosAOrigineOlive1ToolStripMenuItem.Name = "TuttiISilosAOrigineOlive1ToolStripMenuItem"
        Me.TuttiISilosAOrigineOlive1ToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TuttiISilosAOrigineOlive1ToolStripMenuItem.Text = "Tutti i silos a OrigineOlive=1 e convenzionale"
        '
        'TuttiGliAppuntamentiToolStripMenuItem
        '
        Me.TuttiGliAppuntamentiToolStripMenuItem.Name = "TuttiGliAppuntamentiToolStripMenuItem"
        Me.TuttiGliAppuntamentiToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TuttiGliAppuntamentiToolStripMenuItem.Text = "Elimina tutti gli appuntamenti"
        '
        'TutteLeRegistrazioniOlioANonInviateToolStripMenuItem
        '
        Me.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem.Name = "TutteLeRegistrazioniOlioANonInviateToolStripMenuItem"
        Me.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem.Text = "Tutte le registrazioni olio a ""Non inviate"""
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem3.Text = "Avanzate"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem11.Text = "Adegua CAP"
        '
        'SbloccoRegistroOlioToolStripMenuItem
        '
        Me.SbloccoRegistroOlioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OperazioniDiRegistroOlioToolStripMenuItem, Me.AnagraficaProduttoriToolStripMenuItem})
        Me.SbloccoRegistroOlioToolStripMenuItem.Name = "SbloccoRegistroOlioToolStripMenuItem"
        Me.SbloccoRegistroOlioToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.SbloccoRegistroOlioToolStripMenuItem.Text = "Sblocco registro olio"
        '
        'OperazioniDiRegistroOlioToolStripMenuItem
        '
        Me.OperazioniDiRegistroOlioToolStripMenuItem.Name = "OperazioniDiRegistroOlioToolStripMenuItem"
        Me.OperazioniDiRegistroOlioToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OperazioniDiRegistroOlioToolStripMenuItem.Text = "Operazioni di registro olio"
        '
        'AnagraficaProduttoriToolStripMenuItem
        '
        Me.AnagraficaProduttoriToolStripMenuItem.Name = "AnagraficaProduttoriToolStripMenuItem"
        Me.AnagraficaProduttoriToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AnagraficaProduttoriToolStripMenuItem.Text = "Anagrafica produttori"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(265, 6)
        '
        'DoctorToolStripMenuItem1
        '
        Me.DoctorToolStripMenuItem1.Name = "DoctorToolStripMenuItem1"
        Me.DoctorToolStripMenuItem1.Size = New System.Drawing.Size(268, 22)
        Me.DoctorToolStripMenuItem1.Text = "Doctor"
        '
        'IpPubblicoToolStripMenuItem
        '
        Me.IpPubblicoToolStripMenuItem.Name = "IpPubblicoToolStripMenuItem"
        Me.IpPubblicoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.IpPubblicoToolStripMenuItem.Text = "Ip pubblico"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem21.Text = "?"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ACROBAT.png")
        Me.ImageList1.Images.SetKeyName(1, "ADOBE.png")
        Me.ImageList1.Images.SetKeyName(2, "ADOBEO.png")
        Me.ImageList1.Images.SetKeyName(3, "AFTER EFFECTS.png")
        Me.ImageList1.Images.SetKeyName(4, "BRYCE 5.png")
        Me.ImageList1.Images.SetKeyName(5, "DESIGN.png")
        Me.ImageList1.Images.SetKeyName(6, "DIGITAL VIDEOA.png")
        Me.ImageList1.Images.SetKeyName(7, "DIGITAL VIDEOB.png")
        Me.ImageList1.Images.SetKeyName(8, "DIMENSIONS.png")
        Me.ImageList1.Images.SetKeyName(9, "DIRECTOR.png")
        Me.ImageList1.Images.SetKeyName(10, "DREAMWEAVER 4.png")
        Me.ImageList1.Images.SetKeyName(11, "FIREWORKS.png")
        Me.ImageList1.Images.SetKeyName(12, "FLASH 5.png")
        Me.ImageList1.Images.SetKeyName(13, "FREEHANDA.png")
        Me.ImageList1.Images.SetKeyName(14, "FREEHANDB.png")
        Me.ImageList1.Images.SetKeyName(15, "FREEHANDC.png")
        Me.ImageList1.Images.SetKeyName(16, "GO LIVE 5.png")
        Me.ImageList1.Images.SetKeyName(17, "GO LIVEA.png")
        Me.ImageList1.Images.SetKeyName(18, "GO LIVEB.png")
        Me.ImageList1.Images.SetKeyName(19, "GO LIVEC.png")
        Me.ImageList1.Images.SetKeyName(20, "GO LIVEO.png")
        Me.ImageList1.Images.SetKeyName(21, "ILLUSTRATORA.png")
        Me.ImageList1.Images.SetKeyName(22, "ILLUSTRATORB.png")
        Me.ImageList1.Images.SetKeyName(23, "ILLUSTRATORO.png")
        Me.ImageList1.Images.SetKeyName(24, "IN DESIGN.png")
        Me.ImageList1.Images.SetKeyName(25, "IN DESIGNO.png")
        Me.ImageList1.Images.SetKeyName(26, "KPT 6.png")
        Me.ImageList1.Images.SetKeyName(27, "LIVE MOTION.png")
        Me.ImageList1.Images.SetKeyName(28, "LIVE PICTURE.png")
        Me.ImageList1.Images.SetKeyName(29, "MACROMEDIA.png")
        Me.ImageList1.Images.SetKeyName(30, "NETSCAPE.png")
        Me.ImageList1.Images.SetKeyName(31, "NORTON ANTIVIRUS.png")
        Me.ImageList1.Images.SetKeyName(32, "NORTON SYSTEMWORK.png")
        Me.ImageList1.Images.SetKeyName(33, "PAGE MAKER.png")
        Me.ImageList1.Images.SetKeyName(34, "PAGE MAKERO.png")
        Me.ImageList1.Images.SetKeyName(35, "PAINTER 6.png")
        Me.ImageList1.Images.SetKeyName(36, "PAINTER 7.png")
        Me.ImageList1.Images.SetKeyName(37, "PHOTOSHOP 6.png")
        Me.ImageList1.Images.SetKeyName(38, "PHOTOSHOP 7 PLUGIN.png")
        Me.ImageList1.Images.SetKeyName(39, "PHOTOSHOP 7.png")
        Me.ImageList1.Images.SetKeyName(40, "PHOTOSHOP EL.png")
        Me.ImageList1.Images.SetKeyName(41, "PHOTOSHOP PLUGIN.png")
        Me.ImageList1.Images.SetKeyName(42, "PHOTOSHOPO.png")
        Me.ImageList1.Images.SetKeyName(43, "POSER 4.png")
        Me.ImageList1.Images.SetKeyName(44, "PREMIERE.png")
        Me.ImageList1.Images.SetKeyName(45, "PUBLISHING.png")
        Me.ImageList1.Images.SetKeyName(46, "STRATA 3D.png")
        Me.ImageList1.Images.SetKeyName(47, "STRATA STUDIO PRO.png")
        Me.ImageList1.Images.SetKeyName(48, "WEB.png")
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 474)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 38
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.FiltroProduttore, Me.ToolStripButton15, Me.ToolStripButton11, Me.ToolStripButton14, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton16, Me.ToolStripButton3, Me.ToolStripSeparator9, Me.ToolStripSeparator7, Me.ToolStripButton18})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(1, 31)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(225, 434)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 42
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(223, 15)
        Me.ToolStripLabel1.Text = "Filtro produttore in elenco partite"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'FiltroProduttore
        '
        Me.FiltroProduttore.Name = "FiltroProduttore"
        Me.FiltroProduttore.Size = New System.Drawing.Size(221, 23)
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = My.Resources.Resources.AQUA_ICONS_DRIVE_APPLICATION_HD
        Me.ToolStripButton15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton15.Text = "Nuova partita"
        Me.ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = My.Resources.Resources.AQUA_ICONS_FOLDER_APPLE
        Me.ToolStripButton11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton11.Text = "Ricerca partita"
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton11.Visible = False
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.Gratuito_Patrocinio
        Me.ToolStripButton14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton14.Text = "Anagrafica"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = My.Resources.Resources.AQUA_ICONS_APPLICATION_ICONOGRAPHERX
        Me.ToolStripButton12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton12.Text = "Registro partite"
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = My.Resources.Resources.Anagrafica
        Me.ToolStripButton13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton13.Text = "Registro olio"
        Me.ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.AQUA_OBJECTS_YELLOW_ZIP
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton1.Text = "Contabilità"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.contabilita
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton2.Text = "Totali"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = My.Resources.Resources.Ricerca_Parcelle
        Me.ToolStripButton16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton16.Text = "SIAN WEB"
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.Ricerca_Anagrafica
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton3.Text = "Cartella Export"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.Image = My.Resources.Resources.Uscita
        Me.ToolStripButton18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(223, 36)
        Me.ToolStripButton18.Text = "Fine lavoro"
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(229, 298)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(235, 109)
        Me.Chart1.TabIndex = 43
        Me.Chart1.Text = "Chart1"
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToOrderColumns = True
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griglia.DefaultCellStyle = DataGridViewCellStyle3
        Me.griglia.Location = New System.Drawing.Point(470, 33)
        Me.griglia.Name = "griglia"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.griglia.RowHeadersVisible = False
        Me.griglia.Size = New System.Drawing.Size(710, 374)
        Me.griglia.TabIndex = 44
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RitampaFattureToolStripMenuItem, Me.RistampaDDTOlioToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(172, 48)
        '
        'RitampaFattureToolStripMenuItem
        '
        Me.RitampaFattureToolStripMenuItem.Name = "RitampaFattureToolStripMenuItem"
        Me.RitampaFattureToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RitampaFattureToolStripMenuItem.Text = "Ritampa fatture"
        '
        'RistampaDDTOlioToolStripMenuItem
        '
        Me.RistampaDDTOlioToolStripMenuItem.Name = "RistampaDDTOlioToolStripMenuItem"
        Me.RistampaDDTOlioToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RistampaDDTOlioToolStripMenuItem.Text = "Ristampa DDT olio"
        '
        'griglia2
        '
        Me.griglia2.AllowUserToAddRows = False
        Me.griglia2.AllowUserToDeleteRows = False
        Me.griglia2.AllowUserToOrderColumns = True
        Me.griglia2.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightCyan
        Me.griglia2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.griglia2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griglia2.DefaultCellStyle = DataGridViewCellStyle7
        Me.griglia2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia2.Location = New System.Drawing.Point(229, 33)
        Me.griglia2.Name = "griglia2"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.griglia2.RowHeadersVisible = False
        Me.griglia2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.griglia2.Size = New System.Drawing.Size(235, 160)
        Me.griglia2.TabIndex = 45
        '
        'giacenza
        '
        Me.giacenza.BackColor = System.Drawing.Color.Silver
        Me.giacenza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.giacenza.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.giacenza.ForeColor = System.Drawing.Color.Black
        Me.giacenza.Location = New System.Drawing.Point(229, 196)
        Me.giacenza.Name = "giacenza"
        Me.giacenza.Size = New System.Drawing.Size(235, 33)
        Me.giacenza.TabIndex = 46
        '
        'progressividocumenti
        '
        Me.progressividocumenti.BackColor = System.Drawing.Color.Silver
        Me.progressividocumenti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progressividocumenti.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progressividocumenti.ForeColor = System.Drawing.Color.Black
        Me.progressividocumenti.Location = New System.Drawing.Point(229, 229)
        Me.progressividocumenti.Name = "progressividocumenti"
        Me.progressividocumenti.Size = New System.Drawing.Size(235, 33)
        Me.progressividocumenti.TabIndex = 47
        '
        'partitedainviare
        '
        Me.partitedainviare.BackColor = System.Drawing.Color.Silver
        Me.partitedainviare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.partitedainviare.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.partitedainviare.ForeColor = System.Drawing.Color.Black
        Me.partitedainviare.Location = New System.Drawing.Point(229, 262)
        Me.partitedainviare.Name = "partitedainviare"
        Me.partitedainviare.Size = New System.Drawing.Size(235, 33)
        Me.partitedainviare.TabIndex = 48
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.t_intestazione, Me.t_partite})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1181, 26)
        Me.StatusStrip1.TabIndex = 49
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(200, 21)
        Me.ToolStripStatusLabel1.Text = "Gestione frantoio"
        '
        't_intestazione
        '
        Me.t_intestazione.ForeColor = System.Drawing.Color.Blue
        Me.t_intestazione.Name = "t_intestazione"
        Me.t_intestazione.Size = New System.Drawing.Size(0, 21)
        '
        't_partite
        '
        Me.t_partite.AutoSize = False
        Me.t_partite.ForeColor = System.Drawing.Color.Blue
        Me.t_partite.Name = "t_partite"
        Me.t_partite.Size = New System.Drawing.Size(200, 21)
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(502, 388)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 19)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "A"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(1, 468)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(222, 10)
        Me.ProgressBar1.TabIndex = 52
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chk_tutti
        '
        Me.chk_tutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_tutti.AutoSize = True
        Me.chk_tutti.Location = New System.Drawing.Point(1110, 53)
        Me.chk_tutti.Name = "chk_tutti"
        Me.chk_tutti.Size = New System.Drawing.Size(47, 17)
        Me.chk_tutti.TabIndex = 54
        Me.chk_tutti.Text = "Tutti"
        Me.chk_tutti.UseVisualStyleBackColor = True
        '
        'frmmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1181, 665)
        Me.Controls.Add(Me.chk_tutti)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.DayView1)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.partitedainviare)
        Me.Controls.Add(Me.progressividocumenti)
        Me.Controls.Add(Me.giacenza)
        Me.Controls.Add(Me.griglia2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmmenu"
        Me.Text = "Gestione oleificio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.griglia2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
