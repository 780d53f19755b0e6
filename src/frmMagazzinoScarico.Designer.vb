<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoScarico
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
        Me.idanagrafica = New System.Windows.Forms.TextBox()
        Me.tipodocumento = New System.Windows.Forms.TextBox()
        Me.numerodoc = New System.Windows.Forms.TextBox()
        Me.datadoc = New System.Windows.Forms.TextBox()
        Me.tot_kg = New System.Windows.Forms.TextBox()
        Me.tot_lt = New System.Windows.Forms.TextBox()
        Me.ScontoL = New System.Windows.Forms.TextBox()
        Me.Contanti = New System.Windows.Forms.TextBox()
        Me.Totaleeuro = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'idanagrafica
        '
        Me.idanagrafica.Location = New System.Drawing.Point(12, 12)
        Me.idanagrafica.Name = "idanagrafica"
        '
        'tipodocumento
        '
        Me.tipodocumento.Location = New System.Drawing.Point(12, 40)
        Me.tipodocumento.Name = "tipodocumento"
        '
        'numerodoc
        '
        Me.numerodoc.Location = New System.Drawing.Point(12, 68)
        Me.numerodoc.Name = "numerodoc"
        '
        'datadoc
        '
        Me.datadoc.Location = New System.Drawing.Point(12, 96)
        Me.datadoc.Name = "datadoc"
        '
        'tot_kg
        '
        Me.tot_kg.Location = New System.Drawing.Point(12, 124)
        Me.tot_kg.Name = "tot_kg"
        '
        'tot_lt
        '
        Me.tot_lt.Location = New System.Drawing.Point(12, 152)
        Me.tot_lt.Name = "tot_lt"
        '
        'ScontoL
        '
        Me.ScontoL.Location = New System.Drawing.Point(12, 180)
        Me.ScontoL.Name = "ScontoL"
        '
        'Contanti
        '
        Me.Contanti.Location = New System.Drawing.Point(12, 208)
        Me.Contanti.Name = "Contanti"
        '
        'Totaleeuro
        '
        Me.Totaleeuro.Location = New System.Drawing.Point(12, 236)
        Me.Totaleeuro.Name = "Totaleeuro"
        '
        'frmMagazzinoScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 284)
        Me.Controls.Add(Me.idanagrafica)
        Me.Controls.Add(Me.tipodocumento)
        Me.Controls.Add(Me.numerodoc)
        Me.Controls.Add(Me.datadoc)
        Me.Controls.Add(Me.tot_kg)
        Me.Controls.Add(Me.tot_lt)
        Me.Controls.Add(Me.ScontoL)
        Me.Controls.Add(Me.Contanti)
        Me.Controls.Add(Me.Totaleeuro)
        Me.Name = "frmMagazzinoScarico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scarico"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents idanagrafica As System.Windows.Forms.TextBox
    Friend WithEvents tipodocumento As System.Windows.Forms.TextBox
    Friend WithEvents numerodoc As System.Windows.Forms.TextBox
    Friend WithEvents datadoc As System.Windows.Forms.TextBox
    Friend WithEvents tot_kg As System.Windows.Forms.TextBox
    Friend WithEvents tot_lt As System.Windows.Forms.TextBox
    Friend WithEvents ScontoL As System.Windows.Forms.TextBox
    Friend WithEvents Contanti As System.Windows.Forms.TextBox
    Friend WithEvents Totaleeuro As System.Windows.Forms.TextBox
End Class
