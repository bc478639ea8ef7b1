' Stand-in for the maker's control libraries WakoTextBoxEx, WakoCombBoxEx and WakoDateTimePicker,
' which cannot be had: a TextBox and a ComboBox that show OnBackColor while they have the focus and
' OutBackColor after it leaves, and a plain DateTimePicker.
Namespace Global.WakoTextBoxEx
    Public Class WakoTextBoxEx
        Inherits TextBox

        Public Property OnBackColor As Color = SystemColors.Window
        Public Property OutBackColor As Color = SystemColors.Window

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace Global.WakoCombBoxEx
    Public Class WakoComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = SystemColors.Window
        Public Property OutBackColor As Color = SystemColors.Window

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace Global.WakoDateTimePicker
    Public Class WakoDateTimePicker
        Inherits DateTimePicker
    End Class
End Namespace
