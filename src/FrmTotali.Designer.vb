<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtotali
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Label5 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Me.alladata = New Oleificio.TestoG()
        Me.dalladata = New Oleificio.TestoG()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.Btn_stampa = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chk_registroolio = New System.Windows.Forms.CheckBox()
        Label5 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(12, 24)
        Label5.Name = "LblPassword"
        Label5.Size = New System.Drawing.Size(122, 20)
        Label5.TabIndex = 31
        Label5.Text = "Dalla data"
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Location = New System.Drawing.Point(12, 50)
        Label9.Name = "Label1"
        Label9.Size = New System.Drawing.Size(122, 20)
        Label9.TabIndex = 30
        Label9.Text = "Alla data"
        '
        'alladata
        '
        Me.alladata.Location = New System.Drawing.Point(140, 50)
        Me.alladata.Name = "alladata"
        Me.alladata.Size = New System.Drawing.Size(100, 20)
        Me.alladata.TabIndex = 29
        Me.alladata.Tipo = 1
        '
        'dalladata
        '
        Me.dalladata.Location = New System.Drawing.Point(140, 24)
        Me.dalladata.Name = "dalladata"
        Me.dalladata.Size = New System.Drawing.Size(100, 20)
        Me.dalladata.TabIndex = 28
        Me.dalladata.Tipo = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(269, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 46)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "Esegui"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.AllowUserToOrderColumns = True
        Me.griglia.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        Me.griglia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(12, 85)
        Me.griglia.Name = "griglia"
        Me.griglia.RowHeadersVisible = False
        Me.griglia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(748, 381)
        Me.griglia.TabIndex = 46
        '
        'btn_chiudi
        '
        Me.btn_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_chiudi.Location = New System.Drawing.Point(642, 24)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(102, 46)
        Me.btn_chiudi.TabIndex = 47
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Btn_stampa
        '
        Me.Btn_stampa.Location = New System.Drawing.Point(486, 24)
        Me.Btn_stampa.Name = "Btn_stampa"
        Me.Btn_stampa.Size = New System.Drawing.Size(102, 46)
        Me.Btn_stampa.TabIndex = 48
        Me.Btn_stampa.Text = "Stampa"
        Me.Btn_stampa.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(378, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 46)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "Esegui 2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'chk_registroolio
        '
        Me.chk_registroolio.AutoSize = True
        Me.chk_registroolio.Location = New System.Drawing.Point(378, 1)
        Me.chk_registroolio.Name = "chk_registroolio"
        Me.chk_registroolio.Size = New System.Drawing.Size(96, 17)
        Me.chk_registroolio.TabIndex = 50
        Me.chk_registroolio.Text = "Da registro olio"
        Me.chk_registroolio.UseVisualStyleBackColor = True
        '
        'frmtotali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.btn_chiudi
        Me.ClientSize = New System.Drawing.Size(763, 469)
        Me.Controls.Add(Me.chk_registroolio)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_stampa)
        Me.Controls.Add(Me.btn_chiudi)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.alladata)
        Me.Controls.Add(Me.dalladata)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label9)
        Me.Name = "frmtotali"
        Me.ShowInTaskbar = False
        Me.Text = "Totali di periodo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents alladata As Oleificio.TestoG
    Friend WithEvents dalladata As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Btn_stampa As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chk_registroolio As System.Windows.Forms.CheckBox
End Class
