<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmdestinazioni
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

            Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
            Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
            Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
            Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
            'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
            'Può essere modificata in Progettazione Windows Form.  
            'Non modificarla mai nell'editor del codice.
            <System.Diagnostics.DebuggerStepThrough()> _
            Private Sub InitializeComponent()
                    Me.components = New System.ComponentModel.Container
                    Dim Label12 As System.Windows.Forms.Label
                    Dim Label13 As System.Windows.Forms.Label
                    Dim partitaiva As System.Windows.Forms.Label
                    Dim Label5 As System.Windows.Forms.Label
                    Dim Label3 As System.Windows.Forms.Label
                    Dim Label1 As System.Windows.Forms.Label
                    Dim Label4 As System.Windows.Forms.Label
                    Dim Label6 As System.Windows.Forms.Label
                    Dim Label7 As System.Windows.Forms.Label
                    Dim Label8 As System.Windows.Forms.Label
                    Dim Label2 As System.Windows.Forms.Label
                    Dim Label9 As System.Windows.Forms.Label
                    Dim Label10 As System.Windows.Forms.Label
                    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmdestinazioni))
                    Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
                    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
                    Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
                    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
                    Me.destinatario4 = New Oleificio.TestoG
                    Me.destinatario3 = New Oleificio.TestoG
                    Me.destinatario2 = New Oleificio.TestoG
                    Me.destinatario1 = New Oleificio.TestoG
                    Me.luogo3 = New Oleificio.TestoG
                    Me.luogo2 = New Oleificio.TestoG
                    Me.luogo1 = New Oleificio.TestoG
                    Me.causaletrasporto1 = New Oleificio.TestoG
                    Me.causaletrasporto = New Oleificio.TestoG
                    Me.codice = New Oleificio.TestoG
                    Me.codicetemp = New System.Windows.Forms.NumericUpDown
                    Label12 = New System.Windows.Forms.Label
                    Label13 = New System.Windows.Forms.Label
                    partitaiva = New System.Windows.Forms.Label
                    Label5 = New System.Windows.Forms.Label
                    Label3 = New System.Windows.Forms.Label
                    Label1 = New System.Windows.Forms.Label
                    Label4 = New System.Windows.Forms.Label
                    Label6 = New System.Windows.Forms.Label
                    Label7 = New System.Windows.Forms.Label
                    Label8 = New System.Windows.Forms.Label
                    Label2 = New System.Windows.Forms.Label
                    Label9 = New System.Windows.Forms.Label
                    Label10 = New System.Windows.Forms.Label
                    CType(Me.codicetemp, System.ComponentModel.ISupportInitialize).BeginInit()
                    Me.SuspendLayout()
                    '
                    'Label12
                    '
                    Label12.BackColor = System.Drawing.Color.PaleGoldenrod
                    Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label12.Location = New System.Drawing.Point(12, 39)
                    Label12.Name = "Label12"
                    Label12.Size = New System.Drawing.Size(568, 20)
                    Label12.TabIndex = 94
                    Label12.Text = "Dati destinatazio o vettore"
                    '
                    'Label13
                    '
                    Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label13.Location = New System.Drawing.Point(12, 9)
                    Label13.Name = "Label13"
                    Label13.Size = New System.Drawing.Size(89, 20)
                    Label13.TabIndex = 96
                    Label13.Text = "Codice"
                    '
                    'partitaiva
                    '
                    partitaiva.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    partitaiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    partitaiva.Location = New System.Drawing.Point(12, 141)
                    partitaiva.Name = "partitaiva"
                    partitaiva.Size = New System.Drawing.Size(89, 20)
                    partitaiva.TabIndex = 105
                    partitaiva.Text = "Partita iva"
                    '
                    'Label5
                    '
                    Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label5.Location = New System.Drawing.Point(12, 115)
                    Label5.Name = "Label5"
                    Label5.Size = New System.Drawing.Size(89, 20)
                    Label5.TabIndex = 104
                    Label5.Text = "Cap Città Prov."
                    '
                    'Label3
                    '
                    Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label3.Location = New System.Drawing.Point(12, 92)
                    Label3.Name = "Label3"
                    Label3.Size = New System.Drawing.Size(89, 20)
                    Label3.TabIndex = 103
                    Label3.Text = "Indirizzo"
                    '
                    'Label1
                    '
                    Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label1.Location = New System.Drawing.Point(12, 69)
                    Label1.Name = "Label1"
                    Label1.Size = New System.Drawing.Size(89, 20)
                    Label1.TabIndex = 102
                    Label1.Text = "Nominativo"
                    '
                    'Label4
                    '
                    Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label4.Location = New System.Drawing.Point(12, 251)
                    Label4.Name = "Label4"
                    Label4.Size = New System.Drawing.Size(89, 20)
                    Label4.TabIndex = 113
                    Label4.Text = "Cap Città Prov."
                    '
                    'Label6
                    '
                    Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label6.Location = New System.Drawing.Point(12, 228)
                    Label6.Name = "Label6"
                    Label6.Size = New System.Drawing.Size(89, 20)
                    Label6.TabIndex = 112
                    Label6.Text = "Indirizzo"
                    '
                    'Label7
                    '
                    Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label7.Location = New System.Drawing.Point(12, 205)
                    Label7.Name = "Label7"
                    Label7.Size = New System.Drawing.Size(89, 20)
                    Label7.TabIndex = 111
                    Label7.Text = "Nominativo"
                    '
                    'Label8
                    '
                    Label8.BackColor = System.Drawing.Color.PaleGoldenrod
                    Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label8.Location = New System.Drawing.Point(12, 175)
                    Label8.Name = "Label8"
                    Label8.Size = New System.Drawing.Size(568, 20)
                    Label8.TabIndex = 106
                    Label8.Text = "Luogo di destinazione"
                    '
                    'Label2
                    '
                    Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label2.Location = New System.Drawing.Point(12, 344)
                    Label2.Name = "Label2"
                    Label2.Size = New System.Drawing.Size(89, 20)
                    Label2.TabIndex = 118
                    Label2.Text = "2^ riga"
                    '
                    'Label9
                    '
                    Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label9.Location = New System.Drawing.Point(12, 321)
                    Label9.Name = "Label9"
                    Label9.Size = New System.Drawing.Size(89, 20)
                    Label9.TabIndex = 117
                    Label9.Text = "1^ riga"
                    '
                    'Label10
                    '
                    Label10.BackColor = System.Drawing.Color.PaleGoldenrod
                    Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    Label10.Location = New System.Drawing.Point(12, 291)
                    Label10.Name = "Label10"
                    Label10.Size = New System.Drawing.Size(568, 20)
                    Label10.TabIndex = 114
                    Label10.Text = "Causale di trasporto"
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
                    'destinatario4
                    '
                    Me.destinatario4.Location = New System.Drawing.Point(107, 141)
                    Me.destinatario4.Name = "destinatario4"
                    Me.destinatario4.Size = New System.Drawing.Size(205, 20)
                    Me.destinatario4.TabIndex = 101
                    Me.destinatario4.Tipo = 0
                    '
                    'destinatario3
                    '
                    Me.destinatario3.Location = New System.Drawing.Point(107, 115)
                    Me.destinatario3.Name = "destinatario3"
                    Me.destinatario3.Size = New System.Drawing.Size(409, 20)
                    Me.destinatario3.TabIndex = 100
                    Me.destinatario3.Tipo = 0
                    '
                    'destinatario2
                    '
                    Me.destinatario2.Location = New System.Drawing.Point(107, 92)
                    Me.destinatario2.Name = "destinatario2"
                    Me.destinatario2.Size = New System.Drawing.Size(409, 20)
                    Me.destinatario2.TabIndex = 99
                    Me.destinatario2.Tipo = 0
                    '
                    'destinatario1
                    '
                    Me.destinatario1.BackColor = System.Drawing.Color.White
                    Me.destinatario1.Location = New System.Drawing.Point(107, 69)
                    Me.destinatario1.Name = "destinatario1"
                    Me.destinatario1.Size = New System.Drawing.Size(409, 20)
                    Me.destinatario1.TabIndex = 98
                    Me.destinatario1.Tipo = 0
                    '
                    'luogo3
                    '
                    Me.luogo3.Location = New System.Drawing.Point(107, 251)
                    Me.luogo3.Name = "luogo3"
                    Me.luogo3.Size = New System.Drawing.Size(409, 20)
                    Me.luogo3.TabIndex = 109
                    Me.luogo3.Tipo = 0
                    '
                    'luogo2
                    '
                    Me.luogo2.Location = New System.Drawing.Point(107, 228)
                    Me.luogo2.Name = "luogo2"
                    Me.luogo2.Size = New System.Drawing.Size(409, 20)
                    Me.luogo2.TabIndex = 108
                    Me.luogo2.Tipo = 0
                    '
                    'luogo1
                    '
                    Me.luogo1.BackColor = System.Drawing.Color.White
                    Me.luogo1.Location = New System.Drawing.Point(107, 205)
                    Me.luogo1.Name = "luogo1"
                    Me.luogo1.Size = New System.Drawing.Size(409, 20)
                    Me.luogo1.TabIndex = 107
                    Me.luogo1.Tipo = 0
                    '
                    'causaletrasporto1
                    '
                    Me.causaletrasporto1.Location = New System.Drawing.Point(107, 344)
                    Me.causaletrasporto1.Name = "causaletrasporto1"
                    Me.causaletrasporto1.Size = New System.Drawing.Size(409, 20)
                    Me.causaletrasporto1.TabIndex = 116
                    Me.causaletrasporto1.Tipo = 0
                    '
                    'causaletrasporto
                    '
                    Me.causaletrasporto.BackColor = System.Drawing.Color.White
                    Me.causaletrasporto.Location = New System.Drawing.Point(107, 321)
                    Me.causaletrasporto.Name = "causaletrasporto"
                    Me.causaletrasporto.Size = New System.Drawing.Size(409, 20)
                    Me.causaletrasporto.TabIndex = 115
                    Me.causaletrasporto.Tipo = 0
                    '
                    'codice
                    '
                    Me.codice.Location = New System.Drawing.Point(465, 12)
                    Me.codice.Name = "codice"
                    Me.codice.Size = New System.Drawing.Size(51, 20)
                    Me.codice.TabIndex = 119
                    Me.codice.Tipo = 0
                    '
                    'codicetemp
                    '
                    Me.codicetemp.Location = New System.Drawing.Point(107, 8)
                    Me.codicetemp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
                    Me.codicetemp.Name = "codicetemp"
                    Me.codicetemp.Size = New System.Drawing.Size(48, 20)
                    Me.codicetemp.TabIndex = 120
                    Me.codicetemp.Value = New Decimal(New Integer() {100, 0, 0, 0})
                    '
                    'Frmdestinazioni
                    '
                    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
                    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
                    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
                    Me.ClientSize = New System.Drawing.Size(654, 411)
                    Me.Controls.Add(Me.codicetemp)
                    Me.Controls.Add(Me.codice)
                    Me.Controls.Add(Me.causaletrasporto1)
                    Me.Controls.Add(Me.causaletrasporto)
                    Me.Controls.Add(Label2)
                    Me.Controls.Add(Label9)
                    Me.Controls.Add(Label10)
                    Me.Controls.Add(Me.luogo3)
                    Me.Controls.Add(Me.luogo2)
                    Me.Controls.Add(Me.luogo1)
                    Me.Controls.Add(Label4)
                    Me.Controls.Add(Label6)
                    Me.Controls.Add(Label7)
                    Me.Controls.Add(Label8)
                    Me.Controls.Add(Me.destinatario4)
                    Me.Controls.Add(partitaiva)
                    Me.Controls.Add(Me.destinatario3)
                    Me.Controls.Add(Me.destinatario2)
                    Me.Controls.Add(Me.destinatario1)
                    Me.Controls.Add(Label5)
                    Me.Controls.Add(Label3)
                    Me.Controls.Add(Label1)
                    Me.Controls.Add(Label13)
                    Me.Controls.Add(Label12)
                    Me.KeyPreview = True
                    Me.Name = "Frmdestinazioni"
                    Me.ShowInTaskbar = False
                    Me.Text = "Destinazioni acqua e sansa"
                    CType(Me.codicetemp, System.ComponentModel.ISupportInitialize).EndInit()
                    Me.ResumeLayout(False)
                    Me.PerformLayout()

            End Sub
            Friend WithEvents destinatario4 As Oleificio.TestoG
            Friend WithEvents destinatario3 As Oleificio.TestoG
            Friend WithEvents destinatario2 As Oleificio.TestoG
            Friend WithEvents destinatario1 As Oleificio.TestoG
            Friend WithEvents luogo3 As Oleificio.TestoG
            Friend WithEvents luogo2 As Oleificio.TestoG
            Friend WithEvents luogo1 As Oleificio.TestoG
        Friend WithEvents causaletrasporto1 As Oleificio.TestoG
        Friend WithEvents causaletrasporto As Oleificio.TestoG
            Friend WithEvents codice As Oleificio.TestoG
            Friend WithEvents codicetemp As System.Windows.Forms.NumericUpDown
End Class
