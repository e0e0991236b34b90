' Stand-in for the outside text box control WakoTextBoxEx, which can't be had: it does the same
' as the GarrolioTextBoxEx stand-in (back colour OnBackColor with the focus, OutBackColor without).
Namespace WakoTextBoxEx

    Public Class WakoTextBoxEx
        Inherits Global.GarrolioTextBoxEx.GarrolioTextBoxEx
    End Class

End Namespace
