<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmprogressivi1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmprogressivi1))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CarnumFattura = New Oleificio.TestoG()
        Me.bollettacarico = New Oleificio.TestoG()
        Me.fattura = New Oleificio.TestoG()
        Me.PrezzoMolitura = New Oleificio.TestoG()
        Me.AliquotaIvaMolitura = New Oleificio.TestoG()
        Me.carnumautofattsansa = New Oleificio.TestoG()
        Me.AliquotaIvaSansa = New Oleificio.TestoG()
        Me.autofattura = New Oleificio.TestoG()
        Me.PrezzoSansa = New Oleificio.TestoG()
        Me.partita = New Oleificio.TestoG()
        Me.carnumbollacqua = New Oleificio.TestoG()
        Me.bollaacqua = New Oleificio.TestoG()
        Me.carnumbollsansa = New Oleificio.TestoG()
        Me.bollasansa = New Oleificio.TestoG()
        Me.carnumbollolio = New Oleificio.TestoG()
        Me.bollettaolio = New Oleificio.TestoG()
        Me.carnumautofattolio = New Oleificio.TestoG()
        Me.AliquotaIvaOlio = New Oleificio.TestoG()
        Me.numautofattolio = New Oleificio.TestoG()
        Me.Prezzoolio = New Oleificio.TestoG()
        Me.carddtnumolio = New Oleificio.TestoG()
        Me.ddtnumolio = New Oleificio.TestoG()
        Me.carautofatturanumolive = New Oleificio.TestoG()
        Me.AliquotaIvaOlive = New Oleificio.TestoG()
        Me.autofatturanumolive = New Oleificio.TestoG()
        Me.PrezzoOlive = New Oleificio.TestoG()
        Me.Ricevuta = New Oleificio.TestoG()
        Me.LetteraFatturaSansa = New Oleificio.TestoG()
        Me.AliquotaFatturaSansa = New Oleificio.TestoG()
        Me.NumFatturaSansa = New Oleificio.TestoG()
        Me.PrezzoFatturaSansa = New Oleificio.TestoG()
        Me.giacenzaconfezionato = New Oleificio.TestoG()
        Me.Campagna = New Oleificio.TestoG()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Campagnaprecedente = New Oleificio.TestoG()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.giacenzasansa = New Oleificio.TestoG()
        Me.prezzooliobiologico = New Oleificio.TestoG()
        Me.prezzomolitura2 = New Oleificio.TestoG()
        Dim Label3 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(311, 18)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(51, 20)
        Label3.TabIndex = 52
        Label3.Text = "Lettera"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(6, 91)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(199, 20)
        Label1.TabIndex = 51
        Label1.Text = "Bolletta carico"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(6, 41)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(199, 20)
        Label12.TabIndex = 51
        Label12.Text = "Fattura molitura"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(368, 18)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(94, 20)
        Label13.TabIndex = 52
        Label13.Text = "Prezzo U."
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Location = New System.Drawing.Point(468, 18)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(51, 20)
        Label28.TabIndex = 52
        Label28.Text = "Aliquota"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label29.Location = New System.Drawing.Point(6, 116)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(199, 20)
        Label29.TabIndex = 51
        Label29.Text = "Autofattura sansa"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(6, 144)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(199, 20)
        Label2.TabIndex = 51
        Label2.Text = "Partita"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(6, 175)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(199, 20)
        Label5.TabIndex = 51
        Label5.Text = "Bolla acqua"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(6, 204)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(199, 20)
        Label6.TabIndex = 51
        Label6.Text = "Bolla sansa"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(6, 233)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(199, 20)
        Label7.TabIndex = 51
        Label7.Text = "Bolla uscita olio"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(6, 263)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(199, 20)
        Label8.TabIndex = 51
        Label8.Text = "Autofattura olio"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(6, 293)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(199, 20)
        Label9.TabIndex = 51
        Label9.Text = "DDT sansa/olio restituito"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(6, 322)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(199, 20)
        Label10.TabIndex = 51
        Label10.Text = "Autofatture olive"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(6, 348)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(199, 20)
        Label11.TabIndex = 51
        Label11.Text = "Progressivo ricevuta sansa"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(6, 379)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(199, 20)
        Label14.TabIndex = 51
        Label14.Text = "Fattura sansa"
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(6, 442)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(199, 20)
        Label17.TabIndex = 51
        Label17.Text = "Giacenza confezionato"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(6, 18)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(199, 20)
        Label4.TabIndex = 54
        Label4.Text = "Campagna"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(6, 412)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(199, 20)
        Label15.TabIndex = 59
        Label15.Text = "Giacenza sansa anno precedente"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(368, 240)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(94, 20)
        Label16.TabIndex = 60
        Label16.Text = "Prezzo olio conv."
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(468, 240)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(94, 20)
        Label18.TabIndex = 62
        Label18.Text = "Prezzo olio biologico"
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
        'PrintDocument1
        '
        '
        'PrintDocument2
        '
        '
        'ToolTip1
        '
        '
        'CarnumFattura
        '
        Me.CarnumFattura.Location = New System.Drawing.Point(311, 41)
        Me.CarnumFattura.Name = "CarnumFattura"
        Me.CarnumFattura.Size = New System.Drawing.Size(51, 20)
        Me.CarnumFattura.TabIndex = 1
        Me.CarnumFattura.Tipo = 0
        '
        'bollettacarico
        '
        Me.bollettacarico.BackColor = System.Drawing.Color.White
        Me.bollettacarico.Location = New System.Drawing.Point(211, 91)
        Me.bollettacarico.Name = "bollettacarico"
        Me.bollettacarico.Size = New System.Drawing.Size(94, 20)
        Me.bollettacarico.TabIndex = 4
        Me.bollettacarico.Tipo = 0
        '
        'fattura
        '
        Me.fattura.BackColor = System.Drawing.Color.White
        Me.fattura.Location = New System.Drawing.Point(211, 41)
        Me.fattura.Name = "fattura"
        Me.fattura.Size = New System.Drawing.Size(94, 20)
        Me.fattura.TabIndex = 0
        Me.fattura.Tipo = 0
        '
        'PrezzoMolitura
        '
        Me.PrezzoMolitura.BackColor = System.Drawing.Color.White
        Me.PrezzoMolitura.Location = New System.Drawing.Point(368, 41)
        Me.PrezzoMolitura.Name = "PrezzoMolitura"
        Me.PrezzoMolitura.Size = New System.Drawing.Size(94, 20)
        Me.PrezzoMolitura.TabIndex = 2
        Me.PrezzoMolitura.Tipo = 0
        '
        'AliquotaIvaMolitura
        '
        Me.AliquotaIvaMolitura.Location = New System.Drawing.Point(468, 41)
        Me.AliquotaIvaMolitura.Name = "AliquotaIvaMolitura"
        Me.AliquotaIvaMolitura.Size = New System.Drawing.Size(51, 20)
        Me.AliquotaIvaMolitura.TabIndex = 3
        Me.AliquotaIvaMolitura.Tipo = 0
        '
        'carnumautofattsansa
        '
        Me.carnumautofattsansa.Location = New System.Drawing.Point(311, 116)
        Me.carnumautofattsansa.Name = "carnumautofattsansa"
        Me.carnumautofattsansa.Size = New System.Drawing.Size(51, 20)
        Me.carnumautofattsansa.TabIndex = 6
        Me.carnumautofattsansa.Tipo = 0
        '
        'AliquotaIvaSansa
        '
        Me.AliquotaIvaSansa.Location = New System.Drawing.Point(468, 116)
        Me.AliquotaIvaSansa.Name = "AliquotaIvaSansa"
        Me.AliquotaIvaSansa.Size = New System.Drawing.Size(51, 20)
        Me.AliquotaIvaSansa.TabIndex = 8
        Me.AliquotaIvaSansa.Tipo = 0
        '
        'autofattura
        '
        Me.autofattura.BackColor = System.Drawing.Color.White
        Me.autofattura.Location = New System.Drawing.Point(211, 116)
        Me.autofattura.Name = "autofattura"
        Me.autofattura.Size = New System.Drawing.Size(94, 20)
        Me.autofattura.TabIndex = 5
        Me.autofattura.Tipo = 0
        '
        'PrezzoSansa
        '
        Me.PrezzoSansa.BackColor = System.Drawing.Color.White
        Me.PrezzoSansa.Location = New System.Drawing.Point(368, 116)
        Me.PrezzoSansa.Name = "PrezzoSansa"
        Me.PrezzoSansa.Size = New System.Drawing.Size(94, 20)
        Me.PrezzoSansa.TabIndex = 7
        Me.PrezzoSansa.Tipo = 0
        '
        'partita
        '
        Me.partita.BackColor = System.Drawing.Color.White
        Me.partita.Location = New System.Drawing.Point(211, 144)
        Me.partita.Name = "partita"
        Me.partita.Size = New System.Drawing.Size(94, 20)
        Me.partita.TabIndex = 9
        Me.partita.Tipo = 0
        '
        'carnumbollacqua
        '
        Me.carnumbollacqua.Location = New System.Drawing.Point(311, 175)
        Me.carnumbollacqua.Name = "carnumbollacqua"
        Me.carnumbollacqua.Size = New System.Drawing.Size(51, 20)
        Me.carnumbollacqua.TabIndex = 11
        Me.carnumbollacqua.Tipo = 0
        '
        'bollaacqua
        '
        Me.bollaacqua.BackColor = System.Drawing.Color.White
        Me.bollaacqua.Location = New System.Drawing.Point(211, 175)
        Me.bollaacqua.Name = "bollaacqua"
        Me.bollaacqua.Size = New System.Drawing.Size(94, 20)
        Me.bollaacqua.TabIndex = 10
        Me.bollaacqua.Tipo = 0
        '
        'carnumbollsansa
        '
        Me.carnumbollsansa.Location = New System.Drawing.Point(311, 204)
        Me.carnumbollsansa.Name = "carnumbollsansa"
        Me.carnumbollsansa.Size = New System.Drawing.Size(51, 20)
        Me.carnumbollsansa.TabIndex = 13
        Me.carnumbollsansa.Tipo = 0
        '
        'bollasansa
        '
        Me.bollasansa.BackColor = System.Drawing.Color.White
        Me.bollasansa.Location = New System.Drawing.Point(211, 204)
        Me.bollasansa.Name = "bollasansa"
        Me.bollasansa.Size = New System.Drawing.Size(94, 20)
        Me.bollasansa.TabIndex = 12
        Me.bollasansa.Tipo = 0
        '
        'carnumbollolio
        '
        Me.carnumbollolio.Location = New System.Drawing.Point(311, 233)
        Me.carnumbollolio.Name = "carnumbollolio"
        Me.carnumbollolio.Size = New System.Drawing.Size(51, 20)
        Me.carnumbollolio.TabIndex = 15
        Me.carnumbollolio.Tipo = 0
        '
        'bollettaolio
        '
        Me.bollettaolio.BackColor = System.Drawing.Color.White
        Me.bollettaolio.Location = New System.Drawing.Point(211, 233)
        Me.bollettaolio.Name = "bollettaolio"
        Me.bollettaolio.Size = New System.Drawing.Size(94, 20)
        Me.bollettaolio.TabIndex = 14
        Me.bollettaolio.Tipo = 0
        '
        'carnumautofattolio
        '
        Me.carnumautofattolio.Location = New System.Drawing.Point(311, 263)
        Me.carnumautofattolio.Name = "carnumautofattolio"
        Me.carnumautofattolio.Size = New System.Drawing.Size(51, 20)
        Me.carnumautofattolio.TabIndex = 17
        Me.carnumautofattolio.Tipo = 0
        '
        'AliquotaIvaOlio
        '
        Me.AliquotaIvaOlio.Location = New System.Drawing.Point(612, 238)
        Me.AliquotaIvaOlio.Name = "AliquotaIvaOlio"
        Me.AliquotaIvaOlio.Size = New System.Drawing.Size(51, 20)
        Me.AliquotaIvaOlio.TabIndex = 19
        Me.AliquotaIvaOlio.Tipo = 0
        '
        'numautofattolio
        '
        Me.numautofattolio.BackColor = System.Drawing.Color.White
        Me.numautofattolio.Location = New System.Drawing.Point(211, 263)
        Me.numautofattolio.Name = "numautofattolio"
        Me.numautofattolio.Size = New System.Drawing.Size(94, 20)
        Me.numautofattolio.TabIndex = 16
        Me.numautofattolio.Tipo = 0
        '
        'Prezzoolio
        '
        Me.Prezzoolio.BackColor = System.Drawing.Color.White
        Me.Prezzoolio.Location = New System.Drawing.Point(368, 263)
        Me.Prezzoolio.Name = "Prezzoolio"
        Me.Prezzoolio.Size = New System.Drawing.Size(94, 20)
        Me.Prezzoolio.TabIndex = 18
        Me.Prezzoolio.Tipo = 0
        '
        'carddtnumolio
        '
        Me.carddtnumolio.Location = New System.Drawing.Point(311, 293)
        Me.carddtnumolio.Name = "carddtnumolio"
        Me.carddtnumolio.Size = New System.Drawing.Size(51, 20)
        Me.carddtnumolio.TabIndex = 21
        Me.carddtnumolio.Tipo = 0
        '
        'ddtnumolio
        '
        Me.ddtnumolio.BackColor = System.Drawing.Color.White
        Me.ddtnumolio.Location = New System.Drawing.Point(211, 293)
        Me.ddtnumolio.Name = "ddtnumolio"
        Me.ddtnumolio.Size = New System.Drawing.Size(94, 20)
        Me.ddtnumolio.TabIndex = 20
        Me.ddtnumolio.Tipo = 0
        '
        'carautofatturanumolive
        '
        Me.carautofatturanumolive.Location = New System.Drawing.Point(311, 322)
        Me.carautofatturanumolive.Name = "carautofatturanumolive"
        Me.carautofatturanumolive.Size = New System.Drawing.Size(51, 20)
        Me.carautofatturanumolive.TabIndex = 23
        Me.carautofatturanumolive.Tipo = 0
        '
        'AliquotaIvaOlive
        '
        Me.AliquotaIvaOlive.Location = New System.Drawing.Point(468, 322)
        Me.AliquotaIvaOlive.Name = "AliquotaIvaOlive"
        Me.AliquotaIvaOlive.Size = New System.Drawing.Size(51, 20)
        Me.AliquotaIvaOlive.TabIndex = 25
        Me.AliquotaIvaOlive.Tipo = 0
        '
        'autofatturanumolive
        '
        Me.autofatturanumolive.BackColor = System.Drawing.Color.White
        Me.autofatturanumolive.Location = New System.Drawing.Point(211, 322)
        Me.autofatturanumolive.Name = "autofatturanumolive"
        Me.autofatturanumolive.Size = New System.Drawing.Size(94, 20)
        Me.autofatturanumolive.TabIndex = 22
        Me.autofatturanumolive.Tipo = 0
        '
        'PrezzoOlive
        '
        Me.PrezzoOlive.BackColor = System.Drawing.Color.White
        Me.PrezzoOlive.Location = New System.Drawing.Point(368, 322)
        Me.PrezzoOlive.Name = "PrezzoOlive"
        Me.PrezzoOlive.Size = New System.Drawing.Size(94, 20)
        Me.PrezzoOlive.TabIndex = 24
        Me.PrezzoOlive.Tipo = 0
        '
        'Ricevuta
        '
        Me.Ricevuta.BackColor = System.Drawing.Color.White
        Me.Ricevuta.Location = New System.Drawing.Point(211, 348)
        Me.Ricevuta.Name = "Ricevuta"
        Me.Ricevuta.Size = New System.Drawing.Size(94, 20)
        Me.Ricevuta.TabIndex = 26
        Me.Ricevuta.Tipo = 0
        '
        'LetteraFatturaSansa
        '
        Me.LetteraFatturaSansa.Location = New System.Drawing.Point(311, 379)
        Me.LetteraFatturaSansa.Name = "LetteraFatturaSansa"
        Me.LetteraFatturaSansa.Size = New System.Drawing.Size(51, 20)
        Me.LetteraFatturaSansa.TabIndex = 28
        Me.LetteraFatturaSansa.Tipo = 0
        '
        'AliquotaFatturaSansa
        '
        Me.AliquotaFatturaSansa.Location = New System.Drawing.Point(468, 379)
        Me.AliquotaFatturaSansa.Name = "AliquotaFatturaSansa"
        Me.AliquotaFatturaSansa.Size = New System.Drawing.Size(51, 20)
        Me.AliquotaFatturaSansa.TabIndex = 30
        Me.AliquotaFatturaSansa.Tipo = 0
        '
        'NumFatturaSansa
        '
        Me.NumFatturaSansa.BackColor = System.Drawing.Color.White
        Me.NumFatturaSansa.Location = New System.Drawing.Point(211, 379)
        Me.NumFatturaSansa.Name = "NumFatturaSansa"
        Me.NumFatturaSansa.Size = New System.Drawing.Size(94, 20)
        Me.NumFatturaSansa.TabIndex = 27
        Me.NumFatturaSansa.Tipo = 0
        '
        'PrezzoFatturaSansa
        '
        Me.PrezzoFatturaSansa.BackColor = System.Drawing.Color.White
        Me.PrezzoFatturaSansa.Location = New System.Drawing.Point(368, 379)
        Me.PrezzoFatturaSansa.Name = "PrezzoFatturaSansa"
        Me.PrezzoFatturaSansa.Size = New System.Drawing.Size(94, 20)
        Me.PrezzoFatturaSansa.TabIndex = 29
        Me.PrezzoFatturaSansa.Tipo = 0
        '
        'giacenzaconfezionato
        '
        Me.giacenzaconfezionato.BackColor = System.Drawing.Color.White
        Me.giacenzaconfezionato.Location = New System.Drawing.Point(211, 442)
        Me.giacenzaconfezionato.Name = "giacenzaconfezionato"
        Me.giacenzaconfezionato.Size = New System.Drawing.Size(94, 20)
        Me.giacenzaconfezionato.TabIndex = 37
        Me.giacenzaconfezionato.Tipo = 0
        '
        'Campagna
        '
        Me.Campagna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Campagna.Location = New System.Drawing.Point(211, 18)
        Me.Campagna.Name = "Campagna"
        Me.Campagna.ReadOnly = True
        Me.Campagna.Size = New System.Drawing.Size(94, 20)
        Me.Campagna.TabIndex = 53
        Me.Campagna.Tipo = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(501, 435)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 49)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "Salva e chiudi"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Campagnaprecedente
        '
        Me.Campagnaprecedente.BackColor = System.Drawing.Color.White
        Me.Campagnaprecedente.Location = New System.Drawing.Point(612, 19)
        Me.Campagnaprecedente.Name = "Campagnaprecedente"
        Me.Campagnaprecedente.Size = New System.Drawing.Size(94, 20)
        Me.Campagnaprecedente.TabIndex = 56
        Me.Campagnaprecedente.Tipo = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(612, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 70)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "Richiama parametri campagna precedente"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'giacenzasansa
        '
        Me.giacenzasansa.BackColor = System.Drawing.Color.White
        Me.giacenzasansa.Location = New System.Drawing.Point(211, 412)
        Me.giacenzasansa.Name = "giacenzasansa"
        Me.giacenzasansa.Size = New System.Drawing.Size(94, 20)
        Me.giacenzasansa.TabIndex = 58
        Me.giacenzasansa.Tipo = 0
        '
        'prezzooliobiologico
        '
        Me.prezzooliobiologico.BackColor = System.Drawing.Color.White
        Me.prezzooliobiologico.Location = New System.Drawing.Point(468, 263)
        Me.prezzooliobiologico.Name = "prezzooliobiologico"
        Me.prezzooliobiologico.Size = New System.Drawing.Size(94, 20)
        Me.prezzooliobiologico.TabIndex = 61
        Me.prezzooliobiologico.Tipo = 0
        '
        'prezzomolitura2
        '
        Me.prezzomolitura2.BackColor = System.Drawing.Color.White
        Me.prezzomolitura2.Location = New System.Drawing.Point(368, 67)
        Me.prezzomolitura2.Name = "prezzomolitura2"
        Me.prezzomolitura2.Size = New System.Drawing.Size(94, 20)
        Me.prezzomolitura2.TabIndex = 63
        Me.prezzomolitura2.Tipo = 0
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(211, 67)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(151, 20)
        Label19.TabIndex = 64
        Label19.Text = "Prezzo molitura 2"
        '
        'frmprogressivi1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(718, 496)
        Me.Controls.Add(Label19)
        Me.Controls.Add(Me.prezzomolitura2)
        Me.Controls.Add(Label18)
        Me.Controls.Add(Me.prezzooliobiologico)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Me.giacenzasansa)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Campagnaprecedente)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.Campagna)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Label14)
        Me.Controls.Add(Me.PrezzoFatturaSansa)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.PrezzoOlive)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.Prezzoolio)
        Me.Controls.Add(Me.giacenzaconfezionato)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.NumFatturaSansa)
        Me.Controls.Add(Me.Ricevuta)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.autofatturanumolive)
        Me.Controls.Add(Me.ddtnumolio)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.numautofattolio)
        Me.Controls.Add(Me.bollettaolio)
        Me.Controls.Add(Label29)
        Me.Controls.Add(Me.bollasansa)
        Me.Controls.Add(Me.AliquotaFatturaSansa)
        Me.Controls.Add(Me.bollaacqua)
        Me.Controls.Add(Me.AliquotaIvaOlive)
        Me.Controls.Add(Me.PrezzoSansa)
        Me.Controls.Add(Me.partita)
        Me.Controls.Add(Me.AliquotaIvaOlio)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.autofattura)
        Me.Controls.Add(Me.LetteraFatturaSansa)
        Me.Controls.Add(Me.carautofatturanumolive)
        Me.Controls.Add(Me.PrezzoMolitura)
        Me.Controls.Add(Me.carddtnumolio)
        Me.Controls.Add(Me.carnumautofattolio)
        Me.Controls.Add(Me.fattura)
        Me.Controls.Add(Me.carnumbollolio)
        Me.Controls.Add(Me.AliquotaIvaSansa)
        Me.Controls.Add(Me.carnumbollsansa)
        Me.Controls.Add(Me.carnumbollacqua)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.AliquotaIvaMolitura)
        Me.Controls.Add(Me.carnumautofattsansa)
        Me.Controls.Add(Me.bollettacarico)
        Me.Controls.Add(Me.CarnumFattura)
        Me.Controls.Add(Label28)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Label3)
        Me.KeyPreview = True
        Me.Name = "frmprogressivi1"
        Me.ShowInTaskbar = False
        Me.Text = "Progressivi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CarnumFattura As Oleificio.TestoG
    Friend WithEvents bollettacarico As Oleificio.TestoG
    Friend WithEvents fattura As Oleificio.TestoG
    Friend WithEvents PrezzoMolitura As Oleificio.TestoG
    Friend WithEvents AliquotaIvaMolitura As Oleificio.TestoG
    Friend WithEvents carnumautofattsansa As Oleificio.TestoG
    Friend WithEvents AliquotaIvaSansa As Oleificio.TestoG
    Friend WithEvents autofattura As Oleificio.TestoG
    Friend WithEvents PrezzoSansa As Oleificio.TestoG
    Friend WithEvents partita As Oleificio.TestoG
    Friend WithEvents carnumbollacqua As Oleificio.TestoG
    Friend WithEvents bollaacqua As Oleificio.TestoG
    Friend WithEvents carnumbollsansa As Oleificio.TestoG
    Friend WithEvents bollasansa As Oleificio.TestoG
    Friend WithEvents carnumbollolio As Oleificio.TestoG
    Friend WithEvents bollettaolio As Oleificio.TestoG
    Friend WithEvents carnumautofattolio As Oleificio.TestoG
    Friend WithEvents AliquotaIvaOlio As Oleificio.TestoG
    Friend WithEvents numautofattolio As Oleificio.TestoG
    Friend WithEvents Prezzoolio As Oleificio.TestoG
    Friend WithEvents carddtnumolio As Oleificio.TestoG
    Friend WithEvents ddtnumolio As Oleificio.TestoG
    Friend WithEvents carautofatturanumolive As Oleificio.TestoG
    Friend WithEvents AliquotaIvaOlive As Oleificio.TestoG
    Friend WithEvents autofatturanumolive As Oleificio.TestoG
    Friend WithEvents PrezzoOlive As Oleificio.TestoG
    Friend WithEvents Ricevuta As Oleificio.TestoG
    Friend WithEvents LetteraFatturaSansa As Oleificio.TestoG
    Friend WithEvents AliquotaFatturaSansa As Oleificio.TestoG
    Friend WithEvents NumFatturaSansa As Oleificio.TestoG
    Friend WithEvents PrezzoFatturaSansa As Oleificio.TestoG
    Friend WithEvents giacenzaconfezionato As Oleificio.TestoG
    Friend WithEvents Campagna As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Campagnaprecedente As Oleificio.TestoG
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents giacenzasansa As Oleificio.TestoG
    Friend WithEvents prezzooliobiologico As Oleificio.TestoG
    Friend WithEvents prezzomolitura2 As Oleificio.TestoG

End Class
