<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRichiamaRistampa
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
        Dim lblCodice As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.idcliente = New Oleificio.TestoG()
        Me.cliente_d = New System.Windows.Forms.TextBox()
        Me.dalladata = New Oleificio.TestoG()
        Me.alladata = New Oleificio.TestoG()
        Me.numdoc = New Oleificio.TestoG()
        Me.tipodocumento = New System.Windows.Forms.ComboBox()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ok = New System.Windows.Forms.Button()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        lblCodice = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(12, 9)
        lblCodice.Name = "lblCodice"
        lblCodice.Size = New System.Drawing.Size(129, 20)
        lblCodice.TabIndex = 30
        lblCodice.Text = "Codice cliente"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 59)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(129, 20)
        Label1.TabIndex = 206
        Label1.Text = "Alla data"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(12, 35)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(129, 20)
        Label2.TabIndex = 205
        Label2.Text = "Dalla data"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 82)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(129, 20)
        Label3.TabIndex = 30
        Label3.Text = "Num. documento"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(12, 107)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(129, 20)
        Label4.TabIndex = 30
        Label4.Text = "Tipo documento"
        '
        'idcliente
        '
        Me.idcliente.BackColor = System.Drawing.Color.White
        Me.idcliente.Location = New System.Drawing.Point(147, 9)
        Me.idcliente.Name = "idcliente"
        Me.idcliente.Size = New System.Drawing.Size(53, 20)
        Me.idcliente.TabIndex = 29
        Me.idcliente.Tipo = 0
        '
        'cliente_d
        '
        Me.cliente_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cliente_d.Location = New System.Drawing.Point(206, 9)
        Me.cliente_d.Multiline = True
        Me.cliente_d.Name = "cliente_d"
        Me.cliente_d.Size = New System.Drawing.Size(357, 20)
        Me.cliente_d.TabIndex = 31
        Me.cliente_d.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dalladata
        '
        Me.dalladata.BackColor = System.Drawing.Color.White
        Me.dalladata.Location = New System.Drawing.Point(147, 35)
        Me.dalladata.Name = "dalladata"
        Me.dalladata.Size = New System.Drawing.Size(100, 20)
        Me.dalladata.TabIndex = 204
        Me.dalladata.Tipo = 1
        '
        'alladata
        '
        Me.alladata.BackColor = System.Drawing.Color.White
        Me.alladata.Location = New System.Drawing.Point(147, 61)
        Me.alladata.Name = "alladata"
        Me.alladata.Size = New System.Drawing.Size(100, 20)
        Me.alladata.TabIndex = 204
        Me.alladata.Tipo = 1
        '
        'numdoc
        '
        Me.numdoc.BackColor = System.Drawing.Color.White
        Me.numdoc.Location = New System.Drawing.Point(147, 82)
        Me.numdoc.Name = "numdoc"
        Me.numdoc.Size = New System.Drawing.Size(100, 20)
        Me.numdoc.TabIndex = 29
        Me.numdoc.Tipo = 0
        '
        'tipodocumento
        '
        Me.tipodocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipodocumento.FormattingEnabled = True
        Me.tipodocumento.Location = New System.Drawing.Point(147, 107)
        Me.tipodocumento.Name = "tipodocumento"
        Me.tipodocumento.Size = New System.Drawing.Size(247, 21)
        Me.tipodocumento.TabIndex = 207
        '
        'btn_chiudi
        '
        Me.btn_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_chiudi.Location = New System.Drawing.Point(12, 352)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(114, 43)
        Me.btn_chiudi.TabIndex = 211
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 188)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(114, 43)
        Me.Button3.TabIndex = 210
        Me.Button3.Text = "Stampa doc."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 139)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(114, 43)
        Me.Button2.TabIndex = 209
        Me.Button2.Text = "In griglia scarico"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Location = New System.Drawing.Point(253, 36)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(114, 43)
        Me.ok.TabIndex = 208
        Me.ok.Text = "Aggiorna"
        Me.ok.UseVisualStyleBackColor = True
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToOrderColumns = True
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griglia.DefaultCellStyle = DataGridViewCellStyle3
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(132, 139)
        Me.griglia.Name = "griglia"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(595, 256)
        Me.griglia.TabIndex = 212
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 237)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 43)
        Me.Button1.TabIndex = 210
        Me.Button1.Text = "Elenco documenti"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(449, 38)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(114, 43)
        Me.Button4.TabIndex = 208
        Me.Button4.Text = "Elimina"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'frmRichiamaRistampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_chiudi
        Me.ClientSize = New System.Drawing.Size(732, 432)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.tipodocumento)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.alladata)
        Me.Controls.Add(Me.dalladata)
        Me.Controls.Add(Me.numdoc)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.idcliente)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.cliente_d)
        Me.Controls.Add(lblCodice)
        Me.Name = "frmRichiamaRistampa"
        Me.ShowInTaskbar = False
        Me.Text = "Richiama e ristampa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents idcliente As Oleificio.TestoG
    Friend WithEvents cliente_d As System.Windows.Forms.TextBox
    Friend WithEvents dalladata As Oleificio.TestoG
    Friend WithEvents alladata As Oleificio.TestoG
    Friend WithEvents numdoc As Oleificio.TestoG
    Friend WithEvents tipodocumento As System.Windows.Forms.ComboBox
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
