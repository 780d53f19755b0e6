<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegistroolioSilos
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
    'Può essere modificata utilizzando Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Label1 As System.Windows.Forms.Label
        Dim lblCodice As System.Windows.Forms.Label
        Dim rereer As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRegistroolioSilos))
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.A = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_salva = New System.Windows.Forms.Button()
        Me.frm_elimina = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.flagaffitto = New System.Windows.Forms.CheckBox()
        Me.flagestrattoafreddo = New System.Windows.Forms.CheckBox()
        Me.flagprimaspremituraafreddo = New System.Windows.Forms.CheckBox()
        Me.FlagConvenzionale = New System.Windows.Forms.RadioButton()
        Me.flagbiologico = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Datagiacenzainiziale = New Oleificio.TestoG()
        Me.origineolive = New Oleificio.TestoG()
        Me.codicecategoriaOlio = New Oleificio.TestoG()
        Me.giacenzainiziale = New Oleificio.TestoG()
        Me.datafinecontratto = New Oleificio.TestoG()
        Me.codicefiscalelocatore = New Oleificio.TestoG()
        Me.Provincia = New Oleificio.TestoG()
        Me.Codice = New Oleificio.TestoG()
        Me.Filtro = New Oleificio.TestoG()
        Me.Città = New Oleificio.TestoG()
        Me.Indirizzo = New Oleificio.TestoG()
        Me.Capacità = New Oleificio.TestoG()
        Me.contoterzi = New System.Windows.Forms.CheckBox()
        Me.d_origineolive = New System.Windows.Forms.Label()
        Me.flaginconversione = New System.Windows.Forms.RadioButton()
        Label1 = New System.Windows.Forms.Label()
        lblCodice = New System.Windows.Forms.Label()
        rereer = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(122, 67)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(127, 20)
        Label1.TabIndex = 18
        Label1.Text = "Indirizzo"
        '
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(122, 19)
        lblCodice.Name = "lblCodice"
        lblCodice.Size = New System.Drawing.Size(127, 20)
        lblCodice.TabIndex = 17
        lblCodice.Text = "Codice"
        '
        'rereer
        '
        rereer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        rereer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        rereer.Location = New System.Drawing.Point(122, 90)
        rereer.Name = "rereer"
        rereer.Size = New System.Drawing.Size(127, 20)
        rereer.TabIndex = 27
        rereer.Text = "Città"
        '
        'Label8
        '
        Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(6, 481)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(127, 20)
        Label8.TabIndex = 46
        Label8.Text = "Filtri"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(439, 92)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(49, 20)
        Label2.TabIndex = 61
        Label2.Text = "Prov."
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(122, 111)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(127, 20)
        Label3.TabIndex = 64
        Label3.Text = "Codice fiscale locatore"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(439, 113)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(127, 20)
        Label4.TabIndex = 66
        Label4.Text = "Data fine contratto"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(121, 137)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(127, 20)
        Label6.TabIndex = 68
        Label6.Text = "Giacenza iniziale"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(122, 162)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(127, 20)
        Label7.TabIndex = 70
        Label7.Text = "Categoria olio"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(361, 245)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(127, 20)
        Label9.TabIndex = 72
        Label9.Text = "Origine olive (1/12)"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(122, 186)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(127, 20)
        Label11.TabIndex = 75
        Label11.Text = "Flag affitto"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(288, 189)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(127, 20)
        Label12.TabIndex = 77
        Label12.Text = "Flag estratto a freddo"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(474, 191)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(192, 20)
        Label13.TabIndex = 79
        Label13.Text = "Flag prima spremitura a freddo"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(439, 139)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(127, 20)
        Label16.TabIndex = 86
        Label16.Text = "Data giacenza iniziale"
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToOrderColumns = True
        Me.Griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.Griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Griglia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.A, Me.B})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle3
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.Location = New System.Drawing.Point(6, 285)
        Me.Griglia.Name = "Griglia"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(984, 179)
        Me.Griglia.TabIndex = 23
        '
        'A
        '
        Me.A.HeaderText = "A"
        Me.A.Name = "A"
        Me.A.ReadOnly = True
        '
        'B
        '
        Me.B.HeaderText = "B"
        Me.B.Name = "B"
        Me.B.ReadOnly = True
        '
        'Id
        '
        Me.Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Id.Location = New System.Drawing.Point(341, 21)
        Me.Id.Name = "Id"
        Me.Id.Size = New System.Drawing.Size(65, 20)
        Me.Id.TabIndex = 25
        Me.Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(122, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 20)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Capacità"
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(6, 12)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(110, 36)
        Me.btn_salva.TabIndex = 7
        Me.btn_salva.Text = "Salva"
        Me.btn_salva.UseVisualStyleBackColor = True
        '
        'frm_elimina
        '
        Me.frm_elimina.Location = New System.Drawing.Point(6, 53)
        Me.frm_elimina.Name = "frm_elimina"
        Me.frm_elimina.Size = New System.Drawing.Size(110, 36)
        Me.frm_elimina.TabIndex = 57
        Me.frm_elimina.Text = "Elimina"
        Me.frm_elimina.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 139)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 60
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'flagaffitto
        '
        Me.flagaffitto.AutoSize = True
        Me.flagaffitto.Location = New System.Drawing.Point(254, 189)
        Me.flagaffitto.Name = "flagaffitto"
        Me.flagaffitto.Size = New System.Drawing.Size(15, 14)
        Me.flagaffitto.TabIndex = 76
        Me.flagaffitto.UseVisualStyleBackColor = True
        '
        'flagestrattoafreddo
        '
        Me.flagestrattoafreddo.AutoSize = True
        Me.flagestrattoafreddo.Location = New System.Drawing.Point(420, 192)
        Me.flagestrattoafreddo.Name = "flagestrattoafreddo"
        Me.flagestrattoafreddo.Size = New System.Drawing.Size(15, 14)
        Me.flagestrattoafreddo.TabIndex = 78
        Me.flagestrattoafreddo.UseVisualStyleBackColor = True
        '
        'flagprimaspremituraafreddo
        '
        Me.flagprimaspremituraafreddo.AutoSize = True
        Me.flagprimaspremituraafreddo.Location = New System.Drawing.Point(672, 197)
        Me.flagprimaspremituraafreddo.Name = "flagprimaspremituraafreddo"
        Me.flagprimaspremituraafreddo.Size = New System.Drawing.Size(15, 14)
        Me.flagprimaspremituraafreddo.TabIndex = 80
        Me.flagprimaspremituraafreddo.UseVisualStyleBackColor = True
        '
        'FlagConvenzionale
        '
        Me.FlagConvenzionale.AutoSize = True
        Me.FlagConvenzionale.Checked = True
        Me.FlagConvenzionale.Location = New System.Drawing.Point(203, 212)
        Me.FlagConvenzionale.Name = "FlagConvenzionale"
        Me.FlagConvenzionale.Size = New System.Drawing.Size(95, 17)
        Me.FlagConvenzionale.TabIndex = 91
        Me.FlagConvenzionale.TabStop = True
        Me.FlagConvenzionale.Text = "Convenzionale"
        Me.FlagConvenzionale.UseVisualStyleBackColor = True
        '
        'flagbiologico
        '
        Me.flagbiologico.AutoSize = True
        Me.flagbiologico.Location = New System.Drawing.Point(203, 227)
        Me.flagbiologico.Name = "flagbiologico"
        Me.flagbiologico.Size = New System.Drawing.Size(68, 17)
        Me.flagbiologico.TabIndex = 92
        Me.flagbiologico.Text = "Biologico"
        Me.flagbiologico.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 36)
        Me.Button1.TabIndex = 95
        Me.Button1.Text = "Stampa etichette"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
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
        'Datagiacenzainiziale
        '
        Me.Datagiacenzainiziale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Datagiacenzainiziale.Location = New System.Drawing.Point(572, 139)
        Me.Datagiacenzainiziale.Name = "Datagiacenzainiziale"
        Me.Datagiacenzainiziale.Size = New System.Drawing.Size(107, 20)
        Me.Datagiacenzainiziale.TabIndex = 85
        Me.Datagiacenzainiziale.Tipo = 1
        '
        'origineolive
        '
        Me.origineolive.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.origineolive.Location = New System.Drawing.Point(494, 245)
        Me.origineolive.Name = "origineolive"
        Me.origineolive.Size = New System.Drawing.Size(34, 20)
        Me.origineolive.TabIndex = 71
        Me.origineolive.Text = "1"
        Me.origineolive.Tipo = 0
        '
        'codicecategoriaOlio
        '
        Me.codicecategoriaOlio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicecategoriaOlio.Location = New System.Drawing.Point(255, 162)
        Me.codicecategoriaOlio.Name = "codicecategoriaOlio"
        Me.codicecategoriaOlio.Size = New System.Drawing.Size(80, 20)
        Me.codicecategoriaOlio.TabIndex = 69
        Me.codicecategoriaOlio.Tipo = 0
        '
        'giacenzainiziale
        '
        Me.giacenzainiziale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.giacenzainiziale.Location = New System.Drawing.Point(254, 137)
        Me.giacenzainiziale.Name = "giacenzainiziale"
        Me.giacenzainiziale.Size = New System.Drawing.Size(107, 20)
        Me.giacenzainiziale.TabIndex = 67
        Me.giacenzainiziale.Tipo = 0
        '
        'datafinecontratto
        '
        Me.datafinecontratto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.datafinecontratto.Location = New System.Drawing.Point(572, 113)
        Me.datafinecontratto.Name = "datafinecontratto"
        Me.datafinecontratto.Size = New System.Drawing.Size(107, 20)
        Me.datafinecontratto.TabIndex = 65
        Me.datafinecontratto.Tipo = 1
        '
        'codicefiscalelocatore
        '
        Me.codicefiscalelocatore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicefiscalelocatore.Location = New System.Drawing.Point(255, 111)
        Me.codicefiscalelocatore.Name = "codicefiscalelocatore"
        Me.codicefiscalelocatore.Size = New System.Drawing.Size(178, 20)
        Me.codicefiscalelocatore.TabIndex = 63
        Me.codicefiscalelocatore.Tipo = 0
        '
        'Provincia
        '
        Me.Provincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Provincia.Location = New System.Drawing.Point(494, 92)
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(49, 20)
        Me.Provincia.TabIndex = 62
        Me.Provincia.Tipo = 0
        '
        'Codice
        '
        Me.Codice.Location = New System.Drawing.Point(255, 19)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(80, 20)
        Me.Codice.TabIndex = 0
        Me.Codice.Tipo = 0
        '
        'Filtro
        '
        Me.Filtro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Filtro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Filtro.Location = New System.Drawing.Point(139, 481)
        Me.Filtro.Name = "Filtro"
        Me.Filtro.Size = New System.Drawing.Size(159, 20)
        Me.Filtro.TabIndex = 51
        Me.Filtro.Tipo = 1
        '
        'Città
        '
        Me.Città.Location = New System.Drawing.Point(255, 90)
        Me.Città.Name = "Città"
        Me.Città.Size = New System.Drawing.Size(178, 20)
        Me.Città.TabIndex = 3
        Me.Città.Tipo = 0
        '
        'Indirizzo
        '
        Me.Indirizzo.Location = New System.Drawing.Point(255, 66)
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(289, 20)
        Me.Indirizzo.TabIndex = 2
        Me.Indirizzo.Tipo = 0
        '
        'Capacità
        '
        Me.Capacità.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Capacità.Location = New System.Drawing.Point(255, 42)
        Me.Capacità.Name = "Capacità"
        Me.Capacità.Size = New System.Drawing.Size(80, 20)
        Me.Capacità.TabIndex = 1
        Me.Capacità.Tipo = 0
        '
        'contoterzi
        '
        Me.contoterzi.AutoSize = True
        Me.contoterzi.Location = New System.Drawing.Point(474, 223)
        Me.contoterzi.Name = "contoterzi"
        Me.contoterzi.Size = New System.Drawing.Size(76, 17)
        Me.contoterzi.TabIndex = 97
        Me.contoterzi.Text = "Conto terzi"
        Me.contoterzi.UseVisualStyleBackColor = True
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(534, 245)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolive.TabIndex = 294
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flaginconversione
        '
        Me.flaginconversione.AutoSize = True
        Me.flaginconversione.Location = New System.Drawing.Point(203, 244)
        Me.flaginconversione.Name = "flaginconversione"
        Me.flaginconversione.Size = New System.Drawing.Size(95, 17)
        Me.flaginconversione.TabIndex = 295
        Me.flaginconversione.Text = "In conversione"
        Me.flaginconversione.UseVisualStyleBackColor = True
        '
        'FrmRegistroolioSilos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(992, 500)
        Me.Controls.Add(Me.flaginconversione)
        Me.Controls.Add(Me.d_origineolive)
        Me.Controls.Add(Me.contoterzi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.flagbiologico)
        Me.Controls.Add(Me.FlagConvenzionale)
        Me.Controls.Add(Me.Datagiacenzainiziale)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Me.flagprimaspremituraafreddo)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.flagestrattoafreddo)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.flagaffitto)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.origineolive)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.codicecategoriaOlio)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.giacenzainiziale)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.datafinecontratto)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.codicefiscalelocatore)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Provincia)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.Codice)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.frm_elimina)
        Me.Controls.Add(Me.btn_salva)
        Me.Controls.Add(Me.Filtro)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.Città)
        Me.Controls.Add(Me.Indirizzo)
        Me.Controls.Add(Me.Capacità)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(rereer)
        Me.Controls.Add(Me.Id)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblCodice)
        Me.KeyPreview = True
        Me.Name = "FrmRegistroolioSilos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro olio codici operazioni"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Id As System.Windows.Forms.TextBox
    Friend WithEvents A As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents B As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Capacità As Oleificio.TestoG
    Friend WithEvents Indirizzo As Oleificio.TestoG
    Friend WithEvents Città As Oleificio.TestoG
    Friend WithEvents Filtro As Oleificio.TestoG
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents frm_elimina As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Codice As Oleificio.TestoG
    Friend WithEvents Provincia As Oleificio.TestoG
    Friend WithEvents codicefiscalelocatore As Oleificio.TestoG
    Friend WithEvents datafinecontratto As Oleificio.TestoG
    Friend WithEvents giacenzainiziale As Oleificio.TestoG
    Friend WithEvents codicecategoriaOlio As Oleificio.TestoG
    Friend WithEvents origineolive As Oleificio.TestoG
    Friend WithEvents flagaffitto As System.Windows.Forms.CheckBox
    Friend WithEvents flagestrattoafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents flagprimaspremituraafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents Datagiacenzainiziale As Oleificio.TestoG
    Friend WithEvents FlagConvenzionale As System.Windows.Forms.RadioButton
    Friend WithEvents flagbiologico As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents contoterzi As System.Windows.Forms.CheckBox
    Friend WithEvents d_origineolive As System.Windows.Forms.Label
    Friend WithEvents flaginconversione As RadioButton
End Class
