Imports System.Text

Public Class SettingsTests

    ''' <summary>
    ''' Fills every field of the connection dialog and saves, then clears the globals and reloads
    ''' them from the stored settings, so the test shows the values were written and not just kept
    ''' in memory.
    ''' </summary>
    <Fact>
    Public Sub Connection_settings_dialog_saves_what_was_typed()
        Reset_Settings()
        When_Shown(Of frmORCASetting3)(Sub(f)
                                           f.txtIPAdd.Text = "orca-main.example"
                                           f.txtIPAdd2.Text = "orca-backup.example"
                                           f.txtKeta.Text = "7"
                                           f.txtUser.Text = "ormaster"
                                           f.txtPass.Text = "secret"
                                           ' A non-numeric timeout does not block the save; the
                                           ' reload below reads the timeout back as 600, so "ten"
                                           ' is replaced by that value.
                                           f.txtTimeout.Text = "ten"
                                           f.cmdSave.PerformClick()
                                       End Sub)
        ' The handler is registered before the dialog is created, so it can drive the form once
        ' ShowDialog opens it.
        Run_Modal(Sub() Call New frmORCASetting3().ShowDialog())

        ' Every global is cleared first, so the assertions can only pass if Get_Sys_ORCA2 reads
        ' the values back.
        strORCAIPAddress = "" : strORCAIPAddress2 = "" : intORCAKanjyaKeta = 0 : strORCA_DBID = "" : strORCA_DBPass = "" : intORCA_DBTimeOut = 0
        Get_Sys_ORCA2()
        Assert.Equal({"orca-main.example", "orca-backup.example", "7", "ormaster", "secret", "600"},
                     {strORCAIPAddress, strORCAIPAddress2, intORCAKanjyaKeta.ToString, strORCA_DBID, strORCA_DBPass, intORCA_DBTimeOut.ToString})
        ' Both addresses go into one Host entry separated by a comma, while port 5432 and database
        ' orca come from the builder itself.
        Assert.Equal("Host=orca-main.example,orca-backup.example;Port=5432;Database=orca;Username=ormaster;Password=secret", Create_Connection_Npgsql2())
    End Sub

    ''' <summary>
    ''' Three saves are rejected here (no address, empty digits, non-numeric digits), and each one
    ''' shows the same prompt.
    ''' </summary>
    <Fact>
    Public Sub Connection_settings_need_the_address_and_the_digits()
        Dim said As New List(Of String)
        ' Deleting the ini first makes the final Get_Ini fall back to its default, which shows
        ' that no rejected save wrote anything.
        File.Delete(Get_AppPath2() & "\" & Get_AppExeName2() & ".ini")
        Get_Sys_ORCA2()
        When_Shown(Of frmORCASetting3)(Sub(f)
                                           f.txtKeta.Text = "5"
                                           Answer_Box(said)
                                           f.cmdSave.PerformClick()
                                           f.txtIPAdd.Text = "orca-main.example"
                                           f.txtKeta.Text = ""
                                           Answer_Box(said)
                                           f.cmdSave.PerformClick()
                                           f.txtKeta.Text = "five"
                                           Answer_Box(said)
                                           f.cmdSave.PerformClick()
                                           ' Cancel closes the dialog without another save
                                           ' attempt, which ends the modal run.
                                           f.cmdCancel.PerformClick()
                                       End Sub)
        Run_Modal(Sub() Call New frmORCASetting3().ShowDialog())

        Assert.Equal({"指定して下さい。", "指定して下さい。", "指定して下さい。"}, said)
        Assert.Equal("none", Get_Ini("ORCA2", "IPAddress", "none"))
    End Sub

    <Fact>
    Public Sub Ini_file_keeps_keys_by_section_and_cuts_long_values()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "orca_test.ini")
        Dim sb As New StringBuilder(256)
        File.Delete(strFile)

        ' When the file does not exist, the read copies the default and returns its length, which
        ' is 3 for "def".
        Assert.Equal(3, GetPrivateProfileString("A", "k", "def", sb, 256, strFile))
        Assert.Equal("def", sb.ToString)
        WritePrivateProfileString("A", "k", "1", strFile)
        WritePrivateProfileString("B", "k", "2", strFile)
        WritePrivateProfileString("A", "j", New String("x"c, 300), strFile)
        ' Rewriting A/k updates the existing line in place, so k=3 stays ahead of j and the key is
        ' not duplicated.
        WritePrivateProfileString("A", "k", "3", strFile)

        Assert.Equal({"[A]", "k=3", "j=" & New String("x"c, 300), "[B]", "k=2"}, File.ReadAllLines(strFile))
        GetPrivateProfileString("B", "k", "", sb, 256, strFile)
        Assert.Equal("2", sb.ToString)
        ' The 300-character value is stored in full but read back as 255 characters, because the
        ' 256-slot buffer keeps one slot for the terminator.
        Assert.Equal(255, GetPrivateProfileString("A", "j", "", sb, 256, strFile))
        ' Keys are looked up per section: j exists only in A, so reading it from B yields the
        ' default.
        GetPrivateProfileString("B", "j", "def", sb, 256, strFile)
        Assert.Equal("def", sb.ToString)
    End Sub

    <Fact>
    Public Sub Option_masks_the_next_search_and_is_kept()
        Dim masked As New List(Of String)
        Reset_Settings()
        SearchTests.Insert_Patients()
        Run_Program(Sub(m)
                        When_Shown(Of frmOption)(Sub(o)
                                                     ' Ticking the option and saving makes the next
                                                     ' search mask the ID column and both name columns.
                                                     o.chkTokumei.Checked = True
                                                     o.cmdSave.PerformClick()
                                                 End Sub)
                        m.mnuToolOption.PerformClick()
                        SearchTests.Search(m, "111000110")
                        For i As Integer = 0 To 2
                            masked.Add(SearchTests.Column(m, i)(1))
                        Next
                    End Sub)

        Assert.Equal({"001XX", "スズ〇〇〇〇", "鈴〇〇〇〇"}, masked)
        ' Clearing the mode and reloading with Get_Sys shows the option was persisted; the final
        ' reset keeps the mode from leaking into other tests.
        strTokumeiMode = "0"
        Get_Sys()
        Assert.Equal("1", strTokumeiMode)
        strTokumeiMode = "0"
    End Sub

End Class
