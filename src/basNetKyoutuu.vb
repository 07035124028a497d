Option Strict Off
Option Explicit On 

Module basNetKyoutuu

    ''' <summary>
    ''' frmKaniPass sets this on each way out: Load first resets it to -1, cmdTrial sets 0, a pass
    ''' accepted by Check_Pass sets 1, and cmdEnd or any other close leaves -1.
    ''' </summary>
    Public intUserComplet As Integer = -1   '-1:終了  0:試用中  1:登録済み
    Public intDedbugMode As Integer = 0
    Public strStartUpCommand As String = "" '起動時の引数
    ''' <summary>
    ''' frmKaniPass subtracts the days since the recorded FirstDay from this, and a result of 0 or
    ''' less ends the trial.
    ''' </summary>
    Public intFreeDay As Integer            '試用日数
    Public strProductID1 As String
    Public strProductID2 As String
    Public intPassHoushiki As Integer
    Public strMemberHP As String            'パスを入手するページ
    Public strUpdateURL As String           '最新バージョンを掲載するページ

    'iniファイルの値の取得（Windows API の GetPrivateProfileString と同じ引数と戻り値）
    '戻り値      lpReturnedString に入れた文字数（nSize - 1 まで）
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, _
                                            ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, _
                                            ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' The file is read again on every call. A missing file gives an empty list, so the key is
        ' not found and lpDefault is used.
        Dim lstLines As List(Of String) = Read_IniFile(lpFileName)
        Dim intSecEnd As Integer
        Dim intKey As Integer = Find_IniKey(lstLines, lpAppName, lpKeyName, intSecEnd)
        Dim strValue As String = lpDefault

        If intKey >= 0 Then
            ' The value is everything after the first '=' with outer spaces trimmed, so the line
            ' "Tokumei = 1=2" gives "1=2". The default is used as passed, without trimming.
            strValue = lstLines(intKey).Substring(lstLines(intKey).IndexOf("="c) + 1).Trim
        End If
        ' Keeps at most nSize - 1 characters, like the API. For example, "1234567" with nSize 5
        ' becomes "1234" and 4 is returned. An nSize of 0 or less gives "", because Math.Max keeps
        ' the cut length from going negative.
        If strValue.Length > nSize - 1 Then
            strValue = strValue.Substring(0, Math.Max(nSize - 1, 0))
        End If

        ' The builder is emptied first, so a StringBuilder reused across calls holds only the new
        ' value.
        lpReturnedString.Length = 0
        lpReturnedString.Append(strValue)

        Return strValue.Length

    End Function

    'iniファイルへの値の書き込み（ファイル、セクション、キーがなければ追加する）
    '戻り値      0以外:正常終了  0:書き込めない
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, _
                                              ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lstLines As List(Of String) = Read_IniFile(lpFileName)
        Dim intSecEnd As Integer
        ' intSecEnd is the last non-blank line of the matching section, so a new key goes right
        ' after the section's existing keys, before any blank lines or the next header.
        Dim intKey As Integer = Find_IniKey(lstLines, lpAppName, lpKeyName, intSecEnd)
        Dim strLine As String = lpKeyName & "=" & lpString

        ' There are three cases: an existing key is replaced in place, a new key is inserted into
        ' its section, or a missing section is created at the end of the file.
        If intKey >= 0 Then
            lstLines(intKey) = strLine
        ElseIf intSecEnd >= 0 Then
            lstLines.Insert(intSecEnd + 1, strLine)
        Else
            ' This also covers a file that does not exist yet, because Read_IniFile then returns
            ' an empty list.
            lstLines.Add("[" & lpAppName & "]")
            lstLines.Add(strLine)
        End If

        Try
            ' The whole file is rewritten using Encoding.Default, the same encoding Read_IniFile
            ' reads with. Any I/O error becomes a return value of 0 instead of an exception.
            IO.File.WriteAllLines(lpFileName, lstLines.ToArray, System.Text.Encoding.Default)
            Return 1
        Catch ex As Exception
            Return 0
        End Try

    End Function

    'プログラムのiniファイルのフルパス（Get_Sys、Put_Sys と同じ作り方）
    Public Function Get_IniFileName() As String
        Dim sDfIniPath As String = Get_AppPath()

        ' If the folder is C:\Tools and the exe is Room.exe, the result is C:\Tools\Room.ini. The
        ' check only stops the separator being doubled when the path already ends with one.
        If sDfIniPath.EndsWith("\") = False Then sDfIniPath = sDfIniPath & "\"

        Return sDfIniPath & Get_AppExeName2() & ".ini"
    End Function

    'プログラムのiniファイルの値の取得
    Public Function Get_IniValue(ByVal strApp As String, ByVal strKey As String, ByVal strDefault As String) As String
        ' The capacity of 256 is passed as nSize, so values longer than 255 characters come back
        ' cut to 255.
        Dim sIniVal As New System.Text.StringBuilder(256)

        GetPrivateProfileString(strApp, strKey, strDefault, sIniVal, sIniVal.Capacity, Get_IniFileName())

        Return sIniVal.ToString

    End Function

    'iniファイルの全行（ファイルがなければ空）
    Private Function Read_IniFile(ByVal strFileName As String) As List(Of String)
        ' An empty list lets readers fall back to their defaults and lets
        ' WritePrivateProfileString create the file.
        If IO.File.Exists(strFileName) = False Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(strFileName, System.Text.Encoding.Default))
    End Function

    'キーの行を探す
    '戻り値      キーの行、ないときは -1（intSecEnd にはセクションの最後の行、セクションもないときは -1）
    Private Function Find_IniKey(ByVal lstLines As List(Of String), ByVal strApp As String, _
                                 ByVal strKey As String, ByRef intSecEnd As Integer) As Integer
        ' Scans every line once. blnSection is true only while inside a header that matches
        ' strApp, and each non-blank line there moves intSecEnd forward. Comment lines and lines
        ' without '=' also count toward intSecEnd, but they never match a key.
        Dim blnSection As Boolean = False
        Dim strLine As String

        intSecEnd = -1
        For intL As Integer = 0 To lstLines.Count - 1
            strLine = lstLines(intL).Trim
            If strLine.StartsWith("[") Then
                ' Brackets and surrounding spaces are stripped, so "[ Option ]" matches "option".
                ' Any other header turns blnSection off, so keys of later sections are never
                ' taken.
                blnSection = String.Equals(strLine.Trim("["c, "]"c).Trim, strApp, StringComparison.OrdinalIgnoreCase)
                If blnSection Then intSecEnd = intL
            ElseIf blnSection AndAlso strLine.Length > 0 Then
                intSecEnd = intL
                If strLine.Contains("=") AndAlso _
                   String.Equals(strLine.Split("="c)(0).Trim, strKey, StringComparison.OrdinalIgnoreCase) Then
                    ' Returns on the first match, so when a key appears twice only the first copy
                    ' is read or replaced.
                    Return intL
                End If
            End If
        Next

        Return -1

    End Function

    'プログラムのファイル名（拡張子なし）
    Public Function Get_AppExeName2() As String
        Return IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    'プログラムのフォルダ（最後の区切り文字なし）
    Public Function Get_AppPath() As String
        Return Application.StartupPath
    End Function

    '起動時の引数（空白区切りの1つの文字列）
    Public Function Get_CommandLine() As String
        Dim strArgs() As String = Environment.GetCommandLineArgs()

        ' Element 0 is the program path and is skipped. With no arguments the count is 0 and the
        ' result is "". Arguments that contained spaces lose their quoting when joined.
        Return String.Join(" ", strArgs, 1, strArgs.Length - 1)

    End Function

    '保存ファイル名の選択
    '戻り値      選んだファイルのフルパス、キャンセルは ""
    Public Function Save_FileName(ByVal strFileName As String, ByVal strInitDir As String, _
                                  ByVal strFilter As String, ByVal strTitle As String) As String
        Using dlg As New SaveFileDialog
            dlg.FileName = strFileName
            dlg.InitialDirectory = strInitDir
            dlg.Filter = strFilter
            dlg.Title = strTitle
            ' Returning inside the Using block still disposes the dialog.
            If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        End Using

        Return ""

    End Function

    'DataGridViewの内容を表示のままCSV(Shift_JIS)ファイルに保存
    '戻り値      0:正常終了  -1:保存できない
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        Dim lstItems As New List(Of String)

        Try
            ' Opening with append False overwrites any existing file. Lines end in CRLF and are
            ' written in Shift_JIS, which SearchTests reads back.
            Using sw As New IO.StreamWriter(strFileName, False, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.NewLine = vbCrLf

                For Each col As DataGridViewColumn In dgv.Columns
                    lstItems.Add(col.HeaderText)
                Next
                sw.WriteLine(String.Join(",", lstItems))

                For Each row As DataGridViewRow In dgv.Rows
                    lstItems.Clear()
                    For Each cell As DataGridViewCell In row.Cells
                        ' FormattedValue is the text the grid shows, so formatting and masking
                        ' done by the grid carry into the file.
                        lstItems.Add(CStr(cell.FormattedValue))
                    Next
                    sw.WriteLine(String.Join(",", lstItems))
                Next
            End Using

            Return 0

        Catch ex As Exception
            ' Any failure gives -1, including a folder that does not exist or a file that is
            ' locked.
            Return -1
        End Try

    End Function

    '匿名表示（先頭 intLen 文字を残し、以降を1文字ずつ strMark にする）
    Public Function Convert_Tokumei(ByVal strText As String, ByVal intLen As Integer, ByVal strMark As String) As String
        ' For example, "00012" with intLen 3 and mark "X" gives "000XX". Text no longer than
        ' intLen is returned unchanged, so "12" stays "12". StrDup repeats only the first
        ' character of strMark.
        If strText.Length <= intLen Then Return strText

        Return strText.Substring(0, intLen) & StrDup(strText.Length - intLen, strMark)

    End Function

    'バージョンアップ確認（strUpdateURL のページの最新バージョンとこのプログラムのバージョンを比べる）
    '戻り値      0:正常終了  -1:確認できない
    Public Function Auto_Update() As Integer
        Dim strPage As String
        Dim verNew As Version
        Dim verNow As Version = Reflection.Assembly.GetExecutingAssembly().GetName().Version

        Try
            Using wc As New Net.WebClient
                wc.Encoding = System.Text.Encoding.UTF8
                strPage = wc.DownloadString(strUpdateURL)
            End Using
            verNew = New Version(System.Text.RegularExpressions.Regex.Match(strPage, "\d+(\.\d+){1,3}").Value)
        Catch ex As Exception
            MessageBox.Show("バージョンアップを確認できません。" & vbCrLf & ex.Message, "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        If verNew > verNow Then
            If MessageBox.Show("新しいバージョン " & verNew.ToString & " があります。（現在 " & verNow.ToString & "）" & vbCrLf & _
                               "ダウンロードページを開きますか？", "バージョンアップ確認", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Opens the same page that was checked, using this program's Process.Start.
                Process.Start(strUpdateURL)
            End If
        Else
            MessageBox.Show("最新バージョン " & verNow.ToString & " です。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Return 0

    End Function

End Module
