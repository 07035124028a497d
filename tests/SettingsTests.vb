''' <summary>
''' Checks the ORCA settings dialog and the ini routines. The settings test enters values through
''' the dialog, then rereads the ini file to see which connection string would be used. The ini test
''' covers the default value, truncation by size, and in-place rewriting of one section alongside
''' another.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub OrcaSetting_RefusesEmptyAddress_SavesWhatTheConnectionUses()
        Dim lstMessages As New List(Of String)

        ' A fresh ini file makes Get_Sys_ORCA2 load the defaults into the dialog.
        IO.File.Delete(Get_IniFileName())
        Get_Sys_ORCA2()
        OnDialog(NameOf(frmORCASetting2_2), Sub(f)
                     Dim frm As frmORCASetting2_2 = CType(f, frmORCASetting2_2)
                     OnMessage(lstMessages)
                     ' This first OK has an empty address, so it only gives the message and the
                     ' form stays open for the second OK.
                     frm.cmdOK.PerformClick()
                     frm.txtIPAddress.Text = "127.0.0.2"
                     frm.txtPort.Text = "5433"
                     frm.cmdOK.PerformClick()
                 End Sub)
        Using frm As New frmORCASetting2_2
            frm.ShowDialog()
        End Using

        ' Clearing the address and rereading shows that the values come from the saved file.
        strORCAIPAddress = ""
        Get_Sys_ORCA2()
        Assert.Equal({"ORCAのIPアドレスを入力して下さい。"}, lstMessages.ToArray)
        ' The port comes from the dialog, the database and user are the defaults, and the password
        ' is empty.
        Assert.Equal("Host=127.0.0.2;Port=5433;Database=orca;Username=orca;Password=", Create_Connection_Npgsql2())

    End Sub

    <Fact>
    Public Sub Ini_DefaultSizeCapAndRewrite()
        Dim strFile As String = IO.Path.GetTempFileName()
        Dim sb As New Text.StringBuilder(256)

        ' GetTempFileName leaves an empty file, so the default "def" is returned with length 3.
        Assert.Equal(3, GetPrivateProfileString("Option", "Tokumei", "def", sb, 256, strFile))
        Assert.Equal("def", sb.ToString)

        WritePrivateProfileString("Option", "Tokumei", "abcdef", strFile)
        WritePrivateProfileString("Other", "Tokumei", "x", strFile)
        ' The existing key is replaced on its own line, so [Other], added after it, stays in
        ' place.
        WritePrivateProfileString("Option", "Tokumei", "1234567", strFile)
        ' With nSize 5, "1234567" is cut to 4 characters.
        Assert.Equal(4, GetPrivateProfileString("Option", "Tokumei", "", sb, 5, strFile))
        Assert.Equal("1234", sb.ToString)
        Assert.Equal({"[Option]", "Tokumei=1234567", "[Other]", "Tokumei=x"}, IO.File.ReadAllLines(strFile))

    End Sub

End Class
