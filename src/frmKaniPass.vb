''' <summary>
''' Decides the licence state before the program runs. On load it records today as the first start
''' in the ini file if no date is there yet, then works out the remaining trial days from intFreeDay
''' and hides the trial button once none are left. When the form closes, intUserComplet holds 0
''' after cmdTrial, 1 after a pass that Check_Pass accepts, and -1 for cmdEnd or any other way of
''' closing.
''' </summary>
Public Class frmKaniPass

    Private Sub frmKaniPass_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim strFirstDay As String
        Dim datFirstDay As Date
        Dim intNokori As Integer = 0

        '終了または閉じたときは -1（プログラム終了）
        intUserComplet = -1

        '初回起動日（iniファイルになければ今日を記録）
        strFirstDay = Get_IniValue("KaniPass", "FirstDay", "")
        If strFirstDay.Length = 0 Then
            ' On the first start today is recorded, so the remaining days equal intFreeDay.
            strFirstDay = Date.Today.ToString("yyyyMMdd")
            WritePrivateProfileString("KaniPass", "FirstDay", strFirstDay, Get_IniFileName())
        End If

        '試用の残り日数（読めない日付や先の日付は試用終了とする）
        If Date.TryParseExact(strFirstDay, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, _
                              Globalization.DateTimeStyles.None, datFirstDay) AndAlso datFirstDay <= Date.Today Then
            ' With intFreeDay 7 and a first day eight days ago, 7 - 8 = -1, so the trial is over.
            ' A first day of today gives 7.
            intNokori = intFreeDay - (Date.Today - datFirstDay).Days
        End If

        If intNokori > 0 Then
            lblFreeDay.Text = "試用期間は残り " & intNokori.ToString & " 日です。"
        Else
            lblFreeDay.Text = "試用期間は終了しました。パスを登録して下さい。"
        End If
        cmdTrial.Visible = (intNokori > 0)

        lblProductID.Text = strProductID1 & "-" & strProductID2
        lblMemberHP.Text = strMemberHP

    End Sub

    Private Sub cmdTrial_Click(sender As System.Object, e As System.EventArgs) Handles cmdTrial.Click
        '制限付きで動作
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdEntry_Click(sender As System.Object, e As System.EventArgs) Handles cmdEntry.Click

        If txtPass.Text.Trim.Length = 0 Then
            MessageBox.Show("パスを入力して下さい。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The product ID parts and the pass method come from the shared module fields. The typed
        ' pass is trimmed before it is checked.
        If Check_Pass(strProductID1, strProductID2, intPassHoushiki, txtPass.Text.Trim) = False Then
            MessageBox.Show("パスが正しくありません。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        intUserComplet = 1
        Me.Close()

    End Sub

    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        intUserComplet = -1
        Me.Close()
    End Sub

    Private Sub lblMemberHP_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMemberHP.LinkClicked
        Process.Start(strMemberHP)
    End Sub

End Class
