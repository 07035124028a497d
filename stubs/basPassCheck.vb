'代役：作者のパス確認（製品ID・パス方式・パスを作者の方式で照合する。ここでは入手できない）。
'どのパスも受け付けない。
Module basPassCheck

    Public Function Check_Pass(ByVal strID1 As String, ByVal strID2 As String, _
                               ByVal intHoushiki As Integer, ByVal strPass As String) As Boolean
        ' Ignores all arguments and rejects every pass, unlike a real check.
        Return False
    End Function

End Module
