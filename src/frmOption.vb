Public Class frmOption

    Private Sub frmOption_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        chkTokumei.Checked = (strTokumeiMode <> "0")
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click

        '匿名表示の設定をiniファイルに保存
        If chkTokumei.Checked = True Then
            strTokumeiMode = "1"
        Else
            strTokumeiMode = "0"
        End If
        Put_Sys()

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
