' Pending part (issue 7 writes the real LoginOrSignOn and deletes this file).

Public Enum LogOnRequestResponse
    Okay
End Enum

Public Class LoginOrSignOn

    Public Function Logon(ByVal bForceLogin As Boolean, ByVal sUsername As String, ByVal sMessage As String, ByVal oOwner As IWin32Window) As LogOnRequestResponse
        Throw New NotImplementedException()
    End Function

End Class
