''' <summary>
''' Fills the About dialog's title and labels from the application's assembly information each time
''' the form loads.
''' </summary>
Public Class diaAbout

    Private Sub diaAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Info über " & My.Application.Info.ProductName
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub
End Class
