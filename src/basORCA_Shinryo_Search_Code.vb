Module basORCA_Shinryo_Search_Code
    Public strTokumeiMode As String = "0" 'Pro1.01.05 コメント氏名秘匿

    Public Function Get_Sys() As Integer
        Dim Rtn As Integer
        Dim sBuff As New System.Text.StringBuilder
        ' The buffer size is passed as the limit, so a stored value longer than 255 characters
        ' comes back cut short.
        sBuff.Capacity = 256

        Dim iniPath As String = System.Windows.Forms.Application.StartupPath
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
End Module
