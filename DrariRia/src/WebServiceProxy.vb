' Turns each IWebServiceProxy call into a call on one WCF channel to the DMWSSoap contract: it
' packs the arguments into the matching request object, sends it, and returns the reply's Result
' string unchanged for WebService's ReturnFormat to parse. The constructor builds the binding,
' factory and channel once. Every call after that shares that one channel. Dispose aborts both,
' and a disposed proxy can't be reused, so WebService drops it and SetupWS builds a new one.
Imports System.ServiceModel
Imports DrariRia.DMWS2

''' <summary>
''' IWebServiceProxy over a WCF channel of the DMWSSoap contract. Only the blocking forms are
''' called: under Mono the replies of the Task forms are lost.
''' </summary>
Public Class WebServiceProxy
    Implements IWebServiceProxy, IDisposable

    ''' <summary>
    ''' Kept only to answer endpointAddress; the channel is bound to the address at construction, so
    ''' a changed ApiURL needs a new proxy.
    ''' </summary>
    Private ReadOnly sEndpointAddress As String
    ''' <summary>
    ''' Owns the channel below; both are aborted together in Dispose.
    ''' </summary>
    Private ReadOnly oFactory As ChannelFactory(Of DMWSSoap)
    Private ReadOnly oChannel As DMWSSoap

    ''' <summary>
    ''' Expect100Continue is a static ServicePointManager setting, so turning it off here applies to
    ''' every later HTTP connection in the process, not just this channel.
    ''' </summary>
    Public Sub New(endpointAddress As String)
        sEndpointAddress = endpointAddress
        ' Mono now and then misses the server's "100 Continue" and the call then waits for the timeout.
        Net.ServicePointManager.Expect100Continue = False
        ' Proof files and library lists can exceed the default 64 KB reply.
        Dim oBinding As New BasicHttpBinding() With {.MaxReceivedMessageSize = Integer.MaxValue}
        ' Reader quotas limit a single string or array inside the message, apart from the message
        ' size. A proof PDF arrives as one base64 string, so without this a large reply would fail
        ' to deserialize even within MaxReceivedMessageSize.
        oBinding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        oBinding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        oFactory = New ChannelFactory(Of DMWSSoap)(oBinding, New EndpointAddress(endpointAddress))
        ' Created once and not opened explicitly; WCF opens it on the first call, and every method
        ' below reuses it.
        oChannel = oFactory.CreateChannel()
    End Sub

    ''' <summary>
    ''' Lower-case because the interface declares it so; it reports the address given to the
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property endpointAddress As String Implements IWebServiceProxy.endpointAddress
        Get
            Return sEndpointAddress
        End Get
    End Property

    Public Function CreateFileMailing(username As String, password As String, zipFileData() As Byte, returnFormat As String) As String Implements IWebServiceProxy.CreateFileMailing
        ' The zip bytes travel as one array in the request, and the reply string is what
        ' CreateFileMailing in WebService parses for the mailing GUID.
        Return oChannel.CreateFileMailing(New CreateFileMailingRequest(username, password, zipFileData, returnFormat)).CreateFileMailingResult
    End Function

    Public Function UpdateMailingOptions(username As String, password As String, mailingGuid As Guid, mailingName As String, mailingDescription As String, isMono As Boolean, isDuplex As Boolean, deliveryType As String, despatchAsap As Boolean, despatchDate As Date, addressNamePrefix As String, addressnameFormat As String, discountCode As String, minEnvelopeSize As String, returnFormat As String) As String Implements IWebServiceProxy.UpdateMailingOptions
        Return oChannel.UpdateMailingOptions(New UpdateMailingOptionsRequest(username, password, mailingGuid, mailingName, mailingDescription, isMono, isDuplex, deliveryType, despatchAsap, despatchDate, addressNamePrefix, addressnameFormat, discountCode, minEnvelopeSize, returnFormat)).UpdateMailingOptionsResult
    End Function

    Public Function GetStatus(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String Implements IWebServiceProxy.GetStatus
        Return oChannel.GetStatus(New GetStatusRequest(username, password, mailingGuid, returnFormat)).GetStatusResult
    End Function

    Public Function CancelMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String Implements IWebServiceProxy.CancelMailing
        Return oChannel.CancelMailing(New CancelMailingRequest(username, password, mailingGuid, returnFormat)).CancelMailingResult
    End Function

    Public Function DeleteMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String Implements IWebServiceProxy.DeleteMailing
        Return oChannel.DeleteMailing(New DeleteMailingRequest(username, password, mailingGuid, returnFormat)).DeleteMailingResult
    End Function

    Public Function UserApproveMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String Implements IWebServiceProxy.UserApproveMailing
        Return oChannel.UserApproveMailing(New UserApproveMailingRequest(username, password, mailingGuid, returnFormat)).UserApproveMailingResult
    End Function

    Public Function GetBalance(username As String, password As String, accountType As String, returnFormat As String) As String Implements IWebServiceProxy.GetBalance
        Return oChannel.GetBalance(New GetBalanceRequest(username, password, accountType, returnFormat)).GetBalanceResult
    End Function

    ''' <summary>
    ''' The generic entry point: the method name and the name/value properties built by
    ''' WebService.Extended pass through untouched, so the server alone decides what a given
    ''' methodName means.
    ''' </summary>
    Public Function ExtendedCall(username As String, password As String, methodName As String, properties() As ExtendedProperty, returnFormat As String) As String Implements IWebServiceProxy.ExtendedCall
        Return oChannel.ExtendedCall(New ExtendedCallRequest(username, password, methodName, properties, returnFormat)).ExtendedCallResult
    End Function

    ''' <summary>
    ''' Takes the same filters as ListMailings apart from paging and sorting, so that the page count
    ''' matches the list for equal arguments.
    ''' </summary>
    Public Function ListMailingsPageCount(username As String, password As String, productType As String, submittedFrom As Date, submittedTo As Date, searchText As String, outstandingOnly As Boolean, allUsers As Boolean, canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean, customerApplication As String, pageSize As Integer, returnFormat As String) As String Implements IWebServiceProxy.ListMailingsPageCount
        Return oChannel.ListMailingsPageCount(New ListMailingsPageCountRequest(username, password, productType, submittedFrom, submittedTo, searchText, outstandingOnly, allUsers, canContentApproveOnly, canBudgetApproveOnly, customerApplication, pageSize, returnFormat)).ListMailingsPageCountResult
    End Function

    ''' <summary>
    ''' Has two format arguments, one for the list body and one for a failure reply; WebService
    ''' passes "Text" to both.
    ''' </summary>
    Public Function ListMailings(username As String, password As String, productType As String, submittedFrom As Date, submittedTo As Date, searchText As String, outstandingOnly As Boolean, allUsers As Boolean, canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean, customerApplication As String, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, failureReturnFormat As String) As String Implements IWebServiceProxy.ListMailings
        Return oChannel.ListMailings(New ListMailingsRequest(username, password, productType, submittedFrom, submittedTo, searchText, outstandingOnly, allUsers, canContentApproveOnly, canBudgetApproveOnly, customerApplication, pageSize, pageNumber, sortColumn, sortDescending, listFormat, failureReturnFormat)).ListMailingsResult
    End Function

    ''' <summary>
    ''' One operation serves both documents and inserts: the inserts flag picks which, and
    ''' ListLibraryInserts passes True with an empty product and search.
    ''' </summary>
    Public Function ListLibraryTemplates(username As String, password As String, productType As String, uniqueKeyId As String, addressedDocumentsOnly As Boolean, searchText As String, inserts As Boolean, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String) As String Implements IWebServiceProxy.ListLibraryTemplates
        Return oChannel.ListLibraryTemplates(New ListLibraryTemplatesRequest(username, password, productType, uniqueKeyId, addressedDocumentsOnly, searchText, inserts, pageSize, pageNumber, sortColumn, sortDescending, listFormat, FailureReturnFormat)).ListLibraryTemplatesResult
    End Function

    ''' <summary>
    ''' Unlike the templates call there is no uniqueKeyId, and searchText takes its place after
    ''' productType; WebService passes an empty string there.
    ''' </summary>
    Public Function ListLibraryBackgrounds(username As String, password As String, productType As String, searchText As String, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String) As String Implements IWebServiceProxy.ListLibraryBackgrounds
        Return oChannel.ListLibraryBackgrounds(New ListLibraryBackgroundsRequest(username, password, productType, searchText, pageSize, pageNumber, sortColumn, sortDescending, listFormat, FailureReturnFormat)).ListLibraryBackgroundsResult
    End Function

    Public Function GetMailingDetails(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String Implements IWebServiceProxy.GetMailingDetails
        Return oChannel.GetMailingDetails(New GetMailingDetailsRequest(username, password, mailingGuid, returnFormat)).GetMailingDetailsResult
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Abort, not Close: Close waits on open calls and throws on a faulted channel.
        CType(oChannel, IClientChannel).Abort()
        ' The factory is aborted after the channel it made. Both fields are ReadOnly, so the
        ' object stays unusable after this, and any call then throws.
        oFactory.Abort()
    End Sub
End Class
