Imports System.Globalization
Imports DrariRia.DMWS2

Namespace WebServiceZip

    ''' <summary>
    ''' The client of the mailing web service. Every reply is one string: header lines, then
    ''' optionally an empty line and a body, all ending in LF. Header line 1 is "OK",
    ''' "ERROR message" or "MAINTENANCE message"; further header lines are Key=Value pairs whose
    ''' values write \ as \\ and LF as \n. The body is list text: CSV with a header row.
    ''' Calls with no operation of their own go through ExtendedCall, named after the method here,
    ''' with one property per further parameter.
    ''' </summary>
    Public Class WebService
        Implements IDisposable

        ''' <summary>
        ''' Raised when the service answers MAINTENANCE; the call counts as failed.
        ''' </summary>
        Public Event SetMaintenanceMode(requestName As String)

        Private Const ReplyFormat As String = "Text"
        ''' <summary>
        ''' Lists and lookups that rarely change are answered from the shared cache this long.
        ''' </summary>
        Private Const CacheMaxAgeMs As Integer = 60000

        Private ReadOnly apiCache As WebserviceCache
        Private oProxy As IWebServiceProxy

        Public Sub New(apiCache As WebserviceCache)
            Me.apiCache = apiCache
        End Sub

        ''' <summary>
        ''' Builds the channel to My.Settings.ApiURL once; the calls do it themselves when needed.
        ''' </summary>
        Public Sub SetupWS()
            If oProxy Is Nothing Then oProxy = New WebServiceProxy(My.Settings.ApiURL)
        End Sub

        Private ReadOnly Property Proxy As IWebServiceProxy
            Get
                SetupWS()
                Return oProxy
            End Get
        End Property

#Region "Driver and account"

        ''' <summary>
        ''' The whole reply, for NotificationCollection to read.
        ''' </summary>
        Public Function GetPrintDriverVersionInfo(username As String, password As String) As String
            Return Extended("GetPrintDriverVersionInfo", username, password, Nothing).RawText
        End Function

        ''' <summary>
        ''' Keys "Pass key" and "Expiry minutes".
        ''' </summary>
        Public Function GetUserLoginKey(username As String, password As String) As ReturnFormat
            Return Extended("GetUserLoginKey", username, password, Nothing)
        End Function

        Public Function AgreeToTerms(username As String, password As String, email As Boolean, post As Boolean, telephone As Boolean, textMessage As Boolean) As ReturnFormat
            Return Extended("AgreeToTerms", username, password, Nothing, "email", email, "post", post, "telephone", telephone, "textMessage", textMessage)
        End Function

        ''' <summary>
        ''' Keys "Balance" and "Terms agreed".
        ''' </summary>
        Public Function GetBalance(username As String, password As String) As ReturnFormat
            Return Run("GetBalance", Function() Proxy.GetBalance(username, password, "", ReplyFormat))
        End Function

        ''' <summary>
        ''' Despatch dates (dd/MM/yyyy) the current user may choose, earliest first; empty when the
        ''' call fails.
        ''' </summary>
        Public Function GetDespatchDateRange() As List(Of String)
            Dim oDates As New List(Of String)
            Dim oReply As ReturnFormat = Extended("GetDespatchDateRange", CurrentUsername, CurrentPassword, "GetDespatchDateRange")
            If oReply.HasError Then Return oDates
            For Each sLine As String In ListLines(oReply.ListData)
                oDates.Add(sLine.Trim())
            Next
            Return oDates
        End Function

        ''' <summary>
        ''' Keys "User return address", "Account return address", "Standard envelope return address".
        ''' </summary>
        Public Function GetReturnAddresses() As ReturnFormat
            Return Extended("GetReturnAddresses", CurrentUsername, CurrentPassword, "GetReturnAddresses")
        End Function

#End Region

#Region "Libraries"

        Public Function ListClosedFaceEnvelopes() As ReturnFormat
            Return Extended("ListClosedFaceEnvelopes", CurrentUsername, CurrentPassword, "ListClosedFaceEnvelopes")
        End Function

        Public Function ListLibraryBackgrounds(username As String, password As String, product As String, pageSize As Integer, pageNumber As Integer) As String
            Dim sKey As String = Join({"ListLibraryBackgrounds", username, product, pageSize, pageNumber}, "|")
            Return ListBody(Run("ListLibraryBackgrounds", Function() Proxy.ListLibraryBackgrounds(username, password, product, "", pageSize, pageNumber, "Name", False, ReplyFormat, ReplyFormat), sKey))
        End Function

        Public Function ListLibraryDocuments(username As String, password As String, product As String, searchText As String, addressedDocumentsOnly As Boolean, pageSize As Integer, pageNumber As Integer, sortDescending As Boolean) As String
            Dim sKey As String = Join({"ListLibraryDocuments", username, product, searchText, addressedDocumentsOnly, pageSize, pageNumber, sortDescending}, "|")
            Return ListBody(Run("ListLibraryDocuments", Function() Proxy.ListLibraryTemplates(username, password, product, "", addressedDocumentsOnly, searchText, False, pageSize, pageNumber, "Name", sortDescending, ReplyFormat, ReplyFormat), sKey))
        End Function

        Public Function ListLibraryInserts(username As String, password As String, pageSize As Integer, pageNumber As Integer) As String
            Dim sKey As String = Join({"ListLibraryInserts", username, pageSize, pageNumber}, "|")
            Return ListBody(Run("ListLibraryInserts", Function() Proxy.ListLibraryTemplates(username, password, "", "", False, "", True, pageSize, pageNumber, "Name", False, ReplyFormat, ReplyFormat), sKey))
        End Function

        Public Function ListSyratoCampaigns(username As String, password As String, pageSize As Integer, pageNumber As Integer) As String
            Return ListBody(Extended("ListSyratoCampaigns", username, password, "ListSyratoCampaigns", "pageSize", pageSize, "pageNumber", pageNumber))
        End Function

        Public Function ListReplyEnvelopes(username As String, password As String, pageSize As Integer, pageNumber As Integer) As String
            Return ListBody(Extended("ListReplyEnvelopes", username, password, "ListReplyEnvelopes", "pageSize", pageSize, "pageNumber", pageNumber))
        End Function

        Public Function ListMailingFilters(username As String, password As String, pageSize As Integer, pageNumber As Integer) As String
            Return ListBody(Extended("ListMailingFilters", username, password, "ListMailingFilters", "pageSize", pageSize, "pageNumber", pageNumber))
        End Function

#End Region

#Region "Mailings"

        ''' <summary>
        ''' Keys "Mailing GUID", "Order reference", "Status".
        ''' </summary>
        Public Function CreateFileMailing(username As String, password As String, zipFileData() As Byte) As ReturnFormat
            Return Run("CreateFileMailing", Function() Proxy.CreateFileMailing(username, password, zipFileData, ReplyFormat))
        End Function

        Public Function UpdateMailingOptions(username As String, password As String, mailingGuid As Guid, mailingName As String, mailingDescription As String, isMono As Boolean, isDuplex As Boolean, deliveryType As String, despatchAsap As Boolean, despatchDate As Date, addressNamePrefix As String, addressNameFormat As String, discountCode As String, minEnvelopeSize As String) As ReturnFormat
            Return Run("UpdateMailingOptions", Function() Proxy.UpdateMailingOptions(username, password, mailingGuid, mailingName, mailingDescription, isMono, isDuplex, deliveryType, despatchAsap, despatchDate, addressNamePrefix, addressNameFormat, discountCode, minEnvelopeSize, ReplyFormat))
        End Function

        Public Function GetStatus(username As String, password As String, mailingGuid As Guid) As ReturnFormat
            Return Run("GetStatus", Function() Proxy.GetStatus(username, password, mailingGuid, ReplyFormat))
        End Function

        ''' <summary>
        ''' The mailing's options and costs as keys; ListData is the proof list for
        ''' ProofItems.ConvertProofListItems.
        ''' </summary>
        Public Function GetMailingDetails(username As String, password As String, mailingGuid As Guid) As ReturnFormat
            Return Run("GetMailingDetails", Function() Proxy.GetMailingDetails(username, password, mailingGuid, ReplyFormat))
        End Function

        Public Function UserApproveMailing(username As String, password As String, mailingGuid As Guid) As ReturnFormat
            Return Run("UserApproveMailing", Function() Proxy.UserApproveMailing(username, password, mailingGuid, ReplyFormat))
        End Function

        Public Function CancelMailing(username As String, password As String, mailingGuid As Guid) As ReturnFormat
            Return Run("CancelMailing", Function() Proxy.CancelMailing(username, password, mailingGuid, ReplyFormat))
        End Function

        Public Function DeleteMailing(username As String, password As String, mailingGuid As Guid) As ReturnFormat
            Return Run("DeleteMailing", Function() Proxy.DeleteMailing(username, password, mailingGuid, ReplyFormat))
        End Function

        Public Function SetPOReference(username As String, password As String, mailingGuid As Guid, poReference As String) As ReturnFormat
            Return Extended("SetPOReference", username, password, Nothing, "mailingGuid", mailingGuid, "poReference", poReference)
        End Function

        ''' <summary>
        ''' ListData holds the mailings, newest first; see ListMailingsPageCount for "Page count".
        ''' </summary>
        Public Function ListMailings(username As String, password As String, searchText As String, outstandingOnly As Boolean, pageSize As Integer, pageNumber As Integer) As ReturnFormat
            Return Run("ListMailings", Function() Proxy.ListMailings(username, password, "", Date.MinValue, Date.MaxValue, searchText, outstandingOnly, False, False, False, "", pageSize, pageNumber, "Created", True, ReplyFormat, ReplyFormat))
        End Function

        Public Function ListMailingsPageCount(username As String, password As String, searchText As String, outstandingOnly As Boolean, pageSize As Integer) As ReturnFormat
            Return Run("ListMailingsPageCount", Function() Proxy.ListMailingsPageCount(username, password, "", Date.MinValue, Date.MaxValue, searchText, outstandingOnly, False, False, False, "", pageSize, ReplyFormat))
        End Function

        ''' <summary>
        ''' Saves proof pack packNumber of the mailing as the PDF fileName.
        ''' </summary>
        Public Function GetProofFile(username As String, password As String, mailingGuid As Guid, packNumber As Integer, fileName As String) As ReturnFormat
            Dim oReply As ReturnFormat = Extended("GetProofFile", username, password, Nothing, "mailingGuid", mailingGuid, "packNumber", packNumber)
            If Not oReply.HasError Then IO.File.WriteAllBytes(fileName, Convert.FromBase64String(oReply.ListData))
            Return oReply
        End Function

