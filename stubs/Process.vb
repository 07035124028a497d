'代役：Process.Start でファイルや URL を開く Windows の関連付け（Mono 6.8 ではファイルも URL も xdg-open に渡らない）。
'Windows ではそのまま System.Diagnostics.Process.Start に渡し、Mono では xdg-open で開く（待たない）。
Friend Class Process

    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Return System.Diagnostics.Process.Start(fileName)
        End If
        Return System.Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName.Replace("\", "/") & """") With {.UseShellExecute = False})
    End Function

End Class
