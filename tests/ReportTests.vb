Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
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

    ' J23 (AnagraficaAConvenzionale) reads the sheet through CreateObject("excel.application");
    ' Stampaxlsx (J7) writes the template's cells and exports the workbook as PDF.
    <Test>
    Public Sub ExcelLeggeScriveEsporta()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "codicisian.xlsx")
        Using wb As New XLWorkbook()
            Dim ws = wb.Worksheets.Add("Foglio1")
            ws.Cell(30, 3).Value = " RSSMRA80A01H501U "
            ws.Cell(30, 1).Value = 42
            wb.SaveAs(file)
        End Using
        Dim oExcel As Excel.Application = CreateObject("excel.application")
        Dim obook As Excel.Workbook = oExcel.Workbooks.Open(file)
        obook.Activate()
        Dim osheet As Excel.Worksheet = oExcel.ActiveSheet
        Check.Equal("RSSMRA80A01H501U", osheet.Cells(30, 3).value.ToString.Substring(1).Trim, "testo")
        Check.Equal("42", CStr(osheet.Cells(30, 1).value), "numero")
        Check.IsTrue(IsNothing(osheet.Cells(31, 3).value), "cella vuota")
        osheet.Cells(31, 3).value = "Totale città"
        obook.ExportAsFixedFormat(0, file & ".pdf")
        Check.IsTrue(TestoPdf(file & ".pdf").Contains("(Totale città)"), "pdf")
        obook.Close()
        oExcel.Quit()
    End Sub
End Class
