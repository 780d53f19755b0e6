' Declares the controls and working fields of a Windows Forms form: four tab pages, many input
' fields of the project's TestoG type, labels and text boxes, two DataGridViews with named
' columns, radio buttons in a group box, check boxes, buttons, a combo box, and a print preview
' dialog paired with a print document. Each control is declared WithEvents, so Handles clauses on
' any part of this Partial class can attach to its events. Dispose releases the component
' container before the base form disposes itself.
Imports System.Data.OleDb
Imports Oleificio.GestioneDocumenti
Imports Oleificio.StampaWord
Imports Oleificio.Elrelin.Utility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws, so the
        ' form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched then. AndAlso also keeps a Nothing container from being
            ' dereferenced.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls directly, beyond this
    ''' class.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents idcliente As Oleificio.TestoG
    Friend WithEvents cliente_d As System.Windows.Forms.TextBox
    Friend WithEvents luogodestinazione As Oleificio.TestoG
    Friend WithEvents Nfattura As Oleificio.TestoG
    Friend WithEvents dizione As Oleificio.TestoG
    Friend WithEvents Ncopie As Oleificio.TestoG
    Friend WithEvents idpagamento As Oleificio.TestoG
    Friend WithEvents nconferma As Oleificio.TestoG
    Friend WithEvents nordine As Oleificio.TestoG
    Friend WithEvents dataordine As Oleificio.TestoG
    Friend WithEvents idfattura As Oleificio.TestoG
    Friend WithEvents agente_d As System.Windows.Forms.Label
    Friend WithEvents modpag As System.Windows.Forms.Label
    Friend WithEvents idagente As Oleificio.TestoG
    Friend WithEvents annotazioni As Oleificio.TestoG
    Friend WithEvents bancaappoggio As Oleificio.TestoG
    Friend WithEvents datafattura As Oleificio.TestoG
    Friend WithEvents causale_d As System.Windows.Forms.Label
    Friend WithEvents idcausale As Oleificio.TestoG
    Friend WithEvents btn_stampa As System.Windows.Forms.Button
    Friend WithEvents btn_salvanonstampa As System.Windows.Forms.Button
    Friend WithEvents btn_chiudi As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents trasporto As Oleificio.TestoG
    Friend WithEvents totalesconto As Oleificio.TestoG
    Friend WithEvents Sconto As Oleificio.TestoG
    Friend WithEvents totalemerce As Oleificio.TestoG
    Friend WithEvents spese As Oleificio.TestoG
    Friend WithEvents imballo As Oleificio.TestoG
    Friend WithEvents Arrotlire As Oleificio.TestoG
    Friend WithEvents Arrotondamento As Oleificio.TestoG
    Friend WithEvents TestoG2 As Oleificio.TestoG
    Friend WithEvents nettodapagare As Oleificio.TestoG
    Friend WithEvents totalefattura As Oleificio.TestoG
    Friend WithEvents grigliaiva As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Keeping each grid column as a named field lets code pick cells by column object instead of
    ''' by a position index that shifts if columns are reordered.
    ''' </summary>
    Friend WithEvents Codiceiva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Imponibile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aliquota As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Imposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opt_vettore As System.Windows.Forms.RadioButton
    Friend WithEvents opt_destinatario As System.Windows.Forms.RadioButton
    Friend WithEvents opt_mittente As System.Windows.Forms.RadioButton
    Friend WithEvents grigliascadenze As System.Windows.Forms.DataGridView
    Friend WithEvents oraritiro As Oleificio.TestoG
    Friend WithEvents dataritiro As Oleificio.TestoG
    Friend WithEvents peso As Oleificio.TestoG
    Friend WithEvents aspettoesteriore As Oleificio.TestoG
    Friend WithEvents Ncolli As Oleificio.TestoG
    Friend WithEvents Prezziivainclusa As System.Windows.Forms.CheckBox
    Friend WithEvents Prezziinbolla As System.Windows.Forms.CheckBox
    Friend WithEvents stampacodice As System.Windows.Forms.CheckBox
    Friend WithEvents memorizza As System.Windows.Forms.CheckBox
    Friend WithEvents seguefattura As System.Windows.Forms.CheckBox
    Friend WithEvents nettodapagare1 As Oleificio.TestoG
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The preview dialog shows whatever the PrintDocument draws in its PrintPage handler, so the
    ''' document must be assigned to the dialog's Document property before the dialog is shown.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents notebis As Oleificio.TestoG
    Friend WithEvents nrata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nfattura_completo As System.Windows.Forms.Label
    Friend WithEvents cmbstampanti As System.Windows.Forms.ComboBox
    Friend WithEvents vettore As System.Windows.Forms.TextBox
    Friend WithEvents LETTERA As Oleificio.TestoG

#Region "        Dichiarazione Variabili "

    ''' <summary>
    ''' Public, so code outside this class can assign or read this reference to the other form.
    ''' </summary>
    Public myform As frmMagazzinoScarico

    ''' <summary>
    ''' Decimal keeps sums of base-ten fractions exact; for example 0.1 added ten times gives
    ''' exactly 1, which Double does not guarantee.
    ''' </summary>
    Dim Totale As Decimal
    Dim totalens As Decimal
    Dim NIva As Integer
    Dim i As Integer
    Dim TipoMod As String
    Dim FlagProgr As Boolean

#End Region

End Class
