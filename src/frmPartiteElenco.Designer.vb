<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartiteElenco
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
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label21 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label54 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Me.alladata = New Oleificio.TestoG
        Me.dalladata = New Oleificio.TestoG
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dafatturare = New System.Windows.Forms.RadioButton
        Me.DaMolire = New System.Windows.Forms.RadioButton
        Me.tutti = New System.Windows.Forms.RadioButton
        Me.btn_ok = New System.Windows.Forms.Button
        Me.btn_annulla = New System.Windows.Forms.Button
        Me.allapartita = New Oleificio.TestoG
        Me.dallapartita = New Oleificio.TestoG
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Biologico = New System.Windows.Forms.CheckBox
        Me.estrattoafreddo = New System.Windows.Forms.CheckBox
        Me.Convenzionale = New System.Windows.Forms.CheckBox
        Me.d_origineolive = New System.Windows.Forms.Label
        Me.Origineolive = New Oleificio.TestoG
        Me.Button4 = New System.Windows.Forms.Button
        Me.fornitoredestinatario = New System.Windows.Forms.Label
        Me.filtroproduttore = New Oleificio.TestoG
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Label21 = New System.Windows.Forms.Label
        Label32 = New System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label54 = New System.Windows.Forms.Label
        Label37 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Location = New System.Drawing.Point(147, 96)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(100, 20)
        Label21.TabIndex = 288
        Label21.Text = "Alla data"
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label32.Location = New System.Drawing.Point(147, 70)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(100, 20)
        Label32.TabIndex = 286
        Label32.Text = "Dalla data"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(147, 44)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 20)
        Label1.TabIndex = 295
        Label1.Text = "Alla partita"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(147, 18)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 20)
        Label2.TabIndex = 293
        Label2.Text = "Dalla partita"
        '
        'Label54
        '
        Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label54.Location = New System.Drawing.Point(147, 119)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(100, 20)
        Label54.TabIndex = 304
        Label54.Text = "Origine olive (1/12)"
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label37.Location = New System.Drawing.Point(147, 144)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(100, 20)
        Label37.TabIndex = 308
        Label37.Text = "Produttore"
        '
        'alladata
        '
        Me.alladata.Location = New System.Drawing.Point(253, 96)
        Me.alladata.Name = "alladata"
        Me.alladata.Size = New System.Drawing.Size(82, 20)
        Me.alladata.TabIndex = 3
        Me.alladata.Tipo = 1
        '
        'dalladata
        '
        Me.dalladata.Location = New System.Drawing.Point(253, 70)
        Me.dalladata.Name = "dalladata"
        Me.dalladata.Size = New System.Drawing.Size(82, 20)
        Me.dalladata.TabIndex = 2
        Me.dalladata.Tipo = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dafatturare)
        Me.GroupBox1.Controls.Add(Me.DaMolire)
        Me.GroupBox1.Controls.Add(Me.tutti)
        Me.GroupBox1.Location = New System.Drawing.Point(627, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 92)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo"
        '
        'dafatturare
        '
        Me.dafatturare.AutoSize = True
        Me.dafatturare.Location = New System.Drawing.Point(15, 65)
        Me.dafatturare.Name = "dafatturare"
        Me.dafatturare.Size = New System.Drawing.Size(81, 17)
        Me.dafatturare.TabIndex = 2
        Me.dafatturare.Text = "Da fatturare"
        Me.dafatturare.UseVisualStyleBackColor = True
        '
        'DaMolire
        '
        Me.DaMolire.AutoSize = True
        Me.DaMolire.Location = New System.Drawing.Point(15, 42)
        Me.DaMolire.Name = "DaMolire"
        Me.DaMolire.Size = New System.Drawing.Size(69, 17)
        Me.DaMolire.TabIndex = 1
        Me.DaMolire.Text = "Da molire"
        Me.DaMolire.UseVisualStyleBackColor = True
        '
        'tutti
        '
        Me.tutti.AutoSize = True
        Me.tutti.Checked = True
        Me.tutti.Location = New System.Drawing.Point(15, 21)
        Me.tutti.Name = "tutti"
        Me.tutti.Size = New System.Drawing.Size(46, 17)
        Me.tutti.TabIndex = 0
        Me.tutti.TabStop = True
        Me.tutti.Text = "Tutti"
        Me.tutti.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(12, 18)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(129, 42)
        Me.btn_ok.TabIndex = 291
        Me.btn_ok.Text = "Ok"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_annulla
        '
        Me.btn_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_annulla.Location = New System.Drawing.Point(12, 279)
        Me.btn_annulla.Name = "btn_annulla"
        Me.btn_annulla.Size = New System.Drawing.Size(129, 42)
        Me.btn_annulla.TabIndex = 292
        Me.btn_annulla.Text = "Chiudi"
        Me.btn_annulla.UseVisualStyleBackColor = True
        '
        'allapartita
        '
        Me.allapartita.Location = New System.Drawing.Point(253, 44)
        Me.allapartita.Name = "allapartita"
        Me.allapartita.Size = New System.Drawing.Size(82, 20)
        Me.allapartita.TabIndex = 1
        Me.allapartita.Tipo = 0
        '
        'dallapartita
        '
        Me.dallapartita.Location = New System.Drawing.Point(253, 18)
        Me.dallapartita.Name = "dallapartita"
        Me.dallapartita.Size = New System.Drawing.Size(82, 20)
        Me.dallapartita.TabIndex = 0
        Me.dallapartita.Tipo = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 42)
        Me.Button1.TabIndex = 296
        Me.Button1.Text = "Tipo A"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(129, 42)
        Me.Button2.TabIndex = 297
        Me.Button2.Text = "Tipo B"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 162)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(129, 42)
        Me.Button3.TabIndex = 38
        Me.Button3.Text = "Ricalcola fattura"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Biologico
        '
        Me.Biologico.AutoSize = True
        Me.Biologico.Checked = True
        Me.Biologico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Biologico.Location = New System.Drawing.Point(642, 179)
        Me.Biologico.Name = "Biologico"
        Me.Biologico.Size = New System.Drawing.Size(69, 17)
        Me.Biologico.TabIndex = 299
        Me.Biologico.Text = "Biologico"
        Me.Biologico.UseVisualStyleBackColor = True
        '
        'estrattoafreddo
        '
        Me.estrattoafreddo.AutoSize = True
        Me.estrattoafreddo.Checked = True
        Me.estrattoafreddo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.estrattoafreddo.Location = New System.Drawing.Point(642, 156)
        Me.estrattoafreddo.Name = "estrattoafreddo"
        Me.estrattoafreddo.Size = New System.Drawing.Size(104, 17)
        Me.estrattoafreddo.TabIndex = 301
        Me.estrattoafreddo.Text = "Estratto a freddo"
        Me.estrattoafreddo.UseVisualStyleBackColor = True
        '
        'Convenzionale
        '
        Me.Convenzionale.AutoSize = True
        Me.Convenzionale.Checked = True
        Me.Convenzionale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Convenzionale.Location = New System.Drawing.Point(642, 134)
        Me.Convenzionale.Name = "Convenzionale"
        Me.Convenzionale.Size = New System.Drawing.Size(96, 17)
        Me.Convenzionale.TabIndex = 302
        Me.Convenzionale.Text = "Convenzionale"
        Me.Convenzionale.UseVisualStyleBackColor = True
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(341, 119)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(137, 20)
        Me.d_origineolive.TabIndex = 305
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Origineolive
        '
        Me.Origineolive.Location = New System.Drawing.Point(253, 119)
        Me.Origineolive.Name = "Origineolive"
        Me.Origineolive.Size = New System.Drawing.Size(37, 20)
        Me.Origineolive.TabIndex = 303
        Me.Origineolive.Tipo = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 210)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(129, 42)
        Me.Button4.TabIndex = 306
        Me.Button4.Text = "Scheda molitura ditta"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'fornitoredestinatario
        '
        Me.fornitoredestinatario.AllowDrop = True
        Me.fornitoredestinatario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fornitoredestinatario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fornitoredestinatario.Location = New System.Drawing.Point(341, 145)
        Me.fornitoredestinatario.Name = "fornitoredestinatario"
        Me.fornitoredestinatario.Size = New System.Drawing.Size(255, 20)
        Me.fornitoredestinatario.TabIndex = 309
        Me.fornitoredestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'filtroproduttore
        '
        Me.filtroproduttore.Location = New System.Drawing.Point(253, 145)
        Me.filtroproduttore.Name = "filtroproduttore"
        Me.filtroproduttore.Size = New System.Drawing.Size(82, 20)
        Me.filtroproduttore.TabIndex = 307
        Me.filtroproduttore.Tipo = 0
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(147, 210)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(129, 42)
        Me.Button5.TabIndex = 310
        Me.Button5.Text = "Ristampa fattura"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(282, 210)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(129, 42)
        Me.Button6.TabIndex = 311
        Me.Button6.Text = "Ristampa autofattura sansa"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'frmPartiteElenco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_annulla
        Me.ClientSize = New System.Drawing.Size(807, 333)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.fornitoredestinatario)
        Me.Controls.Add(Me.filtroproduttore)
        Me.Controls.Add(Label37)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.d_origineolive)
        Me.Controls.Add(Me.Origineolive)
        Me.Controls.Add(Label54)
        Me.Controls.Add(Me.Convenzionale)
        Me.Controls.Add(Me.estrattoafreddo)
        Me.Controls.Add(Me.Biologico)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.allapartita)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.dallapartita)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.btn_annulla)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.alladata)
        Me.Controls.Add(Label21)
        Me.Controls.Add(Me.dalladata)
        Me.Controls.Add(Label32)
        Me.Name = "frmPartiteElenco"
        Me.ShowInTaskbar = False
        Me.Text = "frmPartiteElenco"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents alladata As Oleificio.TestoG
    Friend WithEvents dalladata As Oleificio.TestoG
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dafatturare As System.Windows.Forms.RadioButton
    Friend WithEvents DaMolire As System.Windows.Forms.RadioButton
    Friend WithEvents tutti As System.Windows.Forms.RadioButton
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_annulla As System.Windows.Forms.Button
    Friend WithEvents allapartita As Oleificio.TestoG
    Friend WithEvents dallapartita As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Biologico As System.Windows.Forms.CheckBox
    Friend WithEvents estrattoafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents Convenzionale As System.Windows.Forms.CheckBox
    Friend WithEvents d_origineolive As System.Windows.Forms.Label
    Friend WithEvents Origineolive As Oleificio.TestoG
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents fornitoredestinatario As System.Windows.Forms.Label
    Friend WithEvents filtroproduttore As Oleificio.TestoG
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button

End Class