#End Region

#Region "Calls"

        ''' <summary>
        ''' Sends methodName through ExtendedCall. Properties come as name, value pairs; sCacheKey
        ''' (Nothing for no caching) is extended by the values.
        ''' </summary>
        Private Function Extended(methodName As String, username As String, password As String, sCacheKey As String, ParamArray nameValues() As Object) As ReturnFormat
            Dim oProperties As New List(Of ExtendedProperty)
            For i As Integer = 0 To nameValues.Length - 2 Step 2
                Dim sValue As String = Convert.ToString(nameValues(i + 1), CultureInfo.InvariantCulture)
                oProperties.Add(New ExtendedProperty(CStr(nameValues(i)), sValue))
                If sCacheKey IsNot Nothing Then sCacheKey &= "|" & sValue
            Next
            If sCacheKey IsNot Nothing Then sCacheKey &= "|" & username
            Return Run(methodName, Function() Proxy.ExtendedCall(username, password, methodName, oProperties.ToArray(), ReplyFormat), sCacheKey)
        End Function

        ''' <summary>
        ''' Makes one call. A transport failure becomes an error reply; a maintenance reply raises
        ''' SetMaintenanceMode. Good replies to a cached request are kept for CacheMaxAgeMs.
        ''' </summary>
        Private Function Run(requestName As String, oCall As Func(Of String), Optional sCacheKey As String = Nothing) As ReturnFormat
            Dim bCache As Boolean = sCacheKey IsNot Nothing AndAlso apiCache IsNot Nothing
            If bCache Then
                SyncLock apiCache
                    apiCache.Clear(CacheMaxAgeMs)
                    Dim oItem As CacheItem = apiCache.GetCacheItem(sCacheKey)
                    If oItem IsNot Nothing Then Return New ReturnFormat(oItem.Data)
                End SyncLock
            End If

            Dim oReply As ReturnFormat
            ' Made on a form's thread, Mono's blocking call now and then waits for a reply posted to
            ' that (blocked) thread until it times out; without the forms context it completes.
            Dim oContext = Threading.SynchronizationContext.Current
            Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                oReply = New ReturnFormat(oCall())
            Catch ex As Exception
                oReply = New ReturnFormat("ERROR " & ex.Message.Replace(vbCr, " ").Replace(vbLf, " "))
            Finally
                Threading.SynchronizationContext.SetSynchronizationContext(oContext)
            End Try

            If oReply.IsMaintenance Then RaiseEvent SetMaintenanceMode(requestName)
            If bCache AndAlso Not oReply.HasError Then
                SyncLock apiCache
                    apiCache.AddCacheItem(New CacheItem(sCacheKey, oReply.RawText))
                End SyncLock
            End If
            Return oReply
        End Function

        ''' <summary>
        ''' The body of a list reply (line 0 is its header); a failed call throws.
        ''' </summary>
        Private Shared Function ListBody(oReply As ReturnFormat) As String
            If oReply.HasError Then Throw New Exception(oReply.ErrorMessage)
            Return oReply.ListData
        End Function

        ''' <summary>
        ''' The non-empty lines of a list body after its header.
        ''' </summary>
        Private Shared Function ListLines(sList As String) As List(Of String)
            Dim oLines As New List(Of String)(Split(sList, vbLf))
            If oLines.Count > 0 Then oLines.RemoveAt(0)
            oLines.RemoveAll(Function(s) s.Trim() = "")
            Return oLines
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If TypeOf oProxy Is IDisposable Then CType(oProxy, IDisposable).Dispose()
            oProxy = Nothing
        End Sub

