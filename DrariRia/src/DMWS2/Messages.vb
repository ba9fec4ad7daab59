' Message classes of the DMWSSoap contract. Only the operations the client calls (those of
' IWebServiceProxy) carry members; body element names are IWebServiceProxy's parameter names and
' every reply carries one string, <Op>Result. The other operations' classes stay empty so the
' contract builds.
Namespace DMWS2

    ''' <summary>
    ''' Name and value pair sent inside the properties array of ExtendedCallRequest. The
    ''' DataContract namespace places both member elements in the same XML namespace as the request
    ''' body, and the Order values fix PropertyName before PropertyValue on the wire.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/")>
    Public Class ExtendedProperty
        ''' <summary>
        ''' DataMember on a property means the serializer reads and writes it through the getter and
        ''' setter, so both accessors must stay.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public Property PropertyName As String
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public Property PropertyValue As String

        ''' <summary>
        ''' VB drops the implicit parameterless constructor once another New is declared; this keeps
        ''' an empty one for code that creates the pair first and fills it afterwards.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' VB names are case-insensitive, so the parameter propertyName hides the property
        ''' PropertyName inside this constructor; Me. is what reaches the property, and without it
        ''' each line would assign the parameter to itself.
        ''' </summary>
        Public Sub New(propertyName As String, propertyValue As String)
            Me.PropertyName = propertyName
            Me.PropertyValue = propertyValue
        End Sub
    End Class

    ''' <summary>
    ''' With IsWrapped True the four body members travel inside one CreateFileMailing element in the
    ''' service namespace, in the sequence their Order values give. The wrapper name is what the
    ''' service matches to the operation, so it must stay equal to the operation name.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateFileMailing", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class CreateFileMailingRequest
        ''' <summary>
        ''' Every request that carries members begins with username and password at Order 0 and 1,
        ''' so each call carries the credentials itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        ''' <summary>
        ''' A Byte array is written as base64 text inside its element, so the message is about a
        ''' third larger than the zip data it carries.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public zipFileData As Byte()
        ''' <summary>
        ''' Passed as given; nothing in this class checks its value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        ''' <summary>
        ''' Needed for the same reason as in ExtendedProperty: declaring the four-argument New
        ''' removes VB's implicit parameterless constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Parameters come in the same sequence as the Order values, so a positional call fills the
        ''' body elements in their wire order.
        ''' </summary>
        Public Sub New(username As String, password As String, zipFileData As Byte(), returnFormat As String)
            ' Me. is required on each line, because each parameter has the same name as its field
            ' and VB does not tell them apart by case.
            Me.username = username
            Me.password = password
            Me.zipFileData = zipFileData
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' The reply's wrapper element is matched by this name and namespace when the response is read.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateFileMailingResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class CreateFileMailingResponse
        ''' <summary>
        ''' A public field rather than a property; the whole outcome of the call arrives in this one
        ''' string and is left to the caller to interpret.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public CreateFileMailingResult As String
    End Class

    ''' <summary>
    ''' This class and the empty pairs that follow declare no wrapper name, namespace or body
    ''' members.
    ''' </summary>
    Public Class CreateMailingRequest
    End Class

    Public Class CreateMailingResponse
    End Class

    Public Class AddMailingFilterRequest
    End Class

    Public Class AddMailingFilterResponse
    End Class

    Public Class AddDeliveryAddressRequest
    End Class

    Public Class AddDeliveryAddressResponse
    End Class

    ''' <summary>
    ''' Sends fifteen body elements, Order 0 to 14, for the mailing named by mailingGuid. Fields of
    ''' value type are always written, so every option goes out on each call, set or not.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateMailingOptions", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class UpdateMailingOptionsRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        ''' <summary>
        ''' Guid is a value type and is written as its standard hyphenated text form inside the
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public mailingName As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public mailingDescription As String
        ''' <summary>
        ''' isMono and isDuplex are Booleans, written as true or false and False when not set; there
        ''' is no way to leave one out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=5)> Public isMono As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=6)> Public isDuplex As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=7)> Public deliveryType As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=8)> Public despatchAsap As Boolean
        ''' <summary>
        ''' despatchDate is a value type, so it is sent even when despatchAsap is True; unset, it
        ''' holds DateTime's default value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=9)> Public despatchDate As Date
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=10)> Public addressNamePrefix As String
        ''' <summary>
        ''' The element name is taken from the field name as written, so this one is sent with a
        ''' lower-case n, and XML element names are case-sensitive.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=11)> Public addressnameFormat As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=12)> Public discountCode As String
        ''' <summary>
        ''' Sent as free text; an empty or Nothing string is passed on as it is, with no check here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=13)> Public minEnvelopeSize As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=14)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fifteen parameters in Order sequence; since several are Boolean or Date, a swapped
        ''' argument of the same type compiles without error and silently changes the option sent.
        ''' </summary>
        Public Sub New(username As String, password As String, mailingGuid As Guid, mailingName As String, mailingDescription As String, isMono As Boolean, isDuplex As Boolean, deliveryType As String, despatchAsap As Boolean, despatchDate As Date, addressNamePrefix As String, addressnameFormat As String, discountCode As String, minEnvelopeSize As String, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.mailingName = mailingName
            Me.mailingDescription = mailingDescription
            Me.isMono = isMono
            Me.isDuplex = isDuplex
            Me.deliveryType = deliveryType
            Me.despatchAsap = despatchAsap
            Me.despatchDate = despatchDate
            Me.addressNamePrefix = addressNamePrefix
            Me.addressnameFormat = addressnameFormat
            Me.discountCode = discountCode
            Me.minEnvelopeSize = minEnvelopeSize
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' The reply for UpdateMailingOptions, matched by this wrapper name.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateMailingOptionsResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class UpdateMailingOptionsResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public UpdateMailingOptionsResult As String
    End Class

    ''' <summary>
    ''' Template-related operations from here on carry no body members.
    ''' </summary>
    Public Class AddTemplateFileRequest
    End Class

    Public Class AddTemplateFileResponse
    End Class

    Public Class AddTemplateBackgroundFileRequest
    End Class

    Public Class AddTemplateBackgroundFileResponse
    End Class

    Public Class AddTemplateFromLibraryRequest
    End Class

    Public Class AddTemplateFromLibraryResponse
    End Class

    Public Class AddTemplateFromOrderRequest
    End Class

    Public Class AddTemplateFromOrderResponse
    End Class

    Public Class AddMailPackFromLibraryRequest
    End Class

    Public Class AddMailPackFromLibraryResponse
    End Class

    Public Class AddMailPackFromOrderRequest
    End Class

    Public Class AddMailPackFromOrderResponse
    End Class

    Public Class AddDesignerTemplateRequest
    End Class

    Public Class AddDesignerTemplateResponse
    End Class

    Public Class AddDesignerImageRequest
    End Class

    Public Class AddDesignerImageResponse
    End Class

    Public Class AddDesignerStoredImageRequest
    End Class

    Public Class AddDesignerStoredImageResponse
    End Class

    Public Class AddDesignerTextRequest
    End Class

    Public Class AddDesignerTextResponse
    End Class

    Public Class SetMailPackVariableValueRequest
    End Class

    Public Class SetMailPackVariableValueResponse
    End Class

    Public Class SetTemplateVariableValueRequest
    End Class

    Public Class SetTemplateVariableValueResponse
    End Class

    Public Class AddTemplateUseRuleRequest
    End Class

    Public Class AddTemplateUseRuleResponse
    End Class

    Public Class AddTemplateBackgroundRuleRequest
    End Class

    Public Class AddTemplateBackgroundRuleResponse
    End Class

    Public Class AddMailingListFileRequest
    End Class

    Public Class AddMailingListFileResponse
    End Class

    Public Class AddMailingListStringRequest
    End Class

    Public Class AddMailingListStringResponse
    End Class

    Public Class AddMailingListFromLibraryRequest
    End Class

    Public Class AddMailingListFromLibraryResponse
    End Class

    Public Class AddMailingListFromOrderRequest
    End Class

    Public Class AddMailingListFromOrderResponse
    End Class

    Public Class AddAddressRequest
    End Class

    Public Class AddAddressResponse
    End Class

    Public Class AddSelfRequest
    End Class

    Public Class AddSelfResponse
    End Class

    Public Class AutoCorrectAddressesRequest
    End Class

    Public Class AutoCorrectAddressesResponse
    End Class

    Public Class SetMailingListProofOptionRequest
    End Class

    Public Class SetMailingListProofOptionResponse
    End Class

    ''' <summary>
    ''' Four body elements: credentials, the mailing's Guid at Order 2 and returnFormat at Order 3.
    ''' DeleteMailing, GetMailingDetails, GetStatus and UserApproveMailing use the same layout, so
    ''' only the wrapper name tells the service which of them is called.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMailing", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class CancelMailingRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Arguments in wire order: credentials, mailing Guid, then the format string.
        ''' </summary>
        Public Sub New(username As String, password As String, mailingGuid As Guid, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Wrapper name of the reply to CancelMailing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMailingResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class CancelMailingResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public CancelMailingResult As String
    End Class

    ''' <summary>
    ''' Same body layout as CancelMailingRequest; when a class like this is copied for a new
    ''' operation, the WrapperName must change or the service receives the copied operation instead.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteMailing", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class DeleteMailingRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fills the four body fields; a Guid left at its default is still sent, as Guid is a value
        ''' type.
        ''' </summary>
        Public Sub New(username As String, password As String, mailingGuid As Guid, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to DeleteMailing, carrying its single string result.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteMailingResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class DeleteMailingResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public DeleteMailingResult As String
    End Class

    Public Class DeleteTemplateRequest
    End Class

    Public Class DeleteTemplateResponse
    End Class

    Public Class DeleteMailPackRequest
    End Class

    Public Class DeleteMailPackResponse
    End Class

    Public Class DeleteMailingListRequest
    End Class

    Public Class DeleteMailingListResponse
    End Class

    Public Class GetTemplateImageRequest
    End Class

    Public Class GetTemplateImageResponse
    End Class

    ''' <summary>
    ''' ProcessMailing carries no members here.
    ''' </summary>
    Public Class ProcessMailingRequest
    End Class

    Public Class ProcessMailingResponse
    End Class

    ''' <summary>
    ''' Reads back one mailing, named by mailingGuid, in the usual four-element layout.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetMailingDetails", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetMailingDetailsRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        Public Sub New(username As String, password As String, mailingGuid As Guid, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' The details arrive only as this string; nothing in this class parses them.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetMailingDetailsResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetMailingDetailsResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public GetMailingDetailsResult As String
    End Class

    ''' <summary>
    ''' Asks for the state of one mailing, with the same four elements as GetMailingDetails.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatus", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetStatusRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        Public Sub New(username As String, password As String, mailingGuid As Guid, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to GetStatus, carrying one string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatusResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetStatusResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public GetStatusResult As String
    End Class

    Public Class GetProofFileRequest
    End Class

    Public Class GetProofFileResponse
    End Class

    Public Class GetProofImageRequest
    End Class

    Public Class GetProofImageResponse
    End Class

    ''' <summary>
    ''' The only four-member request here without a mailing Guid: accountType, a free string, takes
    ''' Order 2.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetBalance", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetBalanceRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public accountType As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' accountType is passed through unchecked.
        ''' </summary>
        Public Sub New(username As String, password As String, accountType As String, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.accountType = accountType
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' The balance comes back as text in GetBalanceResult, not as a number.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetBalanceResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class GetBalanceResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public GetBalanceResult As String
    End Class

    Public Class GetMailingGUIDFromOrderRefRequest
    End Class

    Public Class GetMailingGUIDFromOrderRefResponse
    End Class

    ''' <summary>
    ''' Same four-element layout as CancelMailing, under the wrapper name UserApproveMailing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UserApproveMailing", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class UserApproveMailingRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public mailingGuid As Guid
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public returnFormat As String

        Public Sub New()
        End Sub

        Public Sub New(username As String, password As String, mailingGuid As Guid, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.mailingGuid = mailingGuid
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to UserApproveMailing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UserApproveMailingResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class UserApproveMailingResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public UserApproveMailingResult As String
    End Class

    ''' <summary>
    ''' CancelMailingApproval has no members here, unlike UserApproveMailing.
    ''' </summary>
    Public Class CancelMailingApprovalRequest
    End Class

    Public Class CancelMailingApprovalResponse
    End Class

    ''' <summary>
    ''' The largest request here, with seventeen body elements, Order 0 to 16. It ends with two
    ''' format strings, listFormat and failureReturnFormat, instead of a single returnFormat.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListMailings", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListMailingsRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public productType As String
        ''' <summary>
        ''' Both bounds are Dates and therefore always sent; unset, each holds DateTime's default
        ''' value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public submittedFrom As Date
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public submittedTo As Date
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=5)> Public searchText As String
        ''' <summary>
        ''' These four Boolean filters are always written, False when not set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=6)> Public outstandingOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=7)> Public allUsers As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=8)> Public canContentApproveOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=9)> Public canBudgetApproveOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=10)> Public customerApplication As String
        ''' <summary>
        ''' pageSize and pageNumber are Integers, sent as 0 when not set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=11)> Public pageSize As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=12)> Public pageNumber As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=13)> Public sortColumn As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=14)> Public sortDescending As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=15)> Public listFormat As String
        ''' <summary>
        ''' The lower-case f is sent as written; ListLibraryTemplatesRequest and
        ''' ListLibraryBackgroundsRequest spell the same element with a capital F.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=16)> Public failureReturnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Seventeen parameters in wire order; the five Booleans and two Dates make positional
        ''' mix-ups easy to miss, as they still compile.
        ''' </summary>
        Public Sub New(username As String, password As String, productType As String, submittedFrom As Date, submittedTo As Date, searchText As String, outstandingOnly As Boolean, allUsers As Boolean, canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean, customerApplication As String, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, failureReturnFormat As String)
            Me.username = username
            Me.password = password
            Me.productType = productType
            Me.submittedFrom = submittedFrom
            Me.submittedTo = submittedTo
            Me.searchText = searchText
            Me.outstandingOnly = outstandingOnly
            Me.allUsers = allUsers
            Me.canContentApproveOnly = canContentApproveOnly
            Me.canBudgetApproveOnly = canBudgetApproveOnly
            Me.customerApplication = customerApplication
            Me.pageSize = pageSize
            Me.pageNumber = pageNumber
            Me.sortColumn = sortColumn
            Me.sortDescending = sortDescending
            Me.listFormat = listFormat
            Me.failureReturnFormat = failureReturnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to ListMailings, carrying the listing as one string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListMailingsResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListMailingsResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public ListMailingsResult As String
    End Class

    ''' <summary>
    ''' Its first twelve elements, Order 0 to 11, are the same as ListMailingsRequest's, so one set
    ''' of filter values and one pageSize can be used for both calls. It has no pageNumber or
    ''' sortColumn and ends with a single returnFormat at Order 12.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListMailingsPageCount", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListMailingsPageCountRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public productType As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public submittedFrom As Date
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public submittedTo As Date
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=5)> Public searchText As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=6)> Public outstandingOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=7)> Public allUsers As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=8)> Public canContentApproveOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=9)> Public canBudgetApproveOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=10)> Public customerApplication As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=11)> Public pageSize As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=12)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Same argument sequence as the ListMailings constructor up to pageSize, then
        ''' returnFormat.
        ''' </summary>
        Public Sub New(username As String, password As String, productType As String, submittedFrom As Date, submittedTo As Date, searchText As String, outstandingOnly As Boolean, allUsers As Boolean, canContentApproveOnly As Boolean, canBudgetApproveOnly As Boolean, customerApplication As String, pageSize As Integer, returnFormat As String)
            Me.username = username
            Me.password = password
            Me.productType = productType
            Me.submittedFrom = submittedFrom
            Me.submittedTo = submittedTo
            Me.searchText = searchText
            Me.outstandingOnly = outstandingOnly
            Me.allUsers = allUsers
            Me.canContentApproveOnly = canContentApproveOnly
            Me.canBudgetApproveOnly = canBudgetApproveOnly
            Me.customerApplication = customerApplication
            Me.pageSize = pageSize
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' The page count is returned as text in ListMailingsPageCountResult and must be converted by
    ''' the caller.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListMailingsPageCountResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListMailingsPageCountResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public ListMailingsPageCountResult As String
    End Class

    ''' <summary>
    ''' Thirteen elements: credentials, product type, uniqueKeyId, two Boolean filters split by
    ''' searchText, paging, sorting and two format strings.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListLibraryTemplates", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListLibraryTemplatesRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public productType As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public uniqueKeyId As String
        ''' <summary>
        ''' addressedDocumentsOnly and inserts are Booleans, so both are always sent, False when not
        ''' set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public addressedDocumentsOnly As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=5)> Public searchText As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=6)> Public inserts As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=7)> Public pageSize As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=8)> Public pageNumber As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=9)> Public sortColumn As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=10)> Public sortDescending As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=11)> Public listFormat As String
        ''' <summary>
        ''' The element is named FailureReturnFormat with a capital F, as the field is written,
        ''' unlike the ListMailings request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=12)> Public FailureReturnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameter FailureReturnFormat has exactly the field's name, so Me. is what tells the
        ''' field from the parameter.
        ''' </summary>
        Public Sub New(username As String, password As String, productType As String, uniqueKeyId As String, addressedDocumentsOnly As Boolean, searchText As String, inserts As Boolean, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String)
            Me.username = username
            Me.password = password
            Me.productType = productType
            Me.uniqueKeyId = uniqueKeyId
            Me.addressedDocumentsOnly = addressedDocumentsOnly
            Me.searchText = searchText
            Me.inserts = inserts
            Me.pageSize = pageSize
            Me.pageNumber = pageNumber
            Me.sortColumn = sortColumn
            Me.sortDescending = sortDescending
            Me.listFormat = listFormat
            Me.FailureReturnFormat = FailureReturnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to ListLibraryTemplates, one string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListLibraryTemplatesResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListLibraryTemplatesResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public ListLibraryTemplatesResult As String
    End Class

    ''' <summary>
    ''' The template page-count operation carries no members here.
    ''' </summary>
    Public Class ListLibraryTemplatesPageCountRequest
    End Class

    Public Class ListLibraryTemplatesPageCountResponse
    End Class

    ''' <summary>
    ''' Ten elements: the same paging, sorting and format fields as ListLibraryTemplatesRequest, but
    ''' only productType and searchText as filters.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListLibraryBackgrounds", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListLibraryBackgroundsRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public productType As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public searchText As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public pageSize As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=5)> Public pageNumber As Integer
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=6)> Public sortColumn As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=7)> Public sortDescending As Boolean
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=8)> Public listFormat As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=9)> Public FailureReturnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Arguments in Order sequence, 0 to 9.
        ''' </summary>
        Public Sub New(username As String, password As String, productType As String, searchText As String, pageSize As Integer, pageNumber As Integer, sortColumn As String, sortDescending As Boolean, listFormat As String, FailureReturnFormat As String)
            Me.username = username
            Me.password = password
            Me.productType = productType
            Me.searchText = searchText
            Me.pageSize = pageSize
            Me.pageNumber = pageNumber
            Me.sortColumn = sortColumn
            Me.sortDescending = sortDescending
            Me.listFormat = listFormat
            Me.FailureReturnFormat = FailureReturnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to ListLibraryBackgrounds, one string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ListLibraryBackgroundsResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ListLibraryBackgroundsResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public ListLibraryBackgroundsResult As String
    End Class

    Public Class ListLibraryBackgroundsPageCountRequest
    End Class

    Public Class ListLibraryBackgroundsPageCountResponse
    End Class

    ''' <summary>
    ''' From here the library, filter, variable, account, user, price and zip operations carry no
    ''' members.
    ''' </summary>
    Public Class ListLibraryMailPacksRequest
    End Class

    Public Class ListLibraryMailPacksResponse
    End Class

    Public Class ListLibraryMailPacksPageCountRequest
    End Class

    Public Class ListLibraryMailPacksPageCountResponse
    End Class

    Public Class ListLibraryMailingListsRequest
    End Class

    Public Class ListLibraryMailingListsResponse
    End Class

    Public Class ListLibraryMailingListsPageCountRequest
    End Class

    Public Class ListLibraryMailingListsPageCountResponse
    End Class

    Public Class ListMailingFilterCategoriesRequest
    End Class

    Public Class ListMailingFilterCategoriesResponse
    End Class

    Public Class ListMailingFiltersForCategoryRequest
    End Class

    Public Class ListMailingFiltersForCategoryResponse
    End Class

    Public Class ListTemplateVariablesRequest
    End Class

    Public Class ListTemplateVariablesResponse
    End Class

    Public Class ListMailingVariableValuesRequest
    End Class

    Public Class ListMailingVariableValuesResponse
    End Class

    Public Class ListProductTypesRequest
    End Class

    Public Class ListProductTypesResponse
    End Class

    Public Class ListDocumentTypesRequest
    End Class

    Public Class ListDocumentTypesResponse
    End Class

    Public Class CreateAccountRequest
    End Class

    Public Class CreateAccountResponse
    End Class

    Public Class AddUserRequest
    End Class

    Public Class AddUserResponse
    End Class

    Public Class AddUserOrganisationStructureLinkRequest
    End Class

    Public Class AddUserOrganisationStructureLinkResponse
    End Class

    Public Class AddUserSignupDataRequest
    End Class

    Public Class AddUserSignupDataResponse
    End Class

    Public Class AddMailingListFileToLibraryRequest
    End Class

    Public Class AddMailingListFileToLibraryResponse
    End Class

    Public Class AddMailingListStringToLibraryRequest
    End Class

    Public Class AddMailingListStringToLibraryResponse
    End Class

    Public Class AddTemplateFileToLibraryRequest
    End Class

    Public Class AddTemplateFileToLibraryResponse
    End Class

    Public Class AddBackgroundFileToLibraryRequest
    End Class

    Public Class AddBackgroundFileToLibraryResponse
    End Class

    Public Class AddMailPackToLibraryRequest
    End Class

    Public Class AddMailPackToLibraryResponse
    End Class

    Public Class AddTemplateToLibraryMailPackRequest
    End Class

    Public Class AddTemplateToLibraryMailPackResponse
    End Class

    Public Class AddMailingListStringForAddressCountRequest
    End Class

    Public Class AddMailingListStringForAddressCountResponse
    End Class

    Public Class AddMailingListFileForAddressCountRequest
    End Class

    Public Class AddMailingListFileForAddressCountResponse
    End Class

    Public Class PollMailingListAddressCountsRequest
    End Class

    Public Class PollMailingListAddressCountsResponse
    End Class

    Public Class GetMailingPriceEstimateRequest
    End Class

    Public Class GetMailingPriceEstimateResponse
    End Class

    Public Class GetPriceEstimateRequest
    End Class

    Public Class GetPriceEstimateResponse
    End Class

    Public Class GetMailPackZipRequest
    End Class

    Public Class GetMailPackZipResponse
    End Class

    Public Class GetMailingListZipRequest
    End Class

    Public Class GetMailingListZipResponse
    End Class

    ''' <summary>
    ''' Sends an operation named by methodName with an array of ExtendedProperty pairs, so arguments
    ''' are given as name and value strings rather than as typed body members.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ExtendedCall", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ExtendedCallRequest
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public username As String
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=1)> Public password As String
        ''' <summary>
        ''' methodName is free text, sent unchecked at Order 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=2)> Public methodName As String
        ''' <summary>
        ''' The array is written as a sequence of ExtendedProperty elements, each laid out by that
        ''' class's DataContract rather than by message body attributes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=3)> Public properties As ExtendedProperty()
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=4)> Public returnFormat As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The array is stored as given, not copied, so changes made to it before the message is
        ''' sent go out with it.
        ''' </summary>
        Public Sub New(username As String, password As String, methodName As String, properties As ExtendedProperty(), returnFormat As String)
            Me.username = username
            Me.password = password
            Me.methodName = methodName
            Me.properties = properties
            Me.returnFormat = returnFormat
        End Sub
    End Class

    ''' <summary>
    ''' Reply to ExtendedCall; whatever the named method returns comes back in this one string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ExtendedCallResponse", WrapperNamespace:="https://www.cfhdocmail.com/LiveAutoAPI/", IsWrapped:=True)>
    Public Class ExtendedCallResponse
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="https://www.cfhdocmail.com/LiveAutoAPI/", Order:=0)> Public ExtendedCallResult As String
    End Class

    ''' <summary>
    ''' The last pair carries no members either.
    ''' </summary>
    Public Class ExtendedCallDefinitionRequest
    End Class

    Public Class ExtendedCallDefinitionResponse
    End Class

End Namespace
