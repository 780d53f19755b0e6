<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnagrafica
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
        Dim CodiceLabel As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label54 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnagrafica))
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.memo = New System.Windows.Forms.TextBox()
        Me.Note = New System.Windows.Forms.TextBox()
        Me.contrada = New System.Windows.Forms.TextBox()
        Me.codicefiscale = New System.Windows.Forms.TextBox()
        Me.partitaiva = New System.Windows.Forms.TextBox()
        Me.cellulare = New System.Windows.Forms.TextBox()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.Provincia = New System.Windows.Forms.TextBox()
        Me.città = New System.Windows.Forms.TextBox()
        Me.cap = New System.Windows.Forms.TextBox()
        Me.Indirizzo = New System.Windows.Forms.TextBox()
        Me.cognome = New System.Windows.Forms.TextBox()
        Me.btnEliminaCliente = New System.Windows.Forms.Button()
        Me.idnum = New System.Windows.Forms.Label()
        Me.Salvabutt = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.inviata = New System.Windows.Forms.CheckBox()
        Me.Tipologiasoggetto = New System.Windows.Forms.ComboBox()
        Me.Statoditta = New System.Windows.Forms.ComboBox()
        Me.codicenazione = New System.Windows.Forms.TextBox()
        Me.Luogonascita = New System.Windows.Forms.TextBox()
        Me.Emissionefattura = New System.Windows.Forms.RadioButton()
        Me.Emissioneautofattura = New System.Windows.Forms.RadioButton()
        Me.contr = New System.Windows.Forms.Label()
        Me.CalcoloCF = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnChiudi = New System.Windows.Forms.Button()
        Me.BtnStampaScheda = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.prezzomolitura2 = New System.Windows.Forms.CheckBox()
        Me.nrsilosassegnato = New System.Windows.Forms.TextBox()
        Me.codicesoggettosian = New System.Windows.Forms.TextBox()
        Me.noteinfattura = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.flaginconversione = New System.Windows.Forms.RadioButton()
        Me.d_origineolive = New System.Windows.Forms.Label()
        Me.Origineolive = New TestoG()
        Me.FlagConvenzionale = New System.Windows.Forms.RadioButton()
        Me.flagbiologico = New System.Windows.Forms.RadioButton()
        Me.socio = New System.Windows.Forms.CheckBox()
        Me.datanascita = New TestoG()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.forzainviosian = New System.Windows.Forms.CheckBox()
        Me.luogodestinazione = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Label6 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CodiceLabel = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label54 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(6, 211)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(152, 20)
        Label6.TabIndex = 124
        Label6.Text = "Contrada"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(6, 65)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(152, 20)
        Label14.TabIndex = 123
        Label14.Text = "Nome"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(6, 333)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(152, 20)
        Label8.TabIndex = 120
        Label8.Text = "Note"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(6, 272)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(152, 20)
        Label2.TabIndex = 119
        Label2.Text = "Note"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(379, 138)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(89, 20)
        Label11.TabIndex = 118
        Label11.Text = "Codice Fiscale"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(6, 138)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(152, 20)
        Label4.TabIndex = 117
        Label4.Text = "Partita iva"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(379, 162)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(89, 20)
        Label7.TabIndex = 116
        Label7.Text = "Cellulare"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(6, 162)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(152, 20)
        Label10.TabIndex = 115
        Label10.Text = "Telefono"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(6, 113)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(152, 20)
        Label5.TabIndex = 113
        Label5.Text = "Cap Città Prov."
        AddHandler Label5.Click, AddressOf Me.Label5_Click
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(6, 90)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(152, 20)
        Label3.TabIndex = 112
        Label3.Text = "Indirizzo"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(6, 39)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(152, 20)
        Label1.TabIndex = 111
        Label1.Text = "Cognome/Ragione sociale"
        '
        'CodiceLabel
        '
        CodiceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CodiceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        CodiceLabel.Location = New System.Drawing.Point(6, 16)
        CodiceLabel.Name = "CodiceLabel"
        CodiceLabel.Size = New System.Drawing.Size(152, 20)
        CodiceLabel.TabIndex = 110
        CodiceLabel.Text = "Codice"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(253, 18)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(120, 20)
        Label9.TabIndex = 127
        Label9.Text = "Tipologia soggetto"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(503, 18)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(120, 20)
        Label12.TabIndex = 129
        Label12.Text = "Stato ditta"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(503, 41)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(120, 20)
        Label13.TabIndex = 132
        Label13.Text = "Codice nazione"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(6, 186)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(152, 20)
        Label15.TabIndex = 133
        Label15.Text = "Data di nascita"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(379, 188)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(89, 20)
        Label16.TabIndex = 136
        Label16.Text = "Luogo di nascita"
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(6, 14)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(152, 20)
        Label17.TabIndex = 122
        Label17.Text = "Luogo di destinazione"
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(6, 296)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(152, 20)
        Label18.TabIndex = 149
        Label18.Text = "Note in fattura"
        '
        'Label54
        '
        Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label54.Location = New System.Drawing.Point(13, 61)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(103, 20)
        Label54.TabIndex = 294
        Label54.Text = "Origine olive (1/13)"
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(503, 69)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(120, 20)
        Label19.TabIndex = 153
        Label19.Text = "Codice soggetto SIAN"
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label20.Location = New System.Drawing.Point(6, 248)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(152, 20)
        Label20.TabIndex = 115
        Label20.Text = "Silos assegnato"
        '
        'Nome
        '
        Me.Nome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Nome.Location = New System.Drawing.Point(164, 67)
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(333, 20)
        Me.Nome.TabIndex = 1
        '
        'memo
        '
        Me.memo.Location = New System.Drawing.Point(164, 331)
        Me.memo.MaxLength = 255
        Me.memo.Multiline = True
        Me.memo.Name = "memo"
        Me.memo.Size = New System.Drawing.Size(519, 74)
        Me.memo.TabIndex = 15
        '
        'Note
        '
        Me.Note.Location = New System.Drawing.Point(164, 270)
        Me.Note.Name = "Note"
        Me.Note.Size = New System.Drawing.Size(519, 20)
        Me.Note.TabIndex = 13
        '
        'contrada
        '
        Me.contrada.Location = New System.Drawing.Point(164, 211)
        Me.contrada.MaxLength = 255
        Me.contrada.Multiline = True
        Me.contrada.Name = "contrada"
        Me.contrada.Size = New System.Drawing.Size(519, 31)
        Me.contrada.TabIndex = 12
        '
        'codicefiscale
        '
        Me.codicefiscale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicefiscale.Location = New System.Drawing.Point(474, 138)
        Me.codicefiscale.Name = "codicefiscale"
        Me.codicefiscale.Size = New System.Drawing.Size(209, 20)
        Me.codicefiscale.TabIndex = 7
        '
        'partitaiva
        '
        Me.partitaiva.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.partitaiva.Location = New System.Drawing.Point(164, 138)
        Me.partitaiva.Name = "partitaiva"
        Me.partitaiva.Size = New System.Drawing.Size(209, 20)
        Me.partitaiva.TabIndex = 6
        '
        'cellulare
        '
        Me.cellulare.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cellulare.Location = New System.Drawing.Point(474, 162)
        Me.cellulare.Name = "cellulare"
        Me.cellulare.Size = New System.Drawing.Size(209, 20)
        Me.cellulare.TabIndex = 9
        '
        'telefono
        '
        Me.telefono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.telefono.Location = New System.Drawing.Point(164, 162)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(209, 20)
        Me.telefono.TabIndex = 8
        '
        'Provincia
        '
        Me.Provincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Provincia.Location = New System.Drawing.Point(503, 115)
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(48, 20)
        Me.Provincia.TabIndex = 5
        '
        'città
        '
        Me.città.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.città.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.città.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.città.Location = New System.Drawing.Point(244, 115)
        Me.città.Name = "città"
        Me.città.Size = New System.Drawing.Size(253, 20)
        Me.città.TabIndex = 4
        '
        'cap
        '
        Me.cap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cap.Location = New System.Drawing.Point(164, 115)
        Me.cap.Name = "cap"
        Me.cap.Size = New System.Drawing.Size(74, 20)
        Me.cap.TabIndex = 3
        '
        'Indirizzo
        '
        Me.Indirizzo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Indirizzo.Location = New System.Drawing.Point(164, 92)
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(333, 20)
        Me.Indirizzo.TabIndex = 2
        '
        'cognome
        '
        Me.cognome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cognome.Location = New System.Drawing.Point(164, 41)
        Me.cognome.Name = "cognome"
        Me.cognome.Size = New System.Drawing.Size(333, 20)
        Me.cognome.TabIndex = 0
        '
        'btnEliminaCliente
        '
        Me.btnEliminaCliente.Location = New System.Drawing.Point(3, 55)
        Me.btnEliminaCliente.Name = "btnEliminaCliente"
        Me.btnEliminaCliente.Size = New System.Drawing.Size(122, 43)
        Me.btnEliminaCliente.TabIndex = 1
        Me.btnEliminaCliente.Text = "Elimina scheda"
        Me.btnEliminaCliente.UseVisualStyleBackColor = True
        '
        'idnum
        '
        Me.idnum.AllowDrop = True
        Me.idnum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idnum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.idnum.Location = New System.Drawing.Point(164, 16)
        Me.idnum.Name = "idnum"
        Me.idnum.Size = New System.Drawing.Size(74, 22)
        Me.idnum.TabIndex = 109
        Me.idnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Salvabutt
        '
        Me.Salvabutt.Location = New System.Drawing.Point(3, 5)
        Me.Salvabutt.Name = "Salvabutt"
        Me.Salvabutt.Size = New System.Drawing.Size(122, 47)
        Me.Salvabutt.TabIndex = 0
        Me.Salvabutt.Text = "Salva"
        Me.Salvabutt.UseVisualStyleBackColor = True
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
        'inviata
        '
        Me.inviata.AutoSize = True
        Me.inviata.Location = New System.Drawing.Point(6, 367)
        Me.inviata.Name = "inviata"
        Me.inviata.Size = New System.Drawing.Size(150, 17)
        Me.inviata.TabIndex = 126
        Me.inviata.Text = "Anagrafica inviata al SIAN"
        Me.inviata.UseVisualStyleBackColor = True
        '
        'Tipologiasoggetto
        '
        Me.Tipologiasoggetto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipologiasoggetto.FormattingEnabled = True
        Me.Tipologiasoggetto.Items.AddRange(New Object() {"", "FO-Fornitore", "CL-Cliente", "TE-Terzista", "OL-Olivicultore", "CM-Committente"})
        Me.Tipologiasoggetto.Location = New System.Drawing.Point(379, 17)
        Me.Tipologiasoggetto.Name = "Tipologiasoggetto"
        Me.Tipologiasoggetto.Size = New System.Drawing.Size(118, 21)
        Me.Tipologiasoggetto.TabIndex = 128
        '
        'Statoditta
        '
        Me.Statoditta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Statoditta.FormattingEnabled = True
        Me.Statoditta.Items.AddRange(New Object() {"", "IT-Nazionale", "CE-Comunità europea", "NE-Extra europea"})
        Me.Statoditta.Location = New System.Drawing.Point(629, 17)
        Me.Statoditta.Name = "Statoditta"
        Me.Statoditta.Size = New System.Drawing.Size(118, 21)
        Me.Statoditta.TabIndex = 130
        '
        'codicenazione
        '
        Me.codicenazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicenazione.Location = New System.Drawing.Point(629, 39)
        Me.codicenazione.Name = "codicenazione"
        Me.codicenazione.Size = New System.Drawing.Size(48, 20)
        Me.codicenazione.TabIndex = 131
        '
        'Luogonascita
        '
        Me.Luogonascita.Location = New System.Drawing.Point(474, 188)
        Me.Luogonascita.Name = "Luogonascita"
        Me.Luogonascita.Size = New System.Drawing.Size(209, 20)
        Me.Luogonascita.TabIndex = 11
        '
        'Emissionefattura
        '
        Me.Emissionefattura.AutoSize = True
        Me.Emissionefattura.Location = New System.Drawing.Point(629, 93)
        Me.Emissionefattura.Name = "Emissionefattura"
        Me.Emissionefattura.Size = New System.Drawing.Size(105, 17)
        Me.Emissionefattura.TabIndex = 137
        Me.Emissionefattura.Text = "Emissione fattura"
        Me.Emissionefattura.UseVisualStyleBackColor = True
        '
        'Emissioneautofattura
        '
        Me.Emissioneautofattura.AutoSize = True
        Me.Emissioneautofattura.Location = New System.Drawing.Point(628, 116)
        Me.Emissioneautofattura.Name = "Emissioneautofattura"
        Me.Emissioneautofattura.Size = New System.Drawing.Size(126, 17)
        Me.Emissioneautofattura.TabIndex = 138
        Me.Emissioneautofattura.Text = "Emissione autofattura"
        Me.Emissioneautofattura.UseVisualStyleBackColor = True
        '
        'contr
        '
        Me.contr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.contr.Location = New System.Drawing.Point(689, 138)
        Me.contr.Name = "contr"
        Me.contr.Size = New System.Drawing.Size(33, 22)
        Me.contr.TabIndex = 139
        Me.contr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalcoloCF
        '
        Me.CalcoloCF.Location = New System.Drawing.Point(753, 134)
        Me.CalcoloCF.Name = "CalcoloCF"
        Me.CalcoloCF.Size = New System.Drawing.Size(66, 30)
        Me.CalcoloCF.TabIndex = 140
        Me.CalcoloCF.Text = "Calcolo"
        Me.CalcoloCF.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(728, 134)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(19, 30)
        Me.Button1.TabIndex = 141
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnChiudi
        '
        Me.BtnChiudi.AutoSize = True
        Me.BtnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnChiudi.Image = CType(resources.GetObject("BtnChiudi.Image"), System.Drawing.Image)
        Me.BtnChiudi.Location = New System.Drawing.Point(3, 323)
        Me.BtnChiudi.Name = "BtnChiudi"
        Me.BtnChiudi.Size = New System.Drawing.Size(122, 90)
        Me.BtnChiudi.TabIndex = 3
        Me.BtnChiudi.UseVisualStyleBackColor = True
        '
        'BtnStampaScheda
        '
        Me.BtnStampaScheda.AutoSize = True
        Me.BtnStampaScheda.Image = CType(resources.GetObject("BtnStampaScheda.Image"), System.Drawing.Image)
        Me.BtnStampaScheda.Location = New System.Drawing.Point(3, 224)
        Me.BtnStampaScheda.Name = "BtnStampaScheda"
        Me.BtnStampaScheda.Size = New System.Drawing.Size(122, 93)
        Me.BtnStampaScheda.TabIndex = 2
        Me.BtnStampaScheda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnStampaScheda.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(131, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(901, 439)
        Me.TabControl1.TabIndex = 142
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGray
        Me.TabPage1.Controls.Add(Me.prezzomolitura2)
        Me.TabPage1.Controls.Add(Me.nrsilosassegnato)
        Me.TabPage1.Controls.Add(Me.codicesoggettosian)
        Me.TabPage1.Controls.Add(Label19)
        Me.TabPage1.Controls.Add(Label18)
        Me.TabPage1.Controls.Add(Me.noteinfattura)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.socio)
        Me.TabPage1.Controls.Add(CodiceLabel)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Label1)
        Me.TabPage1.Controls.Add(Me.CalcoloCF)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Me.contr)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(Me.Emissioneautofattura)
        Me.TabPage1.Controls.Add(Me.idnum)
        Me.TabPage1.Controls.Add(Me.Emissionefattura)
        Me.TabPage1.Controls.Add(Label20)
        Me.TabPage1.Controls.Add(Label10)
        Me.TabPage1.Controls.Add(Me.Luogonascita)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Label16)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Me.datanascita)
        Me.TabPage1.Controls.Add(Label11)
        Me.TabPage1.Controls.Add(Label15)
        Me.TabPage1.Controls.Add(Label2)
        Me.TabPage1.Controls.Add(Me.codicenazione)
        Me.TabPage1.Controls.Add(Label8)
        Me.TabPage1.Controls.Add(Label13)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Me.Statoditta)
        Me.TabPage1.Controls.Add(Label6)
        Me.TabPage1.Controls.Add(Label12)
        Me.TabPage1.Controls.Add(Me.cognome)
        Me.TabPage1.Controls.Add(Me.Tipologiasoggetto)
        Me.TabPage1.Controls.Add(Me.Indirizzo)
        Me.TabPage1.Controls.Add(Label9)
        Me.TabPage1.Controls.Add(Me.cap)
        Me.TabPage1.Controls.Add(Me.inviata)
        Me.TabPage1.Controls.Add(Me.città)
        Me.TabPage1.Controls.Add(Me.Provincia)
        Me.TabPage1.Controls.Add(Me.Nome)
        Me.TabPage1.Controls.Add(Me.telefono)
        Me.TabPage1.Controls.Add(Me.memo)
        Me.TabPage1.Controls.Add(Me.cellulare)
        Me.TabPage1.Controls.Add(Me.Note)
        Me.TabPage1.Controls.Add(Me.partitaiva)
        Me.TabPage1.Controls.Add(Me.contrada)
        Me.TabPage1.Controls.Add(Me.codicefiscale)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(893, 413)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Generale"
        '
        'prezzomolitura2
        '
        Me.prezzomolitura2.AutoSize = True
        Me.prezzomolitura2.Location = New System.Drawing.Point(697, 322)
        Me.prezzomolitura2.Name = "prezzomolitura2"
        Me.prezzomolitura2.Size = New System.Drawing.Size(143, 17)
        Me.prezzomolitura2.TabIndex = 155
        Me.prezzomolitura2.Text = "Applica prezzo molitura 2"
        Me.prezzomolitura2.UseVisualStyleBackColor = True
        '
        'nrsilosassegnato
        '
        Me.nrsilosassegnato.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.nrsilosassegnato.Location = New System.Drawing.Point(164, 248)
        Me.nrsilosassegnato.Name = "nrsilosassegnato"
        Me.nrsilosassegnato.Size = New System.Drawing.Size(74, 20)
        Me.nrsilosassegnato.TabIndex = 154
        '
        'codicesoggettosian
        '
        Me.codicesoggettosian.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicesoggettosian.Location = New System.Drawing.Point(629, 67)
        Me.codicesoggettosian.Name = "codicesoggettosian"
        Me.codicesoggettosian.ReadOnly = True
        Me.codicesoggettosian.Size = New System.Drawing.Size(118, 20)
        Me.codicesoggettosian.TabIndex = 152
        '
        'noteinfattura
        '
        Me.noteinfattura.Location = New System.Drawing.Point(164, 294)
        Me.noteinfattura.Name = "noteinfattura"
        Me.noteinfattura.Size = New System.Drawing.Size(519, 20)
        Me.noteinfattura.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.flaginconversione)
        Me.Panel1.Controls.Add(Me.d_origineolive)
        Me.Panel1.Controls.Add(Me.Origineolive)
        Me.Panel1.Controls.Add(Label54)
        Me.Panel1.Controls.Add(Me.FlagConvenzionale)
        Me.Panel1.Controls.Add(Me.flagbiologico)
        Me.Panel1.Location = New System.Drawing.Point(697, 178)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(122, 112)
        Me.Panel1.TabIndex = 147
        '
        'flaginconversione
        '
        Me.flaginconversione.AutoSize = True
        Me.flaginconversione.Location = New System.Drawing.Point(13, 41)
        Me.flaginconversione.Name = "flaginconversione"
        Me.flaginconversione.Size = New System.Drawing.Size(95, 17)
        Me.flaginconversione.TabIndex = 296
        Me.flaginconversione.Text = "In conversione"
        Me.flaginconversione.UseVisualStyleBackColor = True
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(56, 84)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolive.TabIndex = 295
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Origineolive
        '
        Me.Origineolive.Location = New System.Drawing.Point(13, 84)
        Me.Origineolive.Name = "Origineolive"
        Me.Origineolive.Size = New System.Drawing.Size(37, 20)
        Me.Origineolive.TabIndex = 293
        Me.Origineolive.Text = "1"
        Me.Origineolive.Tipo = TIPO_CAMPO.tint
        '
        'FlagConvenzionale
        '
        Me.FlagConvenzionale.AutoSize = True
        Me.FlagConvenzionale.Checked = True
        Me.FlagConvenzionale.Location = New System.Drawing.Point(13, 3)
        Me.FlagConvenzionale.Name = "FlagConvenzionale"
        Me.FlagConvenzionale.Size = New System.Drawing.Size(95, 17)
        Me.FlagConvenzionale.TabIndex = 143
        Me.FlagConvenzionale.TabStop = True
        Me.FlagConvenzionale.Text = "Convenzionale"
        Me.FlagConvenzionale.UseVisualStyleBackColor = True
        '
        'flagbiologico
        '
        Me.flagbiologico.AutoSize = True
        Me.flagbiologico.Location = New System.Drawing.Point(13, 22)
        Me.flagbiologico.Name = "flagbiologico"
        Me.flagbiologico.Size = New System.Drawing.Size(68, 17)
        Me.flagbiologico.TabIndex = 144
        Me.flagbiologico.Text = "Biologico"
        Me.flagbiologico.UseVisualStyleBackColor = True
        '
        'socio
        '
        Me.socio.AutoSize = True
        Me.socio.Location = New System.Drawing.Point(697, 299)
        Me.socio.Name = "socio"
        Me.socio.Size = New System.Drawing.Size(53, 17)
        Me.socio.TabIndex = 142
        Me.socio.Text = "Socio"
        Me.socio.UseVisualStyleBackColor = True
        '
        'datanascita
        '
        Me.datanascita.Location = New System.Drawing.Point(164, 186)
        Me.datanascita.Name = "datanascita"
        Me.datanascita.Size = New System.Drawing.Size(100, 20)
        Me.datanascita.TabIndex = 10
        Me.datanascita.Tipo = TIPO_CAMPO.tdate
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightGray
        Me.TabPage2.Controls.Add(Me.forzainviosian)
        Me.TabPage2.Controls.Add(Label17)
        Me.TabPage2.Controls.Add(Me.luogodestinazione)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(893, 413)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Altro"
        '
        'forzainviosian
        '
        Me.forzainviosian.AutoSize = True
        Me.forzainviosian.Location = New System.Drawing.Point(164, 118)
        Me.forzainviosian.Name = "forzainviosian"
        Me.forzainviosian.Size = New System.Drawing.Size(105, 17)
        Me.forzainviosian.TabIndex = 127
        Me.forzainviosian.Text = "Forza invio SIAN"
        Me.forzainviosian.UseVisualStyleBackColor = True
        '
        'luogodestinazione
        '
        Me.luogodestinazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.luogodestinazione.Location = New System.Drawing.Point(164, 16)
        Me.luogodestinazione.MaxLength = 255
        Me.luogodestinazione.Multiline = True
        Me.luogodestinazione.Name = "luogodestinazione"
        Me.luogodestinazione.Size = New System.Drawing.Size(519, 90)
        Me.luogodestinazione.TabIndex = 121
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(3, 104)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(122, 43)
        Me.Button2.TabIndex = 143
        Me.Button2.Text = "Movimenti di registro olio"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 155)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 43)
        Me.Button3.TabIndex = 144
        Me.Button3.Text = "Movimenti olio depositato"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'FrmAnagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.BtnChiudi
        Me.ClientSize = New System.Drawing.Size(990, 444)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BtnChiudi)
        Me.Controls.Add(Me.BtnStampaScheda)
        Me.Controls.Add(Me.btnEliminaCliente)
        Me.Controls.Add(Me.Salvabutt)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAnagrafica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anagrafica"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents memo As System.Windows.Forms.TextBox
    Friend WithEvents Note As System.Windows.Forms.TextBox
    Friend WithEvents contrada As System.Windows.Forms.TextBox
    Friend WithEvents codicefiscale As System.Windows.Forms.TextBox
    Friend WithEvents partitaiva As System.Windows.Forms.TextBox
    Friend WithEvents cellulare As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Provincia As System.Windows.Forms.TextBox
    Friend WithEvents città As System.Windows.Forms.TextBox
    Friend WithEvents cap As System.Windows.Forms.TextBox
    Friend WithEvents Indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents cognome As System.Windows.Forms.TextBox
    Friend WithEvents BtnStampaScheda As System.Windows.Forms.Button
    Friend WithEvents btnEliminaCliente As System.Windows.Forms.Button
    Friend WithEvents idnum As System.Windows.Forms.Label
    Friend WithEvents Salvabutt As System.Windows.Forms.Button
    Friend WithEvents BtnChiudi As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents inviata As System.Windows.Forms.CheckBox
    Friend WithEvents Tipologiasoggetto As System.Windows.Forms.ComboBox
    Friend WithEvents Statoditta As System.Windows.Forms.ComboBox
    Friend WithEvents codicenazione As System.Windows.Forms.TextBox
    Friend WithEvents datanascita As TestoG
    Friend WithEvents Luogonascita As System.Windows.Forms.TextBox
    Friend WithEvents Emissionefattura As System.Windows.Forms.RadioButton
    Friend WithEvents Emissioneautofattura As System.Windows.Forms.RadioButton
    Friend WithEvents contr As System.Windows.Forms.Label
    Friend WithEvents CalcoloCF As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents luogodestinazione As System.Windows.Forms.TextBox
    Friend WithEvents forzainviosian As System.Windows.Forms.CheckBox
    Friend WithEvents socio As System.Windows.Forms.CheckBox
    Friend WithEvents flagbiologico As System.Windows.Forms.RadioButton
    Friend WithEvents FlagConvenzionale As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents noteinfattura As System.Windows.Forms.TextBox
    Friend WithEvents Origineolive As TestoG
    Friend WithEvents d_origineolive As System.Windows.Forms.Label
    Friend WithEvents codicesoggettosian As System.Windows.Forms.TextBox
    Friend WithEvents nrsilosassegnato As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents prezzomolitura2 As System.Windows.Forms.CheckBox
    Friend WithEvents flaginconversione As System.Windows.Forms.RadioButton
End Class
