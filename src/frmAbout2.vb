''' <summary>
''' About dialog that on load fills its title and version labels from the running assembly, and
''' closes when OK is clicked.
''' </summary>
Public Class frmAbout2

    Private Sub frmAbout2_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()

        lblTitle.Text = CType(Attribute.GetCustomAttribute(asm, GetType(Reflection.AssemblyTitleAttribute)), Reflection.AssemblyTitleAttribute).Title
        lblVersion.Text = "バージョン " & asm.GetName().Version.ToString

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
