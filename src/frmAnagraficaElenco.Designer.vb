<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnagraficaElenco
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
        Me.città = New System.Windows.Forms.TextBox
        Me.conmolitura = New System.Windows.Forms.CheckBox
        Me.btn_ok = New System.Windows.Forms.Button
        Me.btn_annulla = New System.Windows.Forms.Button
        Me.chk_duefasi = New System.Windows.Forms.CheckBox
        Me.chk_trefasi = New System.Windows.Forms.CheckBox
        Me.nonsoci = New System.Windows.Forms.CheckBox
        Me.soci = New System.Windows.Forms.CheckBox
        Dim Label5 As System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Location = New System.Drawing.Point(12, 9)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(152, 20)
        Label5.TabIndex = 115
        Label5.Text = "Città"
        '
        'città
        '
        Me.città.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.città.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.città.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.città.Location = New System.Drawing.Point(170, 9)
        Me.città.Name = "città"
        Me.città.Size = New System.Drawing.Size(306, 20)
        Me.città.TabIndex = 114
        '
        'conmolitura
        '
        Me.conmolitura.AutoSize = True
        Me.conmolitura.Checked = True
        Me.conmolitura.CheckState = System.Windows.Forms.CheckState.Checked
        Me.conmolitura.Location = New System.Drawing.Point(170, 44)
        Me.conmolitura.Name = "conmolitura"
        Me.conmolitura.Size = New System.Drawing.Size(204, 17)
        Me.conmolitura.TabIndex = 116
        Me.conmolitura.Text = "Con molitura nella campagna corrente"
        Me.conmolitura.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(141, 132)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(104, 39)
        Me.btn_ok.TabIndex = 117
        Me.btn_ok.Text = "Ok"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_annulla
        '
        Me.btn_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_annulla.Location = New System.Drawing.Point(290, 132)
        Me.btn_annulla.Name = "btn_annulla"
        Me.btn_annulla.Size = New System.Drawing.Size(104, 39)
        Me.btn_annulla.TabIndex = 118
        Me.btn_annulla.Text = "Annulla"
        Me.btn_annulla.UseVisualStyleBackColor = True
        '
        'chk_duefasi
        '
        Me.chk_duefasi.AutoSize = True
        Me.chk_duefasi.Checked = True
        Me.chk_duefasi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_duefasi.Location = New System.Drawing.Point(170, 68)
        Me.chk_duefasi.Name = "chk_duefasi"
        Me.chk_duefasi.Size = New System.Drawing.Size(51, 17)
        Me.chk_duefasi.TabIndex = 119
        Me.chk_duefasi.Text = "2 fasi"
        Me.chk_duefasi.UseVisualStyleBackColor = True
        '
        'chk_trefasi
        '
        Me.chk_trefasi.AutoSize = True
        Me.chk_trefasi.Checked = True
        Me.chk_trefasi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_trefasi.Location = New System.Drawing.Point(253, 68)
        Me.chk_trefasi.Name = "chk_trefasi"
        Me.chk_trefasi.Size = New System.Drawing.Size(71, 17)
        Me.chk_trefasi.TabIndex = 120
        Me.chk_trefasi.Text = "2.5/3 fasi"
        Me.chk_trefasi.UseVisualStyleBackColor = True
        '
        'nonsoci
        '
        Me.nonsoci.AutoSize = True
        Me.nonsoci.Checked = True
        Me.nonsoci.CheckState = System.Windows.Forms.CheckState.Checked
        Me.nonsoci.Location = New System.Drawing.Point(253, 91)
        Me.nonsoci.Name = "nonsoci"
        Me.nonsoci.Size = New System.Drawing.Size(68, 17)
        Me.nonsoci.TabIndex = 122
        Me.nonsoci.Text = "Non soci"
        Me.nonsoci.UseVisualStyleBackColor = True
        '
        'soci
        '
        Me.soci.AutoSize = True
        Me.soci.Checked = True
        Me.soci.CheckState = System.Windows.Forms.CheckState.Checked
        Me.soci.Location = New System.Drawing.Point(170, 91)
        Me.soci.Name = "soci"
        Me.soci.Size = New System.Drawing.Size(47, 17)
        Me.soci.TabIndex = 121
        Me.soci.Text = "Soci"
        Me.soci.UseVisualStyleBackColor = True
        '
        'frmAnagraficaElenco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_annulla
        Me.ClientSize = New System.Drawing.Size(515, 206)
        Me.Controls.Add(Me.nonsoci)
        Me.Controls.Add(Me.soci)
        Me.Controls.Add(Me.chk_trefasi)
        Me.Controls.Add(Me.chk_duefasi)
        Me.Controls.Add(Me.btn_annulla)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.conmolitura)
        Me.Controls.Add(Me.città)
        Me.Controls.Add(Label5)
        Me.Name = "frmAnagraficaElenco"
        Me.ShowInTaskbar = False
        Me.Text = "frmAnagraficaElenco"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents città As System.Windows.Forms.TextBox
    Friend WithEvents conmolitura As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_annulla As System.Windows.Forms.Button
    Friend WithEvents chk_duefasi As System.Windows.Forms.CheckBox
    Friend WithEvents chk_trefasi As System.Windows.Forms.CheckBox
    Friend WithEvents nonsoci As System.Windows.Forms.CheckBox
    Friend WithEvents soci As System.Windows.Forms.CheckBox
End Class
