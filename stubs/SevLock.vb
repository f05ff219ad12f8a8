' Stands in for the sevLock licensing DLL, which can't be had here. It always refuses: the DLL
' is never verified, no licence is registered, the evaluation counts as expired, and no name,
' key or key file is accepted.
Public Enum eUserData
    UserName
End Enum

Public Module SevLock

    Public Sub sevLock_Init(ByVal UserName As String, ByVal Company As String, ByVal LicKey As String)
    End Sub

    ' Knows no verify key, so Form1's comparison never matches.
    Public Function sevLock_VerifyDLL() As String
        Return ""
    End Function

    Public Function sevLock_StartUp(ByVal AppKey As String) As Boolean
        Return False
    End Function

    Public Function sevLock_LastErrorCode() As Integer
        Return 0
    End Function

    Public Sub sevLock_SetExpired(ByVal Expired As Integer)
    End Sub

    Public Function sevLock_InstallDate() As String
        Return CStr(Today)
    End Function

    Public Function sevLock_ReadKeyFile(ByVal FileName As String, ByVal Flags As Integer) As Integer
        Return 0
    End Function

    Public Function sevLock_IsRegistered() As Integer
        Return 0
    End Function

    Public Function sevLock_HasExpired() As Integer
        Return 1
    End Function

    Public Function sevLock_GetUserData(ByVal Item As eUserData) As String
        Return ""
    End Function

    ' Registration with the licence owner's name and key (FormRegistrieren): always refused.
    Public Function sevLock_Register(ByVal UserName As String, ByVal Key As String) As Boolean
        Return False
    End Function

End Module
