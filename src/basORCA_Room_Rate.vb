' Keeps the Tokumei option in the shared strTokumeiMode field and stores it under key Tokumei in
' section Option of an ini file named after the executable in the startup folder. Get_Sys loads
' the value into the field and Put_Sys writes the field back.
Option Strict Off
Option Explicit On 

Module basORCA_Room_Rate

    ''' <summary>
    ''' Holds "0" until Get_Sys runs; Put_Sys saves whatever this holds.
    ''' </summary>
    Public strTokumeiMode As String = "0"


    'Sysレコードの取得
    '戻り値      0:正常終了
    Public Function Get_Sys() As Integer
        Dim RtRc As Integer
        Dim sIniVal As New System.Text.StringBuilder '結果受け取り用文字列
        Dim sDfIniPath As String 'iniファイルのフルパス

        sIniVal.Capacity = 256

        sDfIniPath = System.Windows.Forms.Application.StartupPath

        ' StartupPath may lack a trailing backslash, so one is added before the file name.
        If sDfIniPath.EndsWith("\") = False Then
            sDfIniPath = sDfIniPath & "\"
        End If
        sDfIniPath = sDfIniPath & basNetKyoutuu.Get_AppExeName2 & ".ini"

        RtRc = basNetKyoutuu.GetPrivateProfileString("Option", _
                            "Tokumei", _
                            "0", _
                            sIniVal, _
                            sIniVal.Capacity, _
                            sDfIniPath)

        ' A missing file or key gives the default "0", so Get_Sys always returns 0.
        strTokumeiMode = sIniVal.ToString()

        Return 0

    End Function

    'Sysレコードの修正
    '戻り値      0:正常終了  -1:保存できない
    Public Function Put_Sys() As Integer
        Dim RtRc As Integer

        Dim sDfIniPath As String 'iniファイルのフルパス

        sDfIniPath = System.Windows.Forms.Application.StartupPath

        If sDfIniPath.EndsWith("\") = False Then
            sDfIniPath = sDfIniPath & "\"
        End If

        sDfIniPath = sDfIniPath & basNetKyoutuu.Get_AppExeName2 & ".ini"

        RtRc = basNetKyoutuu.WritePrivateProfileString("Option", _
                    "Tokumei", _
                    strTokumeiMode, _
                    sDfIniPath)

        ' WritePrivateProfileString returns zero on failure.
        If RtRc = 0 Then
            Return -1
        End If

        Return 0

    End Function
End Module
