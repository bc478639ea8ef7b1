Imports System.Text

''' <summary>
''' Searches in the main window against a test database with four patients: 00145 had code A
''' (外来, 01), 00245 code B in slot 3 (入院, 02), 01023 code J in slot 5, 00012 code A on two days.
''' </summary>
Public Class SearchTests

    ''' <summary>
    ''' A is 初診料, B is 尿一般 and J is 再診料, as Insert_Patients puts them in tbl_tensu.
    ''' </summary>
    Const A As String = "111000110", B As String = "160000310", J As String = "112007410"

    Public Sub New()
        Reset_Settings()
        Insert_Patients()
    End Sub

    ''' <summary>
    ''' Truncates and refills every table the searches read. Code A has a current row ending
    ''' 99999999 and an old one ending 20240531. Patient 00012 (ptid 4) has two treatment days in
    ''' January and one on 20251231, outside the searched month.
    ''' </summary>
    Friend Shared Sub Insert_Patients()
        Exec_SQL("TRUNCATE tbl_ptnum, tbl_ptinf, tbl_sryact, tbl_jyurrk, tbl_tensu, tbl_syskanri;" &
            "INSERT INTO tbl_syskanri VALUES ('1005','01','内科'), ('1005','02','精神科');" &
            "INSERT INTO tbl_tensu VALUES ('111000110','初診料',288,'99999999'), ('111000110','初診料(旧)',282,'20240531')," &
            " ('160000310','尿一般',26,'99999999'), ('112007410','再診料',75,'99999999');" &
            "INSERT INTO tbl_ptnum VALUES (1,'00145'), (2,'00245'), (3,'01023'), (4,'00012');" &
            "INSERT INTO tbl_ptinf VALUES (1,'スズキ タロウ','鈴木 太郎','1','19700102','1000001','千代田区','1-1','03-1111')," &
            " (2,'アベ ハナコ','阿部 花子','2','19890108','1000002','港区','2-2','03-2222')," &
            " (3,'カトウ ジロウ','加藤 次郎','','20190501','1000003','新宿区','3-3','03-3333')," &
            " (4,'ワタナベ サブロウ','渡辺 三郎','1','19890107','1000004','中央区 ""銀座"",','4-4','03-4444');" &
            "INSERT INTO tbl_sryact VALUES (1,1,'2','01',1,'111000110',null,null,null,null), (1,2,'1','02',1,null,null,'160000310',null,null)," &
            " (1,3,'2','01',1,null,null,null,null,'112007410'), (1,4,'2','01',1,'111000110',null,null,null,null), (1,4,'2','01',2,'111000110',null,null,null,null);" &
            "INSERT INTO tbl_jyurrk (hospnum,ptid,nyugaikbn,sryka,sryymd,zainum1) VALUES (1,1,'2','01','20260110',1), (1,2,'1','02','20260111',1)," &
            " (1,3,'2','01','20260112',1), (1,4,'2','01','20260113',1), (1,4,'2','01','20260114',2), (1,4,'2','01','20251231',1)")
    End Sub

    ''' <summary>Types the codes into boxes 1 to 10 (the rest empty), searches January 2026 and
    ''' returns the first column of the grid.</summary>
    Friend Shared Function Search(ByVal m As frmMain, ByVal ParamArray codes() As String) As List(Of String)
        Dim boxes() As TextBox = {m.txtSCode01, m.txtSCode02, m.txtSCode03, m.txtSCode04, m.txtSCode05,
                                  m.txtSCode06, m.txtSCode07, m.txtSCode08, m.txtSCode09, m.txtSCode10}
        For i As Integer = 0 To 9
            ' Boxes past the given codes are cleared, so the codes of the previous search don't
            ' linger.
            boxes(i).Text = If(i < codes.Length, codes(i), "")
        Next
        ' January 2026 covers every treatment day except the 20251231 one.
        m.txtDay1.Value = #1/1/2026#
        m.txtDay2.Value = #1/31/2026#
        m.cmdSearch.PerformClick()
        Return Column(m, 0)
    End Function

    Friend Shared Function Column(ByVal m As frmMain, ByVal intCol As Integer) As List(Of String)
        Return m.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(intCol).Value)).ToList
    End Function

    <Fact>
    Public Sub Codes_find_patients_who_had_any_of_them_up_to_the_first_empty_box()
        Run_Program(Sub(m)
                        ' A finds 00145 and 00012, and B finds 00245. The default order is by
                        ' patient number.
                        Assert.Equal({"00012", "00145", "00245"}, Search(m, A, B))
                        ' Nine codes that match nothing fill boxes 1 to 9, so J is read from the
                        ' tenth box.
                        Assert.Equal({"01023"}, Search(m, "1", "2", "3", "4", "5", "6", "7", "8", "9", J))
                        ' Box 2 is empty, so B in box 3 is never read and 00245 drops out.
                        Assert.Equal({"00012", "00145"}, Search(m, A, "", B))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Outpatient_inpatient_and_department_filter()
        Run_Program(Sub(m)
                        m.cmbGainyu.Text = "外来"
                        ' The only row of 00245 is inpatient, in department 02, so both 外来 and
                        ' 01-内科 leave the other three.
                        Assert.Equal({"00012", "00145", "01023"}, Search(m, A, B, J))
                        m.cmbGainyu.Text = "入院"
                        Assert.Equal({"00245"}, Search(m, A, B, J))
                        m.cmbGainyu.Text = ""
                        m.cmbKa.Text = "01-内科"
                        Assert.Equal({"00012", "00145", "01023"}, Search(m, A, B, J))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Sort_orders_in_both_display_types()
        Run_Program(Sub(m)
                        Assert.Equal({"00012", "00145", "00245", "01023"}, Search(m, A, B, J))
                        m.cmbSort.Text = "フリガナ"
                        ' The names sort in kana order: アベ, カトウ, スズキ, ワタナベ.
                        Assert.Equal({"00245", "01023", "00145", "00012"}, Search(m, A, B, J))
                        m.cmbSort.Text = "ターミナルデジット"
                        ' Patients are ordered first by the last two digits: 12, 23, then the two
                        ' numbers ending in 45.
                        Assert.Equal({"00012", "01023", "00245", "00145"}, Search(m, A, B, J))
                        m.cmbDispType.Text = "詳細"
                        ' In 詳細 each treatment day is a row, so 00012 appears twice and the
                        ' terminal-digit order is kept.
                        Assert.Equal({"00012", "00012", "01023", "00245", "00145"}, Search(m, A, B, J))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Detail_lists_each_treatment_day_and_standard_hides_its_columns()
        Run_Program(Sub(m)
                        m.cmbDispType.Text = "詳細"
                        ' Only 00012 and 00145 had A, and 00012 had it on both the 13th and the
                        ' 14th.
                        Assert.Equal({"00012", "00012", "00145"}, Search(m, A))
                        Assert.Equal({"2026/01/13", "2026/01/14", "2026/01/10"}, Column(m, 8))
                        Assert.Equal({A, A, A}, Column(m, 9))
                        ' The name comes from the current row of A, not the one marked (旧).
                        Assert.Equal({"初診料", "初診料", "初診料"}, Column(m, 10))
                        Assert.True(m.dgvData.Columns(10).Visible)
                        ' With every box empty the search still runs and lists each January
                        ' treatment day with its code.
                        Search(m)
                        Assert.Equal({A, A, A, B, J}, Column(m, 9))

                        m.cmbDispType.Text = "標準"
                        Assert.Equal({"00012", "00145"}, Search(m, A))
                        ' 標準 gives one row per patient and hides the three detail columns.
                        Assert.False(m.dgvData.Columns(8).Visible Or m.dgvData.Columns(9).Visible Or m.dgvData.Columns(10).Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Rows_show_sex_birthday_in_the_era_address_and_phone()
        Run_Program(Sub(m)
                        Search(m, A, B, J)
                        ' '1' shows 男 and '2' shows 女. Rows are in patient number order, with
                        ' 00012 first.
                        Assert.Equal({"男", "男", "女", "男"}, Column(m, 3))
                        ' Each birthday is shown in the era of that day: 19890107 is the last day
                        ' of Shōwa (S64), and 19890108 is the first day of Heisei.
                        Assert.Equal({"S64.01.07", "S45.01.02", "H01.01.08", "R01.05.01"}, Column(m, 4))
                        Assert.Equal("03-1111", Column(m, 5)(1))
                        ' Row 1 is 00145, and its two address fields are joined with nothing
                        ' between them.
                        Assert.Equal("千代田区1-1", Column(m, 7)(1))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Era_boundaries_and_text_that_is_no_date()
        ' The first day of each era is year 01, and the day before it is the old era's last year.
        ' Text of the wrong length, month 13, or empty text gives empty text.
        For Each pair As String() In {({"19120729", "M45.07.29"}), ({"19120730", "T01.07.30"}), ({"19261225", "S01.12.25"}),
                                      ({"19890107", "S64.01.07"}), ({"19890108", "H01.01.08"}), ({"20190430", "H31.04.30"}),
                                      ({"20190501", "R01.05.01"}), ({"20261216", "R08.12.16"}), ({"", ""}), ({"1970010", ""}), ({"19701302", ""})}
            Assert.Equal(pair(1), Convert_ORCADate_Wareki2(pair(0)))
        Next
    End Sub

    <Fact>
    Public Sub Code_dialog_lists_current_codes_and_hands_the_choice_back()
        Run_Program(Sub(m)
                        Dim listed As New List(Of String)
                        ' The dialog is modal, so its handler is armed before the click that opens
                        ' it. The assertions below run once it has closed.
                        When_Shown(Of frmCodeMasterSearch)(
                            Sub(d)
                                d.txtSName.Text = "初診"
                                ' Only the current 初診料 row is listed, at 288.00; the row ending
                                ' 20240531 is left out.
                                d.cmdSearch.PerformClick()
                                listed.AddRange(d.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells(0).Value} {r.Cells(1).Value} {r.Cells(2).Value}"))
                                d.txtSName.Text = "一般"
                                d.cmdSearch.PerformClick()
                                listed.Add(d.dgvData.Rows.Count.ToString)
                                ' 一般 finds nothing until optKubun2 is chosen, and then it finds
                                ' 尿一般 alone.
                                d.optKubun2.Checked = True
                                d.cmdSearch.PerformClick()
                                listed.Add(d.dgvData.Rows.Count.ToString)
                                ' OK with the one listed row hands B back to box 2.
                                d.cmdOK.PerformClick()
                            End Sub)
                        m.cmdSansyo02.PerformClick()

                        Assert.Equal({"111000110 初診料 288.00", "0", "1"}, listed)
                        Assert.Equal(B, m.txtSCode02.Text)
                        ' ToolTip1 is not public on frmMain, so it is read by reflection. The tip
                        ' on the box shows the chosen code's name.
                        Dim tip As ToolTip = GetType(frmMain).GetField("ToolTip1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m)
                        Assert.Equal("尿一般", tip.GetToolTip(m.txtSCode02))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Code_dialog_without_a_choice_leaves_the_box_as_it_was()
        Run_Program(Sub(m)
                        Dim said As New List(Of String)
                        m.txtSCode01.Text = A
                        When_Shown(Of frmCodeMasterSearch)(
                            Sub(d)
                                Answer_Box(said)
                                ' OK before any search only shows a message and leaves the dialog
                                ' open.
                                d.cmdOK.PerformClick()
                                d.txtSName.Text = "存在しない"
                                d.cmdSearch.PerformClick()
                                d.txtSName.Text = "尿"
                                d.cmdSearch.PerformClick()
                                said.Add(d.dgvData.Rows.Count.ToString)
                                ' Closing without OK hands nothing back, so box 1 keeps A.
                                d.Close()
                            End Sub)
                        m.cmdSansyo01.PerformClick()

                        Assert.Equal({"検索後に実行して下さい。", "1"}, said)
                        Assert.Equal(A, m.txtSCode01.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub A_query_error_shows_the_drivers_message()
        Run_Program(Sub(m)
                        Dim said As New List(Of String)
                        ' Taking read rights from the test user makes the search's query fail at
                        ' the database.
                        Exec_SQL("REVOKE SELECT ON tbl_jyurrk FROM orca")
                        Try
                            Answer_Box(said)
                            Search(m, A)
                        Finally
                            ' Rights are given back in Finally, so a failed assertion still leaves
                            ' the database usable for later tests.
                            Exec_SQL("GRANT SELECT ON tbl_jyurrk TO orca")
                        End Try
                        Assert.StartsWith("エラー:", said.Single)
                        ' The message is the driver's own text, after the program's prefix.
                        Assert.Contains("permission denied", said.Single)
                        ' After the grant, the same search works again in the same window.
                        Assert.Equal({"00012", "00145"}, Search(m, A))
                    End Sub)
    End Sub

End Class
