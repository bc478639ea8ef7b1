''' <summary>
''' Lets the user edit the ORCA connection settings. Load copies the shared module values into the
''' text boxes; Save checks the required fields, writes the values back to those shared variables,
''' calls Put_Sys_ORCA2 and closes. Cancel closes without changing anything.
''' </summary>
Public Class frmORCASetting3

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim intStatus As Integer

        ' Only the patient-number length, a whole number, and the main server address are
        ' required. The backup address, login, password and timeout may be left empty.
        If txtKeta.TextLength = 0 Or txtIPAdd.Text.Length = 0 Or Is_Numeric(txtKeta.Text) = False Then
            MessageBox.Show("指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Create_Connection_Npgsql2 reads these shared variables, so the next connection
            ' string is built from the new addresses, login and password.
            strORCAIPAddress = txtIPAdd.Text
            strORCAIPAddress2 = txtIPAdd2.Text
            intORCAKanjyaKeta = Convert.ToInt32(txtKeta.Text)
            strORCA_DBID = txtUser.Text
            strORCA_DBPass = txtPass.Text
            ' A non-numeric timeout, including an empty one, becomes 600 seconds before it is
            ' parsed.
            If Is_Numeric(txtTimeout.Text) = False Then
                txtTimeout.Text = "600"
            End If

            intORCA_DBTimeOut = Int32.Parse(txtTimeout.Text)
            intStatus = Put_Sys_ORCA2()

            Me.Close()
        End If

    End Sub

    Private Sub frmORCASetting3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtKeta.Text = intORCAKanjyaKeta.ToString()
        txtIPAdd.Text = strORCAIPAddress
        txtIPAdd2.Text = strORCAIPAddress2
        txtUser.Text = strORCA_DBID
        txtPass.Text = strORCA_DBPass
        txtTimeout.Text = intORCA_DBTimeOut.ToString
    End Sub
End Class
