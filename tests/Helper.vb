<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'テストの共通部分：ダイアログへの応答、代役 ORCA データベースにつないだメイン画面
Module Helper

    '次に開く画面（型の名前で探す。MessageBox は MessageBoxForm、保存ダイアログは DialogForm）を、開いたところで操作する
    Public Sub OnDialog(ByVal strType As String, ByVal act As Action(Of Form))
        ' A WinForms timer ticks on the UI thread even while a modal dialog is running its message
        ' loop. It is disposed before act runs, so each call acts only once, even if act opens
        ' another dialog.
        Dim tmr As New Timer With {.Interval = 50}

        AddHandler tmr.Tick, Sub()
                                 ' The match is on the short type name and the form must be
                                 ' visible, so act only runs once the form is actually shown.
                                 Dim frm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = strType)
                                 If frm Is Nothing Then Exit Sub
                                 tmr.Dispose()
                                 act(frm)
                             End Sub
        tmr.Start()

    End Sub

    'MessageBox の本文を控えて閉じる（Yes/No では No）
    Public Sub OnMessage(ByVal lstMessages As List(Of String))
        OnDialog("MessageBoxForm", Sub(f)
                     ' The message box form has no public text, so its private field is read by
                     ' reflection. Setting DialogResult to No closes the box, which answers No to
                     ' Yes/No boxes.
                     lstMessages.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                     f.DialogResult = DialogResult.No
                 End Sub)
    End Sub

    '初回起動として、代役 ORCA への接続設定だけを書いたiniで、試用でメイン画面を開く
    Public Function Open_Main() As frmMain
        Dim frm As New frmMain

        ' Deleting the ini file makes this a first start: there is no FirstDay, so frmKaniPass
        ' offers the full trial, and only the two ORCA keys below differ from the defaults.
        IO.File.Delete(Get_IniFileName())
        WritePrivateProfileString("ORCA", "IPAddress", "127.0.0.1", Get_IniFileName())
        WritePrivateProfileString("ORCA", "Password", "orca", Get_IniFileName())

        ' This is armed before Show, so the timer is already polling when frmKaniPass appears and
        ' it picks the trial.
        OnDialog(NameOf(frmKaniPass), Sub(f) CType(f, frmKaniPass).cmdTrial.PerformClick())
        frm.Show()

        Return frm

    End Function

    Public Sub Search(ByVal frm As frmMain, ByVal datFrom As Date, ByVal datTo As Date)
        frm.txtSDay1.Value = datFrom
        frm.txtSDay2.Value = datTo
        frm.cmdSearch.PerformClick()
    End Sub

End Module
