<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParametri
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label7 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label45 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label55 As System.Windows.Forms.Label
        Dim Label41 As System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label
        Dim Label43 As System.Windows.Forms.Label
        Dim Label44 As System.Windows.Forms.Label
        Dim dddddd As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParametri))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.daystoshow = New Oleificio.TestoG()
        Me.tipoattivita = New Oleificio.TestoG()
        Me.campagna = New Oleificio.TestoG()
        Me.periodoal = New Oleificio.TestoG()
        Me.periododal = New Oleificio.TestoG()
        Me.consgas = New Oleificio.TestoG()
        Me.passwordentrata = New Oleificio.TestoG()
        Me.capacitàdiimmagazzinaggio = New Oleificio.TestoG()
        Me.codicefrantoio = New Oleificio.TestoG()
        Me.rigatestata2 = New Oleificio.TestoG()
        Me.rigatestata1 = New Oleificio.TestoG()
        Me.Codicefiscale = New Oleificio.TestoG()
        Me.Partitaiva = New Oleificio.TestoG()
        Me.cellulare = New Oleificio.TestoG()
        Me.Telefono = New Oleificio.TestoG()
        Me.cap = New Oleificio.TestoG()
        Me.provincia = New Oleificio.TestoG()
        Me.Città = New Oleificio.TestoG()
        Me.indirizzo = New Oleificio.TestoG()
        Me.ragione = New Oleificio.TestoG()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Nonselezionaretipoolioinpartita = New System.Windows.Forms.CheckBox()
        Me.annotazioneautofatturasansa = New System.Windows.Forms.TextBox()
        Me.tuttiinregistroolio = New System.Windows.Forms.CheckBox()
        Me.Aggiornamentoistantaneo = New System.Windows.Forms.CheckBox()
        Me.scaricoflash = New System.Windows.Forms.CheckBox()
        Me.autofatturasansaautomatica = New System.Windows.Forms.CheckBox()
        Me.autofatturaolioautomatica = New System.Windows.Forms.CheckBox()
        Me.duefasi = New System.Windows.Forms.CheckBox()
        Me.autoaggiorna = New System.Windows.Forms.CheckBox()
        Me.stampaautofatturasansa = New System.Windows.Forms.CheckBox()
        Me.StampaModalitàPagamento = New System.Windows.Forms.CheckBox()
        Me.Fatturacumulativa = New System.Windows.Forms.CheckBox()
        Me.fatturaaccompagnatoria = New System.Windows.Forms.CheckBox()
        Me.StampaDichiarazioneInFattura = New System.Windows.Forms.CheckBox()
        Me.StampaIntestazione = New System.Windows.Forms.CheckBox()
        Me.testaOlioClassificato = New Oleificio.TestoG()
        Me.NCopieDoc = New Oleificio.TestoG()
        Me.produttività = New Oleificio.TestoG()
        Me.SansaPerc2Fasi = New Oleificio.TestoG()
        Me.Sansaperc = New Oleificio.TestoG()
        Me.Acquaperc = New Oleificio.TestoG()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dichiarazionedelproduttore = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.spargimentog9 = New System.Windows.Forms.CheckBox()
        Me.Origineolivespecifica = New Oleificio.TestoG()
        Me.idsansificio = New Oleificio.TestoG()
        Me.passwordsian = New Oleificio.TestoG()
        Me.nomeutentesian = New Oleificio.TestoG()
        Me.temperatura = New Oleificio.TestoG()
        Me.estrattoafreddo = New System.Windows.Forms.CheckBox()
        Me.Descrizioneautofatturacollegata = New Oleificio.TestoG()
        Me.Larghezzagrigliahome = New Oleificio.TestoG()
        Me.archiviocollegato = New Oleificio.TestoG()
        Me.InizioCopia2 = New Oleificio.TestoG()
        Me.Fatturamoduloscalay = New Oleificio.TestoG()
        Me.Fatturamoduloscalax = New Oleificio.TestoG()
        Me.Fatturamodulomarginey = New Oleificio.TestoG()
        Me.Fatturamodulomarginex = New Oleificio.TestoG()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dichiarazionefascicoloaziendale = New System.Windows.Forms.TextBox()
        Me.descrizioneacquistoolivebiologiche = New Oleificio.TestoG()
        Me.DescrizioneDOP = New Oleificio.TestoG()
        Me.Descrizionerestituzioneoliobiologico = New Oleificio.TestoG()
        Me.Descrizionerestituzioneolio = New Oleificio.TestoG()
        Me.DescrizioneFatt1 = New Oleificio.TestoG()
        Me.DescrizioneFatt = New Oleificio.TestoG()
        Me.Diciturasansa = New Oleificio.TestoG()
        Me.Dicituraacqua = New Oleificio.TestoG()
        Me.Descrizionerestituzioneolioestrattoafreddo = New Oleificio.TestoG()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.conteggiogiornaliero = New System.Windows.Forms.CheckBox()
        Label7 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label34 = New System.Windows.Forms.Label()
        Label35 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        Label45 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        Label55 = New System.Windows.Forms.Label()
        Label41 = New System.Windows.Forms.Label()
        Label42 = New System.Windows.Forms.Label()
        Label43 = New System.Windows.Forms.Label()
        Label44 = New System.Windows.Forms.Label()
        dddddd = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(319, 112)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(89, 20)
        Label7.TabIndex = 55
        Label7.Text = "Cellulare"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(9, 112)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(89, 20)
        Label10.TabIndex = 54
        Label10.Text = "Telefono"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(9, 86)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(89, 20)
        Label5.TabIndex = 53
        Label5.Text = "Cap Città Prov."
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(9, 63)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(89, 20)
        Label3.TabIndex = 52
        Label3.Text = "Indirizzo"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(9, 17)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(89, 20)
        Label1.TabIndex = 51
        Label1.Text = "Nominativo"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(319, 135)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(89, 20)
        Label2.TabIndex = 59
        Label2.Text = "Codicefiscale"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(9, 135)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(89, 20)
        Label4.TabIndex = 58
        Label4.Text = "Partitaiva"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(9, 159)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(89, 20)
        Label14.TabIndex = 65
        Label14.Text = "Riga testata 1"
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(9, 182)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(89, 20)
        Label16.TabIndex = 67
        Label16.Text = "Riga testata 2"
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Location = New System.Drawing.Point(9, 397)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(169, 20)
        Label21.TabIndex = 103
        Label21.Text = "Periodo al"
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label20.Location = New System.Drawing.Point(9, 373)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(169, 20)
        Label20.TabIndex = 101
        Label20.Text = "Periodo dal"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(9, 303)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(169, 20)
        Label11.TabIndex = 99
        Label11.Text = "Consumo gasolio"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(9, 274)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(169, 20)
        Label9.TabIndex = 97
        Label9.Text = "Password"
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(9, 245)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(169, 20)
        Label8.TabIndex = 95
        Label8.Text = "Capacità di immag. olio"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(9, 216)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(169, 20)
        Label6.TabIndex = 93
        Label6.Text = "Codice frantoio"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(10, 110)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(169, 20)
        Label15.TabIndex = 107
        Label15.Text = "Produttività"
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(10, 81)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(169, 20)
        Label17.TabIndex = 105
        Label17.Text = "% sansa prodotta 2 Fasi"
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label18.Location = New System.Drawing.Point(10, 52)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(169, 20)
        Label18.TabIndex = 103
        Label18.Text = "% sansa prodotta 2.5/3 Fasi"
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(10, 23)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(169, 20)
        Label19.TabIndex = 101
        Label19.Text = "% acqua prodotta 2.5/3 Fasi"
        '
        'Label26
        '
        Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label26.Location = New System.Drawing.Point(465, 308)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(169, 20)
        Label26.TabIndex = 116
        Label26.Text = "N. copie documenti"
        '
        'Label27
        '
        Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label27.Location = New System.Drawing.Point(10, 306)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(169, 20)
        Label27.TabIndex = 125
        Label27.Text = "Testata olio da classificare"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(319, 216)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(169, 20)
        Label12.TabIndex = 105
        Label12.Text = "Campagna corrente"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(9, 40)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(89, 20)
        Label13.TabIndex = 107
        Label13.Text = "tTipo attività"
        '
        'Label29
        '
        Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label29.Location = New System.Drawing.Point(6, 76)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(169, 20)
        Label29.TabIndex = 111
        Label29.Text = "Modulo fattura scala X"
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label30.Location = New System.Drawing.Point(6, 47)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(169, 20)
        Label30.TabIndex = 109
        Label30.Text = "Modulo fattura margine Y"
        '
        'Label31
        '
        Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label31.Location = New System.Drawing.Point(6, 18)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(169, 20)
        Label31.TabIndex = 107
        Label31.Text = "Modulo fattura margine X"
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label32.Location = New System.Drawing.Point(6, 106)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(169, 20)
        Label32.TabIndex = 113
        Label32.Text = "Modulo fattura scala Y"
        '
        'Label33
        '
        Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label33.Location = New System.Drawing.Point(6, 135)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(169, 20)
        Label33.TabIndex = 115
        Label33.Text = "Punto di inizio copia 2"
        '
        'Label34
        '
        Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label34.Location = New System.Drawing.Point(265, 23)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(171, 20)
        Label34.TabIndex = 134
        Label34.Text = "Annotazione autofattura sansa"
        '
        'Label35
        '
        Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label35.Location = New System.Drawing.Point(3, 232)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(245, 20)
        Label35.TabIndex = 117
        Label35.Text = "Archivio collegato c/trasferimento"
        '
        'Label36
        '
        Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label36.Location = New System.Drawing.Point(6, 165)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(169, 20)
        Label36.TabIndex = 119
        Label36.Text = "Larghezza griglia home"
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label37.Location = New System.Drawing.Point(3, 257)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(245, 20)
        Label37.TabIndex = 121
        Label37.Text = "Descrizione 2 in fattura/autofattura olio collegata"
        '
        'Label45
        '
        Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label45.Location = New System.Drawing.Point(6, 279)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(200, 20)
        Label45.TabIndex = 290
        Label45.Text = "Descr.restituzione olio estratto a freddo"
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Location = New System.Drawing.Point(8, 157)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(200, 20)
        Label28.TabIndex = 304
        Label28.Text = "Descr.restituzione olio biologico"
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label25.Location = New System.Drawing.Point(8, 131)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(200, 20)
        Label25.TabIndex = 302
        Label25.Text = "Descr.restituzione olio generico"
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Location = New System.Drawing.Point(6, 73)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(200, 20)
        Label24.TabIndex = 298
        Label24.Text = "Descrizione fattura"
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label22.Location = New System.Drawing.Point(6, 43)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(200, 20)
        Label22.TabIndex = 299
        Label22.Text = "Dicitura DDT sansa"
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Location = New System.Drawing.Point(6, 20)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(200, 20)
        Label23.TabIndex = 295
        Label23.Text = "Dicitura DDT acqua"
        '
        'Label38
        '
        Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label38.Location = New System.Drawing.Point(6, 341)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(200, 20)
        Label38.TabIndex = 305
        Label38.Text = "Descrizione DOP"
        '
        'Label39
        '
        Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label39.Location = New System.Drawing.Point(6, 371)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(200, 20)
        Label39.TabIndex = 307
        Label39.Text = "Dichiarazione fascicolo aziendale"
        '
        'Label40
        '
        Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label40.Location = New System.Drawing.Point(8, 216)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(200, 20)
        Label40.TabIndex = 310
        Label40.Text = "Descr. acquisto olive biologiche"
        '
        'Label55
        '
        Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label55.Location = New System.Drawing.Point(631, 47)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(163, 20)
        Label55.TabIndex = 296
        Label55.Text = "Temperatura"
        '
        'dddddd
        '
        dddddd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        dddddd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        dddddd.Location = New System.Drawing.Point(319, 240)
        dddddd.Name = "dddddd"
        dddddd.Size = New System.Drawing.Size(169, 20)
        dddddd.TabIndex = 109
        dddddd.Text = "Giorni planning da visualizzare"
        '
        'Label41
        '
        Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label41.Location = New System.Drawing.Point(3, 319)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(245, 20)
        Label41.TabIndex = 300
        Label41.Text = "Password SIAN"
        '
        'Label42
        '
        Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label42.Location = New System.Drawing.Point(3, 294)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(245, 20)
        Label42.TabIndex = 298
        Label42.Text = "Nome utente SIAN"
        '
        'Label43
        '
        Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label43.Location = New System.Drawing.Point(3, 358)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(245, 20)
        Label43.TabIndex = 302
        Label43.Text = "Id sansificio"
        '
        'Label44
        '
        Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label44.Location = New System.Drawing.Point(631, 76)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(163, 20)
        Label44.TabIndex = 304
        Label44.Text = "Origine olive specifica"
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
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(5, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(879, 509)
        Me.TabControl1.TabIndex = 92
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.daystoshow)
        Me.TabPage1.Controls.Add(dddddd)
        Me.TabPage1.Controls.Add(Me.tipoattivita)
        Me.TabPage1.Controls.Add(Label13)
        Me.TabPage1.Controls.Add(Me.campagna)
        Me.TabPage1.Controls.Add(Label12)
        Me.TabPage1.Controls.Add(Me.periodoal)
        Me.TabPage1.Controls.Add(Label21)
        Me.TabPage1.Controls.Add(Me.periododal)
        Me.TabPage1.Controls.Add(Label20)
        Me.TabPage1.Controls.Add(Me.consgas)
        Me.TabPage1.Controls.Add(Label11)
        Me.TabPage1.Controls.Add(Me.passwordentrata)
        Me.TabPage1.Controls.Add(Label9)
        Me.TabPage1.Controls.Add(Me.capacitàdiimmagazzinaggio)
        Me.TabPage1.Controls.Add(Label8)
        Me.TabPage1.Controls.Add(Me.codicefrantoio)
        Me.TabPage1.Controls.Add(Label6)
        Me.TabPage1.Controls.Add(Me.rigatestata2)
        Me.TabPage1.Controls.Add(Label16)
        Me.TabPage1.Controls.Add(Me.rigatestata1)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Me.Codicefiscale)
        Me.TabPage1.Controls.Add(Label2)
        Me.TabPage1.Controls.Add(Me.Partitaiva)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Me.cellulare)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Me.Telefono)
        Me.TabPage1.Controls.Add(Label10)
        Me.TabPage1.Controls.Add(Me.cap)
        Me.TabPage1.Controls.Add(Me.provincia)
        Me.TabPage1.Controls.Add(Me.Città)
        Me.TabPage1.Controls.Add(Me.indirizzo)
        Me.TabPage1.Controls.Add(Me.ragione)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(871, 483)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Intestazione"
        '
        'daystoshow
        '
        Me.daystoshow.Location = New System.Drawing.Point(494, 240)
        Me.daystoshow.Name = "daystoshow"
        Me.daystoshow.Size = New System.Drawing.Size(50, 20)
        Me.daystoshow.TabIndex = 108
        Me.daystoshow.Tipo = Oleificio.TipoCampo.Intero
        '
        'tipoattivita
        '
        Me.tipoattivita.BackColor = System.Drawing.Color.White
        Me.tipoattivita.Location = New System.Drawing.Point(104, 40)
        Me.tipoattivita.Name = "tipoattivita"
        Me.tipoattivita.Size = New System.Drawing.Size(409, 20)
        Me.tipoattivita.TabIndex = 1
        Me.tipoattivita.Tipo = Oleificio.TipoCampo.Intero
        '
        'campagna
        '
        Me.campagna.Location = New System.Drawing.Point(494, 216)
        Me.campagna.Name = "campagna"
        Me.campagna.Size = New System.Drawing.Size(129, 20)
        Me.campagna.TabIndex = 104
        Me.campagna.Tipo = Oleificio.TipoCampo.Intero
        '
        'periodoal
        '
        Me.periodoal.Location = New System.Drawing.Point(184, 395)
        Me.periodoal.Name = "periodoal"
        Me.periodoal.Size = New System.Drawing.Size(74, 20)
        Me.periodoal.TabIndex = 102
        Me.periodoal.Tipo = Oleificio.TipoCampo.Data
        '
        'periododal
        '
        Me.periododal.Location = New System.Drawing.Point(184, 371)
        Me.periododal.Name = "periododal"
        Me.periododal.Size = New System.Drawing.Size(74, 20)
        Me.periododal.TabIndex = 100
        Me.periododal.Tipo = Oleificio.TipoCampo.Data
        '
        'consgas
        '
        Me.consgas.Location = New System.Drawing.Point(184, 303)
        Me.consgas.Name = "consgas"
        Me.consgas.Size = New System.Drawing.Size(74, 20)
        Me.consgas.TabIndex = 98
        Me.consgas.Tipo = Oleificio.TipoCampo.Intero
        '
        'passwordentrata
        '
        Me.passwordentrata.Location = New System.Drawing.Point(184, 274)
        Me.passwordentrata.Name = "passwordentrata"
        Me.passwordentrata.Size = New System.Drawing.Size(74, 20)
        Me.passwordentrata.TabIndex = 96
        Me.passwordentrata.Tipo = Oleificio.TipoCampo.Intero
        '
        'capacitàdiimmagazzinaggio
        '
        Me.capacitàdiimmagazzinaggio.Location = New System.Drawing.Point(184, 245)
        Me.capacitàdiimmagazzinaggio.Name = "capacitàdiimmagazzinaggio"
        Me.capacitàdiimmagazzinaggio.Size = New System.Drawing.Size(74, 20)
        Me.capacitàdiimmagazzinaggio.TabIndex = 94
        Me.capacitàdiimmagazzinaggio.Tipo = Oleificio.TipoCampo.Intero
        '
        'codicefrantoio
        '
        Me.codicefrantoio.Location = New System.Drawing.Point(184, 216)
        Me.codicefrantoio.Name = "codicefrantoio"
        Me.codicefrantoio.Size = New System.Drawing.Size(74, 20)
        Me.codicefrantoio.TabIndex = 92
        Me.codicefrantoio.Tipo = Oleificio.TipoCampo.Intero
        '
        'rigatestata2
        '
        Me.rigatestata2.Location = New System.Drawing.Point(104, 182)
        Me.rigatestata2.Name = "rigatestata2"
        Me.rigatestata2.Size = New System.Drawing.Size(515, 20)
        Me.rigatestata2.TabIndex = 66
        Me.rigatestata2.Tipo = Oleificio.TipoCampo.Intero
        '
        'rigatestata1
        '
        Me.rigatestata1.Location = New System.Drawing.Point(104, 159)
        Me.rigatestata1.Name = "rigatestata1"
        Me.rigatestata1.Size = New System.Drawing.Size(515, 20)
        Me.rigatestata1.TabIndex = 64
        Me.rigatestata1.Tipo = Oleificio.TipoCampo.Intero
        '
        'Codicefiscale
        '
        Me.Codicefiscale.Location = New System.Drawing.Point(414, 135)
        Me.Codicefiscale.Name = "Codicefiscale"
        Me.Codicefiscale.Size = New System.Drawing.Size(205, 20)
        Me.Codicefiscale.TabIndex = 57
        Me.Codicefiscale.Tipo = Oleificio.TipoCampo.Intero
        '
        'Partitaiva
        '
        Me.Partitaiva.Location = New System.Drawing.Point(104, 135)
        Me.Partitaiva.Name = "Partitaiva"
        Me.Partitaiva.Size = New System.Drawing.Size(205, 20)
        Me.Partitaiva.TabIndex = 56
        Me.Partitaiva.Tipo = Oleificio.TipoCampo.Intero
        '
        'cellulare
        '
        Me.cellulare.Location = New System.Drawing.Point(414, 112)
        Me.cellulare.Name = "cellulare"
        Me.cellulare.Size = New System.Drawing.Size(205, 20)
        Me.cellulare.TabIndex = 50
        Me.cellulare.Tipo = Oleificio.TipoCampo.Intero
        '
        'Telefono
        '
        Me.Telefono.Location = New System.Drawing.Point(104, 112)
        Me.Telefono.Name = "Telefono"
        Me.Telefono.Size = New System.Drawing.Size(205, 20)
        Me.Telefono.TabIndex = 49
        Me.Telefono.Tipo = Oleificio.TipoCampo.Intero
        '
        'cap
        '
        Me.cap.Location = New System.Drawing.Point(104, 86)
        Me.cap.Name = "cap"
        Me.cap.Size = New System.Drawing.Size(74, 20)
        Me.cap.TabIndex = 3
        Me.cap.Tipo = Oleificio.TipoCampo.Intero
        '
        'provincia
        '
        Me.provincia.Location = New System.Drawing.Point(519, 85)
        Me.provincia.Name = "provincia"
        Me.provincia.Size = New System.Drawing.Size(51, 20)
        Me.provincia.TabIndex = 5
        Me.provincia.Tipo = Oleificio.TipoCampo.Intero
        '
        'Città
        '
        Me.Città.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Città.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Città.Location = New System.Drawing.Point(184, 86)
        Me.Città.Name = "Città"
        Me.Città.Size = New System.Drawing.Size(329, 20)
        Me.Città.TabIndex = 4
        Me.Città.Tipo = Oleificio.TipoCampo.Intero
        '
        'indirizzo
        '
        Me.indirizzo.Location = New System.Drawing.Point(104, 63)
        Me.indirizzo.Name = "indirizzo"
        Me.indirizzo.Size = New System.Drawing.Size(409, 20)
        Me.indirizzo.TabIndex = 2
        Me.indirizzo.Tipo = Oleificio.TipoCampo.Intero
        '
        'ragione
        '
        Me.ragione.BackColor = System.Drawing.Color.White
        Me.ragione.Location = New System.Drawing.Point(104, 17)
        Me.ragione.Name = "ragione"
        Me.ragione.Size = New System.Drawing.Size(409, 20)
        Me.ragione.TabIndex = 0
        Me.ragione.Tipo = Oleificio.TipoCampo.Intero
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.conteggiogiornaliero)
        Me.TabPage2.Controls.Add(Me.Nonselezionaretipoolioinpartita)
        Me.TabPage2.Controls.Add(Me.annotazioneautofatturasansa)
        Me.TabPage2.Controls.Add(Label34)
        Me.TabPage2.Controls.Add(Me.tuttiinregistroolio)
        Me.TabPage2.Controls.Add(Me.Aggiornamentoistantaneo)
        Me.TabPage2.Controls.Add(Me.scaricoflash)
        Me.TabPage2.Controls.Add(Me.autofatturasansaautomatica)
        Me.TabPage2.Controls.Add(Me.autofatturaolioautomatica)
        Me.TabPage2.Controls.Add(Me.duefasi)
        Me.TabPage2.Controls.Add(Label27)
        Me.TabPage2.Controls.Add(Me.autoaggiorna)
        Me.TabPage2.Controls.Add(Me.stampaautofatturasansa)
        Me.TabPage2.Controls.Add(Me.StampaModalitàPagamento)
        Me.TabPage2.Controls.Add(Me.Fatturacumulativa)
        Me.TabPage2.Controls.Add(Me.fatturaaccompagnatoria)
        Me.TabPage2.Controls.Add(Me.StampaDichiarazioneInFattura)
        Me.TabPage2.Controls.Add(Me.StampaIntestazione)
        Me.TabPage2.Controls.Add(Label26)
        Me.TabPage2.Controls.Add(Label15)
        Me.TabPage2.Controls.Add(Label17)
        Me.TabPage2.Controls.Add(Label18)
        Me.TabPage2.Controls.Add(Label19)
        Me.TabPage2.Controls.Add(Me.testaOlioClassificato)
        Me.TabPage2.Controls.Add(Me.NCopieDoc)
        Me.TabPage2.Controls.Add(Me.produttività)
        Me.TabPage2.Controls.Add(Me.SansaPerc2Fasi)
        Me.TabPage2.Controls.Add(Me.Sansaperc)
        Me.TabPage2.Controls.Add(Me.Acquaperc)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(871, 483)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parametri"
        '
        'Nonselezionaretipoolioinpartita
        '
        Me.Nonselezionaretipoolioinpartita.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Nonselezionaretipoolioinpartita.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Nonselezionaretipoolioinpartita.Location = New System.Drawing.Point(465, 449)
        Me.Nonselezionaretipoolioinpartita.Name = "Nonselezionaretipoolioinpartita"
        Me.Nonselezionaretipoolioinpartita.Size = New System.Drawing.Size(274, 20)
        Me.Nonselezionaretipoolioinpartita.TabIndex = 136
        Me.Nonselezionaretipoolioinpartita.Text = "Non selezionare tipo olio in partita"
        Me.Nonselezionaretipoolioinpartita.UseVisualStyleBackColor = False
        '
        'annotazioneautofatturasansa
        '
        Me.annotazioneautofatturasansa.Location = New System.Drawing.Point(442, 23)
        Me.annotazioneautofatturasansa.MaxLength = 255
        Me.annotazioneautofatturasansa.Multiline = True
        Me.annotazioneautofatturasansa.Name = "annotazioneautofatturasansa"
        Me.annotazioneautofatturasansa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.annotazioneautofatturasansa.Size = New System.Drawing.Size(422, 55)
        Me.annotazioneautofatturasansa.TabIndex = 135
        '
        'tuttiinregistroolio
        '
        Me.tuttiinregistroolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tuttiinregistroolio.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tuttiinregistroolio.Location = New System.Drawing.Point(465, 282)
        Me.tuttiinregistroolio.Name = "tuttiinregistroolio"
        Me.tuttiinregistroolio.Size = New System.Drawing.Size(212, 20)
        Me.tuttiinregistroolio.TabIndex = 132
        Me.tuttiinregistroolio.Text = "Visibili ""Solo da inviare"" in registro olio"
        Me.tuttiinregistroolio.UseVisualStyleBackColor = False
        '
        'Aggiornamentoistantaneo
        '
        Me.Aggiornamentoistantaneo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Aggiornamentoistantaneo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aggiornamentoistantaneo.Location = New System.Drawing.Point(465, 423)
        Me.Aggiornamentoistantaneo.Name = "Aggiornamentoistantaneo"
        Me.Aggiornamentoistantaneo.Size = New System.Drawing.Size(274, 20)
        Me.Aggiornamentoistantaneo.TabIndex = 129
        Me.Aggiornamentoistantaneo.Text = "Aggiornamento istantaneo griglia partite disattivato"
        Me.Aggiornamentoistantaneo.UseVisualStyleBackColor = False
        '
        'scaricoflash
        '
        Me.scaricoflash.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.scaricoflash.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.scaricoflash.Location = New System.Drawing.Point(465, 397)
        Me.scaricoflash.Name = "scaricoflash"
        Me.scaricoflash.Size = New System.Drawing.Size(274, 20)
        Me.scaricoflash.TabIndex = 129
        Me.scaricoflash.Text = "Scarico flash"
        Me.scaricoflash.UseVisualStyleBackColor = False
        '
        'autofatturasansaautomatica
        '
        Me.autofatturasansaautomatica.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.autofatturasansaautomatica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.autofatturasansaautomatica.Location = New System.Drawing.Point(465, 345)
        Me.autofatturasansaautomatica.Name = "autofatturasansaautomatica"
        Me.autofatturasansaautomatica.Size = New System.Drawing.Size(274, 20)
        Me.autofatturasansaautomatica.TabIndex = 128
        Me.autofatturasansaautomatica.Text = "Incremento prog. autofattura sansa automatico"
        Me.autofatturasansaautomatica.UseVisualStyleBackColor = False
        '
        'autofatturaolioautomatica
        '
        Me.autofatturaolioautomatica.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.autofatturaolioautomatica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.autofatturaolioautomatica.Location = New System.Drawing.Point(465, 371)
        Me.autofatturaolioautomatica.Name = "autofatturaolioautomatica"
        Me.autofatturaolioautomatica.Size = New System.Drawing.Size(274, 20)
        Me.autofatturaolioautomatica.TabIndex = 127
        Me.autofatturaolioautomatica.Text = "Incremento prog. autofattura olio automatico"
        Me.autofatturaolioautomatica.UseVisualStyleBackColor = False
        '
        'duefasi
        '
        Me.duefasi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.duefasi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.duefasi.Location = New System.Drawing.Point(265, 423)
        Me.duefasi.Name = "duefasi"
        Me.duefasi.Size = New System.Drawing.Size(171, 20)
        Me.duefasi.TabIndex = 126
        Me.duefasi.Text = "Lavorazione a 2 fasi"
        Me.duefasi.UseVisualStyleBackColor = False
        '
        'autoaggiorna
        '
        Me.autoaggiorna.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.autoaggiorna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.autoaggiorna.Location = New System.Drawing.Point(265, 345)
        Me.autoaggiorna.Name = "autoaggiorna"
        Me.autoaggiorna.Size = New System.Drawing.Size(171, 20)
        Me.autoaggiorna.TabIndex = 123
        Me.autoaggiorna.Text = "Aggiorna registro oli da partita"
        Me.autoaggiorna.UseVisualStyleBackColor = False
        '
        'stampaautofatturasansa
        '
        Me.stampaautofatturasansa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.stampaautofatturasansa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.stampaautofatturasansa.Location = New System.Drawing.Point(265, 397)
        Me.stampaautofatturasansa.Name = "stampaautofatturasansa"
        Me.stampaautofatturasansa.Size = New System.Drawing.Size(171, 20)
        Me.stampaautofatturasansa.TabIndex = 122
        Me.stampaautofatturasansa.Text = "Stampa autofattura sansa"
        Me.stampaautofatturasansa.UseVisualStyleBackColor = False
        '
        'StampaModalitàPagamento
        '
        Me.StampaModalitàPagamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StampaModalitàPagamento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StampaModalitàPagamento.Location = New System.Drawing.Point(265, 371)
        Me.StampaModalitàPagamento.Name = "StampaModalitàPagamento"
        Me.StampaModalitàPagamento.Size = New System.Drawing.Size(171, 20)
        Me.StampaModalitàPagamento.TabIndex = 121
        Me.StampaModalitàPagamento.Text = "Modalità di pag. in fattura"
        Me.StampaModalitàPagamento.UseVisualStyleBackColor = False
        '
        'Fatturacumulativa
        '
        Me.Fatturacumulativa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Fatturacumulativa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Fatturacumulativa.Location = New System.Drawing.Point(6, 423)
        Me.Fatturacumulativa.Name = "Fatturacumulativa"
        Me.Fatturacumulativa.Size = New System.Drawing.Size(227, 20)
        Me.Fatturacumulativa.TabIndex = 120
        Me.Fatturacumulativa.Text = "Fattura cumulativa"
        Me.Fatturacumulativa.UseVisualStyleBackColor = False
        '
        'fatturaaccompagnatoria
        '
        Me.fatturaaccompagnatoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fatturaaccompagnatoria.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fatturaaccompagnatoria.Location = New System.Drawing.Point(6, 397)
        Me.fatturaaccompagnatoria.Name = "fatturaaccompagnatoria"
        Me.fatturaaccompagnatoria.Size = New System.Drawing.Size(227, 20)
        Me.fatturaaccompagnatoria.TabIndex = 119
        Me.fatturaaccompagnatoria.Text = "Fattura molitura come accomp. olio"
        Me.fatturaaccompagnatoria.UseVisualStyleBackColor = False
        '
        'StampaDichiarazioneInFattura
        '
        Me.StampaDichiarazioneInFattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StampaDichiarazioneInFattura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StampaDichiarazioneInFattura.Location = New System.Drawing.Point(6, 371)
        Me.StampaDichiarazioneInFattura.Name = "StampaDichiarazioneInFattura"
        Me.StampaDichiarazioneInFattura.Size = New System.Drawing.Size(227, 20)
        Me.StampaDichiarazioneInFattura.TabIndex = 118
        Me.StampaDichiarazioneInFattura.Text = "Stampa dichiar. in fattura (Sansa ceduta)"
        Me.StampaDichiarazioneInFattura.UseVisualStyleBackColor = False
        '
        'StampaIntestazione
        '
        Me.StampaIntestazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StampaIntestazione.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StampaIntestazione.Location = New System.Drawing.Point(6, 345)
        Me.StampaIntestazione.Name = "StampaIntestazione"
        Me.StampaIntestazione.Size = New System.Drawing.Size(227, 20)
        Me.StampaIntestazione.TabIndex = 117
        Me.StampaIntestazione.Text = "Stampa intestazione"
        Me.StampaIntestazione.UseVisualStyleBackColor = False
        '
        'testaOlioClassificato
        '
        Me.testaOlioClassificato.Location = New System.Drawing.Point(185, 306)
        Me.testaOlioClassificato.Name = "testaOlioClassificato"
        Me.testaOlioClassificato.Size = New System.Drawing.Size(274, 20)
        Me.testaOlioClassificato.TabIndex = 124
        Me.testaOlioClassificato.Tipo = Oleificio.TipoCampo.Intero
        '
        'NCopieDoc
        '
        Me.NCopieDoc.Location = New System.Drawing.Point(640, 308)
        Me.NCopieDoc.Name = "NCopieDoc"
        Me.NCopieDoc.Size = New System.Drawing.Size(35, 20)
        Me.NCopieDoc.TabIndex = 115
        Me.NCopieDoc.Tipo = Oleificio.TipoCampo.Intero
        '
        'produttività
        '
        Me.produttività.Location = New System.Drawing.Point(185, 110)
        Me.produttività.Name = "produttività"
        Me.produttività.Size = New System.Drawing.Size(74, 20)
        Me.produttività.TabIndex = 106
        Me.produttività.Tipo = Oleificio.TipoCampo.Intero
        '
        'SansaPerc2Fasi
        '
        Me.SansaPerc2Fasi.Location = New System.Drawing.Point(185, 81)
        Me.SansaPerc2Fasi.Name = "SansaPerc2Fasi"
        Me.SansaPerc2Fasi.Size = New System.Drawing.Size(74, 20)
        Me.SansaPerc2Fasi.TabIndex = 104
        Me.SansaPerc2Fasi.Tipo = Oleificio.TipoCampo.Intero
        '
        'Sansaperc
        '
        Me.Sansaperc.Location = New System.Drawing.Point(185, 52)
        Me.Sansaperc.Name = "Sansaperc"
        Me.Sansaperc.Size = New System.Drawing.Size(74, 20)
        Me.Sansaperc.TabIndex = 102
        Me.Sansaperc.Tipo = Oleificio.TipoCampo.Intero
        '
        'Acquaperc
        '
        Me.Acquaperc.BackColor = System.Drawing.Color.White
        Me.Acquaperc.Location = New System.Drawing.Point(185, 23)
        Me.Acquaperc.Name = "Acquaperc"
        Me.Acquaperc.Size = New System.Drawing.Size(74, 20)
        Me.Acquaperc.TabIndex = 100
        Me.Acquaperc.Tipo = Oleificio.TipoCampo.Intero
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.dichiarazionedelproduttore)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(871, 483)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dichiarazione del produttore"
        '
        'dichiarazionedelproduttore
        '
        Me.dichiarazionedelproduttore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dichiarazionedelproduttore.Location = New System.Drawing.Point(3, 6)
        Me.dichiarazionedelproduttore.Multiline = True
        Me.dichiarazionedelproduttore.Name = "dichiarazionedelproduttore"
        Me.dichiarazionedelproduttore.Size = New System.Drawing.Size(862, 440)
        Me.dichiarazionedelproduttore.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.spargimentog9)
        Me.TabPage4.Controls.Add(Label44)
        Me.TabPage4.Controls.Add(Me.Origineolivespecifica)
        Me.TabPage4.Controls.Add(Label43)
        Me.TabPage4.Controls.Add(Me.idsansificio)
        Me.TabPage4.Controls.Add(Label41)
        Me.TabPage4.Controls.Add(Label42)
        Me.TabPage4.Controls.Add(Me.passwordsian)
        Me.TabPage4.Controls.Add(Me.nomeutentesian)
        Me.TabPage4.Controls.Add(Label55)
        Me.TabPage4.Controls.Add(Me.temperatura)
        Me.TabPage4.Controls.Add(Me.estrattoafreddo)
        Me.TabPage4.Controls.Add(Label37)
        Me.TabPage4.Controls.Add(Label36)
        Me.TabPage4.Controls.Add(Label35)
        Me.TabPage4.Controls.Add(Label33)
        Me.TabPage4.Controls.Add(Label32)
        Me.TabPage4.Controls.Add(Label29)
        Me.TabPage4.Controls.Add(Label30)
        Me.TabPage4.Controls.Add(Label31)
        Me.TabPage4.Controls.Add(Me.Descrizioneautofatturacollegata)
        Me.TabPage4.Controls.Add(Me.Larghezzagrigliahome)
        Me.TabPage4.Controls.Add(Me.archiviocollegato)
        Me.TabPage4.Controls.Add(Me.InizioCopia2)
        Me.TabPage4.Controls.Add(Me.Fatturamoduloscalay)
        Me.TabPage4.Controls.Add(Me.Fatturamoduloscalax)
        Me.TabPage4.Controls.Add(Me.Fatturamodulomarginey)
        Me.TabPage4.Controls.Add(Me.Fatturamodulomarginex)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(871, 483)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Altro"
        '
        'spargimentog9
        '
        Me.spargimentog9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spargimentog9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.spargimentog9.Location = New System.Drawing.Point(631, 102)
        Me.spargimentog9.Name = "spargimentog9"
        Me.spargimentog9.Size = New System.Drawing.Size(212, 20)
        Me.spargimentog9.TabIndex = 305
        Me.spargimentog9.Text = "Spargimento sansa in terreni propri (G9)"
        Me.spargimentog9.UseVisualStyleBackColor = False
        '
        'Origineolivespecifica
        '
        Me.Origineolivespecifica.Location = New System.Drawing.Point(800, 76)
        Me.Origineolivespecifica.Name = "Origineolivespecifica"
        Me.Origineolivespecifica.Size = New System.Drawing.Size(43, 20)
        Me.Origineolivespecifica.TabIndex = 303
        Me.Origineolivespecifica.Tipo = Oleificio.TipoCampo.Intero
        '
        'idsansificio
        '
        Me.idsansificio.Location = New System.Drawing.Point(254, 356)
        Me.idsansificio.Name = "idsansificio"
        Me.idsansificio.Size = New System.Drawing.Size(72, 20)
        Me.idsansificio.TabIndex = 301
        Me.idsansificio.Tipo = Oleificio.TipoCampo.Intero
        '
        'passwordsian
        '
        Me.passwordsian.Location = New System.Drawing.Point(254, 317)
        Me.passwordsian.Name = "passwordsian"
        Me.passwordsian.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.passwordsian.Size = New System.Drawing.Size(156, 20)
        Me.passwordsian.TabIndex = 299
        Me.passwordsian.Tipo = Oleificio.TipoCampo.Intero
        '
        'nomeutentesian
        '
        Me.nomeutentesian.Location = New System.Drawing.Point(254, 292)
        Me.nomeutentesian.Name = "nomeutentesian"
        Me.nomeutentesian.Size = New System.Drawing.Size(156, 20)
        Me.nomeutentesian.TabIndex = 297
        Me.nomeutentesian.Tipo = Oleificio.TipoCampo.Intero
        '
        'temperatura
        '
        Me.temperatura.Location = New System.Drawing.Point(800, 47)
        Me.temperatura.Name = "temperatura"
        Me.temperatura.Size = New System.Drawing.Size(43, 20)
        Me.temperatura.TabIndex = 295
        Me.temperatura.Tipo = Oleificio.TipoCampo.Intero
        '
        'estrattoafreddo
        '
        Me.estrattoafreddo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.estrattoafreddo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.estrattoafreddo.Location = New System.Drawing.Point(631, 16)
        Me.estrattoafreddo.Name = "estrattoafreddo"
        Me.estrattoafreddo.Size = New System.Drawing.Size(212, 20)
        Me.estrattoafreddo.TabIndex = 129
        Me.estrattoafreddo.Text = "Estratto a freddo"
        Me.estrattoafreddo.UseVisualStyleBackColor = False
        '
        'Descrizioneautofatturacollegata
        '
        Me.Descrizioneautofatturacollegata.Location = New System.Drawing.Point(254, 255)
        Me.Descrizioneautofatturacollegata.Name = "Descrizioneautofatturacollegata"
        Me.Descrizioneautofatturacollegata.Size = New System.Drawing.Size(461, 20)
        Me.Descrizioneautofatturacollegata.TabIndex = 120
        Me.Descrizioneautofatturacollegata.Tipo = Oleificio.TipoCampo.Intero
        '
        'Larghezzagrigliahome
        '
        Me.Larghezzagrigliahome.Location = New System.Drawing.Point(181, 165)
        Me.Larghezzagrigliahome.Name = "Larghezzagrigliahome"
        Me.Larghezzagrigliahome.Size = New System.Drawing.Size(74, 20)
        Me.Larghezzagrigliahome.TabIndex = 118
        Me.Larghezzagrigliahome.Tipo = Oleificio.TipoCampo.Intero
        '
        'archiviocollegato
        '
        Me.archiviocollegato.Location = New System.Drawing.Point(254, 230)
        Me.archiviocollegato.Name = "archiviocollegato"
        Me.archiviocollegato.Size = New System.Drawing.Size(461, 20)
        Me.archiviocollegato.TabIndex = 116
        Me.archiviocollegato.Tipo = Oleificio.TipoCampo.Intero
        '
        'InizioCopia2
        '
        Me.InizioCopia2.Location = New System.Drawing.Point(181, 135)
        Me.InizioCopia2.Name = "InizioCopia2"
        Me.InizioCopia2.Size = New System.Drawing.Size(74, 20)
        Me.InizioCopia2.TabIndex = 114
        Me.InizioCopia2.Tipo = Oleificio.TipoCampo.Intero
        '
        'Fatturamoduloscalay
        '
        Me.Fatturamoduloscalay.Location = New System.Drawing.Point(181, 106)
        Me.Fatturamoduloscalay.Name = "Fatturamoduloscalay"
        Me.Fatturamoduloscalay.Size = New System.Drawing.Size(74, 20)
        Me.Fatturamoduloscalay.TabIndex = 112
        Me.Fatturamoduloscalay.Tipo = Oleificio.TipoCampo.Intero
        '
        'Fatturamoduloscalax
        '
        Me.Fatturamoduloscalax.Location = New System.Drawing.Point(181, 76)
        Me.Fatturamoduloscalax.Name = "Fatturamoduloscalax"
        Me.Fatturamoduloscalax.Size = New System.Drawing.Size(74, 20)
        Me.Fatturamoduloscalax.TabIndex = 110
        Me.Fatturamoduloscalax.Tipo = Oleificio.TipoCampo.Intero
        '
        'Fatturamodulomarginey
        '
        Me.Fatturamodulomarginey.Location = New System.Drawing.Point(181, 47)
        Me.Fatturamodulomarginey.Name = "Fatturamodulomarginey"
        Me.Fatturamodulomarginey.Size = New System.Drawing.Size(74, 20)
        Me.Fatturamodulomarginey.TabIndex = 108
        Me.Fatturamodulomarginey.Tipo = Oleificio.TipoCampo.Intero
        '
        'Fatturamodulomarginex
        '
        Me.Fatturamodulomarginex.BackColor = System.Drawing.Color.White
        Me.Fatturamodulomarginex.Location = New System.Drawing.Point(181, 18)
        Me.Fatturamodulomarginex.Name = "Fatturamodulomarginex"
        Me.Fatturamodulomarginex.Size = New System.Drawing.Size(74, 20)
        Me.Fatturamodulomarginex.TabIndex = 106
        Me.Fatturamodulomarginex.Tipo = Oleificio.TipoCampo.Intero
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.dichiarazionefascicoloaziendale)
        Me.TabPage5.Controls.Add(Label40)
        Me.TabPage5.Controls.Add(Me.descrizioneacquistoolivebiologiche)
        Me.TabPage5.Controls.Add(Label39)
        Me.TabPage5.Controls.Add(Label38)
        Me.TabPage5.Controls.Add(Me.DescrizioneDOP)
        Me.TabPage5.Controls.Add(Label28)
        Me.TabPage5.Controls.Add(Label25)
        Me.TabPage5.Controls.Add(Label24)
        Me.TabPage5.Controls.Add(Label22)
        Me.TabPage5.Controls.Add(Label23)
        Me.TabPage5.Controls.Add(Label45)
        Me.TabPage5.Controls.Add(Me.Descrizionerestituzioneoliobiologico)
        Me.TabPage5.Controls.Add(Me.Descrizionerestituzioneolio)
        Me.TabPage5.Controls.Add(Me.DescrizioneFatt1)
        Me.TabPage5.Controls.Add(Me.DescrizioneFatt)
        Me.TabPage5.Controls.Add(Me.Diciturasansa)
        Me.TabPage5.Controls.Add(Me.Dicituraacqua)
        Me.TabPage5.Controls.Add(Me.Descrizionerestituzioneolioestrattoafreddo)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(871, 483)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Diciture"
        '
        'dichiarazionefascicoloaziendale
        '
        Me.dichiarazionefascicoloaziendale.Location = New System.Drawing.Point(210, 369)
        Me.dichiarazionefascicoloaziendale.Multiline = True
        Me.dichiarazionefascicoloaziendale.Name = "dichiarazionefascicoloaziendale"
        Me.dichiarazionefascicoloaziendale.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dichiarazionefascicoloaziendale.Size = New System.Drawing.Size(515, 108)
        Me.dichiarazionefascicoloaziendale.TabIndex = 107
        '
        'descrizioneacquistoolivebiologiche
        '
        Me.descrizioneacquistoolivebiologiche.Location = New System.Drawing.Point(212, 218)
        Me.descrizioneacquistoolivebiologiche.Multiline = True
        Me.descrizioneacquistoolivebiologiche.Name = "descrizioneacquistoolivebiologiche"
        Me.descrizioneacquistoolivebiologiche.Size = New System.Drawing.Size(517, 54)
        Me.descrizioneacquistoolivebiologiche.TabIndex = 309
        Me.descrizioneacquistoolivebiologiche.Tipo = Oleificio.TipoCampo.Intero
        '
        'DescrizioneDOP
        '
        Me.DescrizioneDOP.BackColor = System.Drawing.Color.White
        Me.DescrizioneDOP.Location = New System.Drawing.Point(212, 343)
        Me.DescrizioneDOP.MaxLength = 255
        Me.DescrizioneDOP.Name = "DescrizioneDOP"
        Me.DescrizioneDOP.Size = New System.Drawing.Size(513, 20)
        Me.DescrizioneDOP.TabIndex = 306
        Me.DescrizioneDOP.Tipo = Oleificio.TipoCampo.Intero
        '
        'Descrizionerestituzioneoliobiologico
        '
        Me.Descrizionerestituzioneoliobiologico.Location = New System.Drawing.Point(212, 159)
        Me.Descrizionerestituzioneoliobiologico.Multiline = True
        Me.Descrizionerestituzioneoliobiologico.Name = "Descrizionerestituzioneoliobiologico"
        Me.Descrizionerestituzioneoliobiologico.Size = New System.Drawing.Size(517, 54)
        Me.Descrizionerestituzioneoliobiologico.TabIndex = 303
        Me.Descrizionerestituzioneoliobiologico.Tipo = Oleificio.TipoCampo.Intero
        '
        'Descrizionerestituzioneolio
        '
        Me.Descrizionerestituzioneolio.Location = New System.Drawing.Point(212, 133)
        Me.Descrizionerestituzioneolio.Name = "Descrizionerestituzioneolio"
        Me.Descrizionerestituzioneolio.Size = New System.Drawing.Size(517, 20)
        Me.Descrizionerestituzioneolio.TabIndex = 301
        Me.Descrizionerestituzioneolio.Tipo = Oleificio.TipoCampo.Intero
        '
        'DescrizioneFatt1
        '
        Me.DescrizioneFatt1.Location = New System.Drawing.Point(210, 101)
        Me.DescrizioneFatt1.Name = "DescrizioneFatt1"
        Me.DescrizioneFatt1.Size = New System.Drawing.Size(517, 20)
        Me.DescrizioneFatt1.TabIndex = 300
        Me.DescrizioneFatt1.Tipo = Oleificio.TipoCampo.Intero
        '
        'DescrizioneFatt
        '
        Me.DescrizioneFatt.Location = New System.Drawing.Point(210, 75)
        Me.DescrizioneFatt.Name = "DescrizioneFatt"
        Me.DescrizioneFatt.Size = New System.Drawing.Size(517, 20)
        Me.DescrizioneFatt.TabIndex = 296
        Me.DescrizioneFatt.Tipo = Oleificio.TipoCampo.Intero
        '
        'Diciturasansa
        '
        Me.Diciturasansa.Location = New System.Drawing.Point(212, 43)
        Me.Diciturasansa.Name = "Diciturasansa"
        Me.Diciturasansa.Size = New System.Drawing.Size(517, 20)
        Me.Diciturasansa.TabIndex = 297
        Me.Diciturasansa.Tipo = Oleificio.TipoCampo.Intero
        '
        'Dicituraacqua
        '
        Me.Dicituraacqua.Location = New System.Drawing.Point(212, 20)
        Me.Dicituraacqua.Name = "Dicituraacqua"
        Me.Dicituraacqua.Size = New System.Drawing.Size(517, 20)
        Me.Dicituraacqua.TabIndex = 294
        Me.Dicituraacqua.Tipo = Oleificio.TipoCampo.Intero
        '
        'Descrizionerestituzioneolioestrattoafreddo
        '
        Me.Descrizionerestituzioneolioestrattoafreddo.BackColor = System.Drawing.Color.White
        Me.Descrizionerestituzioneolioestrattoafreddo.Location = New System.Drawing.Point(212, 281)
        Me.Descrizionerestituzioneolioestrattoafreddo.MaxLength = 255
        Me.Descrizionerestituzioneolioestrattoafreddo.Multiline = True
        Me.Descrizionerestituzioneolioestrattoafreddo.Name = "Descrizionerestituzioneolioestrattoafreddo"
        Me.Descrizionerestituzioneolioestrattoafreddo.Size = New System.Drawing.Size(513, 56)
        Me.Descrizionerestituzioneolioestrattoafreddo.TabIndex = 291
        Me.Descrizionerestituzioneolioestrattoafreddo.Tipo = Oleificio.TipoCampo.Intero
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 527)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 49)
        Me.Button1.TabIndex = 106
        Me.Button1.Text = "Salva e chiudi"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'conteggiogiornaliero
        '
        Me.conteggiogiornaliero.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.conteggiogiornaliero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.conteggiogiornaliero.Location = New System.Drawing.Point(6, 449)
        Me.conteggiogiornaliero.Name = "conteggiogiornaliero"
        Me.conteggiogiornaliero.Size = New System.Drawing.Size(227, 20)
        Me.conteggiogiornaliero.TabIndex = 137
        Me.conteggiogiornaliero.Text = "Conteggio giornaliero molitura"
        Me.conteggiogiornaliero.UseVisualStyleBackColor = False
        '
        'FrmParametri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(896, 577)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "FrmParametri"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametri"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents periodoal As Oleificio.TestoG
    Friend WithEvents periododal As Oleificio.TestoG
    Friend WithEvents consgas As Oleificio.TestoG
    Friend WithEvents passwordentrata As Oleificio.TestoG
    Friend WithEvents capacitàdiimmagazzinaggio As Oleificio.TestoG
    Friend WithEvents codicefrantoio As Oleificio.TestoG
    Friend WithEvents rigatestata2 As Oleificio.TestoG
    Friend WithEvents rigatestata1 As Oleificio.TestoG
    Friend WithEvents Codicefiscale As Oleificio.TestoG
    Friend WithEvents Partitaiva As Oleificio.TestoG
    Friend WithEvents cellulare As Oleificio.TestoG
    Friend WithEvents Telefono As Oleificio.TestoG
    Friend WithEvents cap As Oleificio.TestoG
    Friend WithEvents provincia As Oleificio.TestoG
    Friend WithEvents Città As Oleificio.TestoG
    Friend WithEvents indirizzo As Oleificio.TestoG
    Friend WithEvents ragione As Oleificio.TestoG
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents autofatturasansaautomatica As System.Windows.Forms.CheckBox
    Friend WithEvents autofatturaolioautomatica As System.Windows.Forms.CheckBox
    Friend WithEvents duefasi As System.Windows.Forms.CheckBox
    Friend WithEvents testaOlioClassificato As Oleificio.TestoG
    Friend WithEvents autoaggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents stampaautofatturasansa As System.Windows.Forms.CheckBox
    Friend WithEvents StampaModalitàPagamento As System.Windows.Forms.CheckBox
    Friend WithEvents Fatturacumulativa As System.Windows.Forms.CheckBox
    Friend WithEvents fatturaaccompagnatoria As System.Windows.Forms.CheckBox
    Friend WithEvents StampaDichiarazioneInFattura As System.Windows.Forms.CheckBox
    Friend WithEvents StampaIntestazione As System.Windows.Forms.CheckBox
    Friend WithEvents NCopieDoc As Oleificio.TestoG
    Friend WithEvents produttività As Oleificio.TestoG
    Friend WithEvents SansaPerc2Fasi As Oleificio.TestoG
    Friend WithEvents Sansaperc As Oleificio.TestoG
    Friend WithEvents Acquaperc As Oleificio.TestoG
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dichiarazionedelproduttore As System.Windows.Forms.TextBox
    Friend WithEvents campagna As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents scaricoflash As System.Windows.Forms.CheckBox
    Friend WithEvents tipoattivita As Oleificio.TestoG
    Friend WithEvents Aggiornamentoistantaneo As System.Windows.Forms.CheckBox
    Friend WithEvents tuttiinregistroolio As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Fatturamoduloscalay As Oleificio.TestoG
    Friend WithEvents Fatturamoduloscalax As Oleificio.TestoG
    Friend WithEvents Fatturamodulomarginey As Oleificio.TestoG
    Friend WithEvents Fatturamodulomarginex As Oleificio.TestoG
    Friend WithEvents InizioCopia2 As Oleificio.TestoG
    Friend WithEvents annotazioneautofatturasansa As System.Windows.Forms.TextBox
    Friend WithEvents archiviocollegato As Oleificio.TestoG
    Friend WithEvents Larghezzagrigliahome As Oleificio.TestoG
    Friend WithEvents Descrizioneautofatturacollegata As Oleificio.TestoG
    Friend WithEvents estrattoafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Descrizionerestituzioneoliobiologico As Oleificio.TestoG
    Friend WithEvents Descrizionerestituzioneolio As Oleificio.TestoG
    Friend WithEvents DescrizioneFatt1 As Oleificio.TestoG
    Friend WithEvents DescrizioneFatt As Oleificio.TestoG
    Friend WithEvents Diciturasansa As Oleificio.TestoG
    Friend WithEvents Dicituraacqua As Oleificio.TestoG
    Friend WithEvents Descrizionerestituzioneolioestrattoafreddo As Oleificio.TestoG
    Friend WithEvents DescrizioneDOP As Oleificio.TestoG
    Friend WithEvents Nonselezionaretipoolioinpartita As System.Windows.Forms.CheckBox
    Friend WithEvents descrizioneacquistoolivebiologiche As Oleificio.TestoG
    Friend WithEvents dichiarazionefascicoloaziendale As System.Windows.Forms.TextBox
    Friend WithEvents temperatura As Oleificio.TestoG
    Friend WithEvents daystoshow As Oleificio.TestoG
    Friend WithEvents passwordsian As Oleificio.TestoG
    Friend WithEvents nomeutentesian As Oleificio.TestoG
    Friend WithEvents idsansificio As Oleificio.TestoG
    Friend WithEvents Origineolivespecifica As Oleificio.TestoG
    Friend WithEvents spargimentog9 As System.Windows.Forms.CheckBox
    Friend WithEvents conteggiogiornaliero As System.Windows.Forms.CheckBox
End Class
