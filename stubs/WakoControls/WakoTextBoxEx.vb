' Stand-in for the maker's WakoTextBoxEx control library, which can't be had here: a TextBox
' whose back colour follows the focus.
Namespace WakoTextBoxEx

    Public Class WakoTextBoxEx
        Inherits TextBox

        'フォーカスがある間の背景色
        Public Property OnBackColor As Color = SystemColors.Window
        'フォーカスが離れた後の背景色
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
