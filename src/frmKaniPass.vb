''' <summary>
''' The trial and registration dialog shown at start. It leaves intUserComplet at 1 when a pass
''' is accepted, 0 when the trial goes on, and -1 (end the program) in every other case.
''' </summary>
Public Class frmKaniPass

    ''' <summary>
    ''' Days of the trial left, counted from the start date kept in the ini file.
    ''' </summary>
    Dim intFreeLeft As Integer

    Private Sub frmKaniPass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim datStart As Date
        Dim strStartDay As String = Get_Ini("KaniPass", "StartDay", "")

        intUserComplet = -1

        '---初回起動日
        If strStartDay.Length = 0 Then
            strStartDay = Date.Today.ToString("yyyyMMdd")
            Put_Ini("KaniPass", "StartDay", strStartDay)
        End If

        ' A start date that cannot be read, or that lies after today, leaves no days.
        intFreeLeft = 0
        If Date.TryParseExact(strStartDay, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture,
                              Globalization.DateTimeStyles.None, datStart) AndAlso datStart <= Date.Today Then
            intFreeLeft = Math.Max(0, intFreeDay - (Date.Today - datStart).Days)
        End If

        lblProductID.Text = "製品ID: " & strProductID1 & strProductID2
        lblFreeDay.Text = "試用期間の残り: " & intFreeLeft.ToString & "日"
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        If intFreeLeft > 0 Then
            intUserComplet = 0
            Me.Close()
        Else
            intUserComplet = -1
            MessageBox.Show("試用期間が終了しました。", "試用", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegist.Click
        If txtPass.Text.Length = 0 Then
            MessageBox.Show("パスワードを入力して下さい。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Check_KaniPass(strProductID1 & strProductID2, intPassHoushiki, txtPass.Text) Then
            intUserComplet = 1
            Me.Close()
        Else
            MessageBox.Show("パスワードが違います。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdMemberHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemberHP.Click
        Shell_Open(strMemberHP)
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub
End Class
