<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMagazzinoScaricoDati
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
        Me.components = New System.ComponentModel.Container()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Me.id = New System.Windows.Forms.Label
        Me.codmovimento = New Oleificio.TestoG
        Me.DescrizioneMovimento = New System.Windows.Forms.Label
        Me.data = New Oleificio.TestoG
        Me.ora = New Oleificio.TestoG
        Me.Note = New Oleificio.TestoG
        Me.idanagrafica = New Oleificio.TestoG
        Me.ragioneCli = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tipodocumento = New Oleificio.TestoG
        Me.numerodoc = New Oleificio.TestoG
        Me.datadoc = New Oleificio.TestoG
        Me.btn_scarico = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.btn_schedaCliente = New System.Windows.Forms.Button
        Me.btn_annulla = New System.Windows.Forms.Button
        Label1 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(12, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(34, 20)
        Label1.TabIndex = 173
        Label1.Text = "ID"
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Location = New System.Drawing.Point(14, 43)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(138, 20)
        Label24.TabIndex = 196
        Label24.Text = "Cod. movimento"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(14, 73)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(138, 20)
        Label2.TabIndex = 199
        Label2.Text = "Data"
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(271, 76)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(54, 20)
        Label3.TabIndex = 201
        Label3.Text = "Ora"
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(14, 104)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(136, 20)
        Label5.TabIndex = 205
        Label5.Text = "Note"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(14, 133)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(138, 20)
        Label6.TabIndex = 207
        Label6.Text = "Cod. anagrafica"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(8, 63)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(83, 20)
        Label7.TabIndex = 209
        Label7.Text = "Num. doc."
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(8, 32)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(83, 20)
        Label8.TabIndex = 207
        Label8.Text = "Data doc."
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(8, 91)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(83, 20)
        Label4.TabIndex = 211
        Label4.Text = "Tipo doc."
        '
        'id
        '
        Me.id.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.id.Location = New System.Drawing.Point(52, 10)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(100, 23)
        Me.id.TabIndex = 172
        Me.id.Text = " "
        '
        'codmovimento
        '
        Me.codmovimento.BackColor = System.Drawing.Color.White
        Me.codmovimento.Location = New System.Drawing.Point(156, 44)
        Me.codmovimento.Name = "codmovimento"
        Me.codmovimento.Size = New System.Drawing.Size(100, 20)
        Me.codmovimento.TabIndex = 195
        Me.codmovimento.Tipo = 0
        '
        'DescrizioneMovimento
        '
        Me.DescrizioneMovimento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DescrizioneMovimento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DescrizioneMovimento.Location = New System.Drawing.Point(262, 43)
        Me.DescrizioneMovimento.Name = "DescrizioneMovimento"
        Me.DescrizioneMovimento.Size = New System.Drawing.Size(303, 20)
        Me.DescrizioneMovimento.TabIndex = 197
        Me.DescrizioneMovimento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'data
        '
        Me.data.BackColor = System.Drawing.Color.White
        Me.data.Location = New System.Drawing.Point(156, 74)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(100, 20)
        Me.data.TabIndex = 198
        Me.data.Tipo = 1
        '
        'ora
        '
        Me.ora.BackColor = System.Drawing.Color.White
        Me.ora.Location = New System.Drawing.Point(331, 76)
        Me.ora.Name = "ora"
        Me.ora.Size = New System.Drawing.Size(64, 20)
        Me.ora.TabIndex = 200
        Me.ora.Tipo = 0
        '
        'Note
        '
        Me.Note.BackColor = System.Drawing.Color.White
        Me.Note.Location = New System.Drawing.Point(156, 104)
        Me.Note.Name = "Note"
        Me.Note.Size = New System.Drawing.Size(409, 20)
        Me.Note.TabIndex = 204
        Me.Note.Tipo = 0
        '
        'idanagrafica
        '
        Me.idanagrafica.BackColor = System.Drawing.Color.White
        Me.idanagrafica.Location = New System.Drawing.Point(156, 134)
        Me.idanagrafica.Name = "idanagrafica"
        Me.idanagrafica.Size = New System.Drawing.Size(100, 20)
        Me.idanagrafica.TabIndex = 206
        Me.idanagrafica.Tipo = 0
        '
        'ragioneCli
        '
        Me.ragioneCli.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ragioneCli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ragioneCli.Location = New System.Drawing.Point(262, 133)
        Me.ragioneCli.Name = "ragioneCli"
        Me.ragioneCli.Size = New System.Drawing.Size(303, 20)
        Me.ragioneCli.TabIndex = 208
        Me.ragioneCli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Me.tipodocumento)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.Controls.Add(Me.numerodoc)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Controls.Add(Me.datadoc)
        Me.GroupBox1.Location = New System.Drawing.Point(580, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 110)
        Me.GroupBox1.TabIndex = 209
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati documento"
        '
        'tipodocumento
        '
        Me.tipodocumento.BackColor = System.Drawing.Color.White
        Me.tipodocumento.Location = New System.Drawing.Point(97, 91)
        Me.tipodocumento.Name = "tipodocumento"
        Me.tipodocumento.Size = New System.Drawing.Size(100, 20)
        Me.tipodocumento.TabIndex = 210
        Me.tipodocumento.Tipo = 0
        '
        'numerodoc
        '
        Me.numerodoc.BackColor = System.Drawing.Color.White
        Me.numerodoc.Location = New System.Drawing.Point(97, 63)
        Me.numerodoc.Name = "numerodoc"
        Me.numerodoc.Size = New System.Drawing.Size(100, 20)
        Me.numerodoc.TabIndex = 208
        Me.numerodoc.Tipo = 0
        '
        'datadoc
        '
        Me.datadoc.BackColor = System.Drawing.Color.White
        Me.datadoc.Location = New System.Drawing.Point(97, 32)
        Me.datadoc.Name = "datadoc"
        Me.datadoc.Size = New System.Drawing.Size(100, 20)
        Me.datadoc.TabIndex = 206
        Me.datadoc.Tipo = 1
        '
        'btn_scarico
        '
        Me.btn_scarico.Location = New System.Drawing.Point(554, 193)
        Me.btn_scarico.Name = "btn_scarico"
        Me.btn_scarico.Size = New System.Drawing.Size(117, 49)
        Me.btn_scarico.TabIndex = 210
        Me.btn_scarico.Text = "Scarico (F9)"
        Me.btn_scarico.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 248)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(798, 10)
        Me.ProgressBar1.TabIndex = 211
        '
        'btn_schedaCliente
        '
        Me.btn_schedaCliente.Location = New System.Drawing.Point(262, 156)
        Me.btn_schedaCliente.Name = "btn_schedaCliente"
        Me.btn_schedaCliente.Size = New System.Drawing.Size(133, 23)
        Me.btn_schedaCliente.TabIndex = 211
        Me.btn_schedaCliente.Text = "Scheda anagrafica"
        Me.btn_schedaCliente.UseVisualStyleBackColor = True
        '
        'btn_annulla
        '
        Me.btn_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_annulla.Location = New System.Drawing.Point(679, 193)
        Me.btn_annulla.Name = "btn_annulla"
        Me.btn_annulla.Size = New System.Drawing.Size(117, 49)
        Me.btn_annulla.TabIndex = 212
        Me.btn_annulla.Text = "Annulla"
        Me.btn_annulla.UseVisualStyleBackColor = True
        '
        'FrmMagazzinoScaricoDati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_annulla
        Me.ClientSize = New System.Drawing.Size(805, 262)
        Me.Controls.Add(Me.btn_annulla)
        Me.Controls.Add(Me.btn_schedaCliente)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.idanagrafica)
        Me.Controls.Add(Me.btn_scarico)
        Me.Controls.Add(Me.ragioneCli)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.Note)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.ora)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Label24)
        Me.Controls.Add(Me.codmovimento)
        Me.Controls.Add(Me.DescrizioneMovimento)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.id)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMagazzinoScaricoDati"
        Me.ShowInTaskbar = False
        Me.Text = "FrmScaricoDati"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents id As System.Windows.Forms.Label
    Friend WithEvents codmovimento As Oleificio.TestoG
    Friend WithEvents DescrizioneMovimento As System.Windows.Forms.Label
    Friend WithEvents data As Oleificio.TestoG
    Friend WithEvents ora As Oleificio.TestoG
    Friend WithEvents Note As Oleificio.TestoG
    Friend WithEvents idanagrafica As Oleificio.TestoG
    Friend WithEvents ragioneCli As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_scarico As System.Windows.Forms.Button
    Friend WithEvents numerodoc As Oleificio.TestoG
    Friend WithEvents datadoc As Oleificio.TestoG
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents btn_schedaCliente As System.Windows.Forms.Button
    Friend WithEvents btn_annulla As System.Windows.Forms.Button
    Friend WithEvents tipodocumento As Oleificio.TestoG
End Class
