' Stand-in for the maker's activation scheme, which is not part of this source and cannot be had.
' It licenses no users for any key, ever: a console whose database holds usage from any
' workstation shows the licence exception at start.
Public Class ActivationKey
    ''' <summary>The number of users that an activation key licenses: none.</summary>
    Public Shared Function LicensedUsers(ByVal Key As String) As Integer
        Return 0
    End Function
End Class
