Option Strict On

Imports System.Text

Namespace IOLib

''' <summary>
''' Raised by IOLibFile with the kind of failure.
''' </summary>
Public Class IOLibFileException
  Inherits Exception

  Public ReadOnly Property ErrorCode As IOLibFileError

  Public Sub New(ByVal eError As IOLibFileError, ByVal sMessage As String)
    MyBase.New(sMessage)
    _ErrorCode = eError
  End Sub

  Public Sub New(ByVal eError As IOLibFileError, ByVal sMessage As String, ByVal oInner As Exception)
    MyBase.New(sMessage, oInner)
    _ErrorCode = eError
  End Sub
End Class

''' <summary>
''' String and byte conversions at one byte per character (Latin-1), so string lengths are byte counts.
''' </summary>
Public Class Conv
  Private Shared ReadOnly oEncoding As Encoding = Encoding.GetEncoding(28591)

  Public Shared Function StringToByteArray(ByVal sData As String) As Byte()
    Return oEncoding.GetBytes(sData)
  End Function

  ''' <summary>
  ''' Nothing (as IOLibFile.Read leaves at the end of the file) gives an empty StringBuilder.
  ''' </summary>
  Public Shared Function ByteArrayToStringBuilder(ByVal bData As Byte()) As StringBuilder
    If bData Is Nothing Then Return New StringBuilder
    Return New StringBuilder(oEncoding.GetString(bData))
  End Function
End Class
End Namespace
