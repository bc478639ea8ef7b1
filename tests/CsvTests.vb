Imports System.Text
Imports Microsoft.VisualBasic.FileIO

Public Class CsvTests

    ''' <summary>
    ''' The same three codes as SearchTests, whose Insert_Patients fills the rows exported here.
    ''' </summary>
    Const A As String = "111000110", B As String = "160000310", J As String = "112007410"

    Public Sub New()
        ' Each test starts from a fresh ini file and the same four patients, so no test depends on
        ' another's settings or rows.
        Reset_Settings()
        SearchTests.Insert_Patients()
    End Sub

    ''' <summary>CSV出力, answering the save dialog with strFile and the message box after it.</summary>
    Private Shared Sub Save_As(ByVal m As frmMain, ByVal strFile As String, ByVal said As List(Of String))
        ' The save dialog is found by its title, and the combo box whose text ends in ".csv" holds
        ' the file name. Answer_Box is armed before the accept click so it catches the message
        ' shown after saving.
        When_Open(Function(f) f.Text = "保存するファイル名",
                  Sub(f)
                      f.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = strFile
                      Answer_Box(said, DialogResult.Yes)
                      DirectCast(f.AcceptButton, Button).PerformClick()
                  End Sub)
        ' The click shows the save dialog modally, and the timer armed above fills it in from
        ' inside that loop.
        m.cmdOut.PerformClick()
    End Sub

    Private Shared Function Read_CSV(ByVal strFile As String) As List(Of String())
        Dim rows As New List(Of String())
        ' The file is read back in Shift_JIS, the encoding DGV2CSV writes. Quoted fields are on so
        ' the doubled quotes and the comma in one address come back as a single value.
        Using parser As New TextFieldParser(strFile, Encoding.GetEncoding("shift_jis"))
            parser.SetDelimiters(",")
            parser.HasFieldsEnclosedInQuotes = True
            Do Until parser.EndOfData
                rows.Add(parser.ReadFields())
            Loop
        End Using
        Return rows
    End Function

    <Fact>
    Public Sub CSV_holds_the_grid_as_shown()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Dim said As New List(Of String)
        Directory.CreateDirectory(strDir)
        Run_Program(Sub(m)
                        strTokumeiMode = "1"
                        SearchTests.Search(m, A, B, J)
                        Save_As(m, strDir & "/standard.csv", said)
                        Dim rows As List(Of String()) = Read_CSV(strDir & "/standard.csv")
                        Assert.Equal({"患者番号", "フリガナ", "患者名", "性", "生年月日", "電話番号", "〒", "住所"}, rows(0))
                        ' A header line and four patients give five lines.
                        Assert.Equal(5, rows.Count)
                        For r As Integer = 0 To 3
                            Assert.Equal(Enumerable.Range(0, 8).Select(Function(c) CStr(m.dgvData.Rows(r).Cells(c).Value)), rows(r + 1))
                        Next
                        ' With masking on, 00012 keeps three digits, its kana two characters and
                        ' its name one. The address keeps its quotes and its comma.
                        Assert.Equal({"000XX", "ワタ〇〇〇〇〇〇〇", "渡〇〇〇〇", "男", "S64.01.07", "03-4444", "1000004", "中央区 ""銀座"",4-4"}, rows(1))

                        m.cmbDispType.Text = "詳細"
                        SearchTests.Search(m, A)
                        Save_As(m, strDir & "/detail.csv", said)
                        rows = Read_CSV(strDir & "/detail.csv")
                        Assert.Equal({"診療日", "コード", "名称"}, rows(0).Skip(8))
                        Assert.Equal({"2026/01/13", A, "初診料"}, rows(1).Skip(8))
                    End Sub)
        strTokumeiMode = "0"
        Assert.Equal({"保存しました。", "保存しました。"}, said)
    End Sub

    <Fact>
    Public Sub CSV_needs_a_search_and_a_writable_file()
        Dim said As New List(Of String)
        Run_Program(Sub(m)
                        Answer_Box(said)
                        m.cmdOut.PerformClick()
                        SearchTests.Search(m, A)
                        ' /proc/version cannot be written, so the save fails and the error message
                        ' follows.
                        Save_As(m, "/proc/version", said)
                    End Sub)
        Assert.Equal({"検索を実行後に実行して下さい。", "エラーが発生しました。"}, said)
    End Sub

End Class
