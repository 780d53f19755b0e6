<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmchiamate2
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.idcliente = New System.Windows.Forms.TextBox()
        Me.cliente_d = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.motivo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dataappuntamento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.orainizio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.orafine = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.colore = New System.Windows.Forms.TextBox()
        Me.btn_colore = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.noteaggiuntive = New System.Windows.Forms.TextBox()
        Me.estena = New System.Windows.Forms.CheckBox()
        Me.inlaboratorio = New System.Windows.Forms.CheckBox()
        Me.preventivo = New System.Windows.Forms.CheckBox()
        Me.urgente = New System.Windows.Forms.CheckBox()
        Me.manutenzioneordinaria = New System.Windows.Forms.CheckBox()
        Me.chiusa = New System.Windows.Forms.CheckBox()
        Me.btn_salva = New System.Windows.Forms.Button()
        Me.btn_elimina = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.Text = "Produttore (F2)"
        '
        'idcliente
        '
        Me.idcliente.Location = New System.Drawing.Point(120, 12)
        Me.idcliente.Name = "idcliente"
        Me.idcliente.Size = New System.Drawing.Size(60, 20)
        Me.idcliente.TabIndex = 0
        '
        'cliente_d
        '
        Me.cliente_d.AutoSize = False
        Me.cliente_d.Location = New System.Drawing.Point(186, 15)
        Me.cliente_d.Name = "cliente_d"
        Me.cliente_d.Size = New System.Drawing.Size(250, 13)
        '
        'id
        '
        Me.id.Location = New System.Drawing.Point(450, 12)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(50, 20)
        Me.id.ReadOnly = True
        Me.id.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "Motivo"
        '
        'motivo
        '
        Me.motivo.Location = New System.Drawing.Point(120, 40)
        Me.motivo.Name = "motivo"
        Me.motivo.Size = New System.Drawing.Size(380, 20)
        Me.motivo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.Text = "Data"
        '
        'dataappuntamento
        '
        Me.dataappuntamento.Location = New System.Drawing.Point(120, 68)
        Me.dataappuntamento.Name = "dataappuntamento"
        Me.dataappuntamento.Size = New System.Drawing.Size(80, 20)
        Me.dataappuntamento.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(215, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.Text = "dalle"
        '
        'orainizio
        '
        Me.orainizio.Location = New System.Drawing.Point(255, 68)
        Me.orainizio.Name = "orainizio"
        Me.orainizio.Size = New System.Drawing.Size(50, 20)
        Me.orainizio.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(315, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.Text = "alle"
        '
        'orafine
        '
        Me.orafine.Location = New System.Drawing.Point(350, 68)
        Me.orafine.Name = "orafine"
        Me.orafine.Size = New System.Drawing.Size(50, 20)
        Me.orafine.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.Text = "Colore"
        '
        'colore
        '
        Me.colore.Location = New System.Drawing.Point(120, 96)
        Me.colore.Name = "colore"
        Me.colore.Size = New System.Drawing.Size(60, 20)
        Me.colore.ReadOnly = True
        Me.colore.TabStop = False
        '
        'btn_colore
        '
        Me.btn_colore.Location = New System.Drawing.Point(186, 94)
        Me.btn_colore.Name = "btn_colore"
        Me.btn_colore.Size = New System.Drawing.Size(30, 23)
        Me.btn_colore.TabIndex = 5
        Me.btn_colore.Text = "..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.Text = "Note"
        '
        'noteaggiuntive
        '
        Me.noteaggiuntive.Location = New System.Drawing.Point(120, 124)
        Me.noteaggiuntive.Name = "noteaggiuntive"
        Me.noteaggiuntive.Size = New System.Drawing.Size(380, 60)
        Me.noteaggiuntive.TabIndex = 6
        Me.noteaggiuntive.Multiline = True
        '
        'estena
        '
        Me.estena.AutoSize = False
        Me.estena.Location = New System.Drawing.Point(120, 194)
        Me.estena.Name = "estena"
        Me.estena.Size = New System.Drawing.Size(120, 17)
        Me.estena.TabIndex = 7
        Me.estena.Text = "Esterna"
        '
        'inlaboratorio
        '
        Me.inlaboratorio.AutoSize = False
        Me.inlaboratorio.Location = New System.Drawing.Point(250, 194)
        Me.inlaboratorio.Name = "inlaboratorio"
        Me.inlaboratorio.Size = New System.Drawing.Size(120, 17)
        Me.inlaboratorio.TabIndex = 8
        Me.inlaboratorio.Text = "In laboratorio"
        '
        'preventivo
        '
        Me.preventivo.AutoSize = False
        Me.preventivo.Location = New System.Drawing.Point(380, 194)
        Me.preventivo.Name = "preventivo"
        Me.preventivo.Size = New System.Drawing.Size(120, 17)
        Me.preventivo.TabIndex = 9
        Me.preventivo.Text = "Preventivo"
        '
        'urgente
        '
        Me.urgente.AutoSize = False
        Me.urgente.Location = New System.Drawing.Point(120, 217)
        Me.urgente.Name = "urgente"
        Me.urgente.Size = New System.Drawing.Size(120, 17)
        Me.urgente.TabIndex = 10
        Me.urgente.Text = "Urgente"
        '
        'manutenzioneordinaria
        '
        Me.manutenzioneordinaria.AutoSize = False
        Me.manutenzioneordinaria.Location = New System.Drawing.Point(250, 217)
        Me.manutenzioneordinaria.Name = "manutenzioneordinaria"
        Me.manutenzioneordinaria.Size = New System.Drawing.Size(150, 17)
        Me.manutenzioneordinaria.TabIndex = 11
        Me.manutenzioneordinaria.Text = "Manutenzione ordinaria"
        '
        'chiusa
        '
        Me.chiusa.AutoSize = False
        Me.chiusa.Location = New System.Drawing.Point(410, 217)
        Me.chiusa.Name = "chiusa"
        Me.chiusa.Size = New System.Drawing.Size(90, 17)
        Me.chiusa.TabIndex = 12
        Me.chiusa.Text = "Chiusa"
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(120, 250)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(80, 25)
        Me.btn_salva.TabIndex = 13
        Me.btn_salva.Text = "Salva"
        '
        'btn_elimina
        '
        Me.btn_elimina.Location = New System.Drawing.Point(210, 250)
        Me.btn_elimina.Name = "btn_elimina"
        Me.btn_elimina.Size = New System.Drawing.Size(80, 25)
        Me.btn_elimina.TabIndex = 14
        Me.btn_elimina.Text = "Elimina"
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(420, 250)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(80, 25)
        Me.btn_chiudi.TabIndex = 15
        Me.btn_chiudi.Text = "Chiudi"
        '
        'frmchiamate2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 290)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.idcliente)
        Me.Controls.Add(Me.cliente_d)
        Me.Controls.Add(Me.id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.motivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dataappuntamento)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.orainizio)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.orafine)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.colore)
        Me.Controls.Add(Me.btn_colore)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.noteaggiuntive)
        Me.Controls.Add(Me.estena)
        Me.Controls.Add(Me.inlaboratorio)
        Me.Controls.Add(Me.preventivo)
        Me.Controls.Add(Me.urgente)
        Me.Controls.Add(Me.manutenzioneordinaria)
        Me.Controls.Add(Me.chiusa)
        Me.Controls.Add(Me.btn_salva)
        Me.Controls.Add(Me.btn_elimina)
        Me.Controls.Add(Me.btn_chiudi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmchiamate2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appuntamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents idcliente As System.Windows.Forms.TextBox
    Friend WithEvents cliente_d As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents motivo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dataappuntamento As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents orainizio As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents orafine As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colore As System.Windows.Forms.TextBox
    Friend WithEvents btn_colore As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents noteaggiuntive As System.Windows.Forms.TextBox
    Friend WithEvents estena As System.Windows.Forms.CheckBox
    Friend WithEvents inlaboratorio As System.Windows.Forms.CheckBox
    Friend WithEvents preventivo As System.Windows.Forms.CheckBox
    Friend WithEvents urgente As System.Windows.Forms.CheckBox
    Friend WithEvents manutenzioneordinaria As System.Windows.Forms.CheckBox
    Friend WithEvents chiusa As System.Windows.Forms.CheckBox
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents btn_elimina As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
