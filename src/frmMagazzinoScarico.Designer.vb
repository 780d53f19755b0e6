<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoScarico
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
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Me.codicearticolo = New Oleificio.TestoG()
        Me.btn_aggiungi = New System.Windows.Forms.Button()
        Me.btn_elimina = New System.Windows.Forms.Button()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.idanagrafica = New Oleificio.TestoG()
        Me.ragioneCli = New System.Windows.Forms.Label()
        Me.tipodocumento = New System.Windows.Forms.ComboBox()
        Me.numerodoc = New Oleificio.TestoG()
        Me.datadoc = New Oleificio.TestoG()
        Me.tot_kg = New Oleificio.TestoG()
        Me.tot_lt = New Oleificio.TestoG()
        Me.ScontoL = New Oleificio.TestoG()
        Me.Contanti = New Oleificio.TestoG()
        Me.Totaleeuro = New Oleificio.TestoG()
        Me.btn_documento = New System.Windows.Forms.Button()
        Me.btn_scarico = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etichette: articolo, cliente e documento a sinistra, totali a destra
        '
        Dim etichette() As System.Windows.Forms.Label = {Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10}
        Dim testi() As String = {"Articolo (F2)", "Cliente (F2)", "Tipo documento", "Num. doc.", "Data doc.", "Totale kg", "Totale litri", "Sconto €", "Contanti", "Totale €"}
        For i As Integer = 0 To etichette.Length - 1
            etichette(i).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            etichette(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            etichette(i).Location = If(i < 5, New System.Drawing.Point(6, 10 + i * 25), New System.Drawing.Point(560, 10 + (i - 5) * 25))
            etichette(i).Name = "Etichetta" & i
            etichette(i).Size = New System.Drawing.Size(100, 20)
            etichette(i).Text = testi(i)
        Next
        '
        'codicearticolo
        '
        Me.codicearticolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicearticolo.Location = New System.Drawing.Point(112, 10)
        Me.codicearticolo.Name = "codicearticolo"
        Me.codicearticolo.Size = New System.Drawing.Size(120, 20)
        Me.codicearticolo.TabIndex = 0
        '
        'btn_aggiungi
        '
        Me.btn_aggiungi.Location = New System.Drawing.Point(238, 8)
        Me.btn_aggiungi.Name = "btn_aggiungi"
        Me.btn_aggiungi.Size = New System.Drawing.Size(100, 24)
        Me.btn_aggiungi.TabIndex = 1
        Me.btn_aggiungi.Text = "Aggiungi"
        Me.btn_aggiungi.UseVisualStyleBackColor = True
        '
        'btn_elimina
        '
        Me.btn_elimina.Location = New System.Drawing.Point(344, 8)
        Me.btn_elimina.Name = "btn_elimina"
        Me.btn_elimina.Size = New System.Drawing.Size(100, 24)
        Me.btn_elimina.TabIndex = 2
        Me.btn_elimina.Text = "Elimina riga"
        Me.btn_elimina.UseVisualStyleBackColor = True
        '
        'idanagrafica
        '
        Me.idanagrafica.Location = New System.Drawing.Point(112, 35)
        Me.idanagrafica.Name = "idanagrafica"
        Me.idanagrafica.Size = New System.Drawing.Size(60, 20)
        Me.idanagrafica.TabIndex = 3
        '
        'ragioneCli
        '
        Me.ragioneCli.Location = New System.Drawing.Point(178, 37)
        Me.ragioneCli.Name = "ragioneCli"
        Me.ragioneCli.Size = New System.Drawing.Size(370, 18)
        '
        'tipodocumento
        '
        Me.tipodocumento.Location = New System.Drawing.Point(112, 60)
        Me.tipodocumento.Name = "tipodocumento"
        Me.tipodocumento.Size = New System.Drawing.Size(120, 21)
        Me.tipodocumento.TabIndex = 4
        '
        'numerodoc
        '
        Me.numerodoc.Location = New System.Drawing.Point(112, 85)
        Me.numerodoc.Name = "numerodoc"
        Me.numerodoc.Size = New System.Drawing.Size(120, 20)
        Me.numerodoc.TabIndex = 5
        '
        'datadoc
        '
        Me.datadoc.Location = New System.Drawing.Point(112, 110)
        Me.datadoc.Name = "datadoc"
        Me.datadoc.Size = New System.Drawing.Size(120, 20)
        Me.datadoc.TabIndex = 6
        Me.datadoc.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'tot_kg
        '
        Me.tot_kg.Location = New System.Drawing.Point(666, 10)
        Me.tot_kg.Name = "tot_kg"
        Me.tot_kg.ReadOnly = True
        Me.tot_kg.Size = New System.Drawing.Size(100, 20)
        Me.tot_kg.TabStop = False
        Me.tot_kg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tot_lt
        '
        Me.tot_lt.Location = New System.Drawing.Point(666, 35)
        Me.tot_lt.Name = "tot_lt"
        Me.tot_lt.ReadOnly = True
        Me.tot_lt.Size = New System.Drawing.Size(100, 20)
        Me.tot_lt.TabStop = False
        Me.tot_lt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ScontoL
        '
        Me.ScontoL.Location = New System.Drawing.Point(666, 60)
        Me.ScontoL.Name = "ScontoL"
        Me.ScontoL.Size = New System.Drawing.Size(100, 20)
        Me.ScontoL.TabIndex = 7
        Me.ScontoL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ScontoL.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Contanti
        '
        Me.Contanti.Location = New System.Drawing.Point(666, 85)
        Me.Contanti.Name = "Contanti"
        Me.Contanti.Size = New System.Drawing.Size(100, 20)
        Me.Contanti.TabIndex = 8
        Me.Contanti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Contanti.Tipo = Oleificio.TestoG.TipoCampo.Numerico
        '
        'Totaleeuro
        '
        Me.Totaleeuro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Totaleeuro.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Totaleeuro.Location = New System.Drawing.Point(666, 110)
        Me.Totaleeuro.Name = "Totaleeuro"
        Me.Totaleeuro.ReadOnly = True
        Me.Totaleeuro.Size = New System.Drawing.Size(130, 29)
        Me.Totaleeuro.TabStop = False
        Me.Totaleeuro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToResizeRows = False
        Me.griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(6, 145)
        Me.griglia.MultiSelect = False
        Me.griglia.Name = "griglia"
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(790, 300)
        Me.griglia.TabIndex = 9
        '
        'btn_documento
        '
        Me.btn_documento.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.btn_documento.Location = New System.Drawing.Point(6, 452)
        Me.btn_documento.Name = "btn_documento"
        Me.btn_documento.Size = New System.Drawing.Size(120, 36)
        Me.btn_documento.TabIndex = 10
        Me.btn_documento.Text = "Documento"
        Me.btn_documento.UseVisualStyleBackColor = True
        '
        'btn_scarico
        '
        Me.btn_scarico.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.btn_scarico.Location = New System.Drawing.Point(132, 452)
        Me.btn_scarico.Name = "btn_scarico"
        Me.btn_scarico.Size = New System.Drawing.Size(120, 36)
        Me.btn_scarico.TabIndex = 11
        Me.btn_scarico.Text = "Scarico (F9)"
        Me.btn_scarico.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_chiudi.Location = New System.Drawing.Point(676, 452)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(120, 36)
        Me.btn_chiudi.TabIndex = 12
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'frmMagazzinoScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(802, 494)
        Me.Controls.AddRange(etichette)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codicearticolo, Me.btn_aggiungi, Me.btn_elimina, Me.idanagrafica, Me.ragioneCli, Me.tipodocumento, Me.numerodoc, Me.datadoc, Me.tot_kg, Me.tot_lt, Me.ScontoL, Me.Contanti, Me.Totaleeuro, Me.griglia, Me.btn_documento, Me.btn_scarico, Me.btn_chiudi})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmMagazzinoScarico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scarico"
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents codicearticolo As Oleificio.TestoG
    Friend WithEvents btn_aggiungi As System.Windows.Forms.Button
    Friend WithEvents btn_elimina As System.Windows.Forms.Button
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents idanagrafica As Oleificio.TestoG
    Friend WithEvents ragioneCli As System.Windows.Forms.Label
    Friend WithEvents tipodocumento As System.Windows.Forms.ComboBox
    Friend WithEvents numerodoc As Oleificio.TestoG
    Friend WithEvents datadoc As Oleificio.TestoG
    Friend WithEvents tot_kg As Oleificio.TestoG
    Friend WithEvents tot_lt As Oleificio.TestoG
    Friend WithEvents ScontoL As Oleificio.TestoG
    Friend WithEvents Contanti As Oleificio.TestoG
    Friend WithEvents Totaleeuro As Oleificio.TestoG
    Friend WithEvents btn_documento As System.Windows.Forms.Button
    Friend WithEvents btn_scarico As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
End Class
