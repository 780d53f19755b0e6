<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistroOlioelenco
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistroOlioelenco))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btn_nuova = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_chiudi = New System.Windows.Forms.ToolStripButton
        Me.griglia = New System.Windows.Forms.DataGridView
        Me.chk_solorighedainviare = New System.Windows.Forms.CheckBox
        Me.fornitoredestinatario = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.filtroproduttore = New Oleificio.TestoG
        Me.dalprogressivo = New Oleificio.TestoG
        Me.filtrorecipiente = New Oleificio.TestoG
        Me.filtrocausale = New Oleificio.TestoG
        Me.filtrolotto = New Oleificio.TestoG
        Me.alladata = New Oleificio.TestoG
        Me.dalladata = New Oleificio.TestoG
        Me.Button2 = New System.Windows.Forms.Button
        Me.nomefile = New Oleificio.TestoG
        Me.numerorecord = New Oleificio.TestoG
        Me.Button3 = New System.Windows.Forms.Button
        Me.rb_tutti = New System.Windows.Forms.RadioButton
        Me.rb_olive = New System.Windows.Forms.RadioButton
        Me.rb_oliosf = New System.Windows.Forms.RadioButton
        Me.rb_olioconf = New System.Windows.Forms.RadioButton
        Me.rb_sansa = New System.Windows.Forms.RadioButton
        Me.idpartita = New Oleificio.TestoG
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label13 = New System.Windows.Forms.Label
        Label15 = New System.Windows.Forms.Label
        Label16 = New System.Windows.Forms.Label
        Label17 = New System.Windows.Forms.Label
        Me.ToolStrip2.SuspendLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(12, 85)
        Label6.Name = "Label21"
        Label6.Size = New System.Drawing.Size(124, 20)
        Label6.TabIndex = 284
        Label6.Text = "Alla data"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(12, 61)
        Label7.Name = "Label32"
        Label7.Size = New System.Drawing.Size(124, 20)
        Label7.TabIndex = 282
        Label7.Text = "Dalla data"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(12, 108)
        Label8.Name = "Label33"
        Label8.Size = New System.Drawing.Size(124, 20)
        Label8.TabIndex = 286
        Label8.Text = "Lotto"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(265, 61)
        Label9.Name = "Label34"
        Label9.Size = New System.Drawing.Size(132, 20)
        Label9.TabIndex = 288
        Label9.Text = "Causale"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(265, 85)
        Label10.Name = "Label35"
        Label10.Size = New System.Drawing.Size(132, 20)
        Label10.TabIndex = 290
        Label10.Text = "Recipiente"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(265, 110)
        Label13.Name = "Label36"
        Label13.Size = New System.Drawing.Size(132, 20)
        Label13.TabIndex = 292
        Label13.Text = "Dal numero operazione"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(265, 133)
        Label15.Name = "Label37"
        Label15.Size = New System.Drawing.Size(132, 20)
        Label15.TabIndex = 294
        Label15.Text = "Produttore"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(491, 110)
        Label16.Name = "Label1"
        Label16.Size = New System.Drawing.Size(67, 20)
        Label16.TabIndex = 303
        Label16.Text = "Nome file"
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(676, 111)
        Label17.Name = "Label2"
        Label17.Size = New System.Drawing.Size(67, 20)
        Label17.TabIndex = 305
        Label17.Text = "Num.record"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_nuova, Me.ToolStripButton14, Me.ToolStripSeparator8, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton16, Me.ToolStripSeparator9, Me.ToolStripSeparator7, Me.btn_chiudi})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 9)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1055, 43)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 9
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btn_nuova
        '
        Me.btn_nuova.Image = My.Resources.Resources.AQUA_ICONS_DRIVE_APPLICATION_HD
        Me.btn_nuova.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_nuova.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_nuova.Name = "btn_nuova"
        Me.btn_nuova.Size = New System.Drawing.Size(148, 40)
        Me.btn_nuova.Text = "Nuova registrazione"
        Me.btn_nuova.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.iCandy_Junior_023
        Me.ToolStripButton14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(83, 40)
        Me.ToolStripButton14.Text = "Stampa"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.contabilita
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 40)
        Me.ToolStripButton2.Text = "Totali silos"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Procedimenti
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(76, 40)
        Me.ToolStripButton1.Text = "Export"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = My.Resources.Resources.Gratuito_Patrocinio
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
        'btn_chiudi
        '
        Me.btn_chiudi.Image = My.Resources.Resources.AQUA_ICONS_APPLICATIONS_AOL_INSTANT_M
        Me.btn_chiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_chiudi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(78, 40)
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToOrderColumns = True
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griglia.DefaultCellStyle = DataGridViewCellStyle3
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(12, 172)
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
        Me.griglia.Size = New System.Drawing.Size(1154, 311)
        Me.griglia.TabIndex = 281
        '
        'chk_solorighedainviare
        '
        Me.chk_solorighedainviare.AutoSize = True
        Me.chk_solorighedainviare.Checked = True
        Me.chk_solorighedainviare.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_solorighedainviare.Location = New System.Drawing.Point(142, 136)
        Me.chk_solorighedainviare.Name = "chk_solorighedainviare"
        Me.chk_solorighedainviare.Size = New System.Drawing.Size(122, 17)
        Me.chk_solorighedainviare.TabIndex = 8
        Me.chk_solorighedainviare.Text = "Solo righe da inviare"
        Me.chk_solorighedainviare.UseVisualStyleBackColor = True
        '
        'fornitoredestinatario
        '
        Me.fornitoredestinatario.AllowDrop = True
        Me.fornitoredestinatario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fornitoredestinatario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fornitoredestinatario.Location = New System.Drawing.Point(491, 133)
        Me.fornitoredestinatario.Name = "fornitoredestinatario"
        Me.fornitoredestinatario.Size = New System.Drawing.Size(255, 20)
        Me.fornitoredestinatario.TabIndex = 300
        Me.fornitoredestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(491, 61)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 44)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Aggiorna"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'filtroproduttore
        '
        Me.filtroproduttore.Location = New System.Drawing.Point(403, 133)
        Me.filtroproduttore.Name = "filtroproduttore"
        Me.filtroproduttore.Size = New System.Drawing.Size(82, 20)
        Me.filtroproduttore.TabIndex = 6
        Me.filtroproduttore.Tipo = 0
        '
        'dalprogressivo
        '
        Me.dalprogressivo.Location = New System.Drawing.Point(403, 111)
        Me.dalprogressivo.Name = "dalprogressivo"
        Me.dalprogressivo.Size = New System.Drawing.Size(82, 20)
        Me.dalprogressivo.TabIndex = 5
        Me.dalprogressivo.Tipo = 0
        '
        'filtrorecipiente
        '
        Me.filtrorecipiente.Location = New System.Drawing.Point(403, 85)
        Me.filtrorecipiente.Name = "filtrorecipiente"
        Me.filtrorecipiente.Size = New System.Drawing.Size(82, 20)
        Me.filtrorecipiente.TabIndex = 4
        Me.filtrorecipiente.Tipo = 0
        '
        'filtrocausale
        '
        Me.filtrocausale.Location = New System.Drawing.Point(403, 61)
        Me.filtrocausale.Name = "filtrocausale"
        Me.filtrocausale.Size = New System.Drawing.Size(82, 20)
        Me.filtrocausale.TabIndex = 3
        Me.filtrocausale.Tipo = 0
        '
        'filtrolotto
        '
        Me.filtrolotto.Location = New System.Drawing.Point(142, 108)
        Me.filtrolotto.Name = "filtrolotto"
        Me.filtrolotto.Size = New System.Drawing.Size(117, 20)
        Me.filtrolotto.TabIndex = 2
        Me.filtrolotto.Tipo = 0
        '
        'alladata
        '
        Me.alladata.Location = New System.Drawing.Point(142, 85)
        Me.alladata.Name = "alladata"
        Me.alladata.Size = New System.Drawing.Size(117, 20)
        Me.alladata.TabIndex = 1
        Me.alladata.Tipo = 1
        '
        'dalladata
        '
        Me.dalladata.Location = New System.Drawing.Point(142, 61)
        Me.dalladata.Name = "dalladata"
        Me.dalladata.Size = New System.Drawing.Size(117, 20)
        Me.dalladata.TabIndex = 0
        Me.dalladata.Tipo = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(617, 61)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 44)
        Me.Button2.TabIndex = 301
        Me.Button2.Text = "Registro acquisti biologico A1 C0 C4"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'nomefile
        '
        Me.nomefile.Location = New System.Drawing.Point(564, 111)
        Me.nomefile.Name = "nomefile"
        Me.nomefile.Size = New System.Drawing.Size(106, 20)
        Me.nomefile.TabIndex = 302
        Me.nomefile.Tipo = 0
        '
        'numerorecord
        '
        Me.numerorecord.Location = New System.Drawing.Point(749, 112)
        Me.numerorecord.Name = "numerorecord"
        Me.numerorecord.Size = New System.Drawing.Size(44, 20)
        Me.numerorecord.TabIndex = 304
        Me.numerorecord.Tipo = 0
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(730, 61)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 44)
        Me.Button3.TabIndex = 306
        Me.Button3.Text = "Registro vendite S1"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'rb_tutti
        '
        Me.rb_tutti.AutoSize = True
        Me.rb_tutti.Checked = True
        Me.rb_tutti.Location = New System.Drawing.Point(840, 64)
        Me.rb_tutti.Name = "rb_tutti"
        Me.rb_tutti.Size = New System.Drawing.Size(46, 17)
        Me.rb_tutti.TabIndex = 311
        Me.rb_tutti.TabStop = True
        Me.rb_tutti.Text = "Tutti"
        Me.rb_tutti.UseVisualStyleBackColor = True
        '
        'rb_olive
        '
        Me.rb_olive.AutoSize = True
        Me.rb_olive.Location = New System.Drawing.Point(840, 83)
        Me.rb_olive.Name = "rb_olive"
        Me.rb_olive.Size = New System.Drawing.Size(121, 17)
        Me.rb_olive.TabIndex = 312
        Me.rb_olive.Text = "Solo movimenti olive"
        Me.rb_olive.UseVisualStyleBackColor = True
        '
        'rb_oliosf
        '
        Me.rb_oliosf.AutoSize = True
        Me.rb_oliosf.Location = New System.Drawing.Point(840, 102)
        Me.rb_oliosf.Name = "rb_oliosf"
        Me.rb_oliosf.Size = New System.Drawing.Size(143, 17)
        Me.rb_oliosf.TabIndex = 313
        Me.rb_oliosf.Text = "Solo movimenti olio sfuso"
        Me.rb_oliosf.UseVisualStyleBackColor = True
        '
        'rb_olioconf
        '
        Me.rb_olioconf.AutoSize = True
        Me.rb_olioconf.Location = New System.Drawing.Point(840, 121)
        Me.rb_olioconf.Name = "rb_olioconf"
        Me.rb_olioconf.Size = New System.Drawing.Size(179, 17)
        Me.rb_olioconf.TabIndex = 314
        Me.rb_olioconf.Text = "Solo movimenti olio confezionato"
        Me.rb_olioconf.UseVisualStyleBackColor = True
        '
        'rb_sansa
        '
        Me.rb_sansa.AutoSize = True
        Me.rb_sansa.Location = New System.Drawing.Point(840, 140)
        Me.rb_sansa.Name = "rb_sansa"
        Me.rb_sansa.Size = New System.Drawing.Size(127, 17)
        Me.rb_sansa.TabIndex = 315
        Me.rb_sansa.Text = "Solo movimenti sansa"
        Me.rb_sansa.UseVisualStyleBackColor = True
        '
        'idpartita
        '
        Me.idpartita.Location = New System.Drawing.Point(491, 59)
        Me.idpartita.Name = "idpartita"
        Me.idpartita.Size = New System.Drawing.Size(44, 20)
        Me.idpartita.TabIndex = 316
        Me.idpartita.Tipo = 0
        Me.idpartita.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(133, 40)
        Me.ToolStripButton3.Text = "Movimenti sansa"
        '
        'frmRegistroOlioelenco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(1178, 520)
        Me.Controls.Add(Me.idpartita)
        Me.Controls.Add(Me.rb_sansa)
        Me.Controls.Add(Me.rb_olioconf)
        Me.Controls.Add(Me.rb_oliosf)
        Me.Controls.Add(Me.rb_olive)
        Me.Controls.Add(Me.rb_tutti)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.numerorecord)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Me.nomefile)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fornitoredestinatario)
        Me.Controls.Add(Me.chk_solorighedainviare)
        Me.Controls.Add(Me.filtroproduttore)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Me.dalprogressivo)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.filtrorecipiente)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.filtrocausale)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.filtrolotto)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.alladata)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.dalladata)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.ToolStrip2)
        Me.KeyPreview = True
        Me.Name = "frmRegistroOlioelenco"
        Me.ShowInTaskbar = False
        Me.Text = "Gestione registro olio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_nuova As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents alladata As Oleificio.TestoG
    Friend WithEvents dalladata As Oleificio.TestoG
    Friend WithEvents filtrolotto As Oleificio.TestoG
    Friend WithEvents filtrocausale As Oleificio.TestoG
    Friend WithEvents filtrorecipiente As Oleificio.TestoG
    Friend WithEvents dalprogressivo As Oleificio.TestoG
    Friend WithEvents filtroproduttore As Oleificio.TestoG
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chk_solorighedainviare As System.Windows.Forms.CheckBox
    Friend WithEvents btn_chiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents fornitoredestinatario As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents nomefile As Oleificio.TestoG
    Friend WithEvents numerorecord As Oleificio.TestoG
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents rb_tutti As System.Windows.Forms.RadioButton
    Friend WithEvents rb_olive As System.Windows.Forms.RadioButton
    Friend WithEvents rb_oliosf As System.Windows.Forms.RadioButton
    Friend WithEvents rb_olioconf As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sansa As System.Windows.Forms.RadioButton
    Friend WithEvents idpartita As Oleificio.TestoG
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton

End Class
