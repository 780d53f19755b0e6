<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPartitaAutofatturaOlive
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
        Me.btn_stampa = New System.Windows.Forms.Button()
        Me.totale = New Oleificio.TestoG()
        Me.aliq = New Oleificio.TestoG()
        Me.siva = New Oleificio.TestoG()
        Me.imponibile = New Oleificio.TestoG()
        Me.prezzoolive = New Oleificio.TestoG()
        Me.olivekg = New Oleificio.TestoG()
        Dim Label17 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label67 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(12, 23)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(100, 20)
        Label17.TabIndex = 211
        Label17.Text = "Kg. olive"
        '
        'Label67
        '
        Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label67.Location = New System.Drawing.Point(12, 52)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(100, 20)
        Label67.TabIndex = 286
        Label67.Text = "Prezzo al kg."
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 83)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 20)
        Label1.TabIndex = 288
        Label1.Text = "Imponibile"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(12, 111)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 20)
        Label2.TabIndex = 290
        Label2.Text = "Iva"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 141)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(100, 20)
        Label3.TabIndex = 293
        Label3.Tag = ""
        Label3.Text = "Totale fattura"
        '
        'btn_stampa
        '
        Me.btn_stampa.Location = New System.Drawing.Point(67, 182)
        Me.btn_stampa.Name = "btn_stampa"
        Me.btn_stampa.Size = New System.Drawing.Size(133, 47)
        Me.btn_stampa.TabIndex = 1
        Me.btn_stampa.Text = "Stampa autofattura/fattura"
        Me.btn_stampa.UseVisualStyleBackColor = True
        '
        'totale
        '
        Me.totale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.totale.Enabled = False
        Me.totale.Location = New System.Drawing.Point(117, 139)
        Me.totale.Name = "totale"
        Me.totale.Size = New System.Drawing.Size(81, 20)
        Me.totale.TabIndex = 294
        Me.totale.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'aliq
        '
        Me.aliq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.aliq.Enabled = False
        Me.aliq.Location = New System.Drawing.Point(204, 111)
        Me.aliq.Name = "aliq"
        Me.aliq.Size = New System.Drawing.Size(40, 20)
        Me.aliq.TabIndex = 292
        Me.aliq.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'siva
        '
        Me.siva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.siva.Enabled = False
        Me.siva.Location = New System.Drawing.Point(117, 109)
        Me.siva.Name = "siva"
        Me.siva.Size = New System.Drawing.Size(81, 20)
        Me.siva.TabIndex = 291
        Me.siva.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'imponibile
        '
        Me.imponibile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imponibile.Enabled = False
        Me.imponibile.Location = New System.Drawing.Point(117, 81)
        Me.imponibile.Name = "imponibile"
        Me.imponibile.Size = New System.Drawing.Size(81, 20)
        Me.imponibile.TabIndex = 289
        Me.imponibile.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'prezzoolive
        '
        Me.prezzoolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.prezzoolive.Enabled = False
        Me.prezzoolive.Location = New System.Drawing.Point(118, 51)
        Me.prezzoolive.Name = "prezzoolive"
        Me.prezzoolive.Size = New System.Drawing.Size(82, 20)
        Me.prezzoolive.TabIndex = 0
        Me.prezzoolive.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'olivekg
        '
        Me.olivekg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.olivekg.Enabled = False
        Me.olivekg.Location = New System.Drawing.Point(117, 21)
        Me.olivekg.Name = "olivekg"
        Me.olivekg.Size = New System.Drawing.Size(81, 20)
        Me.olivekg.TabIndex = 212
        Me.olivekg.Tipo = Oleificio.TipoCasella.Importo_2_Decimali
        '
        'FrmPartitaAutofatturaOlive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 244)
        Me.Controls.Add(Me.btn_stampa)
        Me.Controls.Add(Me.totale)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.aliq)
        Me.Controls.Add(Me.siva)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.imponibile)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.prezzoolive)
        Me.Controls.Add(Label67)
        Me.Controls.Add(Me.olivekg)
        Me.Controls.Add(Label17)
        Me.Name = "FrmPartitaAutofatturaOlive"
        Me.ShowInTaskbar = False
        Me.Text = "FrmPartitaAutofatturaOlive"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents olivekg As Oleificio.TestoG
    Friend WithEvents prezzoolive As Oleificio.TestoG
    Friend WithEvents imponibile As Oleificio.TestoG
    Friend WithEvents siva As Oleificio.TestoG
    Friend WithEvents aliq As Oleificio.TestoG
    Friend WithEvents totale As Oleificio.TestoG
    Friend WithEvents btn_stampa As System.Windows.Forms.Button
End Class
