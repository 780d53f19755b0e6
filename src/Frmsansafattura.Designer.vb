<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsansafattura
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
        Dim Label7 As System.Windows.Forms.Label
        Dim LblPassword As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim lblCodice As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmsansafattura))
        Me.dest = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuovoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TagliaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Idnum = New System.Windows.Forms.TextBox()
        Me.Salvabutt = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ncopie = New Oleificio.TestoG()
        Me.Dalladata = New Oleificio.TestoG()
        Me.nfattura = New Oleificio.TestoG()
        Me.TXTdestinazione = New Oleificio.TestoG()
        Me.Alladata = New Oleificio.TestoG()
        Me.BtnChiudi = New System.Windows.Forms.Button()
        Me.BtnStampaScheda = New System.Windows.Forms.Button()
        Me.prezzosansa = New Oleificio.TestoG()
        Me.datafattura = New Oleificio.TestoG()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.de = New Oleificio.TestoG()
        Label7 = New System.Windows.Forms.Label()
        LblPassword = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        lblCodice = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(162, 68)
        Label7.Name = "LblPassword"
        Label7.Size = New System.Drawing.Size(122, 20)
        Label7.TabIndex = 19
        Label7.Text = "Alla data"
        '
        'LblPassword
        '
        LblPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LblPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblPassword.Location = New System.Drawing.Point(162, 114)
        LblPassword.Name = "Label1"
        LblPassword.Size = New System.Drawing.Size(122, 20)
        LblPassword.TabIndex = 18
        LblPassword.Text = "Intestazione cliente"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(162, 45)
        Label1.Name = "lblCodice"
        Label1.Size = New System.Drawing.Size(122, 20)
        Label1.TabIndex = 17
        Label1.Text = "Dalla data"
        '
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(162, 373)
        lblCodice.Name = "Label6"
        lblCodice.Size = New System.Drawing.Size(122, 20)
        lblCodice.TabIndex = 46
        lblCodice.Text = "N. fattura"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(162, 397)
        Label6.Name = "Label4"
        Label6.Size = New System.Drawing.Size(122, 20)
        Label6.TabIndex = 52
        Label6.Text = "N. copie"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(162, 91)
        Label4.Name = "Label2"
        Label4.Size = New System.Drawing.Size(122, 20)
        Label4.TabIndex = 19
        Label4.Text = "Prezzo sansa"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(162, 347)
        Label2.Name = "Label3"
        Label2.Size = New System.Drawing.Size(122, 20)
        Label2.TabIndex = 58
        Label2.Text = "Data fattura"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(162, 224)
        Label3.Name = "Label7"
        Label3.Size = New System.Drawing.Size(122, 20)
        Label3.TabIndex = 60
        Label3.Text = "Destinazione merce"
        '
        'dest
        '
        Me.dest.BackColor = System.Drawing.Color.Silver
        Me.dest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dest.ForeColor = System.Drawing.Color.White
        Me.dest.Location = New System.Drawing.Point(291, 137)
        Me.dest.Name = "dest"
        Me.dest.Size = New System.Drawing.Size(319, 79)
        Me.dest.TabIndex = 47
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
        'Salvabutt
        '
        Me.Salvabutt.Location = New System.Drawing.Point(3, 41)
        Me.Salvabutt.Name = "Salvabutt"
        Me.Salvabutt.Size = New System.Drawing.Size(122, 47)
        Me.Salvabutt.TabIndex = 53
        Me.Salvabutt.Text = "Salva"
        Me.Salvabutt.UseVisualStyleBackColor = True
        '
        'ncopie
        '
        Me.ncopie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ncopie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ncopie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ncopie.Location = New System.Drawing.Point(291, 399)
        Me.ncopie.Name = "ncopie"
        Me.ncopie.Size = New System.Drawing.Size(52, 20)
        Me.ncopie.TabIndex = 51
        Me.ncopie.Text = "2"
        Me.ncopie.Tipo = Oleificio.TipoTesto.Maiuscolo
        '
        'Dalladata
        '
        Me.Dalladata.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Dalladata.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Dalladata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Dalladata.Location = New System.Drawing.Point(290, 45)
        Me.Dalladata.Name = "Dalladata"
        Me.Dalladata.Size = New System.Drawing.Size(93, 20)
        Me.Dalladata.TabIndex = 0
        Me.Dalladata.Tipo = Oleificio.TipoTesto.DataON
        '
        'nfattura
        '
        Me.nfattura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nfattura.Enabled = False
        Me.nfattura.Location = New System.Drawing.Point(290, 373)
        Me.nfattura.Name = "nfattura"
        Me.nfattura.Size = New System.Drawing.Size(93, 20)
        Me.nfattura.TabIndex = 5
        Me.nfattura.Tipo = Oleificio.TipoTesto.Maiuscolo
        '
        'TXTdestinazione
        '
        Me.TXTdestinazione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TXTdestinazione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TXTdestinazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTdestinazione.Location = New System.Drawing.Point(290, 114)
        Me.TXTdestinazione.Name = "TXTdestinazione"
        Me.TXTdestinazione.Size = New System.Drawing.Size(93, 20)
        Me.TXTdestinazione.TabIndex = 2
        Me.TXTdestinazione.Tipo = Oleificio.TipoTesto.Maiuscolo
        '
        'Alladata
        '
        Me.Alladata.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Alladata.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Alladata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Alladata.Location = New System.Drawing.Point(290, 68)
        Me.Alladata.Name = "Alladata"
        Me.Alladata.Size = New System.Drawing.Size(93, 20)
        Me.Alladata.TabIndex = 1
        Me.Alladata.Tipo = Oleificio.TipoTesto.DataON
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
        Me.BtnStampaScheda.Text = "Stampa fattura"
        Me.BtnStampaScheda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnStampaScheda.UseVisualStyleBackColor = True
        '
        'prezzosansa
        '
        Me.prezzosansa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.prezzosansa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.prezzosansa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.prezzosansa.Location = New System.Drawing.Point(290, 91)
        Me.prezzosansa.Name = "prezzosansa"
        Me.prezzosansa.Size = New System.Drawing.Size(93, 20)
        Me.prezzosansa.TabIndex = 1
        Me.prezzosansa.Tipo = Oleificio.TipoTesto.Maiuscolo
        '
        'datafattura
        '
        Me.datafattura.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.datafattura.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.datafattura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.datafattura.Location = New System.Drawing.Point(290, 347)
        Me.datafattura.Name = "datafattura"
        Me.datafattura.Size = New System.Drawing.Size(93, 20)
        Me.datafattura.TabIndex = 57
        Me.datafattura.Tipo = Oleificio.TipoTesto.DataON
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(291, 247)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(319, 79)
        Me.Label5.TabIndex = 61
        '
        'de
        '
        Me.de.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.de.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.de.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.de.Location = New System.Drawing.Point(290, 224)
        Me.de.Name = "de"
        Me.de.Size = New System.Drawing.Size(93, 20)
        Me.de.TabIndex = 59
        Me.de.Tipo = Oleificio.TipoTesto.Maiuscolo
        '
        'Frmsansafattura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.BtnChiudi
        Me.ClientSize = New System.Drawing.Size(964, 446)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.de)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.datafattura)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.BtnChiudi)
        Me.Controls.Add(Me.BtnStampaScheda)
        Me.Controls.Add(Me.Salvabutt)
        Me.Controls.Add(Me.ncopie)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.dest)
        Me.Controls.Add(Me.Dalladata)
        Me.Controls.Add(Me.nfattura)
        Me.Controls.Add(lblCodice)
        Me.Controls.Add(Me.TXTdestinazione)
        Me.Controls.Add(Me.prezzosansa)
        Me.Controls.Add(Me.Alladata)
        Me.Controls.Add(Me.Idnum)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Label7)
        Me.Controls.Add(LblPassword)
        Me.Controls.Add(Label1)
        Me.KeyPreview = True
        Me.Name = "Frmsansafattura"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fattura sansa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuovoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Alladata As Oleificio.TestoG
    Friend WithEvents TXTdestinazione As Oleificio.TestoG
    Friend WithEvents TagliaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Idnum As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents nfattura As Oleificio.TestoG
    Friend WithEvents Dalladata As Oleificio.TestoG
    Friend WithEvents ncopie As Oleificio.TestoG
    Friend WithEvents dest As System.Windows.Forms.Label
    Friend WithEvents BtnChiudi As System.Windows.Forms.Button
    Friend WithEvents BtnStampaScheda As System.Windows.Forms.Button
    Friend WithEvents Salvabutt As System.Windows.Forms.Button
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents prezzosansa As Oleificio.TestoG
    Friend WithEvents datafattura As Oleificio.TestoG
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents de As Oleificio.TestoG
End Class
