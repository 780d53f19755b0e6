<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmpagamento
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
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label6 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label8 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.Codice = New Oleificio.TestoG()
        Me.Descrizione = New Oleificio.TestoG()
        Me.Nrate = New Oleificio.TestoG()
        Me.Scadenzagg = New Oleificio.TestoG()
        Me.Decorrenza = New Oleificio.TestoG()
        Me.Frequenzagg = New Oleificio.TestoG()
        Me.Tiposcadenza1 = New Oleificio.TestoG()
        Me.Contanti = New System.Windows.Forms.CheckBox()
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
        Dim etichette() As System.Windows.Forms.Label = {lblCodice, Label1, Label2, Label3, Label4, Label5, Label6}
        Dim testi() As String = {"Codice", "Descrizione", "Numero rate", "Giorni prima rata", "Giorni seconda rata", "Giorni tra le rate", "Fine mese (1 = sì)"}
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
        'Descrizione
        '
        Me.Descrizione.Location = New System.Drawing.Point(255, 44)
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(445, 20)
        Me.Descrizione.TabIndex = 1
        '
        'Nrate
        '
        Me.Nrate.Location = New System.Drawing.Point(255, 69)
        Me.Nrate.Name = "Nrate"
        Me.Nrate.Size = New System.Drawing.Size(40, 20)
        Me.Nrate.TabIndex = 2
        Me.Nrate.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Scadenzagg
        '
        Me.Scadenzagg.Location = New System.Drawing.Point(255, 94)
        Me.Scadenzagg.Name = "Scadenzagg"
        Me.Scadenzagg.Size = New System.Drawing.Size(40, 20)
        Me.Scadenzagg.TabIndex = 3
        Me.Scadenzagg.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Decorrenza
        '
        Me.Decorrenza.Location = New System.Drawing.Point(255, 119)
        Me.Decorrenza.Name = "Decorrenza"
        Me.Decorrenza.Size = New System.Drawing.Size(40, 20)
        Me.Decorrenza.TabIndex = 4
        Me.Decorrenza.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Frequenzagg
        '
        Me.Frequenzagg.Location = New System.Drawing.Point(255, 144)
        Me.Frequenzagg.Name = "Frequenzagg"
        Me.Frequenzagg.Size = New System.Drawing.Size(40, 20)
        Me.Frequenzagg.TabIndex = 5
        Me.Frequenzagg.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Tiposcadenza1
        '
        Me.Tiposcadenza1.Location = New System.Drawing.Point(255, 169)
        Me.Tiposcadenza1.Name = "Tiposcadenza1"
        Me.Tiposcadenza1.Size = New System.Drawing.Size(40, 20)
        Me.Tiposcadenza1.TabIndex = 6
        Me.Tiposcadenza1.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Contanti
        '
        Me.Contanti.AutoSize = True
        Me.Contanti.Location = New System.Drawing.Point(122, 196)
        Me.Contanti.Name = "Contanti"
        Me.Contanti.TabIndex = 7
        Me.Contanti.Text = "Contanti"
        Me.Contanti.UseVisualStyleBackColor = True
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(6, 12)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(110, 36)
        Me.btn_salva.TabIndex = 8
        Me.btn_salva.Text = "Salva"
        Me.btn_salva.UseVisualStyleBackColor = True
        '
        'frm_elimina
        '
        Me.frm_elimina.Location = New System.Drawing.Point(6, 53)
        Me.frm_elimina.Name = "frm_elimina"
        Me.frm_elimina.Size = New System.Drawing.Size(110, 36)
        Me.frm_elimina.TabIndex = 9
        Me.frm_elimina.Text = "Elimina"
        Me.frm_elimina.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 36)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Stampa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 135)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 11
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
        Me.Griglia.Location = New System.Drawing.Point(6, 225)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(704, 245)
        Me.Griglia.TabIndex = 12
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
        Me.Filtro.TabIndex = 13
        '
        'frmpagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(712, 500)
        Me.Controls.AddRange(etichette)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Codice, Me.Descrizione, Me.Nrate, Me.Scadenzagg, Me.Decorrenza, Me.Frequenzagg, Me.Tiposcadenza1, Me.Contanti, Me.btn_salva, Me.frm_elimina, Me.Button1, Me.btn_chiudi, Me.Griglia, Label8, Me.Filtro})
        Me.KeyPreview = True
        Me.Name = "frmpagamento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modalità di pagamento"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Codice As Oleificio.TestoG
    Friend WithEvents Descrizione As Oleificio.TestoG
    Friend WithEvents Nrate As Oleificio.TestoG
    Friend WithEvents Scadenzagg As Oleificio.TestoG
    Friend WithEvents Decorrenza As Oleificio.TestoG
    Friend WithEvents Frequenzagg As Oleificio.TestoG
    Friend WithEvents Tiposcadenza1 As Oleificio.TestoG
    Friend WithEvents Contanti As System.Windows.Forms.CheckBox
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents frm_elimina As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Filtro As Oleificio.TestoG
End Class
