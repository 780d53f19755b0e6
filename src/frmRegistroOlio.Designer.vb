<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmissioneFatturaVenditaOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmissioneAutofatturaAcquistoOliveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotaliGiacenzaOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneraNuovaRigaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_salva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OperazioneData As Oleificio.TestoG
    Friend WithEvents id As System.Windows.Forms.Label
    Friend WithEvents Giustificativodata As Oleificio.TestoG
    Friend WithEvents GiustificativoNumero As Oleificio.TestoG
    Friend WithEvents CodiceOperazione As Oleificio.TestoG
    Friend WithEvents d_codiceoperazione As System.Windows.Forms.Label
    Friend WithEvents tiporecord As Oleificio.TestoG
    Friend WithEvents idproduttore As Oleificio.TestoG
    Friend WithEvents fornitoredestinatario As System.Windows.Forms.Label
    Friend WithEvents codicefiscale As System.Windows.Forms.Label
    Friend WithEvents tipologiasoggetto As System.Windows.Forms.Label
    Friend WithEvents okproduttore As System.Windows.Forms.Label
    Friend WithEvents Campagna As System.Windows.Forms.Label
    Friend WithEvents d_origineolive As System.Windows.Forms.Label
    Friend WithEvents Origineolive As Oleificio.TestoG
    Friend WithEvents d_origineolivedopo As System.Windows.Forms.Label
    Friend WithEvents origineolivedopo As Oleificio.TestoG
    Friend WithEvents d_categoriadopo As System.Windows.Forms.Label
    Friend WithEvents categoriadopo As Oleificio.TestoG
    Friend WithEvents d_categoria As System.Windows.Forms.Label
    Friend WithEvents Categoria As Oleificio.TestoG
    Friend WithEvents Olivecarico As Oleificio.TestoG
    Friend WithEvents Olivescarico As Oleificio.TestoG
    Friend WithEvents RecipienteDiStoccaggioDiDestinazione As Oleificio.TestoG
    Friend WithEvents RecipienteDiStoccaggio As Oleificio.TestoG
    Friend WithEvents Olioscarico As Oleificio.TestoG
    Friend WithEvents Oliocarico As Oleificio.TestoG
    Friend WithEvents confezionatoscarico As Oleificio.TestoG
    Friend WithEvents Confezionatocarico As Oleificio.TestoG
    Friend WithEvents lotto As Oleificio.TestoG
    Friend WithEvents perdite As Oleificio.TestoG
    Friend WithEvents paeseestero As Oleificio.TestoG
    Friend WithEvents NoteRegistro As Oleificio.TestoG
    Friend WithEvents Inviata As System.Windows.Forms.CheckBox
    Friend WithEvents idpartita As System.Windows.Forms.Label
    Friend WithEvents idcodiceoperazione As Oleificio.TestoG
    Friend WithEvents lblprogprec As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_chiudi As System.Windows.Forms.ToolStripButton
    Public f_frmpartita As System.Windows.Forms.Form
    Public f_frmconfezionamento As System.Windows.Forms.Form
    Friend WithEvents iddocumento As System.Windows.Forms.Label
    Friend WithEvents OperazioneNumero As Oleificio.TestoG
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents codicesoggettosian As System.Windows.Forms.Label
    Friend WithEvents sansascarico As Oleificio.TestoG
    Friend WithEvents Sansacarico As Oleificio.TestoG
    Friend WithEvents lbl_q_lotto As System.Windows.Forms.Label
    Friend WithEvents etichettadopo As System.Windows.Forms.CheckBox
    Friend WithEvents inconversionedopo As System.Windows.Forms.CheckBox
    Friend WithEvents biologicodopo As System.Windows.Forms.CheckBox
    Friend WithEvents estrattoafreddodopo As System.Windows.Forms.CheckBox
    Friend WithEvents Spremituraafreddodopo As System.Windows.Forms.CheckBox
    Friend WithEvents etichetta As System.Windows.Forms.CheckBox
    Friend WithEvents inconversione As System.Windows.Forms.CheckBox
    Friend WithEvents biologico As System.Windows.Forms.CheckBox
    Friend WithEvents estrattoafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents Spremituraafreddo As System.Windows.Forms.CheckBox
    Friend WithEvents contoterzi As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tuttiicampivisibili As System.Windows.Forms.ToolStripButton
    Friend WithEvents dataraccoltaolive As Oleificio.TestoG
    Friend WithEvents datamolituraolive As Oleificio.TestoG
    Friend WithEvents annata As Oleificio.TestoG
    Friend WithEvents capacitaconfezione As Oleificio.TestoG
    Friend WithEvents numerocertificato As Oleificio.TestoG
    Friend WithEvents datacertificato As Oleificio.TestoG
    Friend WithEvents oliospecifico As Oleificio.TestoG
    Friend WithEvents oliospecificodopo As Oleificio.TestoG
    Friend WithEvents seriecollarinial As Oleificio.TestoG
    Friend WithEvents seriecollarinidal As Oleificio.TestoG
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    Private NonPulire As Boolean

End Class
