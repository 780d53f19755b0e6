<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAvanzate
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txtTabella = New Oleificio.TestoG()
        Me.stringa = New Oleificio.TestoG()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tabellaimport = New Oleificio.TestoG()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Location = New System.Drawing.Point(14, 12)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(89, 20)
        Label1.TabIndex = 39
        Label1.Text = "Esecuzione"
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Location = New System.Drawing.Point(14, 40)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(89, 20)
        Label2.TabIndex = 42
        Label2.Text = "Tabella"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(246, 38)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(188, 355)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(549, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Esegui"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(463, 41)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(188, 355)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 43
        '
        'txtTabella
        '
        Me.txtTabella.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTabella.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTabella.BackColor = System.Drawing.Color.White
        Me.txtTabella.Location = New System.Drawing.Point(109, 38)
        Me.txtTabella.Name = "txtTabella"
        Me.txtTabella.Size = New System.Drawing.Size(131, 20)
        Me.txtTabella.TabIndex = 41
        Me.txtTabella.Tipo = Oleificio.TestoG.TipoDato.alfanumerico
        '
        'stringa
        '
        Me.stringa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.stringa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.stringa.BackColor = System.Drawing.Color.White
        Me.stringa.Location = New System.Drawing.Point(109, 12)
        Me.stringa.Name = "stringa"
        Me.stringa.Size = New System.Drawing.Size(409, 20)
        Me.stringa.TabIndex = 38
        Me.stringa.Tipo = Oleificio.TestoG.TipoDato.alfanumerico
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Location = New System.Drawing.Point(14, 226)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(89, 20)
        Label4.TabIndex = 53
        Label4.Text = "Tabella"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 249)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 36)
        Me.Button4.TabIndex = 52
        Me.Button4.Text = "Import table"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(14, 172)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(128, 36)
        Me.Button3.TabIndex = 51
        Me.Button3.Text = "Azzera tabella"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(14, 130)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(128, 36)
        Me.Button2.TabIndex = 50
        Me.Button2.Text = "Visualizza"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'tabellaimport
        '
        Me.tabellaimport.Location = New System.Drawing.Point(109, 226)
        Me.tabellaimport.Name = "tabellaimport"
        Me.tabellaimport.Size = New System.Drawing.Size(122, 20)
        Me.tabellaimport.TabIndex = 54
        Me.tabellaimport.Tipo = Oleificio.TestoG.TipoDato.alfanumerico
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmAvanzate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 452)
        Me.Controls.Add(Me.tabellaimport)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtTabella)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.stringa)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "FrmAvanzate"
        Me.ShowInTaskbar = False
        Me.Text = "Avanzate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents stringa As TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtTabella As TestoG
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tabellaimport As TestoG
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
