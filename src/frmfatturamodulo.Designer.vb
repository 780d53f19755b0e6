<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmfatturamodulo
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
        Dim Label15 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmfatturamodulo))
        Me.Imposta1 = New System.Windows.Forms.Label
        Me.iva1 = New System.Windows.Forms.Label
        Me.totaleimponibile1 = New System.Windows.Forms.Label
        Me.codiva1 = New System.Windows.Forms.Label
        Me.prezzot1 = New System.Windows.Forms.Label
        Me.prezzo1 = New System.Windows.Forms.Label
        Me.Quantita1 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CodCliente = New System.Windows.Forms.Label
        Me.Partitaiva = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Fatturanumero = New System.Windows.Forms.Label
        Me.tipodocumento = New System.Windows.Forms.Label
        Me.clientedenominazione = New System.Windows.Forms.Label
        Me.Fatturadata = New System.Windows.Forms.Label
        Me.Notetestata = New System.Windows.Forms.Label
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.totalefattura = New System.Windows.Forms.Label
        Me.descrizione1 = New System.Windows.Forms.Label
        Me.Um1 = New System.Windows.Forms.Label
        Me.fraseriscossione = New System.Windows.Forms.Label
        Me.codiva2 = New System.Windows.Forms.Label
        Me.prezzot2 = New System.Windows.Forms.Label
        Me.prezzo2 = New System.Windows.Forms.Label
        Me.Quantita2 = New System.Windows.Forms.Label
        Me.Descrizione2 = New System.Windows.Forms.Label
        Me.um2 = New System.Windows.Forms.Label
        Me.codiva3 = New System.Windows.Forms.Label
        Me.prezzot3 = New System.Windows.Forms.Label
        Me.prezzo3 = New System.Windows.Forms.Label
        Me.Quantita3 = New System.Windows.Forms.Label
        Me.Descrizione3 = New System.Windows.Forms.Label
        Me.um3 = New System.Windows.Forms.Label
        Me.codiva4 = New System.Windows.Forms.Label
        Me.prezzot4 = New System.Windows.Forms.Label
        Me.prezzo4 = New System.Windows.Forms.Label
        Me.Quantita4 = New System.Windows.Forms.Label
        Me.Descrizione4 = New System.Windows.Forms.Label
        Me.um4 = New System.Windows.Forms.Label
        Me.codiva5 = New System.Windows.Forms.Label
        Me.prezzot5 = New System.Windows.Forms.Label
        Me.prezzo5 = New System.Windows.Forms.Label
        Me.Quantita5 = New System.Windows.Forms.Label
        Me.Descrizione5 = New System.Windows.Forms.Label
        Me.um5 = New System.Windows.Forms.Label
        Me.codiva6 = New System.Windows.Forms.Label
        Me.prezzot6 = New System.Windows.Forms.Label
        Me.prezzo6 = New System.Windows.Forms.Label
        Me.Quantita6 = New System.Windows.Forms.Label
        Me.Descrizione6 = New System.Windows.Forms.Label
        Me.um6 = New System.Windows.Forms.Label
        Me.codiva7 = New System.Windows.Forms.Label
        Me.prezzot7 = New System.Windows.Forms.Label
        Me.prezzo7 = New System.Windows.Forms.Label
        Me.Quantita7 = New System.Windows.Forms.Label
        Me.um7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.imposta2 = New System.Windows.Forms.Label
        Me.Iva2 = New System.Windows.Forms.Label
        Me.totaleimponibile2 = New System.Windows.Forms.Label
        Me.Dizione_TotaleFattura = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.piepagina = New System.Windows.Forms.Label
        Me.codiva8 = New System.Windows.Forms.Label
        Me.prezzot8 = New System.Windows.Forms.Label
        Me.pre = New System.Windows.Forms.Label
        Me.quantita8 = New System.Windows.Forms.Label
        Me.descrizione8 = New System.Windows.Forms.Label
        Me.um8 = New System.Windows.Forms.Label
        Me.codiva9 = New System.Windows.Forms.Label
        Me.prezzot9 = New System.Windows.Forms.Label
        Me.prezzo9 = New System.Windows.Forms.Label
        Me.quantita9 = New System.Windows.Forms.Label
        Me.descrizione9 = New System.Windows.Forms.Label
        Me.u = New System.Windows.Forms.Label
        Me.codiva10 = New System.Windows.Forms.Label
        Me.prezzot10 = New System.Windows.Forms.Label
        Me.prezzo10 = New System.Windows.Forms.Label
        Me.quantita10 = New System.Windows.Forms.Label
        Me.descrizione10 = New System.Windows.Forms.Label
        Me.um10 = New System.Windows.Forms.Label
        Me.codiva11 = New System.Windows.Forms.Label
        Me.prezzot11 = New System.Windows.Forms.Label
        Me.prezzo11 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.descrizione11 = New System.Windows.Forms.Label
        Me.um11 = New System.Windows.Forms.Label
        Me.codiva12 = New System.Windows.Forms.Label
        Me.prezzot12 = New System.Windows.Forms.Label
        Me.prezzo12 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.descrizione12 = New System.Windows.Forms.Label
        Me.um12 = New System.Windows.Forms.Label
        Me.notesottorighe = New System.Windows.Forms.Label
        Me.Intestazione1 = New System.Windows.Forms.Label
        Me.Intestazione2 = New System.Windows.Forms.Label
        Me.annotazioni = New System.Windows.Forms.Label
        Me.griglia = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.um = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.quantita = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.prezzou = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sconto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.prezzot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codiceiva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grigliaiva = New System.Windows.Forms.DataGridView
        Me.Totaleimponibile = New System.Windows.Forms.Label
        Me.Totaleimposta = New System.Windows.Forms.Label
        Me.npag = New System.Windows.Forms.Label
        Me.idci = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ci = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.imponibile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.imposta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Label15 = New System.Windows.Forms.Label
        Label14 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grigliaiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(733, 411)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(32, 20)
        Label15.TabIndex = 342
        Label15.Text = "Iva"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(653, 411)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(81, 20)
        Label14.TabIndex = 341
        Label14.Text = "Imponibile"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(552, 411)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(101, 20)
        Label9.TabIndex = 340
        Label9.Text = "Prezzo"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(442, 411)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(109, 20)
        Label8.TabIndex = 339
        Label8.Text = "Quantità"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(13, 411)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(389, 20)
        Label5.TabIndex = 322
        Label5.Text = "Descrizione"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(402, 411)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(40, 20)
        Label7.TabIndex = 321
        Label7.Text = "UM"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Imposta1
        '
        Me.Imposta1.BackColor = System.Drawing.Color.White
        Me.Imposta1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Imposta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imposta1.Location = New System.Drawing.Point(528, 904)
        Me.Imposta1.Name = "Imposta1"
        Me.Imposta1.Size = New System.Drawing.Size(96, 20)
        Me.Imposta1.TabIndex = 349
        Me.Imposta1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iva1
        '
        Me.iva1.BackColor = System.Drawing.Color.White
        Me.iva1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iva1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iva1.Location = New System.Drawing.Point(465, 904)
        Me.iva1.Name = "iva1"
        Me.iva1.Size = New System.Drawing.Size(57, 20)
        Me.iva1.TabIndex = 348
        Me.iva1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'totaleimponibile1
        '
        Me.totaleimponibile1.BackColor = System.Drawing.Color.White
        Me.totaleimponibile1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totaleimponibile1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totaleimponibile1.Location = New System.Drawing.Point(328, 904)
        Me.totaleimponibile1.Name = "totaleimponibile1"
        Me.totaleimponibile1.Size = New System.Drawing.Size(134, 20)
        Me.totaleimponibile1.TabIndex = 347
        Me.totaleimponibile1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva1
        '
        Me.codiva1.BackColor = System.Drawing.Color.White
        Me.codiva1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva1.Location = New System.Drawing.Point(733, 431)
        Me.codiva1.Name = "codiva1"
        Me.codiva1.Size = New System.Drawing.Size(32, 24)
        Me.codiva1.TabIndex = 346
        Me.codiva1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot1
        '
        Me.prezzot1.BackColor = System.Drawing.Color.White
        Me.prezzot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot1.Location = New System.Drawing.Point(653, 431)
        Me.prezzot1.Name = "prezzot1"
        Me.prezzot1.Size = New System.Drawing.Size(82, 24)
        Me.prezzot1.TabIndex = 345
        Me.prezzot1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo1
        '
        Me.prezzo1.BackColor = System.Drawing.Color.White
        Me.prezzo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo1.Location = New System.Drawing.Point(552, 431)
        Me.prezzo1.Name = "prezzo1"
        Me.prezzo1.Size = New System.Drawing.Size(101, 24)
        Me.prezzo1.TabIndex = 344
        Me.prezzo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita1
        '
        Me.Quantita1.BackColor = System.Drawing.Color.White
        Me.Quantita1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita1.Location = New System.Drawing.Point(442, 431)
        Me.Quantita1.Name = "Quantita1"
        Me.Quantita1.Size = New System.Drawing.Size(109, 24)
        Me.Quantita1.TabIndex = 343
        Me.Quantita1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDocument1
        '
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(514, 374)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(159, 13)
        Me.Label4.TabIndex = 338
        Me.Label4.Text = "Partita iva e codice fiscale"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(405, 375)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 12)
        Me.Label6.TabIndex = 337
        Me.Label6.Text = "Cod. cliente"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodCliente
        '
        Me.CodCliente.BackColor = System.Drawing.Color.White
        Me.CodCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodCliente.Location = New System.Drawing.Point(402, 371)
        Me.CodCliente.Name = "CodCliente"
        Me.CodCliente.Size = New System.Drawing.Size(112, 40)
        Me.CodCliente.TabIndex = 336
        Me.CodCliente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Partitaiva
        '
        Me.Partitaiva.BackColor = System.Drawing.Color.White
        Me.Partitaiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Partitaiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Partitaiva.Location = New System.Drawing.Point(513, 379)
        Me.Partitaiva.Name = "Partitaiva"
        Me.Partitaiva.Size = New System.Drawing.Size(252, 40)
        Me.Partitaiva.TabIndex = 335
        Me.Partitaiva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(408, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 26)
        Me.Label3.TabIndex = 334
        Me.Label3.Text = "Cliente"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(268, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 333
        Me.Label2.Text = "Data"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(159, 211)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 332
        Me.Label1.Text = "N."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fatturanumero
        '
        Me.Fatturanumero.BackColor = System.Drawing.Color.White
        Me.Fatturanumero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fatturanumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fatturanumero.Location = New System.Drawing.Point(156, 207)
        Me.Fatturanumero.Name = "Fatturanumero"
        Me.Fatturanumero.Size = New System.Drawing.Size(112, 40)
        Me.Fatturanumero.TabIndex = 325
        Me.Fatturanumero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tipodocumento
        '
        Me.tipodocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tipodocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tipodocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipodocumento.Location = New System.Drawing.Point(13, 207)
        Me.tipodocumento.Name = "tipodocumento"
        Me.tipodocumento.Size = New System.Drawing.Size(144, 40)
        Me.tipodocumento.TabIndex = 324
        Me.tipodocumento.Text = "Fattura"
        Me.tipodocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'clientedenominazione
        '
        Me.clientedenominazione.BackColor = System.Drawing.Color.White
        Me.clientedenominazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clientedenominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clientedenominazione.Location = New System.Drawing.Point(402, 207)
        Me.clientedenominazione.Name = "clientedenominazione"
        Me.clientedenominazione.Size = New System.Drawing.Size(363, 164)
        Me.clientedenominazione.TabIndex = 323
        Me.clientedenominazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fatturadata
        '
        Me.Fatturadata.BackColor = System.Drawing.Color.White
        Me.Fatturadata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fatturadata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fatturadata.Location = New System.Drawing.Point(267, 207)
        Me.Fatturadata.Name = "Fatturadata"
        Me.Fatturadata.Size = New System.Drawing.Size(135, 40)
        Me.Fatturadata.TabIndex = 320
        Me.Fatturadata.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Notetestata
        '
        Me.Notetestata.BackColor = System.Drawing.Color.White
        Me.Notetestata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Notetestata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notetestata.Location = New System.Drawing.Point(13, 248)
        Me.Notetestata.Name = "Notetestata"
        Me.Notetestata.Size = New System.Drawing.Size(389, 163)
        Me.Notetestata.TabIndex = 330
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
        'totalefattura
        '
        Me.totalefattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.totalefattura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totalefattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalefattura.Location = New System.Drawing.Point(630, 904)
        Me.totalefattura.Name = "totalefattura"
        Me.totalefattura.Size = New System.Drawing.Size(135, 44)
        Me.totalefattura.TabIndex = 328
        Me.totalefattura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'descrizione1
        '
        Me.descrizione1.BackColor = System.Drawing.Color.White
        Me.descrizione1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione1.Location = New System.Drawing.Point(13, 431)
        Me.descrizione1.Name = "descrizione1"
        Me.descrizione1.Size = New System.Drawing.Size(389, 51)
        Me.descrizione1.TabIndex = 327
        '
        'Um1
        '
        Me.Um1.BackColor = System.Drawing.Color.White
        Me.Um1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Um1.Location = New System.Drawing.Point(402, 431)
        Me.Um1.Name = "Um1"
        Me.Um1.Size = New System.Drawing.Size(40, 24)
        Me.Um1.TabIndex = 326
        Me.Um1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraseriscossione
        '
        Me.fraseriscossione.BackColor = System.Drawing.Color.White
        Me.fraseriscossione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fraseriscossione.Location = New System.Drawing.Point(12, 843)
        Me.fraseriscossione.Name = "fraseriscossione"
        Me.fraseriscossione.Size = New System.Drawing.Size(539, 39)
        Me.fraseriscossione.TabIndex = 350
        Me.fraseriscossione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'codiva2
        '
        Me.codiva2.BackColor = System.Drawing.Color.White
        Me.codiva2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva2.Location = New System.Drawing.Point(733, 482)
        Me.codiva2.Name = "codiva2"
        Me.codiva2.Size = New System.Drawing.Size(32, 24)
        Me.codiva2.TabIndex = 357
        Me.codiva2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot2
        '
        Me.prezzot2.BackColor = System.Drawing.Color.White
        Me.prezzot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot2.Location = New System.Drawing.Point(653, 482)
        Me.prezzot2.Name = "prezzot2"
        Me.prezzot2.Size = New System.Drawing.Size(82, 24)
        Me.prezzot2.TabIndex = 356
        Me.prezzot2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo2
        '
        Me.prezzo2.BackColor = System.Drawing.Color.White
        Me.prezzo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo2.Location = New System.Drawing.Point(552, 482)
        Me.prezzo2.Name = "prezzo2"
        Me.prezzo2.Size = New System.Drawing.Size(101, 24)
        Me.prezzo2.TabIndex = 355
        Me.prezzo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita2
        '
        Me.Quantita2.BackColor = System.Drawing.Color.White
        Me.Quantita2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita2.Location = New System.Drawing.Point(442, 482)
        Me.Quantita2.Name = "Quantita2"
        Me.Quantita2.Size = New System.Drawing.Size(109, 24)
        Me.Quantita2.TabIndex = 354
        Me.Quantita2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Descrizione2
        '
        Me.Descrizione2.BackColor = System.Drawing.Color.White
        Me.Descrizione2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione2.Location = New System.Drawing.Point(13, 482)
        Me.Descrizione2.Name = "Descrizione2"
        Me.Descrizione2.Size = New System.Drawing.Size(389, 48)
        Me.Descrizione2.TabIndex = 353
        '
        'um2
        '
        Me.um2.BackColor = System.Drawing.Color.White
        Me.um2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um2.Location = New System.Drawing.Point(402, 482)
        Me.um2.Name = "um2"
        Me.um2.Size = New System.Drawing.Size(40, 24)
        Me.um2.TabIndex = 352
        Me.um2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva3
        '
        Me.codiva3.BackColor = System.Drawing.Color.White
        Me.codiva3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva3.Location = New System.Drawing.Point(732, 530)
        Me.codiva3.Name = "codiva3"
        Me.codiva3.Size = New System.Drawing.Size(32, 24)
        Me.codiva3.TabIndex = 363
        Me.codiva3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot3
        '
        Me.prezzot3.BackColor = System.Drawing.Color.White
        Me.prezzot3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot3.Location = New System.Drawing.Point(652, 530)
        Me.prezzot3.Name = "prezzot3"
        Me.prezzot3.Size = New System.Drawing.Size(82, 24)
        Me.prezzot3.TabIndex = 362
        Me.prezzot3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo3
        '
        Me.prezzo3.BackColor = System.Drawing.Color.White
        Me.prezzo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo3.Location = New System.Drawing.Point(551, 530)
        Me.prezzo3.Name = "prezzo3"
        Me.prezzo3.Size = New System.Drawing.Size(101, 24)
        Me.prezzo3.TabIndex = 361
        Me.prezzo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita3
        '
        Me.Quantita3.BackColor = System.Drawing.Color.White
        Me.Quantita3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita3.Location = New System.Drawing.Point(441, 530)
        Me.Quantita3.Name = "Quantita3"
        Me.Quantita3.Size = New System.Drawing.Size(109, 24)
        Me.Quantita3.TabIndex = 360
        Me.Quantita3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Descrizione3
        '
        Me.Descrizione3.BackColor = System.Drawing.Color.White
        Me.Descrizione3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione3.Location = New System.Drawing.Point(13, 530)
        Me.Descrizione3.Name = "Descrizione3"
        Me.Descrizione3.Size = New System.Drawing.Size(389, 48)
        Me.Descrizione3.TabIndex = 359
        '
        'um3
        '
        Me.um3.BackColor = System.Drawing.Color.White
        Me.um3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um3.Location = New System.Drawing.Point(402, 530)
        Me.um3.Name = "um3"
        Me.um3.Size = New System.Drawing.Size(40, 24)
        Me.um3.TabIndex = 358
        Me.um3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva4
        '
        Me.codiva4.BackColor = System.Drawing.Color.White
        Me.codiva4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva4.Location = New System.Drawing.Point(733, 578)
        Me.codiva4.Name = "codiva4"
        Me.codiva4.Size = New System.Drawing.Size(32, 24)
        Me.codiva4.TabIndex = 369
        Me.codiva4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot4
        '
        Me.prezzot4.BackColor = System.Drawing.Color.White
        Me.prezzot4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot4.Location = New System.Drawing.Point(653, 578)
        Me.prezzot4.Name = "prezzot4"
        Me.prezzot4.Size = New System.Drawing.Size(82, 24)
        Me.prezzot4.TabIndex = 368
        Me.prezzot4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo4
        '
        Me.prezzo4.BackColor = System.Drawing.Color.White
        Me.prezzo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo4.Location = New System.Drawing.Point(552, 578)
        Me.prezzo4.Name = "prezzo4"
        Me.prezzo4.Size = New System.Drawing.Size(101, 24)
        Me.prezzo4.TabIndex = 367
        Me.prezzo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita4
        '
        Me.Quantita4.BackColor = System.Drawing.Color.White
        Me.Quantita4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita4.Location = New System.Drawing.Point(442, 578)
        Me.Quantita4.Name = "Quantita4"
        Me.Quantita4.Size = New System.Drawing.Size(109, 24)
        Me.Quantita4.TabIndex = 366
        Me.Quantita4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Descrizione4
        '
        Me.Descrizione4.BackColor = System.Drawing.Color.White
        Me.Descrizione4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione4.Location = New System.Drawing.Point(13, 578)
        Me.Descrizione4.Name = "Descrizione4"
        Me.Descrizione4.Size = New System.Drawing.Size(389, 48)
        Me.Descrizione4.TabIndex = 365
        Me.Descrizione4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um4
        '
        Me.um4.BackColor = System.Drawing.Color.White
        Me.um4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um4.Location = New System.Drawing.Point(402, 578)
        Me.um4.Name = "um4"
        Me.um4.Size = New System.Drawing.Size(40, 24)
        Me.um4.TabIndex = 364
        Me.um4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva5
        '
        Me.codiva5.BackColor = System.Drawing.Color.White
        Me.codiva5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva5.Location = New System.Drawing.Point(732, 578)
        Me.codiva5.Name = "codiva5"
        Me.codiva5.Size = New System.Drawing.Size(32, 24)
        Me.codiva5.TabIndex = 375
        Me.codiva5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot5
        '
        Me.prezzot5.BackColor = System.Drawing.Color.White
        Me.prezzot5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot5.Location = New System.Drawing.Point(652, 578)
        Me.prezzot5.Name = "prezzot5"
        Me.prezzot5.Size = New System.Drawing.Size(82, 24)
        Me.prezzot5.TabIndex = 374
        Me.prezzot5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo5
        '
        Me.prezzo5.BackColor = System.Drawing.Color.White
        Me.prezzo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo5.Location = New System.Drawing.Point(551, 578)
        Me.prezzo5.Name = "prezzo5"
        Me.prezzo5.Size = New System.Drawing.Size(101, 24)
        Me.prezzo5.TabIndex = 373
        Me.prezzo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita5
        '
        Me.Quantita5.BackColor = System.Drawing.Color.White
        Me.Quantita5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita5.Location = New System.Drawing.Point(442, 578)
        Me.Quantita5.Name = "Quantita5"
        Me.Quantita5.Size = New System.Drawing.Size(109, 24)
        Me.Quantita5.TabIndex = 372
        Me.Quantita5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Descrizione5
        '
        Me.Descrizione5.BackColor = System.Drawing.Color.White
        Me.Descrizione5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione5.Location = New System.Drawing.Point(10, 614)
        Me.Descrizione5.Name = "Descrizione5"
        Me.Descrizione5.Size = New System.Drawing.Size(389, 24)
        Me.Descrizione5.TabIndex = 371
        Me.Descrizione5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um5
        '
        Me.um5.BackColor = System.Drawing.Color.White
        Me.um5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um5.Location = New System.Drawing.Point(402, 578)
        Me.um5.Name = "um5"
        Me.um5.Size = New System.Drawing.Size(40, 24)
        Me.um5.TabIndex = 370
        Me.um5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva6
        '
        Me.codiva6.BackColor = System.Drawing.Color.White
        Me.codiva6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva6.Location = New System.Drawing.Point(733, 578)
        Me.codiva6.Name = "codiva6"
        Me.codiva6.Size = New System.Drawing.Size(32, 24)
        Me.codiva6.TabIndex = 381
        Me.codiva6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot6
        '
        Me.prezzot6.BackColor = System.Drawing.Color.White
        Me.prezzot6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot6.Location = New System.Drawing.Point(653, 578)
        Me.prezzot6.Name = "prezzot6"
        Me.prezzot6.Size = New System.Drawing.Size(82, 24)
        Me.prezzot6.TabIndex = 380
        Me.prezzot6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo6
        '
        Me.prezzo6.BackColor = System.Drawing.Color.White
        Me.prezzo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo6.Location = New System.Drawing.Point(552, 578)
        Me.prezzo6.Name = "prezzo6"
        Me.prezzo6.Size = New System.Drawing.Size(101, 24)
        Me.prezzo6.TabIndex = 379
        Me.prezzo6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita6
        '
        Me.Quantita6.BackColor = System.Drawing.Color.White
        Me.Quantita6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita6.Location = New System.Drawing.Point(442, 578)
        Me.Quantita6.Name = "Quantita6"
        Me.Quantita6.Size = New System.Drawing.Size(109, 24)
        Me.Quantita6.TabIndex = 378
        Me.Quantita6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Descrizione6
        '
        Me.Descrizione6.BackColor = System.Drawing.Color.White
        Me.Descrizione6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione6.Location = New System.Drawing.Point(12, 602)
        Me.Descrizione6.Name = "Descrizione6"
        Me.Descrizione6.Size = New System.Drawing.Size(389, 48)
        Me.Descrizione6.TabIndex = 377
        Me.Descrizione6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um6
        '
        Me.um6.BackColor = System.Drawing.Color.White
        Me.um6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um6.Location = New System.Drawing.Point(402, 578)
        Me.um6.Name = "um6"
        Me.um6.Size = New System.Drawing.Size(40, 24)
        Me.um6.TabIndex = 376
        Me.um6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva7
        '
        Me.codiva7.BackColor = System.Drawing.Color.White
        Me.codiva7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva7.Location = New System.Drawing.Point(733, 602)
        Me.codiva7.Name = "codiva7"
        Me.codiva7.Size = New System.Drawing.Size(32, 24)
        Me.codiva7.TabIndex = 387
        Me.codiva7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot7
        '
        Me.prezzot7.BackColor = System.Drawing.Color.White
        Me.prezzot7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot7.Location = New System.Drawing.Point(653, 602)
        Me.prezzot7.Name = "prezzot7"
        Me.prezzot7.Size = New System.Drawing.Size(82, 24)
        Me.prezzot7.TabIndex = 386
        Me.prezzot7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo7
        '
        Me.prezzo7.BackColor = System.Drawing.Color.White
        Me.prezzo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo7.Location = New System.Drawing.Point(552, 602)
        Me.prezzo7.Name = "prezzo7"
        Me.prezzo7.Size = New System.Drawing.Size(101, 24)
        Me.prezzo7.TabIndex = 385
        Me.prezzo7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quantita7
        '
        Me.Quantita7.BackColor = System.Drawing.Color.White
        Me.Quantita7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantita7.Location = New System.Drawing.Point(442, 602)
        Me.Quantita7.Name = "Quantita7"
        Me.Quantita7.Size = New System.Drawing.Size(109, 24)
        Me.Quantita7.TabIndex = 384
        Me.Quantita7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'um7
        '
        Me.um7.BackColor = System.Drawing.Color.White
        Me.um7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um7.Location = New System.Drawing.Point(402, 602)
        Me.um7.Name = "um7"
        Me.um7.Size = New System.Drawing.Size(40, 24)
        Me.um7.TabIndex = 382
        Me.um7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(667, 843)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 16)
        Me.Label10.TabIndex = 388
        Me.Label10.Text = "Totale imponibile"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(529, 884)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 20)
        Me.Label24.TabIndex = 401
        Me.Label24.Text = "imposta"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(466, 884)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(57, 20)
        Me.Label25.TabIndex = 400
        Me.Label25.Text = "Iva %"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(329, 884)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(134, 20)
        Me.Label26.TabIndex = 399
        Me.Label26.Text = "Imponibile"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imposta2
        '
        Me.imposta2.BackColor = System.Drawing.Color.White
        Me.imposta2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imposta2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imposta2.Location = New System.Drawing.Point(532, 928)
        Me.imposta2.Name = "imposta2"
        Me.imposta2.Size = New System.Drawing.Size(92, 20)
        Me.imposta2.TabIndex = 405
        Me.imposta2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Iva2
        '
        Me.Iva2.BackColor = System.Drawing.Color.White
        Me.Iva2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Iva2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iva2.Location = New System.Drawing.Point(465, 928)
        Me.Iva2.Name = "Iva2"
        Me.Iva2.Size = New System.Drawing.Size(57, 20)
        Me.Iva2.TabIndex = 404
        Me.Iva2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'totaleimponibile2
        '
        Me.totaleimponibile2.BackColor = System.Drawing.Color.White
        Me.totaleimponibile2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totaleimponibile2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totaleimponibile2.Location = New System.Drawing.Point(329, 928)
        Me.totaleimponibile2.Name = "totaleimponibile2"
        Me.totaleimponibile2.Size = New System.Drawing.Size(134, 20)
        Me.totaleimponibile2.TabIndex = 403
        Me.totaleimponibile2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dizione_TotaleFattura
        '
        Me.Dizione_TotaleFattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Dizione_TotaleFattura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dizione_TotaleFattura.Location = New System.Drawing.Point(630, 884)
        Me.Dizione_TotaleFattura.Name = "Dizione_TotaleFattura"
        Me.Dizione_TotaleFattura.Size = New System.Drawing.Size(135, 20)
        Me.Dizione_TotaleFattura.TabIndex = 406
        Me.Dizione_TotaleFattura.Text = "Totale fattura"
        Me.Dizione_TotaleFattura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(13, 889)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 10)
        Me.Label23.TabIndex = 407
        Me.Label23.Text = "Annotazioni"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(12, 882)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(310, 71)
        Me.Label31.TabIndex = 408
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'piepagina
        '
        Me.piepagina.BackColor = System.Drawing.Color.White
        Me.piepagina.Location = New System.Drawing.Point(13, 973)
        Me.piepagina.Name = "piepagina"
        Me.piepagina.Size = New System.Drawing.Size(751, 143)
        Me.piepagina.TabIndex = 413
        '
        'codiva8
        '
        Me.codiva8.BackColor = System.Drawing.Color.White
        Me.codiva8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva8.Location = New System.Drawing.Point(733, 626)
        Me.codiva8.Name = "codiva8"
        Me.codiva8.Size = New System.Drawing.Size(32, 24)
        Me.codiva8.TabIndex = 419
        Me.codiva8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot8
        '
        Me.prezzot8.BackColor = System.Drawing.Color.White
        Me.prezzot8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot8.Location = New System.Drawing.Point(653, 626)
        Me.prezzot8.Name = "prezzot8"
        Me.prezzot8.Size = New System.Drawing.Size(82, 24)
        Me.prezzot8.TabIndex = 418
        Me.prezzot8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pre
        '
        Me.pre.BackColor = System.Drawing.Color.White
        Me.pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pre.Location = New System.Drawing.Point(552, 626)
        Me.pre.Name = "pre"
        Me.pre.Size = New System.Drawing.Size(101, 24)
        Me.pre.TabIndex = 417
        Me.pre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'quantita8
        '
        Me.quantita8.BackColor = System.Drawing.Color.White
        Me.quantita8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantita8.Location = New System.Drawing.Point(442, 626)
        Me.quantita8.Name = "quantita8"
        Me.quantita8.Size = New System.Drawing.Size(109, 24)
        Me.quantita8.TabIndex = 416
        Me.quantita8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'descrizione8
        '
        Me.descrizione8.BackColor = System.Drawing.Color.White
        Me.descrizione8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione8.Location = New System.Drawing.Point(13, 626)
        Me.descrizione8.Name = "descrizione8"
        Me.descrizione8.Size = New System.Drawing.Size(389, 24)
        Me.descrizione8.TabIndex = 415
        Me.descrizione8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um8
        '
        Me.um8.BackColor = System.Drawing.Color.White
        Me.um8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um8.Location = New System.Drawing.Point(402, 626)
        Me.um8.Name = "um8"
        Me.um8.Size = New System.Drawing.Size(40, 24)
        Me.um8.TabIndex = 414
        Me.um8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva9
        '
        Me.codiva9.BackColor = System.Drawing.Color.White
        Me.codiva9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva9.Location = New System.Drawing.Point(733, 650)
        Me.codiva9.Name = "codiva9"
        Me.codiva9.Size = New System.Drawing.Size(32, 24)
        Me.codiva9.TabIndex = 425
        Me.codiva9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot9
        '
        Me.prezzot9.BackColor = System.Drawing.Color.White
        Me.prezzot9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot9.Location = New System.Drawing.Point(653, 650)
        Me.prezzot9.Name = "prezzot9"
        Me.prezzot9.Size = New System.Drawing.Size(82, 24)
        Me.prezzot9.TabIndex = 424
        Me.prezzot9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo9
        '
        Me.prezzo9.BackColor = System.Drawing.Color.White
        Me.prezzo9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo9.Location = New System.Drawing.Point(552, 650)
        Me.prezzo9.Name = "prezzo9"
        Me.prezzo9.Size = New System.Drawing.Size(101, 24)
        Me.prezzo9.TabIndex = 423
        Me.prezzo9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'quantita9
        '
        Me.quantita9.BackColor = System.Drawing.Color.White
        Me.quantita9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantita9.Location = New System.Drawing.Point(442, 650)
        Me.quantita9.Name = "quantita9"
        Me.quantita9.Size = New System.Drawing.Size(109, 24)
        Me.quantita9.TabIndex = 422
        Me.quantita9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'descrizione9
        '
        Me.descrizione9.BackColor = System.Drawing.Color.White
        Me.descrizione9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione9.Location = New System.Drawing.Point(13, 650)
        Me.descrizione9.Name = "descrizione9"
        Me.descrizione9.Size = New System.Drawing.Size(389, 24)
        Me.descrizione9.TabIndex = 421
        Me.descrizione9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'u
        '
        Me.u.BackColor = System.Drawing.Color.White
        Me.u.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u.Location = New System.Drawing.Point(402, 650)
        Me.u.Name = "u"
        Me.u.Size = New System.Drawing.Size(40, 24)
        Me.u.TabIndex = 420
        Me.u.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva10
        '
        Me.codiva10.BackColor = System.Drawing.Color.White
        Me.codiva10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva10.Location = New System.Drawing.Point(733, 674)
        Me.codiva10.Name = "codiva10"
        Me.codiva10.Size = New System.Drawing.Size(32, 24)
        Me.codiva10.TabIndex = 431
        Me.codiva10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot10
        '
        Me.prezzot10.BackColor = System.Drawing.Color.White
        Me.prezzot10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot10.Location = New System.Drawing.Point(653, 674)
        Me.prezzot10.Name = "prezzot10"
        Me.prezzot10.Size = New System.Drawing.Size(82, 24)
        Me.prezzot10.TabIndex = 430
        Me.prezzot10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo10
        '
        Me.prezzo10.BackColor = System.Drawing.Color.White
        Me.prezzo10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo10.Location = New System.Drawing.Point(552, 674)
        Me.prezzo10.Name = "prezzo10"
        Me.prezzo10.Size = New System.Drawing.Size(101, 24)
        Me.prezzo10.TabIndex = 429
        Me.prezzo10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'quantita10
        '
        Me.quantita10.BackColor = System.Drawing.Color.White
        Me.quantita10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantita10.Location = New System.Drawing.Point(442, 674)
        Me.quantita10.Name = "quantita10"
        Me.quantita10.Size = New System.Drawing.Size(109, 24)
        Me.quantita10.TabIndex = 428
        Me.quantita10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'descrizione10
        '
        Me.descrizione10.BackColor = System.Drawing.Color.White
        Me.descrizione10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione10.Location = New System.Drawing.Point(13, 674)
        Me.descrizione10.Name = "descrizione10"
        Me.descrizione10.Size = New System.Drawing.Size(389, 24)
        Me.descrizione10.TabIndex = 427
        Me.descrizione10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um10
        '
        Me.um10.BackColor = System.Drawing.Color.White
        Me.um10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um10.Location = New System.Drawing.Point(402, 674)
        Me.um10.Name = "um10"
        Me.um10.Size = New System.Drawing.Size(40, 24)
        Me.um10.TabIndex = 426
        Me.um10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva11
        '
        Me.codiva11.BackColor = System.Drawing.Color.White
        Me.codiva11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva11.Location = New System.Drawing.Point(733, 698)
        Me.codiva11.Name = "codiva11"
        Me.codiva11.Size = New System.Drawing.Size(32, 24)
        Me.codiva11.TabIndex = 437
        Me.codiva11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot11
        '
        Me.prezzot11.BackColor = System.Drawing.Color.White
        Me.prezzot11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot11.Location = New System.Drawing.Point(653, 698)
        Me.prezzot11.Name = "prezzot11"
        Me.prezzot11.Size = New System.Drawing.Size(82, 24)
        Me.prezzot11.TabIndex = 436
        Me.prezzot11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo11
        '
        Me.prezzo11.BackColor = System.Drawing.Color.White
        Me.prezzo11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo11.Location = New System.Drawing.Point(552, 698)
        Me.prezzo11.Name = "prezzo11"
        Me.prezzo11.Size = New System.Drawing.Size(101, 24)
        Me.prezzo11.TabIndex = 435
        Me.prezzo11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(442, 698)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(109, 24)
        Me.Label54.TabIndex = 434
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'descrizione11
        '
        Me.descrizione11.BackColor = System.Drawing.Color.White
        Me.descrizione11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione11.Location = New System.Drawing.Point(13, 698)
        Me.descrizione11.Name = "descrizione11"
        Me.descrizione11.Size = New System.Drawing.Size(389, 24)
        Me.descrizione11.TabIndex = 433
        Me.descrizione11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um11
        '
        Me.um11.BackColor = System.Drawing.Color.White
        Me.um11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um11.Location = New System.Drawing.Point(402, 698)
        Me.um11.Name = "um11"
        Me.um11.Size = New System.Drawing.Size(40, 24)
        Me.um11.TabIndex = 432
        Me.um11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'codiva12
        '
        Me.codiva12.BackColor = System.Drawing.Color.White
        Me.codiva12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiva12.Location = New System.Drawing.Point(733, 722)
        Me.codiva12.Name = "codiva12"
        Me.codiva12.Size = New System.Drawing.Size(32, 24)
        Me.codiva12.TabIndex = 443
        Me.codiva12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prezzot12
        '
        Me.prezzot12.BackColor = System.Drawing.Color.White
        Me.prezzot12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzot12.Location = New System.Drawing.Point(653, 722)
        Me.prezzot12.Name = "prezzot12"
        Me.prezzot12.Size = New System.Drawing.Size(82, 24)
        Me.prezzot12.TabIndex = 442
        Me.prezzot12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'prezzo12
        '
        Me.prezzo12.BackColor = System.Drawing.Color.White
        Me.prezzo12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prezzo12.Location = New System.Drawing.Point(552, 722)
        Me.prezzo12.Name = "prezzo12"
        Me.prezzo12.Size = New System.Drawing.Size(101, 24)
        Me.prezzo12.TabIndex = 441
        Me.prezzo12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(442, 722)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(109, 24)
        Me.Label60.TabIndex = 440
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'descrizione12
        '
        Me.descrizione12.BackColor = System.Drawing.Color.White
        Me.descrizione12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizione12.Location = New System.Drawing.Point(13, 722)
        Me.descrizione12.Name = "descrizione12"
        Me.descrizione12.Size = New System.Drawing.Size(389, 24)
        Me.descrizione12.TabIndex = 439
        Me.descrizione12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'um12
        '
        Me.um12.BackColor = System.Drawing.Color.White
        Me.um12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.um12.Location = New System.Drawing.Point(402, 722)
        Me.um12.Name = "um12"
        Me.um12.Size = New System.Drawing.Size(40, 24)
        Me.um12.TabIndex = 438
        Me.um12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'notesottorighe
        '
        Me.notesottorighe.BackColor = System.Drawing.Color.White
        Me.notesottorighe.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notesottorighe.Location = New System.Drawing.Point(13, 746)
        Me.notesottorighe.Name = "notesottorighe"
        Me.notesottorighe.Size = New System.Drawing.Size(752, 97)
        Me.notesottorighe.TabIndex = 445
        Me.notesottorighe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Intestazione1
        '
        Me.Intestazione1.BackColor = System.Drawing.Color.White
        Me.Intestazione1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Intestazione1.Location = New System.Drawing.Point(12, 9)
        Me.Intestazione1.Name = "Intestazione1"
        Me.Intestazione1.Size = New System.Drawing.Size(775, 40)
        Me.Intestazione1.TabIndex = 480
        Me.Intestazione1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Intestazione2
        '
        Me.Intestazione2.BackColor = System.Drawing.Color.White
        Me.Intestazione2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Intestazione2.Location = New System.Drawing.Point(12, 49)
        Me.Intestazione2.Name = "Intestazione2"
        Me.Intestazione2.Size = New System.Drawing.Size(753, 149)
        Me.Intestazione2.TabIndex = 481
        '
        'annotazioni
        '
        Me.annotazioni.BackColor = System.Drawing.Color.White
        Me.annotazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.annotazioni.Location = New System.Drawing.Point(13, 904)
        Me.annotazioni.Name = "annotazioni"
        Me.annotazioni.Size = New System.Drawing.Size(309, 44)
        Me.annotazioni.TabIndex = 482
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.codice, Me.descrizione, Me.um, Me.quantita, Me.prezzou, Me.sconto, Me.prezzot, Me.codiceiva})
        Me.griglia.Location = New System.Drawing.Point(22, 458)
        Me.griglia.Name = "griglia"
        Me.griglia.Size = New System.Drawing.Size(492, 144)
        Me.griglia.TabIndex = 483
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        '
        'codice
        '
        Me.codice.HeaderText = "codice"
        Me.codice.Name = "codice"
        '
        'descrizione
        '
        Me.descrizione.HeaderText = "descrizione"
        Me.descrizione.Name = "descrizione"
        '
        'um
        '
        Me.um.HeaderText = "um"
        Me.um.Name = "um"
        '
        'quantita
        '
        Me.quantita.HeaderText = "quantita"
        Me.quantita.Name = "quantita"
        '
        'prezzou
        '
        Me.prezzou.HeaderText = "prezzou"
        Me.prezzou.Name = "prezzou"
        '
        'sconto
        '
        Me.sconto.HeaderText = "sconto"
        Me.sconto.Name = "sconto"
        '
        'prezzot
        '
        Me.prezzot.HeaderText = "prezzot"
        Me.prezzot.Name = "prezzot"
        '
        'codiceiva
        '
        Me.codiceiva.HeaderText = "codiceiva"
        Me.codiceiva.Name = "codiceiva"
        '
        'grigliaiva
        '
        Me.grigliaiva.AllowUserToAddRows = False
        Me.grigliaiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grigliaiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idci, Me.ci, Me.imponibile, Me.aliquota, Me.imposta})
        Me.grigliaiva.Location = New System.Drawing.Point(22, 674)
        Me.grigliaiva.Name = "grigliaiva"
        Me.grigliaiva.Size = New System.Drawing.Size(300, 90)
        Me.grigliaiva.TabIndex = 484
        '
        'Totaleimponibile
        '
        Me.Totaleimponibile.BackColor = System.Drawing.Color.White
        Me.Totaleimponibile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Totaleimponibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totaleimponibile.Location = New System.Drawing.Point(329, 953)
        Me.Totaleimponibile.Name = "Totaleimponibile"
        Me.Totaleimponibile.Size = New System.Drawing.Size(134, 20)
        Me.Totaleimponibile.TabIndex = 485
        Me.Totaleimponibile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Totaleimposta
        '
        Me.Totaleimposta.BackColor = System.Drawing.Color.White
        Me.Totaleimposta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Totaleimposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totaleimposta.Location = New System.Drawing.Point(532, 953)
        Me.Totaleimposta.Name = "Totaleimposta"
        Me.Totaleimposta.Size = New System.Drawing.Size(92, 20)
        Me.Totaleimposta.TabIndex = 486
        Me.Totaleimposta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'npag
        '
        Me.npag.BackColor = System.Drawing.Color.White
        Me.npag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.npag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.npag.Location = New System.Drawing.Point(335, 259)
        Me.npag.Name = "npag"
        Me.npag.Size = New System.Drawing.Size(67, 23)
        Me.npag.TabIndex = 487
        Me.npag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'idci
        '
        Me.idci.HeaderText = "idci"
        Me.idci.Name = "idci"
        '
        'ci
        '
        Me.ci.HeaderText = "ci"
        Me.ci.Name = "ci"
        '
        'imponibile
        '
        Me.imponibile.HeaderText = "imponibile"
        Me.imponibile.Name = "imponibile"
        '
        'aliquota
        '
        Me.aliquota.HeaderText = "aliquota"
        Me.aliquota.Name = "aliquota"
        '
        'imposta
        '
        Me.imposta.HeaderText = "imposta"
        Me.imposta.Name = "imposta"
        '
        'frmfatturamodulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(829, 742)
        Me.Controls.Add(Me.npag)
        Me.Controls.Add(Me.Totaleimposta)
        Me.Controls.Add(Me.Totaleimponibile)
        Me.Controls.Add(Me.grigliaiva)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.annotazioni)
        Me.Controls.Add(Me.Intestazione2)
        Me.Controls.Add(Me.Intestazione1)
        Me.Controls.Add(Me.notesottorighe)
        Me.Controls.Add(Me.codiva12)
        Me.Controls.Add(Me.prezzot12)
        Me.Controls.Add(Me.prezzo12)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.descrizione12)
        Me.Controls.Add(Me.um12)
        Me.Controls.Add(Me.codiva11)
        Me.Controls.Add(Me.prezzot11)
        Me.Controls.Add(Me.prezzo11)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.descrizione11)
        Me.Controls.Add(Me.um11)
        Me.Controls.Add(Me.codiva10)
        Me.Controls.Add(Me.prezzot10)
        Me.Controls.Add(Me.prezzo10)
        Me.Controls.Add(Me.quantita10)
        Me.Controls.Add(Me.descrizione10)
        Me.Controls.Add(Me.um10)
        Me.Controls.Add(Me.codiva9)
        Me.Controls.Add(Me.prezzot9)
        Me.Controls.Add(Me.prezzo9)
        Me.Controls.Add(Me.quantita9)
        Me.Controls.Add(Me.descrizione9)
        Me.Controls.Add(Me.u)
        Me.Controls.Add(Me.codiva8)
        Me.Controls.Add(Me.prezzot8)
        Me.Controls.Add(Me.pre)
        Me.Controls.Add(Me.quantita8)
        Me.Controls.Add(Me.descrizione8)
        Me.Controls.Add(Me.um8)
        Me.Controls.Add(Me.piepagina)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Dizione_TotaleFattura)
        Me.Controls.Add(Me.imposta2)
        Me.Controls.Add(Me.Iva2)
        Me.Controls.Add(Me.totaleimponibile2)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.codiva7)
        Me.Controls.Add(Me.prezzot7)
        Me.Controls.Add(Me.prezzo7)
        Me.Controls.Add(Me.Quantita7)
        Me.Controls.Add(Me.um7)
        Me.Controls.Add(Me.codiva6)
        Me.Controls.Add(Me.prezzot6)
        Me.Controls.Add(Me.prezzo6)
        Me.Controls.Add(Me.Quantita6)
        Me.Controls.Add(Me.Descrizione6)
        Me.Controls.Add(Me.um6)
        Me.Controls.Add(Me.codiva5)
        Me.Controls.Add(Me.prezzot5)
        Me.Controls.Add(Me.prezzo5)
        Me.Controls.Add(Me.Quantita5)
        Me.Controls.Add(Me.Descrizione5)
        Me.Controls.Add(Me.um5)
        Me.Controls.Add(Me.codiva4)
        Me.Controls.Add(Me.prezzot4)
        Me.Controls.Add(Me.prezzo4)
        Me.Controls.Add(Me.Quantita4)
        Me.Controls.Add(Me.Descrizione4)
        Me.Controls.Add(Me.um4)
        Me.Controls.Add(Me.codiva3)
        Me.Controls.Add(Me.prezzot3)
        Me.Controls.Add(Me.prezzo3)
        Me.Controls.Add(Me.Quantita3)
        Me.Controls.Add(Me.um3)
        Me.Controls.Add(Me.codiva2)
        Me.Controls.Add(Me.prezzot2)
        Me.Controls.Add(Me.prezzo2)
        Me.Controls.Add(Me.Quantita2)
        Me.Controls.Add(Me.um2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.fraseriscossione)
        Me.Controls.Add(Me.Imposta1)
        Me.Controls.Add(Me.iva1)
        Me.Controls.Add(Me.totaleimponibile1)
        Me.Controls.Add(Me.codiva1)
        Me.Controls.Add(Me.prezzot1)
        Me.Controls.Add(Me.prezzo1)
        Me.Controls.Add(Me.Quantita1)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Label14)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.CodCliente)
        Me.Controls.Add(Me.Partitaiva)
        Me.Controls.Add(Me.Fatturanumero)
        Me.Controls.Add(Me.tipodocumento)
        Me.Controls.Add(Me.clientedenominazione)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.Fatturadata)
        Me.Controls.Add(Me.Notetestata)
        Me.Controls.Add(Me.totalefattura)
        Me.Controls.Add(Me.descrizione1)
        Me.Controls.Add(Me.Um1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Descrizione3)
        Me.Controls.Add(Me.Descrizione2)
        Me.Name = "frmfatturamodulo"
        Me.ShowInTaskbar = False
        Me.Text = "Schema fattura"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grigliaiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Imposta1 As System.Windows.Forms.Label
    Friend WithEvents iva1 As System.Windows.Forms.Label
    Friend WithEvents totaleimponibile1 As System.Windows.Forms.Label
    Friend WithEvents codiva1 As System.Windows.Forms.Label
    Friend WithEvents prezzot1 As System.Windows.Forms.Label
    Friend WithEvents prezzo1 As System.Windows.Forms.Label
    Friend WithEvents Quantita1 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CodCliente As System.Windows.Forms.Label
    Friend WithEvents Partitaiva As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Fatturanumero As System.Windows.Forms.Label
    Friend WithEvents tipodocumento As System.Windows.Forms.Label
    Friend WithEvents clientedenominazione As System.Windows.Forms.Label
    Friend WithEvents Fatturadata As System.Windows.Forms.Label
    Friend WithEvents Notetestata As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents totalefattura As System.Windows.Forms.Label
    Friend WithEvents descrizione1 As System.Windows.Forms.Label
    Friend WithEvents Um1 As System.Windows.Forms.Label
    Friend WithEvents fraseriscossione As System.Windows.Forms.Label
    Friend WithEvents codiva2 As System.Windows.Forms.Label
    Friend WithEvents prezzot2 As System.Windows.Forms.Label
    Friend WithEvents prezzo2 As System.Windows.Forms.Label
    Friend WithEvents Quantita2 As System.Windows.Forms.Label
    Friend WithEvents Descrizione2 As System.Windows.Forms.Label
    Friend WithEvents um2 As System.Windows.Forms.Label
    Friend WithEvents codiva3 As System.Windows.Forms.Label
    Friend WithEvents prezzot3 As System.Windows.Forms.Label
    Friend WithEvents prezzo3 As System.Windows.Forms.Label
    Friend WithEvents Quantita3 As System.Windows.Forms.Label
    Friend WithEvents Descrizione3 As System.Windows.Forms.Label
    Friend WithEvents um3 As System.Windows.Forms.Label
    Friend WithEvents codiva4 As System.Windows.Forms.Label
    Friend WithEvents prezzot4 As System.Windows.Forms.Label
    Friend WithEvents prezzo4 As System.Windows.Forms.Label
    Friend WithEvents Quantita4 As System.Windows.Forms.Label
    Friend WithEvents Descrizione4 As System.Windows.Forms.Label
    Friend WithEvents um4 As System.Windows.Forms.Label
    Friend WithEvents codiva5 As System.Windows.Forms.Label
    Friend WithEvents prezzot5 As System.Windows.Forms.Label
    Friend WithEvents prezzo5 As System.Windows.Forms.Label
    Friend WithEvents Quantita5 As System.Windows.Forms.Label
    Friend WithEvents Descrizione5 As System.Windows.Forms.Label
    Friend WithEvents um5 As System.Windows.Forms.Label
    Friend WithEvents codiva6 As System.Windows.Forms.Label
    Friend WithEvents prezzot6 As System.Windows.Forms.Label
    Friend WithEvents prezzo6 As System.Windows.Forms.Label
    Friend WithEvents Quantita6 As System.Windows.Forms.Label
    Friend WithEvents Descrizione6 As System.Windows.Forms.Label
    Friend WithEvents um6 As System.Windows.Forms.Label
    Friend WithEvents codiva7 As System.Windows.Forms.Label
    Friend WithEvents prezzot7 As System.Windows.Forms.Label
    Friend WithEvents prezzo7 As System.Windows.Forms.Label
    Friend WithEvents Quantita7 As System.Windows.Forms.Label
    Friend WithEvents um7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents imposta2 As System.Windows.Forms.Label
    Friend WithEvents Iva2 As System.Windows.Forms.Label
    Friend WithEvents totaleimponibile2 As System.Windows.Forms.Label
    Friend WithEvents Dizione_TotaleFattura As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents piepagina As System.Windows.Forms.Label
    Friend WithEvents codiva8 As System.Windows.Forms.Label
    Friend WithEvents prezzot8 As System.Windows.Forms.Label
    Friend WithEvents pre As System.Windows.Forms.Label
    Friend WithEvents quantita8 As System.Windows.Forms.Label
    Friend WithEvents descrizione8 As System.Windows.Forms.Label
    Friend WithEvents um8 As System.Windows.Forms.Label
    Friend WithEvents codiva9 As System.Windows.Forms.Label
    Friend WithEvents prezzot9 As System.Windows.Forms.Label
    Friend WithEvents prezzo9 As System.Windows.Forms.Label
    Friend WithEvents quantita9 As System.Windows.Forms.Label
    Friend WithEvents descrizione9 As System.Windows.Forms.Label
    Friend WithEvents u As System.Windows.Forms.Label
    Friend WithEvents codiva10 As System.Windows.Forms.Label
    Friend WithEvents prezzot10 As System.Windows.Forms.Label
    Friend WithEvents prezzo10 As System.Windows.Forms.Label
    Friend WithEvents quantita10 As System.Windows.Forms.Label
    Friend WithEvents descrizione10 As System.Windows.Forms.Label
    Friend WithEvents um10 As System.Windows.Forms.Label
    Friend WithEvents codiva11 As System.Windows.Forms.Label
    Friend WithEvents prezzot11 As System.Windows.Forms.Label
    Friend WithEvents prezzo11 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents descrizione11 As System.Windows.Forms.Label
    Friend WithEvents um11 As System.Windows.Forms.Label
    Friend WithEvents codiva12 As System.Windows.Forms.Label
    Friend WithEvents prezzot12 As System.Windows.Forms.Label
    Friend WithEvents prezzo12 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents descrizione12 As System.Windows.Forms.Label
    Friend WithEvents um12 As System.Windows.Forms.Label
    Friend WithEvents notesottorighe As System.Windows.Forms.Label
    Friend WithEvents Intestazione1 As System.Windows.Forms.Label
    Friend WithEvents Intestazione2 As System.Windows.Forms.Label
    Friend WithEvents annotazioni As System.Windows.Forms.Label
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents grigliaiva As System.Windows.Forms.DataGridView
    Friend WithEvents Totaleimponibile As System.Windows.Forms.Label
    Friend WithEvents Totaleimposta As System.Windows.Forms.Label
    Friend WithEvents npag As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents quantita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prezzou As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prezzot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codiceiva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idci As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ci As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imponibile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aliquota As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imposta As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
