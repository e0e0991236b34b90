' Stand-in for the outside combo box control GarrolioComboBoxEx, which can't be had:
' a ComboBox whose back colour is OnBackColor while it has the focus and OutBackColor otherwise.
Namespace GarrolioCombBoxEx

    Public Class GarrolioComboBoxEx
        Inherits ComboBox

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
