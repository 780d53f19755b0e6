<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmregistrooliopar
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmregistrooliopar))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.progressivoinviosilos = New Oleificio.TestoG()
        Me.progressivoinvioclienti = New Oleificio.TestoG()
        Me.Progressivoinvio = New Oleificio.TestoG()
        Me.cuaa = New Oleificio.TestoG()
        Me.Idstabilimento = New Oleificio.TestoG()
        Label10 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Location = New System.Drawing.Point(12, 81)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(236, 20)
        Label10.TabIndex = 75
        Label10.Text = "Progressivo invio silos"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(12, 55)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(236, 20)
        Label5.TabIndex = 74
        Label5.Text = "Progressivo invio anagrafica"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 32)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(236, 20)
        Label3.TabIndex = 73
        Label3.Text = "Progressivo invio"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(236, 20)
        Label1.TabIndex = 72
        Label1.Text = "CUAA"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(12, 123)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(236, 20)
        Label2.TabIndex = 77
        Label2.Text = "Id stabilimento"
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
        'progressivoinviosilos
        '
        Me.progressivoinviosilos.Location = New System.Drawing.Point(254, 79)
        Me.progressivoinviosilos.Name = "progressivoinviosilos"
        Me.progressivoinviosilos.Size = New System.Drawing.Size(74, 20)
        Me.progressivoinviosilos.TabIndex = 70
        Me.progressivoinviosilos.Tipo = 0
        '
        'progressivoinvioclienti
        '
        Me.progressivoinvioclienti.Location = New System.Drawing.Point(254, 53)
        Me.progressivoinvioclienti.Name = "progressivoinvioclienti"
        Me.progressivoinvioclienti.Size = New System.Drawing.Size(74, 20)
        Me.progressivoinvioclienti.TabIndex = 68
        Me.progressivoinvioclienti.Tipo = 0
        '
        'Progressivoinvio
        '
        Me.Progressivoinvio.Location = New System.Drawing.Point(254, 30)
        Me.Progressivoinvio.Name = "Progressivoinvio"
        Me.Progressivoinvio.Size = New System.Drawing.Size(74, 20)
        Me.Progressivoinvio.TabIndex = 67
        Me.Progressivoinvio.Tipo = 0
        '
        'cuaa
        '
        Me.cuaa.BackColor = System.Drawing.Color.White
        Me.cuaa.Location = New System.Drawing.Point(254, 7)
        Me.cuaa.Name = "cuaa"
        Me.cuaa.Size = New System.Drawing.Size(201, 20)
        Me.cuaa.TabIndex = 66
        Me.cuaa.Tipo = 0
        '
        'Idstabilimento
        '
        Me.Idstabilimento.Location = New System.Drawing.Point(254, 121)
        Me.Idstabilimento.Name = "Idstabilimento"
        Me.Idstabilimento.Size = New System.Drawing.Size(74, 20)
        Me.Idstabilimento.TabIndex = 76
        Me.Idstabilimento.Tipo = 0
        '
        'Frmregistrooliopar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(505, 166)
        Me.Controls.Add(Me.Idstabilimento)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.progressivoinviosilos)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Me.progressivoinvioclienti)
        Me.Controls.Add(Me.Progressivoinvio)
        Me.Controls.Add(Me.cuaa)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label1)
        Me.KeyPreview = True
        Me.Name = "Frmregistrooliopar"
        Me.ShowInTaskbar = False
        Me.Text = "Parametri"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents progressivoinviosilos As Oleificio.TestoG
    Friend WithEvents progressivoinvioclienti As Oleificio.TestoG
    Friend WithEvents Progressivoinvio As Oleificio.TestoG
    Friend WithEvents cuaa As Oleificio.TestoG
    Friend WithEvents Idstabilimento As Oleificio.TestoG
End Class
