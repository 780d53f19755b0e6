Imports Microsoft.Reporting.WinForms
Imports Oleificio

Public Class ReportTests
    ' J7 (frmfatturamodulo.StampaReport): what the caller puts in the report reaches the PDF.
    <Test>
    Public Sub SavePDFScriveParametriERighe()
        Dim sv As New Frmreport
        sv.ReportViewer1.LocalReport.ReportPath = My.Application.Info.DirectoryPath & "\reportfatturamolitura.rdlc"
        Dim ti As New DataTable
        ti.Columns.Add("descrizione")
        ti.Columns.Add("quantita")
        ti.Rows.Add("Olive di origine italiana", "1250")
        sv.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSet1", ti))
        sv.ReportViewer1.LocalReport.SetParameters(New ReportParameter("cliente", "Frantoio Rossi" & vbCrLf & "Via Città 1" & vbCrLf))
        sv.ReportViewer1.LocalReport.SetParameters(New ReportParameter("nettodapagare", "1.234,50"))
        Dim pdf = My.Application.Info.DirectoryPath & "\fatturacorrente.pdf"
        Using s As New StampaReportdemo
            s.SavePDF(sv.ReportViewer1, pdf)
        End Using
        Dim testo = TestoPdf(pdf)
        For Each atteso In {"(FATTURA MOLITURA)", "(Destinatario: Frantoio Rossi)", "(    Via Città 1)", "(Netto da pagare: 1.234,50)", "(Olive di origine italiana | 1250)"}
            Check.IsTrue(testo.Contains(atteso), atteso)
        Next
        sv.Dispose()
    End Sub

    Private Shared Function TestoPdf(path As String) As String
        Dim doc = PdfSharp.Pdf.IO.PdfReader.Open(path, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Return Text.Encoding.GetEncoding(1252).GetString(doc.Pages(0).Contents.CreateSingleContent().Stream.UnfilteredValue)
    End Function
End Class
