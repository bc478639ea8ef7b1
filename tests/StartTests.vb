''' <summary>
''' Drives program start-up and the trial dialog end to end. Run_Program opens the main form and
''' hands it to a check, and When_Shown drives each dialog as it appears. Answer_Box records each
''' message box text into a list, so the order of prompts can be asserted. Every test resets
''' settings first, so trial state does not carry over between tests.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Program_opens_behind_the_trial_dialog_with_the_departments()
        Reset_Settings()
        ' Only rows under 1005 become departments, and they are listed by code even though 02 is
        ' inserted first; each padded name carries a trailing marker that must not reach the list,
        ' so the stored name is cut and trimmed.
        Exec_SQL("TRUNCATE tbl_syskanri; INSERT INTO tbl_syskanri VALUES " &
                 "('1005','02',rpad('精神科',77,' ')||'X'), ('1005','01',rpad('内科',78,' ')||'Y'), ('1006','01','その他')")

        Run_Program(Sub(m)
                        Assert.EndsWith("(試用中)", m.Text)
                        Assert.Equal(11, m.dgvData.Columns.Count)
                        Assert.Equal({"01-内科", "02-精神科"}, m.cmbKa.Items.Cast(Of String))
                    End Sub)
        Assert.Contains("10日", strTrialText)
    End Sub

    <Fact>
    Public Sub Trial_ends_after_its_days_and_no_pass_is_accepted()
        Dim said As New List(Of String)
        Reset_Settings()
        ' The start day is 11 days ago against a 10-day limit, and the remaining count is shown as
        ' 0 rather than a negative number.
        Put_Ini("KaniPass", "StartDay", Date.Today.AddDays(-11).ToString("yyyyMMdd"))
        intFreeDay = 10
        When_Shown(Of frmKaniPass)(Sub(p)
                                       said.Add(p.lblFreeDay.Text)
                                       Answer_Box(said)
                                       p.cmdTrial.PerformClick()
                                       Answer_Box(said)
                                       p.cmdRegist.PerformClick()
                                       ' A well-formed but wrong pass is refused, after the empty
                                       ' one got its own prompt.
                                       p.txtPass.Text = "FG9KK-0000-0000"
                                       Answer_Box(said)
                                       p.cmdRegist.PerformClick()
                                       p.cmdEnd.PerformClick()
                                   End Sub)
        Run_Modal(Sub() Call New frmKaniPass().ShowDialog())

        Assert.Equal({"試用期間の残り: 0日", "試用期間が終了しました。", "パスワードを入力して下さい。", "パスワードが違います。"}, said)
        Assert.Equal(-1, intUserComplet)
    End Sub

    <Fact>
    Public Sub Member_page_opens_from_the_trial_dialog_and_the_program_goes_on()
        Reset_Settings()
        ' The second handler passed to Run_Program acts on the trial dialog; the main form still
        ' becomes visible after the member page opens.
        Assert.Equal("http://www.example-vendor.example/pass/member_orca_shinryo_search_code.htm",
                     Browser_Opened(Sub() Run_Program(Sub(m) Assert.True(m.Visible), Sub(p) p.cmdMemberHP.PerformClick())))
    End Sub

    <Fact>
    Public Sub About_box_shows_the_programs_version()
        Dim strVersion As String = ""
        Reset_Settings()
        Run_Program(Sub(m)
                        When_Shown(Of frmAbout2)(Sub(a)
                                                     strVersion = a.lblVersion.Text
                                                     a.cmdOK.PerformClick()
                                                 End Sub)
                        m.mnuHelpAbout.PerformClick()
                    End Sub)
        ' ToString(3) gives major.minor.build, and the label text must end with it.
        Assert.EndsWith(GetType(frmMain).Assembly.GetName().Version.ToString(3), strVersion)
    End Sub

End Class
