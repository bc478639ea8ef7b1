''' <summary>
''' The options dialog: masking of the patient number and names in the result (strTokumeiMode).
''' </summary>
Public Class frmOption

    Private Sub frmOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkTokumei.Checked = (strTokumeiMode <> "0")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        strTokumeiMode = If(chkTokumei.Checked, "1", "0")
        Put_Sys()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
