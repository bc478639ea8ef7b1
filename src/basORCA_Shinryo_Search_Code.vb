''' <summary>
''' Loads and saves the program's settings in an ini file named after the executable, and starts the
''' main form. Get_Sys and Put_Sys move the Option/Tokumei value in and out of strTokumeiMode.
''' Get_Sys_ORCA2 and Put_Sys_ORCA2 do the same for the ORCA2 connection fields through Get_Ini and
''' Put_Ini. The public fields are the shared state: until a Get_ call runs they hold their initial
''' values, and a Put_ call writes back whatever they hold then.
''' </summary>
Module basORCA_Shinryo_Search_Code
    Public strTokumeiMode As String = "0" 'Pro1.01.05 コメント氏名秘匿

    '---ORCA接続設定 (ORCA2 section of the ini file)
    Public strORCAIPAddress As String = ""
    Public strORCAIPAddress2 As String = ""
    Public intORCAKanjyaKeta As Integer
    Public strORCA_DBID As String = ""
    Public strORCA_DBPass As String = ""
    Public intORCA_DBTimeOut As Integer = 600

    Public Sub Main()
        ' Application.Run blocks until frmMain closes, so Main returns only when the program ends.
        System.Windows.Forms.Application.Run(frmMain)
    End Sub

    Public Function Get_Sys() As Integer
        Dim Rtn As Integer
        Dim sBuff As New System.Text.StringBuilder
        ' The buffer size is passed as the limit, so a stored value longer than 255 characters
        ' comes back cut short.
        sBuff.Capacity = 256

        Dim iniPath As String = System.Windows.Forms.Application.StartupPath
        ' A backslash is added only when missing, so the path never gets a doubled separator.
        If iniPath.EndsWith("\") = False Then iniPath += "\"
        iniPath += basNetKyoutuu.Get_AppExeName2() + ".ini"

        Rtn = basNetKyoutuu.GetPrivateProfileString("Option" _
                                                  , "Tokumei" _
                                                  , "0" _
                                                  , sBuff _
                                                  , sBuff.Capacity _
                                                  , iniPath)
        ' Missing file or key yields the default "0"; any other text is kept unchecked.
        strTokumeiMode = sBuff.ToString

        ' Callers get 0 in every case; the result of the ini read does not change it.
        Return (0)
    End Function

    Public Function Put_Sys() As Integer
        Dim Rtn As Integer

        Dim iniPath As String = System.Windows.Forms.Application.StartupPath
        If iniPath.EndsWith("\") = False Then iniPath += "\"
        ' Must match the path in Get_Sys so the saved value is read back.
        iniPath += basNetKyoutuu.Get_AppExeName2() + ".ini"

        Rtn = basNetKyoutuu.WritePrivateProfileString("Option" _
                                                    , "Tokumei" _
                                                    , strTokumeiMode _
                                                    , iniPath)

        Return (0)
    End Function

    Public Function Get_Sys_ORCA2() As Integer
        strORCAIPAddress = Get_Ini("ORCA2", "IPAddress", "")
        strORCAIPAddress2 = Get_Ini("ORCA2", "IPAddress2", "")
        ' Val reads the leading number of the text, so "12x" gives 12 and "abc" or an empty value
        ' gives 0.
        intORCAKanjyaKeta = Val(Get_Ini("ORCA2", "KanjyaKeta", "0"))
        strORCA_DBID = Get_Ini("ORCA2", "DBID", "")
        strORCA_DBPass = Get_Ini("ORCA2", "DBPass", "")
        ' The default "600" applies only when the key is absent; a key present but empty reads as
        ' "" and Val turns it into 0.
        intORCA_DBTimeOut = Val(Get_Ini("ORCA2", "DBTimeOut", "600"))

        Return (0)
    End Function

    Public Function Put_Sys_ORCA2() As Integer
        Put_Ini("ORCA2", "IPAddress", strORCAIPAddress)
        Put_Ini("ORCA2", "IPAddress2", strORCAIPAddress2)
        ' ToString writes plain digits, which Val in Get_Sys_ORCA2 reads back as the same integer.
        Put_Ini("ORCA2", "KanjyaKeta", intORCAKanjyaKeta.ToString)
        Put_Ini("ORCA2", "DBID", strORCA_DBID)
        Put_Ini("ORCA2", "DBPass", strORCA_DBPass)
        Put_Ini("ORCA2", "DBTimeOut", intORCA_DBTimeOut.ToString)

        Return (0)
    End Function

    ''' <summary>
    ''' A key of the ini file that Get_Sys reads, cut to 255 characters as there.
    ''' </summary>
    Public Function Get_Ini(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String) As String
        Dim sBuff As New System.Text.StringBuilder
        sBuff.Capacity = 256

        basNetKyoutuu.GetPrivateProfileString(strSection, strKey, strDefault, sBuff, sBuff.Capacity, Get_IniPath())
        Return sBuff.ToString
    End Function

    Public Sub Put_Ini(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String)
        ' The value goes to the same file Get_Ini reads, as both take their path from Get_IniPath.
        basNetKyoutuu.WritePrivateProfileString(strSection, strKey, strValue, Get_IniPath())
    End Sub

    Private Function Get_IniPath() As String
        ' Joins the folder and file name with a backslash without checking whether the folder
        ' already ends in one.
        Return basNetKyoutuu.Get_AppPath2() & "\" & basNetKyoutuu.Get_AppExeName2() & ".ini"
    End Function
End Module
