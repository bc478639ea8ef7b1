Option Strict Off
Option Explicit On

Imports System
Imports Npgsql

Module basAccessDB

    ''' <summary>
    ''' Module-level fields are shared program-wide and are Nothing until assigned.
    ''' </summary>
    Public strReceCode As String
    Public strReceName As String

    '---ORCA接続 (frmMain_Load opens it and holds it for the session)
    Public NpgsqlConn As NpgsqlConnection
    Public NpgsqlCmd As NpgsqlCommand
    Public NpgsqlDataRdr As NpgsqlDataReader
    Public strNpgsqlConnection As String = ""
    Public NpgsqlErrorMsg As String = ""
    Public NpgsqlConnOpen As Boolean

    '---ORCA 診療科 (index 1 to intORCAKaCount)
    Public intORCAKaCount As Integer
    Public strORCAKaCode() As String
    Public strORCAKaName() As String

    ''' <summary>
    ''' The connection string for ORCA's database orca on port 5432. A backup address becomes the
    ''' second host, which the driver tries when the first cannot be reached.
    ''' </summary>
    Public Function Create_Connection_Npgsql2() As String
        Dim csbORCA As New NpgsqlConnectionStringBuilder

        csbORCA.Host = strORCAIPAddress
        If strORCAIPAddress2.Length > 0 Then
            csbORCA.Host = strORCAIPAddress & "," & strORCAIPAddress2
        End If
        csbORCA.Port = 5432
        csbORCA.Database = "orca"
        csbORCA.Username = strORCA_DBID
        csbORCA.Password = strORCA_DBPass

        Return csbORCA.ConnectionString
    End Function

    ''' <summary>
    ''' Runs the query on NpgsqlConn and leaves its rows in NpgsqlDataRdr. A failure is thrown to
    ''' the caller. intMode is the callers' row mode; every query here reads rows.
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Return Open_Reader(strSQL, 30)
    End Function

    ''' <summary>
    ''' As Execute_QueryNpgSQL, with intORCA_DBTimeOut seconds as the timeout. A failure returns -1
    ''' and leaves its message in NpgsqlErrorMsg.
    ''' </summary>
    Public Function Execute_QueryNpgSQL_TimeOut(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Try
            Return Open_Reader(strSQL, intORCA_DBTimeOut)
        Catch ex As Exception
            NpgsqlErrorMsg = ex.Message
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The reader of the previous query is closed first: a search that found no rows leaves it
    ''' open, and the connection runs one reader at a time. objValues fill $1, $2, ...
    ''' </summary>
    Private Function Open_Reader(ByVal strSQL As String, ByVal intTimeOut As Integer, ByVal ParamArray objValues() As Object) As Integer
        If NpgsqlDataRdr IsNot Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then
            NpgsqlDataRdr.Close()
        End If

        NpgsqlCmd.Connection = NpgsqlConn
        NpgsqlCmd.CommandText = strSQL
        NpgsqlCmd.CommandTimeout = intTimeOut
        NpgsqlCmd.Parameters.Clear()
        For Each objValue As Object In objValues
            NpgsqlCmd.Parameters.Add(New NpgsqlParameter With {.Value = objValue})
        Next
        NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()

        Return 0
    End Function

    ''' <summary>
    ''' Reads the departments (tbl_syskanri, kanricd 1005) into strORCAKaCode and strORCAKaName
    ''' from index 1 in code order and returns their count. The name is the first field of
    ''' kanritbl: 80 bytes in ORCA's EUC-JP layout, padded with spaces.
    ''' </summary>
    Public Function ORCA_Get_Ka_Data() As Integer
        Dim encEUC As Encoding = Encoding.GetEncoding("euc-jp")
        Dim bytKanri() As Byte
        Dim intCount As Integer = 0

        ReDim strORCAKaCode(0)
        ReDim strORCAKaName(0)

        Open_Reader("SELECT kbncd, kanritbl FROM tbl_syskanri WHERE kanricd = $1 ORDER BY kbncd", 30, "1005")
        Do While NpgsqlDataRdr.Read
            intCount = intCount + 1
            ReDim Preserve strORCAKaCode(intCount)
            ReDim Preserve strORCAKaName(intCount)
            strORCAKaCode(intCount) = NpgsqlDataRdr("kbncd").ToString.Trim
            bytKanri = encEUC.GetBytes(NpgsqlDataRdr("kanritbl").ToString)
            strORCAKaName(intCount) = encEUC.GetString(bytKanri, 0, Math.Min(80, bytKanri.Length)).Trim
        Loop
        NpgsqlDataRdr.Close()

        Return intCount
    End Function

    ''' <summary>
    ''' ORCA's 8-digit date (yyyymmdd) as yyyy/MM/dd; other text gives empty text.
    ''' </summary>
    Public Function Convert_ORCADate(ByVal strDate As String) As String
        Dim datValue As Date
        If Not Date.TryParseExact(strDate, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, datValue) Then
            Return ""
        End If
        Return datValue.ToString("yyyy\/MM\/dd")
    End Function

    ''' <summary>
    ''' ORCA's 8-digit date in the Japanese era, short: era letter, two-digit year, month, day,
    ''' e.g. S45.01.02 for 19700102. Other text, or a date before Meiji, gives empty text.
    ''' </summary>
    Public Function Convert_ORCADate_Wareki2(ByVal strDate As String) As String
        Dim datEra() As Date = {#5/1/2019#, #1/8/1989#, #12/25/1926#, #7/30/1912#, #9/8/1868#}
        Dim strEra As String = "RHSTM"
        Dim datValue As Date

        If Date.TryParseExact(strDate, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, datValue) Then
            For i As Integer = 0 To datEra.Length - 1
                If datValue >= datEra(i) Then
                    Return strEra.Chars(i) & (datValue.Year - datEra(i).Year + 1).ToString("00") & datValue.ToString(".MM.dd")
                End If
            Next
        End If
        Return ""
    End Function

End Module
