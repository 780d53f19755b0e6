<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistroOlioExport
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_crea = New System.Windows.Forms.ToolStripButton()
        Me.btn_chiudi = New System.Windows.Forms.ToolStripButton()
        Me.lbl_info = New System.Windows.Forms.Label()
        Me.griglia = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_crea, Me.btn_chiudi})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(760, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btn_crea
        '
        Me.btn_crea.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btn_crea.Name = "btn_crea"
        Me.btn_crea.Text = "Crea file export SIAN"
        '
        'btn_chiudi
        '
        Me.btn_chiudi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Text = "Chiudi"
        '
        'lbl_info
        '
        Me.lbl_info.Location = New System.Drawing.Point(6, 30)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(748, 36)
        Me.lbl_info.TabIndex = 1
        '
        'griglia
        '
        Me.griglia.AllowUserToAddRows = False
        Me.griglia.AllowUserToDeleteRows = False
        Me.griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.griglia.Location = New System.Drawing.Point(0, 70)
        Me.griglia.Name = "griglia"
        Me.griglia.RowHeadersVisible = False
        Me.griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griglia.Size = New System.Drawing.Size(760, 330)
        Me.griglia.TabIndex = 2
        '
        'frmRegistroOlioExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 400)
        Me.Controls.Add(Me.griglia)
        Me.Controls.Add(Me.lbl_info)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmRegistroOlioExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export registro olio SIAN"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_crea As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_chiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_info As System.Windows.Forms.Label
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
End Class
