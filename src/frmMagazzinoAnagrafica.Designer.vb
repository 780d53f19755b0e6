<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoAnagrafica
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblCodice As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.TextBox()
        Me.codice = New Oleificio.TestoG()
        Me.descrizione = New Oleificio.TestoG()
        Me.um = New Oleificio.TestoG()
        Me.prezzo = New Oleificio.TestoG()
        Me.costo = New Oleificio.TestoG()
        Me.codiceiva = New Oleificio.TestoG()
        Me.iva_d = New System.Windows.Forms.Label()
        Me.categoria = New Oleificio.TestoG()
        Me.quantità = New Oleificio.TestoG()
        Me.um_r_o = New System.Windows.Forms.ComboBox()
        Me.quantitaequivalente = New Oleificio.TestoG()
        Me.btn_nuovo = New System.Windows.Forms.Button()
        Me.btn_salva = New System.Windows.Forms.Button()
        Me.frm_elimina = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        lblCodice = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etichette
        '
        Dim etichette() As System.Windows.Forms.Label = {lblCodice, Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9}
        Dim testi() As String = {"Codice", "Descrizione", "Unità di misura", "Prezzo (iva incl.)", "Costo", "Codice iva", "Categoria", "Giacenza", "UM registro olio", "Quantità equivalente"}
        For i As Integer = 0 To etichette.Length - 1
            etichette(i).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            etichette(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            etichette(i).Location = New System.Drawing.Point(122, 30 + i * 25)
            etichette(i).Name = "Etichetta" & i
            etichette(i).Size = New System.Drawing.Size(127, 20)
            etichette(i).Text = testi(i)
        Next
        '
        'Id
        '
        Me.Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Id.Location = New System.Drawing.Point(122, 5)
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Size = New System.Drawing.Size(65, 20)
        Me.Id.TabIndex = 25
        Me.Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'codice
        '
        Me.codice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codice.Location = New System.Drawing.Point(255, 30)
        Me.codice.Name = "codice"
        Me.codice.Size = New System.Drawing.Size(120, 20)
        Me.codice.TabIndex = 0
        '
        'descrizione
        '
        Me.descrizione.Location = New System.Drawing.Point(255, 55)
        Me.descrizione.Name = "descrizione"
        Me.descrizione.Size = New System.Drawing.Size(400, 20)
        Me.descrizione.TabIndex = 1
        '
        'um
        '
        Me.um.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.um.Location = New System.Drawing.Point(255, 80)
        Me.um.Name = "um"
        Me.um.Size = New System.Drawing.Size(61, 20)
        Me.um.TabIndex = 2
        '
        'prezzo
        '
        Me.prezzo.Location = New System.Drawing.Point(255, 105)
        Me.prezzo.Name = "prezzo"
        Me.prezzo.Size = New System.Drawing.Size(80, 20)
        Me.prezzo.TabIndex = 3
        Me.prezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.prezzo.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'costo
        '
        Me.costo.Location = New System.Drawing.Point(255, 130)
        Me.costo.Name = "costo"
        Me.costo.Size = New System.Drawing.Size(80, 20)
        Me.costo.TabIndex = 4
        Me.costo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.costo.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'codiceiva
        '
        Me.codiceiva.Location = New System.Drawing.Point(255, 155)
        Me.codiceiva.Name = "codiceiva"
        Me.codiceiva.Size = New System.Drawing.Size(41, 20)
        Me.codiceiva.TabIndex = 5
        Me.codiceiva.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'iva_d
        '
        Me.iva_d.Location = New System.Drawing.Point(302, 157)
        Me.iva_d.Name = "iva_d"
        Me.iva_d.Size = New System.Drawing.Size(250, 18)
        '
        'categoria
        '
        Me.categoria.Location = New System.Drawing.Point(255, 180)
        Me.categoria.Name = "categoria"
        Me.categoria.Size = New System.Drawing.Size(250, 20)
        Me.categoria.TabIndex = 6
        '
        'quantità
        '
        Me.quantità.Location = New System.Drawing.Point(255, 205)
        Me.quantità.Name = "quantità"
        Me.quantità.Size = New System.Drawing.Size(80, 20)
        Me.quantità.TabIndex = 7
        Me.quantità.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.quantità.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'um_r_o
        '
        Me.um_r_o.Items.AddRange(New Object() {"", "KG", "LT"})
        Me.um_r_o.Location = New System.Drawing.Point(255, 230)
        Me.um_r_o.Name = "um_r_o"
        Me.um_r_o.Size = New System.Drawing.Size(61, 21)
        Me.um_r_o.TabIndex = 8
        '
        'quantitaequivalente
        '
        Me.quantitaequivalente.Location = New System.Drawing.Point(255, 255)
        Me.quantitaequivalente.Name = "quantitaequivalente"
        Me.quantitaequivalente.Size = New System.Drawing.Size(80, 20)
        Me.quantitaequivalente.TabIndex = 9
        Me.quantitaequivalente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.quantitaequivalente.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'btn_nuovo
        '
        Me.btn_nuovo.Location = New System.Drawing.Point(6, 30)
        Me.btn_nuovo.Name = "btn_nuovo"
        Me.btn_nuovo.Size = New System.Drawing.Size(110, 36)
        Me.btn_nuovo.TabIndex = 10
        Me.btn_nuovo.Text = "Nuovo"
        Me.btn_nuovo.UseVisualStyleBackColor = True
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(6, 72)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(110, 36)
        Me.btn_salva.TabIndex = 11
        Me.btn_salva.Text = "Salva"
        Me.btn_salva.UseVisualStyleBackColor = True
        '
        'frm_elimina
        '
        Me.frm_elimina.Location = New System.Drawing.Point(6, 114)
        Me.frm_elimina.Name = "frm_elimina"
        Me.frm_elimina.Size = New System.Drawing.Size(110, 36)
        Me.frm_elimina.TabIndex = 12
        Me.frm_elimina.Text = "Elimina"
        Me.frm_elimina.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 172)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 13
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.Location = New System.Drawing.Point(6, 285)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(760, 250)
        Me.Griglia.TabIndex = 23
        '
        'frmMagazzinoAnagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(772, 541)
        Me.Controls.AddRange(etichette)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Id, Me.codice, Me.descrizione, Me.um, Me.prezzo, Me.costo, Me.codiceiva, Me.iva_d, Me.categoria, Me.quantità, Me.um_r_o, Me.quantitaequivalente, Me.btn_nuovo, Me.btn_salva, Me.frm_elimina, Me.btn_chiudi, Me.Griglia})
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMagazzinoAnagrafica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anagrafica articoli"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Id As System.Windows.Forms.TextBox
    Friend WithEvents codice As Oleificio.TestoG
    Friend WithEvents descrizione As Oleificio.TestoG
    Friend WithEvents um As Oleificio.TestoG
    Friend WithEvents prezzo As Oleificio.TestoG
    Friend WithEvents costo As Oleificio.TestoG
    Friend WithEvents codiceiva As Oleificio.TestoG
    Friend WithEvents iva_d As System.Windows.Forms.Label
    Friend WithEvents categoria As Oleificio.TestoG
    Friend WithEvents quantità As Oleificio.TestoG
    Friend WithEvents um_r_o As System.Windows.Forms.ComboBox
    Friend WithEvents quantitaequivalente As Oleificio.TestoG
    Friend WithEvents btn_nuovo As System.Windows.Forms.Button
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents frm_elimina As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button

End Class
