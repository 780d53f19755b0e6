<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoStorico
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
        Me.codicearticolo = New Oleificio.TestoG()
        Me.dalladata = New Oleificio.TestoG()
        Me.alladata = New Oleificio.TestoG()
        Me.articolo_d = New System.Windows.Forms.Label()
        Me.ok = New System.Windows.Forms.Button()
        Me.btn_stampa = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(6, 10)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 20)
        Label1.Text = "Articolo (F2)"
        '
        'codicearticolo
        '
        Me.codicearticolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codicearticolo.Location = New System.Drawing.Point(112, 10)
        Me.codicearticolo.Name = "codicearticolo"
        Me.codicearticolo.Size = New System.Drawing.Size(100, 20)
        Me.codicearticolo.TabIndex = 0
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(6, 35)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(100, 20)
        Label2.Text = "Dalla data"
        '
        'dalladata
        '
        Me.dalladata.Location = New System.Drawing.Point(112, 35)
        Me.dalladata.Name = "dalladata"
        Me.dalladata.Size = New System.Drawing.Size(100, 20)
        Me.dalladata.TabIndex = 1
        Me.dalladata.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Location = New System.Drawing.Point(6, 60)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(100, 20)
        Label3.Text = "Alla data"
        '
        'alladata
        '
        Me.alladata.Location = New System.Drawing.Point(112, 60)
        Me.alladata.Name = "alladata"
        Me.alladata.Size = New System.Drawing.Size(100, 20)
        Me.alladata.TabIndex = 2
        Me.alladata.Tipo = Oleificio.TestoG.TipoCampo.Data
        '
        'articolo_d
        '
        Me.articolo_d.Location = New System.Drawing.Point(218, 12)
        Me.articolo_d.Name = "articolo_d"
        Me.articolo_d.Size = New System.Drawing.Size(300, 18)
        '
        'ok
        '
        Me.ok.Location = New System.Drawing.Point(540, 10)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(100, 36)
        Me.ok.TabIndex = 3
        Me.ok.Text = "Aggiorna"
        Me.ok.UseVisualStyleBackColor = True
        '
        'btn_stampa
        '
        Me.btn_stampa.Location = New System.Drawing.Point(650, 10)
        Me.btn_stampa.Name = "btn_stampa"
        Me.btn_stampa.Size = New System.Drawing.Size(100, 36)
        Me.btn_stampa.TabIndex = 4
        Me.btn_stampa.Text = "Stampa"
        Me.btn_stampa.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(760, 10)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(100, 36)
        Me.btn_chiudi.TabIndex = 5
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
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
        Me.griglia.Location = New System.Drawing.Point(6, 95)
        Me.griglia.Name = "griglia"
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(860, 445)
        Me.griglia.TabIndex = 6
        '
        'frmMagazzinoStorico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(872, 546)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.btn_stampa)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.articolo_d)
        Me.Controls.Add(Me.codicearticolo)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.dalladata)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.alladata)
        Me.Controls.Add(Label3)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmMagazzinoStorico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Storico movimenti"
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents codicearticolo As Oleificio.TestoG
    Friend WithEvents dalladata As Oleificio.TestoG
    Friend WithEvents alladata As Oleificio.TestoG
    Friend WithEvents articolo_d As System.Windows.Forms.Label
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents btn_stampa As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
End Class
