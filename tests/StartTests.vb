''' <summary>
''' Opens the main window on a first start and checks the title suffix, the 37 grid columns, today's
''' month, and the department items; cmdEnd must dispose the window.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_OpensMainWindowInTrial_AndEndCloses()
        Dim frm As frmMain = Open_Main()

        Assert.EndsWith(" - 試用中", frm.Text)
        Assert.Equal(37, frm.dgvData.Columns.Count)
        Assert.Equal(Date.Today.ToString("yyyy/MM"), frm.txtSDay1.Text)
        Assert.Equal(New String() {"01-内科", "10-外科"}, frm.cmbSKa.Items.Cast(Of String).ToArray)

        frm.cmdEnd.PerformClick()
        Assert.True(frm.IsDisposed)

    End Sub

End Class
