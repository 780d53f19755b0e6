<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmenu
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

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ServizioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents AdeguaTabelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents griglia As System.Windows.Forms.DataGridView
    Friend WithEvents griglia2 As System.Windows.Forms.DataGridView
    Friend WithEvents giacenza As System.Windows.Forms.Label
    Friend WithEvents progressividocumenti As System.Windows.Forms.Label
    Friend WithEvents partitedainviare As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents t_intestazione As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents t_partite As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StampaElencoPartiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmissioneFatturaDirettaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StampaRegistroFattureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotaliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovaSchedaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicercaModificaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaElencoAnagraficaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalcoloCodiceFiscaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestioneRegistroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodiciOperazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficaSiloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotaliSilosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaFileExportSIANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametriSIANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoMovimentoAcquaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuovoMovimentoSansaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaFatturaSansaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DestinazioneSansaEAcquaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficaArticoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScaricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoricoMovimentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivioPartiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivioRegistroOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdeguaSIANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SbloccoRegistroOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperazioniDiRegistroOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficaProduttoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametriToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressiviToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComuniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CausaliMovimentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModalitàPagamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AechivioDocumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodiciIvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModelloFatturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaVenditeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FiltroProduttore As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AutomaticoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RitampaFattureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RistampaDDTOlioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuttiIProduttoInConvenzionaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TuttiIProduttoriAOrigineOlive1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutteLePartiteAOrigineOlive1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuttiISilosAOrigineOlive1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DayView1 As Calendar.DayView
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents AdeguaTabellaASIANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnagraficaAConvenzionaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LeggiGuidaUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportFatturaMolituraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuttiGliAppuntamentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutteLeRegistrazioniOlioANonInviateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportoleificioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportisticaGiacenzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportisticaMovimentazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoctorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoctorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chk_tutti As System.Windows.Forms.CheckBox
    Friend WithEvents IpPubblicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
