<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProtez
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Avvert = New System.Windows.Forms.Label
        Me.ragionesociale = New TestoG
        Me.Partitaiva = New TestoG
        Me.Keycodeb = New TestoG
        Me.btn_ok = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Dim lblCodice As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblCodice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCodice.Location = New System.Drawing.Point(29, 157)
        lblCodice.Name = "lblCodice"
        lblCodice.Size = New System.Drawing.Size(127, 20)
        lblCodice.TabIndex = 19
        lblCodice.Text = "Ragione sociale"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(29, 182)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(127, 20)
        Label2.TabIndex = 21
        Label2.Text = "Partita iva"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(29, 207)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(127, 20)
        Label3.TabIndex = 23
        Label3.Text = "Key" & ChrW(&HE01F) & "-code"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(29, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 123)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Avvert
        '
        Me.Avvert.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Avvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avvert.ForeColor = System.Drawing.Color.White
        Me.Avvert.Location = New System.Drawing.Point(170, 21)
        Me.Avvert.Name = "Avvert"
        Me.Avvert.Size = New System.Drawing.Size(291, 123)
        Me.Avvert.TabIndex = 1
        '
        'ragionesociale
        '
        Me.ragionesociale.Location = New System.Drawing.Point(162, 159)
        Me.ragionesociale.Name = "ragionesociale"
        Me.ragionesociale.Size = New System.Drawing.Size(258, 20)
        Me.ragionesociale.TabIndex = 18
        Me.ragionesociale.Tipo = 0
        '
        'Partitaiva
        '
        Me.Partitaiva.Location = New System.Drawing.Point(162, 184)
        Me.Partitaiva.Name = "Partitaiva"
        Me.Partitaiva.Size = New System.Drawing.Size(166, 20)
        Me.Partitaiva.TabIndex = 20
        Me.Partitaiva.Tipo = 0
        '
        'Keycodeb
        '
        Me.Keycodeb.Location = New System.Drawing.Point(162, 209)
        Me.Keycodeb.Name = "Keycodeb"
        Me.Keycodeb.Size = New System.Drawing.Size(166, 20)
        Me.Keycodeb.TabIndex = 22
        Me.Keycodeb.Tipo = 0
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(162, 245)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(125, 31)
        Me.btn_ok.TabIndex = 24
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(484, 266)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 27)
        Me.Label1.TabIndex = 25
        '
        'frmProtez
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 297)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.Keycodeb)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.Partitaiva)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.ragionesociale)
        Me.Controls.Add(lblCodice)
        Me.Controls.Add(Me.Avvert)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProtez"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attivazione software"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Avvert As System.Windows.Forms.Label
    Friend WithEvents ragionesociale As TestoG
    Friend WithEvents Partitaiva As TestoG
    Friend WithEvents Keycodeb As TestoG
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
