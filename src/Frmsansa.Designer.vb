<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsansa
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmsansa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Label11 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label2123 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Me.dest = New System.Windows.Forms.Label()
        Me.dest1 = New System.Windows.Forms.Label()
        Me.vett = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuovoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TagliaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.Idnum = New System.Windows.Forms.TextBox()
        Me.BtnChiudi = New System.Windows.Forms.Button()
        Me.BtnStampaScheda = New System.Windows.Forms.Button()
        Me.btnEliminaCliente = New System.Windows.Forms.Button()
        Me.Salvabutt = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ncopie = New Oleificio.TestoG()
        Me.Data = New Oleificio.TestoG()
        Me.numbolletta = New Oleificio.TestoG()
        Me.Vettore = New Oleificio.TestoG()
        Me.destinazione = New Oleificio.TestoG()
        Me.quantità = New Oleificio.TestoG()
        Me.dicitura = New Oleificio.TestoG()
        Me.chkdicitura = New System.Windows.Forms.CheckBox()
        Me.campagna = New System.Windows.Forms.TextBox()
        Me.Sansaprodotta = New Oleificio.TestoG()
        Me.causaletrasporto1 = New Oleificio.TestoG()
        Me.causaletrasporto = New Oleificio.TestoG()
        Me.Button1 = New System.Windows.Forms.Button()
        Label11 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label2123 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(162, 68)
        Label11.Name = "LblPassword"
        Label11.Size = New System.Drawing.Size(122, 20)
        Label11.TabIndex = 19
        Label11.Text = "Quantità"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(162, 91)
        Label2.Name = "Label1"
        Label2.Size = New System.Drawing.Size(122, 20)
        Label2.TabIndex = 18
        Label2.Text = "Destinazione"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(159, 208)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(122, 20)
        Label3.TabIndex = 18
        Label3.Text = "Vettore"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(162, 45)
        Label1.Name = "lblCodice"
        Label1.Size = New System.Drawing.Size(122, 20)
        Label1.TabIndex = 17
        Label1.Text = "Data"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(389, 70)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(122, 20)
        Label6.TabIndex = 46
        Label6.Text = "N. bolletta"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(626, 72)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(68, 20)
        Label4.TabIndex = 52
        Label4.Text = "N. copie"
        '
        'Label2123
        '
        Label2123.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2123.Location = New System.Drawing.Point(162, 321)
        Label2123.Name = "Label2"
        Label2123.Size = New System.Drawing.Size(122, 20)
        Label2123.TabIndex = 58
        Label2123.Text = "Dicitura"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(517, 41)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(122, 20)
        Label5.TabIndex = 60
        Label5.Text = "Campagna"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(389, 91)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(122, 20)
        Label7.TabIndex = 63
        Label7.Text = "Sansa prodotta"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(162, 367)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(122, 20)
        Label8.TabIndex = 122
        Label8.Text = "Causale di trasporto "
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(162, 344)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(122, 20)
        Label9.TabIndex = 121
        Label9.Text = "Causale di trasporto"
        '
        'dest
        '
        Me.dest.BackColor = System.Drawing.Color.DimGray
        Me.dest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dest.ForeColor = System.Drawing.Color.White
        Me.dest.Location = New System.Drawing.Point(291, 114)
        Me.dest.Name = "dest"
        Me.dest.Size = New System.Drawing.Size(319, 79)
        Me.dest.TabIndex = 47
        '
        'dest1
        '
        Me.dest1.BackColor = System.Drawing.Color.DimGray
        Me.dest1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dest1.ForeColor = System.Drawing.Color.White
        Me.dest1.Location = New System.Drawing.Point(626, 114)
        Me.dest1.Name = "dest1"
        Me.dest1.Size = New System.Drawing.Size(319, 79)
        Me.dest1.TabIndex = 48
        '
        'vett
        '
        Me.vett.BackColor = System.Drawing.Color.DimGray
        Me.vett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vett.ForeColor = System.Drawing.Color.White
        Me.vett.Location = New System.Drawing.Point(291, 231)
        Me.vett.Name = "vett"
        Me.vett.Size = New System.Drawing.Size(319, 79)
        Me.vett.TabIndex = 47
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripButton, Me.SalvaToolStripButton, Me.TagliaToolStripButton, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(964, 25)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NuovoToolStripButton
        '
        Me.NuovoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NuovoToolStripButton.Image = CType(resources.GetObject("NuovoToolStripButton.Image"), System.Drawing.Image)
        Me.NuovoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuovoToolStripButton.Name = "NuovoToolStripButton"
        Me.NuovoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NuovoToolStripButton.Text = "&Nuovo"
        '
        'SalvaToolStripButton
        '
        Me.SalvaToolStripButton.AutoToolTip = False
        Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaToolStripButton.Image = My.Resources.Resources.AQUA_OBJECTS_YELLOW_ZIP
        Me.SalvaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        Me.SalvaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaToolStripButton.Text = "&Salva"
        Me.SalvaToolStripButton.ToolTipText = "Salva (F9)"
        '
        'TagliaToolStripButton
        '
        Me.TagliaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TagliaToolStripButton.Image = My.Resources.Resources.Comic_Icons_3_trash
        Me.TagliaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TagliaToolStripButton.Name = "TagliaToolStripButton"
        Me.TagliaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.TagliaToolStripButton.Text = "&Taglia"
        Me.TagliaToolStripButton.ToolTipText = "Elimina"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Chiudi"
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
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.griglia.Location = New System.Drawing.Point(3, 404)
        Me.griglia.MultiSelect = False
        Me.griglia.Name = "griglia"
        Me.griglia.ReadOnly = True
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(961, 30)
        Me.griglia.TabIndex = 36
        '
        'Idnum
        '
        Me.Idnum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Idnum.Enabled = False
        Me.Idnum.Location = New System.Drawing.Point(419, 46)
        Me.Idnum.Name = "Idnum"
        Me.Idnum.Size = New System.Drawing.Size(55, 20)
        Me.Idnum.TabIndex = 25
        Me.Idnum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnChiudi
        '
        Me.BtnChiudi.AutoSize = True
        Me.BtnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnChiudi.Image = CType(resources.GetObject("BtnChiudi.Image"), System.Drawing.Image)
        Me.BtnChiudi.Location = New System.Drawing.Point(3, 308)
        Me.BtnChiudi.Name = "BtnChiudi"
        Me.BtnChiudi.Size = New System.Drawing.Size(122, 90)
        Me.BtnChiudi.TabIndex = 56
        Me.BtnChiudi.UseVisualStyleBackColor = True
        '
        'BtnStampaScheda
        '
        Me.BtnStampaScheda.AutoSize = True
        Me.BtnStampaScheda.Image = CType(resources.GetObject("BtnStampaScheda.Image"), System.Drawing.Image)
        Me.BtnStampaScheda.Location = New System.Drawing.Point(3, 209)
        Me.BtnStampaScheda.Name = "BtnStampaScheda"
        Me.BtnStampaScheda.Size = New System.Drawing.Size(122, 93)
        Me.BtnStampaScheda.TabIndex = 54
        Me.BtnStampaScheda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnStampaScheda.UseVisualStyleBackColor = True
        '
        'btnEliminaCliente
        '
        Me.btnEliminaCliente.Location = New System.Drawing.Point(3, 91)
        Me.btnEliminaCliente.Name = "btnEliminaCliente"
        Me.btnEliminaCliente.Size = New System.Drawing.Size(122, 43)
        Me.btnEliminaCliente.TabIndex = 55
        Me.btnEliminaCliente.Text = "Elimina scheda"
        Me.btnEliminaCliente.UseVisualStyleBackColor = True
        '
        'Salvabutt
        '
        Me.Salvabutt.Location = New System.Drawing.Point(3, 41)
        Me.Salvabutt.Name = "Salvabutt"
        Me.Salvabutt.Size = New System.Drawing.Size(122, 47)
        Me.Salvabutt.TabIndex = 53
        Me.Salvabutt.Text = "Salva"
        Me.Salvabutt.UseVisualStyleBackColor = True
        '
        'PrintDocument2
        '
        '
        'ncopie
        '
        Me.ncopie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ncopie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ncopie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ncopie.Location = New System.Drawing.Point(700, 72)
        Me.ncopie.Name = "ncopie"
        Me.ncopie.Size = New System.Drawing.Size(52, 20)
        Me.ncopie.TabIndex = 51
        Me.ncopie.Text = "2"
        Me.ncopie.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'Data
        '
        Me.Data.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Data.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Data.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Data.Location = New System.Drawing.Point(290, 45)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(123, 20)
        Me.Data.TabIndex = 0
        Me.Data.Tipo = Oleificio.TestoG.TipoCampo.Text
        '
        'numbolletta
        '
        Me.numbolletta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.numbolletta.Enabled = False
        Me.numbolletta.Location = New System.Drawing.Point(517, 70)
        Me.numbolletta.Name = "numbolletta"
        Me.numbolletta.Size = New System.Drawing.Size(93, 20)
        Me.numbolletta.TabIndex = 5
        Me.numbolletta.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'Vettore
        '
        Me.Vettore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Vettore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Vettore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Vettore.Location = New System.Drawing.Point(290, 208)
        Me.Vettore.Name = "Vettore"
        Me.Vettore.Size = New System.Drawing.Size(93, 20)
        Me.Vettore.TabIndex = 3
        Me.Vettore.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'destinazione
        '
        Me.destinazione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.destinazione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.destinazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.destinazione.Location = New System.Drawing.Point(290, 91)
        Me.destinazione.Name = "destinazione"
        Me.destinazione.Size = New System.Drawing.Size(93, 20)
        Me.destinazione.TabIndex = 2
        Me.destinazione.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'quantità
        '
        Me.quantità.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.quantità.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.quantità.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.quantità.Location = New System.Drawing.Point(290, 68)
        Me.quantità.Name = "quantità"
        Me.quantità.Size = New System.Drawing.Size(93, 20)
        Me.quantità.TabIndex = 1
        Me.quantità.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'dicitura
        '
        Me.dicitura.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.dicitura.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.dicitura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.dicitura.Location = New System.Drawing.Point(290, 321)
        Me.dicitura.Name = "dicitura"
        Me.dicitura.Size = New System.Drawing.Size(655, 20)
        Me.dicitura.TabIndex = 57
        Me.dicitura.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'chkdicitura
        '
        Me.chkdicitura.AutoSize = True
        Me.chkdicitura.Location = New System.Drawing.Point(626, 293)
        Me.chkdicitura.Name = "chkdicitura"
        Me.chkdicitura.Size = New System.Drawing.Size(159, 17)
        Me.chkdicitura.TabIndex = 59
        Me.chkdicitura.Text = "Peso determinato in azienda"
        Me.chkdicitura.UseVisualStyleBackColor = True
        '
        'campagna
        '
        Me.campagna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.campagna.Location = New System.Drawing.Point(645, 41)
        Me.campagna.Name = "campagna"
        Me.campagna.ReadOnly = True
        Me.campagna.Size = New System.Drawing.Size(107, 20)
        Me.campagna.TabIndex = 61
        Me.campagna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Sansaprodotta
        '
        Me.Sansaprodotta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Sansaprodotta.Enabled = False
        Me.Sansaprodotta.Location = New System.Drawing.Point(517, 91)
        Me.Sansaprodotta.Name = "Sansaprodotta"
        Me.Sansaprodotta.Size = New System.Drawing.Size(93, 20)
        Me.Sansaprodotta.TabIndex = 62
        Me.Sansaprodotta.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'causaletrasporto1
        '
        Me.causaletrasporto1.Location = New System.Drawing.Point(290, 367)
        Me.causaletrasporto1.Name = "causaletrasporto1"
        Me.causaletrasporto1.Size = New System.Drawing.Size(409, 20)
        Me.causaletrasporto1.TabIndex = 120
        Me.causaletrasporto1.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'causaletrasporto
        '
        Me.causaletrasporto.BackColor = System.Drawing.Color.White
        Me.causaletrasporto.Location = New System.Drawing.Point(290, 344)
        Me.causaletrasporto.Name = "causaletrasporto"
        Me.causaletrasporto.Size = New System.Drawing.Size(409, 20)
        Me.causaletrasporto.TabIndex = 119
        Me.causaletrasporto.Tipo = Oleificio.TestoG.TipoCampo.Textbox
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 43)
        Me.Button1.TabIndex = 123
        Me.Button1.Text = "Riepilogo a scalare"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frmsansa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.BtnChiudi
        Me.ClientSize = New System.Drawing.Size(964, 446)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.causaletrasporto1)
        Me.Controls.Add(Me.causaletrasporto)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.Sansaprodotta)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.campagna)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.chkdicitura)
        Me.Controls.Add(Me.dicitura)
        Me.Controls.Add(Label2123)
        Me.Controls.Add(Me.BtnChiudi)
        Me.Controls.Add(Me.BtnStampaScheda)
        Me.Controls.Add(Me.btnEliminaCliente)
        Me.Controls.Add(Me.Salvabutt)
        Me.Controls.Add(Me.ncopie)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.dest1)
        Me.Controls.Add(Me.vett)
        Me.Controls.Add(Me.dest)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.numbolletta)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.Vettore)
        Me.Controls.Add(Me.destinazione)
        Me.Controls.Add(Me.quantità)
        Me.Controls.Add(Me.Idnum)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.KeyPreview = True
        Me.Name = "Frmsansa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimento di sansa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuovoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents quantità As TestoG
    Friend WithEvents destinazione As TestoG
    Friend WithEvents TagliaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Idnum As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents numbolletta As TestoG
    Friend WithEvents Data As TestoG
    Friend WithEvents Vettore As TestoG
    Friend WithEvents ncopie As TestoG
    Friend WithEvents dest As System.Windows.Forms.Label
    Friend WithEvents dest1 As System.Windows.Forms.Label
    Friend WithEvents vett As System.Windows.Forms.Label
    Friend WithEvents BtnChiudi As System.Windows.Forms.Button
    Friend WithEvents BtnStampaScheda As System.Windows.Forms.Button
    Friend WithEvents btnEliminaCliente As System.Windows.Forms.Button
    Friend WithEvents Salvabutt As System.Windows.Forms.Button
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents dicitura As TestoG
    Friend WithEvents chkdicitura As System.Windows.Forms.CheckBox
    Friend WithEvents campagna As System.Windows.Forms.TextBox
    Friend WithEvents Sansaprodotta As TestoG
    Friend WithEvents causaletrasporto1 As TestoG
    Friend WithEvents causaletrasporto As TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
