Imports System.Runtime.ExceptionServices
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would: a timer of the running modal loop waits for a
''' window, then acts on it.
''' </summary>
Friend Module ProgramDriver

    Public Const TestDatabase As String = "Host=127.0.0.1;Database=orca;Username=orca;Password=orca"

    ''' <summary>The days-left text of the last trial dialog that Run_Program continued.</summary>
    Public strTrialText As String = ""

    Public Sub Exec_SQL(ByVal strSQL As String)
        Using cn As New NpgsqlConnection(TestDatabase)
            cn.Open()
            Using cmd As New NpgsqlCommand(strSQL, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A fresh ini file next to the program that points at the test database.</summary>
    Public Sub Reset_Settings()
        File.Delete(Get_AppPath2() & "\" & Get_AppExeName2() & ".ini")
        strORCAIPAddress = "127.0.0.1"
        strORCAIPAddress2 = ""
        intORCAKanjyaKeta = 5
        strORCA_DBID = "orca"
        strORCA_DBPass = "orca"
        intORCA_DBTimeOut = 600
        Put_Sys_ORCA2()
    End Sub

    ''' <summary>Once a shown form fits, stops waiting and runs act on it.</summary>
    Public Sub When_Open(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim tmrWait As New Timer With {.Interval = 100}
        AddHandler tmrWait.Tick, Sub()
                                     Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso fits(x))
                                     If f Is Nothing Then Return
                                     tmrWait.Stop()
                                     tmrWait.Dispose()
                                     act(f)
                                 End Sub
        tmrWait.Start()
    End Sub

    Public Sub When_Shown(Of T As Form)(ByVal act As Action(Of T))
        When_Open(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>Answers the next message box and adds its text to said.</summary>
    Public Sub Answer_Box(ByVal said As List(Of String), Optional ByVal answer As DialogResult = DialogResult.OK)
        When_Open(Function(f) f.GetType.Name = "MessageBoxForm",
                  Sub(f)
                      said.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                      f.DialogResult = answer
                  End Sub)
    End Sub

    ''' <summary>
    ''' Runs show (a modal loop); when a window is left waiting for half a minute, closes the top one
    ''' each second and fails, so that no test hangs.
    ''' </summary>
    Public Sub Run_Modal(ByVal show As Action)
        Dim blnTimedOut As Boolean = False
        Using tmrDog As New Timer With {.Interval = 30000}
            AddHandler tmrDog.Tick, Sub()
                                        blnTimedOut = True
                                        tmrDog.Interval = 1000
                                        If Application.OpenForms.Count > 0 Then
                                            Application.OpenForms(Application.OpenForms.Count - 1).Close()
                                        End If
                                    End Sub
            tmrDog.Start()
            show()
        End Using
        Assert.False(blnTimedOut, "a window was left waiting")
    End Sub

    ''' <summary>
    ''' Starts the program as Sub Main does, runs inTrial on the trial dialog and continues the
    ''' trial, runs body on the main window once its load has ended, then closes it.
    ''' </summary>
    Public Sub Run_Program(ByVal body As Action(Of frmMain), Optional ByVal inTrial As Action(Of frmKaniPass) = Nothing)
        Dim errBody As Exception = Nothing

        When_Shown(Of frmKaniPass)(Sub(p)
                                       strTrialText = p.lblFreeDay.Text
                                       Try
                                           If inTrial IsNot Nothing Then inTrial(p)
                                       Catch ex As Exception
                                           errBody = ex
                                       End Try
                                       p.cmdTrial.PerformClick()
                                   End Sub)
        When_Open(Function(f) TypeOf f Is frmMain AndAlso f.Text.EndsWith("(試用中)") AndAlso Application.OpenForms.Count = 1,
                  Sub(f)
                      Try
                          body(DirectCast(f, frmMain))
                      Catch ex As Exception
                          errBody = ex
                      End Try
                      f.Close()
                  End Sub)
        Run_Modal(AddressOf basORCA_Shinryo_Search_Code.Main)
        If errBody IsNot Nothing Then ExceptionDispatchInfo.Capture(errBody).Throw()
    End Sub

    ''' <summary>
    ''' Runs act with BROWSER set to a script that writes what it is handed to a file, which xdg-open
    ''' uses where no desktop is; returns what the script was handed, or "" after ten seconds.
    ''' </summary>
    Public Function Browser_Opened(ByVal act As Action) As String
        Dim strOut As String = Path.Combine(Path.GetTempPath(), "orca_browser.txt")
        Dim strScript As String = Path.Combine(Path.GetTempPath(), "orca_browser.sh")
        File.Delete(strOut)
        File.WriteAllText(strScript, String.Format("#!/bin/sh{0}printf %s ""$1"" > ""{1}.part"" && mv ""{1}.part"" ""{1}""{0}", vbLf, strOut))
        Diagnostics.Process.Start("chmod", "+x """ & strScript & """").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", strScript)

        act()
        For i As Integer = 1 To 100
            If File.Exists(strOut) Then Return File.ReadAllText(strOut)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

End Module
