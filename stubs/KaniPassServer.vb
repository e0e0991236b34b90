' Stand-in for the vendor's pass service, which can't be had: it is handed the pass with the
' product IDs and the pass method, and always refuses.
Namespace KaniPass

    Public Class KaniPassServer

        Public Shared Function Check_Pass(strPass As String, strProductID1 As String, strProductID2 As String, intPassHoushiki As Integer) As Boolean
            Return False
        End Function

    End Class

End Namespace
