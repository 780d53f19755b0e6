' Partial declaration of the Frmpartite form: it holds the designer's component container, the
' controls placed on the form and three private state fields, and overrides Dispose so that the
' container is released before the base form cleans up.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' Components are released only on an explicit Dispose (disposing True). The Nothing
            ' check covers a form whose container was never created.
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
    ''' Declaring controls WithEvents lets methods with Handles clauses attach to them, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents oliodepositatomolenda As System.Windows.Forms.TextBox
    Friend WithEvents tiposilosmolenda As System.Windows.Forms.TextBox
    Friend WithEvents CONTENITOREMOLENDA As Oleificio.TestoG
    Friend WithEvents oliodepositato1 As Oleificio.TestoG
    Friend WithEvents tiposilos1 As System.Windows.Forms.TextBox
    Friend WithEvents causale1 As System.Windows.Forms.ComboBox
    Friend WithEvents residuosilos1 As System.Windows.Forms.TextBox
    Friend WithEvents contenitore1 As Oleificio.TestoG
    Friend WithEvents Olioacquistatoctrasferimento As Oleificio.TestoG
    Friend WithEvents Olioacquistatoctrasferimento_lbl As System.Windows.Forms.Label
    Friend WithEvents calcoloolioritirato As Oleificio.TestoG
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Olioprodotto As System.Windows.Forms.TextBox
    Friend WithEvents olioritiratopoduttore As System.Windows.Forms.TextBox
    Friend WithEvents oliodepositato As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents descrizionemovimentosilos As System.Windows.Forms.Label
    Friend WithEvents grigliasilos As System.Windows.Forms.DataGridView
    Friend WithEvents Percoliocmolendacalcolo As Oleificio.TestoG
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents datapagamentoolio As Oleificio.TestoG
    Friend WithEvents Notepagamentoolio As Oleificio.TestoG
    Friend WithEvents Importopagamentoolio As Oleificio.TestoG
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chk_pdf As System.Windows.Forms.CheckBox
    Friend WithEvents flaginconversione As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Class-level Dim fields are Private and start as False, Nothing and False until code assigns
    ''' them.
    ''' </summary>
    Dim Giavenuto As Boolean
    Dim MyTabella As String
    Dim FlagChange As Boolean

End Class
