' Pending part (issue 7 writes the real Jwt and deletes this file).

Public Class Jwt

    Public Class PrintDriverJwtPayload
        Public ReadOnly Property [Sub] As String
            Get
                Throw New NotImplementedException()
            End Get
        End Property
        Public ReadOnly Property LoginToken As String
            Get
                Throw New NotImplementedException()
            End Get
        End Property
        Public ReadOnly Property LoginExpiryDateTime As DateTime
            Get
                Throw New NotImplementedException()
            End Get
        End Property
    End Class

    Public Shared Function GetPrintDriverJwtPayload(ByVal sJwkPathOrUrl As String, ByVal sToken As String) As PrintDriverJwtPayload
        Throw New NotImplementedException()
    End Function

End Class
