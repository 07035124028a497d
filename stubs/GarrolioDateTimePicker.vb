'代役：作者の GarrolioDateTimePicker コントロール（ここでは入手できない）。
'frmMain が使うのは DateTimePicker としての機能だけ。
Namespace Global.GarrolioDateTimePicker

    Public Class GarrolioDateTimePicker
        Inherits DateTimePicker
    End Class

End Namespace
