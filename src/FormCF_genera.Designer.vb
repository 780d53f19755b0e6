<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCF_genera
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
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtDataNascita = New System.Windows.Forms.TextBox()
        Me.comune = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtCognome
        '
        Me.txtCognome.Location = New System.Drawing.Point(12, 12)
        Me.txtCognome.Name = "txtCognome"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(12, 40)
        Me.txtNome.Name = "txtNome"
        '
        'txtDataNascita
        '
        Me.txtDataNascita.Location = New System.Drawing.Point(12, 68)
        Me.txtDataNascita.Name = "txtDataNascita"
        '
        'comune
        '
        Me.comune.Location = New System.Drawing.Point(12, 96)
        Me.comune.Name = "comune"
        '
        'FormCF_genera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 200)
        Me.Controls.Add(Me.txtCognome)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDataNascita)
        Me.Controls.Add(Me.comune)
        Me.Name = "FormCF_genera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calcolo codice fiscale"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCognome As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents txtDataNascita As System.Windows.Forms.TextBox
    Friend WithEvents comune As System.Windows.Forms.TextBox
End Class
