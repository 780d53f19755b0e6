Partial Class frmfattura
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim lblCodice As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmfattura))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.nfattura_completo = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.nettodapagare1 = New Oleificio.TestoG
        Me.Button3 = New System.Windows.Forms.Button
        Me.idcliente = New Oleificio.TestoG
        Me.causale_d = New System.Windows.Forms.Label
        Me.idcausale = New Oleificio.TestoG
        Me.agente_d = New System.Windows.Forms.Label
        Me.modpag = New System.Windows.Forms.Label
        Me.idagente = New Oleificio.TestoG
        Me.idpagamento = New Oleificio.TestoG
        Me.annotazioni = New Oleificio.TestoG
        Me.bancaappoggio = New Oleificio.TestoG
        Me.nconferma = New Oleificio.TestoG
        Me.nordine = New Oleificio.TestoG
        Me.datafattura = New Oleificio.TestoG
        Me.dataordine = New Oleificio.TestoG
        Me.idfattura = New Oleificio.TestoG
        Me.Ncopie = New Oleificio.TestoG
        Me.Nfattura = New Oleificio.TestoG
        Me.dizione = New Oleificio.TestoG
        Me.luogodestinazione = New Oleificio.TestoG
        Me.cliente_d = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Arrotlire = New Oleificio.TestoG
        Me.Arrotondamento = New Oleificio.TestoG
        Me.grigliaiva = New System.Windows.Forms.DataGridView
        Me.Codiceiva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Imponibile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Imposta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestoG2 = New Oleificio.TestoG
        Me.nettodapagare = New Oleificio.TestoG
        Me.totalefattura = New Oleificio.TestoG
        Me.spese = New Oleificio.TestoG
        Me.imballo = New Oleificio.TestoG
        Me.trasporto = New Oleificio.TestoG
        Me.totalesconto = New Oleificio.TestoG
        Me.Sconto = New Oleificio.TestoG
        Me.totalemerce = New Oleificio.TestoG
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.notebis = New Oleificio.TestoG
        Me.grigliascadenze = New System.Windows.Forms.DataGridView
        Me.nrata = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Importo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.vettore = New System.Windows.Forms.TextBox
        Me.opt_vettore = New System.Windows.Forms.RadioButton
        Me.opt_destinatario = New System.Windows.Forms.RadioButton
        Me.opt_mittente = New System.Windows.Forms.RadioButton
        Me.oraritiro = New Oleificio.TestoG
        Me.dataritiro = New Oleificio.TestoG
        Me.peso = New Oleificio.TestoG
        Me.aspettoesteriore = New Oleificio.TestoG
        Me.Ncolli = New Oleificio.TestoG
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Prezziivainclusa = New System.Windows.Forms.CheckBox
        Me.Prezziinbolla = New System.Windows.Forms.CheckBox
        Me.stampacodice = New System.Windows.Forms.CheckBox
        Me.memorizza = New System.Windows.Forms.CheckBox
        Me.seguefattura = New System.Windows.Forms.CheckBox
        Me.btn_stampa = New System.Windows.Forms.Button
        Me.btn_salvanonstampa = New System.Windows.Forms.Button
        Me.btn_chiudi = New System.Windows.Forms.Button
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.cmbstampanti = New System.Windows.Forms.ComboBox
        Me.LETTERA = New Oleificio.TestoG
        lblCodice = New System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label
        Label11 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label12 = New System.Windows.Forms.Label
        Label14 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label15 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label13 = New System.Windows.Forms.Label
        Label16 = New System.Windows.Forms.Label
        Label17 = New System.Windows.Forms.Label
        Label18 = New System.Windows.Forms.Label
        Label19 = New System.Windows.Forms.Label
        Label20 = New System.Windows.Forms.Label
        Label21 = New System.Windows.Forms.Label
        Label22 = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label26 = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label28 = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        Label30 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grigliaiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.grigliascadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(6, 15)
        lblCodice.Name = "lblCodice"
        lblCodice.Size = New System.Drawing.Size(129, 20)
        lblCodice.TabIndex = 27
        lblCodice.Text = "Codice cliente"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(6, 129)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(129, 20)
        Label1.TabIndex = 29
        Label1.Text = "Luogo di destinazione"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(508, 17)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(127, 20)
        Label11.TabIndex = 76
        Label11.Text = "Dicitura in documento"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(508, 71)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(127, 20)
        Label2.TabIndex = 78
        Label2.Text = "Numero documento"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(508, 94)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(127, 20)
        Label3.TabIndex = 82
        Label3.Text = "Numero copie"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(6, 238)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(129, 20)
        Label4.TabIndex = 87
        Label4.Text = "Data ordine"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(6, 263)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(129, 20)
        Label6.TabIndex = 89
        Label6.Text = "Num. ordine"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(6, 288)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(129, 20)
        Label7.TabIndex = 91
        Label7.Text = "Num. conferma"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(240, 260)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(129, 20)
        Label9.TabIndex = 95
        Label9.Text = "Mod. di pagamento"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(240, 311)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(129, 20)
        Label10.TabIndex = 93
        Label10.Text = "Banca d'appoggio"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(240, 337)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(129, 20)
        Label12.TabIndex = 93
        Label12.Text = "Annotazioni"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(240, 238)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(129, 20)
        Label14.TabIndex = 85
        Label14.Text = "Cod. agente"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(508, 43)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(129, 20)
        Label5.TabIndex = 87
        Label5.Text = "Data documento"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(240, 288)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(129, 20)
        Label15.TabIndex = 197
        Label15.Text = "Causale trasporto"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(8, 17)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(129, 20)
        Label8.TabIndex = 89
        Label8.Text = "Totale merce"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(8, 41)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(129, 20)
        Label13.TabIndex = 91
        Label13.Text = "Sconto %"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(8, 65)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(129, 20)
        Label16.TabIndex = 93
        Label16.Text = "Totale sconto"
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(8, 90)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(129, 20)
        Label17.TabIndex = 95
        Label17.Text = "Trasporto"
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(8, 116)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(129, 20)
        Label18.TabIndex = 97
        Label18.Text = "Imballo"
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(8, 145)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(129, 20)
        Label19.TabIndex = 99
        Label19.Text = "Spese"
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label20.Location = New System.Drawing.Point(573, 183)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(129, 20)
        Label20.TabIndex = 102
        Label20.Text = "Totale fattura"
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Location = New System.Drawing.Point(573, 212)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(129, 20)
        Label21.TabIndex = 104
        Label21.Text = "Pagamento su fattura"
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label22.Location = New System.Drawing.Point(573, 237)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(89, 20)
        Label22.TabIndex = 106
        Label22.Text = "Arrotondamento"
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Location = New System.Drawing.Point(572, 261)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(90, 35)
        Label23.TabIndex = 102
        Label23.Text = "Netto da pagare"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Location = New System.Drawing.Point(6, 108)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(129, 20)
        Label24.TabIndex = 90
        Label24.Text = "Dati vettore"
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label25.Location = New System.Drawing.Point(311, 68)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(129, 20)
        Label25.TabIndex = 93
        Label25.Text = "N. colli"
        '
        'Label26
        '
        Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label26.Location = New System.Drawing.Point(311, 91)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(129, 20)
        Label26.TabIndex = 93
        Label26.Text = "Peso"
        '
        'Label27
        '
        Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label27.Location = New System.Drawing.Point(311, 45)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(129, 20)
        Label27.TabIndex = 93
        Label27.Text = "Aspetto esteriore delle merci"
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Location = New System.Drawing.Point(311, 152)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(129, 20)
        Label28.TabIndex = 97
        Label28.Text = "Ora ritiro"
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label29.Location = New System.Drawing.Point(311, 127)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(129, 20)
        Label29.TabIndex = 95
        Label29.Text = "Data ritiro"
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label30.Location = New System.Drawing.Point(571, 104)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(268, 20)
        Label30.TabIndex = 95
        Label30.Text = "Scadenze"
        '
        'Label31
        '
        Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label31.Location = New System.Drawing.Point(571, 196)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(90, 35)
        Label31.TabIndex = 201
        Label31.Text = "Netto da pagare"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.TabControl1.Location = New System.Drawing.Point(0, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(853, 416)
        Me.TabControl1.TabIndex = 200
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGray
        Me.TabPage1.Controls.Add(Me.LETTERA)
        Me.TabPage1.Controls.Add(Me.nfattura_completo)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.nettodapagare1)
        Me.TabPage1.Controls.Add(Label31)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.idcliente)
        Me.TabPage1.Controls.Add(Me.causale_d)
        Me.TabPage1.Controls.Add(Me.idcausale)
        Me.TabPage1.Controls.Add(Label15)
        Me.TabPage1.Controls.Add(Me.agente_d)
        Me.TabPage1.Controls.Add(Me.modpag)
        Me.TabPage1.Controls.Add(Me.idagente)
        Me.TabPage1.Controls.Add(Me.idpagamento)
        Me.TabPage1.Controls.Add(Label9)
        Me.TabPage1.Controls.Add(Me.annotazioni)
        Me.TabPage1.Controls.Add(Me.bancaappoggio)
        Me.TabPage1.Controls.Add(Label12)
        Me.TabPage1.Controls.Add(Label10)
        Me.TabPage1.Controls.Add(Me.nconferma)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Me.nordine)
        Me.TabPage1.Controls.Add(Label6)
        Me.TabPage1.Controls.Add(Me.datafattura)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(Me.dataordine)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Me.idfattura)
        Me.TabPage1.Controls.Add(Me.Ncopie)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Me.Nfattura)
        Me.TabPage1.Controls.Add(Label2)
        Me.TabPage1.Controls.Add(Me.dizione)
        Me.TabPage1.Controls.Add(Label11)
        Me.TabPage1.Controls.Add(Me.luogodestinazione)
        Me.TabPage1.Controls.Add(Label1)
        Me.TabPage1.Controls.Add(Me.cliente_d)
        Me.TabPage1.Controls.Add(lblCodice)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(845, 390)
        Me.TabPage1.TabIndex = 100
        Me.TabPage1.Text = "Generale"
        '
        'nfattura_completo
        '
        Me.nfattura_completo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.nfattura_completo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nfattura_completo.Location = New System.Drawing.Point(742, 43)
        Me.nfattura_completo.Name = "nfattura_completo"
        Me.nfattura_completo.Size = New System.Drawing.Size(44, 20)
        Me.nfattura_completo.TabIndex = 205
        Me.nfattura_completo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(737, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 19)
        Me.Button1.TabIndex = 203
        Me.Button1.UseVisualStyleBackColor = True
        '
        'nettodapagare1
        '
        Me.nettodapagare1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nettodapagare1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nettodapagare1.Location = New System.Drawing.Point(667, 196)
        Me.nettodapagare1.Name = "nettodapagare1"
        Me.nettodapagare1.ReadOnly = True
        Me.nettodapagare1.Size = New System.Drawing.Size(132, 35)
        Me.nettodapagare1.TabIndex = 200
        Me.nettodapagare1.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(200, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 199
        Me.Button3.Text = "Anagrafica"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'idcliente
        '
        Me.idcliente.BackColor = System.Drawing.Color.White
        Me.idcliente.Location = New System.Drawing.Point(141, 15)
        Me.idcliente.Name = "idcliente"
        Me.idcliente.Size = New System.Drawing.Size(53, 20)
        Me.idcliente.TabIndex = 0
        Me.idcliente.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'causale_d
        '
        Me.causale_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.causale_d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.causale_d.Location = New System.Drawing.Point(424, 288)
        Me.causale_d.Name = "causale_d"
        Me.causale_d.Size = New System.Drawing.Size(237, 20)
        Me.causale_d.TabIndex = 198
        Me.causale_d.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'idcausale
        '
        Me.idcausale.Location = New System.Drawing.Point(375, 288)
        Me.idcausale.Name = "idcausale"
        Me.idcausale.Size = New System.Drawing.Size(43, 20)
        Me.idcausale.TabIndex = 7
        Me.idcausale.Text = "1"
        Me.idcausale.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'agente_d
        '
        Me.agente_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.agente_d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.agente_d.Location = New System.Drawing.Point(424, 240)
        Me.agente_d.Name = "agente_d"
        Me.agente_d.Size = New System.Drawing.Size(237, 20)
        Me.agente_d.TabIndex = 195
        Me.agente_d.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'modpag
        '
        Me.modpag.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.modpag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.modpag.Location = New System.Drawing.Point(424, 263)
        Me.modpag.Name = "modpag"
        Me.modpag.Size = New System.Drawing.Size(237, 20)
        Me.modpag.TabIndex = 195
        Me.modpag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'idagente
        '
        Me.idagente.Location = New System.Drawing.Point(375, 238)
        Me.idagente.Name = "idagente"
        Me.idagente.Size = New System.Drawing.Size(43, 20)
        Me.idagente.TabIndex = 5
        Me.idagente.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'idpagamento
        '
        Me.idpagamento.Location = New System.Drawing.Point(375, 260)
        Me.idpagamento.Name = "idpagamento"
        Me.idpagamento.Size = New System.Drawing.Size(43, 20)
        Me.idpagamento.TabIndex = 6
        Me.idpagamento.Text = "1"
        Me.idpagamento.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'annotazioni
        '
        Me.annotazioni.Location = New System.Drawing.Point(375, 337)
        Me.annotazioni.Name = "annotazioni"
        Me.annotazioni.Size = New System.Drawing.Size(286, 20)
        Me.annotazioni.TabIndex = 9
        Me.annotazioni.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'bancaappoggio
        '
        Me.bancaappoggio.Location = New System.Drawing.Point(375, 311)
        Me.bancaappoggio.Name = "bancaappoggio"
        Me.bancaappoggio.Size = New System.Drawing.Size(424, 20)
        Me.bancaappoggio.TabIndex = 8
        Me.bancaappoggio.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'nconferma
        '
        Me.nconferma.Location = New System.Drawing.Point(141, 288)
        Me.nconferma.Name = "nconferma"
        Me.nconferma.Size = New System.Drawing.Size(93, 20)
        Me.nconferma.TabIndex = 4
        Me.nconferma.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'nordine
        '
        Me.nordine.Location = New System.Drawing.Point(141, 263)
        Me.nordine.Name = "nordine"
        Me.nordine.Size = New System.Drawing.Size(93, 20)
        Me.nordine.TabIndex = 3
        Me.nordine.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'datafattura
        '
        Me.datafattura.Location = New System.Drawing.Point(643, 43)
        Me.datafattura.Name = "datafattura"
        Me.datafattura.Size = New System.Drawing.Size(93, 20)
        Me.datafattura.TabIndex = 11
        Me.datafattura.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'dataordine
        '
        Me.dataordine.Location = New System.Drawing.Point(141, 238)
        Me.dataordine.Name = "dataordine"
        Me.dataordine.Size = New System.Drawing.Size(93, 20)
        Me.dataordine.TabIndex = 2
        Me.dataordine.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'idfattura
        '
        Me.idfattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.idfattura.Location = New System.Drawing.Point(439, 15)
        Me.idfattura.Name = "idfattura"
        Me.idfattura.Size = New System.Drawing.Size(59, 20)
        Me.idfattura.TabIndex = 83
        Me.idfattura.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'Ncopie
        '
        Me.Ncopie.Location = New System.Drawing.Point(641, 94)
        Me.Ncopie.Name = "Ncopie"
        Me.Ncopie.Size = New System.Drawing.Size(48, 20)
        Me.Ncopie.TabIndex = 13
        Me.Ncopie.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'Nfattura
        '
        Me.Nfattura.Location = New System.Drawing.Point(641, 71)
        Me.Nfattura.Name = "Nfattura"
        Me.Nfattura.Size = New System.Drawing.Size(48, 20)
        Me.Nfattura.TabIndex = 12
        Me.Nfattura.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'dizione
        '
        Me.dizione.Location = New System.Drawing.Point(641, 17)
        Me.dizione.Name = "dizione"
        Me.dizione.Size = New System.Drawing.Size(109, 20)
        Me.dizione.TabIndex = 10
        Me.dizione.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'luogodestinazione
        '
        Me.luogodestinazione.Location = New System.Drawing.Point(141, 127)
        Me.luogodestinazione.Multiline = True
        Me.luogodestinazione.Name = "luogodestinazione"
        Me.luogodestinazione.Size = New System.Drawing.Size(357, 94)
        Me.luogodestinazione.TabIndex = 1
        Me.luogodestinazione.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'cliente_d
        '
        Me.cliente_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cliente_d.Location = New System.Drawing.Point(141, 41)
        Me.cliente_d.Multiline = True
        Me.cliente_d.Name = "cliente_d"
        Me.cliente_d.Size = New System.Drawing.Size(357, 80)
        Me.cliente_d.TabIndex = 28
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightGray
        Me.TabPage2.Controls.Add(Me.Arrotlire)
        Me.TabPage2.Controls.Add(Me.Arrotondamento)
        Me.TabPage2.Controls.Add(Label22)
        Me.TabPage2.Controls.Add(Label21)
        Me.TabPage2.Controls.Add(Label23)
        Me.TabPage2.Controls.Add(Label20)
        Me.TabPage2.Controls.Add(Me.grigliaiva)
        Me.TabPage2.Controls.Add(Label19)
        Me.TabPage2.Controls.Add(Label18)
        Me.TabPage2.Controls.Add(Label17)
        Me.TabPage2.Controls.Add(Label16)
        Me.TabPage2.Controls.Add(Label13)
        Me.TabPage2.Controls.Add(Label8)
        Me.TabPage2.Controls.Add(Me.TestoG2)
        Me.TabPage2.Controls.Add(Me.nettodapagare)
        Me.TabPage2.Controls.Add(Me.totalefattura)
        Me.TabPage2.Controls.Add(Me.spese)
        Me.TabPage2.Controls.Add(Me.imballo)
        Me.TabPage2.Controls.Add(Me.trasporto)
        Me.TabPage2.Controls.Add(Me.totalesconto)
        Me.TabPage2.Controls.Add(Me.Sconto)
        Me.TabPage2.Controls.Add(Me.totalemerce)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(845, 390)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Fiscale"
        '
        'Arrotlire
        '
        Me.Arrotlire.Location = New System.Drawing.Point(668, 237)
        Me.Arrotlire.Name = "Arrotlire"
        Me.Arrotlire.Size = New System.Drawing.Size(35, 20)
        Me.Arrotlire.TabIndex = 105
        Me.Arrotlire.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Arrotondamento
        '
        Me.Arrotondamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Arrotondamento.Location = New System.Drawing.Point(708, 235)
        Me.Arrotondamento.Name = "Arrotondamento"
        Me.Arrotondamento.ReadOnly = True
        Me.Arrotondamento.Size = New System.Drawing.Size(93, 20)
        Me.Arrotondamento.TabIndex = 105
        Me.Arrotondamento.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'grigliaiva
        '
        Me.grigliaiva.AllowUserToAddRows = False
        Me.grigliaiva.AllowUserToDeleteRows = False
        Me.grigliaiva.AllowUserToOrderColumns = True
        Me.grigliaiva.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliaiva.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grigliaiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grigliaiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codiceiva, Me.Imponibile, Me.Aliquota, Me.Imposta, Me.Descrizione})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grigliaiva.DefaultCellStyle = DataGridViewCellStyle2
        Me.grigliaiva.Location = New System.Drawing.Point(284, 17)
        Me.grigliaiva.Name = "grigliaiva"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliaiva.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grigliaiva.RowHeadersVisible = False
        Me.grigliaiva.Size = New System.Drawing.Size(516, 150)
        Me.grigliaiva.TabIndex = 100
        '
        'Codiceiva
        '
        Me.Codiceiva.HeaderText = "Codice iva"
        Me.Codiceiva.Name = "Codiceiva"
        Me.Codiceiva.ReadOnly = True
        Me.Codiceiva.Width = 50
        '
        'Imponibile
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Imponibile.DefaultCellStyle = DataGridViewCellStyle4
        Me.Imponibile.HeaderText = "Imponibile"
        Me.Imponibile.Name = "Imponibile"
        '
        'Aliquota
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Aliquota.DefaultCellStyle = DataGridViewCellStyle5
        Me.Aliquota.HeaderText = "Aliquota"
        Me.Aliquota.Name = "Aliquota"
        Me.Aliquota.ReadOnly = True
        Me.Aliquota.Width = 50
        '
        'Imposta
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Imposta.DefaultCellStyle = DataGridViewCellStyle6
        Me.Imposta.HeaderText = "Imposta"
        Me.Imposta.Name = "Imposta"
        '
        'Descrizione
        '
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 200
        '
        'TestoG2
        '
        Me.TestoG2.Location = New System.Drawing.Point(708, 212)
        Me.TestoG2.Name = "TestoG2"
        Me.TestoG2.Size = New System.Drawing.Size(93, 20)
        Me.TestoG2.TabIndex = 103
        Me.TestoG2.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'nettodapagare
        '
        Me.nettodapagare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nettodapagare.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nettodapagare.Location = New System.Drawing.Point(668, 261)
        Me.nettodapagare.Name = "nettodapagare"
        Me.nettodapagare.ReadOnly = True
        Me.nettodapagare.Size = New System.Drawing.Size(132, 35)
        Me.nettodapagare.TabIndex = 101
        Me.nettodapagare.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'totalefattura
        '
        Me.totalefattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.totalefattura.Location = New System.Drawing.Point(708, 183)
        Me.totalefattura.Name = "totalefattura"
        Me.totalefattura.ReadOnly = True
        Me.totalefattura.Size = New System.Drawing.Size(93, 20)
        Me.totalefattura.TabIndex = 101
        Me.totalefattura.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'spese
        '
        Me.spese.Location = New System.Drawing.Point(143, 145)
        Me.spese.Name = "spese"
        Me.spese.Size = New System.Drawing.Size(93, 20)
        Me.spese.TabIndex = 98
        Me.spese.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'imballo
        '
        Me.imballo.Location = New System.Drawing.Point(143, 116)
        Me.imballo.Name = "imballo"
        Me.imballo.Size = New System.Drawing.Size(93, 20)
        Me.imballo.TabIndex = 96
        Me.imballo.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'trasporto
        '
        Me.trasporto.Location = New System.Drawing.Point(143, 90)
        Me.trasporto.Name = "trasporto"
        Me.trasporto.Size = New System.Drawing.Size(93, 20)
        Me.trasporto.TabIndex = 94
        Me.trasporto.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'totalesconto
        '
        Me.totalesconto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.totalesconto.Location = New System.Drawing.Point(143, 65)
        Me.totalesconto.Name = "totalesconto"
        Me.totalesconto.ReadOnly = True
        Me.totalesconto.Size = New System.Drawing.Size(93, 20)
        Me.totalesconto.TabIndex = 92
        Me.totalesconto.Text = "0,00"
        Me.totalesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.totalesconto.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Sconto
        '
        Me.Sconto.BackColor = System.Drawing.Color.White
        Me.Sconto.Location = New System.Drawing.Point(143, 41)
        Me.Sconto.Name = "Sconto"
        Me.Sconto.Size = New System.Drawing.Size(53, 20)
        Me.Sconto.TabIndex = 90
        Me.Sconto.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'totalemerce
        '
        Me.totalemerce.BackColor = System.Drawing.Color.White
        Me.totalemerce.Location = New System.Drawing.Point(143, 17)
        Me.totalemerce.Name = "totalemerce"
        Me.totalemerce.ReadOnly = True
        Me.totalemerce.Size = New System.Drawing.Size(93, 20)
        Me.totalemerce.TabIndex = 88
        Me.totalemerce.Text = "0,00"
        Me.totalemerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.totalemerce.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightGray
        Me.TabPage3.Controls.Add(Me.notebis)
        Me.TabPage3.Controls.Add(Me.grigliascadenze)
        Me.TabPage3.Controls.Add(Label28)
        Me.TabPage3.Controls.Add(Label30)
        Me.TabPage3.Controls.Add(Label29)
        Me.TabPage3.Controls.Add(Label26)
        Me.TabPage3.Controls.Add(Label27)
        Me.TabPage3.Controls.Add(Label25)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.oraritiro)
        Me.TabPage3.Controls.Add(Me.dataritiro)
        Me.TabPage3.Controls.Add(Me.peso)
        Me.TabPage3.Controls.Add(Me.aspettoesteriore)
        Me.TabPage3.Controls.Add(Me.Ncolli)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(845, 390)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dati trasporto"
        '
        'notebis
        '
        Me.notebis.Location = New System.Drawing.Point(8, 260)
        Me.notebis.Multiline = True
        Me.notebis.Name = "notebis"
        Me.notebis.Size = New System.Drawing.Size(357, 94)
        Me.notebis.TabIndex = 102
        Me.notebis.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'grigliascadenze
        '
        Me.grigliascadenze.AllowUserToAddRows = False
        Me.grigliascadenze.AllowUserToDeleteRows = False
        Me.grigliascadenze.AllowUserToOrderColumns = True
        Me.grigliascadenze.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliascadenze.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grigliascadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grigliascadenze.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nrata, Me.Scadenza, Me.Importo})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grigliascadenze.DefaultCellStyle = DataGridViewCellStyle8
        Me.grigliascadenze.Location = New System.Drawing.Point(571, 127)
        Me.grigliascadenze.Name = "grigliascadenze"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grigliascadenze.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grigliascadenze.RowHeadersVisible = False
        Me.grigliascadenze.Size = New System.Drawing.Size(268, 150)
        Me.grigliascadenze.TabIndex = 101
        '
        'nrata
        '
        Me.nrata.HeaderText = "N. rata"
        Me.nrata.Name = "nrata"
        Me.nrata.ReadOnly = True
        Me.nrata.Width = 50
        '
        'Scadenza
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Scadenza.DefaultCellStyle = DataGridViewCellStyle10
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        '
        'Importo
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Importo.DefaultCellStyle = DataGridViewCellStyle11
        Me.Importo.HeaderText = "Importo"
        Me.Importo.Name = "Importo"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.vettore)
        Me.GroupBox1.Controls.Add(Label24)
        Me.GroupBox1.Controls.Add(Me.opt_vettore)
        Me.GroupBox1.Controls.Add(Me.opt_destinatario)
        Me.GroupBox1.Controls.Add(Me.opt_mittente)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(297, 217)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trasporto a cura del"
        '
        'vettore
        '
        Me.vettore.Location = New System.Drawing.Point(6, 133)
        Me.vettore.Multiline = True
        Me.vettore.Name = "vettore"
        Me.vettore.Size = New System.Drawing.Size(275, 66)
        Me.vettore.TabIndex = 103
        '
        'opt_vettore
        '
        Me.opt_vettore.AutoSize = True
        Me.opt_vettore.Location = New System.Drawing.Point(6, 75)
        Me.opt_vettore.Name = "opt_vettore"
        Me.opt_vettore.Size = New System.Drawing.Size(59, 17)
        Me.opt_vettore.TabIndex = 1
        Me.opt_vettore.Text = "Vettore"
        Me.opt_vettore.UseVisualStyleBackColor = True
        '
        'opt_destinatario
        '
        Me.opt_destinatario.AutoSize = True
        Me.opt_destinatario.Checked = True
        Me.opt_destinatario.Location = New System.Drawing.Point(6, 52)
        Me.opt_destinatario.Name = "opt_destinatario"
        Me.opt_destinatario.Size = New System.Drawing.Size(81, 17)
        Me.opt_destinatario.TabIndex = 1
        Me.opt_destinatario.TabStop = True
        Me.opt_destinatario.Text = "Destinatario"
        Me.opt_destinatario.UseVisualStyleBackColor = True
        '
        'opt_mittente
        '
        Me.opt_mittente.AutoSize = True
        Me.opt_mittente.Location = New System.Drawing.Point(6, 29)
        Me.opt_mittente.Name = "opt_mittente"
        Me.opt_mittente.Size = New System.Drawing.Size(63, 17)
        Me.opt_mittente.TabIndex = 1
        Me.opt_mittente.Text = "Mittente"
        Me.opt_mittente.UseVisualStyleBackColor = True
        '
        'oraritiro
        '
        Me.oraritiro.Location = New System.Drawing.Point(446, 152)
        Me.oraritiro.Name = "oraritiro"
        Me.oraritiro.Size = New System.Drawing.Size(93, 20)
        Me.oraritiro.TabIndex = 96
        Me.oraritiro.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'dataritiro
        '
        Me.dataritiro.Location = New System.Drawing.Point(446, 127)
        Me.dataritiro.Name = "dataritiro"
        Me.dataritiro.Size = New System.Drawing.Size(93, 20)
        Me.dataritiro.TabIndex = 94
        Me.dataritiro.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'peso
        '
        Me.peso.BackColor = System.Drawing.Color.White
        Me.peso.Location = New System.Drawing.Point(446, 91)
        Me.peso.Name = "peso"
        Me.peso.Size = New System.Drawing.Size(53, 20)
        Me.peso.TabIndex = 93
        Me.peso.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'aspettoesteriore
        '
        Me.aspettoesteriore.BackColor = System.Drawing.Color.White
        Me.aspettoesteriore.Location = New System.Drawing.Point(446, 45)
        Me.aspettoesteriore.Name = "aspettoesteriore"
        Me.aspettoesteriore.Size = New System.Drawing.Size(340, 20)
        Me.aspettoesteriore.TabIndex = 92
        Me.aspettoesteriore.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'Ncolli
        '
        Me.Ncolli.BackColor = System.Drawing.Color.White
        Me.Ncolli.Location = New System.Drawing.Point(446, 68)
        Me.Ncolli.Name = "Ncolli"
        Me.Ncolli.Size = New System.Drawing.Size(53, 20)
        Me.Ncolli.TabIndex = 92
        Me.Ncolli.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightGray
        Me.TabPage4.Controls.Add(Me.Prezziivainclusa)
        Me.TabPage4.Controls.Add(Me.Prezziinbolla)
        Me.TabPage4.Controls.Add(Me.stampacodice)
        Me.TabPage4.Controls.Add(Me.memorizza)
        Me.TabPage4.Controls.Add(Me.seguefattura)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(845, 390)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Parametri"
        '
        'Prezziivainclusa
        '
        Me.Prezziivainclusa.AutoSize = True
        Me.Prezziivainclusa.Checked = True
        Me.Prezziivainclusa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Prezziivainclusa.Location = New System.Drawing.Point(14, 170)
        Me.Prezziivainclusa.Name = "Prezziivainclusa"
        Me.Prezziivainclusa.Size = New System.Drawing.Size(107, 17)
        Me.Prezziivainclusa.TabIndex = 100
        Me.Prezziivainclusa.Text = "Prezzi iva inclusa"
        Me.Prezziivainclusa.UseVisualStyleBackColor = True
        '
        'Prezziinbolla
        '
        Me.Prezziinbolla.AutoSize = True
        Me.Prezziinbolla.Location = New System.Drawing.Point(14, 147)
        Me.Prezziinbolla.Name = "Prezziinbolla"
        Me.Prezziinbolla.Size = New System.Drawing.Size(90, 17)
        Me.Prezziinbolla.TabIndex = 100
        Me.Prezziinbolla.Text = "Prezzi in bolla"
        Me.Prezziinbolla.UseVisualStyleBackColor = True
        '
        'stampacodice
        '
        Me.stampacodice.AutoSize = True
        Me.stampacodice.Checked = True
        Me.stampacodice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.stampacodice.Location = New System.Drawing.Point(14, 101)
        Me.stampacodice.Name = "stampacodice"
        Me.stampacodice.Size = New System.Drawing.Size(134, 17)
        Me.stampacodice.TabIndex = 100
        Me.stampacodice.Text = "Stampa codice articolo"
        Me.stampacodice.UseVisualStyleBackColor = True
        '
        'memorizza
        '
        Me.memorizza.AutoSize = True
        Me.memorizza.Checked = True
        Me.memorizza.CheckState = System.Windows.Forms.CheckState.Checked
        Me.memorizza.Location = New System.Drawing.Point(14, 78)
        Me.memorizza.Name = "memorizza"
        Me.memorizza.Size = New System.Drawing.Size(130, 17)
        Me.memorizza.TabIndex = 100
        Me.memorizza.Text = "Memorizza in partitario"
        Me.memorizza.UseVisualStyleBackColor = True
        '
        'seguefattura
        '
        Me.seguefattura.AutoSize = True
        Me.seguefattura.Checked = True
        Me.seguefattura.CheckState = System.Windows.Forms.CheckState.Checked
        Me.seguefattura.Location = New System.Drawing.Point(14, 32)
        Me.seguefattura.Name = "seguefattura"
        Me.seguefattura.Size = New System.Drawing.Size(90, 17)
        Me.seguefattura.TabIndex = 100
        Me.seguefattura.Text = "Segue fattura"
        Me.seguefattura.UseVisualStyleBackColor = True
        '
        'btn_stampa
        '
        Me.btn_stampa.Location = New System.Drawing.Point(0, 424)
        Me.btn_stampa.Name = "btn_stampa"
        Me.btn_stampa.Size = New System.Drawing.Size(99, 39)
        Me.btn_stampa.TabIndex = 100
        Me.btn_stampa.Text = "Stampa documento"
        Me.btn_stampa.UseVisualStyleBackColor = True
        '
        'btn_salvanonstampa
        '
        Me.btn_salvanonstampa.Location = New System.Drawing.Point(105, 424)
        Me.btn_salvanonstampa.Name = "btn_salvanonstampa"
        Me.btn_salvanonstampa.Size = New System.Drawing.Size(99, 39)
        Me.btn_salvanonstampa.TabIndex = 101
        Me.btn_salvanonstampa.Text = "Salva documento"
        Me.btn_salvanonstampa.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_chiudi.Location = New System.Drawing.Point(210, 424)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(99, 39)
        Me.btn_chiudi.TabIndex = 102
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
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
        'cmbstampanti
        '
        Me.cmbstampanti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstampanti.FormattingEnabled = True
        Me.cmbstampanti.Location = New System.Drawing.Point(315, 431)
        Me.cmbstampanti.Name = "cmbstampanti"
        Me.cmbstampanti.Size = New System.Drawing.Size(336, 21)
        Me.cmbstampanti.TabIndex = 203
        '
        'LETTERA
        '
        Me.LETTERA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LETTERA.Location = New System.Drawing.Point(695, 70)
        Me.LETTERA.Name = "LETTERA"
        Me.LETTERA.ReadOnly = True
        Me.LETTERA.Size = New System.Drawing.Size(41, 20)
        Me.LETTERA.TabIndex = 206
        Me.LETTERA.Tipo = Oleificio.TestoG.TipoCampo.SoloTesto
        '
        'frmfattura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_chiudi
        Me.ClientSize = New System.Drawing.Size(858, 494)
        Me.Controls.Add(Me.cmbstampanti)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.btn_salvanonstampa)
        Me.Controls.Add(Me.btn_stampa)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmfattura"
        Me.ShowInTaskbar = False
        Me.Text = "Emissione documento"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grigliaiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grigliascadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
