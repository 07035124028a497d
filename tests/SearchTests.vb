''' <summary>
''' Drives frmMain's search against the ORCA database configured by Open_Main. It checks the grid,
''' the count in the caption, department filtering with terminal-digit order, anonymous display, and
''' CSV export. Each test opens its own main window from a fresh ini file and closes it at the end.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub Search_TotalsRoomRatesPerPatientAndDay()
        Dim frm As frmMain = Open_Main()

        Search(frm, #11/1/2026#, #12/1/2026#)

        Dim rows = frm.dgvData.Rows
        Assert.Equal("検索結果  4件", frm.GroupBox2.Text)
        ' There are four patient-month rows plus one totals row, so the grid has 5 rows while the
        ' caption says 4.
        Assert.Equal(5, rows.Count)
        Assert.Equal({"00012", "山田 太郎", "ヤマダ タロウ", "男", "2026/11"}, Enumerable.Range(0, 5).Select(Function(i) rows(0).Cells(i).Value).ToArray)
        ' Column 5 holds the month's total and column 6 the first day, for example 15000 for the
        ' month and 3000 on day 1.
        Assert.Equal(15000, rows(0).Cells(5).Value)
        Assert.Equal(3000, rows(0).Cells(6).Value)
        Assert.Equal(5500, rows(1).Cells(6).Value)
        Assert.Equal("女", rows(3).Cells(3).Value)
        Assert.Equal("合計：4件", rows(4).Cells(2).Value)
        ' The totals row sums each column over the four rows: 70000 for the month and 8500 for day
        ' 1.
        Assert.Equal(70000, rows(4).Cells(5).Value)
        Assert.Equal(8500, rows(4).Cells(6).Value)

        '診療科のコードで絞り、ターミナルデジット（下2桁）順
        frm.cmbSKa.Text = "10-外科"
        frm.optDegit.Checked = True
        frm.cmdSearch.PerformClick()
        Assert.Equal({"00103", "00021", ""}, rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value).ToArray)

        frm.Close()

    End Sub

    <Fact>
    Public Sub Search_NothingFound_ThenRowsFound()
        Dim frm As frmMain = Open_Main()

        ' A day with no data gives no rows at all, not even a totals row.
        Search(frm, #1/1/2025#, #1/1/2025#)
        Assert.Equal("検索結果  0件", frm.GroupBox2.Text)
        Assert.Equal(0, frm.dgvData.Rows.Count)

        Search(frm, #12/1/2026#, #12/1/2026#)
        Assert.Equal("検索結果  2件", frm.GroupBox2.Text)

        frm.Close()

    End Sub

    <Fact>
    Public Sub Anonymous_SavedByOption_MasksSearch()
        Dim frm As frmMain = Open_Main()

        OnDialog(NameOf(frmOption), Sub(f)
                     CType(f, frmOption).chkTokumei.Checked = True
                     CType(f, frmOption).cmdOK.PerformClick()
                 End Sub)
        frm.mnuToolOption.PerformClick()
        ' Clearing the field and reading it back with Get_Sys shows that "1" was really saved to
        ' the ini file.
        strTokumeiMode = "0"
        Get_Sys()
        Assert.Equal("1", strTokumeiMode)

        Search(frm, #11/1/2026#, #11/1/2026#)
        ' The patient number keeps 3 characters and both names keep 1, for example "山田 太郎" becomes
        ' "山〇〇〇〇".
        Assert.Equal({"000XX", "山〇〇〇〇", "ヤマダ〇〇〇〇"}, Enumerable.Range(0, 3).Select(Function(i) frm.dgvData.Rows(0).Cells(i).Value).ToArray)
        Assert.Equal("12", Convert_Tokumei("12", 3, "X"))

        frm.Close()

    End Sub

    <Fact>
    Public Sub Csv_SavesGridAsShiftJis()
        Dim frm As frmMain = Open_Main()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath, "室料差額.csv")
        Dim lstMessages As New List(Of String)

        IO.File.Delete(strFile)
        Search(frm, #11/1/2026#, #11/1/2026#)
        '保存ダイアログでファイル名を入れて保存
        OnDialog("DialogForm", Sub(f)
                     ' Walks the save dialog's controls depth-first with a stack. The combo box
                     ' holding the suggested .csv name gets the temp path instead.
                     Dim stkCtl As New Stack(Of Control)(f.Controls.Cast(Of Control))
                     Do While stkCtl.Count > 0
                         Dim ctl As Control = stkCtl.Pop
                         If TypeOf ctl Is ComboBox AndAlso ctl.Text.EndsWith(".csv") Then ctl.Text = strFile
                         For Each ctlChild As Control In ctl.Controls : stkCtl.Push(ctlChild) : Next
                     Loop
                     OnMessage(lstMessages)
                     CType(f.AcceptButton, Button).PerformClick()
                 End Sub)
        frm.cmdOUT.PerformClick()

        ' The file is read as Shift_JIS and split on CRLF, the same encoding and line ending that
        ' DGV2CSV writes.
        Dim strLines() As String = IO.File.ReadAllText(strFile, Text.Encoding.GetEncoding("shift_jis")).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal({strFile & "に保存しました。"}, lstMessages.ToArray)
        Assert.StartsWith("患者番号,氏名,フリガナ,性別,診療月,室料差額,1日,2日,", strLines(0))
        Assert.StartsWith("00012,山田 太郎,ヤマダ タロウ,男,2026/11,15000,3000,3000,3000,3000,3000,0,", strLines(1))
        Assert.StartsWith(",,合計：2件,,,45000,", strLines(3))
        ' A folder that does not exist makes the writer throw, which DGV2CSV turns into -1.
        Assert.NotEqual(0, DGV2CSV(frm.dgvData, "/nonexistent/室料差額.csv"))

        frm.Close()

    End Sub

End Class
