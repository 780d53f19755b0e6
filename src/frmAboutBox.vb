''' <summary>
''' Fills the about box's caption and labels from the assembly information when the form loads. The
''' window title uses the assembly title, or the assembly name when the title is empty.
''' </summary>
Public Class frmAboutBox

    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nome, versione e note del programma dalle informazioni dell'assembly.
        Me.Text = "Informazioni su " & If(My.Application.Info.Title <> "", My.Application.Info.Title, My.Application.Info.AssemblyName)
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Versione " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub
End Class
