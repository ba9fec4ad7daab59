' Plain data holders, one for each kind of library item to add, each pairing a profile with either
' a list of library names or closed-face envelopes, with no behaviour of their own.
Imports DrariRia

Public Class ifAddLibraryDocument
    Public Property Profile As clsProfile = Nothing
    Public Property LibraryList As List(Of String) = Nothing
End Class
Public Class ifAddLibraryInsert
    Public Property Profile As clsProfile = Nothing
    Public Property LibraryList As List(Of String) = Nothing
End Class
Public Class ifAddLibraryOuterEnvelope
    Public Property Profile As clsProfile = Nothing
    Public Property ClosedFaceEnvelopes As ClosedFaceEnvelopes
End Class
Public Class ifAddLibraryReplyEnvelope
    Public Property Profile As clsProfile = Nothing
    Public Property LibraryList As List(Of String) = Nothing
End Class
