<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfezionamento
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
        Dim Label13 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label49 As System.Windows.Forms.Label
        Me.lbl_q_lotto = New System.Windows.Forms.Label()
        Me.biologico = New System.Windows.Forms.CheckBox()
        Me.estrattoafreddo = New System.Windows.Forms.CheckBox()
        Me.lotto = New Oleificio.TestoG()
        Me.Confezionatocarico = New Oleificio.TestoG()
        Me.Olioscarico = New Oleificio.TestoG()
        Me.RecipienteDiStoccaggio = New Oleificio.TestoG()
        Me.d_categoria = New System.Windows.Forms.Label()
        Me.Categoria = New Oleificio.TestoG()
        Me.d_origineolive = New System.Windows.Forms.Label()
        Me.Origineolive = New Oleificio.TestoG()
        Me.fornitoredestinatario = New System.Windows.Forms.Label()
        Me.idproduttore = New Oleificio.TestoG()
        Me.GiustificativoNumero = New Oleificio.TestoG()
        Me.Giustificativodata = New Oleificio.TestoG()
        Me.OperazioneData = New Oleificio.TestoG()
        Me.chk_t5 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.giustificativonumero1 = New Oleificio.TestoG()
        Me.giustificativodata1 = New Oleificio.TestoG()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmbstampanti = New System.Windows.Forms.ComboBox()
        Label13 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label49 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Location = New System.Drawing.Point(240, 127)
        Label13.Name = "Label27"
        Label13.Size = New System.Drawing.Size(201, 20)
        Label13.TabIndex = 330
        Label13.Text = "Confezionato (LT.)"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label19.Location = New System.Drawing.Point(240, 154)
        Label19.Name = "Label28"
        Label19.Size = New System.Drawing.Size(110, 20)
        Label19.TabIndex = 329
        Label19.Text = "Carico"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Location = New System.Drawing.Point(107, 127)
        Label12.Name = "Label24"
        Label12.Size = New System.Drawing.Size(127, 20)
        Label12.TabIndex = 327
        Label12.Text = "Olio sfuso (Kg.)"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Location = New System.Drawing.Point(107, 154)
        Label11.Name = "Label25"
        Label11.Size = New System.Drawing.Size(127, 20)
        Label11.TabIndex = 326
        Label11.Text = "Scarico"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label17.Location = New System.Drawing.Point(12, 127)
        Label17.Name = "Label20"
        Label17.Size = New System.Drawing.Size(89, 49)
        Label17.TabIndex = 325
        Label17.Text = "Recipiente di stoccaggio"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Location = New System.Drawing.Point(400, 105)
        Label16.Name = "Label18"
        Label16.Size = New System.Drawing.Size(104, 20)
        Label16.TabIndex = 323
        Label16.Text = "Categoria"
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Location = New System.Drawing.Point(400, 79)
        Label15.Name = "Label14"
        Label15.Size = New System.Drawing.Size(104, 20)
        Label15.TabIndex = 321
        Label15.Text = "Origine olive"
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label22.Location = New System.Drawing.Point(400, 48)
        Label22.Name = "Label9"
        Label22.Size = New System.Drawing.Size(157, 20)
        Label22.TabIndex = 319
        Label22.Text = "Cliente"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(206, 101)
        Label9.Name = "Label4"
        Label9.Size = New System.Drawing.Size(100, 20)
        Label9.TabIndex = 318
        Label9.Text = "Numero"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Location = New System.Drawing.Point(206, 48)
        Label6.Name = "Label5"
        Label6.Size = New System.Drawing.Size(188, 20)
        Label6.TabIndex = 317
        Label6.Text = "Doc. giustificativo"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(206, 77)
        Label5.Name = "Label6"
        Label5.Size = New System.Drawing.Size(100, 20)
        Label5.TabIndex = 316
        Label5.Text = "Data"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(12, 48)
        Label4.Name = "Label1"
        Label4.Size = New System.Drawing.Size(188, 20)
        Label4.TabIndex = 315
        Label4.Text = "Operazione"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(12, 75)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(100, 20)
        Label3.TabIndex = 314
        Label3.Text = "Data"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(643, 235)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 20)
        Label2.TabIndex = 344
        Label2.Text = "Numero"
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Location = New System.Drawing.Point(643, 182)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(188, 20)
        Label7.TabIndex = 343
        Label7.Text = "Doc. giustificativo T5"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Location = New System.Drawing.Point(643, 211)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(100, 20)
        Label8.TabIndex = 342
        Label8.Text = "Data"
        '
        'Label49
        '
        Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label49.Location = New System.Drawing.Point(643, 337)
        Label49.Name = "Label50"
        Label49.Size = New System.Drawing.Size(129, 20)
        Label49.TabIndex = 347
        Label49.Text = "Stampante"
        '
        'lbl_q_lotto
        '
        Me.lbl_q_lotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_q_lotto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_q_lotto.Location = New System.Drawing.Point(356, 154)
        Me.lbl_q_lotto.Name = "lbl_q_lotto"
        Me.lbl_q_lotto.Size = New System.Drawing.Size(85, 20)
        Me.lbl_q_lotto.TabIndex = 334
        Me.lbl_q_lotto.Text = "Lotto"
        Me.lbl_q_lotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'biologico
        '
        Me.biologico.AutoSize = True
        Me.biologico.Location = New System.Drawing.Point(464, 182)
        Me.biologico.Name = "biologico"
        Me.biologico.Size = New System.Drawing.Size(69, 17)
        Me.biologico.TabIndex = 333
        Me.biologico.Text = "Biologico"
        Me.biologico.UseVisualStyleBackColor = True
        '
        'estrattoafreddo
        '
        Me.estrattoafreddo.AutoSize = True
        Me.estrattoafreddo.Location = New System.Drawing.Point(464, 159)
        Me.estrattoafreddo.Name = "estrattoafreddo"
        Me.estrattoafreddo.Size = New System.Drawing.Size(104, 17)
        Me.estrattoafreddo.TabIndex = 332
        Me.estrattoafreddo.Text = "Estratto a freddo"
        Me.estrattoafreddo.UseVisualStyleBackColor = True
        '
        'lotto
        '
        Me.lotto.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.lotto.Location = New System.Drawing.Point(356, 182)
        Me.lotto.Name = "lotto"
        Me.lotto.Size = New System.Drawing.Size(89, 20)
        Me.lotto.TabIndex = 313
        Me.lotto.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'Confezionatocarico
        '
        Me.Confezionatocarico.Location = New System.Drawing.Point(240, 182)
        Me.Confezionatocarico.Name = "Confezionatocarico"
        Me.Confezionatocarico.Size = New System.Drawing.Size(63, 20)
        Me.Confezionatocarico.TabIndex = 311
        Me.Confezionatocarico.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'Olioscarico
        '
        Me.Olioscarico.Location = New System.Drawing.Point(107, 177)
        Me.Olioscarico.Name = "Olioscarico"
        Me.Olioscarico.Size = New System.Drawing.Size(60, 20)
        Me.Olioscarico.TabIndex = 309
        Me.Olioscarico.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'RecipienteDiStoccaggio
        '
        Me.RecipienteDiStoccaggio.Location = New System.Drawing.Point(12, 179)
        Me.RecipienteDiStoccaggio.Name = "RecipienteDiStoccaggio"
        Me.RecipienteDiStoccaggio.Size = New System.Drawing.Size(89, 20)
        Me.RecipienteDiStoccaggio.TabIndex = 308
        Me.RecipienteDiStoccaggio.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'd_categoria
        '
        Me.d_categoria.AllowDrop = True
        Me.d_categoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_categoria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_categoria.Location = New System.Drawing.Point(554, 105)
        Me.d_categoria.Name = "d_categoria"
        Me.d_categoria.Size = New System.Drawing.Size(225, 20)
        Me.d_categoria.TabIndex = 324
        Me.d_categoria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Categoria
        '
        Me.Categoria.Location = New System.Drawing.Point(509, 105)
        Me.Categoria.Name = "Categoria"
        Me.Categoria.Size = New System.Drawing.Size(39, 20)
        Me.Categoria.TabIndex = 307
        Me.Categoria.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'd_origineolive
        '
        Me.d_origineolive.AllowDrop = True
        Me.d_origineolive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.d_origineolive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d_origineolive.Location = New System.Drawing.Point(554, 79)
        Me.d_origineolive.Name = "d_origineolive"
        Me.d_origineolive.Size = New System.Drawing.Size(225, 20)
        Me.d_origineolive.TabIndex = 322
        Me.d_origineolive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Origineolive
        '
        Me.Origineolive.Location = New System.Drawing.Point(509, 79)
        Me.Origineolive.Name = "Origineolive"
        Me.Origineolive.Size = New System.Drawing.Size(39, 20)
        Me.Origineolive.TabIndex = 306
        Me.Origineolive.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'fornitoredestinatario
        '
        Me.fornitoredestinatario.AllowDrop = True
        Me.fornitoredestinatario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fornitoredestinatario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fornitoredestinatario.Location = New System.Drawing.Point(630, 48)
        Me.fornitoredestinatario.Name = "fornitoredestinatario"
        Me.fornitoredestinatario.Size = New System.Drawing.Size(255, 20)
        Me.fornitoredestinatario.TabIndex = 320
        Me.fornitoredestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'idproduttore
        '
        Me.idproduttore.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.idproduttore.Location = New System.Drawing.Point(563, 48)
        Me.idproduttore.Name = "idproduttore"
        Me.idproduttore.Size = New System.Drawing.Size(61, 20)
        Me.idproduttore.TabIndex = 305
        Me.idproduttore.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'GiustificativoNumero
        '
        Me.GiustificativoNumero.Location = New System.Drawing.Point(312, 103)
        Me.GiustificativoNumero.Name = "GiustificativoNumero"
        Me.GiustificativoNumero.Size = New System.Drawing.Size(82, 20)
        Me.GiustificativoNumero.TabIndex = 304
        Me.GiustificativoNumero.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'Giustificativodata
        '
        Me.Giustificativodata.Location = New System.Drawing.Point(312, 77)
        Me.Giustificativodata.Name = "Giustificativodata"
        Me.Giustificativodata.Size = New System.Drawing.Size(82, 20)
        Me.Giustificativodata.TabIndex = 303
        Me.Giustificativodata.Tipo = Oleificio.TestoG.TipoControllo.data
        '
        'OperazioneData
        '
        Me.OperazioneData.Location = New System.Drawing.Point(118, 77)
        Me.OperazioneData.Name = "OperazioneData"
        Me.OperazioneData.Size = New System.Drawing.Size(82, 20)
        Me.OperazioneData.TabIndex = 302
        Me.OperazioneData.Tipo = Oleificio.TestoG.TipoControllo.data
        '
        'chk_t5
        '
        Me.chk_t5.AutoSize = True
        Me.chk_t5.Location = New System.Drawing.Point(12, 12)
        Me.chk_t5.Name = "chk_t5"
        Me.chk_t5.Size = New System.Drawing.Size(362, 17)
        Me.chk_t5.TabIndex = 335
        Me.chk_t5.Text = "Operazione di confezionamento con T5 (Presa in carico olio conto terzi)"
        Me.chk_t5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 223)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 62)
        Me.Button1.TabIndex = 336
        Me.Button1.Tag = "TL"
        Me.Button1.Text = "Crea operazioni in registro olio  (T5/TL/T9) con etichettatura"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_chiudi.Location = New System.Drawing.Point(12, 292)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(116, 62)
        Me.btn_chiudi.TabIndex = 337
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(643, 263)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 62)
        Me.Button2.TabIndex = 338
        Me.Button2.Text = "Stampa bolla produttore"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(258, 223)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 62)
        Me.Button3.TabIndex = 339
        Me.Button3.Text = "Stampa fattura confezionamento"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'giustificativonumero1
        '
        Me.giustificativonumero1.Location = New System.Drawing.Point(749, 237)
        Me.giustificativonumero1.Name = "giustificativonumero1"
        Me.giustificativonumero1.Size = New System.Drawing.Size(82, 20)
        Me.giustificativonumero1.TabIndex = 341
        Me.giustificativonumero1.Tipo = Oleificio.TestoG.TipoControllo.testo
        '
        'giustificativodata1
        '
        Me.giustificativodata1.Location = New System.Drawing.Point(749, 211)
        Me.giustificativodata1.Name = "giustificativodata1"
        Me.giustificativodata1.Size = New System.Drawing.Size(82, 20)
        Me.giustificativodata1.TabIndex = 340
        Me.giustificativodata1.Tipo = Oleificio.TestoG.TipoControllo.data
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(134, 223)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(116, 62)
        Me.Button4.TabIndex = 345
        Me.Button4.Tag = "TL1"
        Me.Button4.Text = "Crea operazioni in registro olio  (T5/TL1/T9) senza etichettatura"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmbstampanti
        '
        Me.cmbstampanti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstampanti.FormattingEnabled = True
        Me.cmbstampanti.Location = New System.Drawing.Point(643, 355)
        Me.cmbstampanti.Name = "cmbstampanti"
        Me.cmbstampanti.Size = New System.Drawing.Size(336, 21)
        Me.cmbstampanti.TabIndex = 346
        '
        'FrmConfezionamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_chiudi
        Me.ClientSize = New System.Drawing.Size(1054, 400)
        Me.Controls.Add(Label49)
        Me.Controls.Add(Me.cmbstampanti)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.giustificativonumero1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.giustificativodata1)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chk_t5)
        Me.Controls.Add(Me.lbl_q_lotto)
        Me.Controls.Add(Me.biologico)
        Me.Controls.Add(Me.estrattoafreddo)
        Me.Controls.Add(Me.lotto)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Me.Confezionatocarico)
        Me.Controls.Add(Label19)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Me.Olioscarico)
        Me.Controls.Add(Label11)
        Me.Controls.Add(Me.RecipienteDiStoccaggio)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Me.d_categoria)
        Me.Controls.Add(Me.Categoria)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Me.d_origineolive)
        Me.Controls.Add(Me.Origineolive)
        Me.Controls.Add(Label15)
        Me.Controls.Add(Me.fornitoredestinatario)
        Me.Controls.Add(Me.idproduttore)
        Me.Controls.Add(Label22)
        Me.Controls.Add(Me.GiustificativoNumero)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.Giustificativodata)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.OperazioneData)
        Me.Controls.Add(Label3)
        Me.Name = "FrmConfezionamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confezionamento conto terzi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_q_lotto As System.Windows.Forms.Label
    Friend WithEvents biologico As System.Windows.Forms.CheckBox
    Friend WithEvents estrattoafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents lotto As Oleificio.TestoG
    Friend WithEvents Confezionatocarico As Oleificio.TestoG
    Friend WithEvents Olioscarico As Oleificio.TestoG
    Friend WithEvents RecipienteDiStoccaggio As Oleificio.TestoG
    Friend WithEvents d_categoria As System.Windows.Forms.Label
    Friend WithEvents Categoria As Oleificio.TestoG
    Friend WithEvents d_origineolive As System.Windows.Forms.Label
    Friend WithEvents Origineolive As Oleificio.TestoG
    Friend WithEvents fornitoredestinatario As System.Windows.Forms.Label
    Friend WithEvents idproduttore As Oleificio.TestoG
    Friend WithEvents GiustificativoNumero As Oleificio.TestoG
    Friend WithEvents Giustificativodata As Oleificio.TestoG
    Friend WithEvents OperazioneData As Oleificio.TestoG
    Friend WithEvents chk_t5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents giustificativonumero1 As Oleificio.TestoG
    Friend WithEvents giustificativodata1 As Oleificio.TestoG
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmbstampanti As System.Windows.Forms.ComboBox
End Class
