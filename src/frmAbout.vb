''' <summary>
''' Fills the about dialog's caption and labels from the application's assembly information when the
''' form loads.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright & " " & My.Application.Info.CompanyName
        lblDescription.Text = My.Application.Info.Description
    End Sub
End Class
