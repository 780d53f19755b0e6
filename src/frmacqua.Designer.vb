<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmacqua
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmacqua))
        Dim lblcliente As System.Windows.Forms.Label
        Dim Optbicchieri As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim lblCodice As System.Windows.Forms.Label
        Dim Optpiatti As System.Windows.Forms.Label
        Dim optotovaschette As System.Windows.Forms.Label
        Dim lavati As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.btnEliminaCliente = New System.Windows.Forms.Button()
        Me.Salvabutt = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.BtnChiudi = New System.Windows.Forms.Button()
        Me.BtnStampaScheda = New System.Windows.Forms.Button()
        Me.campagna = New System.Windows.Forms.TextBox()
        Me.causaletrasporto1 = New Oleificio.TestoG()
        Me.ncopie = New Oleificio.TestoG()
        Me.Causaletrasporto = New Oleificio.TestoG()
        Me.Data = New Oleificio.TestoG()
        Me.numbolletta = New Oleificio.TestoG()
        Me.Vettore = New Oleificio.TestoG()
        Me.destinazione = New Oleificio.TestoG()
        Me.quantità = New Oleificio.TestoG()
        Me.Acquaprodotta = New Oleificio.TestoG()
        Label7 = New System.Windows.Forms.Label()
        lblcliente = New System.Windows.Forms.Label()
        Optbicchieri = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        lblCodice = New System.Windows.Forms.Label()
        Optpiatti = New System.Windows.Forms.Label()
        optotovaschette = New System.Windows.Forms.Label()
        lavati = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblcliente
        '
        lblcliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblcliente.Location = New System.Drawing.Point(162, 68)
        lblcliente.Name = "LblPassword"
        lblcliente.Size = New System.Drawing.Size(122, 20)
        lblcliente.TabIndex = 19
        lblcliente.Text = "Quantità"
        '
        'Optbicchieri
        '
        Optbicchieri.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Optbicchieri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Optbicchieri.Location = New System.Drawing.Point(162, 91)
        Optbicchieri.Name = "Label1"
        Optbicchieri.Size = New System.Drawing.Size(122, 20)
        Optbicchieri.TabIndex = 18
        Optbicchieri.Text = "Destinazione"
        AddHandler Optbicchieri.Click, AddressOf Me.Label1_Click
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
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(389, 70)
        lblCodice.Name = "Label6"
        lblCodice.Size = New System.Drawing.Size(122, 20)
        lblCodice.TabIndex = 46
        lblCodice.Text = "N. bolletta"
        '
        'Optpiatti
        '
        Optpiatti.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Optpiatti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Optpiatti.Location = New System.Drawing.Point(159, 206)
        Optpiatti.Name = "Label2"
        Optpiatti.Size = New System.Drawing.Size(122, 20)
        Optpiatti.TabIndex = 50
        Optpiatti.Text = "Causale di trasporto"
        '
        'optotovaschette
        '
        optotovaschette.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        optotovaschette.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        optotovaschette.Location = New System.Drawing.Point(159, 266)
        optotovaschette.Name = "Label3"
        optotovaschette.Size = New System.Drawing.Size(122, 20)
        optotovaschette.TabIndex = 18
        optotovaschette.Text = "Vettore"
        '
        'lavati
        '
        lavati.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lavati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lavati.Location = New System.Drawing.Point(626, 72)
        lavati.Name = "Label4"
        lavati.Size = New System.Drawing.Size(68, 20)
        lavati.TabIndex = 52
        lavati.Text = "N. copie"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(517, 45)
        Label6.Name = "Label5"
        Label6.Size = New System.Drawing.Size(122, 20)
        Label6.TabIndex = 58
        Label6.Text = "Campagna"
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
        Me.vett.Location = New System.Drawing.Point(291, 289)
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
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.griglia.Location = New System.Drawing.Point(3, 396)
        Me.griglia.MultiSelect = False
        Me.griglia.Name = "griglia"
        Me.griglia.ReadOnly = True
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(961, 38)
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
        'BtnChiudi
        '
        Me.BtnChiudi.AutoSize = True
        Me.BtnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnChiudi.Image = CType(resources.GetObject("BtnChiudi.Image"), System.Drawing.Image)
        Me.BtnChiudi.Location = New System.Drawing.Point(3, 241)
        Me.BtnChiudi.Name = "BtnChiudi"
        Me.BtnChiudi.Size = New System.Drawing.Size(122, 90)
        Me.BtnChiudi.TabIndex = 56
        Me.BtnChiudi.UseVisualStyleBackColor = True
        '
        'BtnStampaScheda
        '
        Me.BtnStampaScheda.AutoSize = True
        Me.BtnStampaScheda.Image = CType(resources.GetObject("BtnStampaScheda.Image"), System.Drawing.Image)
        Me.BtnStampaScheda.Location = New System.Drawing.Point(3, 142)
        Me.BtnStampaScheda.Name = "BtnStampaScheda"
        Me.BtnStampaScheda.Size = New System.Drawing.Size(122, 93)
        Me.BtnStampaScheda.TabIndex = 54
        Me.BtnStampaScheda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnStampaScheda.UseVisualStyleBackColor = True
        '
        'campagna
        '
        Me.campagna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.campagna.Location = New System.Drawing.Point(645, 45)
        Me.campagna.Name = "campagna"
        Me.campagna.ReadOnly = True
        Me.campagna.Size = New System.Drawing.Size(107, 20)
        Me.campagna.TabIndex = 59
        Me.campagna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'causaletrasporto1
        '
        Me.causaletrasporto1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.causaletrasporto1.Enabled = False
        Me.causaletrasporto1.Location = New System.Drawing.Point(290, 232)
        Me.causaletrasporto1.Name = "causaletrasporto1"
        Me.causaletrasporto1.Size = New System.Drawing.Size(655, 20)
        Me.causaletrasporto1.TabIndex = 57
        Me.causaletrasporto1.Tipo = Oleificio.TestoG.tipodati.Testo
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
        Me.ncopie.Tipo = Oleificio.TestoG.tipodati.Testo
        '
        'Causaletrasporto
        '
        Me.Causaletrasporto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Causaletrasporto.Enabled = False
        Me.Causaletrasporto.Location = New System.Drawing.Point(290, 206)
        Me.Causaletrasporto.Name = "Causaletrasporto"
        Me.Causaletrasporto.Size = New System.Drawing.Size(655, 20)
        Me.Causaletrasporto.TabIndex = 49
        Me.Causaletrasporto.Tipo = Oleificio.TestoG.tipodati.Testo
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
        Me.Data.Tipo = Oleificio.TestoG.tipodati.Data
        '
        'numbolletta
        '
        Me.numbolletta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.numbolletta.Enabled = False
        Me.numbolletta.Location = New System.Drawing.Point(517, 70)
        Me.numbolletta.Name = "numbolletta"
        Me.numbolletta.Size = New System.Drawing.Size(93, 20)
        Me.numbolletta.TabIndex = 5
        Me.numbolletta.Tipo = Oleificio.TestoG.tipodati.Testo
        '
        'Vettore
        '
        Me.Vettore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Vettore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Vettore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Vettore.Location = New System.Drawing.Point(290, 266)
        Me.Vettore.Name = "Vettore"
        Me.Vettore.Size = New System.Drawing.Size(93, 20)
        Me.Vettore.TabIndex = 3
        Me.Vettore.Tipo = Oleificio.TestoG.tipodati.Testo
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
        Me.destinazione.Tipo = Oleificio.TestoG.tipodati.Testo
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
        Me.quantità.Tipo = Oleificio.TestoG.tipodati.Testo
        '
        'Acquaprodotta
        '
        Me.Acquaprodotta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Acquaprodotta.Enabled = False
        Me.Acquaprodotta.Location = New System.Drawing.Point(517, 91)
        Me.Acquaprodotta.Name = "Acquaprodotta"
        Me.Acquaprodotta.Size = New System.Drawing.Size(93, 20)
        Me.Acquaprodotta.TabIndex = 60
        Me.Acquaprodotta.Tipo = Oleificio.TestoG.tipodati.Testo
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(389, 91)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(122, 20)
        Label7.TabIndex = 61
        Label7.Text = "Acqua prodotta"
        '
        'Frmacqua
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.BtnChiudi
        Me.ClientSize = New System.Drawing.Size(964, 446)
        Me.Controls.Add(Me.Acquaprodotta)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.campagna)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.causaletrasporto1)
        Me.Controls.Add(Me.BtnChiudi)
        Me.Controls.Add(Me.BtnStampaScheda)
        Me.Controls.Add(Me.btnEliminaCliente)
        Me.Controls.Add(Me.Salvabutt)
        Me.Controls.Add(Me.ncopie)
        Me.Controls.Add(lavati)
        Me.Controls.Add(Optpiatti)
        Me.Controls.Add(Me.Causaletrasporto)
        Me.Controls.Add(Me.dest1)
        Me.Controls.Add(Me.vett)
        Me.Controls.Add(Me.dest)
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.numbolletta)
        Me.Controls.Add(lblCodice)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.Vettore)
        Me.Controls.Add(Me.destinazione)
        Me.Controls.Add(Me.quantità)
        Me.Controls.Add(Me.Idnum)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(lblcliente)
        Me.Controls.Add(optotovaschette)
        Me.Controls.Add(Optbicchieri)
        Me.Controls.Add(Label1)
        Me.KeyPreview = True
        Me.Name = "Frmacqua"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimento di acqua"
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
    Friend WithEvents quantità As Oleificio.TestoG
    Friend WithEvents destinazione As Oleificio.TestoG
    Friend WithEvents TagliaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Idnum As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents numbolletta As Oleificio.TestoG
    Friend WithEvents Data As Oleificio.TestoG
    Friend WithEvents Causaletrasporto As Oleificio.TestoG
    Friend WithEvents Vettore As Oleificio.TestoG
    Friend WithEvents ncopie As Oleificio.TestoG
    Friend WithEvents dest As System.Windows.Forms.Label
    Friend WithEvents dest1 As System.Windows.Forms.Label
    Friend WithEvents vett As System.Windows.Forms.Label
    Friend WithEvents BtnChiudi As System.Windows.Forms.Button
    Friend WithEvents BtnStampaScheda As System.Windows.Forms.Button
    Friend WithEvents btnEliminaCliente As System.Windows.Forms.Button
    Friend WithEvents Salvabutt As System.Windows.Forms.Button
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents causaletrasporto1 As Oleificio.TestoG
    Friend WithEvents campagna As System.Windows.Forms.TextBox
    Friend WithEvents Acquaprodotta As Oleificio.TestoG
End Class
