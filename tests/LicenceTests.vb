''' <summary>
''' Checks an expired trial. With FirstDay eight days back and intFreeDay 7 the remaining days are
''' -1, so the trial button is hidden. An empty pass and then a wrong pass each give their own
''' message; Check_Pass in basPassCheck returns False for every input. cmdEnd then leaves
''' intUserComplet at -1.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub Expired_OffersNoTrial_RefusesPasses_AndEnds()
        Dim lstMessages As New List(Of String)
        Dim blnTrial As Boolean = True

        WritePrivateProfileString("KaniPass", "FirstDay", Date.Today.AddDays(-8).ToString("yyyyMMdd"), Get_IniFileName())
        intFreeDay = 7
        ' Starting from 0 shows that the -1 at the end comes from the form itself.
        intUserComplet = 0

        OnDialog(NameOf(frmKaniPass), Sub(f)
                     Dim frm As frmKaniPass = CType(f, frmKaniPass)
                     blnTrial = frm.cmdTrial.Visible
                     OnMessage(lstMessages)
                     frm.cmdEntry.PerformClick()
                     frm.txtPass.Text = "ABCD-1234"
                     OnMessage(lstMessages)
                     frm.cmdEntry.PerformClick()
                     frm.cmdEnd.PerformClick()
                 End Sub)
        Using frm As New frmKaniPass
            frm.ShowDialog()
        End Using

        Assert.False(blnTrial)
        Assert.Equal(New String() {"パスを入力して下さい。", "パスが正しくありません。"}, lstMessages.ToArray)
        Assert.Equal(-1, intUserComplet)

    End Sub

End Class
