''' <summary>
''' Lets the user search the tbl_tensu table by name and choose one entry, returning its code and
''' name to the caller through strReceCode and strReceName. On load the form builds a three-column
''' grid. Each search builds a SQL string and passes it to Set_Data, which empties the grid and
''' fills it from the shared NpgsqlDataRdr. 決定 copies the current row's first two cells into the
''' shared strings and closes the form.
''' </summary>
Public Class frmCodeMasterSearch
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing through this button always leaves both results blank for the caller.
        strReceCode = ""
        strReceName = ""
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' An empty grid means no search has run or nothing matched, so there is no row to return.
        If Me.dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索後に実行して下さい。", "決定", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            With Me.dgvData
                ' CurrentCellAddress.Y is the current cell's row index, and with FullRowSelect
                ' that is the highlighted row. Cells 0 and 1 hold the code and name that Set_Data
                ' writes.
                Dim nROW As Integer = .CurrentCellAddress.Y
                strReceCode = .Rows(nROW).Cells(0).Value
                strReceName = .Rows(nROW).Cells(1).Value
            End With
            Me.Close()
        End If
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim nRet As Integer
        Dim strSQL As String = "SELECT * FROM tbl_tensu"
        ' The yukoedymd filter is always present, so the name condition can simply be appended
        ' with AND.
        Dim strWhere As String = " WHERE yukoedymd='99999999'"
        ' Length is checked before trimming, so input of only spaces becomes the pattern '%' and
        ' matches every name.
        If Me.txtSName.Text.Length > 0 Then
            If Me.optKubun1.Checked Then
                ' optKubun1 gives a prefix match and the other option a contains match. Quotes are
                ' doubled, so ab'c becomes name Like 'ab''c%'.
                strWhere += " AND name Like '" & Me.txtSName.Text.Trim.Replace("'", "''") & "%'"
            Else
                strWhere += " AND name Like '%" & Me.txtSName.Text.Trim.Replace("'", "''") & "%'"
            End If
        End If
        ' The result is not used, because Set_Data reports its own errors.
        nRet = Set_Data(strSQL & strWhere)
    End Sub


    Private Sub frmCodeMasterSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon
        ' The caller reads these after the dialog closes; they stay empty unless 決定 sets them.
        strReceCode = ""
        strReceName = ""
        ' This is called only once, because each call to Set_Grid adds three more columns.
        Dim nRet As Integer = Set_Grid()
    End Sub

    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Dim ret As Integer = -1
        Dim nRow As Integer = 0

        Try
            With Me.dgvData
                .Visible = False
                ' The grid must start empty because nRow below assumes the first added row has
                ' index 0.
                If .Rows.Count > 0 Then
                    .Rows.Clear()
                End If
                .Visible = True

                ' The rows are read from NpgsqlDataRdr after this call. The return value is
                ' replaced by 0 once the reading finishes.
                ret = Execute_QueryNpgSQL(strWSQL, 1)
                Cursor.Current = Cursors.WaitCursor
                If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                    ' Starting at -1 and incrementing before each Add keeps nRow equal to the
                    ' index of the row just added.
                    nRow = -1

                    ' Disabled while the rows are read, so DoEvents below cannot start another
                    ' search in the middle of the load.
                    Me.Enabled = False
                    Me.dgvData.Visible = False
                    Do While NpgsqlDataRdr.Read()
                        nRow = nRow + 1

                        Me.dgvData.Rows.Add()
                        ' The fields srycd, name and ten go into the code, name and 点数薬価 columns
                        ' that Set_Grid created.
                        Me.dgvData.Rows(nRow).Cells(0).Value = NpgsqlDataRdr("srycd").ToString().Trim()
                        Me.dgvData.Rows(nRow).Cells(1).Value = NpgsqlDataRdr("name").ToString().Trim()
                        Me.dgvData.Rows(nRow).Cells(2).Value = NpgsqlDataRdr("ten").ToString().Trim()
                        Application.DoEvents()
                    Loop
                    Me.dgvData.Visible = True
                    Me.Enabled = True
                    NpgsqlDataRdr.Close()
                End If
                ' Any query that completes returns 0, even one with no rows. Only an exception
                ' leaves -1.
                ret = 0
            End With
        Catch ex As Exception
            ' The form and grid are restored here in case the failure happened during the read
            ' loop, which had disabled and hidden them.
            Me.dgvData.Visible = True
            Me.Enabled = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor.Current = Cursors.Default
        Return (ret)
    End Function

    Private Function Set_Grid() As Integer
        Dim ret As Integer = 0
        Dim col As DataGridViewColumn
        Cursor.Current = Cursors.WaitCursor
        Try
            With Me.dgvData
                .Visible = False
                .RowTemplate.Height = 30
                '全ての行のヘッダーのアライメントを設定
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column1", "レセ電コード")
                .Columns(0).HeaderText = "レセ電コード"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "名称")
                .Columns(1).HeaderText = "名称"
                .Columns(1).Width = 300
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "点数薬価")
                .Columns(2).HeaderText = "点数薬価"
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Sorting is turned off, so the rows stay in the order the reader returned them.
                For Each col In .Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                Me.dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .Visible = True
            End With
            ret = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ret = -1
        End Try
        Return (ret)
    End Function
End Class
