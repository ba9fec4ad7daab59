' Fetches three return addresses from a web service and picks which one to offer as a default.
' Refresh first clears the fields, then fills each one whose key is in the reply, trimming it and
' turning line feeds into the platform newline. GetDefaultReturnAddress prefers a profile address
' only if IsReturnAddressUnique finds it differs from every known address. Otherwise it falls back
' through the CFE address and the three fields. Refresh should run first, or the fields stay
' empty.
Imports DrariRia.WebServiceZip.WebService

Public Class ReturnAddresses
    Public Property UserReturnAddress As String
    Public Property AccountReturnAddress As String
    Public Property StandardEnvelopeReturnAddress As String

    Public Sub New()
        UserReturnAddress = String.Empty
        AccountReturnAddress = String.Empty
        StandardEnvelopeReturnAddress = String.Empty
    End Sub

    ''' <summary>
    ''' errorMessage is only filled when the caller passes a non-Nothing string. The result is True
    ''' whenever the service reports no error, even if none of the three keys is present.
    ''' </summary>
    Public Function Refresh(ByRef errorMessage As String) As Boolean
        Try
            ' Clearing first means a key absent from this reply leaves its field empty rather than
            ' holding an earlier value.
            Clear()
            Using ws As New WebService(ApiMainCache)
                Dim fmt = ws.GetReturnAddresses()

                If Not fmt.HasError Then
                    Dim addr As String
                    If fmt.ReturnHash.ContainsKey("User return address") Then
                        addr = fmt.GetHashValue("User return address")
                        UserReturnAddress = addr.Trim().Replace(vbLf, vbNewLine)
                    End If
                    If fmt.ReturnHash.ContainsKey("Account return address") Then
                        addr = fmt.GetHashValue("Account return address")
                        AccountReturnAddress = addr.Trim().Replace(vbLf, vbNewLine)
                    End If
                    If fmt.ReturnHash.ContainsKey("Standard envelope return address") Then
                        addr = fmt.GetHashValue("Standard envelope return address")
                        StandardEnvelopeReturnAddress = addr.Trim().Replace(vbLf, vbNewLine)
                    End If
                    Return True
                Else
                    Clear()
                    If errorMessage IsNot Nothing Then errorMessage = fmt.ErrorMessage
                    Return False
                End If
            End Using
        Catch e As Exception
            Clear()
            If errorMessage IsNot Nothing Then errorMessage = e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Example: if the profile address equals the user address ignoring case, and the CFE address
    ''' holds only line breaks, the standard envelope address is returned if it is not blank.
    ''' </summary>
    Public Function GetDefaultReturnAddress(ByVal ProfileReturnAddress As String, ByVal CFEReturnAddress As String) As String
        If IsReturnAddressUnique(ProfileReturnAddress, CFEReturnAddress) Then
            Return ProfileReturnAddress
        ElseIf CFEReturnAddress.Replace(vbCrLf, "").Trim() <> "" Then
            Return CFEReturnAddress
        ElseIf StandardEnvelopeReturnAddress.Replace(vbCrLf, "").Trim() <> "" Then
            Return StandardEnvelopeReturnAddress
        ElseIf UserReturnAddress.Replace(vbCrLf, "").Trim() <> "" Then
            Return UserReturnAddress
        ElseIf AccountReturnAddress.Replace(vbCrLf, "").Trim() <> "" Then
            Return AccountReturnAddress
        End If

        Return String.Empty
    End Function

    Public Sub ToTextBoxValue(ByVal ProfileReturnAddress As String, ByVal CFEReturnAddress As String, ByVal oTextbox As TextBox)
        ' A Nothing text box is ignored without error.
        If oTextbox Is Nothing Then Exit Sub

        oTextbox.Text = GetDefaultReturnAddress(ProfileReturnAddress, CFEReturnAddress)
    End Sub

    ''' <summary>
    ''' The other side of each comparison is trimmed but SourceAddress is not, so "ABC " is unique
    ''' against "abc".
    ''' </summary>
    Public Function IsReturnAddressUnique(ByVal SourceAddress As String, ByVal CFEAddress As String) As Boolean
        If SourceAddress.Trim().Replace(vbCrLf, "") = "" Then
            Return False
        ElseIf SourceAddress.ToUpper() = CFEAddress.Trim().ToUpper() Then
            Return False
        ElseIf SourceAddress.ToUpper() = AccountReturnAddress.Trim().ToUpper() Then
            Return False
        ElseIf SourceAddress.ToUpper() = UserReturnAddress.Trim().ToUpper() Then
            Return False
        ElseIf SourceAddress.ToUpper() = StandardEnvelopeReturnAddress.Trim().ToUpper() Then
            Return False
        End If

        Return True
    End Function

    Public Sub Clear()
        UserReturnAddress = ""
        AccountReturnAddress = ""
        StandardEnvelopeReturnAddress = ""
    End Sub
End Class
