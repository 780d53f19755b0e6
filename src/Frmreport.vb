' The report viewer form: callers fill ReportViewer1's local report and then print or save it
' through StampaReportdemo.
Public Class Frmreport

End Class
