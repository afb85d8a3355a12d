'The user preference holder the main program declares (SMPref, UserPrefRec); it reads nothing from it.
Public Class Preferences
    Public Structure UserRecord
        Public UserName As String
    End Structure
End Class
