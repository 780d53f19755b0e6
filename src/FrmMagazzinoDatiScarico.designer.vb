<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMagazzinoDatiScarico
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
        Dim Label7 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label48 As System.Windows.Forms.Label
        Dim Label47 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Me.idarticolo = New System.Windows.Forms.Label()
        Me.sconto2 = New Oleificio.TestoG()
        Me.sconto1 = New Oleificio.TestoG()
        Me.descrizione = New Oleificio.TestoG()
        Me.quantità = New Oleificio.TestoG()
        Me.prezzo = New Oleificio.TestoG()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.lotto = New Oleificio.TestoG()
        Me.Scadenza = New Oleificio.TestoG()
        Me.Bt_annulla = New System.Windows.Forms.Button()
        Me.CODICE = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Label7 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label48 = New System.Windows.Forms.Label()
        Label47 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(12, 23)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(67, 20)
        Label7.TabIndex = 240
        Label7.Text = "Articolo"
        '
        'Label2
        '
        Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(12, 203)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(115, 20)
        Label2.TabIndex = 238
        Label2.Text = "Sconto"
        '
        'Label48
        '
        Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label48.Location = New System.Drawing.Point(12, 179)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(115, 20)
        Label48.TabIndex = 237
        Label48.Text = "Prezzo"
        '
        'Label47
        '
        Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label47.Location = New System.Drawing.Point(12, 153)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(115, 20)
        Label47.TabIndex = 236
        Label47.Text = "Quantità"
        '
        'Label1
        '
        Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 232)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(115, 20)
        Label1.TabIndex = 242
        Label1.Text = "Lotto"
        '
        'Label3
        '
        Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 261)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(115, 20)
        Label3.TabIndex = 244
        Label3.Text = "Scadenza"
        '
        'idarticolo
        '
        Me.idarticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idarticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.idarticolo.Location = New System.Drawing.Point(407, 19)
        Me.idarticolo.Name = "idarticolo"
        Me.idarticolo.Size = New System.Drawing.Size(61, 23)
        Me.idarticolo.TabIndex = 239
        Me.idarticolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sconto2
        '
        Me.sconto2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sconto2.Location = New System.Drawing.Point(178, 203)
        Me.sconto2.Name = "sconto2"
        Me.sconto2.Size = New System.Drawing.Size(39, 20)
        Me.sconto2.TabIndex = 3
        Me.sconto2.Tipo = Oleificio.TestoG.TipiVarV.Intero
        '
        'sconto1
        '
        Me.sconto1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sconto1.Location = New System.Drawing.Point(133, 203)
        Me.sconto1.Name = "sconto1"
        Me.sconto1.Size = New System.Drawing.Size(39, 20)
        Me.sconto1.TabIndex = 2
        Me.sconto1.Tipo = Oleificio.TestoG.TipiVarV.Intero
        '
        'descrizione
        '
        Me.descrizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.descrizione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.descrizione.Location = New System.Drawing.Point(12, 46)
        Me.descrizione.Multiline = True
        Me.descrizione.Name = "descrizione"
        Me.descrizione.ReadOnly = True
        Me.descrizione.Size = New System.Drawing.Size(456, 92)
        Me.descrizione.TabIndex = 234
        Me.descrizione.TabStop = False
        Me.descrizione.Tipo = Oleificio.TestoG.TipiVarV.Intero
        '
        'quantità
        '
        Me.quantità.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.quantità.Location = New System.Drawing.Point(133, 153)
        Me.quantità.Name = "quantità"
        Me.quantità.Size = New System.Drawing.Size(84, 20)
        Me.quantità.TabIndex = 0
        Me.quantità.Tipo = Oleificio.TestoG.TipiVarV.Intero
        '
        'prezzo
        '
        Me.prezzo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.prezzo.Location = New System.Drawing.Point(133, 179)
        Me.prezzo.Name = "prezzo"
        Me.prezzo.Size = New System.Drawing.Size(84, 20)
        Me.prezzo.TabIndex = 1
        Me.prezzo.Tipo = Oleificio.TestoG.TipiVarV.Double
        '
        'btn_ok
        '
        Me.btn_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ok.Location = New System.Drawing.Point(383, 226)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(85, 69)
        Me.btn_ok.TabIndex = 6
        Me.btn_ok.Text = "Ok"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'lotto
        '
        Me.lotto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lotto.Location = New System.Drawing.Point(133, 232)
        Me.lotto.Name = "lotto"
        Me.lotto.Size = New System.Drawing.Size(84, 20)
        Me.lotto.TabIndex = 4
        Me.lotto.Tipo = Oleificio.TestoG.TipiVarV.Intero
        '
        'Scadenza
        '
        Me.Scadenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Scadenza.Location = New System.Drawing.Point(133, 261)
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.Size = New System.Drawing.Size(84, 20)
        Me.Scadenza.TabIndex = 5
        Me.Scadenza.Tipo = Oleificio.TestoG.TipiVarV.Data
        '
        'Bt_annulla
        '
        Me.Bt_annulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bt_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bt_annulla.Location = New System.Drawing.Point(383, 301)
        Me.Bt_annulla.Name = "Bt_annulla"
        Me.Bt_annulla.Size = New System.Drawing.Size(85, 29)
        Me.Bt_annulla.TabIndex = 7
        Me.Bt_annulla.Text = "Annulla"
        Me.Bt_annulla.UseVisualStyleBackColor = True
        '
        'CODICE
        '
        Me.CODICE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CODICE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CODICE.Location = New System.Drawing.Point(85, 23)
        Me.CODICE.Name = "CODICE"
        Me.CODICE.Size = New System.Drawing.Size(111, 23)
        Me.CODICE.TabIndex = 239
        Me.CODICE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(236, 152)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 21)
        Me.Button1.TabIndex = 245
        Me.Button1.Text = "Conversione Kg/LT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmMagazzinoDatiScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Bt_annulla
        Me.ClientSize = New System.Drawing.Size(480, 352)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Bt_annulla)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Scadenza)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.lotto)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.CODICE)
        Me.Controls.Add(Me.idarticolo)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.sconto2)
        Me.Controls.Add(Me.sconto1)
        Me.Controls.Add(Label48)
        Me.Controls.Add(Label47)
        Me.Controls.Add(Me.descrizione)
        Me.Controls.Add(Me.quantità)
        Me.Controls.Add(Me.prezzo)
        Me.Controls.Add(Me.btn_ok)
        Me.Name = "FrmMagazzinoDatiScarico"
        Me.ShowInTaskbar = False
        Me.Text = "Magazzino scarico"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents idarticolo As System.Windows.Forms.Label
    Friend WithEvents sconto2 As Oleificio.TestoG
    Friend WithEvents sconto1 As Oleificio.TestoG
    Friend WithEvents descrizione As Oleificio.TestoG
    Friend WithEvents quantità As Oleificio.TestoG
    Friend WithEvents prezzo As Oleificio.TestoG
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents lotto As Oleificio.TestoG
    Friend WithEvents Scadenza As Oleificio.TestoG
    Friend WithEvents Bt_annulla As System.Windows.Forms.Button
    Friend WithEvents CODICE As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
