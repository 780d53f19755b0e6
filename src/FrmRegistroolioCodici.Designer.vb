<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegistroolioCodici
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Label1 As System.Windows.Forms.Label
        Dim lblCodice As System.Windows.Forms.Label
        Dim rereer As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Me.Griglia = New System.Windows.Forms.DataGridView
        Me.A = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.B = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Id = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btn_salva = New System.Windows.Forms.Button
        Me.frm_elimina = New System.Windows.Forms.Button
        Me.btn_chiudi = New System.Windows.Forms.Button
        Me.Filtro = New Oleificio.TestoG
        Me.Categoriaolio = New Oleificio.TestoG
        Me.Campiobbligatori = New Oleificio.TestoG
        Me.descrizione = New Oleificio.TestoG
        Me.Codice = New Oleificio.TestoG
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Label1 = New System.Windows.Forms.Label
        lblCodice = New System.Windows.Forms.Label
        rereer = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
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
        Label1.Text = "Campi obbligatori"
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
        rereer.Text = "Categoria olio"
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
        Me.Griglia.Location = New System.Drawing.Point(6, 174)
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
        Me.Griglia.Size = New System.Drawing.Size(704, 290)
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
        Me.Id.Location = New System.Drawing.Point(377, 19)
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
        Me.Label5.Text = "Descrizione"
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
        Me.frm_elimina.Enabled = False
        Me.frm_elimina.Location = New System.Drawing.Point(6, 53)
        Me.frm_elimina.Name = "frm_elimina"
        Me.frm_elimina.Size = New System.Drawing.Size(110, 36)
        Me.frm_elimina.TabIndex = 57
        Me.frm_elimina.Text = "Elimina"
        Me.frm_elimina.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 132)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 60
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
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
        'Categoriaolio
        '
        Me.Categoriaolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Categoriaolio.Location = New System.Drawing.Point(255, 90)
        Me.Categoriaolio.Name = "Categoriaolio"
        Me.Categoriaolio.Size = New System.Drawing.Size(53, 20)
        Me.Categoriaolio.TabIndex = 3
        Me.Categoriaolio.Tipo = 0
        '
        'Campiobbligatori
        '
        Me.Campiobbligatori.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Campiobbligatori.Location = New System.Drawing.Point(255, 66)
        Me.Campiobbligatori.Name = "Campiobbligatori"
        Me.Campiobbligatori.Size = New System.Drawing.Size(445, 20)
        Me.Campiobbligatori.TabIndex = 2
        Me.Campiobbligatori.Tipo = 0
        '
        'descrizione
        '
        Me.descrizione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.descrizione.Location = New System.Drawing.Point(255, 42)
        Me.descrizione.Name = "descrizione"
        Me.descrizione.Size = New System.Drawing.Size(445, 20)
        Me.descrizione.TabIndex = 1
        Me.descrizione.Tipo = 0
        '
        'Codice
        '
        Me.Codice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Codice.Location = New System.Drawing.Point(255, 19)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(80, 20)
        Me.Codice.TabIndex = 0
        Me.Codice.Tipo = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 36)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "Stampa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(448, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(53, 27)
        Me.Button2.TabIndex = 62
        Me.Button2.Text = "Duplica"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FrmRegistroolioCodici
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(712, 500)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Codice)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.frm_elimina)
        Me.Controls.Add(Me.btn_salva)
        Me.Controls.Add(Me.Filtro)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.Categoriaolio)
        Me.Controls.Add(Me.Campiobbligatori)
        Me.Controls.Add(Me.descrizione)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(rereer)
        Me.Controls.Add(Me.Id)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblCodice)
        Me.KeyPreview = True
        Me.Name = "FrmRegistroolioCodici"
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
    Friend WithEvents descrizione As Oleificio.TestoG
    Friend WithEvents Campiobbligatori As Oleificio.TestoG
    Friend WithEvents Categoriaolio As Oleificio.TestoG
    Friend WithEvents Filtro As Oleificio.TestoG
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents frm_elimina As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Codice As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
