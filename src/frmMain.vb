''' <summary>
''' Builds a monthly per-patient report of extra room charges from a PostgreSQL database reached
''' through Npgsql, and lets the user export it to CSV. On load it runs a licence dialog, reads
''' command-line options and settings, builds the grid's 37 columns, opens the shared connection and
''' fills the department combo and the room-rate table. A search click assembles the SQL from the
''' month range, department and sort choice and hands it to Set_Data, which maps each day's room
''' code to a charge and adds a totals row. Set_Grid must run once before any search, because
''' Set_Data writes cells by fixed column index.
''' </summary>
Public Class frmMain

    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub cmdOUT_Click(sender As System.Object, e As System.EventArgs) Handles cmdOUT.Click

        Dim intRtn As Integer
        Dim intj As Integer = 0
        Dim strFileName As String
        Dim strSaveFileName As String

        Try

            If dgvData.Rows.Count > 0 Then

                ' Columns 5 to 36 hold the monthly total and days 1 to 31; they are switched to a
                ' format without thousands separators only while the export runs.
                For intj = 5 To 36
                    dgvData.Columns(intj).DefaultCellStyle.Format = "###0"
                Next

                '出力するCSV(ANSI)ファイル名
                strFileName = " 室料差額集計-" & Date.Now.ToString("yyyyMMdd-HHmmss") + ".csv"

                ' The default name starts with a space, then the report title and a
                ' yyyyMMdd-HHmmss timestamp; an empty result means no file was chosen and nothing
                ' is written.
                strSaveFileName = Save_FileName(strFileName, Get_AppPath(), _
                                                "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", _
                                                "保存ファイル名")

                If strSaveFileName.Length > 0 Then
                    'CSVファイルに保存
                    intRtn = DGV2CSV(dgvData, strSaveFileName)
                    ' DGV2CSV returning 0 is taken as success; any other value shows the generic
                    ' failure message.
                    If intRtn = 0 Then
                        MessageBox.Show(strSaveFileName & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If

            ' Restores the grouped "#,##0" display format from Set_Grid; this runs even when the
            ' grid had no rows, so it is harmless when nothing was exported.
            For intj = 5 To 36
                dgvData.Columns(intj).DefaultCellStyle.Format = "#,##0"
            Next

        Catch ex As Exception
            ' Any exception from the dialog or export lands here, and the format-restoring loop
            ' above is then skipped.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click

        Dim intRtn As Integer
        Dim strWWWhere As String = ""
        Dim strWWOrder As String = ""
        Dim strYYYYMM1 As String
        Dim strYYYYMM2 As String

        Dim strSql1 As String
        Dim strSql2 As String
        Dim strSql3 As String

        ' Slashes are removed so the picker text can be compared as text with sryym. For example,
        ' if the picker shows 2024/04, the value becomes 202404.
        strYYYYMM1 = txtSDay1.Text.Replace("/", "")
        strYYYYMM2 = txtSDay2.Text.Replace("/", "")

        strSql1 = "select ptnum,tbl_ptinf.kananame,tbl_ptinf.name,tbl_ptinf.sex,tbl_ptinf.birthday" & _
                  " ,tbl_nyuinacct.*"
        strSql2 = " from tbl_nyuinacct INNER JOIN tbl_ptinf ON tbl_nyuinacct.ptid=tbl_ptinf.ptid" & _
                  " INNER JOIN tbl_ptnum ON tbl_ptinf.ptid=tbl_ptnum.ptid"
        ' Only accounts with zaiskbkbn '3' and a positive zaikaisu are read. The month range uses
        ' BETWEEN, so both end months are included.
        strSql3 = " where zaiskbkbn='3' AND zaikaisu>0" & _
                  " AND sryym Between '" & strYYYYMM1 & "' And '" & strYYYYMM2 & "'"

        ' An empty department box adds no department filter, so every department in the month
        ' range is returned.
        If cmbSKa.Text.Length > 0 Then
            Dim strSKa() As String

            ' Only the text before the first hyphen is used as the department code, e.g. "01-xxx"
            ' gives "01". Single quotes are doubled so the value stays one SQL literal.
            strSKa = cmbSKa.Text.Split("-"c)
            strSql3 = strSql3 & " AND sryka='" & strSKa(0).Replace("'", "''") & "'"

        End If

        ' If none of the three options is checked, strWWOrder stays empty and the rows come back
        ' in the database's own order.
        If optCode.Checked = True Then
            strWWOrder = " order by ptnum"
        ElseIf optKana.Checked = True Then
            strWWOrder = " order by kananame"
        ElseIf optDegit.Checked = True Then
            ' Sorts by the last two characters of ptnum, then by the full number. SUBSTR starts at
            ' LENGTH-1, so for "00123" (length 5) it starts at position 4 and yields "23".
            strWWOrder = " ORDER BY SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)),ptnum"
        End If

        ' strWWWhere is always empty here, so the query is just the three parts plus the ordering.
        intRtn = Set_Data(strSql1 & strSql2 & strSql3 & strWWWhere & strWWOrder)

    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim intRtn As Integer
        Dim frm20 As frmKaniPass
        Dim strCom As String

        Try
            ' These shared values are assigned first, ahead of the licence dialog and the
            ' intUserComplet checks below.
            intFreeDay = 7
            strProductID1 = "8YE"
            strProductID2 = "KL"
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor-site.example/pass/member_orca_room_rate.htm"

            frm20 = New frmKaniPass
            frm20.ShowInTaskbar = False
            frm20.ShowDialog(Me)
            frm20.Dispose()

            '引数チェック
            strCom = Get_CommandLine()
            ' If the command line contains the marker "Debug55", the full-use and debug flags are
            ' set, and the marker is removed before the rest is stored in strStartUpCommand.
            If strCom.Length > 0 AndAlso strCom.IndexOf("Debug55") >= 0 Then
                intUserComplet = 1
                intDedbugMode = 1
                strCom = strCom.Replace("Debug55", "").Trim
            End If

            '引数をグローバル領域に保存
            strStartUpCommand = strCom

            ' intUserComplet -1 ends the whole application at once with End. A value of 0 keeps it
            ' running with the trial suffix added to the title.
            If intUserComplet = -1 Then
                End
            End If
            If intUserComplet = 0 Then
                '制限付きで動作
                Me.Text = Me.Text & " - 試用中"
            End If

            intRtn = Get_Sys()

            ' Set_Grid adds the columns and runs only here; calling it again would add a second
            ' set of columns.
            intRtn = Set_Grid()

            intRtn = Get_Sys_ORCA2()

            ' The manual menu item is enabled only if manual.pdf exists next to the application at
            ' load time.
            mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath() & "\manual.pdf")

            ' On first start, with no server address stored, the settings dialog is shown before
            ' the connection string is built from those settings.
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2_2.ShowDialog(Me)
            End If

            ' The connection and command are kept in shared fields and opened once here. Later
            ' queries through Execute_QueryNpgSQL rely on this open connection.
            strNpgsqlConnection = Create_Connection_Npgsql2()
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand()
            NpgsqlConn.Open()

            txtSDay1.Value = Date.Today
            txtSDay2.Value = Date.Today

            ' The department combo is filled only when at least one department was read. Otherwise
            ' it stays empty and searches run without a department filter.
            intORCAKaCount = ORCA_Get_Ka_Data()

            If intORCAKaCount > 0 Then
                intRtn = Add_Ka_Data2CombBox(cmbSKa)
            End If

            ' The room-rate table loaded here is what Set_Data indexes with each day's room code.
            intRtn = ORCA_Get_Room_Rate()

        Catch ex As Exception

            ' A connection failure is recognised by a fragment of the exception message text. Only
            ' that case clears NpgsqlConnOpen; any other error just shows its message. Either way,
            ' the remaining load steps after the failing one are skipped.
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try

    End Sub

    Private Sub mnuFileEnd_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim frm As frmAbout2

        frm = New frmAbout2
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        frm.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opens the PDF with whatever program the system associates with it; the menu is only
        ' enabled if the file existed at load.
        Process.Start(Get_AppPath() & "\manual.pdf")
    End Sub

    Private Sub mnuHelpVerUp_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpVerUp.Click

        Dim intRtn As Integer = 0

        ' Auto_Update reads the target from the shared strUpdateURL, so it is set just before the
        ' call.
        strUpdateURL = "http://www.vendor-site.example/update/ORCA_Room_Rate.html"
        intRtn = Auto_Update()

    End Sub

    Private Sub mnuToolOption_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolOption.Click
        Dim frm As frmOption

        frm = New frmOption
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        frm.Dispose()

    End Sub

    Private Sub mnuToolORCA_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolORCA.Click
        Dim frm As frmORCASetting2_2

        frm = New frmORCASetting2_2
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Clears the grid, runs the given query and fills one row per result record. After the last
    ''' record it adds a totals row. It returns 0 on success; after an exception it returns the
    ''' value Execute_QueryNpgSQL gave.
    ''' </summary>
    Private Function Set_Data(ByVal strWWSQL As String) As Integer

        Dim intRtn As Integer = 0
        Dim intRecord As Integer = 0
        Dim intCurrRec As Integer = 0
        Dim strWork As String
        Dim intClm As Integer
        Dim intC As Integer = 0
        Dim intHiduke As Integer
        Dim intRoom_Cord As Integer
        Dim intRoom_Rate As Integer

        ' Index 0 collects the grand total, and indexes 1 to 31 collect the total for each day of
        ' the month.
        Dim intHiduke_Total() As Integer = New Integer(31) {}

        Try

            Cursor.Current = Cursors.WaitCursor

            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    ' Always removes row 0, once per row counted before the loop, which empties
                    ' the grid while it is hidden.
                    For intClm = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' The results come back through the shared NpgsqlDataRdr, not the return value. If
            ' there are no rows, the grid stays empty and only the count label is updated.
            intRtn = Execute_QueryNpgSQL(strWWSQL, 1)

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows = True Then

                intCurrRec = -1
                intRecord = 0

                With dgvData
                    .Visible = False

                    Do While NpgsqlDataRdr.Read()
                        intCurrRec = intCurrRec + 1
                        intC = 0

                        .Rows.Add()

                        ' A strTokumeiMode of "0" shows the number and names as stored; any other
                        ' value passes them through Convert_Tokumei first.
                        If strTokumeiMode = "0" Then
                            .Rows(intCurrRec).Cells(0).Value = NpgsqlDataRdr.Item("ptnum").ToString.Trim
                            .Rows(intCurrRec).Cells(1).Value = NpgsqlDataRdr.Item("name").ToString.Trim
                            .Rows(intCurrRec).Cells(2).Value = NpgsqlDataRdr.Item("kananame").ToString.Trim
                        Else
                            .Rows(intCurrRec).Cells(0).Value = Convert_Tokumei(NpgsqlDataRdr.Item("ptnum").ToString.Trim, 3, "X")
                            .Rows(intCurrRec).Cells(1).Value = Convert_Tokumei(NpgsqlDataRdr.Item("name").ToString.Trim, 1, "〇")
                            .Rows(intCurrRec).Cells(2).Value = Convert_Tokumei(NpgsqlDataRdr.Item("kananame").ToString.Trim, 3, "〇")
                        End If
                        strWork = "男"
                        ' Only a sex value of "2" is shown as female; every other value, including
                        ' empty, is shown as male.
                        If NpgsqlDataRdr.Item("sex").ToString = "2" Then strWork = "女"
                        .Rows(intCurrRec).Cells(3).Value = strWork

                        strWork = NpgsqlDataRdr.Item("sryym").ToString.Trim
                        ' Assumes sryym has at least six characters and turns the YYYYMM value
                        ' into YYYY/MM, e.g. 202404 becomes 2024/04.
                        .Rows(intCurrRec).Cells(4).Value = strWork.Substring(0, 4) & "/" & strWork.Substring(4, 2)

                        For intHiduke = 1 To 31
                            strWork = "day_" & intHiduke.ToString
                            ' Each day column holds a room code used as an index into
                            ' intRoomRateKingaku. A value that is not an integer, or that falls
                            ' outside the table, raises an exception and stops the fill.
                            intRoom_Cord = Integer.Parse(NpgsqlDataRdr.Item(strWork).ToString)
                            intRoom_Rate = intRoomRateKingaku(intRoom_Cord) '差額
                            ' The row total is the sum of the 31 daily charges. For example, codes
                            ' with charges 5000 for three days and 0 for the rest give 15000 in
                            ' column 5.
                            intC = intC + intRoom_Rate

                            .Rows(intCurrRec).Cells(intHiduke + 5).Value = intRoom_Rate
                            intHiduke_Total(intHiduke) = intHiduke_Total(intHiduke) + intRoom_Rate
                            intHiduke_Total(0) = intHiduke_Total(0) + intRoom_Rate
                        Next

                        .Rows(intCurrRec).Cells(5).Value = intC

                        intRecord = intRecord + 1

                        ' Keeps the window responsive while a long result is read, but clicks and
                        ' other events can also run during the fill.
                        Application.DoEvents()

                    Loop

                    ' After the loop, intCurrRec equals the number of data rows, so it is both the
                    ' index of the new totals row and the count shown in its label.
                    intCurrRec = intCurrRec + 1

                    .Rows.Add()
                    .Rows(intCurrRec).Cells(0).Value = ""
                    .Rows(intCurrRec).Cells(1).Value = ""
                    .Rows(intCurrRec).Cells(2).Value = "合計：" & intCurrRec.ToString & "件"
                    .Rows(intCurrRec).Cells(3).Value = ""
                    .Rows(intCurrRec).Cells(4).Value = ""
                    ' Index 0 of the totals array goes to column 5 (the grand total), and index N
                    ' goes to column N+5 for day N.
                    For intHiduke = 0 To 31
                        .Rows(intCurrRec).Cells(intHiduke + 5).Value = intHiduke_Total(intHiduke)
                    Next
                    .Visible = True
                End With

                ' The reader is closed only on the success path with rows. An exception inside the
                ' loop leaves it open.
                NpgsqlDataRdr.Close()

            End If

            ' The result count is written even when no rows came back, so an empty search shows 0.
            GroupBox2.Text = "検索結果  " & intRecord.ToString & "件"
            intRtn = 0

        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Cursor.Current = Cursors.Default

        Return intRtn

    End Function

    ''' <summary>
    ''' Creates the fixed layout that Set_Data and the export depend on. Columns 0 to 4 hold number,
    ''' name, kana name, sex and month; column 5 holds the monthly total; columns 6 to 36 hold days
    ''' 1 to 31. It returns 0 on success and -1 after an error.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Dim intRtn As Integer = 0
        Dim intClm As Integer = 0

        Cursor.Current = Cursors.WaitCursor

        Try

            With dgvData
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 130

                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "フリガナ")
                .Columns(2).HeaderText = "フリガナ"
                .Columns(2).Width = 130
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性別"
                .Columns(3).Width = 45
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column5", "診療月")
                .Columns(4).HeaderText = "診療月"
                .Columns(4).Width = 80
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column6", "室料差額")
                .Columns(5).HeaderText = "室料差額"
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column7", "1日")
                .Columns(6).HeaderText = "1日"
                .Columns(6).Width = 80
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column8", "2日")
                .Columns(7).HeaderText = "2日"
                .Columns(7).Width = 80
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column9", "3日")
                .Columns(8).HeaderText = "3日"
                .Columns(8).Width = 80
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column10", "4日")
                .Columns(9).HeaderText = "4日"
                .Columns(9).Width = 80
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column11", "5日")
                .Columns(10).HeaderText = "5日"
                .Columns(10).Width = 80
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column12", "6日")
                .Columns(11).HeaderText = "6日"
                .Columns(11).Width = 80
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column13", "7日")
                .Columns(12).HeaderText = "7日"
                .Columns(12).Width = 80
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column14", "8日")
                .Columns(13).HeaderText = "8日"
                .Columns(13).Width = 80
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column15", "9日")
                .Columns(14).HeaderText = "9日"
                .Columns(14).Width = 80
                .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column16", "10日")
                .Columns(15).HeaderText = "10日"
                .Columns(15).Width = 80
                .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column17", "11日")
                .Columns(16).HeaderText = "11日"
                .Columns(16).Width = 80
                .Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column18", "12日")
                .Columns(17).HeaderText = "12日"
                .Columns(17).Width = 80
                .Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column19", "13日")
                .Columns(18).HeaderText = "13日"
                .Columns(18).Width = 80
                .Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column20", "14日")
                .Columns(19).HeaderText = "14日"
                .Columns(19).Width = 80
                .Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column21", "15日")
                .Columns(20).HeaderText = "15日"
                .Columns(20).Width = 80
                .Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column22", "16日")
                .Columns(21).HeaderText = "16日"
                .Columns(21).Width = 80
                .Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column23", "17日")
                .Columns(22).HeaderText = "17日"
                .Columns(22).Width = 80
                .Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column24", "18日")
                .Columns(23).HeaderText = "18日"
                .Columns(23).Width = 80
                .Columns(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column25", "19日")
                .Columns(24).HeaderText = "19日"
                .Columns(24).Width = 80
                .Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column26", "20日")
                .Columns(25).HeaderText = "20日"
                .Columns(25).Width = 80
                .Columns(25).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column27", "21日")
                .Columns(26).HeaderText = "21日"
                .Columns(26).Width = 80
                .Columns(26).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column28", "22日")
                .Columns(27).HeaderText = "22日"
                .Columns(27).Width = 80
                .Columns(27).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column29", "23日")
                .Columns(28).HeaderText = "23日"
                .Columns(28).Width = 80
                .Columns(28).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column30", "24日")
                .Columns(29).HeaderText = "24日"
                .Columns(29).Width = 80
                .Columns(29).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column31", "25日")
                .Columns(30).HeaderText = "25日"
                .Columns(30).Width = 80
                .Columns(30).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column32", "26日")
                .Columns(31).HeaderText = "26日"
                .Columns(31).Width = 80
                .Columns(31).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column33", "27日")
                .Columns(32).HeaderText = "27日"
                .Columns(32).Width = 80
                .Columns(32).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column34", "28日")
                .Columns(33).HeaderText = "28日"
                .Columns(33).Width = 80
                .Columns(33).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column35", "29日")
                .Columns(34).HeaderText = "29日"
                .Columns(34).Width = 80
                .Columns(34).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column36", "30日")
                .Columns(35).HeaderText = "30日"
                .Columns(35).Width = 80
                .Columns(35).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column37", "31日")
                .Columns(36).HeaderText = "31日"
                .Columns(36).Width = 80
                .Columns(36).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' These are the same columns the export temporarily switches to "###0"; the
                ' grouped format here is what it restores afterwards.
                For intClm = 5 To 36
                    dgvData.Columns(intClm).DefaultCellStyle.Format = "#,##0"
                Next

            End With

            Dim col As DataGridViewColumn

            ' Sorting is turned off for every column, so a header click cannot move the totals row
            ' away from the bottom.
            For Each col In dgvData.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True

            ' The result is set through the function name rather than intRtn, which is never used.
            Set_Grid = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Set_Grid = -1
        End Try

    End Function

End Class
