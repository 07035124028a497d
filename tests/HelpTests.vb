''' <summary>
''' Tests the update check against a local one-request page, and the Help menu of the main window.
''' The update test calls Auto_Update three times: with a newer version, an older version, and
''' nothing listening. It then compares the three captured messages, and OnMessage is armed before
''' each call because it catches only the next message box.
''' </summary>
Public Class HelpTests

    '127.0.0.1 でバージョンアップ確認のページを1回返す
    Private Function Serve_UpdatePage(ByVal strVersion As String) As Net.HttpListener
        Dim lsn As New Net.HttpListener
        ' The port is fixed, so each listener must be disposed before the next one starts; the
        ' Using block in the caller does this.
        lsn.Prefixes.Add("http://127.0.0.1:18631/")
        lsn.Start()
        ' Only the first request is answered. The page text carries the version that Auto_Update's
        ' regex picks up.
        lsn.BeginGetContext(Sub(ar)
                                Dim ctx As Net.HttpListenerContext = lsn.EndGetContext(ar)
                                Dim bytPage() As Byte = Text.Encoding.UTF8.GetBytes("<html><body>最新バージョン " & strVersion & "</body></html>")
                                ctx.Response.OutputStream.Write(bytPage, 0, bytPage.Length)
                                ctx.Response.Close()
                            End Sub, Nothing)
        Return lsn
    End Function

    <Fact>
    Public Sub UpdateCheck_SaysNewerOrNewest_OrCannotCheck()
        Dim lstMessages As New List(Of String)

        strUpdateURL = "http://127.0.0.1:18631/update/ORCA_Room_Rate.html"
        For Each strVersion As String In {"1.2.0.0", "0.9.5"}
            Using lsn As Net.HttpListener = Serve_UpdatePage(strVersion)
                OnMessage(lstMessages)
                Assert.Equal(0, Auto_Update())
            End Using
        Next
        ' By now the listener is disposed, so the download fails and -1 is expected.
        OnMessage(lstMessages)
        Assert.Equal(-1, Auto_Update())

        Assert.StartsWith("新しいバージョン 1.2.0.0 があります。（現在 1.0.0.0）", lstMessages(0))
        Assert.Equal("最新バージョン 1.0.0.0 です。", lstMessages(1))
        Assert.StartsWith("バージョンアップを確認できません。", lstMessages(2))

    End Sub

    <Fact>
    Public Sub ManualMenu_EnabledBesideManual_AboutShowsVersion()
        Dim strManual As String = IO.Path.Combine(Get_AppPath(), "manual.pdf")
        Dim strVersion As String = ""

        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "manual.pdf"), strManual, True)
        Dim frm As frmMain = Open_Main()
        ' The manual is removed right after opening, so the assertion depends on the menu state
        ' set while the form opened.
        IO.File.Delete(strManual)
        Assert.True(frm.mnuHelpManual.Enabled)

        OnDialog(NameOf(frmAbout2), Sub(f)
                     strVersion = CType(f, frmAbout2).lblVersion.Text
                     f.Close()
                 End Sub)
        frm.mnuHelpAbout.PerformClick()
        Assert.Equal("バージョン 1.0.0.0", strVersion)

        frm.Close()

    End Sub

End Class
