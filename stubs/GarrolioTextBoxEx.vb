' Stand-in for the outside text box control GarrolioTextBoxEx, which can't be had:
' a TextBox whose back colour is OnBackColor while it has the focus and OutBackColor otherwise.
Namespace GarrolioTextBoxEx

    Public Class GarrolioTextBoxEx
        Inherits TextBox

        Public Property OnBackColor As System.Drawing.Color
        Public Property OutBackColor As System.Drawing.Color

        Protected Overrides Sub OnEnter(e As EventArgs)
            Me.BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            Me.BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
