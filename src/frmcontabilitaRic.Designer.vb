<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcontabilitaRic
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
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label6 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label7 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.Dal = New Oleificio.TestoG()
        Me.Al = New Oleificio.TestoG()
        Me.Conto = New Oleificio.TestoG()
        Me.Clifor = New Oleificio.TestoG()
        Me.TotaleEntrate = New System.Windows.Forms.TextBox()
        Me.TotaleUscite = New System.Windows.Forms.TextBox()
        Me.Saldo = New System.Windows.Forms.TextBox()
        Me.btn_nuovo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etichette e campi: i filtri in alto, i totali in basso
        '
        Dim etichette() As System.Windows.Forms.Label = {Label1, Label2, Label3, Label4, Label5, Label6, Label7}
        Dim testi() As String = {"Dal", "Al", "Conto", "Sottoconto", "Totale entrate", "Totale uscite", "Saldo"}
        Dim campi() As System.Windows.Forms.TextBox = {Me.Dal, Me.Al, Me.Conto, Me.Clifor, Me.TotaleEntrate, Me.TotaleUscite, Me.Saldo}
        Dim nomi() As String = {"Dal", "Al", "Conto", "Clifor", "TotaleEntrate", "TotaleUscite", "Saldo"}
        Dim larghezze() As Integer = {93, 93, 260, 260, 93, 93, 93}
        For i As Integer = 0 To etichette.Length - 1
            Dim y As Integer = If(i < 4, 12 + i * 25, 470)
            Dim x As Integer = If(i < 4, 122, 122 + (i - 4) * 230)
            etichette(i).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            etichette(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            etichette(i).Location = New System.Drawing.Point(x, y)
            etichette(i).Name = "Etichetta" & i
            etichette(i).Size = New System.Drawing.Size(122, 20)
            etichette(i).Text = testi(i)
            campi(i).Location = New System.Drawing.Point(x + 128, y)
            campi(i).Name = nomi(i)
            campi(i).Size = New System.Drawing.Size(larghezze(i), 20)
            campi(i).TabIndex = i
            If i >= 4 Then
                etichette(i).Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
                campi(i).Anchor = etichette(i).Anchor
                campi(i).ReadOnly = True
                campi(i).TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            End If
        Next
        Me.Dal.Tipo = Oleificio.TestoG.TipoCampo.Data
        Me.Al.Tipo = Oleificio.TestoG.TipoCampo.Data
        Me.Conto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Clifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'btn_nuovo
        '
        Me.btn_nuovo.Location = New System.Drawing.Point(6, 12)
        Me.btn_nuovo.Name = "btn_nuovo"
        Me.btn_nuovo.Size = New System.Drawing.Size(110, 36)
        Me.btn_nuovo.TabIndex = 7
        Me.btn_nuovo.Text = "Nuovo movimento"
        Me.btn_nuovo.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 36)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Stampa"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 94)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 9
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.Location = New System.Drawing.Point(6, 140)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.ReadOnly = True
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(855, 320)
        Me.Griglia.TabIndex = 10
        '
        'frmcontabilitaRic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(867, 500)
        Me.Controls.AddRange(etichette)
        Me.Controls.AddRange(campi)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btn_nuovo, Me.Button1, Me.btn_chiudi, Me.Griglia})
        Me.KeyPreview = True
        Me.Name = "frmcontabilitaRic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contabilità"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dal As Oleificio.TestoG
    Friend WithEvents Al As Oleificio.TestoG
    Friend WithEvents Conto As Oleificio.TestoG
    Friend WithEvents Clifor As Oleificio.TestoG
    Friend WithEvents TotaleEntrate As System.Windows.Forms.TextBox
    Friend WithEvents TotaleUscite As System.Windows.Forms.TextBox
    Friend WithEvents Saldo As System.Windows.Forms.TextBox
    Friend WithEvents btn_nuovo As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
End Class
