Partial Class Frmpartite
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificare con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CodiceLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim Label1 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label41 As System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label
        Dim Label43 As System.Windows.Forms.Label
        Dim Label44 As System.Windows.Forms.Label
        Dim Label46 As System.Windows.Forms.Label
        Dim Label48 As System.Windows.Forms.Label
        Dim Label49 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label50 As System.Windows.Forms.Label
        Dim Label51 As System.Windows.Forms.Label
        Dim Label53 As System.Windows.Forms.Label
        Dim Label54 As System.Windows.Forms.Label
        Dim Label55 As System.Windows.Forms.Label
        Dim Label56 As System.Windows.Forms.Label
        Dim Label58 As System.Windows.Forms.Label
        Dim Label59 As System.Windows.Forms.Label
        Dim Label60 As System.Windows.Forms.Label
        Dim Label61 As System.Windows.Forms.Label
        Dim Label62 As System.Windows.Forms.Label
        Dim Label64 As System.Windows.Forms.Label
        Dim Label65 As System.Windows.Forms.Label
        Dim Label66 As System.Windows.Forms.Label
        Dim Label67 As System.Windows.Forms.Label
        Dim Label68 As System.Windows.Forms.Label
        Dim Label69 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label70 As System.Windows.Forms.Label
        Dim Label72 As System.Windows.Forms.Label
        Dim Label73 As System.Windows.Forms.Label
        Dim Label74 As System.Windows.Forms.Label
        Dim Label75 As System.Windows.Forms.Label
        Dim Label76 As System.Windows.Forms.Label
        Dim Label77 As System.Windows.Forms.Label
        Dim Label78 As System.Windows.Forms.Label
        Dim Label79 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label80 As System.Windows.Forms.Label
        Dim Label81 As System.Windows.Forms.Label
        Dim Label82 As System.Windows.Forms.Label
        Dim Label83 As System.Windows.Forms.Label
        Dim Label84 As System.Windows.Forms.Label
        Dim Label85 As System.Windows.Forms.Label
        Dim Label86 As System.Windows.Forms.Label
        Dim Label87 As System.Windows.Forms.Label
        Dim Label88 As System.Windows.Forms.Label
        Dim Label89 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label90 As System.Windows.Forms.Label
        Dim Label91 As System.Windows.Forms.Label
        Dim Label92 As System.Windows.Forms.Label
        Dim Label94 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmpartite))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chk_pdf = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Percoliocmolendacalcolo = New Oleificio.TestoG()
        Me.descrizionemovimentosilos = New System.Windows.Forms.Label()
        Me.totaleacquistoolive = New Oleificio.TestoG()
        Me.numdocbollaproduttore = New Oleificio.TestoG()
        Me.ncopie = New Oleificio.TestoG()
        Me.numeroentrataolive = New Oleificio.TestoG()
        Me.grigliabilancioolio = New System.Windows.Forms.DataGridView()
        Me.temperatura = New Oleificio.TestoG()
        Me.olioprodottocomplessivo = New System.Windows.Forms.Label()
        Me.cmbstampanti = New System.Windows.Forms.ComboBox()
        Me.Tot_ac_olio_sa_mol = New Oleificio.TestoG()
        Me.totalesansamolenda = New Oleificio.TestoG()
        Me.produttività = New Oleificio.TestoG()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.testNumerofattura = New Oleificio.TestoG()
        Me.lbl_testnumerofattura = New Oleificio.TestoG()
        Me.btnbtn_stampaautofatturasansa = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.prezzoolio = New Oleificio.TestoG()
        Me.prezzoolive = New Oleificio.TestoG()
        Me.btn_stamparicevuta = New System.Windows.Forms.Button()
        Me.btn_stampaautofatturaolive = New System.Windows.Forms.Button()
        Me.btn_auto = New System.Windows.Forms.Button()
        Me.DataAutofatturaSansa = New Oleificio.TestoG()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optolio = New System.Windows.Forms.RadioButton()
        Me.OptLavorazione = New System.Windows.Forms.RadioButton()
        Me.btn_stampa_fattura = New System.Windows.Forms.Button()
        Me.NonInviare = New System.Windows.Forms.CheckBox()
        Me.oliocmolenda = New Oleificio.TestoG()
        Me.Percoliocmolenda = New Oleificio.TestoG()
        Me.ProvinciaProduzione = New Oleificio.TestoG()
        Me.Sconto = New Oleificio.TestoG()
        Me.prezzomolitura = New Oleificio.TestoG()
        Me.aliquota = New Oleificio.TestoG()
        Me.Iva = New Oleificio.TestoG()
        Me.Imponibile = New Oleificio.TestoG()
        Me.Importo = New Oleificio.TestoG()
        Me.CarNumFattura = New System.Windows.Forms.TextBox()
        Me.datafatt = New Oleificio.TestoG()
        Me.numfattu = New System.Windows.Forms.TextBox()
        Me.numfatturasansa = New Oleificio.TestoG()
        Me.autofattura = New System.Windows.Forms.TextBox()
        Me.NumFattOlio = New Oleificio.TestoG()
        Me.NumAutofattOlio = New System.Windows.Forms.TextBox()
        Me.btn_stampaautofattura = New System.Windows.Forms.Button()
        Me.totaleimportoolio = New Oleificio.TestoG()
        Me.Oliodepositatototale = New System.Windows.Forms.TextBox()
        Me.btn_stampaddtolio = New System.Windows.Forms.Button()
        Me.ddtnumolio = New System.Windows.Forms.TextBox()
        Me.olioriti = New Oleificio.TestoG()
        Me.datariti = New Oleificio.TestoG()
        Me.sansaprodotta = New System.Windows.Forms.TextBox()
        Me.acquaprodotta = New System.Windows.Forms.TextBox()
        Me.duefasi = New System.Windows.Forms.CheckBox()
        Me.RESA = New System.Windows.Forms.TextBox()
        Me.Oliokg = New Oleificio.TestoG()
        Me.datalavo = New Oleificio.TestoG()
        Me.btn_stampaBolla = New System.Windows.Forms.Button()
        Me.Autofatturanumolive = New System.Windows.Forms.TextBox()
        Me.fatturanumolive = New Oleificio.TestoG()
        Me.fatturadataolive = New Oleificio.TestoG()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ProduttoreSN = New System.Windows.Forms.RadioButton()
        Me.Olivericda = New Oleificio.TestoG()
        Me.TipoEntrataOlive = New System.Windows.Forms.ComboBox()
        Me.olivekg = New Oleificio.TestoG()
        Me.databoll = New Oleificio.TestoG()
        Me.Idproduttore = New System.Windows.Forms.TextBox()
        Me.campagna = New System.Windows.Forms.TextBox()
        Me.Nominativo = New System.Windows.Forms.TextBox()
        Me.numbolle = New System.Windows.Forms.TextBox()
        Me.progressivo = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.datapagamentoolio = New Oleificio.TestoG()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chk_Variazionenoteintestata = New System.Windows.Forms.CheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.btn_aggiornanoteintestata = New System.Windows.Forms.Button()
        Me.noteintestata = New System.Windows.Forms.TextBox()
        Me.Contrada = New System.Windows.Forms.TextBox()
        Me.descrizione2riga = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.btn_ripristinadescddt = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.idproduttorecollegata = New System.Windows.Forms.TextBox()
        Me.NumAutofattOliocollegata = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.idnum = New System.Windows.Forms.Label()
        Me.kgsansapro = New System.Windows.Forms.TextBox()
        Me.tiporitirosansa = New System.Windows.Forms.ComboBox()
        Me.Nonemetterefattura = New System.Windows.Forms.CheckBox()
        Me.tipodocauto = New System.Windows.Forms.TextBox()
        Me.Notepagamentoolio = New Oleificio.TestoG()
        Me.Importopagamentoolio = New Oleificio.TestoG()
        Me.descrizioneacquistoolivebiologiche = New Oleificio.TestoG()
        Me.Descrizionerestituzioneolio = New Oleificio.TestoG()
        Me.NumFattOliocollegata = New Oleificio.TestoG()
        Me.Descrizioneaggiuntivafattura = New Oleificio.TestoG()
        Me.Note = New Oleificio.TestoG()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.File1 = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grigliasilos = New System.Windows.Forms.DataGridView()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.oliodepositato = New System.Windows.Forms.TextBox()
        Me.olioritiratopoduttore = New System.Windows.Forms.TextBox()
        Me.Olioprodotto = New System.Windows.Forms.TextBox()
        Me.Olioacquistatoctrasferimento_lbl = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.residuosilosmolenda = New System.Windows.Forms.TextBox()
        Me.tiposilos = New System.Windows.Forms.TextBox()
        Me.causale = New System.Windows.Forms.ComboBox()
        Me.residuosilos = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.oliodepositatomolenda = New System.Windows.Forms.TextBox()
        Me.tiposilosmolenda = New System.Windows.Forms.TextBox()
        Me.tiposilos1 = New System.Windows.Forms.TextBox()
        Me.causale1 = New System.Windows.Forms.ComboBox()
        Me.residuosilos1 = New System.Windows.Forms.TextBox()
        Me.d_origineolive = New System.Windows.Forms.Label()
        Me.flagbiologico = New System.Windows.Forms.RadioButton()
        Me.FlagConvenzionale = New System.Windows.Forms.RadioButton()
        Me.estrattoafreddo = New System.Windows.Forms.CheckBox()
        Me.chkforzasalvataggio = New System.Windows.Forms.CheckBox()
        Me.chkAggiornaRegistroOli = New System.Windows.Forms.CheckBox()
        Me.Autoaggiorna = New System.Windows.Forms.CheckBox()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Olioacquistatoctrasferimento = New Oleificio.TestoG()
        Me.calcoloolioritirato = New Oleificio.TestoG()
        Me.contenitore = New Oleificio.TestoG()
        Me.CONTENITOREMOLENDA = New Oleificio.TestoG()
        Me.oliodepositato1 = New Oleificio.TestoG()
        Me.contenitore1 = New Oleificio.TestoG()
        Me.Origineolive = New Oleificio.TestoG()
        Me.categoriaoliodepositato = New Oleificio.TestoG()
        Me.Categoriaolio = New Oleificio.TestoG()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Btn_Salva = New System.Windows.Forms.ToolStripButton()
        Me.btn_elimina = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_anagrafica = New System.Windows.Forms.ToolStripButton()
        Me.btn_schedaserbatoio = New System.Windows.Forms.ToolStripButton()
        Me.btn_stampadichiarazione = New System.Windows.Forms.ToolStripButton()
        Me.btn_stampadocumenti = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.btn_silos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.btn_annulla = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintDocumentDichiarazione = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocumentricevuta = New System.Drawing.Printing.PrintDocument()
        Me.PrintRicevutaOlive = New System.Drawing.Printing.PrintDocument()
        Me.PrintRicevutaOlio = New System.Drawing.Printing.PrintDocument()
        Me.flaginconversione = New System.Windows.Forms.RadioButton()
        Label4 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label35 = New System.Windows.Forms.Label()
        Label58 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label34 = New System.Windows.Forms.Label()
        Label59 = New System.Windows.Forms.Label()
        Label60 = New System.Windows.Forms.Label()
        Label61 = New System.Windows.Forms.Label()
        Label62 = New System.Windows.Forms.Label()
        Label64 = New System.Windows.Forms.Label()
        Label65 = New System.Windows.Forms.Label()
        Label66 = New System.Windows.Forms.Label()
        Label67 = New System.Windows.Forms.Label()
        Label68 = New System.Windows.Forms.Label()
        Label69 = New System.Windows.Forms.Label()
        Label70 = New System.Windows.Forms.Label()
        Label72 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        CodiceLabel = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        Label41 = New System.Windows.Forms.Label()
        Label42 = New System.Windows.Forms.Label()
        Label43 = New System.Windows.Forms.Label()
        Label44 = New System.Windows.Forms.Label()
        Label48 = New System.Windows.Forms.Label()
        Label49 = New System.Windows.Forms.Label()
        Label50 = New System.Windows.Forms.Label()
        Label51 = New System.Windows.Forms.Label()
        Label53 = New System.Windows.Forms.Label()
        Label54 = New System.Windows.Forms.Label()
        Label55 = New System.Windows.Forms.Label()
        Label56 = New System.Windows.Forms.Label()
        Label75 = New System.Windows.Forms.Label()
        Label76 = New System.Windows.Forms.Label()
        Label77 = New System.Windows.Forms.Label()
        Label78 = New System.Windows.Forms.Label()
        Label79 = New System.Windows.Forms.Label()
        Label80 = New System.Windows.Forms.Label()
        Label81 = New System.Windows.Forms.Label()
        Label82 = New System.Windows.Forms.Label()
        Label83 = New System.Windows.Forms.Label()
        Label73 = New System.Windows.Forms.Label()
        Label74 = New System.Windows.Forms.Label()
        Label84 = New System.Windows.Forms.Label()
        Label85 = New System.Windows.Forms.Label()
        Label46 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label86 = New System.Windows.Forms.Label()
        Label87 = New System.Windows.Forms.Label()
        Label88 = New System.Windows.Forms.Label()
        Label89 = New System.Windows.Forms.Label()
        Label90 = New System.Windows.Forms.Label()
        Label91 = New System.Windows.Forms.Label()
        Label92 = New System.Windows.Forms.Label()
        Label94 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grigliabilancioolio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.grigliasilos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(5, 181)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(100, 20)
        Label4.TabIndex = 144
        Label4.Text = "Dal sig."
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(5, 156)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(100, 20)
        Label10.TabIndex = 142
        Label10.Text = "In conto"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(5, 106)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(100, 20)
        Label5.TabIndex = 141
        Label5.Text = "Numero"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(5, 33)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(89, 20)
        Label1.TabIndex = 139
        Label1.Text = "Num. partita"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(5, 58)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(303, 20)
        Label13.TabIndex = 149
        Label13.Text = "Bolleta di carico olive"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(5, 130)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(100, 20)
        Label17.TabIndex = 156
        Label17.Text = "Kg. olive"
        '
        'Label35
        '
        Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label35.Location = New System.Drawing.Point(0, 444)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(141, 20)
        Label35.TabIndex = 156
        Label35.Text = "Tipo doc. autofattura"
        '
        'Label58
        '
        Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label58.Location = New System.Drawing.Point(180, 33)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(89, 20)
        Label58.TabIndex = 206
        Label58.Text = "Campagna"
        '
        'Label33
        '
        Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label33.Location = New System.Drawing.Point(6, 7)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(89, 20)
        Label33.TabIndex = 207
        Label33.Text = "Nominativo"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(5, 230)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(101, 20)
        Label2.TabIndex = 214
        Label2.Text = "Data doc. entrata"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(5, 254)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(101, 20)
        Label8.TabIndex = 216
        Label8.Text = "Num. doc. entrata"
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(5, 274)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(101, 20)
        Label19.TabIndex = 219
        Label19.Text = "Num. autofattura"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(315, 58)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(303, 20)
        Label7.TabIndex = 226
        Label7.Text = "Lavorazione olive"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(314, 83)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(89, 20)
        Label16.TabIndex = 222
        Label16.Text = "Data"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(314, 155)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(89, 20)
        Label11.TabIndex = 237
        Label11.Text = "Acqua prodotta"
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Location = New System.Drawing.Point(315, 284)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(89, 20)
        Label21.TabIndex = 246
        Label21.Text = "DDT Num."
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label22.Location = New System.Drawing.Point(315, 261)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(89, 20)
        Label22.TabIndex = 242
        Label22.Text = "Kg. olio"
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Location = New System.Drawing.Point(315, 210)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(303, 20)
        Label23.TabIndex = 241
        Label23.Text = "Ritiro olio dal produttore"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Location = New System.Drawing.Point(314, 235)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(89, 20)
        Label24.TabIndex = 240
        Label24.Text = "Data"
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label20.Location = New System.Drawing.Point(6, 380)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(382, 20)
        Label20.TabIndex = 249
        Label20.Text = "Olio depositato"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label25.Location = New System.Drawing.Point(5, 407)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(121, 20)
        Label25.TabIndex = 248
        Label25.Text = "Kg. olio"
        '
        'Label26
        '
        Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label26.Location = New System.Drawing.Point(6, 437)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(120, 20)
        Label26.TabIndex = 255
        Label26.Text = "Totale acquisto olio"
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label30.Location = New System.Drawing.Point(586, 380)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(376, 20)
        Label30.TabIndex = 262
        Label30.Text = "Documenti entrata olio/sansa"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label31.Location = New System.Drawing.Point(779, 433)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(89, 20)
        Label31.TabIndex = 264
        Label31.Text = "Autofattura olio"
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label32.Location = New System.Drawing.Point(779, 411)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(89, 20)
        Label32.TabIndex = 265
        Label32.Text = "Num. entrata olio"
        '
        'Label34
        '
        Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label34.Location = New System.Drawing.Point(585, 409)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(115, 20)
        Label34.TabIndex = 269
        Label34.Text = "Doc.entrata sansa"
        '
        'Label59
        '
        Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label59.Location = New System.Drawing.Point(585, 435)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(115, 20)
        Label59.TabIndex = 268
        Label59.Text = "N. autofattura sansa"
        '
        'Label60
        '
        Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label60.Location = New System.Drawing.Point(637, 58)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(251, 20)
        Label60.TabIndex = 271
        Label60.Text = "Fattura"
        Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label61.Location = New System.Drawing.Point(637, 108)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(100, 20)
        Label61.TabIndex = 274
        Label61.Text = "Numero"
        '
        'Label62
        '
        Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label62.Location = New System.Drawing.Point(637, 85)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(100, 20)
        Label62.TabIndex = 273
        Label62.Text = "Data"
        '
        'Label64
        '
        Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label64.Location = New System.Drawing.Point(637, 159)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(100, 20)
        Label64.TabIndex = 279
        Label64.Text = "Imponibile"
        '
        'Label65
        '
        Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label65.Location = New System.Drawing.Point(637, 181)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(100, 20)
        Label65.TabIndex = 281
        Label65.Text = "Iva"
        '
        'Label66
        '
        Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label66.Location = New System.Drawing.Point(637, 206)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(100, 20)
        Label66.TabIndex = 283
        Label66.Text = "Aliquota"
        '
        'Label67
        '
        Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label67.Location = New System.Drawing.Point(637, 231)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(100, 20)
        Label67.TabIndex = 140
        Label67.Text = "Prezzo molitura"
        '
        'Label68
        '
        Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label68.Location = New System.Drawing.Point(637, 254)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(100, 20)
        Label68.TabIndex = 286
        Label68.Text = "Sconto"
        '
        'Label69
        '
        Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label69.Location = New System.Drawing.Point(637, 279)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(100, 20)
        Label69.TabIndex = 288
        Label69.Text = "Provincia prod."
        '
        'Label70
        '
        Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label70.Location = New System.Drawing.Point(637, 304)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(155, 20)
        Label70.TabIndex = 290
        Label70.Text = "Olio c/molenda x 100 kg."
        '
        'Label72
        '
        Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label72.Location = New System.Drawing.Point(586, 460)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(115, 20)
        Label72.TabIndex = 297
        Label72.Text = "Data autofatt. sansa"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(0, 475)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(141, 20)
        Label9.TabIndex = 237
        Label9.Text = "Tipo ritiro sansa"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(6, 15)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(180, 20)
        Label12.TabIndex = 239
        Label12.Text = "Note"
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label29.Location = New System.Drawing.Point(6, 44)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(180, 20)
        Label29.TabIndex = 241
        Label29.Text = "Diciture bio"
        '
        'Label36
        '
        Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label36.Location = New System.Drawing.Point(6, 77)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(180, 20)
        Label36.TabIndex = 243
        Label36.Text = "Descrizione in fattura (2^riga)"
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label37.Location = New System.Drawing.Point(0, 506)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(141, 20)
        Label37.TabIndex = 246
        Label37.Text = "Sansa prodotta"
        '
        'CodiceLabel
        '
        CodiceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CodiceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        CodiceLabel.Location = New System.Drawing.Point(786, 17)
        CodiceLabel.Name = "CodiceLabel"
        CodiceLabel.Size = New System.Drawing.Size(89, 20)
        CodiceLabel.TabIndex = 248
        CodiceLabel.Text = "Id. partita"
        '
        'Label38
        '
        Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label38.Location = New System.Drawing.Point(383, 254)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(133, 20)
        Label38.TabIndex = 281
        Label38.Text = "Categoria olio restituito"
        '
        'Label39
        '
        Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label39.Location = New System.Drawing.Point(5, 302)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(100, 20)
        Label39.TabIndex = 303
        Label39.Text = "Prezzo olive kg."
        '
        'Label40
        '
        Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label40.Location = New System.Drawing.Point(637, 328)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(155, 20)
        Label40.TabIndex = 305
        Label40.Text = "Prezzo olio"
        '
        'Label41
        '
        Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label41.Location = New System.Drawing.Point(627, 313)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(210, 20)
        Label41.TabIndex = 266
        Label41.Text = "Autofattura olio collegata"
        '
        'Label42
        '
        Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label42.Location = New System.Drawing.Point(627, 344)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(210, 20)
        Label42.TabIndex = 267
        Label42.Text = "Num. entrata olio collegata"
        '
        'Label43
        '
        Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label43.Location = New System.Drawing.Point(627, 284)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(210, 20)
        Label43.TabIndex = 270
        Label43.Text = "Id produttore collegata"
        '
        'Label44
        '
        Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label44.Location = New System.Drawing.Point(579, 254)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(133, 20)
        Label44.TabIndex = 285
        Label44.Text = "Categoria olio depositato"
        '
        'Label48
        '
        Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label48.Location = New System.Drawing.Point(6, 465)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(120, 20)
        Label48.TabIndex = 317
        Label48.Text = "Totale sansa/molenda"
        '
        'Label49
        '
        Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label49.Location = New System.Drawing.Point(7, 518)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(120, 20)
        Label49.TabIndex = 319
        Label49.Text = "Totale fatturato"
        '
        'Label50
        '
        Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label50.Location = New System.Drawing.Point(586, 491)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(129, 20)
        Label50.TabIndex = 324
        Label50.Text = "Stampante"
        '
        'Label51
        '
        Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label51.Location = New System.Drawing.Point(508, 11)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(100, 36)
        Label51.TabIndex = 326
        Label51.Text = "Olio  complessivo prodotto"
        '
        'Label53
        '
        Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label53.Location = New System.Drawing.Point(6, 149)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(180, 20)
        Label53.TabIndex = 300
        Label53.Text = "Contrada"
        '
        'Label54
        '
        Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label54.Location = New System.Drawing.Point(384, 353)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(133, 20)
        Label54.TabIndex = 292
        Label54.Text = "Origine olive (1/13)"
        AddHandler Label54.Click, AddressOf Me.Label54_Click
        '
        'Label55
        '
        Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label55.Location = New System.Drawing.Point(514, 183)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(65, 20)
        Label55.TabIndex = 328
        Label55.Text = "Temperatura"
        '
        'Label56
        '
        Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label56.Location = New System.Drawing.Point(475, 273)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(89, 20)
        Label56.TabIndex = 303
        Label56.Text = "Id. partita"
        '
        'Label75
        '
        Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label75.Location = New System.Drawing.Point(779, 460)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(89, 20)
        Label75.TabIndex = 335
        Label75.Text = "Num. entr. olive"
        '
        'Label76
        '
        Label76.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label76.Location = New System.Drawing.Point(721, 491)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(52, 20)
        Label76.TabIndex = 337
        Label76.Text = "N. copie"
        '
        'Label77
        '
        Label77.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label77.Location = New System.Drawing.Point(5, 205)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(100, 20)
        Label77.TabIndex = 339
        Label77.Text = "Num. doc. bolla prod."
        '
        'Label78
        '
        Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label78.Location = New System.Drawing.Point(7, 491)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(120, 20)
        Label78.TabIndex = 341
        Label78.Text = "Totale acquisto olive"
        '
        'Label79
        '
        Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label79.Location = New System.Drawing.Point(648, 490)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(89, 20)
        Label79.TabIndex = 322
        Label79.Text = "Tipo silos"
        '
        'Label80
        '
        Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label80.Location = New System.Drawing.Point(7, 487)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(84, 20)
        Label80.TabIndex = 320
        Label80.Text = "Causale"
        '
        'Label81
        '
        Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label81.Location = New System.Drawing.Point(864, 488)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(89, 20)
        Label81.TabIndex = 318
        Label81.Text = "Residuo silos"
        '
        'Label82
        '
        Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label82.Location = New System.Drawing.Point(456, 490)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(89, 20)
        Label82.TabIndex = 324
        Label82.Text = "Silos"
        '
        'Label83
        '
        Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label83.Location = New System.Drawing.Point(264, 490)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(89, 20)
        Label83.TabIndex = 326
        Label83.Text = "Quantità olio"
        '
        'Label73
        '
        Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label73.Location = New System.Drawing.Point(648, 512)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(89, 20)
        Label73.TabIndex = 336
        Label73.Text = "Tipo silos"
        '
        'Label74
        '
        Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label74.Location = New System.Drawing.Point(456, 512)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(89, 20)
        Label74.TabIndex = 334
        Label74.Text = "Silos molenda"
        '
        'Label84
        '
        Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label84.Location = New System.Drawing.Point(264, 512)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(89, 20)
        Label84.TabIndex = 338
        Label84.Text = "Quantità olio"
        '
        'Label85
        '
        Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label85.Location = New System.Drawing.Point(7, 507)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(84, 20)
        Label85.TabIndex = 340
        Label85.Text = "Causale"
        '
        'Label46
        '
        Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label46.Location = New System.Drawing.Point(648, 465)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(89, 20)
        Label46.TabIndex = 348
        Label46.Text = "Tipo silos"
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Location = New System.Drawing.Point(7, 463)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(84, 20)
        Label28.TabIndex = 346
        Label28.Text = "Causale"
        '
        'Label27
        '
        Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label27.Location = New System.Drawing.Point(864, 464)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(89, 20)
        Label27.TabIndex = 344
        Label27.Text = "Residuo silos"
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(456, 466)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(89, 20)
        Label18.TabIndex = 342
        Label18.Text = "Silos"
        '
        'Label86
        '
        Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label86.Location = New System.Drawing.Point(264, 466)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(89, 20)
        Label86.TabIndex = 351
        Label86.Text = "Quantità olio"
        '
        'Label87
        '
        Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label87.Location = New System.Drawing.Point(864, 510)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(89, 20)
        Label87.TabIndex = 352
        Label87.Text = "Residuo silos"
        '
        'Label88
        '
        Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label88.Location = New System.Drawing.Point(264, 420)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(89, 20)
        Label88.TabIndex = 359
        Label88.Text = "Olio prodotto"
        '
        'Label89
        '
        Label89.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label89.Location = New System.Drawing.Point(264, 443)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(89, 20)
        Label89.TabIndex = 361
        Label89.Text = "Olio ritirato prod."
        '
        'Label90
        '
        Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label90.Location = New System.Drawing.Point(851, 306)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(31, 20)
        Label90.TabIndex = 345
        Label90.Text = "Kg."
        '
        'Label91
        '
        Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label91.Location = New System.Drawing.Point(0, 387)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(183, 20)
        Label91.TabIndex = 310
        Label91.Text = "Importo pagato per acquisto olio"
        '
        'Label92
        '
        Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label92.Location = New System.Drawing.Point(0, 411)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(183, 20)
        Label92.TabIndex = 312
        Label92.Text = "Note pagamento olio"
        '
        'Label94
        '
        Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label94.Location = New System.Drawing.Point(287, 388)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(176, 20)
        Label94.TabIndex = 316
        Label94.Text = "Data pagamento olio"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(5, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "Data"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(315, 179)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 239
        Me.Label14.Text = "Sansa prodotta"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(6, 222)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(180, 20)
        Me.Label47.TabIndex = 294
        Me.Label47.Text = "Dicitura in DDT restituzione olio"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(315, 132)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 20)
        Me.Label15.TabIndex = 234
        Me.Label15.Text = "Resa"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(637, 134)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(100, 20)
        Me.Label63.TabIndex = 277
        Me.Label63.Text = "Importo"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(315, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 20)
        Me.Label6.TabIndex = 227
        Me.Label6.Text = "Kg. olio"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1270, 711)
        Me.TabControl1.TabIndex = 125
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightCyan
        Me.TabPage1.Controls.Add(Me.chk_pdf)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Label90)
        Me.TabPage1.Controls.Add(Me.Percoliocmolendacalcolo)
        Me.TabPage1.Controls.Add(Me.descrizionemovimentosilos)
        Me.TabPage1.Controls.Add(Me.totaleacquistoolive)
        Me.TabPage1.Controls.Add(Label78)
        Me.TabPage1.Controls.Add(Me.numdocbollaproduttore)
        Me.TabPage1.Controls.Add(Label77)
        Me.TabPage1.Controls.Add(Me.ncopie)
        Me.TabPage1.Controls.Add(Label76)
        Me.TabPage1.Controls.Add(Me.numeroentrataolive)
        Me.TabPage1.Controls.Add(Label75)
        Me.TabPage1.Controls.Add(Me.grigliabilancioolio)
        Me.TabPage1.Controls.Add(Label55)
        Me.TabPage1.Controls.Add(Me.temperatura)
        Me.TabPage1.Controls.Add(Label51)
        Me.TabPage1.Controls.Add(Me.olioprodottocomplessivo)
        Me.TabPage1.Controls.Add(Label50)
        Me.TabPage1.Controls.Add(Me.cmbstampanti)
        Me.TabPage1.Controls.Add(Me.Tot_ac_olio_sa_mol)
        Me.TabPage1.Controls.Add(Label49)
        Me.TabPage1.Controls.Add(Me.totalesansamolenda)
        Me.TabPage1.Controls.Add(Label48)
        Me.TabPage1.Controls.Add(Me.produttività)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.testNumerofattura)
        Me.TabPage1.Controls.Add(Me.lbl_testnumerofattura)
        Me.TabPage1.Controls.Add(Me.btnbtn_stampaautofatturasansa)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.prezzoolio)
        Me.TabPage1.Controls.Add(Label40)
        Me.TabPage1.Controls.Add(Me.prezzoolive)
        Me.TabPage1.Controls.Add(Label39)
        Me.TabPage1.Controls.Add(Me.btn_stamparicevuta)
        Me.TabPage1.Controls.Add(Me.btn_stampaautofatturaolive)
        Me.TabPage1.Controls.Add(Me.btn_auto)
        Me.TabPage1.Controls.Add(Me.DataAutofatturaSansa)
        Me.TabPage1.Controls.Add(Label72)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.btn_stampa_fattura)
        Me.TabPage1.Controls.Add(Me.NonInviare)
        Me.TabPage1.Controls.Add(Me.oliocmolenda)
        Me.TabPage1.Controls.Add(Me.Percoliocmolenda)
        Me.TabPage1.Controls.Add(Label70)
        Me.TabPage1.Controls.Add(Me.ProvinciaProduzione)
        Me.TabPage1.Controls.Add(Label69)
        Me.TabPage1.Controls.Add(Me.Sconto)
        Me.TabPage1.Controls.Add(Label68)
        Me.TabPage1.Controls.Add(Me.prezzomolitura)
        Me.TabPage1.Controls.Add(Me.aliquota)
        Me.TabPage1.Controls.Add(Label66)
        Me.TabPage1.Controls.Add(Me.Iva)
        Me.TabPage1.Controls.Add(Label65)
        Me.TabPage1.Controls.Add(Me.Imponibile)
        Me.TabPage1.Controls.Add(Label64)
        Me.TabPage1.Controls.Add(Me.Importo)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.CarNumFattura)
        Me.TabPage1.Controls.Add(Me.datafatt)
        Me.TabPage1.Controls.Add(Me.numfattu)
        Me.TabPage1.Controls.Add(Label61)
        Me.TabPage1.Controls.Add(Label62)
        Me.TabPage1.Controls.Add(Label60)
        Me.TabPage1.Controls.Add(Me.numfatturasansa)
        Me.TabPage1.Controls.Add(Label34)
        Me.TabPage1.Controls.Add(Me.autofattura)
        Me.TabPage1.Controls.Add(Label59)
        Me.TabPage1.Controls.Add(Me.NumFattOlio)
        Me.TabPage1.Controls.Add(Label32)
        Me.TabPage1.Controls.Add(Me.NumAutofattOlio)
        Me.TabPage1.Controls.Add(Label31)
        Me.TabPage1.Controls.Add(Label30)
        Me.TabPage1.Controls.Add(Me.btn_stampaautofattura)
        Me.TabPage1.Controls.Add(Me.totaleimportoolio)
        Me.TabPage1.Controls.Add(Label26)
        Me.TabPage1.Controls.Add(Me.Oliodepositatototale)
        Me.TabPage1.Controls.Add(Label20)
        Me.TabPage1.Controls.Add(Label25)
        Me.TabPage1.Controls.Add(Me.btn_stampaddtolio)
        Me.TabPage1.Controls.Add(Me.ddtnumolio)
        Me.TabPage1.Controls.Add(Label21)
        Me.TabPage1.Controls.Add(Me.olioriti)
        Me.TabPage1.Controls.Add(Me.datariti)
        Me.TabPage1.Controls.Add(Label22)
        Me.TabPage1.Controls.Add(Label23)
        Me.TabPage1.Controls.Add(Label24)
        Me.TabPage1.Controls.Add(Me.sansaprodotta)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.acquaprodotta)
        Me.TabPage1.Controls.Add(Label11)
        Me.TabPage1.Controls.Add(Me.duefasi)
        Me.TabPage1.Controls.Add(Me.RESA)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Oliokg)
        Me.TabPage1.Controls.Add(Me.datalavo)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Label16)
        Me.TabPage1.Controls.Add(Me.btn_stampaBolla)
        Me.TabPage1.Controls.Add(Me.Autofatturanumolive)
        Me.TabPage1.Controls.Add(Label19)
        Me.TabPage1.Controls.Add(Me.fatturanumolive)
        Me.TabPage1.Controls.Add(Label8)
        Me.TabPage1.Controls.Add(Me.fatturadataolive)
        Me.TabPage1.Controls.Add(Label2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Olivericda)
        Me.TabPage1.Controls.Add(Me.TipoEntrataOlive)
        Me.TabPage1.Controls.Add(Me.olivekg)
        Me.TabPage1.Controls.Add(Me.databoll)
        Me.TabPage1.Controls.Add(Me.Idproduttore)
        Me.TabPage1.Controls.Add(Label33)
        Me.TabPage1.Controls.Add(Me.campagna)
        Me.TabPage1.Controls.Add(Label58)
        Me.TabPage1.Controls.Add(Me.Nominativo)
        Me.TabPage1.Controls.Add(Label17)
        Me.TabPage1.Controls.Add(Label13)
        Me.TabPage1.Controls.Add(Me.numbolle)
        Me.TabPage1.Controls.Add(Me.progressivo)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Label10)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(Label67)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1262, 685)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Partita"
        '
        'chk_pdf
        '
        Me.chk_pdf.AutoSize = True
        Me.chk_pdf.Location = New System.Drawing.Point(928, 511)
        Me.chk_pdf.Name = "chk_pdf"
        Me.chk_pdf.Size = New System.Drawing.Size(47, 17)
        Me.chk_pdf.TabIndex = 348
        Me.chk_pdf.Text = "PDF"
        Me.chk_pdf.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(55, 83)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(51, 22)
        Me.Button12.TabIndex = 347
        Me.Button12.Text = "Ultima"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(201, 125)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(108, 24)
        Me.Button8.TabIndex = 346
        Me.Button8.Text = "DDT di carico olive"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Percoliocmolendacalcolo
        '
        Me.Percoliocmolendacalcolo.Location = New System.Drawing.Point(886, 306)
        Me.Percoliocmolendacalcolo.Name = "Percoliocmolendacalcolo"
        Me.Percoliocmolendacalcolo.Size = New System.Drawing.Size(49, 20)
        Me.Percoliocmolendacalcolo.TabIndex = 344
        Me.Percoliocmolendacalcolo.Tipo = 0
        '
        'descrizionemovimentosilos
        '
        Me.descrizionemovimentosilos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.descrizionemovimentosilos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.descrizionemovimentosilos.Location = New System.Drawing.Point(226, 406)
        Me.descrizionemovimentosilos.Name = "descrizionemovimentosilos"
        Me.descrizionemovimentosilos.Size = New System.Drawing.Size(162, 130)
        Me.descrizionemovimentosilos.TabIndex = 343
        '
        'totaleacquistoolive
        '
        Me.totaleacquistoolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.totaleacquistoolive.Location = New System.Drawing.Point(133, 489)
        Me.totaleacquistoolive.Name = "totaleacquistoolive"
        Me.totaleacquistoolive.ReadOnly = True
        Me.totaleacquistoolive.Size = New System.Drawing.Size(85, 20)
        Me.totaleacquistoolive.TabIndex = 342
        Me.totaleacquistoolive.TabStop = False
        Me.totaleacquistoolive.Tipo = 2
        '
        'numdocbollaproduttore
        '
        Me.numdocbollaproduttore.Location = New System.Drawing.Point(111, 204)
        Me.numdocbollaproduttore.Name = "numdocbollaproduttore"
        Me.numdocbollaproduttore.Size = New System.Drawing.Size(93, 20)
        Me.numdocbollaproduttore.TabIndex = 340
        Me.numdocbollaproduttore.Tipo = 0
        '
        'ncopie
        '
        Me.ncopie.Location = New System.Drawing.Point(776, 491)
        Me.ncopie.Name = "ncopie"
        Me.ncopie.Size = New System.Drawing.Size(30, 20)
        Me.ncopie.TabIndex = 338
        Me.ncopie.Tipo = 0
        '
        'numeroentrataolive
        '
        Me.numeroentrataolive.Location = New System.Drawing.Point(873, 460)
        Me.numeroentrataolive.Name = "numeroentrataolive"
        Me.numeroentrataolive.Size = New System.Drawing.Size(92, 20)
        Me.numeroentrataolive.TabIndex = 336
        Me.numeroentrataolive.Tipo = 0
        '
        'grigliabilancioolio
        '
        Me.grigliabilancioolio.AllowUserToAddRows = False
        Me.grigliabilancioolio.AllowUserToDeleteRows = False
        Me.grigliabilancioolio.AllowUserToOrderColumns = True
        Me.grigliabilancioolio.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.grigliabilancioolio.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grigliabilancioolio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliabilancioolio.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grigliabilancioolio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grigliabilancioolio.DefaultCellStyle = DataGridViewCellStyle3
        Me.grigliabilancioolio.Location = New System.Drawing.Point(15, 555)
        Me.grigliabilancioolio.Name = "grigliabilancioolio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliabilancioolio.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grigliabilancioolio.RowHeadersVisible = False
        Me.grigliabilancioolio.Size = New System.Drawing.Size(1130, 85)
        Me.grigliabilancioolio.TabIndex = 329
        Me.grigliabilancioolio.Visible = False
        '
        'temperatura
        '
        Me.temperatura.Location = New System.Drawing.Point(585, 183)
        Me.temperatura.Name = "temperatura"
        Me.temperatura.Size = New System.Drawing.Size(33, 20)
        Me.temperatura.TabIndex = 327
        Me.temperatura.Tipo = 0
        '
        'olioprodottocomplessivo
        '
        Me.olioprodottocomplessivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.olioprodottocomplessivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.olioprodottocomplessivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.olioprodottocomplessivo.Location = New System.Drawing.Point(614, 10)
        Me.olioprodottocomplessivo.Name = "olioprodottocomplessivo"
        Me.olioprodottocomplessivo.Size = New System.Drawing.Size(79, 37)
        Me.olioprodottocomplessivo.TabIndex = 325
        Me.olioprodottocomplessivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbstampanti
        '
        Me.cmbstampanti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstampanti.FormattingEnabled = True
        Me.cmbstampanti.Location = New System.Drawing.Point(586, 509)
        Me.cmbstampanti.Name = "cmbstampanti"
        Me.cmbstampanti.Size = New System.Drawing.Size(336, 21)
        Me.cmbstampanti.TabIndex = 323
        '
        'Tot_ac_olio_sa_mol
        '
        Me.Tot_ac_olio_sa_mol.BackColor = System.Drawing.Color.Yellow
        Me.Tot_ac_olio_sa_mol.Location = New System.Drawing.Point(133, 516)
        Me.Tot_ac_olio_sa_mol.Name = "Tot_ac_olio_sa_mol"
        Me.Tot_ac_olio_sa_mol.ReadOnly = True
        Me.Tot_ac_olio_sa_mol.Size = New System.Drawing.Size(85, 20)
        Me.Tot_ac_olio_sa_mol.TabIndex = 320
        Me.Tot_ac_olio_sa_mol.TabStop = False
        Me.Tot_ac_olio_sa_mol.Tipo = 2
        '
        'totalesansamolenda
        '
        Me.totalesansamolenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.totalesansamolenda.Location = New System.Drawing.Point(132, 463)
        Me.totalesansamolenda.Name = "totalesansamolenda"
        Me.totalesansamolenda.ReadOnly = True
        Me.totalesansamolenda.Size = New System.Drawing.Size(85, 20)
        Me.totalesansamolenda.TabIndex = 318
        Me.totalesansamolenda.TabStop = False
        Me.totalesansamolenda.Tipo = 2
        '
        'produttività
        '
        Me.produttività.Location = New System.Drawing.Point(585, 155)
        Me.produttività.Name = "produttività"
        Me.produttività.Size = New System.Drawing.Size(31, 20)
        Me.produttività.TabIndex = 313
        Me.produttività.Tipo = 0
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(514, 157)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 20)
        Me.Label45.TabIndex = 314
        Me.Label45.Text = "Produttività"
        '
        'testNumerofattura
        '
        Me.testNumerofattura.Location = New System.Drawing.Point(913, 59)
        Me.testNumerofattura.Name = "testNumerofattura"
        Me.testNumerofattura.Size = New System.Drawing.Size(49, 20)
        Me.testNumerofattura.TabIndex = 312
        Me.testNumerofattura.Tipo = 2
        '
        'lbl_testnumerofattura
        '
        Me.lbl_testnumerofattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_testnumerofattura.Enabled = False
        Me.lbl_testnumerofattura.Location = New System.Drawing.Point(968, 59)
        Me.lbl_testnumerofattura.Name = "lbl_testnumerofattura"
        Me.lbl_testnumerofattura.Size = New System.Drawing.Size(49, 20)
        Me.lbl_testnumerofattura.TabIndex = 311
        Me.lbl_testnumerofattura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lbl_testnumerofattura.Tipo = 0
        '
        'btnbtn_stampaautofatturasansa
        '
        Me.btnbtn_stampaautofatturasansa.Location = New System.Drawing.Point(438, 429)
        Me.btnbtn_stampaautofatturasansa.Name = "btnbtn_stampaautofatturasansa"
        Me.btnbtn_stampaautofatturasansa.Size = New System.Drawing.Size(142, 45)
        Me.btnbtn_stampaautofatturasansa.TabIndex = 309
        Me.btnbtn_stampaautofatturasansa.Text = "Stampa autofattura/Fattura sansa"
        Me.btnbtn_stampaautofatturasansa.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(438, 480)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(142, 37)
        Me.Button4.TabIndex = 306
        Me.Button4.Text = "Stampa ricevuta olio"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'prezzoolio
        '
        Me.prezzoolio.Location = New System.Drawing.Point(798, 326)
        Me.prezzoolio.Name = "prezzoolio"
        Me.prezzoolio.Size = New System.Drawing.Size(82, 20)
        Me.prezzoolio.TabIndex = 304
        Me.prezzoolio.Tipo = 2
        '
        'prezzoolive
        '
        Me.prezzoolive.Location = New System.Drawing.Point(111, 301)
        Me.prezzoolive.Name = "prezzoolive"
        Me.prezzoolive.Size = New System.Drawing.Size(92, 20)
        Me.prezzoolive.TabIndex = 302
        Me.prezzoolive.Tipo = 3
        '
        'btn_stamparicevuta
        '
        Me.btn_stamparicevuta.Location = New System.Drawing.Point(212, 284)
        Me.btn_stamparicevuta.Name = "btn_stamparicevuta"
        Me.btn_stamparicevuta.Size = New System.Drawing.Size(90, 37)
        Me.btn_stamparicevuta.TabIndex = 301
        Me.btn_stamparicevuta.Text = "Stampa ricevuta olive"
        Me.btn_stamparicevuta.UseVisualStyleBackColor = True
        '
        'btn_stampaautofatturaolive
        '
        Me.btn_stampaautofatturaolive.Location = New System.Drawing.Point(210, 248)
        Me.btn_stampaautofatturaolive.Name = "btn_stampaautofatturaolive"
        Me.btn_stampaautofatturaolive.Size = New System.Drawing.Size(90, 37)
        Me.btn_stampaautofatturaolive.TabIndex = 300
        Me.btn_stampaautofatturaolive.Text = "Stampa autofattura/fattura"
        Me.btn_stampaautofatturaolive.UseVisualStyleBackColor = True
        '
        'btn_auto
        '
        Me.btn_auto.Location = New System.Drawing.Point(514, 119)
        Me.btn_auto.Name = "btn_auto"
        Me.btn_auto.Size = New System.Drawing.Size(102, 31)
        Me.btn_auto.TabIndex = 299
        Me.btn_auto.Text = "Auto"
        Me.btn_auto.UseVisualStyleBackColor = True
        '
        'DataAutofatturaSansa
        '
        Me.DataAutofatturaSansa.Location = New System.Drawing.Point(707, 460)
        Me.DataAutofatturaSansa.Name = "DataAutofatturaSansa"
        Me.DataAutofatturaSansa.Size = New System.Drawing.Size(66, 20)
        Me.DataAutofatturaSansa.TabIndex = 298
        Me.DataAutofatturaSansa.Tipo = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optolio)
        Me.GroupBox2.Controls.Add(Me.OptLavorazione)
        Me.GroupBox2.Location = New System.Drawing.Point(798, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(88, 50)
        Me.GroupBox2.TabIndex = 214
        Me.GroupBox2.TabStop = False
        '
        'optolio
        '
        Me.optolio.AutoSize = True
        Me.optolio.Location = New System.Drawing.Point(6, 25)
        Me.optolio.Name = "optolio"
        Me.optolio.Size = New System.Drawing.Size(78, 17)
        Me.optolio.TabIndex = 1
        Me.optolio.Text = "Entrata olio"
        Me.optolio.UseVisualStyleBackColor = True
        '
        'OptLavorazione
        '
        Me.OptLavorazione.AutoSize = True
        Me.OptLavorazione.Checked = True
        Me.OptLavorazione.Location = New System.Drawing.Point(6, 4)
        Me.OptLavorazione.Name = "OptLavorazione"
        Me.OptLavorazione.Size = New System.Drawing.Size(83, 17)
        Me.OptLavorazione.TabIndex = 0
        Me.OptLavorazione.TabStop = True
        Me.OptLavorazione.Text = "Lavorazione"
        Me.OptLavorazione.UseVisualStyleBackColor = True
        '
        'btn_stampa_fattura
        '
        Me.btn_stampa_fattura.Location = New System.Drawing.Point(841, 132)
        Me.btn_stampa_fattura.Name = "btn_stampa_fattura"
        Me.btn_stampa_fattura.Size = New System.Drawing.Size(102, 65)
        Me.btn_stampa_fattura.TabIndex = 11
        Me.btn_stampa_fattura.Text = "Stampa fattura"
        Me.btn_stampa_fattura.UseVisualStyleBackColor = True
        '
        'NonInviare
        '
        Me.NonInviare.AutoSize = True
        Me.NonInviare.Location = New System.Drawing.Point(841, 203)
        Me.NonInviare.Name = "NonInviare"
        Me.NonInviare.Size = New System.Drawing.Size(121, 17)
        Me.NonInviare.TabIndex = 293
        Me.NonInviare.Text = "Non inviare su carta"
        Me.NonInviare.UseVisualStyleBackColor = True
        '
        'oliocmolenda
        '
        Me.oliocmolenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.oliocmolenda.Enabled = False
        Me.oliocmolenda.Location = New System.Drawing.Point(941, 306)
        Me.oliocmolenda.Name = "oliocmolenda"
        Me.oliocmolenda.Size = New System.Drawing.Size(49, 20)
        Me.oliocmolenda.TabIndex = 292
        Me.oliocmolenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.oliocmolenda.Tipo = 0
        '
        'Percoliocmolenda
        '
        Me.Percoliocmolenda.Location = New System.Drawing.Point(796, 304)
        Me.Percoliocmolenda.Name = "Percoliocmolenda"
        Me.Percoliocmolenda.Size = New System.Drawing.Size(49, 20)
        Me.Percoliocmolenda.TabIndex = 10
        Me.Percoliocmolenda.Tipo = 0
        '
        'ProvinciaProduzione
        '
        Me.ProvinciaProduzione.Location = New System.Drawing.Point(743, 278)
        Me.ProvinciaProduzione.Name = "ProvinciaProduzione"
        Me.ProvinciaProduzione.Size = New System.Drawing.Size(49, 20)
        Me.ProvinciaProduzione.TabIndex = 9
        Me.ProvinciaProduzione.Tipo = 0
        '
        'Sconto
        '
        Me.Sconto.Location = New System.Drawing.Point(743, 253)
        Me.Sconto.Name = "Sconto"
        Me.Sconto.Size = New System.Drawing.Size(49, 20)
        Me.Sconto.TabIndex = 8
        Me.Sconto.Tipo = 2
        '
        'prezzomolitura
        '
        Me.prezzomolitura.Location = New System.Drawing.Point(743, 230)
        Me.prezzomolitura.Name = "prezzomolitura"
        Me.prezzomolitura.Size = New System.Drawing.Size(82, 20)
        Me.prezzomolitura.TabIndex = 7
        Me.prezzomolitura.Tipo = 0
        '
        'aliquota
        '
        Me.aliquota.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.aliquota.Enabled = False
        Me.aliquota.Location = New System.Drawing.Point(743, 206)
        Me.aliquota.Name = "aliquota"
        Me.aliquota.Size = New System.Drawing.Size(49, 20)
        Me.aliquota.TabIndex = 284
        Me.aliquota.Tipo = 2
        '
        'Iva
        '
        Me.Iva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Iva.Enabled = False
        Me.Iva.Location = New System.Drawing.Point(743, 181)
        Me.Iva.Name = "Iva"
        Me.Iva.Size = New System.Drawing.Size(92, 20)
        Me.Iva.TabIndex = 282
        Me.Iva.Tipo = 2
        '
        'Imponibile
        '
        Me.Imponibile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Imponibile.Enabled = False
        Me.Imponibile.Location = New System.Drawing.Point(743, 159)
        Me.Imponibile.Name = "Imponibile"
        Me.Imponibile.Size = New System.Drawing.Size(92, 20)
        Me.Imponibile.TabIndex = 280
        Me.Imponibile.Tipo = 2
        '
        'Importo
        '
        Me.Importo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Importo.Enabled = False
        Me.Importo.Location = New System.Drawing.Point(743, 134)
        Me.Importo.Name = "Importo"
        Me.Importo.Size = New System.Drawing.Size(92, 20)
        Me.Importo.TabIndex = 278
        Me.Importo.Tipo = 2
        '
        'CarNumFattura
        '
        Me.CarNumFattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CarNumFattura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CarNumFattura.Enabled = False
        Me.CarNumFattura.Location = New System.Drawing.Point(831, 109)
        Me.CarNumFattura.Name = "CarNumFattura"
        Me.CarNumFattura.Size = New System.Drawing.Size(37, 20)
        Me.CarNumFattura.TabIndex = 276
        '
        'datafatt
        '
        Me.datafatt.Location = New System.Drawing.Point(743, 85)
        Me.datafatt.Name = "datafatt"
        Me.datafatt.Size = New System.Drawing.Size(82, 20)
        Me.datafatt.TabIndex = 6
        Me.datafatt.Tipo = 1
        '
        'numfattu
        '
        Me.numfattu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.numfattu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.numfattu.Location = New System.Drawing.Point(743, 108)
        Me.numfattu.Name = "numfattu"
        Me.numfattu.ReadOnly = True
        Me.numfattu.Size = New System.Drawing.Size(82, 20)
        Me.numfattu.TabIndex = 272
        '
        'numfatturasansa
        '
        Me.numfatturasansa.Location = New System.Drawing.Point(706, 409)
        Me.numfatturasansa.Name = "numfatturasansa"
        Me.numfatturasansa.Size = New System.Drawing.Size(66, 20)
        Me.numfatturasansa.TabIndex = 270
        Me.numfatturasansa.Tipo = 0
        '
        'autofattura
        '
        Me.autofattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.autofattura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.autofattura.Location = New System.Drawing.Point(706, 437)
        Me.autofattura.Name = "autofattura"
        Me.autofattura.ReadOnly = True
        Me.autofattura.Size = New System.Drawing.Size(65, 20)
        Me.autofattura.TabIndex = 267
        '
        'NumFattOlio
        '
        Me.NumFattOlio.Location = New System.Drawing.Point(873, 411)
        Me.NumFattOlio.Name = "NumFattOlio"
        Me.NumFattOlio.Size = New System.Drawing.Size(92, 20)
        Me.NumFattOlio.TabIndex = 266
        Me.NumFattOlio.Tipo = 0
        '
        'NumAutofattOlio
        '
        Me.NumAutofattOlio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.NumAutofattOlio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NumAutofattOlio.Location = New System.Drawing.Point(874, 435)
        Me.NumAutofattOlio.Name = "NumAutofattOlio"
        Me.NumAutofattOlio.ReadOnly = True
        Me.NumAutofattOlio.Size = New System.Drawing.Size(91, 20)
        Me.NumAutofattOlio.TabIndex = 263
        '
        'btn_stampaautofattura
        '
        Me.btn_stampaautofattura.Location = New System.Drawing.Point(436, 380)
        Me.btn_stampaautofattura.Name = "btn_stampaautofattura"
        Me.btn_stampaautofattura.Size = New System.Drawing.Size(144, 45)
        Me.btn_stampaautofattura.TabIndex = 261
        Me.btn_stampaautofattura.Text = "Stampa autofattura/Fattura olio"
        Me.btn_stampaautofattura.UseVisualStyleBackColor = True
        '
        'totaleimportoolio
        '
        Me.totaleimportoolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.totaleimportoolio.Location = New System.Drawing.Point(132, 435)
        Me.totaleimportoolio.Name = "totaleimportoolio"
        Me.totaleimportoolio.ReadOnly = True
        Me.totaleimportoolio.Size = New System.Drawing.Size(85, 20)
        Me.totaleimportoolio.TabIndex = 256
        Me.totaleimportoolio.TabStop = False
        Me.totaleimportoolio.Tipo = 2
        '
        'Oliodepositatototale
        '
        Me.Oliodepositatototale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Oliodepositatototale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Oliodepositatototale.Location = New System.Drawing.Point(132, 407)
        Me.Oliodepositatototale.Name = "Oliodepositatototale"
        Me.Oliodepositatototale.ReadOnly = True
        Me.Oliodepositatototale.Size = New System.Drawing.Size(85, 20)
        Me.Oliodepositatototale.TabIndex = 254
        Me.Oliodepositatototale.TabStop = False
        '
        'btn_stampaddtolio
        '
        Me.btn_stampaddtolio.Location = New System.Drawing.Point(508, 237)
        Me.btn_stampaddtolio.Name = "btn_stampaddtolio"
        Me.btn_stampaddtolio.Size = New System.Drawing.Size(108, 62)
        Me.btn_stampaddtolio.TabIndex = 247
        Me.btn_stampaddtolio.Text = "Stampa bolla"
        Me.btn_stampaddtolio.UseVisualStyleBackColor = True
        '
        'ddtnumolio
        '
        Me.ddtnumolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ddtnumolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ddtnumolio.Location = New System.Drawing.Point(410, 284)
        Me.ddtnumolio.Name = "ddtnumolio"
        Me.ddtnumolio.ReadOnly = True
        Me.ddtnumolio.Size = New System.Drawing.Size(91, 20)
        Me.ddtnumolio.TabIndex = 245
        '
        'olioriti
        '
        Me.olioriti.Location = New System.Drawing.Point(409, 259)
        Me.olioriti.Name = "olioriti"
        Me.olioriti.Size = New System.Drawing.Size(92, 20)
        Me.olioriti.TabIndex = 5
        Me.olioriti.Tipo = 0
        '
        'datariti
        '
        Me.datariti.Location = New System.Drawing.Point(410, 235)
        Me.datariti.Name = "datariti"
        Me.datariti.Size = New System.Drawing.Size(92, 20)
        Me.datariti.TabIndex = 4
        Me.datariti.Tipo = 1
        '
        'sansaprodotta
        '
        Me.sansaprodotta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sansaprodotta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.sansaprodotta.Enabled = False
        Me.sansaprodotta.Location = New System.Drawing.Point(410, 179)
        Me.sansaprodotta.Name = "sansaprodotta"
        Me.sansaprodotta.Size = New System.Drawing.Size(91, 20)
        Me.sansaprodotta.TabIndex = 238
        '
        'acquaprodotta
        '
        Me.acquaprodotta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.acquaprodotta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.acquaprodotta.Enabled = False
        Me.acquaprodotta.Location = New System.Drawing.Point(410, 157)
        Me.acquaprodotta.Name = "acquaprodotta"
        Me.acquaprodotta.Size = New System.Drawing.Size(91, 20)
        Me.acquaprodotta.TabIndex = 236
        '
        'duefasi
        '
        Me.duefasi.AutoSize = True
        Me.duefasi.Location = New System.Drawing.Point(519, 87)
        Me.duefasi.Name = "duefasi"
        Me.duefasi.Size = New System.Drawing.Size(51, 17)
        Me.duefasi.TabIndex = 235
        Me.duefasi.Text = "2 fasi"
        Me.duefasi.UseVisualStyleBackColor = True
        '
        'RESA
        '
        Me.RESA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RESA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RESA.Enabled = False
        Me.RESA.Location = New System.Drawing.Point(410, 132)
        Me.RESA.Name = "RESA"
        Me.RESA.Size = New System.Drawing.Size(91, 20)
        Me.RESA.TabIndex = 233
        '
        'Oliokg
        '
        Me.Oliokg.Location = New System.Drawing.Point(409, 107)
        Me.Oliokg.Name = "Oliokg"
        Me.Oliokg.Size = New System.Drawing.Size(92, 20)
        Me.Oliokg.TabIndex = 3
        Me.Oliokg.Tipo = 0
        '
        'datalavo
        '
        Me.datalavo.Location = New System.Drawing.Point(410, 83)
        Me.datalavo.Name = "datalavo"
        Me.datalavo.Size = New System.Drawing.Size(92, 20)
        Me.datalavo.TabIndex = 2
        Me.datalavo.Tipo = 1
        '
        'btn_stampaBolla
        '
        Me.btn_stampaBolla.Location = New System.Drawing.Point(200, 83)
        Me.btn_stampaBolla.Name = "btn_stampaBolla"
        Me.btn_stampaBolla.Size = New System.Drawing.Size(108, 41)
        Me.btn_stampaBolla.TabIndex = 220
        Me.btn_stampaBolla.Text = "Stampa bolla di carico"
        Me.btn_stampaBolla.UseVisualStyleBackColor = True
        '
        'Autofatturanumolive
        '
        Me.Autofatturanumolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Autofatturanumolive.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Autofatturanumolive.Location = New System.Drawing.Point(110, 277)
        Me.Autofatturanumolive.Name = "Autofatturanumolive"
        Me.Autofatturanumolive.ReadOnly = True
        Me.Autofatturanumolive.Size = New System.Drawing.Size(93, 20)
        Me.Autofatturanumolive.TabIndex = 218
        '
        'fatturanumolive
        '
        Me.fatturanumolive.Location = New System.Drawing.Point(111, 254)
        Me.fatturanumolive.Name = "fatturanumolive"
        Me.fatturanumolive.Size = New System.Drawing.Size(92, 20)
        Me.fatturanumolive.TabIndex = 217
        Me.fatturanumolive.Tipo = 0
        '
        'fatturadataolive
        '
        Me.fatturadataolive.Location = New System.Drawing.Point(111, 230)
        Me.fatturadataolive.Name = "fatturadataolive"
        Me.fatturadataolive.Size = New System.Drawing.Size(92, 20)
        Me.fatturadataolive.TabIndex = 215
        Me.fatturadataolive.Tipo = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.ProduttoreSN)
        Me.GroupBox1.Location = New System.Drawing.Point(220, 205)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(88, 50)
        Me.GroupBox1.TabIndex = 213
        Me.GroupBox1.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "Acquirente"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ProduttoreSN
        '
        Me.ProduttoreSN.AutoSize = True
        Me.ProduttoreSN.Checked = True
        Me.ProduttoreSN.Location = New System.Drawing.Point(6, -2)
        Me.ProduttoreSN.Name = "ProduttoreSN"
        Me.ProduttoreSN.Size = New System.Drawing.Size(74, 17)
        Me.ProduttoreSN.TabIndex = 0
        Me.ProduttoreSN.TabStop = True
        Me.ProduttoreSN.Text = "Produttore"
        Me.ProduttoreSN.UseVisualStyleBackColor = True
        '
        'Olivericda
        '
        Me.Olivericda.Location = New System.Drawing.Point(111, 179)
        Me.Olivericda.Name = "Olivericda"
        Me.Olivericda.Size = New System.Drawing.Size(197, 20)
        Me.Olivericda.TabIndex = 212
        Me.Olivericda.Tipo = 0
        '
        'TipoEntrataOlive
        '
        Me.TipoEntrataOlive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoEntrataOlive.FormattingEnabled = True
        Me.TipoEntrataOlive.Items.AddRange(New Object() {"lavorazione", "acquisto", "proprio del frantoio"})
        Me.TipoEntrataOlive.Location = New System.Drawing.Point(111, 155)
        Me.TipoEntrataOlive.Name = "TipoEntrataOlive"
        Me.TipoEntrataOlive.Size = New System.Drawing.Size(198, 21)
        Me.TipoEntrataOlive.TabIndex = 211
        '
        'olivekg
        '
        Me.olivekg.Location = New System.Drawing.Point(111, 128)
        Me.olivekg.Name = "olivekg"
        Me.olivekg.Size = New System.Drawing.Size(81, 20)
        Me.olivekg.TabIndex = 1
        Me.olivekg.Tipo = 0
        '
        'databoll
        '
        Me.databoll.BackColor = System.Drawing.Color.White
        Me.databoll.Location = New System.Drawing.Point(111, 83)
        Me.databoll.Name = "databoll"
        Me.databoll.Size = New System.Drawing.Size(82, 20)
        Me.databoll.TabIndex = 0
        Me.databoll.Text = "  /  /  "
        Me.databoll.Tipo = 1
        '
        'Idproduttore
        '
        Me.Idproduttore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Idproduttore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Idproduttore.Location = New System.Drawing.Point(718, 11)
        Me.Idproduttore.Name = "Idproduttore"
        Me.Idproduttore.ReadOnly = True
        Me.Idproduttore.Size = New System.Drawing.Size(74, 20)
        Me.Idproduttore.TabIndex = 208
        '
        'campagna
        '
        Me.campagna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.campagna.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.campagna.Enabled = False
        Me.campagna.Location = New System.Drawing.Point(275, 33)
        Me.campagna.Name = "campagna"
        Me.campagna.Size = New System.Drawing.Size(74, 20)
        Me.campagna.TabIndex = 205
        '
        'Nominativo
        '
        Me.Nominativo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Nominativo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Nominativo.Enabled = False
        Me.Nominativo.Location = New System.Drawing.Point(101, 8)
        Me.Nominativo.Name = "Nominativo"
        Me.Nominativo.Size = New System.Drawing.Size(401, 20)
        Me.Nominativo.TabIndex = 204
        '
        'numbolle
        '
        Me.numbolle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.numbolle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.numbolle.Location = New System.Drawing.Point(111, 106)
        Me.numbolle.Name = "numbolle"
        Me.numbolle.ReadOnly = True
        Me.numbolle.Size = New System.Drawing.Size(82, 20)
        Me.numbolle.TabIndex = 127
        '
        'progressivo
        '
        Me.progressivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.progressivo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.progressivo.Enabled = False
        Me.progressivo.Location = New System.Drawing.Point(100, 33)
        Me.progressivo.Name = "progressivo"
        Me.progressivo.Size = New System.Drawing.Size(74, 20)
        Me.progressivo.TabIndex = 125
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightCyan
        Me.TabPage2.Controls.Add(Me.datapagamentoolio)
        Me.TabPage2.Controls.Add(Label94)
        Me.TabPage2.Controls.Add(Label92)
        Me.TabPage2.Controls.Add(Label91)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.chk_Variazionenoteintestata)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.btn_aggiornanoteintestata)
        Me.TabPage2.Controls.Add(Me.noteintestata)
        Me.TabPage2.Controls.Add(Label56)
        Me.TabPage2.Controls.Add(Me.Contrada)
        Me.TabPage2.Controls.Add(Label53)
        Me.TabPage2.Controls.Add(Me.descrizione2riga)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.btn_ripristinadescddt)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.idproduttorecollegata)
        Me.TabPage2.Controls.Add(Label43)
        Me.TabPage2.Controls.Add(Label42)
        Me.TabPage2.Controls.Add(Me.NumAutofattOliocollegata)
        Me.TabPage2.Controls.Add(Label41)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.idnum)
        Me.TabPage2.Controls.Add(CodiceLabel)
        Me.TabPage2.Controls.Add(Me.kgsansapro)
        Me.TabPage2.Controls.Add(Label37)
        Me.TabPage2.Controls.Add(Label36)
        Me.TabPage2.Controls.Add(Label29)
        Me.TabPage2.Controls.Add(Label12)
        Me.TabPage2.Controls.Add(Me.tiporitirosansa)
        Me.TabPage2.Controls.Add(Label9)
        Me.TabPage2.Controls.Add(Me.Nonemetterefattura)
        Me.TabPage2.Controls.Add(Me.tipodocauto)
        Me.TabPage2.Controls.Add(Label35)
        Me.TabPage2.Controls.Add(Me.Notepagamentoolio)
        Me.TabPage2.Controls.Add(Me.Importopagamentoolio)
        Me.TabPage2.Controls.Add(Me.descrizioneacquistoolivebiologiche)
        Me.TabPage2.Controls.Add(Me.Descrizionerestituzioneolio)
        Me.TabPage2.Controls.Add(Me.NumFattOliocollegata)
        Me.TabPage2.Controls.Add(Me.Descrizioneaggiuntivafattura)
        Me.TabPage2.Controls.Add(Me.Note)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1262, 685)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Note"
        '
        'datapagamentoolio
        '
        Me.datapagamentoolio.Location = New System.Drawing.Point(469, 388)
        Me.datapagamentoolio.Name = "datapagamentoolio"
        Me.datapagamentoolio.Size = New System.Drawing.Size(92, 20)
        Me.datapagamentoolio.TabIndex = 317
        Me.datapagamentoolio.Tipo = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(276, 592)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 44)
        Me.Button1.TabIndex = 308
        Me.Button1.Text = "Stampa DDT acqua restituita"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chk_Variazionenoteintestata
        '
        Me.chk_Variazionenoteintestata.AutoSize = True
        Me.chk_Variazionenoteintestata.Location = New System.Drawing.Point(830, 54)
        Me.chk_Variazionenoteintestata.Name = "chk_Variazionenoteintestata"
        Me.chk_Variazionenoteintestata.Size = New System.Drawing.Size(45, 17)
        Me.chk_Variazionenoteintestata.TabIndex = 307
        Me.chk_Variazionenoteintestata.Text = "Var."
        Me.chk_Variazionenoteintestata.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(446, 226)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(180, 20)
        Me.Label57.TabIndex = 306
        Me.Label57.Text = "Descr. acquisto olive biologiche"
        '
        'btn_aggiornanoteintestata
        '
        Me.btn_aggiornanoteintestata.Location = New System.Drawing.Point(886, 52)
        Me.btn_aggiornanoteintestata.Name = "btn_aggiornanoteintestata"
        Me.btn_aggiornanoteintestata.Size = New System.Drawing.Size(129, 19)
        Me.btn_aggiornanoteintestata.TabIndex = 305
        Me.btn_aggiornanoteintestata.Text = "Aggiorna note in testata"
        Me.btn_aggiornanoteintestata.UseVisualStyleBackColor = True
        '
        'noteintestata
        '
        Me.noteintestata.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.noteintestata.Location = New System.Drawing.Point(700, 77)
        Me.noteintestata.Multiline = True
        Me.noteintestata.Name = "noteintestata"
        Me.noteintestata.Size = New System.Drawing.Size(315, 132)
        Me.noteintestata.TabIndex = 304
        '
        'Contrada
        '
        Me.Contrada.Location = New System.Drawing.Point(192, 149)
        Me.Contrada.Multiline = True
        Me.Contrada.Name = "Contrada"
        Me.Contrada.Size = New System.Drawing.Size(500, 60)
        Me.Contrada.TabIndex = 301
        '
        'descrizione2riga
        '
        Me.descrizione2riga.Location = New System.Drawing.Point(192, 77)
        Me.descrizione2riga.Multiline = True
        Me.descrizione2riga.Name = "descrizione2riga"
        Me.descrizione2riga.Size = New System.Drawing.Size(500, 60)
        Me.descrizione2riga.TabIndex = 299
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(700, 52)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(180, 20)
        Me.Label52.TabIndex = 297
        Me.Label52.Text = "Note in testata"
        '
        'btn_ripristinadescddt
        '
        Me.btn_ripristinadescddt.Location = New System.Drawing.Point(6, 245)
        Me.btn_ripristinadescddt.Name = "btn_ripristinadescddt"
        Me.btn_ripristinadescddt.Size = New System.Drawing.Size(34, 23)
        Me.btn_ripristinadescddt.TabIndex = 296
        Me.btn_ripristinadescddt.Text = "Ripr."
        Me.btn_ripristinadescddt.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(846, 370)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(106, 48)
        Me.Button6.TabIndex = 272
        Me.Button6.Text = "Stampa Fattura/Autofattura"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(943, 221)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(45, 44)
        Me.Button5.TabIndex = 271
        Me.Button5.Text = "Reg."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'idproduttorecollegata
        '
        Me.idproduttorecollegata.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.idproduttorecollegata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.idproduttorecollegata.Location = New System.Drawing.Point(843, 284)
        Me.idproduttorecollegata.Name = "idproduttorecollegata"
        Me.idproduttorecollegata.ReadOnly = True
        Me.idproduttorecollegata.Size = New System.Drawing.Size(91, 20)
        Me.idproduttorecollegata.TabIndex = 269
        '
        'NumAutofattOliocollegata
        '
        Me.NumAutofattOliocollegata.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.NumAutofattOliocollegata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NumAutofattOliocollegata.Location = New System.Drawing.Point(843, 313)
        Me.NumAutofattOliocollegata.Name = "NumAutofattOliocollegata"
        Me.NumAutofattOliocollegata.ReadOnly = True
        Me.NumAutofattOliocollegata.Size = New System.Drawing.Size(91, 20)
        Me.NumAutofattOliocollegata.TabIndex = 265
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(276, 542)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(108, 44)
        Me.Button3.TabIndex = 250
        Me.Button3.Text = "Stampa DDT Sansa restituita"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(147, 542)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 44)
        Me.Button2.TabIndex = 249
        Me.Button2.Text = "Stampa ricevuta"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'idnum
        '
        Me.idnum.AllowDrop = True
        Me.idnum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idnum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.idnum.Location = New System.Drawing.Point(881, 17)
        Me.idnum.Name = "idnum"
        Me.idnum.Size = New System.Drawing.Size(74, 20)
        Me.idnum.TabIndex = 247
        Me.idnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kgsansapro
        '
        Me.kgsansapro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.kgsansapro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.kgsansapro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.kgsansapro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.kgsansapro.Location = New System.Drawing.Point(147, 506)
        Me.kgsansapro.Name = "kgsansapro"
        Me.kgsansapro.ReadOnly = True
        Me.kgsansapro.Size = New System.Drawing.Size(63, 20)
        Me.kgsansapro.TabIndex = 245
        '
        'tiporitirosansa
        '
        Me.tiporitirosansa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tiporitirosansa.FormattingEnabled = True
        Me.tiporitirosansa.Items.AddRange(New Object() {"ceduta al frantoiano", "ritirata dal produttore"})
        Me.tiporitirosansa.Location = New System.Drawing.Point(147, 475)
        Me.tiporitirosansa.Name = "tiporitirosansa"
        Me.tiporitirosansa.Size = New System.Drawing.Size(198, 21)
        Me.tiporitirosansa.TabIndex = 238
        '
        'Nonemetterefattura
        '
        Me.Nonemetterefattura.AutoSize = True
        Me.Nonemetterefattura.Location = New System.Drawing.Point(192, 281)
        Me.Nonemetterefattura.Name = "Nonemetterefattura"
        Me.Nonemetterefattura.Size = New System.Drawing.Size(123, 17)
        Me.Nonemetterefattura.TabIndex = 236
        Me.Nonemetterefattura.Text = "Non emettere fattura"
        Me.Nonemetterefattura.UseVisualStyleBackColor = True
        '
        'tipodocauto
        '
        Me.tipodocauto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tipodocauto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tipodocauto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tipodocauto.Location = New System.Drawing.Point(147, 444)
        Me.tipodocauto.Name = "tipodocauto"
        Me.tipodocauto.Size = New System.Drawing.Size(40, 20)
        Me.tipodocauto.TabIndex = 155
        '
        'Notepagamentoolio
        '
        Me.Notepagamentoolio.Location = New System.Drawing.Point(189, 411)
        Me.Notepagamentoolio.Name = "Notepagamentoolio"
        Me.Notepagamentoolio.Size = New System.Drawing.Size(372, 20)
        Me.Notepagamentoolio.TabIndex = 313
        Me.Notepagamentoolio.Tipo = 0
        '
        'Importopagamentoolio
        '
        Me.Importopagamentoolio.Location = New System.Drawing.Point(189, 387)
        Me.Importopagamentoolio.Name = "Importopagamentoolio"
        Me.Importopagamentoolio.Size = New System.Drawing.Size(92, 20)
        Me.Importopagamentoolio.TabIndex = 311
        Me.Importopagamentoolio.Tipo = 2
        '
        'descrizioneacquistoolivebiologiche
        '
        Me.descrizioneacquistoolivebiologiche.Location = New System.Drawing.Point(632, 224)
        Me.descrizioneacquistoolivebiologiche.MaxLength = 255
        Me.descrizioneacquistoolivebiologiche.Multiline = True
        Me.descrizioneacquistoolivebiologiche.Name = "descrizioneacquistoolivebiologiche"
        Me.descrizioneacquistoolivebiologiche.Size = New System.Drawing.Size(248, 53)
        Me.descrizioneacquistoolivebiologiche.TabIndex = 298
        Me.descrizioneacquistoolivebiologiche.Tipo = 0
        '
        'Descrizionerestituzioneolio
        '
        Me.Descrizionerestituzioneolio.Location = New System.Drawing.Point(192, 221)
        Me.Descrizionerestituzioneolio.MaxLength = 255
        Me.Descrizionerestituzioneolio.Multiline = True
        Me.Descrizionerestituzioneolio.Name = "Descrizionerestituzioneolio"
        Me.Descrizionerestituzioneolio.Size = New System.Drawing.Size(248, 53)
        Me.Descrizionerestituzioneolio.TabIndex = 295
        Me.Descrizionerestituzioneolio.Tipo = 0
        '
        'NumFattOliocollegata
        '
        Me.NumFattOliocollegata.Location = New System.Drawing.Point(843, 344)
        Me.NumFattOliocollegata.Name = "NumFattOliocollegata"
        Me.NumFattOliocollegata.Size = New System.Drawing.Size(92, 20)
        Me.NumFattOliocollegata.TabIndex = 268
        Me.NumFattOliocollegata.Tipo = 0
        '
        'Descrizioneaggiuntivafattura
        '
        Me.Descrizioneaggiuntivafattura.Location = New System.Drawing.Point(192, 44)
        Me.Descrizioneaggiuntivafattura.MaxLength = 255
        Me.Descrizioneaggiuntivafattura.Name = "Descrizioneaggiuntivafattura"
        Me.Descrizioneaggiuntivafattura.Size = New System.Drawing.Size(500, 20)
        Me.Descrizioneaggiuntivafattura.TabIndex = 242
        Me.Descrizioneaggiuntivafattura.Tipo = 0
        '
        'Note
        '
        Me.Note.Location = New System.Drawing.Point(192, 13)
        Me.Note.MaxLength = 255
        Me.Note.Name = "Note"
        Me.Note.Size = New System.Drawing.Size(500, 20)
        Me.Note.TabIndex = 240
        Me.Note.Tipo = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightCyan
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.File1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1262, 685)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Documenti"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(208, 59)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(132, 36)
        Me.Button10.TabIndex = 128
        Me.Button10.Text = "Elimina file"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(208, 17)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(132, 36)
        Me.Button9.TabIndex = 127
        Me.Button9.Text = "Aggiungi file"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'File1
        '
        Me.File1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.File1.FormattingEnabled = True
        Me.File1.Location = New System.Drawing.Point(3, 17)
        Me.File1.Name = "File1"
        Me.File1.Size = New System.Drawing.Size(199, 472)
        Me.File1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightCyan
        Me.TabPage4.Controls.Add(Me.flaginconversione)
        Me.TabPage4.Controls.Add(Me.grigliasilos)
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.oliodepositato)
        Me.TabPage4.Controls.Add(Me.olioritiratopoduttore)
        Me.TabPage4.Controls.Add(Label89)
        Me.TabPage4.Controls.Add(Me.Olioprodotto)
        Me.TabPage4.Controls.Add(Label88)
        Me.TabPage4.Controls.Add(Me.Olioacquistatoctrasferimento_lbl)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.residuosilosmolenda)
        Me.TabPage4.Controls.Add(Label87)
        Me.TabPage4.Controls.Add(Label86)
        Me.TabPage4.Controls.Add(Me.tiposilos)
        Me.TabPage4.Controls.Add(Label46)
        Me.TabPage4.Controls.Add(Me.causale)
        Me.TabPage4.Controls.Add(Label28)
        Me.TabPage4.Controls.Add(Me.residuosilos)
        Me.TabPage4.Controls.Add(Label27)
        Me.TabPage4.Controls.Add(Label18)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Label85)
        Me.TabPage4.Controls.Add(Me.oliodepositatomolenda)
        Me.TabPage4.Controls.Add(Label84)
        Me.TabPage4.Controls.Add(Me.tiposilosmolenda)
        Me.TabPage4.Controls.Add(Label73)
        Me.TabPage4.Controls.Add(Label74)
        Me.TabPage4.Controls.Add(Label83)
        Me.TabPage4.Controls.Add(Label82)
        Me.TabPage4.Controls.Add(Me.tiposilos1)
        Me.TabPage4.Controls.Add(Label79)
        Me.TabPage4.Controls.Add(Me.causale1)
        Me.TabPage4.Controls.Add(Label80)
        Me.TabPage4.Controls.Add(Me.residuosilos1)
        Me.TabPage4.Controls.Add(Label81)
        Me.TabPage4.Controls.Add(Me.d_origineolive)
        Me.TabPage4.Controls.Add(Label54)
        Me.TabPage4.Controls.Add(Me.flagbiologico)
        Me.TabPage4.Controls.Add(Me.FlagConvenzionale)
        Me.TabPage4.Controls.Add(Label44)
        Me.TabPage4.Controls.Add(Me.estrattoafreddo)
        Me.TabPage4.Controls.Add(Label38)
        Me.TabPage4.Controls.Add(Me.chkforzasalvataggio)
        Me.TabPage4.Controls.Add(Me.chkAggiornaRegistroOli)
        Me.TabPage4.Controls.Add(Me.Autoaggiorna)
        Me.TabPage4.Controls.Add(Me.griglia)
        Me.TabPage4.Controls.Add(Me.Button11)
        Me.TabPage4.Controls.Add(Me.Olioacquistatoctrasferimento)
        Me.TabPage4.Controls.Add(Me.calcoloolioritirato)
        Me.TabPage4.Controls.Add(Me.contenitore)
        Me.TabPage4.Controls.Add(Me.CONTENITOREMOLENDA)
        Me.TabPage4.Controls.Add(Me.oliodepositato1)
        Me.TabPage4.Controls.Add(Me.contenitore1)
        Me.TabPage4.Controls.Add(Me.Origineolive)
        Me.TabPage4.Controls.Add(Me.categoriaoliodepositato)
        Me.TabPage4.Controls.Add(Me.Categoriaolio)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1262, 685)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Destinazione olio"
        '
        'grigliasilos
        '
        Me.grigliasilos.AllowUserToAddRows = False
        Me.grigliasilos.AllowUserToDeleteRows = False
        Me.grigliasilos.AllowUserToOrderColumns = True
        Me.grigliasilos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grigliasilos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grigliasilos.Location = New System.Drawing.Point(886, 246)
        Me.grigliasilos.Name = "grigliasilos"
        Me.grigliasilos.ReadOnly = True
        Me.grigliasilos.RowHeadersVisible = False
        Me.grigliasilos.Size = New System.Drawing.Size(355, 210)
        Me.grigliasilos.TabIndex = 365
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(551, 435)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 23)
        Me.Button7.TabIndex = 364
        Me.Button7.Text = "Individua silos"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'oliodepositato
        '
        Me.oliodepositato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.oliodepositato.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.oliodepositato.Location = New System.Drawing.Point(359, 465)
        Me.oliodepositato.Name = "oliodepositato"
        Me.oliodepositato.ReadOnly = True
        Me.oliodepositato.Size = New System.Drawing.Size(91, 20)
        Me.oliodepositato.TabIndex = 363
        Me.oliodepositato.TabStop = False
        '
        'olioritiratopoduttore
        '
        Me.olioritiratopoduttore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.olioritiratopoduttore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.olioritiratopoduttore.Location = New System.Drawing.Point(359, 443)
        Me.olioritiratopoduttore.Name = "olioritiratopoduttore"
        Me.olioritiratopoduttore.ReadOnly = True
        Me.olioritiratopoduttore.Size = New System.Drawing.Size(91, 20)
        Me.olioritiratopoduttore.TabIndex = 362
        Me.olioritiratopoduttore.TabStop = False
        '
        'Olioprodotto
        '
        Me.Olioprodotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Olioprodotto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Olioprodotto.Location = New System.Drawing.Point(359, 420)
        Me.Olioprodotto.Name = "Olioprodotto"
        Me.Olioprodotto.ReadOnly = True
        Me.Olioprodotto.Size = New System.Drawing.Size(91, 20)
        Me.Olioprodotto.TabIndex = 360
        Me.Olioprodotto.TabStop = False
        '
        'Olioacquistatoctrasferimento_lbl
        '
        Me.Olioacquistatoctrasferimento_lbl.AutoSize = True
        Me.Olioacquistatoctrasferimento_lbl.Location = New System.Drawing.Point(7, 420)
        Me.Olioacquistatoctrasferimento_lbl.Name = "Olioacquistatoctrasferimento_lbl"
        Me.Olioacquistatoctrasferimento_lbl.Size = New System.Drawing.Size(151, 13)
        Me.Olioacquistatoctrasferimento_lbl.TabIndex = 356
        Me.Olioacquistatoctrasferimento_lbl.Text = "Olio acquistato c/trasferimento"
        Me.Olioacquistatoctrasferimento_lbl.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(7, 443)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(178, 13)
        Me.Label71.TabIndex = 354
        Me.Label71.Text = "Calcolo olio ritirato da olio depositato"
        '
        'residuosilosmolenda
        '
        Me.residuosilosmolenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.residuosilosmolenda.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.residuosilosmolenda.Location = New System.Drawing.Point(959, 510)
        Me.residuosilosmolenda.Name = "residuosilosmolenda"
        Me.residuosilosmolenda.ReadOnly = True
        Me.residuosilosmolenda.Size = New System.Drawing.Size(91, 20)
        Me.residuosilosmolenda.TabIndex = 353
        Me.residuosilosmolenda.TabStop = False
        '
        'tiposilos
        '
        Me.tiposilos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiposilos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tiposilos.Location = New System.Drawing.Point(743, 463)
        Me.tiposilos.Name = "tiposilos"
        Me.tiposilos.ReadOnly = True
        Me.tiposilos.Size = New System.Drawing.Size(115, 20)
        Me.tiposilos.TabIndex = 349
        Me.tiposilos.TabStop = False
        '
        'causale
        '
        Me.causale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.causale.FormattingEnabled = True
        Me.causale.Location = New System.Drawing.Point(97, 463)
        Me.causale.Name = "causale"
        Me.causale.Size = New System.Drawing.Size(162, 21)
        Me.causale.TabIndex = 347
        '
        'residuosilos
        '
        Me.residuosilos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.residuosilos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.residuosilos.Location = New System.Drawing.Point(959, 464)
        Me.residuosilos.Name = "residuosilos"
        Me.residuosilos.ReadOnly = True
        Me.residuosilos.Size = New System.Drawing.Size(91, 20)
        Me.residuosilos.TabIndex = 345
        Me.residuosilos.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox4.Location = New System.Drawing.Point(97, 507)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(162, 20)
        Me.TextBox4.TabIndex = 341
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "C4 - Molenda"
        '
        'oliodepositatomolenda
        '
        Me.oliodepositatomolenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.oliodepositatomolenda.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.oliodepositatomolenda.Location = New System.Drawing.Point(359, 512)
        Me.oliodepositatomolenda.Name = "oliodepositatomolenda"
        Me.oliodepositatomolenda.ReadOnly = True
        Me.oliodepositatomolenda.Size = New System.Drawing.Size(91, 20)
        Me.oliodepositatomolenda.TabIndex = 339
        Me.oliodepositatomolenda.TabStop = False
        '
        'tiposilosmolenda
        '
        Me.tiposilosmolenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiposilosmolenda.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tiposilosmolenda.Location = New System.Drawing.Point(742, 508)
        Me.tiposilosmolenda.Name = "tiposilosmolenda"
        Me.tiposilosmolenda.ReadOnly = True
        Me.tiposilosmolenda.Size = New System.Drawing.Size(115, 20)
        Me.tiposilosmolenda.TabIndex = 337
        Me.tiposilosmolenda.TabStop = False
        '
        'tiposilos1
        '
        Me.tiposilos1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiposilos1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tiposilos1.Location = New System.Drawing.Point(743, 488)
        Me.tiposilos1.Name = "tiposilos1"
        Me.tiposilos1.ReadOnly = True
        Me.tiposilos1.Size = New System.Drawing.Size(115, 20)
        Me.tiposilos1.TabIndex = 323
        Me.tiposilos1.TabStop = False
        '
        'causale1
        '
        Me.causale1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.causale1.FormattingEnabled = True
        Me.causale1.Location = New System.Drawing.Point(97, 487)
        Me.causale1.Name = "causale1"
        Me.causale1.Size = New System.Drawing.Size(162, 21)
        Me.causale1.TabIndex = 321
        '
        'residuosilos1
        '
        Me.residuosilos1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.residuosilos1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.residuosilos1.Location = New System.Drawing.Point(959, 488)
        Me.residuosilos1.Name = "residuosilos1"
        Me.residuosilos1.ReadOnly = True
        Me.residuosilos1.Size = New System.Drawing.Size(91, 20)
        Me.residuosilos1.TabIndex = 319
        Me.residuosilos1.TabStop = False
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(568, 353)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolive.TabIndex = 293
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flagbiologico
        '
        Me.flagbiologico.AutoSize = True
        Me.flagbiologico.Location = New System.Drawing.Point(384, 304)
        Me.flagbiologico.Name = "flagbiologico"
        Me.flagbiologico.Size = New System.Drawing.Size(68, 17)
        Me.flagbiologico.TabIndex = 288
        Me.flagbiologico.Text = "Biologico"
        Me.flagbiologico.UseVisualStyleBackColor = True
        '
        'FlagConvenzionale
        '
        Me.FlagConvenzionale.AutoSize = True
        Me.FlagConvenzionale.Checked = True
        Me.FlagConvenzionale.Location = New System.Drawing.Point(383, 287)
        Me.FlagConvenzionale.Name = "FlagConvenzionale"
        Me.FlagConvenzionale.Size = New System.Drawing.Size(95, 17)
        Me.FlagConvenzionale.TabIndex = 287
        Me.FlagConvenzionale.TabStop = True
        Me.FlagConvenzionale.Text = "Convenzionale"
        Me.FlagConvenzionale.UseVisualStyleBackColor = True
        '
        'estrattoafreddo
        '
        Me.estrattoafreddo.AutoSize = True
        Me.estrattoafreddo.Location = New System.Drawing.Point(383, 385)
        Me.estrattoafreddo.Name = "estrattoafreddo"
        Me.estrattoafreddo.Size = New System.Drawing.Size(104, 17)
        Me.estrattoafreddo.TabIndex = 282
        Me.estrattoafreddo.Text = "Estratto a freddo"
        Me.estrattoafreddo.UseVisualStyleBackColor = True
        '
        'chkforzasalvataggio
        '
        Me.chkforzasalvataggio.AutoSize = True
        Me.chkforzasalvataggio.Location = New System.Drawing.Point(3, 353)
        Me.chkforzasalvataggio.Name = "chkforzasalvataggio"
        Me.chkforzasalvataggio.Size = New System.Drawing.Size(257, 17)
        Me.chkforzasalvataggio.TabIndex = 200
        Me.chkforzasalvataggio.Text = "Forza salvataggio in registro olio anche se inviato"
        Me.chkforzasalvataggio.UseVisualStyleBackColor = True
        '
        'chkAggiornaRegistroOli
        '
        Me.chkAggiornaRegistroOli.AutoSize = True
        Me.chkAggiornaRegistroOli.Checked = True
        Me.chkAggiornaRegistroOli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAggiornaRegistroOli.Location = New System.Drawing.Point(3, 330)
        Me.chkAggiornaRegistroOli.Name = "chkAggiornaRegistroOli"
        Me.chkAggiornaRegistroOli.Size = New System.Drawing.Size(244, 17)
        Me.chkAggiornaRegistroOli.TabIndex = 199
        Me.chkAggiornaRegistroOli.Text = "Aggiorna registro olio a seguito modifica partita"
        Me.chkAggiornaRegistroOli.UseVisualStyleBackColor = True
        '
        'Autoaggiorna
        '
        Me.Autoaggiorna.AutoSize = True
        Me.Autoaggiorna.Location = New System.Drawing.Point(3, 307)
        Me.Autoaggiorna.Name = "Autoaggiorna"
        Me.Autoaggiorna.Size = New System.Drawing.Size(186, 17)
        Me.Autoaggiorna.TabIndex = 198
        Me.Autoaggiorna.Text = "Non aprire schermata registro olio "
        Me.Autoaggiorna.UseVisualStyleBackColor = True
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToOrderColumns = True
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightCyan
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griglia.DefaultCellStyle = DataGridViewCellStyle7
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(3, 13)
        Me.griglia.Name = "griglia"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.griglia.RowHeadersVisible = False
        Me.griglia.Size = New System.Drawing.Size(1083, 227)
        Me.griglia.TabIndex = 197
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(3, 246)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(86, 31)
        Me.Button11.TabIndex = 191
        Me.Button11.Text = "Aggiorna"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Olioacquistatoctrasferimento
        '
        Me.Olioacquistatoctrasferimento.Location = New System.Drawing.Point(207, 420)
        Me.Olioacquistatoctrasferimento.Name = "Olioacquistatoctrasferimento"
        Me.Olioacquistatoctrasferimento.Size = New System.Drawing.Size(53, 20)
        Me.Olioacquistatoctrasferimento.TabIndex = 357
        Me.Olioacquistatoctrasferimento.Tipo = 0
        Me.Olioacquistatoctrasferimento.Visible = False
        '
        'calcoloolioritirato
        '
        Me.calcoloolioritirato.Location = New System.Drawing.Point(207, 441)
        Me.calcoloolioritirato.Name = "calcoloolioritirato"
        Me.calcoloolioritirato.Size = New System.Drawing.Size(52, 20)
        Me.calcoloolioritirato.TabIndex = 355
        Me.calcoloolioritirato.Tipo = 0
        '
        'contenitore
        '
        Me.contenitore.Location = New System.Drawing.Point(550, 464)
        Me.contenitore.Name = "contenitore"
        Me.contenitore.Size = New System.Drawing.Size(91, 20)
        Me.contenitore.TabIndex = 343
        Me.contenitore.Tipo = 0
        '
        'CONTENITOREMOLENDA
        '
        Me.CONTENITOREMOLENDA.Location = New System.Drawing.Point(550, 510)
        Me.CONTENITOREMOLENDA.Name = "CONTENITOREMOLENDA"
        Me.CONTENITOREMOLENDA.Size = New System.Drawing.Size(91, 20)
        Me.CONTENITOREMOLENDA.TabIndex = 335
        Me.CONTENITOREMOLENDA.Tag = "molenda"
        Me.CONTENITOREMOLENDA.Tipo = 0
        '
        'oliodepositato1
        '
        Me.oliodepositato1.Location = New System.Drawing.Point(359, 490)
        Me.oliodepositato1.Name = "oliodepositato1"
        Me.oliodepositato1.Size = New System.Drawing.Size(91, 20)
        Me.oliodepositato1.TabIndex = 325
        Me.oliodepositato1.Tipo = 0
        '
        'contenitore1
        '
        Me.contenitore1.Location = New System.Drawing.Point(551, 490)
        Me.contenitore1.Name = "contenitore1"
        Me.contenitore1.Size = New System.Drawing.Size(91, 20)
        Me.contenitore1.TabIndex = 317
        Me.contenitore1.Tag = "1"
        Me.contenitore1.Tipo = 0
        '
        'Origineolive
        '
        Me.Origineolive.Location = New System.Drawing.Point(523, 353)
        Me.Origineolive.Name = "Origineolive"
        Me.Origineolive.Size = New System.Drawing.Size(39, 20)
        Me.Origineolive.TabIndex = 291
        Me.Origineolive.Tipo = 0
        '
        'categoriaoliodepositato
        '
        Me.categoriaoliodepositato.Location = New System.Drawing.Point(718, 254)
        Me.categoriaoliodepositato.Name = "categoriaoliodepositato"
        Me.categoriaoliodepositato.Size = New System.Drawing.Size(39, 20)
        Me.categoriaoliodepositato.TabIndex = 284
        Me.categoriaoliodepositato.Tipo = 0
        '
        'Categoriaolio
        '
        Me.Categoriaolio.Location = New System.Drawing.Point(522, 254)
        Me.Categoriaolio.Name = "Categoriaolio"
        Me.Categoriaolio.Size = New System.Drawing.Size(39, 20)
        Me.Categoriaolio.TabIndex = 280
        Me.Categoriaolio.Tipo = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Btn_Salva, Me.btn_elimina, Me.ToolStripButton14, Me.btn_anagrafica, Me.btn_schedaserbatoio, Me.btn_stampadichiarazione, Me.btn_stampadocumenti, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton2, Me.btn_silos, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.btn_annulla, Me.ToolStripSeparator1})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1270, 43)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 152
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Btn_Salva
        '
        Me.Btn_Salva.Image = My.Resources.Resources.AQUA_OBJECTS_YELLOW_ZIP
        Me.Btn_Salva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Salva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Btn_Salva.Name = "Btn_Salva"
        Me.Btn_Salva.Size = New System.Drawing.Size(93, 40)
        Me.Btn_Salva.Text = "Salva (F9)"
        Me.Btn_Salva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_elimina
        '
        Me.btn_elimina.Image = My.Resources.Resources.Comic_Icons_3_trash
        Me.btn_elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_elimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_elimina.Name = "btn_elimina"
        Me.btn_elimina.Size = New System.Drawing.Size(82, 40)
        Me.btn_elimina.Text = "Elimina"
        Me.btn_elimina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(6, 43)
        '
        'btn_anagrafica
        '
        Me.btn_anagrafica.Image = My.Resources.Resources.Anagrafica
        Me.btn_anagrafica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_anagrafica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_anagrafica.Name = "btn_anagrafica"
        Me.btn_anagrafica.Size = New System.Drawing.Size(119, 40)
        Me.btn_anagrafica.Text = "Scheda cliente"
        Me.btn_anagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_schedaserbatoio
        '
        Me.btn_schedaserbatoio.Image = My.Resources.Resources.Nuova_parcella
        Me.btn_schedaserbatoio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_schedaserbatoio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_schedaserbatoio.Name = "btn_schedaserbatoio"
        Me.btn_schedaserbatoio.Size = New System.Drawing.Size(109, 40)
        Me.btn_schedaserbatoio.Text = "Registro olio"
        Me.btn_schedaserbatoio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_stampadichiarazione
        '
        Me.btn_stampadichiarazione.Image = My.Resources.Resources.AQUA_ICONS_FOLDER_APPLE
        Me.btn_stampadichiarazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stampadichiarazione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_stampadichiarazione.Name = "btn_stampadichiarazione"
        Me.btn_stampadichiarazione.Size = New System.Drawing.Size(112, 40)
        Me.btn_stampadichiarazione.Text = "Stampa dich."
        Me.btn_stampadichiarazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_stampadocumenti
        '
        Me.btn_stampadocumenti.Image = My.Resources.Resources.AQUA_ICONS_FOLDER_INTERNATIONAL
        Me.btn_stampadocumenti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stampadocumenti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_stampadocumenti.Name = "btn_stampadocumenti"
        Me.btn_stampadocumenti.Size = New System.Drawing.Size(109, 40)
        Me.btn_stampadocumenti.Text = "Stampa doc."
        Me.btn_stampadocumenti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.iCandy_Junior_023
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(123, 40)
        Me.ToolStripButton3.Text = "Stampa scheda"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.iCandy_Junior_023
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(67, 40)
        Me.ToolStripButton1.Text = "Silos"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(100, 40)
        Me.ToolStripButton2.Text = "Progressivi"
        '
        'btn_silos
        '
        Me.btn_silos.Image = My.Resources.Resources.iCandy_Junior_023
        Me.btn_silos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_silos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_silos.Name = "btn_silos"
        Me.btn_silos.Size = New System.Drawing.Size(117, 40)
        Me.btn_silos.Text = "Estratto conto"
        Me.btn_silos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(127, 40)
        Me.ToolStripButton4.Text = "Movimenti silos"
        '
        'btn_annulla
        '
        Me.btn_annulla.Image = My.Resources.Resources.AQUA_ICONS_APPLICATIONS_AOL_INSTANT_M
        Me.btn_annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_annulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_annulla.Name = "btn_annulla"
        Me.btn_annulla.Size = New System.Drawing.Size(84, 40)
        Me.btn_annulla.Text = "Annulla"
        Me.btn_annulla.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_annulla.ToolTipText = "Annulla"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'flaginconversione
        '
        Me.flaginconversione.AutoSize = True
        Me.flaginconversione.Location = New System.Drawing.Point(384, 323)
        Me.flaginconversione.Name = "flaginconversione"
        Me.flaginconversione.Size = New System.Drawing.Size(89, 17)
        Me.flaginconversione.TabIndex = 366
        Me.flaginconversione.Text = "In coversione"
        Me.flaginconversione.UseVisualStyleBackColor = True
        '
        'Frmpartite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1271, 725)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "Frmpartite"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "+"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grigliabilancioolio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grigliasilos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
