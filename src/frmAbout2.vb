''' <summary>
''' Fills the about box's title, and its version cut to major.minor.build, on load.
''' </summary>
Public Class frmAbout2

    Private Sub frmAbout2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString(3)
    End Sub
End Class
