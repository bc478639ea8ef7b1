Imports System.Text.RegularExpressions

''' <summary>
''' Helpers shared by the program: the ini file, the program's folder and command line, masking,
''' the log, the CSV export, opening a page or a file, the update check and the fields of the trial
''' dialog.
''' </summary>
Module basNetKyoutuu

    '---試用・登録 (frmKaniPass)
    Public intFreeDay As Integer
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    ''' <summary>
    ''' 1 registered, 0 trial, -1 ends the program. It starts at -1, so nothing but the trial
    ''' dialog lets the program run.
    ''' </summary>
    Public intUserComplet As Integer = -1

    '---バージョンアップ確認
    Public strUpdateURL As String = ""

    ''' <summary>
    ''' Reads a key of a section of a "[section]" / "key=value" text file into sbReturn, cut to
    ''' intSize - 1 characters. A missing file, section or key gives strDefault. Returns the
    ''' length read.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String,
                                            ByVal sbReturn As StringBuilder, ByVal intSize As Integer, ByVal strFileName As String) As Integer
        Dim strValue As String = strDefault
        Dim intEnd As Integer

        If File.Exists(strFileName) Then
            Dim strLines As New List(Of String)(File.ReadAllLines(strFileName))
            Dim intLine As Integer = Find_Key(strLines, strSection, strKey, intEnd)
            If intLine >= 0 Then
                strValue = strLines(intLine).Substring(strLines(intLine).IndexOf("="c) + 1).Trim
            End If
        End If

        If strValue.Length > intSize - 1 Then
            strValue = strValue.Substring(0, Math.Max(0, intSize - 1))
        End If
        sbReturn.Length = 0
        sbReturn.Append(strValue)
        Return strValue.Length
    End Function

    ''' <summary>
    ''' Writes a key of a section, replacing its line, adding it at the end of the section, or
    ''' adding the section (and the file) when missing. Returns 1 when written, 0 on failure.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String,
                                              ByVal strFileName As String) As Integer
        Dim strLines As New List(Of String)
        Dim intEnd As Integer

        Try
            If File.Exists(strFileName) Then
                strLines.AddRange(File.ReadAllLines(strFileName))
            End If

            Dim intLine As Integer = Find_Key(strLines, strSection, strKey, intEnd)
            If intLine >= 0 Then
                strLines(intLine) = strKey & "=" & strValue
            ElseIf intEnd >= 0 Then
                strLines.Insert(intEnd, strKey & "=" & strValue)
            Else
                strLines.Add("[" & strSection & "]")
                strLines.Add(strKey & "=" & strValue)
            End If

            File.WriteAllLines(strFileName, strLines)
        Catch ex As Exception
            Return 0
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' The line index of the key in the section, or -1. intEnd is the index after the section's
    ''' last key line, or -1 when the section is missing. Names compare without case.
    ''' </summary>
    Private Function Find_Key(ByVal strLines As List(Of String), ByVal strSection As String, ByVal strKey As String,
                              ByRef intEnd As Integer) As Integer
        Dim blnIn As Boolean = False
        Dim strLine As String

        intEnd = -1
        For i As Integer = 0 To strLines.Count - 1
            strLine = strLines(i).Trim
            If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                blnIn = String.Equals(strLine.Substring(1, strLine.Length - 2).Trim, strSection, StringComparison.OrdinalIgnoreCase)
                If blnIn Then intEnd = i + 1
            ElseIf blnIn AndAlso strLine.Contains("=") Then
                intEnd = i + 1
                If String.Equals(strLine.Substring(0, strLine.IndexOf("="c)).Trim, strKey, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The program's file name without its extension.
    ''' </summary>
    Public Function Get_AppExeName2() As String
        Return Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    ''' <summary>
    ''' The program's folder, without a trailing separator.
    ''' </summary>
    Public Function Get_AppPath2() As String
        Return Application.StartupPath.TrimEnd("\"c, "/"c)
    End Function

    ''' <summary>
    ''' The command-line arguments after the program's name, as one string.
    ''' </summary>
    Public Function Get_CommandLine() As String
        Return String.Join(" ", Environment.GetCommandLineArgs().Skip(1))
    End Function

    ''' <summary>
    ''' True when the text is a whole number.
    ''' </summary>
    Public Function Is_Numeric(ByVal strText As String) As Boolean
        Dim intValue As Integer
        Return Integer.TryParse(strText, intValue)
    End Function

    ''' <summary>
    ''' Keeps the first intKeep characters and puts strMask in place of each of the rest:
    ''' ("12345", 3, "X") gives "123XX".
    ''' </summary>
    Public Function Convert_Tokumei(ByVal strText As String, ByVal intKeep As Integer, ByVal strMask As String) As String
        If strText.Length <= intKeep Then
            Return strText
        End If
        Return strText.Substring(0, intKeep) & New String(strMask.Chars(0), strText.Length - intKeep)
    End Function

    ''' <summary>
    ''' Appends a dated line with both texts to "(program name).log" in the program's folder.
    ''' Returns 0 when written, -1 when not.
    ''' </summary>
    Public Function Log_Write(ByVal strTitle As String, ByVal strDetail As String) As Integer
        Try
            File.AppendAllText(Get_AppPath2() & "\" & Get_AppExeName2() & ".log",
                               DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & strTitle & vbTab & strDetail & vbCrLf)
        Catch ex As Exception
            Return -1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Asks for a file to save, suggesting strFileName in strFolder, or in the temporary folder
    ''' when strFolder is empty. Returns the chosen path, or empty text when cancelled.
    ''' </summary>
    Public Function Save_FileName(ByVal strFileName As String, ByVal strFolder As String, ByVal strFilter As String,
                                  ByVal strTitle As String) As String
        Using dlgSave As New SaveFileDialog
            dlgSave.FileName = strFileName
            dlgSave.InitialDirectory = If(strFolder.Length > 0, strFolder, Path.GetTempPath())
            dlgSave.Filter = strFilter
            dlgSave.Title = strTitle
            If dlgSave.ShowDialog() = DialogResult.OK Then
                Return dlgSave.FileName
            End If
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Writes the shown columns of the grid as CSV in Shift_JIS: a line of header texts, then a
    ''' line per row, each value in double quotes with inner quotes doubled. Returns 0 when
    ''' written, -1 when the file cannot be written.
    ''' </summary>
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        Dim colShow As List(Of DataGridViewColumn) = dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToList
        Dim Quote As Func(Of Object, String) = Function(v) """" & Convert.ToString(v).Replace("""", """""") & """"
        Dim sbCSV As New StringBuilder

        sbCSV.Append(String.Join(",", colShow.Select(Function(c) Quote(c.HeaderText))) & vbCrLf)
        For Each row As DataGridViewRow In dgv.Rows
            sbCSV.Append(String.Join(",", colShow.Select(Function(c) Quote(row.Cells(c.Index).Value))) & vbCrLf)
        Next

        Try
            File.WriteAllText(strFileName, sbCSV.ToString, Encoding.GetEncoding("shift_jis"))
        Catch ex As Exception
            Return -1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Opens a page or a file with the program the system gives it. Mono on Linux cannot open one
    ''' through Process.Start(name) (it throws "Cannot find the specified file"), so there the name
    ''' is handed to xdg-open, with "/" in place of "\" for a path built with "\".
    ''' </summary>
    Public Sub Shell_Open(ByVal strName As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & strName.Replace("\"c, "/"c) & """")
        Else
            Process.Start(strName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the page at strUpdateURL and compares the first version number written in it with
    ''' the program's own. Returns 1 when the page names a newer version, 0 when not, -1 when the
    ''' page cannot be read or names none.
    ''' </summary>
    Public Function Auto_Update() As Integer
        Dim verPage As Version
        Dim verOwn As Version = My.Application.Info.Version

        Try
            Using wcPage As New System.Net.WebClient
                wcPage.Encoding = Encoding.UTF8
                verPage = New Version(Regex.Match(wcPage.DownloadString(strUpdateURL), "\d+\.\d+\.\d+").Value)
            End Using
        Catch ex As Exception
            MessageBox.Show("バージョンアップ情報を読み込めませんでした。", "バージョンアップ確認",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        If verPage > New Version(verOwn.Major, verOwn.Minor, verOwn.Build) Then
            If MessageBox.Show("新しいバージョン " & verPage.ToString & " があります。" & vbCrLf & "ページを開きますか？",
                               "バージョンアップ確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Shell_Open(strUpdateURL)
            End If
            Return 1
        End If

        MessageBox.Show("最新バージョンです。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return 0
    End Function

End Module
