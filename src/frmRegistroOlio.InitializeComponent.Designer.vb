Partial Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CodiceLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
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
        Dim Label45 As System.Windows.Forms.Label
        Dim label454 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim lavel3333 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistroOlio))
        Me.lbl_q_lotto = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmissioneFatturaVenditaOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmissioneAutofatturaAcquistoOliveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotaliGiacenzaOlioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeneraNuovaRigaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btn_salva = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.chk_tuttiicampivisibili = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.btn_chiudi = New System.Windows.Forms.ToolStripButton
        Me.id = New System.Windows.Forms.Label
        Me.d_codiceoperazione = New System.Windows.Forms.Label
        Me.fornitoredestinatario = New System.Windows.Forms.Label
        Me.codicefiscale = New System.Windows.Forms.Label
        Me.tipologiasoggetto = New System.Windows.Forms.Label
        Me.okproduttore = New System.Windows.Forms.Label
        Me.Campagna = New System.Windows.Forms.Label
        Me.d_origineolive = New System.Windows.Forms.Label
        Me.d_origineolivedopo = New System.Windows.Forms.Label
        Me.d_categoriadopo = New System.Windows.Forms.Label
        Me.d_categoria = New System.Windows.Forms.Label
        Me.Inviata = New System.Windows.Forms.CheckBox
        Me.idpartita = New System.Windows.Forms.Label
        Me.lblprogprec = New System.Windows.Forms.Label
        Me.iddocumento = New System.Windows.Forms.Label
        Me.codicesoggettosian = New System.Windows.Forms.Label
        Me.etichettadopo = New System.Windows.Forms.CheckBox
        Me.inconversionedopo = New System.Windows.Forms.CheckBox
        Me.biologicodopo = New System.Windows.Forms.CheckBox
        Me.estrattoafreddodopo = New System.Windows.Forms.CheckBox
        Me.Spremituraafreddodopo = New System.Windows.Forms.CheckBox
        Me.etichetta = New System.Windows.Forms.CheckBox
        Me.inconversione = New System.Windows.Forms.CheckBox
        Me.biologico = New System.Windows.Forms.CheckBox
        Me.estrattoafreddo = New System.Windows.Forms.CheckBox
        Me.Spremituraafreddo = New System.Windows.Forms.CheckBox
        Me.contoterzi = New System.Windows.Forms.CheckBox
        Me.seriecollarinial = New Oleificio.TestoG
        Me.seriecollarinidal = New Oleificio.TestoG
        Me.oliospecificodopo = New Oleificio.TestoG
        Me.oliospecifico = New Oleificio.TestoG
        Me.numerocertificato = New Oleificio.TestoG
        Me.datacertificato = New Oleificio.TestoG
        Me.capacitaconfezione = New Oleificio.TestoG
        Me.annata = New Oleificio.TestoG
        Me.datamolituraolive = New Oleificio.TestoG
        Me.dataraccoltaolive = New Oleificio.TestoG
        Me.sansascarico = New Oleificio.TestoG
        Me.Sansacarico = New Oleificio.TestoG
        Me.OperazioneNumero = New Oleificio.TestoG
        Me.idcodiceoperazione = New Oleificio.TestoG
        Me.NoteRegistro = New Oleificio.TestoG
        Me.paeseestero = New Oleificio.TestoG
        Me.perdite = New Oleificio.TestoG
        Me.lotto = New Oleificio.TestoG
        Me.confezionatoscarico = New Oleificio.TestoG
        Me.Confezionatocarico = New Oleificio.TestoG
        Me.Olioscarico = New Oleificio.TestoG
        Me.Oliocarico = New Oleificio.TestoG
        Me.RecipienteDiStoccaggioDiDestinazione = New Oleificio.TestoG
        Me.RecipienteDiStoccaggio = New Oleificio.TestoG
        Me.Olivescarico = New Oleificio.TestoG
        Me.Olivecarico = New Oleificio.TestoG
        Me.categoriadopo = New Oleificio.TestoG
        Me.Categoria = New Oleificio.TestoG
        Me.origineolivedopo = New Oleificio.TestoG
        Me.Origineolive = New Oleificio.TestoG
        Me.idproduttore = New Oleificio.TestoG
        Me.tiporecord = New Oleificio.TestoG
        Me.CodiceOperazione = New Oleificio.TestoG
        Me.GiustificativoNumero = New Oleificio.TestoG
        Me.Giustificativodata = New Oleificio.TestoG
        Me.OperazioneData = New Oleificio.TestoG
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Label3 = New System.Windows.Forms.Label
        CodiceLabel = New System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label
        lavel3333 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label11 = New System.Windows.Forms.Label
        Label13 = New System.Windows.Forms.Label
        Label14 = New System.Windows.Forms.Label
        Label15 = New System.Windows.Forms.Label
        Label16 = New System.Windows.Forms.Label
        Label18 = New System.Windows.Forms.Label
        Label12 = New System.Windows.Forms.Label
        label454 = New System.Windows.Forms.Label
        Label17 = New System.Windows.Forms.Label
        Label22 = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label26 = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label28 = New System.Windows.Forms.Label
        Label30 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label21 = New System.Windows.Forms.Label
        Label32 = New System.Windows.Forms.Label
        Label33 = New System.Windows.Forms.Label
        Label39 = New System.Windows.Forms.Label
        Label38 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        Label34 = New System.Windows.Forms.Label
        Label35 = New System.Windows.Forms.Label
        Label36 = New System.Windows.Forms.Label
        Label37 = New System.Windows.Forms.Label
        Label40 = New System.Windows.Forms.Label
        Label41 = New System.Windows.Forms.Label
        Label42 = New System.Windows.Forms.Label
        Label43 = New System.Windows.Forms.Label
        Label44 = New System.Windows.Forms.Label
        Label45 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_q_lotto
        '
        Me.lbl_q_lotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_q_lotto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_q_lotto.Location = New System.Drawing.Point(12, 309)
        Me.lbl_q_lotto.Name = "lbl_q_lotto"
        Me.lbl_q_lotto.Size = New System.Drawing.Size(89, 49)
        Me.lbl_q_lotto.TabIndex = 269
        Me.lbl_q_lotto.Text = "Lotto"
        Me.lbl_q_lotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(365, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 49)
        Me.Label19.TabIndex = 257
        Me.Label19.Text = "Recipiente di stoccaggio di destinazione"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(270, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 49)
        Me.Label20.TabIndex = 255
        Me.Label20.Text = "Recipiente di stoccaggio"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1178, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmissioneFatturaVenditaOlioToolStripMenuItem, Me.EmissioneAutofatturaAcquistoOliveToolStripMenuItem, Me.TotaliGiacenzaOlioToolStripMenuItem, Me.GeneraNuovaRigaToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'EmissioneFatturaVenditaOlioToolStripMenuItem
        '
        Me.EmissioneFatturaVenditaOlioToolStripMenuItem.Name = "EmissioneFatturaVenditaOlioToolStripMenuItem"
        Me.EmissioneFatturaVenditaOlioToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.EmissioneFatturaVenditaOlioToolStripMenuItem.Text = "Emissione fattura vendita olio"
        '
        'EmissioneAutofatturaAcquistoOliveToolStripMenuItem
        '
        Me.EmissioneAutofatturaAcquistoOliveToolStripMenuItem.Name = "EmissioneAutofatturaAcquistoOliveToolStripMenuItem"
        Me.EmissioneAutofatturaAcquistoOliveToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.EmissioneAutofatturaAcquistoOliveToolStripMenuItem.Text = "Emissione autofattura acquisto olio"
        '
        'TotaliGiacenzaOlioToolStripMenuItem
        '
        Me.TotaliGiacenzaOlioToolStripMenuItem.Name = "TotaliGiacenzaOlioToolStripMenuItem"
        Me.TotaliGiacenzaOlioToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.TotaliGiacenzaOlioToolStripMenuItem.Text = "Totali giacenza olio"
        '
        'GeneraNuovaRigaToolStripMenuItem
        '
        Me.GeneraNuovaRigaToolStripMenuItem.Name = "GeneraNuovaRigaToolStripMenuItem"
        Me.GeneraNuovaRigaToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.GeneraNuovaRigaToolStripMenuItem.Text = "Genera nuova riga"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_salva, Me.ToolStripButton11, Me.ToolStripSeparator8, Me.ToolStripButton2, Me.ToolStripButton16, Me.ToolStripSeparator9, Me.ToolStripSeparator7, Me.ToolStripButton1, Me.chk_tuttiicampivisibili, Me.ToolStripButton18, Me.btn_chiudi})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1055, 43)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 20
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btn_salva
        '
        Me.btn_salva.Image = Global.Oleificio.My.Resources.Resources.AQUA_ICONS_DRIVE_APPLICATION_HD
        Me.btn_salva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_salva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(85, 40)
        Me.btn_salva.Text = "Salva F9"
        Me.btn_salva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = Global.Oleificio.My.Resources.Resources.Comic_Icons_3_trash
        Me.ToolStripButton11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(82, 40)
        Me.ToolStripButton11.Text = "Elimina"
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.Oleificio.My.Resources.Resources.contabilita
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 40)
        Me.ToolStripButton2.Text = "Totali silos"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = Global.Oleificio.My.Resources.Resources.Gratuito_Patrocinio
        Me.ToolStripButton16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(100, 40)
        Me.ToolStripButton16.Text = "Anagrafica"
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(124, 40)
        Me.ToolStripButton1.Text = "Campi nascosti"
        '
        'chk_tuttiicampivisibili
        '
        Me.chk_tuttiicampivisibili.Image = CType(resources.GetObject("chk_tuttiicampivisibili.Image"), System.Drawing.Image)
        Me.chk_tuttiicampivisibili.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chk_tuttiicampivisibili.Name = "chk_tuttiicampivisibili"
        Me.chk_tuttiicampivisibili.Size = New System.Drawing.Size(114, 40)
        Me.chk_tuttiicampivisibili.Text = "Campi visibili"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.Image = Global.Oleificio.My.Resources.Resources.Uscita
        Me.ToolStripButton18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(111, 40)
        Me.ToolStripButton18.Text = "Reset scheda"
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Image = Global.Oleificio.My.Resources.Resources.AQUA_ICONS_APPLICATIONS_AOL_INSTANT_M
        Me.btn_chiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_chiudi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(78, 40)
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'id
        '
        Me.id.AllowDrop = True
        Me.id.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.id.Location = New System.Drawing.Point(107, 76)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(28, 20)
        Me.id.TabIndex = 210
        Me.id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'd_codiceoperazione
        '
        Me.d_codiceoperazione.AllowDrop = True
        Me.d_codiceoperazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_codiceoperazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_codiceoperazione.Location = New System.Drawing.Point(480, 78)
        Me.d_codiceoperazione.Name = "d_codiceoperazione"
        Me.d_codiceoperazione.Size = New System.Drawing.Size(303, 20)
        Me.d_codiceoperazione.TabIndex = 226
        Me.d_codiceoperazione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fornitoredestinatario
        '
        Me.fornitoredestinatario.AllowDrop = True
        Me.fornitoredestinatario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fornitoredestinatario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fornitoredestinatario.Location = New System.Drawing.Point(630, 107)
        Me.fornitoredestinatario.Name = "fornitoredestinatario"
        Me.fornitoredestinatario.Size = New System.Drawing.Size(255, 20)
        Me.fornitoredestinatario.TabIndex = 231
        Me.fornitoredestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codicefiscale
        '
        Me.codicefiscale.AllowDrop = True
        Me.codicefiscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.codicefiscale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.codicefiscale.Location = New System.Drawing.Point(563, 136)
        Me.codicefiscale.Name = "codicefiscale"
        Me.codicefiscale.Size = New System.Drawing.Size(142, 20)
        Me.codicefiscale.TabIndex = 233
        Me.codicefiscale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tipologiasoggetto
        '
        Me.tipologiasoggetto.AllowDrop = True
        Me.tipologiasoggetto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tipologiasoggetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tipologiasoggetto.Location = New System.Drawing.Point(818, 136)
        Me.tipologiasoggetto.Name = "tipologiasoggetto"
        Me.tipologiasoggetto.Size = New System.Drawing.Size(142, 20)
        Me.tipologiasoggetto.TabIndex = 235
        Me.tipologiasoggetto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'okproduttore
        '
        Me.okproduttore.AllowDrop = True
        Me.okproduttore.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.okproduttore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.okproduttore.Location = New System.Drawing.Point(777, 162)
        Me.okproduttore.Name = "okproduttore"
        Me.okproduttore.Size = New System.Drawing.Size(43, 20)
        Me.okproduttore.TabIndex = 236
        Me.okproduttore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Campagna
        '
        Me.Campagna.AllowDrop = True
        Me.Campagna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Campagna.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Campagna.Location = New System.Drawing.Point(789, 78)
        Me.Campagna.Name = "Campagna"
        Me.Campagna.Size = New System.Drawing.Size(82, 20)
        Me.Campagna.TabIndex = 237
        Me.Campagna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(166, 184)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolive.TabIndex = 240
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'd_origineolivedopo
        '
        Me.d_origineolivedopo.AllowDrop = True
        Me.d_origineolivedopo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolivedopo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolivedopo.Location = New System.Drawing.Point(166, 207)
        Me.d_origineolivedopo.Name = "d_origineolivedopo"
        Me.d_origineolivedopo.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolivedopo.TabIndex = 243
        Me.d_origineolivedopo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'd_categoriadopo
        '
        Me.d_categoriadopo.AllowDrop = True
        Me.d_categoriadopo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_categoriadopo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_categoriadopo.Location = New System.Drawing.Point(637, 208)
        Me.d_categoriadopo.Name = "d_categoriadopo"
        Me.d_categoriadopo.Size = New System.Drawing.Size(225, 20)
        Me.d_categoriadopo.TabIndex = 249
        Me.d_categoriadopo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'd_categoria
        '
        Me.d_categoria.AllowDrop = True
        Me.d_categoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_categoria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_categoria.Location = New System.Drawing.Point(637, 185)
        Me.d_categoria.Name = "d_categoria"
        Me.d_categoria.Size = New System.Drawing.Size(225, 20)
        Me.d_categoria.TabIndex = 246
        Me.d_categoria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Inviata
        '
        Me.Inviata.AutoSize = True
        Me.Inviata.Location = New System.Drawing.Point(12, 110)
        Me.Inviata.Name = "Inviata"
        Me.Inviata.Size = New System.Drawing.Size(58, 17)
        Me.Inviata.TabIndex = 280
        Me.Inviata.Text = "Inviata"
        Me.Inviata.UseVisualStyleBackColor = True
        '
        'idpartita
        '
        Me.idpartita.AllowDrop = True
        Me.idpartita.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.idpartita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.idpartita.Location = New System.Drawing.Point(711, 162)
        Me.idpartita.Name = "idpartita"
        Me.idpartita.Size = New System.Drawing.Size(27, 20)
        Me.idpartita.TabIndex = 296
        Me.idpartita.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblprogprec
        '
        Me.lblprogprec.AllowDrop = True
        Me.lblprogprec.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblprogprec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblprogprec.Location = New System.Drawing.Point(896, 106)
        Me.lblprogprec.Name = "lblprogprec"
        Me.lblprogprec.Size = New System.Drawing.Size(36, 20)
        Me.lblprogprec.TabIndex = 298
        Me.lblprogprec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iddocumento
        '
        Me.iddocumento.AllowDrop = True
        Me.iddocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.iddocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iddocumento.Location = New System.Drawing.Point(744, 162)
        Me.iddocumento.Name = "iddocumento"
        Me.iddocumento.Size = New System.Drawing.Size(26, 20)
        Me.iddocumento.TabIndex = 300
        Me.iddocumento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codicesoggettosian
        '
        Me.codicesoggettosian.AllowDrop = True
        Me.codicesoggettosian.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.codicesoggettosian.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.codicesoggettosian.Location = New System.Drawing.Point(563, 159)
        Me.codicesoggettosian.Name = "codicesoggettosian"
        Me.codicesoggettosian.Size = New System.Drawing.Size(75, 20)
        Me.codicesoggettosian.TabIndex = 303
        Me.codicesoggettosian.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'etichettadopo
        '
        Me.etichettadopo.AutoSize = True
        Me.etichettadopo.Location = New System.Drawing.Point(815, 442)
        Me.etichettadopo.Name = "etichettadopo"
        Me.etichettadopo.Size = New System.Drawing.Size(91, 17)
        Me.etichettadopo.TabIndex = 327
        Me.etichettadopo.Text = "Non Etichetta"
        Me.etichettadopo.UseVisualStyleBackColor = True
        '
        'inconversionedopo
        '
        Me.inconversionedopo.AutoSize = True
        Me.inconversionedopo.Location = New System.Drawing.Point(815, 422)
        Me.inconversionedopo.Name = "inconversionedopo"
        Me.inconversionedopo.Size = New System.Drawing.Size(96, 17)
        Me.inconversionedopo.TabIndex = 326
        Me.inconversionedopo.Text = "In conversione"
        Me.inconversionedopo.UseVisualStyleBackColor = True
        '
        'biologicodopo
        '
        Me.biologicodopo.AutoSize = True
        Me.biologicodopo.Location = New System.Drawing.Point(815, 402)
        Me.biologicodopo.Name = "biologicodopo"
        Me.biologicodopo.Size = New System.Drawing.Size(69, 17)
        Me.biologicodopo.TabIndex = 325
        Me.biologicodopo.Text = "Biologico"
        Me.biologicodopo.UseVisualStyleBackColor = True
        '
        'estrattoafreddodopo
        '
        Me.estrattoafreddodopo.AutoSize = True
        Me.estrattoafreddodopo.Location = New System.Drawing.Point(815, 362)
        Me.estrattoafreddodopo.Name = "estrattoafreddodopo"
        Me.estrattoafreddodopo.Size = New System.Drawing.Size(104, 17)
        Me.estrattoafreddodopo.TabIndex = 324
        Me.estrattoafreddodopo.Text = "Estratto a freddo"
        Me.estrattoafreddodopo.UseVisualStyleBackColor = True
        '
        'Spremituraafreddodopo
        '
        Me.Spremituraafreddodopo.AutoSize = True
        Me.Spremituraafreddodopo.Location = New System.Drawing.Point(815, 382)
        Me.Spremituraafreddodopo.Name = "Spremituraafreddodopo"
        Me.Spremituraafreddodopo.Size = New System.Drawing.Size(145, 17)
        Me.Spremituraafreddodopo.TabIndex = 323
        Me.Spremituraafreddodopo.Text = "Prima spremitura a freddo"
        Me.Spremituraafreddodopo.UseVisualStyleBackColor = True
        '
        'etichetta
        '
        Me.etichetta.AutoSize = True
        Me.etichetta.Location = New System.Drawing.Point(664, 442)
        Me.etichetta.Name = "etichetta"
        Me.etichetta.Size = New System.Drawing.Size(91, 17)
        Me.etichetta.TabIndex = 321
        Me.etichetta.Text = "Non Etichetta"
        Me.etichetta.UseVisualStyleBackColor = True
        '
        'inconversione
        '
        Me.inconversione.AutoSize = True
        Me.inconversione.Location = New System.Drawing.Point(664, 422)
        Me.inconversione.Name = "inconversione"
        Me.inconversione.Size = New System.Drawing.Size(96, 17)
        Me.inconversione.TabIndex = 320
        Me.inconversione.Text = "In conversione"
        Me.inconversione.UseVisualStyleBackColor = True
        '
        'biologico
        '
        Me.biologico.AutoSize = True
        Me.biologico.Location = New System.Drawing.Point(664, 402)
        Me.biologico.Name = "biologico"
        Me.biologico.Size = New System.Drawing.Size(69, 17)
        Me.biologico.TabIndex = 319
        Me.biologico.Text = "Biologico"
        Me.biologico.UseVisualStyleBackColor = True
        '
        'estrattoafreddo
        '
        Me.estrattoafreddo.AutoSize = True
        Me.estrattoafreddo.Location = New System.Drawing.Point(664, 362)
        Me.estrattoafreddo.Name = "estrattoafreddo"
        Me.estrattoafreddo.Size = New System.Drawing.Size(104, 17)
        Me.estrattoafreddo.TabIndex = 318
        Me.estrattoafreddo.Text = "Estratto a freddo"
        Me.estrattoafreddo.UseVisualStyleBackColor = True
        '
        'Spremituraafreddo
        '
        Me.Spremituraafreddo.AutoSize = True
        Me.Spremituraafreddo.Location = New System.Drawing.Point(664, 382)
        Me.Spremituraafreddo.Name = "Spremituraafreddo"
        Me.Spremituraafreddo.Size = New System.Drawing.Size(145, 17)
        Me.Spremituraafreddo.TabIndex = 317
        Me.Spremituraafreddo.Text = "Prima spremitura a freddo"
        Me.Spremituraafreddo.UseVisualStyleBackColor = True
        '
        'contoterzi
        '
        Me.contoterzi.AutoSize = True
        Me.contoterzi.Location = New System.Drawing.Point(662, 314)
        Me.contoterzi.Name = "contoterzi"
        Me.contoterzi.Size = New System.Drawing.Size(76, 17)
        Me.contoterzi.TabIndex = 316
        Me.contoterzi.Text = "Conto terzi"
        Me.contoterzi.UseVisualStyleBackColor = True
        '
        'seriecollarinial
        '
        Me.seriecollarinial.Location = New System.Drawing.Point(526, 419)
        Me.seriecollarinial.Name = "seriecollarinial"
        Me.seriecollarinial.Size = New System.Drawing.Size(82, 20)
        Me.seriecollarinial.TabIndex = 347
        Me.seriecollarinial.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'seriecollarinidal
        '
        Me.seriecollarinidal.Location = New System.Drawing.Point(526, 393)
        Me.seriecollarinidal.Name = "seriecollarinidal"
        Me.seriecollarinidal.Size = New System.Drawing.Size(82, 20)
        Me.seriecollarinidal.TabIndex = 346
        Me.seriecollarinidal.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'oliospecificodopo
        '
        Me.oliospecificodopo.Location = New System.Drawing.Point(438, 208)
        Me.oliospecificodopo.Name = "oliospecificodopo"
        Me.oliospecificodopo.Size = New System.Drawing.Size(39, 20)
        Me.oliospecificodopo.TabIndex = 344
        Me.oliospecificodopo.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'oliospecifico
        '
        Me.oliospecifico.Location = New System.Drawing.Point(438, 186)
        Me.oliospecifico.Name = "oliospecifico"
        Me.oliospecifico.Size = New System.Drawing.Size(39, 20)
        Me.oliospecifico.TabIndex = 342
        Me.oliospecifico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'numerocertificato
        '
        Me.numerocertificato.Location = New System.Drawing.Point(383, 419)
        Me.numerocertificato.Name = "numerocertificato"
        Me.numerocertificato.Size = New System.Drawing.Size(82, 20)
        Me.numerocertificato.TabIndex = 338
        Me.numerocertificato.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'datacertificato
        '
        Me.datacertificato.Location = New System.Drawing.Point(383, 393)
        Me.datacertificato.Name = "datacertificato"
        Me.datacertificato.Size = New System.Drawing.Size(82, 20)
        Me.datacertificato.TabIndex = 337
        Me.datacertificato.Tipo = Oleificio.TestoG.TipoValore.Data
        '
        'capacitaconfezione
        '
        Me.capacitaconfezione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.capacitaconfezione.Location = New System.Drawing.Point(104, 422)
        Me.capacitaconfezione.Name = "capacitaconfezione"
        Me.capacitaconfezione.Size = New System.Drawing.Size(89, 20)
        Me.capacitaconfezione.TabIndex = 335
        Me.capacitaconfezione.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'annata
        '
        Me.annata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.annata.Location = New System.Drawing.Point(9, 422)
        Me.annata.Name = "annata"
        Me.annata.Size = New System.Drawing.Size(89, 20)
        Me.annata.TabIndex = 333
        Me.annata.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'datamolituraolive
        '
        Me.datamolituraolive.Location = New System.Drawing.Point(453, 338)
        Me.datamolituraolive.Name = "datamolituraolive"
        Me.datamolituraolive.Size = New System.Drawing.Size(170, 20)
        Me.datamolituraolive.TabIndex = 331
        Me.datamolituraolive.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'dataraccoltaolive
        '
        Me.dataraccoltaolive.Location = New System.Drawing.Point(277, 338)
        Me.dataraccoltaolive.Name = "dataraccoltaolive"
        Me.dataraccoltaolive.Size = New System.Drawing.Size(170, 20)
        Me.dataraccoltaolive.TabIndex = 329
        Me.dataraccoltaolive.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'sansascarico
        '
        Me.sansascarico.Location = New System.Drawing.Point(208, 286)
        Me.sansascarico.Name = "sansascarico"
        Me.sansascarico.Size = New System.Drawing.Size(56, 20)
        Me.sansascarico.TabIndex = 307
        Me.sansascarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Sansacarico
        '
        Me.Sansacarico.Location = New System.Drawing.Point(141, 286)
        Me.Sansacarico.Name = "Sansacarico"
        Me.Sansacarico.Size = New System.Drawing.Size(61, 20)
        Me.Sansacarico.TabIndex = 306
        Me.Sansacarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'OperazioneNumero
        '
        Me.OperazioneNumero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OperazioneNumero.Location = New System.Drawing.Point(118, 160)
        Me.OperazioneNumero.Name = "OperazioneNumero"
        Me.OperazioneNumero.Size = New System.Drawing.Size(82, 20)
        Me.OperazioneNumero.TabIndex = 302
        Me.OperazioneNumero.TabStop = False
        Me.OperazioneNumero.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'idcodiceoperazione
        '
        Me.idcodiceoperazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.idcodiceoperazione.Location = New System.Drawing.Point(399, 77)
        Me.idcodiceoperazione.Name = "idcodiceoperazione"
        Me.idcodiceoperazione.Size = New System.Drawing.Size(75, 20)
        Me.idcodiceoperazione.TabIndex = 297
        Me.idcodiceoperazione.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'NoteRegistro
        '
        Me.NoteRegistro.Location = New System.Drawing.Point(107, 450)
        Me.NoteRegistro.MaxLength = 255
        Me.NoteRegistro.Multiline = True
        Me.NoteRegistro.Name = "NoteRegistro"
        Me.NoteRegistro.Size = New System.Drawing.Size(255, 62)
        Me.NoteRegistro.TabIndex = 21
        Me.NoteRegistro.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'paeseestero
        '
        Me.paeseestero.Location = New System.Drawing.Point(182, 364)
        Me.paeseestero.Name = "paeseestero"
        Me.paeseestero.Size = New System.Drawing.Size(89, 20)
        Me.paeseestero.TabIndex = 19
        Me.paeseestero.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'perdite
        '
        Me.perdite.Location = New System.Drawing.Point(104, 364)
        Me.perdite.Name = "perdite"
        Me.perdite.Size = New System.Drawing.Size(72, 20)
        Me.perdite.TabIndex = 18
        Me.perdite.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'lotto
        '
        Me.lotto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lotto.Location = New System.Drawing.Point(9, 364)
        Me.lotto.Name = "lotto"
        Me.lotto.Size = New System.Drawing.Size(89, 20)
        Me.lotto.TabIndex = 17
        Me.lotto.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'confezionatoscarico
        '
        Me.confezionatoscarico.Location = New System.Drawing.Point(662, 285)
        Me.confezionatoscarico.Name = "confezionatoscarico"
        Me.confezionatoscarico.Size = New System.Drawing.Size(70, 20)
        Me.confezionatoscarico.TabIndex = 16
        Me.confezionatoscarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Confezionatocarico
        '
        Me.Confezionatocarico.Location = New System.Drawing.Point(593, 285)
        Me.Confezionatocarico.Name = "Confezionatocarico"
        Me.Confezionatocarico.Size = New System.Drawing.Size(63, 20)
        Me.Confezionatocarico.TabIndex = 15
        Me.Confezionatocarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Olioscarico
        '
        Me.Olioscarico.Location = New System.Drawing.Point(526, 285)
        Me.Olioscarico.Name = "Olioscarico"
        Me.Olioscarico.Size = New System.Drawing.Size(61, 20)
        Me.Olioscarico.TabIndex = 14
        Me.Olioscarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Oliocarico
        '
        Me.Oliocarico.Location = New System.Drawing.Point(460, 282)
        Me.Oliocarico.Name = "Oliocarico"
        Me.Oliocarico.Size = New System.Drawing.Size(60, 20)
        Me.Oliocarico.TabIndex = 13
        Me.Oliocarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'RecipienteDiStoccaggioDiDestinazione
        '
        Me.RecipienteDiStoccaggioDiDestinazione.Location = New System.Drawing.Point(365, 285)
        Me.RecipienteDiStoccaggioDiDestinazione.Name = "RecipienteDiStoccaggioDiDestinazione"
        Me.RecipienteDiStoccaggioDiDestinazione.Size = New System.Drawing.Size(89, 20)
        Me.RecipienteDiStoccaggioDiDestinazione.TabIndex = 12
        Me.RecipienteDiStoccaggioDiDestinazione.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'RecipienteDiStoccaggio
        '
        Me.RecipienteDiStoccaggio.Location = New System.Drawing.Point(270, 285)
        Me.RecipienteDiStoccaggio.Name = "RecipienteDiStoccaggio"
        Me.RecipienteDiStoccaggio.Size = New System.Drawing.Size(89, 20)
        Me.RecipienteDiStoccaggio.TabIndex = 11
        Me.RecipienteDiStoccaggio.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Olivescarico
        '
        Me.Olivescarico.Location = New System.Drawing.Point(79, 285)
        Me.Olivescarico.Name = "Olivescarico"
        Me.Olivescarico.Size = New System.Drawing.Size(56, 20)
        Me.Olivescarico.TabIndex = 10
        Me.Olivescarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Olivecarico
        '
        Me.Olivecarico.Location = New System.Drawing.Point(12, 286)
        Me.Olivecarico.Name = "Olivecarico"
        Me.Olivecarico.Size = New System.Drawing.Size(61, 20)
        Me.Olivecarico.TabIndex = 9
        Me.Olivecarico.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'categoriadopo
        '
        Me.categoriadopo.Location = New System.Drawing.Point(592, 208)
        Me.categoriadopo.Name = "categoriadopo"
        Me.categoriadopo.Size = New System.Drawing.Size(39, 20)
        Me.categoriadopo.TabIndex = 8
        Me.categoriadopo.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Categoria
        '
        Me.Categoria.Location = New System.Drawing.Point(592, 185)
        Me.Categoria.Name = "Categoria"
        Me.Categoria.Size = New System.Drawing.Size(39, 20)
        Me.Categoria.TabIndex = 7
        Me.Categoria.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'origineolivedopo
        '
        Me.origineolivedopo.Location = New System.Drawing.Point(121, 207)
        Me.origineolivedopo.Name = "origineolivedopo"
        Me.origineolivedopo.Size = New System.Drawing.Size(39, 20)
        Me.origineolivedopo.TabIndex = 6
        Me.origineolivedopo.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Origineolive
        '
        Me.Origineolive.Location = New System.Drawing.Point(121, 184)
        Me.Origineolive.Name = "Origineolive"
        Me.Origineolive.Size = New System.Drawing.Size(39, 20)
        Me.Origineolive.TabIndex = 5
        Me.Origineolive.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'idproduttore
        '
        Me.idproduttore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.idproduttore.Location = New System.Drawing.Point(563, 107)
        Me.idproduttore.Name = "idproduttore"
        Me.idproduttore.Size = New System.Drawing.Size(61, 20)
        Me.idproduttore.TabIndex = 4
        Me.idproduttore.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'tiporecord
        '
        Me.tiporecord.Location = New System.Drawing.Point(818, 263)
        Me.tiporecord.Name = "tiporecord"
        Me.tiporecord.Size = New System.Drawing.Size(40, 20)
        Me.tiporecord.TabIndex = 228
        Me.tiporecord.TabStop = False
        Me.tiporecord.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'CodiceOperazione
        '
        Me.CodiceOperazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodiceOperazione.Location = New System.Drawing.Point(312, 78)
        Me.CodiceOperazione.Name = "CodiceOperazione"
        Me.CodiceOperazione.Size = New System.Drawing.Size(82, 20)
        Me.CodiceOperazione.TabIndex = 0
        Me.CodiceOperazione.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'GiustificativoNumero
        '
        Me.GiustificativoNumero.Location = New System.Drawing.Point(312, 162)
        Me.GiustificativoNumero.Name = "GiustificativoNumero"
        Me.GiustificativoNumero.Size = New System.Drawing.Size(82, 20)
        Me.GiustificativoNumero.TabIndex = 3
        Me.GiustificativoNumero.Tipo = Oleificio.TestoG.TipoValore.Intero
        '
        'Giustificativodata
        '
        Me.Giustificativodata.Location = New System.Drawing.Point(312, 136)
        Me.Giustificativodata.Name = "Giustificativodata"
        Me.Giustificativodata.Size = New System.Drawing.Size(82, 20)
        Me.Giustificativodata.TabIndex = 2
        Me.Giustificativodata.Tipo = Oleificio.TestoG.TipoValore.Data
        '
        'OperazioneData
        '
        Me.OperazioneData.Location = New System.Drawing.Point(118, 136)
        Me.OperazioneData.Name = "OperazioneData"
        Me.OperazioneData.Size = New System.Drawing.Size(82, 20)
        Me.OperazioneData.TabIndex = 1
        Me.OperazioneData.Tipo = Oleificio.TestoG.TipoValore.Data
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(141, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 20)
        Me.Button1.TabIndex = 351
        Me.Button1.Text = "Richiama U."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(270, 161)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(36, 23)
        Me.Button2.TabIndex = 352
        Me.Button2.Text = "C"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 136)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(100, 20)
        Label3.TabIndex = 212
        Label3.Text = "Data"
        '
        'CodiceLabel
        '
        CodiceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CodiceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        CodiceLabel.Location = New System.Drawing.Point(12, 76)
        CodiceLabel.Name = "CodiceLabel"
        CodiceLabel.Size = New System.Drawing.Size(89, 20)
        CodiceLabel.TabIndex = 211
        CodiceLabel.Text = "Id scheda"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 107)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(188, 20)
        Label1.TabIndex = 214
        Label1.Text = "Operazione"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lavel3333
        '
        lavel3333.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lavel3333.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lavel3333.Location = New System.Drawing.Point(12, 160)
        lavel3333.Name = "lavel3333"
        lavel3333.Size = New System.Drawing.Size(100, 20)
        lavel3333.TabIndex = 216
        lavel3333.Text = "Numero"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(206, 160)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(100, 20)
        Label4.TabIndex = 221
        Label4.Text = "Numero"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(206, 107)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(188, 20)
        Label5.TabIndex = 219
        Label5.Text = "Doc. giustificativo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(206, 136)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(100, 20)
        Label6.TabIndex = 217
        Label6.Text = "Data"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(206, 76)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 20)
        Label2.TabIndex = 223
        Label2.Text = "Cod. operazione"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(740, 262)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(72, 20)
        Label8.TabIndex = 227
        Label8.Text = "Tipo record"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(400, 107)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(157, 20)
        Label9.TabIndex = 229
        Label9.Text = "Cliente/Fornitore/Destinatario"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(400, 136)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(157, 20)
        Label11.TabIndex = 232
        Label11.Text = "Codice fiscale"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(711, 136)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(101, 20)
        Label13.TabIndex = 234
        Label13.Text = "Tipologia soggetto"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(12, 184)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(104, 20)
        Label14.TabIndex = 238
        Label14.Text = "Origine olive"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(12, 207)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(104, 20)
        Label15.TabIndex = 241
        Label15.Text = "Origine olive dopo"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(483, 208)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(104, 20)
        Label16.TabIndex = 247
        Label16.Text = "Categoria dopo"
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(483, 185)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(104, 20)
        Label18.TabIndex = 244
        Label18.Text = "Categoria"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(12, 230)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(123, 20)
        Label12.TabIndex = 252
        Label12.Text = "Olive (Kg.)"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label454
        '
        label454.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        label454.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        label454.Location = New System.Drawing.Point(12, 259)
        label454.Name = "label454"
        label454.Size = New System.Drawing.Size(61, 20)
        label454.TabIndex = 250
        label454.Text = "Carico"
        label454.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(79, 259)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(56, 20)
        Label17.TabIndex = 253
        Label17.Text = "Scarico"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label22.Location = New System.Drawing.Point(12, 450)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(89, 20)
        Label22.TabIndex = 250
        Label22.Text = "Note"
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Location = New System.Drawing.Point(526, 259)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(61, 20)
        Label23.TabIndex = 262
        Label23.Text = "Scarico"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Location = New System.Drawing.Point(460, 230)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(127, 20)
        Label24.TabIndex = 261
        Label24.Text = "Olio sfuso (Kg.)"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label25.Location = New System.Drawing.Point(460, 259)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(60, 20)
        Label25.TabIndex = 259
        Label25.Text = "Carico"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label26.Location = New System.Drawing.Point(662, 259)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(70, 20)
        Label26.TabIndex = 267
        Label26.Text = "Scarico"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label27.Location = New System.Drawing.Point(593, 230)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(139, 20)
        Label27.TabIndex = 266
        Label27.Text = "Confezionato (LT.)"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Location = New System.Drawing.Point(593, 259)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(63, 20)
        Label28.TabIndex = 264
        Label28.Text = "Carico"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label30.Location = New System.Drawing.Point(104, 309)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(72, 49)
        Label30.TabIndex = 271
        Label30.Text = "Perdita"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label31.Location = New System.Drawing.Point(182, 309)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(89, 49)
        Label31.TabIndex = 273
        Label31.Text = "Paese estero"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(400, 159)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(157, 20)
        Label7.TabIndex = 304
        Label7.Text = "Codice soggetto SIAN"
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Location = New System.Drawing.Point(208, 259)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(56, 20)
        Label21.TabIndex = 311
        Label21.Text = "Scarico"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label32.Location = New System.Drawing.Point(141, 230)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(123, 20)
        Label32.TabIndex = 310
        Label32.Text = "Sansa (Kg.)"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label33.Location = New System.Drawing.Point(141, 259)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(61, 20)
        Label33.TabIndex = 309
        Label33.Text = "Carico"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label39.Location = New System.Drawing.Point(813, 336)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(141, 20)
        Label39.TabIndex = 328
        Label39.Text = "Tipologia olio dopo"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label38.Location = New System.Drawing.Point(662, 336)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(136, 20)
        Label38.TabIndex = 322
        Label38.Text = "Tipologia olio prima"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(277, 311)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(170, 20)
        Label10.TabIndex = 330
        Label10.Text = "Data e ora raccolta olive"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label29.Location = New System.Drawing.Point(453, 311)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(170, 20)
        Label29.TabIndex = 332
        Label29.Text = "Data e ora molitura olive"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label34.Location = New System.Drawing.Point(9, 399)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(89, 20)
        Label34.TabIndex = 334
        Label34.Text = "Annata"
        Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label35.Location = New System.Drawing.Point(104, 399)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(89, 20)
        Label35.TabIndex = 336
        Label35.Text = "Capacità conf."
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label36.Location = New System.Drawing.Point(277, 417)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(100, 20)
        Label36.TabIndex = 341
        Label36.Text = "Numero"
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label37.Location = New System.Drawing.Point(277, 364)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(188, 20)
        Label37.TabIndex = 340
        Label37.Text = "Dati certificato"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label40.Location = New System.Drawing.Point(277, 393)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(100, 20)
        Label40.TabIndex = 339
        Label40.Text = "Data"
        '
        'Label41
        '
        Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label41.Location = New System.Drawing.Point(309, 185)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(124, 20)
        Label41.TabIndex = 343
        Label41.Text = "Olio specifico (106=VM)"
        '
        'Label42
        '
        Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label42.Location = New System.Drawing.Point(309, 207)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(124, 20)
        Label42.TabIndex = 345
        Label42.Text = "Olio specifico dopo (1=IT)"
        '
        'Label43
        '
        Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label43.Location = New System.Drawing.Point(471, 417)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(49, 20)
        Label43.TabIndex = 350
        Label43.Text = "Al"
        '
        'Label44
        '
        Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label44.Location = New System.Drawing.Point(471, 364)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(137, 20)
        Label44.TabIndex = 349
        Label44.Text = "Serie collarini"
        Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label45.Location = New System.Drawing.Point(471, 393)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(49, 20)
        Label45.TabIndex = 348
        Label45.Text = "Dal"
        '
        'frmRegistroOlio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(1178, 520)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.seriecollarinial)
        Me.Controls.Add(Label43)
        Me.Controls.Add(Label44)
        Me.Controls.Add(Me.seriecollarinidal)
        Me.Controls.Add(Label45)
        Me.Controls.Add(Me.oliospecificodopo)
        Me.Controls.Add(Label42)
        Me.Controls.Add(Me.oliospecifico)
        Me.Controls.Add(Label41)
        Me.Controls.Add(Me.numerocertificato)
        Me.Controls.Add(Label36)
        Me.Controls.Add(Label37)
        Me.Controls.Add(Me.datacertificato)
        Me.Controls.Add(Label40)
        Me.Controls.Add(Label35)
        Me.Controls.Add(Me.capacitaconfezione)
        Me.Controls.Add(Label34)
        Me.Controls.Add(Me.annata)
        Me.Controls.Add(Me.datamolituraolive)
        Me.Controls.Add(Label29)
        Me.Controls.Add(Me.dataraccoltaolive)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Label39)
        Me.Controls.Add(Me.etichettadopo)
        Me.Controls.Add(Me.inconversionedopo)
        Me.Controls.Add(Me.biologicodopo)
        Me.Controls.Add(Me.estrattoafreddodopo)
        Me.Controls.Add(Me.Spremituraafreddodopo)
        Me.Controls.Add(Label38)
        Me.Controls.Add(Me.etichetta)
        Me.Controls.Add(Me.inconversione)
        Me.Controls.Add(Me.biologico)
        Me.Controls.Add(Me.estrattoafreddo)
        Me.Controls.Add(Me.Spremituraafreddo)
        Me.Controls.Add(Me.contoterzi)
        Me.Controls.Add(Label21)
        Me.Controls.Add(Label32)
        Me.Controls.Add(Label33)
        Me.Controls.Add(Me.sansascarico)
        Me.Controls.Add(Me.Sansacarico)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.codicesoggettosian)
        Me.Controls.Add(Me.OperazioneNumero)
        Me.Controls.Add(Me.iddocumento)
        Me.Controls.Add(Me.lblprogprec)
        Me.Controls.Add(Me.idcodiceoperazione)
        Me.Controls.Add(Me.idpartita)
        Me.Controls.Add(Me.Inviata)
        Me.Controls.Add(Me.NoteRegistro)
        Me.Controls.Add(Me.paeseestero)
        Me.Controls.Add(Label31)
        Me.Controls.Add(Me.perdite)
        Me.Controls.Add(Label30)
        Me.Controls.Add(Me.lotto)
        Me.Controls.Add(Me.lbl_q_lotto)
        Me.Controls.Add(Me.confezionatoscarico)
        Me.Controls.Add(Label26)
        Me.Controls.Add(Label27)
        Me.Controls.Add(Me.Confezionatocarico)
        Me.Controls.Add(Label28)
        Me.Controls.Add(Me.Olioscarico)
        Me.Controls.Add(Label23)
        Me.Controls.Add(Label24)
        Me.Controls.Add(Me.Oliocarico)
        Me.Controls.Add(Label25)
        Me.Controls.Add(Me.RecipienteDiStoccaggioDiDestinazione)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.RecipienteDiStoccaggio)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Olivescarico)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.Olivecarico)
        Me.Controls.Add(Label22)
        Me.Controls.Add(label454)
        Me.Controls.Add(Me.d_categoriadopo)
        Me.Controls.Add(Me.categoriadopo)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Me.d_categoria)
        Me.Controls.Add(Me.Categoria)
        Me.Controls.Add(Label18)
        Me.Controls.Add(Me.d_origineolivedopo)
        Me.Controls.Add(Me.origineolivedopo)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Me.d_origineolive)
        Me.Controls.Add(Me.Origineolive)
        Me.Controls.Add(Label14)
        Me.Controls.Add(Me.Campagna)
        Me.Controls.Add(Me.okproduttore)
        Me.Controls.Add(Me.tipologiasoggetto)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.codicefiscale)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.fornitoredestinatario)
        Me.Controls.Add(Me.idproduttore)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.tiporecord)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.d_codiceoperazione)
        Me.Controls.Add(Me.CodiceOperazione)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.GiustificativoNumero)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.Giustificativodata)
        Me.Controls.Add(Label6)
        Me.Controls.Add(lavel3333)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.OperazioneData)
        Me.Controls.Add(Me.id)
        Me.Controls.Add(Label3)
        Me.Controls.Add(CodiceLabel)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmRegistroOlio"
        Me.ShowInTaskbar = False
        Me.Text = "Gestione registro olio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