#End Region

        ''' <summary>
        ''' One reply of the service, parsed. A reply that is not OK counts as an error.
        ''' </summary>
        Public Class ReturnFormat
            Public ReadOnly Property RawText As String
            Public ReadOnly Property HasError As Boolean
            Public ReadOnly Property IsMaintenance As Boolean
            Public ReadOnly Property ErrorMessage As String = ""
            Public ReadOnly Property ListData As String = ""
            Public ReadOnly Property ReturnHash As New Dictionary(Of String, String)

            Public Sub New(reply As String)
                RawText = If(reply, "")
                Dim iBody As Integer = RawText.IndexOf(vbLf & vbLf)
                Dim sHeader As String = RawText
                If iBody >= 0 Then
                    sHeader = RawText.Substring(0, iBody)
                    ListData = RawText.Substring(iBody + 2)
                End If

                Dim sLines() As String = Split(sHeader, vbLf)
                Dim sStatus As String = sLines(0).TrimEnd(ControlChars.Cr)
                If sStatus = "OK" Then
                    HasError = False
                ElseIf sStatus.StartsWith("MAINTENANCE") Then
                    HasError = True
                    IsMaintenance = True
                    ErrorMessage = sStatus.Substring(11).Trim()
                ElseIf sStatus.StartsWith("ERROR") Then
                    HasError = True
                    ErrorMessage = sStatus.Substring(5).Trim()
                Else
                    HasError = True
                    ErrorMessage = "Unrecognised reply from the web service: " & sStatus
                End If

                For i As Integer = 1 To sLines.Length - 1
                    Dim iEquals As Integer = sLines(i).IndexOf("="c)
                    If iEquals > 0 Then ReturnHash(sLines(i).Substring(0, iEquals)) = Unescape(sLines(i).Substring(iEquals + 1))
                Next
            End Sub

            ''' <summary>
            ''' The value of key, or "" when the reply has none.
            ''' </summary>
            Public Function GetHashValue(key As String) As String
                Dim sValue As String = ""
                If ReturnHash.TryGetValue(key, sValue) Then Return sValue
                Return ""
            End Function

            Private Shared Function Unescape(sValue As String) As String
                Dim oText As New Text.StringBuilder()
                Dim i As Integer = 0
                While i < sValue.Length
                    If sValue(i) = "\"c AndAlso i + 1 < sValue.Length Then
                        oText.Append(If(sValue(i + 1) = "n"c, vbLf, sValue(i + 1).ToString()))
                        i += 2
                    Else
                        oText.Append(sValue(i))
                        i += 1
                    End If
                End While
                Return oText.ToString()
            End Function
        End Class

    End Class

End Namespace

''' <summary>
''' The name most callers use for the web-service client.
''' </summary>
Public Class WebService
    Inherits WebServiceZip.WebService

    Public Sub New(apiCache As WebserviceCache)
        MyBase.New(apiCache)
    End Sub
End Class
