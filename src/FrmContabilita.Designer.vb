<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContabilita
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContabilita))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuovoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TagliaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.TextBox()
        Me.DaMenu = New System.Windows.Forms.TextBox()
        Me.Note1 = New Oleificio.TestoG()
        Me.Uscita = New Oleificio.TestoG()
        Me.Entrata = New Oleificio.TestoG()
        Me.clifor = New Oleificio.TestoG()
        Me.conto = New Oleificio.TestoG()
        Me.data = New System.Windows.Forms.DateTimePicker()
        Me.uscitaf = New Oleificio.TestoG()
        Me.entrataf = New Oleificio.TestoG()
        Me.Numdoc = New Oleificio.TestoG()
        Me.datadoc = New Oleificio.TestoG()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(3, 72)
        Label8.Name = "LblPassword"
        Label8.Size = New System.Drawing.Size(122, 20)
        Label8.TabIndex = 19
        Label8.Text = "Conto"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(3, 95)
        Label9.Name = "Label1"
        Label9.Size = New System.Drawing.Size(122, 20)
        Label9.TabIndex = 18
        Label9.Text = "Sottoconto"
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(3, 49)
        Label10.Name = "lblCodice"
        Label10.Size = New System.Drawing.Size(122, 20)
        Label10.TabIndex = 17
        Label10.Text = "Data"
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(3, 165)
        Label11.Name = "Label2"
        Label11.Size = New System.Drawing.Size(122, 20)
        Label11.TabIndex = 22
        Label11.Text = "Entrata"
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(3, 190)
        Label12.Name = "Label3"
        Label12.Size = New System.Drawing.Size(122, 20)
        Label12.TabIndex = 28
        Label12.Text = "Uscita"
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(3, 215)
        Label13.Name = "Label4"
        Label13.Size = New System.Drawing.Size(122, 20)
        Label13.TabIndex = 30
        Label13.Text = "Note"
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Location = New System.Drawing.Point(230, 190)
        Label14.Name = "Label5"
        Label14.Size = New System.Drawing.Size(122, 20)
        Label14.TabIndex = 47
        Label14.Text = "Uscita FC"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(230, 165)
        Label15.Name = "Label6"
        Label15.Size = New System.Drawing.Size(122, 20)
        Label15.TabIndex = 46
        Label15.Text = "Entrata FC"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripButton, Me.SalvaToolStripButton, Me.TagliaToolStripButton, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(867, 25)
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
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.griglia.Location = New System.Drawing.Point(3, 286)
        Me.griglia.MultiSelect = False
        Me.griglia.Name = "griglia"
        Me.griglia.ReadOnly = True
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(864, 105)
        Me.griglia.TabIndex = 36
        '
        'Id
        '
        Me.Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Id.Enabled = False
        Me.Id.Location = New System.Drawing.Point(260, 50)
        Me.Id.Name = "Id"
        Me.Id.Size = New System.Drawing.Size(55, 20)
        Me.Id.TabIndex = 25
        Me.Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DaMenu
        '
        Me.DaMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DaMenu.Enabled = False
        Me.DaMenu.Location = New System.Drawing.Point(336, 53)
        Me.DaMenu.Name = "DaMenu"
        Me.DaMenu.Size = New System.Drawing.Size(55, 20)
        Me.DaMenu.TabIndex = 39
        Me.DaMenu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DaMenu.Visible = False
        '
        'Note1
        '
        Me.Note1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Note1.Location = New System.Drawing.Point(131, 215)
        Me.Note1.MaxLength = 255
        Me.Note1.Name = "Note1"
        Me.Note1.Size = New System.Drawing.Size(736, 20)
        Me.Note1.TabIndex = 9
        Me.Note1.Tipo = 0
        '
        'Uscita
        '
        Me.Uscita.Location = New System.Drawing.Point(131, 190)
        Me.Uscita.Name = "Uscita"
        Me.Uscita.Size = New System.Drawing.Size(93, 20)
        Me.Uscita.TabIndex = 6
        Me.Uscita.Tipo = 2
        '
        'Entrata
        '
        Me.Entrata.Location = New System.Drawing.Point(131, 165)
        Me.Entrata.Name = "Entrata"
        Me.Entrata.Size = New System.Drawing.Size(93, 20)
        Me.Entrata.TabIndex = 5
        Me.Entrata.Tipo = 2
        '
        'clifor
        '
        Me.clifor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.clifor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.clifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.clifor.Location = New System.Drawing.Point(131, 95)
        Me.clifor.Name = "clifor"
        Me.clifor.Size = New System.Drawing.Size(260, 20)
        Me.clifor.TabIndex = 2
        Me.clifor.Tipo = 0
        '
        'conto
        '
        Me.conto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.conto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.conto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.conto.Location = New System.Drawing.Point(131, 72)
        Me.conto.Name = "conto"
        Me.conto.Size = New System.Drawing.Size(260, 20)
        Me.conto.TabIndex = 1
        Me.conto.Tipo = 0
        '
        'data
        '
        Me.data.CustomFormat = "dd/MM/yy"
        Me.data.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.data.Location = New System.Drawing.Point(131, 50)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(111, 20)
        Me.data.TabIndex = 0
        '
        'uscitaf
        '
        Me.uscitaf.Location = New System.Drawing.Point(358, 190)
        Me.uscitaf.Name = "uscitaf"
        Me.uscitaf.Size = New System.Drawing.Size(93, 20)
        Me.uscitaf.TabIndex = 8
        Me.uscitaf.Tipo = 2
        '
        'entrataf
        '
        Me.entrataf.Location = New System.Drawing.Point(358, 165)
        Me.entrataf.Name = "entrataf"
        Me.entrataf.Size = New System.Drawing.Size(93, 20)
        Me.entrataf.TabIndex = 7
        Me.entrataf.Tipo = 2
        '
        'Numdoc
        '
        Me.Numdoc.Location = New System.Drawing.Point(131, 143)
        Me.Numdoc.Name = "Numdoc"
        Me.Numdoc.Size = New System.Drawing.Size(93, 20)
        Me.Numdoc.TabIndex = 4
        Me.Numdoc.Tipo = 0
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(3, 143)
        Label16.Name = "Label7"
        Label16.Size = New System.Drawing.Size(122, 20)
        Label16.TabIndex = 51
        Label16.Text = "Num. doc"
        '
        'datadoc
        '
        Me.datadoc.Location = New System.Drawing.Point(131, 118)
        Me.datadoc.Name = "datadoc"
        Me.datadoc.Size = New System.Drawing.Size(93, 20)
        Me.datadoc.TabIndex = 3
        Me.datadoc.Tipo = 1
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(3, 118)
        Label17.Name = "Label8"
        Label17.Size = New System.Drawing.Size(122, 20)
        Label17.TabIndex = 50
        Label17.Text = "Data doc."
        '
        'FrmContabilita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(867, 403)
        Me.Controls.Add(Me.Numdoc)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Me.datadoc)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Me.uscitaf)
        Me.Controls.Add(Label14)
        Me.Controls.Add(Me.entrataf)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.DaMenu)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.Note1)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.Uscita)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.Entrata)
        Me.Controls.Add(Me.clifor)
        Me.Controls.Add(Me.conto)
        Me.Controls.Add(Me.Id)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label10)
        Me.KeyPreview = True
        Me.Name = "FrmContabilita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimento di contabilità"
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
    Friend WithEvents conto As Oleificio.TestoG
    Friend WithEvents clifor As Oleificio.TestoG
    Friend WithEvents Entrata As Oleificio.TestoG
    Friend WithEvents TagliaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Uscita As Oleificio.TestoG
    Friend WithEvents Note1 As Oleificio.TestoG
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Id As System.Windows.Forms.TextBox
    Friend WithEvents DaMenu As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents data As System.Windows.Forms.DateTimePicker
    Friend WithEvents uscitaf As Oleificio.TestoG
    Friend WithEvents entrataf As Oleificio.TestoG
    Friend WithEvents Numdoc As Oleificio.TestoG
    Friend WithEvents datadoc As Oleificio.TestoG
End Class
