Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Prints an rdlc report without showing it: Export renders the local report, Print sends what
''' was rendered to a printer, SavePDF writes the viewer's report as a PDF file.
''' </summary>
Public Class StampaReportdemo
    Implements IDisposable

    Private righe As List(Of String)

    Public Sub Export(report As LocalReport)
        righe = report.TextLines()
    End Sub

    ''' <summary>An empty name means the default printer.</summary>
    Public Sub Print(printerName As String)
        If righe Is Nothing Then Throw New InvalidOperationException("Nessun report da stampare: manca Export.")
        Using doc As New TextPrintDocument(righe)
            If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
            If Not doc.PrinterSettings.IsValid Then Throw New InvalidPrinterException(doc.PrinterSettings)
            doc.Print()
        End Using
    End Sub

    Public Sub SavePDF(viewer As ReportViewer, path As String)
        IO.File.WriteAllBytes(path, viewer.LocalReport.Render("PDF"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        righe = Nothing
    End Sub
End Class
