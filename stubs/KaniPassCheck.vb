' Stand-in for the maker's pass check, which cannot be had: it refuses every pass, so nothing
' is registered and the program runs only within its trial.
Module KaniPassCheck
    Public Function Check_KaniPass(ByVal strProductID As String, ByVal intPassHoushiki As Integer, ByVal strPass As String) As Boolean
        Return False
    End Function
End Module
