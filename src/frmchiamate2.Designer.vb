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
        Me.id = New System.Windows.Forms.TextBox()
        Me.dataappuntamento = New System.Windows.Forms.TextBox()
        Me.orainizio = New System.Windows.Forms.TextBox()
        Me.orafine = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'id
        '
        Me.id.Location = New System.Drawing.Point(12, 12)
        Me.id.Name = "id"
        '
        'dataappuntamento
        '
        Me.dataappuntamento.Location = New System.Drawing.Point(12, 40)
        Me.dataappuntamento.Name = "dataappuntamento"
        '
        'orainizio
        '
        Me.orainizio.Location = New System.Drawing.Point(12, 68)
        Me.orainizio.Name = "orainizio"
        '
        'orafine
        '
        Me.orafine.Location = New System.Drawing.Point(12, 96)
        Me.orafine.Name = "orafine"
        '
        'frmchiamate2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 200)
        Me.Controls.Add(Me.id)
        Me.Controls.Add(Me.dataappuntamento)
        Me.Controls.Add(Me.orainizio)
        Me.Controls.Add(Me.orafine)
        Me.Name = "frmchiamate2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appuntamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents id As System.Windows.Forms.TextBox
    Friend WithEvents dataappuntamento As System.Windows.Forms.TextBox
    Friend WithEvents orainizio As System.Windows.Forms.TextBox
    Friend WithEvents orafine As System.Windows.Forms.TextBox
End Class
