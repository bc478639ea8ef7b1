' Searches the ORCA PostgreSQL database for patients who received treatments with chosen codes in
' a date range, lists them in a grid and saves the grid to CSV. frmMain_Load shows a frmKaniPass
' dialog, reads settings, builds the grid columns, opens the shared Npgsql connection that later
' queries use and fills the department list. cmdSearch_Click rebuilds the SQL in the class-level
' string fields from the form's inputs and hands the finished text to Set_Data, which runs it
' through the shared reader and copies each row into fixed grid column positions. Set_Grid must
' run before Set_Grid_Visible or Set_Data, because both address columns 0 to 10 by index. The
' reference buttons fill the code boxes from the strReceCode and strReceName values read after the
' code search dialog closes.
Imports System.IO
Imports Npgsql

Public Class frmMain

    ''' <summary>
    ''' Base column list shared by every search. The sort and display options append extra columns
    ''' to it, and cmdSearch_Click reassigns the same text each time so that appended columns do not
    ''' build up across searches.
    ''' </summary>
    Dim strWSelect1 As String = "SELECT DISTINCT p.ptnum,pt.kananame,pt.name,pt.sex,pt.birthday,pt.home_post,pt.home_adrs || pt.home_banti AS Address,pt.home_tel1"
    Dim strWSelect2 As String = ""
    Dim strWSelect3 As String = ""
    Dim strWSelect4 As String = ""
    Dim strWSelect5 As String = ""
    ''' <summary>
    ''' Four-table join; the treatment rows in a must match a row of b on hospital, patient,
    ''' in/outpatient, department and one of the fifteen zainum columns.
    ''' </summary>
    Dim strWFrom As String = " FROM tbl_sryact a, tbl_jyurrk b ,tbl_ptnum p,tbl_ptinf pt"
    Dim strWWhere1 As String = " WHERE p.ptid=a.ptid AND p.ptid=pt.ptid AND a.hospnum = b.hospnum AND a.ptid = b.ptid " _
            & "AND a.nyugaikbn = b.nyugaikbn AND a.sryka = b.sryka AND a.zainum IN (b.zainum1, b.zainum2, b.zainum3, b.zainum4, " _
            & "b.zainum5, b.zainum6, b.zainum7, b.zainum8, b.zainum9, b.zainum10, b.zainum11, b.zainum12, b.zainum13, " _
            & "b.zainum14, b.zainum15) "
    ''' <summary>
    ''' Filled only in the detail display mode, where each one ends in a different join between
    ''' tbl_tensu and one of srycd2 to srycd5.
    ''' </summary>
    Dim strWWhere2 As String = ""
    Dim strWWhere3 As String = ""
    Dim strWWhere4 As String = ""
    Dim strWWhere5 As String = ""

    ''' <summary>
    ''' Period, in/outpatient and department conditions. They are kept apart from the strWWhere
    ''' fields so that the same text can be appended to every branch of the detail UNION.
    ''' </summary>
    Dim strWWhereA As String = ""
    Dim strWWhereB As String = ""

    ''' <summary>
    ''' Stays 1 until frmMain_Load reaches its end; intFormLoad is set to 0 there even when loading
    ''' failed with an exception.
    ''' </summary>
    Dim intFormLoad As Integer = 1

    Private Sub cmbDispType_TextChanged(sender As Object, e As EventArgs) Handles cmbDispType.TextChanged
        Dim intRet As Integer

        ' Events raised while the form is still loading are ignored, because Set_Grid_Visible
        ' indexes columns 8 to 10, which exist only after Set_Grid has run.
        If intFormLoad = 1 Then
            Exit Sub
        End If

        intRet = Set_Grid_Visible()

    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes the rows currently in the grid to a CSV file the user picks. Any exception is caught
    ''' and dropped with no message.
    ''' </summary>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click

        Dim intRet As Integer
        Dim strFileName As String
        Dim strTempFile As String

        Try

            ' The grid being empty is taken to mean no search has been run yet; a search that
            ' found no rows is blocked in the same way.
            If dgvData.RowCount = 0 Then
                MessageBox.Show("検索を実行後に実行して下さい。", _
                        "開始エラー", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '---ファイル名取得
            strFileName = "ORCA 診療行為検索結果-" + DateTime.Now.ToString("yyyyMMdd HHmmss") + ".csv"
            '---初期フォルダ　指定無し時は、一時フォルダ
            strTempFile = Save_FileName(strFileName, Get_AppPath2, "実行ファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存するファイル名")

            ' An empty name from Save_FileName skips the write. The timestamp in the proposed name
            ' is eight date digits, a space and six time digits, so names from separate seconds
            ' differ.
            If strTempFile.Length > 0 Then
                intRet = DGV2CSV(dgvData, strTempFile)
                ' DGV2CSV is treated as successful only when it returns 0; any other value gives
                ' the error box.
                If intRet = 0 Then
                    MessageBox.Show("保存しました。", _
                             "保存完了", _
                             MessageBoxButtons.OK, _
                             MessageBoxIcon.Information)
                Else
                    MessageBox.Show("エラーが発生しました。", _
                            "保存エラー", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The ten reference handlers differ only in the text box they fill. Each one opens the code
    ''' search dialog modally and then reads the module-level strReceCode and strReceName after the
    ''' dialog has been disposed.
    ''' </summary>
    Private Sub cmdSansyo01_Click(sender As Object, e As EventArgs) Handles cmdSansyo01.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        ' An empty code leaves the box and its tooltip as they were. Otherwise the code goes into
        ' the box, and the name is shown as the tooltip.
        If strReceCode.Length > 0 Then
            txtSCode01.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode01, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo02_Click(sender As Object, e As EventArgs) Handles cmdSansyo02.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode02.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode02, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo03_Click(sender As Object, e As EventArgs) Handles cmdSansyo03.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode03.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode03, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo04_Click(sender As Object, e As EventArgs) Handles cmdSansyo04.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode04.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode04, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo05_Click(sender As Object, e As EventArgs) Handles cmdSansyo05.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode05.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode05, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo06_Click(sender As Object, e As EventArgs) Handles cmdSansyo06.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode06.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode06, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo07_Click(sender As Object, e As EventArgs) Handles cmdSansyo07.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode07.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode07, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo08_Click(sender As Object, e As EventArgs) Handles cmdSansyo08.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode08.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode08, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo09_Click(sender As Object, e As EventArgs) Handles cmdSansyo09.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode09.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode09, strReceName)
        End If
    End Sub

    Private Sub cmdSansyo10_Click(sender As Object, e As EventArgs) Handles cmdSansyo10.Click
        '-------------------------------------------------------------------
        '--機能      :参照　ボタン実行時のイベント処理
        '--返り値    :
        '--変更履歴--------------------------------------------------------
        '--No:001    2006/03/01    初版作成
        '-------------------------------------------------------------------

        '---参照
        Dim frmCodeMasterSearch2 As New frmCodeMasterSearch

        frmCodeMasterSearch2.ShowInTaskbar = False

        frmCodeMasterSearch2.ShowDialog(Me)

        frmCodeMasterSearch2.Dispose()

        If strReceCode.Length > 0 Then
            txtSCode10.Text = strReceCode
            ToolTip1.SetToolTip(txtSCode10, strReceName)
        End If
    End Sub

    ''' <summary>
    ''' Builds the query from the period, in/outpatient, department, code boxes, sort order and
    ''' display type, then passes it to Set_Data. Exceptions raised while building the query are
    ''' dropped silently.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        Dim intRet As Integer
        Dim strOrderBy As String = ""
        Dim str_txtDay1 As String
        Dim str_txtDay2 As String
        Dim strKaItem() As String
        Dim strSCode As String
        Dim strTCode As String = ""

        Try

            ' Each field is reset to its starting text, because the steps below append to it.
            ' Without the reset, a second search would repeat the code filter and the extra
            ' columns.
            strWSelect1 = "SELECT DISTINCT p.ptnum,pt.kananame,pt.name,pt.sex,pt.birthday,pt.home_post,pt.home_adrs || pt.home_banti AS Address,pt.home_tel1"
            strWSelect2 = ""
            strWSelect3 = ""
            strWSelect4 = ""
            strWSelect5 = ""
            strWFrom = " FROM tbl_sryact a, tbl_jyurrk b ,tbl_ptnum p,tbl_ptinf pt"
            strWWhere1 = " WHERE p.ptid=a.ptid AND p.ptid=pt.ptid AND a.hospnum = b.hospnum AND a.ptid = b.ptid " _
                    & "AND a.nyugaikbn = b.nyugaikbn AND a.sryka = b.sryka AND a.zainum IN (b.zainum1, b.zainum2, b.zainum3, b.zainum4, " _
                    & "b.zainum5, b.zainum6, b.zainum7, b.zainum8, b.zainum9, b.zainum10, b.zainum11, b.zainum12, b.zainum13, " _
                    & "b.zainum14, b.zainum15) "

            '---期間
            str_txtDay1 = txtDay1.Text.Replace("/", "")
            ' Slashes are removed so the dates compare as plain digit strings against b.sryymd.
            ' For example, the text 2006/01/01 becomes 20060101.
            str_txtDay2 = txtDay2.Text.Replace("/", "")

            '診療日を対象とする
            strWWhereA = " AND b.sryymd Between '" & Escape_SQLString(str_txtDay1) & "' And '" & Escape_SQLString(str_txtDay2) & "'"

            ' An empty choice adds no filter. The text 外来 selects nyugaikbn '2', and any other
            ' non-empty text selects '1'.
            If cmbGainyu.Text.Length > 0 Then
                If cmbGainyu.Text = "外来" Then
                    strWWhereA = strWWhereA & " AND a.nyugaikbn='2'"
                Else
                    strWWhereA = strWWhereA & " AND a.nyugaikbn='1'"
                End If
            End If

            ' The department items are built in frmMain_Load as code-hyphen-name. The part before
            ' the first hyphen is the code, so an item 01-X filters on sryka '01'.
            If cmbKa.Text.Length > 0 Then
                strKaItem = cmbKa.Text.Split("-"c)
                strWWhereA = strWWhereA & " AND a.sryka='" & Escape_SQLString(strKaItem(0)) & "'"
            End If

            strWWhereB = ""

            strSCode = ""

            '---項目1
            If txtSCode01.Text.Length > 0 Then
                ' Codes are collected only up to the first empty box. With boxes 1, 2 and 4
                ' filled, the list is just the codes from boxes 1 and 2, and box 4 is ignored.
                strSCode = "'" & Escape_SQLString(txtSCode01.Text) & "'"
                If txtSCode02.Text.Length > 0 Then
                    strSCode = strSCode & ",'" & Escape_SQLString(txtSCode02.Text) & "'"
                    If txtSCode03.Text.Length > 0 Then
                        strSCode = strSCode & ",'" & Escape_SQLString(txtSCode03.Text) & "'"
                        If txtSCode04.Text.Length > 0 Then
                            strSCode = strSCode & ",'" & Escape_SQLString(txtSCode04.Text) & "'"
                            If txtSCode05.Text.Length > 0 Then
                                strSCode = strSCode & ",'" & Escape_SQLString(txtSCode05.Text) & "'"
                                If txtSCode06.Text.Length > 0 Then
                                    strSCode = strSCode & ",'" & Escape_SQLString(txtSCode06.Text) & "'"
                                    If txtSCode07.Text.Length > 0 Then
                                        strSCode = strSCode & ",'" & Escape_SQLString(txtSCode07.Text) & "'"
                                        If txtSCode08.Text.Length > 0 Then
                                            strSCode = strSCode & ",'" & Escape_SQLString(txtSCode08.Text) & "'"
                                            If txtSCode09.Text.Length > 0 Then
                                                strSCode = strSCode & ",'" & Escape_SQLString(txtSCode09.Text) & "'"
                                                If txtSCode10.Text.Length > 0 Then
                                                    strSCode = strSCode & ",'" & Escape_SQLString(txtSCode10.Text) & "'"
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' A treatment row matches when any of its five code columns holds one of the listed
            ' codes. With no codes entered, only the period, in/outpatient and department
            ' conditions apply.
            If strSCode.Length > 0 Then
                strWWhere1 = strWWhere1 & " AND (a.srycd1 IN (" & strSCode & ") OR a.srycd2 IN (" & strSCode & ") OR a.srycd3 IN (" & strSCode & ") OR a.srycd4 IN (" & strSCode & ") OR a.srycd5 IN (" & strSCode & "))"
            End If

            ' A sort text matching none of the three values leaves strOrderBy empty.
            If cmbSort.Text = "患者番号" Then
                strOrderBy = " ORDER BY ptnum"
            Else
                If cmbSort.Text = "フリガナ" Then
                    strOrderBy = " ORDER BY kananame"
                Else
                    If cmbSort.Text = "ターミナルデジット" Then
                        ' The last two characters of ptnum are the primary key, and kananame
                        ' breaks ties. For ptnum '12345', the start is 5-2+1 = 4, so the key is
                        ' '45'. The key is a column of the select, as DISTINCT and UNION need.
                        strWSelect1 = strWSelect1 & ",SUBSTR(p.ptnum,LENGTH(p.ptnum)-2+1,LENGTH(p.ptnum)) AS tdigit"
                        strOrderBy = " ORDER BY tdigit,kananame"
                    End If
                End If
            End If

            '---一覧形式
            If cmbDispType.Text = "詳細" Then

                ' zaiserial is zainum times ten plus one, so zainum 7 gives 71. Together with
                ' sryymd, it orders the detail rows of each patient.
                strWSelect1 = strWSelect1 & ",b.sryymd, t.srycd,t.name AS DName,a.zainum*10+1 as zaiserial, a.nyugaikbn, a.sryka"
                ' The detail columns come from tbl_tensu. That table is joined only in this mode,
                ' so the standard query does not read it.
                strWFrom = strWFrom & ",tbl_tensu t"

                ' With no code, every treatment of the period is listed, as in the standard mode.
                If strSCode.Length > 0 Then
                    strTCode = "t.srycd in(" & strSCode & ") AND "
                End If

                ' Branches 2 to 5 are copied from strWWhere1 before strWWhere1 itself is extended
                ' on the next step. If the order were swapped, every branch would also carry the
                ' srycd1 join and would return only rows that match both columns.
                strWWhere2 = strWWhere1 & " AND (" & strTCode & "t.srycd =a.srycd2 AND t.yukoedymd='99999999')"
                strWWhere3 = strWWhere1 & " AND (" & strTCode & "t.srycd =a.srycd3 AND t.yukoedymd='99999999')"
                strWWhere4 = strWWhere1 & " AND (" & strTCode & "t.srycd =a.srycd4 AND t.yukoedymd='99999999')"
                strWWhere5 = strWWhere1 & " AND (" & strTCode & "t.srycd =a.srycd5 AND t.yukoedymd='99999999')"

                ' For the first branch, the row is joined to tbl_tensu through srycd1. Only tensu
                ' rows whose yukoedymd equals the literal in the condition are used.
                strWWhere1 = strWWhere1 & " AND (" & strTCode & "t.srycd =a.srycd1 AND t.yukoedymd='99999999')"

                ' Detail rows are sorted by the chosen key first, then by treatment date and
                ' zaiserial.
                strOrderBy = strOrderBy & ",sryymd,zaiserial"

                ' Five SELECTs, one per code column, each with the same period conditions
                ' appended. UNION removes duplicate rows across the branches, and the single ORDER
                ' BY at the end sorts the combined result.
                intRet = Set_Data(strWSelect1 + strWFrom + strWWhere1 + strWWhereA _
                & " UNION " + strWSelect1 + strWFrom + strWWhere2 + strWWhereA _
                & " UNION " + strWSelect1 + strWFrom + strWWhere3 + strWWhereA _
                & " UNION " + strWSelect1 + strWFrom + strWWhere4 + strWWhereA _
                & " UNION " + strWSelect1 + strWFrom + strWWhere5 + strWWhereA _
                & strOrderBy)

            Else
                '---通常時

                intRet = Set_Data(strWSelect1 + strWFrom + strWWhere1 + strWWhereA & strOrderBy)

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal. For example,
    ''' O'Brien becomes O''Brien. A Nothing input gives an empty string.
    ''' </summary>
    Private Function Escape_SQLString(ByVal strValue As String) As String

        '---シングルクォートのエスケープ
        If strValue Is Nothing Then
            Return ""
        End If

        Return strValue.Replace("'", "''")

    End Function

    ''' <summary>
    ''' The order of steps matters here: settings are read before the connection string is built,
    ''' and the grid is created before its column visibility is set. The connection must be open
    ''' before ORCA_Get_Ka_Data is called.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intRet As Integer
        Dim i As Integer = 0
        Dim strCommandLine As String

        Dim frmKaniPass2 As frmKaniPass

        Try

            ' Module-level values set before the frmKaniPass dialog is shown. The result of that
            ' dialog is read back from intUserComplet.
            intFreeDay = 10
            strProductID1 = "FG"
            strProductID2 = "9KK"
            intPassHoushiki = 1
            strMemberHP = "http://www.example-vendor.example/pass/member_orca_shinryo_search_code.htm"

            frmKaniPass2 = New frmKaniPass
            frmKaniPass2.ShowInTaskbar = False
            frmKaniPass2.ShowDialog(Me)
            frmKaniPass2.Dispose()

            ' This exact command-line value sets intUserComplet to 1, whatever the dialog left
            ' there.
            strCommandLine = Get_CommandLine()
            If strCommandLine.Length > 0 AndAlso strCommandLine.Trim = "Debug55" Then
                intUserComplet = 1
            End If
            ' A value of -1 ends the whole application at once with End, so the rest of Load never
            ' runs.
            If intUserComplet = -1 Then
                End
            End If

            ' A value of 0 adds the trial marker to the window title.
            If intUserComplet = 0 Then
                Me.Text = Me.Text + "  (試用中)"
            End If

            intRet = Get_Sys()

            ' The manual menu item is enabled only when manual.pdf exists in the application
            ' folder.
            mnuHelpManual.Enabled = File.Exists(Get_AppPath2() & "\manual.pdf")

            '---ORCA 2 対応
            intRet = Get_Sys_ORCA2()

            ' Both pickers start at today's date, and then the start picker's text is overwritten
            ' with a fixed starting date.
            txtDay1.Value = Date.Today
            txtDay2.Value = Date.Today

            txtDay1.Text = DateTime.Parse("2006/01/01")

            ' The columns are created once, here; Set_Grid_Visible depends on them.
            intRet = Set_Grid()
            intRet = Set_Grid_Visible()

            '-----------------------------------------------------------------
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", _
                        "初回起動", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)

                ' Shown only when no ORCA address is stored, so that Create_Connection_Npgsql2 has
                ' settings to read.
                frmORCASetting3.ShowDialog(Me)

            End If

            '---Npgsql用設定
            strNpgsqlConnection = Create_Connection_Npgsql2()
            ' The connection and command are kept in module-level variables and stay open after
            ' Load, for use by the later queries.
            NpgsqlConn = New NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New NpgsqlCommand
            NpgsqlConn.Open()

            ' ToolTip1 is replaced here, so tooltips set by the reference buttons and cleared by
            ' the Leave handlers all go through this instance.
            ToolTip1 = New ToolTip()

            ToolTip1.InitialDelay = 500
            ToolTip1.ReshowDelay = 1000
            ToolTip1.AutoPopDelay = 10000
            ToolTip1.ShowAlways = True

            '---コンボボックス　科
            intORCAKaCount = ORCA_Get_Ka_Data()
            ' The department arrays are read from index 1 up to the returned count; a count of 0
            ' or less leaves the list empty.
            If intORCAKaCount > 0 Then
                For i = 1 To intORCAKaCount
                    cmbKa.Items.Add(strORCAKaCode(i) & "-" & strORCAKaName(i))
                Next
            End If

        Catch ex As Exception
            '---ORCA接続エラー時
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                ' The exception text is matched against the connection failure message. Only that
                ' case clears NpgsqlConnOpen; other errors show their raw message.
                MessageBox.Show("ORCAに接続できません。", _
                            "ORCA接続エラー", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, _
                                   "エラー", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try

        ' Searches and display changes are handled from here on.
        intFormLoad = 0

    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        Dim frmAboutBox As New frmAbout2

        frmAboutBox.ShowInTaskbar = False

        frmAboutBox.ShowDialog(Me)

        frmAboutBox.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opened through Shell_Open; the menu item is only enabled when the file was found at load
        ' time.
        Shell_Open(Get_AppPath2() + "\manual.pdf")
    End Sub

    Private Sub mnuHelpVerUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpVerUp.Click

        Dim intRet As Integer = 0

        strUpdateURL = "http://www.example-vendor.example/update/ORCA_Shinryo_Search_Code.html"

        ' strUpdateURL is set immediately before Auto_Update is called.
        intRet = Auto_Update()

    End Sub

    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click

        Dim frmOptionBox As New frmOption

        frmOptionBox.ShowInTaskbar = False

        frmOptionBox.ShowDialog(Me)

        frmOptionBox.Dispose()

    End Sub

    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click

        Dim frmORCASettingBox As New frmORCASetting3

        frmORCASettingBox.ShowInTaskbar = False

        frmORCASettingBox.ShowDialog(Me)

        frmORCASettingBox.Dispose()

    End Sub

    ''' <summary>
    ''' The ten Leave handlers clear the tooltip when their box is left empty, so a name chosen
    ''' earlier is not still shown for a box with no code.
    ''' </summary>
    Private Sub txtSCode01_Leave(sender As Object, e As EventArgs) Handles txtSCode01.Leave
        If txtSCode01.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode01, "")
        End If
    End Sub

    Private Sub txtSCode02_Leave(sender As Object, e As EventArgs) Handles txtSCode02.Leave
        If txtSCode02.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode02, "")
        End If
    End Sub

    Private Sub txtSCode03_Leave(sender As Object, e As EventArgs) Handles txtSCode03.Leave
        If txtSCode03.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode03, "")
        End If
    End Sub

    Private Sub txtSCode04_Leave(sender As Object, e As EventArgs) Handles txtSCode04.Leave
        If txtSCode04.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode04, "")
        End If
    End Sub

    Private Sub txtSCode05_Leave(sender As Object, e As EventArgs) Handles txtSCode05.Leave
        If txtSCode05.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode05, "")
        End If
    End Sub

    Private Sub txtSCode06_Leave(sender As Object, e As EventArgs) Handles txtSCode06.Leave
        If txtSCode06.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode06, "")
        End If
    End Sub

    Private Sub txtSCode07_Leave(sender As Object, e As EventArgs) Handles txtSCode07.Leave
        If txtSCode07.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode07, "")
        End If
    End Sub

    Private Sub txtSCode08_Leave(sender As Object, e As EventArgs) Handles txtSCode08.Leave
        If txtSCode08.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode08, "")
        End If
    End Sub

    Private Sub txtSCode09_Leave(sender As Object, e As EventArgs) Handles txtSCode09.Leave
        If txtSCode09.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode09, "")
        End If
    End Sub

    Private Sub txtSCode10_Leave(sender As Object, e As EventArgs) Handles txtSCode10.Leave
        If txtSCode10.Text.Length = 0 Then
            ToolTip1.SetToolTip(txtSCode10, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs the query and refills the grid. The method returns 0 when the query ran, even if it
    ''' returned no rows, and -1 when it failed. Column positions 0 to 10 must match the order
    ''' created by Set_Grid.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String) As Integer

        Dim intRet As Integer = -1
        Dim qRowCount As Integer
        Dim strPtNum As String, strKana As String, strName As String
        Dim strBirthday As String

        qRowCount = 0

        Dim strSex As String
        '------------------------------------------------------
        Try

            '---DGVクリア
            With dgvData
                ' The old rows are removed even when the new query fails, so a failed search
                ' leaves the grid empty.
                .Visible = False
                If .Rows.Count > 0 Then
                    .Rows.Clear()
                End If
                .Visible = True
            End With

            ' Only the period and the first code box are written to the log.
            intRet = Log_Write("検索開始", txtDay1.Text + "-" + txtDay2.Text + _
                               "-" + txtSCode01.Text)

            ' The result is read back through the shared NpgsqlDataRdr, and a -1 return means the
            ' query failed, with the text in NpgsqlErrorMsg.
            intRet = Execute_QueryNpgSQL_TimeOut(strWSQL, 1)

            Log_Write("検索終了", "")

            ' intRet is still -1 here, so leaving early returns -1.
            If intRet = -1 Then
                System.Windows.Forms.Cursor.Current = _
                System.Windows.Forms.Cursors.Default
                MessageBox.Show("エラー:" & NpgsqlErrorMsg, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            System.Windows.Forms.Cursor.Current = _
                    System.Windows.Forms.Cursors.WaitCursor

            '---データリーダーへデータあるかチェック！！
            If Not NpgsqlDataRdr Is Nothing AndAlso NpgsqlDataRdr.HasRows Then

                '---レコードがある場合
                '---データグリッドへ追加！！
                qRowCount = -1
                ' qRowCount starts at -1, so the first Rows.Add fills index 0 and each later row
                ' fills the next index.
                With dgvData
                    ' The form is disabled while the rows are read, so DoEvents below cannot start
                    ' another search or change the display type in the middle of the load.
                    Me.Enabled = False
                    .Visible = False
                    Do While NpgsqlDataRdr.Read
                        ' Values are converted with ToString and trimmed, so database nulls become
                        ' empty strings.
                        strPtNum = NpgsqlDataRdr("ptnum").ToString.Trim
                        strKana = NpgsqlDataRdr("kananame").ToString.Trim
                        strName = NpgsqlDataRdr("name").ToString.Trim

                        qRowCount = qRowCount + 1
                        .Rows.Add()
                        ' With strTokumeiMode other than "0", the number, kana and name are passed
                        ' through Convert_Tokumei with the mask character and numeric argument
                        ' shown, and the raw values never reach the grid.
                        If strTokumeiMode = "0" Then
                            .Rows(qRowCount).Cells(0).Value = strPtNum
                            .Rows(qRowCount).Cells(1).Value = strKana
                            .Rows(qRowCount).Cells(2).Value = strName
                        Else
                            .Rows(qRowCount).Cells(0).Value = Convert_Tokumei(strPtNum, 3, "X")
                            .Rows(qRowCount).Cells(1).Value = Convert_Tokumei(strKana, 2, "〇")
                            .Rows(qRowCount).Cells(2).Value = Convert_Tokumei(strName, 1, "〇")
                        End If

                        ' Only "2" gives 女; every other value, including an empty one, gives 男.
                        If NpgsqlDataRdr("sex").ToString = "2" Then
                            strSex = "女"
                        Else
                            strSex = "男"
                        End If

                        .Rows(qRowCount).Cells(3).Value = strSex

                        ' The birthday goes through Convert_ORCADate_Wareki2, while the treatment
                        ' date in column 8 uses Convert_ORCADate.
                        strBirthday = Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim)

                        .Rows(qRowCount).Cells(4).Value = strBirthday

                        .Rows(qRowCount).Cells(5).Value = NpgsqlDataRdr("home_tel1").ToString.Trim
                        .Rows(qRowCount).Cells(6).Value = NpgsqlDataRdr("home_post").ToString.Trim
                        ' The alias Address in the SELECT is unquoted, so PostgreSQL returns it in
                        ' lower case, and the reader looks it up as address.
                        .Rows(qRowCount).Cells(7).Value = NpgsqlDataRdr("address").ToString.Trim

                        ' Reads the display type at fill time. That matches the query only because
                        ' Set_Data runs right after cmdSearch_Click builds it, and the form stays
                        ' disabled during the read.
                        If cmbDispType.Text = "詳細" Then
                            .Rows(qRowCount).Cells(8).Value = Convert_ORCADate(NpgsqlDataRdr("sryymd").ToString.Trim)
                            .Rows(qRowCount).Cells(9).Value = NpgsqlDataRdr("srycd").ToString.Trim
                            .Rows(qRowCount).Cells(10).Value = NpgsqlDataRdr("Dname").ToString.Trim
                        End If

                        ' Lets the window repaint while a large result is being read.
                        Application.DoEvents()
                    Loop
                    .Visible = True
                    Me.Enabled = True
                End With
                NpgsqlDataRdr.Close()
            End If

            ' Reached both when rows were loaded and when the query returned none.
            intRet = 0

        Catch ex As Exception
            ' Restores the grid and the form that the read loop had hidden and disabled, so an
            ' error partway through the rows does not leave the window unusable.
            dgvData.Visible = True
            Me.Enabled = True
            System.Windows.Forms.Cursor.Current = _
                      System.Windows.Forms.Cursors.Default

            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        System.Windows.Forms.Cursor.Current = _
                      System.Windows.Forms.Cursors.Default

        ' Returns -1 when the query failed or when an exception was raised before this point.
        Return intRet

    End Function

    ''' <summary>
    ''' Creates the eleven grid columns once at load time. Their indexes 0 to 10 are fixed, and
    ''' Set_Data and Set_Grid_Visible write to and toggle them by number.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Dim intRet As Integer = 0
        Dim col As DataGridViewColumn

        System.Windows.Forms.Cursor.Current = _
        System.Windows.Forms.Cursors.WaitCursor
        Try

            With dgvData
                .Visible = False
                ' Rows are 30 pixels high, and row headers are centred.
                .RowTemplate.Height = 30
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '---列追加
                '---患者番号
                .Columns.Add("column1", "患者番号")
                ' The header texts given to Columns.Add are set again here; for column 3 the
                ' header is replaced with a shorter one.
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 80
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---フリガナ
                .Columns.Add("column2", "フリガナ")
                .Columns(1).HeaderText = "フリガナ"
                .Columns(1).Width = 140
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---患者名
                .Columns.Add("column3", "患者名")
                .Columns(2).HeaderText = "患者名"
                .Columns(2).Width = 120
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---性別
                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 30
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '---生年月日
                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '---TEL1
                .Columns.Add("column6", "電話番号")
                .Columns(5).HeaderText = "電話番号"
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '---郵便番号
                .Columns.Add("column7", "〒")
                .Columns(6).HeaderText = "〒"
                .Columns(6).Width = 60
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---住所
                .Columns.Add("column8", "住所")
                .Columns(7).HeaderText = "住所"
                .Columns(7).Width = 250
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---診療日
                .Columns.Add("column9", "診療日")
                .Columns(8).HeaderText = "診療日"
                .Columns(8).Width = 90
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '---コード
                .Columns.Add("column10", "コード")
                .Columns(9).HeaderText = "コード"
                .Columns(9).Width = 80
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '---コード名称
                .Columns.Add("column11", "名称")
                .Columns(10).HeaderText = "名称"
                .Columns(10).Width = 180
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' ソート不可で設定
            For Each col In dgvData.Columns
                ' Clicking a header does not re-sort the grid, so rows stay in the order set by
                ' the query's ORDER BY.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True

            intRet = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
               "エラー発生", _
               MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the grid can be left partly built and hidden, and the caller receives -1.
            intRet = -1
        End Try

        Return intRet

    End Function

    ''' <summary>
    ''' Shows the date, code and name columns only for the 詳細 display type; any other text hides
    ''' them. The function has no Return, so it yields the Integer default 0.
    ''' </summary>
    Public Function Set_Grid_Visible() As Integer

        Dim strDispType As String

        strDispType = cmbDispType.Text

        ' Columns 8 to 10 must already exist, which is why cmbDispType_TextChanged skips this call
        ' until loading has finished.
        With dgvData

            '---診療日
            .Columns(8).Visible = (strDispType = "詳細")

            '-----------------------------------------------
            '---コード
            .Columns(9).HeaderText = "コード"
            ' The header text of column 9 is reset on every call, so whatever text it had is
            ' restored to コード.
            .Columns(9).Visible = (strDispType = "詳細")

            '---名称
            .Columns(10).Visible = (strDispType = "詳細")

        End With

    End Function

End Class
