<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmparametriModuli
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
        Me.Intestazione = New System.Windows.Forms.Label()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.codice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.x = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.carattere = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.testo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.altro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_salva = New System.Windows.Forms.Button()
        Me.btn_chiudi = New System.Windows.Forms.Button()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Intestazione
        '
        Me.Intestazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Intestazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Intestazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Intestazione.Location = New System.Drawing.Point(122, 12)
        Me.Intestazione.Name = "Intestazione"
        Me.Intestazione.Size = New System.Drawing.Size(584, 77)
        '
        'Griglia
        '
        Me.Griglia.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Griglia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codice, Me.x, Me.y, Me.carattere, Me.testo, Me.altro})
        Me.Griglia.Location = New System.Drawing.Point(6, 95)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.Size = New System.Drawing.Size(700, 400)
        Me.Griglia.TabIndex = 0
        '
        'colonne
        '
        Dim colonne() As System.Windows.Forms.DataGridViewTextBoxColumn = {Me.codice, Me.x, Me.y, Me.carattere, Me.testo, Me.altro}
        Dim nomi() As String = {"codice", "x", "y", "carattere", "testo", "altro"}
        Dim titoli() As String = {"Codice", "X mm", "Y mm", "Carattere", "Testo", "Altri campi"}
        Dim larghezze() As Integer = {60, 60, 60, 70, 250, 150}
        For i As Integer = 0 To colonne.Length - 1
            colonne(i).HeaderText = titoli(i)
            colonne(i).Name = nomi(i)
            colonne(i).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            colonne(i).Width = larghezze(i)
        Next
        '
        'btn_salva
        '
        Me.btn_salva.Location = New System.Drawing.Point(6, 12)
        Me.btn_salva.Name = "btn_salva"
        Me.btn_salva.Size = New System.Drawing.Size(110, 36)
        Me.btn_salva.TabIndex = 1
        Me.btn_salva.Text = "Salva"
        Me.btn_salva.UseVisualStyleBackColor = True
        '
        'btn_chiudi
        '
        Me.btn_chiudi.Location = New System.Drawing.Point(6, 53)
        Me.btn_chiudi.Name = "btn_chiudi"
        Me.btn_chiudi.Size = New System.Drawing.Size(110, 36)
        Me.btn_chiudi.TabIndex = 2
        Me.btn_chiudi.Text = "Chiudi"
        Me.btn_chiudi.UseVisualStyleBackColor = True
        '
        'frmparametriModuli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(712, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Intestazione, Me.Griglia, Me.btn_salva, Me.btn_chiudi})
        Me.KeyPreview = True
        Me.Name = "frmparametriModuli"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modello fattura"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Intestazione As System.Windows.Forms.Label
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents codice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents carattere As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents testo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents altro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_salva As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
End Class
