Option Strict Off
Option Explicit On 

Module basORCA

    'ORCA接続設定（iniファイルの [ORCA]）
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String
    Public strORCADBName As String
    Public strORCAUser As String
    Public strORCAPass As String

    Public strNpgsqlConnection As String
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader
    Public NpgsqlConnOpen As Boolean

    ''' <summary>
    ''' Add_Ka_Data2CombBox loops up to this count rather than the array length, so it must be set
    ''' from ORCA_Get_Ka_Data's return value before the combo box is filled.
    ''' </summary>
    Public intORCAKaCount As Integer        '診療科の数
    Public strORCAKaCode() As String
    Public strORCAKaName() As String
    ''' <summary>
    ''' The array covers room codes 0 to 9999. ORCA_Get_Room_Rate only overwrites the codes it reads
    ''' and never clears the others.
    ''' </summary>
    Public intRoomRateKingaku(9999) As Integer  '室料差額（部屋コードごと、0:入室なし）

    'tbl_syskanri の管理コード
    Private Const strKanriCdKa As String = "1005"       '診療科
    Private Const strKanriCdRoomRate As String = "5001" '室料差額

    'ORCA接続設定の取得
    '戻り値      0:正常終了
    Public Function Get_Sys_ORCA2() As Integer

        ' These are the defaults when the ini file has no [ORCA] keys: no address, port 5432,
        ' database and user "orca", and an empty password.
        strORCAIPAddress = Get_IniValue("ORCA", "IPAddress", "")
        strORCAPort = Get_IniValue("ORCA", "Port", "5432")
        strORCADBName = Get_IniValue("ORCA", "DBName", "orca")
        strORCAUser = Get_IniValue("ORCA", "User", "orca")
        strORCAPass = Get_IniValue("ORCA", "Password", "")

        Return 0

    End Function

    'ORCA接続設定の保存
    '戻り値      0:正常終了  -1:保存できない
    Public Function Put_Sys_ORCA2() As Integer
        Dim sDfIniPath As String = Get_IniFileName()

        ' Each call reads and rewrites the whole ini file. A failure stops at that key, so the
        ' keys before it may already be saved.
        If WritePrivateProfileString("ORCA", "IPAddress", strORCAIPAddress, sDfIniPath) = 0 Then Return -1
        If WritePrivateProfileString("ORCA", "Port", strORCAPort, sDfIniPath) = 0 Then Return -1
        If WritePrivateProfileString("ORCA", "DBName", strORCADBName, sDfIniPath) = 0 Then Return -1
        If WritePrivateProfileString("ORCA", "User", strORCAUser, sDfIniPath) = 0 Then Return -1
        If WritePrivateProfileString("ORCA", "Password", strORCAPass, sDfIniPath) = 0 Then Return -1

        Return 0

    End Function

    'ORCA接続文字列
    Public Function Create_Connection_Npgsql2() As String
        Dim csb As New Npgsql.NpgsqlConnectionStringBuilder

        csb.Host = strORCAIPAddress
        ' A port that is not numeric, or is empty, makes CInt throw here.
        csb.Port = CInt(strORCAPort)
        csb.Database = strORCADBName
        csb.Username = strORCAUser
        csb.Password = strORCAPass

        Return csb.ConnectionString

    End Function

    'SQLの実行
    'intMode     1:結果を NpgsqlDataRdr に残す  それ以外:結果を読まない
    '戻り値      0:正常終了  -1:エラー
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer

        Try
            '前の検索で開いたままのリーダーを閉じる
            If NpgsqlDataRdr IsNot Nothing Then NpgsqlDataRdr.Close()
            NpgsqlDataRdr = Nothing

            ' NpgsqlCmd and NpgsqlConn must already exist and be open. If not, the exception is
            ' caught below and shown as a search error.
            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.CommandText = strSQL
            If intMode = 1 Then
                ' The reader stays open in NpgsqlDataRdr for the caller to read, until the next
                ' call closes it.
                NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
            Else
                NpgsqlCmd.ExecuteNonQuery()
            End If

            Return 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ORCA検索エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

    End Function

    '診療科の取得
    '戻り値      診療科の数
    Public Function ORCA_Get_Ka_Data() As Integer
        Dim lstKa As List(Of String()) = Get_SysKanri(strKanriCdKa)

        ' When there are no rows, ReDim to -1 gives empty arrays and the function returns 0.
        ReDim strORCAKaCode(lstKa.Count - 1)
        ReDim strORCAKaName(lstKa.Count - 1)
        For intI As Integer = 0 To lstKa.Count - 1
            strORCAKaCode(intI) = lstKa(intI)(0)
            strORCAKaName(intI) = lstKa(intI)(1)
        Next

        Return lstKa.Count

    End Function

    '診療科をコンボボックスに追加（"コード-名称"）
    '戻り値      0:正常終了
    Public Function Add_Ka_Data2CombBox(ByVal cmb As ComboBox) As Integer

        cmb.Items.Clear()
        For intI As Integer = 0 To intORCAKaCount - 1
            cmb.Items.Add(strORCAKaCode(intI) & "-" & strORCAKaName(intI))
        Next

        Return 0

    End Function

    '室料差額の金額を部屋コードごとに取得
    '戻り値      0:正常終了
    Public Function ORCA_Get_Room_Rate() As Integer

        For Each strRoom As String() In Get_SysKanri(strKanriCdRoomRate)
            ' kbncd is the room code used as the index and kanritbl is the amount. Both are
            ' trimmed and converted with CInt, which throws on text that is not a number, and a
            ' code above 9999 is out of range.
            intRoomRateKingaku(CInt(strRoom(0))) = CInt(strRoom(1))
        Next

        Return 0

    End Function

    'tbl_syskanri の1つの管理コードの (kbncd, kanritbl)
    Private Function Get_SysKanri(ByVal strKanriCd As String) As List(Of String())
        Dim lstRows As New List(Of String())

        ' The code is passed as a parameter rather than built into the SQL. This uses NpgsqlConn
        ' directly, so the connection must already be open.
        Using cmd As New Npgsql.NpgsqlCommand("select kbncd,kanritbl from tbl_syskanri where kanricd=@kanricd order by kbncd", NpgsqlConn)
            cmd.Parameters.AddWithValue("kanricd", strKanriCd)
            Using rdr As Npgsql.NpgsqlDataReader = cmd.ExecuteReader()
                Do While rdr.Read()
                    lstRows.Add(New String() {rdr.GetString(0).Trim, rdr.GetString(1).Trim})
                Loop
            End Using
        End Using

        Return lstRows

    End Function

End Module
