<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCodiceIva
    Inherits FrmTabellaCodici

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblCodice As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label8 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.Codice = New Oleificio.TestoG()
        Me.Aliquota = New Oleificio.TestoG()
        Me.Descrizione = New Oleificio.TestoG()
        Me.Tipo = New Oleificio.TestoG()
        Me.btn_salva = New System.Windows.Forms.Button()
        Me.frm_elimina = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Filtro = New Oleificio.TestoG()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etichette
        '
        Dim etichette() As System.Windows.Forms.Label = {lblCodice, Label1, Label2, Label3}
        Dim testi() As String = {"Codice", "Aliquota %", "Descrizione", "Tipo (2 = esenzione)"}
        For i As Integer = 0 To etichette.Length - 1
            etichette(i).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            etichette(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            etichette(i).Location = New System.Drawing.Point(122, 19 + i * 25)
            etichette(i).Name = "Etichetta" & i
            etichette(i).Size = New System.Drawing.Size(127, 20)
            etichette(i).Text = testi(i)
        Next
        '
        'Codice
        '
        Me.Codice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Codice.Location = New System.Drawing.Point(255, 19)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(65, 20)
        Me.Codice.TabIndex = 0
        Me.Codice.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Aliquota
        '
        Me.Aliquota.Location = New System.Drawing.Point(255, 44)
        Me.Aliquota.Name = "Aliquota"
        Me.Aliquota.Size = New System.Drawing.Size(65, 20)
        Me.Aliquota.TabIndex = 1
        Me.Aliquota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aliquota.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Descrizione
        '
        Me.Descrizione.Location = New System.Drawing.Point(255, 69)
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(445, 20)
        Me.Descrizione.TabIndex = 2
        '
        'Tipo
        '
        Me.Tipo.Location = New System.Drawing.Point(255, 94)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(40, 20)
        Me.Tipo.TabIndex = 3
        Me.Tipo.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(6, 12)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(110, 36)
        Me.btn_salva.TabIndex = 4
        Me.btn_salva.Text = "Salva"
        Me.btn_salva.UseVisualStyleBackColor = True
        '
        'frm_elimina
        '
        Me.frm_elimina.Location = New System.Drawing.Point(6, 53)
        Me.frm_elimina.Name = "frm_elimina"
        Me.frm_elimina.Size = New System.Drawing.Size(110, 36)
        Me.frm_elimina.TabIndex = 5
        Me.frm_elimina.Text = "Elimina"
        Me.frm_elimina.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 36)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Stampa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 135)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 7
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.Location = New System.Drawing.Point(6, 180)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(704, 290)
        Me.Griglia.TabIndex = 8
        '
        'Label8
        '
        Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(6, 476)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(127, 20)
        Label8.Text = "Filtro descrizione"
        '
        'Filtro
        '
        Me.Filtro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Filtro.Location = New System.Drawing.Point(139, 476)
        Me.Filtro.Name = "Filtro"
        Me.Filtro.Size = New System.Drawing.Size(159, 20)
        Me.Filtro.TabIndex = 9
        '
        'frmCodiceIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(712, 500)
        Me.Controls.AddRange(etichette)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Codice, Me.Aliquota, Me.Descrizione, Me.Tipo, Me.btn_salva, Me.frm_elimina, Me.Button1, Me.btn_chiudi, Me.Griglia, Label8, Me.Filtro})
        Me.KeyPreview = True
        Me.Name = "frmCodiceIva"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Codici iva"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Codice As Oleificio.TestoG
    Friend WithEvents Aliquota As Oleificio.TestoG
    Friend WithEvents Descrizione As Oleificio.TestoG
    Friend WithEvents Tipo As Oleificio.TestoG
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents frm_elimina As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Filtro As Oleificio.TestoG
End Class
