' Declares the calls made to a mailing web service: creating a mailing from zipped file data,
' setting its options, then querying, approving, cancelling or deleting it by its Guid, plus
' balance, mailing and library listings. Every call takes a username and password and returns a
' String, mostly shaped by a returnFormat argument. ListMailingsPageCount and ListMailings share
' the same filter arguments and pageSize, so a caller can pass matching values to both when paging
' through mailings.
Imports DrariRia.DMWS2
Public Interface IWebServiceProxy

    ''' <summary>
    ''' The whole mailing arrives as one zip held in a byte array.
    ''' </summary>
    Function CreateFileMailing(username As String, password As String, zipFileData() As Byte, returnFormat As String) As String
    ''' <summary>
    ''' All options are set in one call, so a caller changing one option must still pass values for
    ''' every other one.
    ''' </summary>
    Function UpdateMailingOptions(username As String, password As String, mailingGuid As Guid, mailingName As String, mailingDescription As String, isMono As Boolean, isDuplex As Boolean, deliveryType As String, despatchAsap As Boolean, despatchDate As Date, addressNamePrefix As String, addressnameFormat As String, discountCode As String, minEnvelopeSize As String, returnFormat As String) As String
    Function GetStatus(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String
    Function CancelMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String
    Function DeleteMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String
    Function UserApproveMailing(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String
    Function GetBalance(username As String, password As String, accountType As String, returnFormat As String) As String
    ''' <summary>
    ''' methodName selects the remote operation and the ExtendedProperty array carries its
    ''' arguments.
    ''' </summary>
    Function ExtendedCall(username As String, password As String, methodName As String, properties As ExtendedProperty(), returnFormat As String) As String
    ''' <summary>
    ''' Takes the same filters and pageSize as ListMailings but no page number, sort or list format,
    ''' so it describes the filtered set as a whole.
    ''' </summary>
    Function ListMailingsPageCount(username As String, password As String,
                              productType As String, submittedFrom As Date,
                              submittedTo As Date, searchText As String,
                              outstandingOnly As Boolean, allUsers As Boolean,
                              canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean,
                              customerApplication As String, pageSize As Integer,
                              returnFormat As String) As String
    ''' <summary>
    ''' Output format is split: listFormat shapes a successful list and failureReturnFormat shapes
    ''' an error.
    ''' </summary>
    Function ListMailings(username As String, password As String, productType As String,
                              submittedFrom As Date, submittedTo As Date, searchText As String,
                              outstandingOnly As Boolean, allUsers As Boolean,
                              canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean,
                              customerApplication As String, pageSize As Integer,
                              pageNumber As Integer, sortColumn As String, sortDescending As Boolean,
                              listFormat As String, failureReturnFormat As String) As String
    ''' <summary>
    ''' The library listings follow the same paging and sorting pattern as ListMailings, with
    ''' separate list and failure formats.
    ''' </summary>
    Function ListLibraryTemplates(username As String, password As String, productType As String, uniqueKeyId As String, addressedDocumentsOnly As Boolean, searchText As String, inserts As Boolean, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String) As String
    Function ListLibraryBackgrounds(username As String, password As String, productType As String, searchText As String, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String) As String

    Function GetMailingDetails(username As String, password As String, mailingGuid As Guid, returnFormat As String) As String
    ''' <summary>
    ''' Address of the service the calls are sent to.
    ''' </summary>
    ReadOnly Property endpointAddress As String
End Interface
