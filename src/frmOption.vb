''' <summary>
''' Edits the anonymous display setting. The check box is ticked when strTokumeiMode is anything but
''' "0". OK writes "1" or "0" back and saves it with Put_Sys, closing even when saving fails.
''' </summary>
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
        If Put_Sys() <> 0 Then
            MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
