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
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtDataNascita = New System.Windows.Forms.TextBox()
        Me.comune = New System.Windows.Forms.TextBox()
        Me.rbMaschio = New System.Windows.Forms.RadioButton()
        Me.rbFemmina = New System.Windows.Forms.RadioButton()
        Me.btnCalcola = New System.Windows.Forms.Button()
        Me.txtCodiceFiscale = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1..Label5
        '
        Label1.Location = New System.Drawing.Point(12, 15)
        Label1.Size = New System.Drawing.Size(120, 20)
        Label1.Text = "Cognome"
        Label2.Location = New System.Drawing.Point(12, 43)
        Label2.Size = New System.Drawing.Size(120, 20)
        Label2.Text = "Nome"
        Label3.Location = New System.Drawing.Point(12, 71)
        Label3.Size = New System.Drawing.Size(120, 20)
        Label3.Text = "Data di nascita"
        Label4.Location = New System.Drawing.Point(12, 99)
        Label4.Size = New System.Drawing.Size(120, 20)
        Label4.Text = "Comune di nascita"
        Label5.Location = New System.Drawing.Point(12, 127)
        Label5.Size = New System.Drawing.Size(120, 20)
        Label5.Text = "Sesso"
        '
        'txtCognome
        '
        Me.txtCognome.Location = New System.Drawing.Point(138, 12)
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Size = New System.Drawing.Size(300, 20)
        Me.txtCognome.TabIndex = 0
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(138, 40)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(300, 20)
        Me.txtNome.TabIndex = 1
        '
        'txtDataNascita
        '
        Me.txtDataNascita.Location = New System.Drawing.Point(138, 68)
        Me.txtDataNascita.Name = "txtDataNascita"
        Me.txtDataNascita.Size = New System.Drawing.Size(100, 20)
        Me.txtDataNascita.TabIndex = 2
        '
        'comune
        '
        Me.comune.Location = New System.Drawing.Point(138, 96)
        Me.comune.Name = "comune"
        Me.comune.Size = New System.Drawing.Size(300, 20)
        Me.comune.TabIndex = 3
        '
        'rbMaschio
        '
        Me.rbMaschio.Checked = True
        Me.rbMaschio.Location = New System.Drawing.Point(138, 124)
        Me.rbMaschio.Name = "rbMaschio"
        Me.rbMaschio.Size = New System.Drawing.Size(90, 20)
        Me.rbMaschio.TabIndex = 4
        Me.rbMaschio.TabStop = True
        Me.rbMaschio.Text = "Maschio"
        '
        'rbFemmina
        '
        Me.rbFemmina.Location = New System.Drawing.Point(238, 124)
        Me.rbFemmina.Name = "rbFemmina"
        Me.rbFemmina.Size = New System.Drawing.Size(90, 20)
        Me.rbFemmina.TabIndex = 5
        Me.rbFemmina.Text = "Femmina"
        '
        'btnCalcola
        '
        Me.btnCalcola.Location = New System.Drawing.Point(12, 158)
        Me.btnCalcola.Name = "btnCalcola"
        Me.btnCalcola.Size = New System.Drawing.Size(120, 28)
        Me.btnCalcola.TabIndex = 6
        Me.btnCalcola.Text = "Calcola"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(138, 160)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.ReadOnly = True
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(300, 26)
        Me.txtCodiceFiscale.TabIndex = 7
        '
        'FormCF_genera
        '
        Me.AcceptButton = Me.btnCalcola
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 200)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtCognome)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDataNascita)
        Me.Controls.Add(Me.comune)
        Me.Controls.Add(Me.rbMaschio)
        Me.Controls.Add(Me.rbFemmina)
        Me.Controls.Add(Me.btnCalcola)
        Me.Controls.Add(Me.txtCodiceFiscale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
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
    Friend WithEvents rbMaschio As System.Windows.Forms.RadioButton
    Friend WithEvents rbFemmina As System.Windows.Forms.RadioButton
    Friend WithEvents btnCalcola As System.Windows.Forms.Button
    Friend WithEvents txtCodiceFiscale As System.Windows.Forms.TextBox
End Class
