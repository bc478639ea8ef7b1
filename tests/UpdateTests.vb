Imports System.Net
Imports System.Text

Public Class UpdateTests

    <Fact>
    Public Sub Update_check_compares_the_pages_version_with_the_programs()
        Dim strOwn As String = GetType(frmMain).Assembly.GetName().Version.ToString(3)
        Dim said As New List(Of String)
        Dim results As New List(Of Integer)
        ' Binding to port 0 lets the system pick a free port; the listener is stopped at once so
        ' HttpListener can take that port.
        Dim finder As New Sockets.TcpListener(IPAddress.Loopback, 0)
        finder.Start()
        Dim strSite As String = "http://127.0.0.1:" & DirectCast(finder.LocalEndpoint, IPEndPoint).Port & "/"
        finder.Stop()

        Using server As New HttpListener
            server.Prefixes.Add(strSite)
            server.Start()
            Threading.Tasks.Task.Run(Sub()
                                         Do While server.IsListening
                                             Dim ctx As HttpListenerContext = server.GetContext()
                                             ' new.html advertises 99.0.1, above the program's own
                                             ' version, and the other pages advertise the
                                             ' program's own version, so the check sees a newer
                                             ' page, an equal page and, through the 404, an
                                             ' unreadable one.
                                             Dim bytPage() As Byte = Encoding.UTF8.GetBytes("<p>最新版 Ver " & If(ctx.Request.Url.AbsolutePath = "/new.html", "99.0.1", strOwn) & " 2026/12/01</p>")
                                             If ctx.Request.Url.AbsolutePath = "/missing.html" Then
                                                 ctx.Response.StatusCode = 404
                                             Else
                                                 ctx.Response.OutputStream.Write(bytPage, 0, bytPage.Length)
                                             End If
                                             ctx.Response.Close()
                                         Loop
                                     End Sub)
            For Each strPage As String In {"new.html", "same.html", "missing.html"}
                strUpdateURL = strSite & strPage
                ' The queued No answers the prompt that offers the newer version; the other two
                ' pages only produce informational messages.
                Answer_Box(said, DialogResult.No)
                Run_Modal(Sub() results.Add(Auto_Update()))
            Next
        End Using

        ' The results are 1 for a newer version, 0 for the same version, and -1 when the page
        ' could not be read.
        Assert.Equal({1, 0, -1}, results)
        Assert.Contains("99.0.1", said(0))
        Assert.Equal({"最新バージョンです。", "バージョンアップ情報を読み込めませんでした。"}, said.Skip(1))
    End Sub

    <Fact>
    Public Sub Manual_menu_opens_the_manual_beside_the_program()
        Dim strManual As String = Path.Combine(Get_AppPath2(), "manual.pdf")
        Reset_Settings()
        ' A stub file is enough, because the menu only has to pass the path beside the executable
        ' to the browser opener; Finally removes it so later tests start clean.
        File.WriteAllText(strManual, "%PDF-1.4")
        Try
            Assert.Equal(strManual, Browser_Opened(Sub() Run_Program(Sub(m) m.mnuHelpManual.PerformClick())))
        Finally
            File.Delete(strManual)
        End Try
    End Sub

End Class
