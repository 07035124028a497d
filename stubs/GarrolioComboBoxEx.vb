'代役：作者の GarrolioCombBoxEx コントロール（ここでは入手できない）。
'フォーカスがある間は OnBackColor、ない間は OutBackColor を背景色にする ComboBox。
Namespace Global.GarrolioCombBoxEx

    Public Class GarrolioComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = SystemColors.Window
        Public Property OutBackColor As Color = SystemColors.Window

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            Me.BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
