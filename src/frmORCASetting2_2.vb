''' <summary>
''' Edits the ORCA connection settings held in basORCA's shared fields. Load copies them into the
''' text boxes. OK refuses an empty IP address and keeps the form open; otherwise it trims the
''' entries (the password is kept as typed), saves them with Put_Sys_ORCA2, and closes even if
''' saving failed. Cancel closes without changing anything.
''' </summary>
Public Class frmORCASetting2_2

    Private Sub frmORCASetting2_2_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPass.Text = strORCAPass
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click

        If txtIPAddress.Text.Trim.Length = 0 Then
            MessageBox.Show("ORCAのIPアドレスを入力して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtIPAddress.Focus()
            Exit Sub
        End If

        'iniファイルに保存し、次の接続に使う
        strORCAIPAddress = txtIPAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDBName.Text.Trim
        strORCAUser = txtUser.Text.Trim
        strORCAPass = txtPass.Text
        If Put_Sys_ORCA2() <> 0 Then
            MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
