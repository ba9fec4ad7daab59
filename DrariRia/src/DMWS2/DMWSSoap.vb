' Declares the client-side WCF service contract for a SOAP service, and the interface keeps no
' state of its own. Each operation appears as a pair: a blocking method that returns its response
' object, and a Task-returning twin whose name adds "Async". Both methods of a pair carry the same
' Action, so WCF binds them to one wire operation. A proxy built on this interface, through a
' ChannelFactory or a ClientBase subclass, serializes the single request object into a SOAP
' message headed by that Action, sends it, and deserializes the reply into the matching response
' type. The interface itself imposes no order between calls.
Imports System.Xml.Serialization


Namespace DMWS2
    
    ''' <summary>
    ''' The contract namespace is the default XML namespace for this contract's messages and
    ''' metadata, so it must match the service's exactly; with a different value the service no
    ''' longer recognises the request bodies. ConfigurationName is the key that a client endpoint's
    ''' contract attribute in the configuration file is matched against. It is "DMWS2.DMWSSoap", not
    ''' the full type name DrariRia.DMWS2.DMWSSoap. Moving or renaming this interface therefore
    ''' leaves the configuration key unchanged, while editing ConfigurationName breaks every
    ''' endpoint that still names the old value. The GeneratedCode attribute marks the interface as
    ''' produced by the ServiceModel tooling, and refreshing the service reference rewrites this
    ''' file, so hand edits here are lost.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="https://www.cfhdocmail.com/LiveAutoAPI/", ConfigurationName:="DMWS2.DMWSSoap")>  _
    Public Interface DMWSSoap
        
        ''' <summary>
        ''' The Action string becomes the SOAP action header, and the service dispatches on it. Its
        ''' last segment equals the method name, but only the explicit string goes on the wire, so
        ''' renaming the method leaves the wire action unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateFileMailing", ReplyAction:="*")>  _
        Function CreateFileMailing(ByVal request As DrariRia.DMWS2.CreateFileMailingRequest) As DrariRia.DMWS2.CreateFileMailingResponse
        
        ''' <summary>
        ''' WCF strips the "Async" suffix to get the operation name "CreateFileMailing" and pairs
        ''' this method with the one above. Paired methods must keep identical Action and
        ''' ReplyAction values, or WCF throws InvalidOperationException when it loads the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateFileMailing", ReplyAction:="*")>  _
        Function CreateFileMailingAsync(ByVal request As DrariRia.DMWS2.CreateFileMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.CreateFileMailingResponse)
        
        ''' <summary>
        ''' Blocks the calling thread until the reply is deserialized. A SOAP fault from the service
        ''' surfaces as a FaultException, and a transport failure surfaces as a
        ''' CommunicationException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateMailing", ReplyAction:="*")>  _
        Function CreateMailing(ByVal request As DrariRia.DMWS2.CreateMailingRequest) As DrariRia.DMWS2.CreateMailingResponse
        
        ''' <summary>
        ''' The message is sent as soon as this method is called, not when the returned task is
        ''' awaited. Failures are stored in the task and rethrown by Await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateMailing", ReplyAction:="*")>  _
        Function CreateMailingAsync(ByVal request As DrariRia.DMWS2.CreateMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.CreateMailingResponse)
        
        ''' <summary>
        ''' ReplyAction "*" means the client expects no particular action on the reply message, so
        ''' only the request Action has to agree with the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingFilter", ReplyAction:="*")>  _
        Function AddMailingFilter(ByVal request As DrariRia.DMWS2.AddMailingFilterRequest) As DrariRia.DMWS2.AddMailingFilterResponse
        
        ''' <summary>
        ''' There is no CancellationToken parameter, so a caller can stop waiting only by aborting
        ''' the channel or letting the binding's timeout expire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingFilter", ReplyAction:="*")>  _
        Function AddMailingFilterAsync(ByVal request As DrariRia.DMWS2.AddMailingFilterRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingFilterResponse)
        
        ''' <summary>
        ''' The binding's SendTimeout bounds the whole request and reply. If no reply arrives within
        ''' it, this call throws TimeoutException instead of returning an
        ''' AddDeliveryAddressResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDeliveryAddress", ReplyAction:="*")>  _
        Function AddDeliveryAddress(ByVal request As DrariRia.DMWS2.AddDeliveryAddressRequest) As DrariRia.DMWS2.AddDeliveryAddressResponse
        
        ''' <summary>
        ''' If the returned task is never awaited or inspected, any fault it carries goes unnoticed
        ''' by the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDeliveryAddress", ReplyAction:="*")>  _
        Function AddDeliveryAddressAsync(ByVal request As DrariRia.DMWS2.AddDeliveryAddressRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddDeliveryAddressResponse)
        
        ''' <summary>
        ''' A FaultException leaves the channel usable. Other CommunicationException or
        ''' TimeoutException failures put it in the Faulted state, and every later call through the
        ''' same proxy then fails until a new proxy is created.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/UpdateMailingOptions", ReplyAction:="*")>  _
        Function UpdateMailingOptions(ByVal request As DrariRia.DMWS2.UpdateMailingOptionsRequest) As DrariRia.DMWS2.UpdateMailingOptionsResponse
        
        ''' <summary>
        ''' Same Action as the synchronous UpdateMailingOptions above. Changing the string on one
        ''' method of the pair and not the other stops WCF from pairing them and raises an error
        ''' when the contract is loaded.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/UpdateMailingOptions", ReplyAction:="*")>  _
        Function UpdateMailingOptionsAsync(ByVal request As DrariRia.DMWS2.UpdateMailingOptionsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.UpdateMailingOptionsResponse)
        
        ''' <summary>
        ''' The request object is serialized at call time, so changes made to it after the call has
        ''' returned do not affect the message already sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFile", ReplyAction:="*")>  _
        Function AddTemplateFile(ByVal request As DrariRia.DMWS2.AddTemplateFileRequest) As DrariRia.DMWS2.AddTemplateFileResponse
        
        ''' <summary>
        ''' Returns a Task(Of AddTemplateFileResponse) whose result is the deserialized reply, or
        ''' whose exception is the fault or transport error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFile", ReplyAction:="*")>  _
        Function AddTemplateFileAsync(ByVal request As DrariRia.DMWS2.AddTemplateFileRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateFileResponse)
        
        ''' <summary>
        ''' Renaming this method alone, without its Async twin, makes WCF derive two operation names
        ''' that share one Action. WCF rejects that duplicate Action with InvalidOperationException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateBackgroundFile", ReplyAction:="*")>  _
        Function AddTemplateBackgroundFile(ByVal request As DrariRia.DMWS2.AddTemplateBackgroundFileRequest) As DrariRia.DMWS2.AddTemplateBackgroundFileResponse
        
        ''' <summary>
        ''' Awaiting this task on a UI thread resumes on that thread afterwards. The blocking
        ''' version above would freeze the UI for the whole round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateBackgroundFile", ReplyAction:="*")>  _
        Function AddTemplateBackgroundFileAsync(ByVal request As DrariRia.DMWS2.AddTemplateBackgroundFileRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateBackgroundFileResponse)
        
        ''' <summary>
        ''' The action header is compared as an exact string, letter case included. A mismatch makes
        ''' the service return a fault without running the operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFromLibrary", ReplyAction:="*")>  _
        Function AddTemplateFromLibrary(ByVal request As DrariRia.DMWS2.AddTemplateFromLibraryRequest) As DrariRia.DMWS2.AddTemplateFromLibraryResponse
        
        ''' <summary>
        ''' The task completes on whatever thread delivered the reply unless an Await captures a
        ''' synchronization context, so any continuation that touches shared state must allow for
        ''' that.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFromLibrary", ReplyAction:="*")>  _
        Function AddTemplateFromLibraryAsync(ByVal request As DrariRia.DMWS2.AddTemplateFromLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateFromLibraryResponse)
        
        ''' <summary>
        ''' As with every synchronous member here, one request object goes in and one response
        ''' object comes back. Any success or failure detail the service reports is read from that
        ''' response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFromOrder", ReplyAction:="*")>  _
        Function AddTemplateFromOrder(ByVal request As DrariRia.DMWS2.AddTemplateFromOrderRequest) As DrariRia.DMWS2.AddTemplateFromOrderResponse
        
        ''' <summary>
        ''' Asynchronous counterpart of AddTemplateFromOrder, sharing its Action. Calling both on
        ''' one proxy sends two separate messages.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFromOrder", ReplyAction:="*")>  _
        Function AddTemplateFromOrderAsync(ByVal request As DrariRia.DMWS2.AddTemplateFromOrderRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateFromOrderResponse)
        
        ''' <summary>
        ''' Blocks until AddMailPackFromLibraryResponse is built. A reply whose body cannot be
        ''' deserialized into that type raises an exception instead of returning a partial object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackFromLibrary", ReplyAction:="*")>  _
        Function AddMailPackFromLibrary(ByVal request As DrariRia.DMWS2.AddMailPackFromLibraryRequest) As DrariRia.DMWS2.AddMailPackFromLibraryResponse
        
        ''' <summary>
        ''' Task-based form. Its exceptions are the same as the blocking call's, but they are
        ''' delivered through the task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackFromLibrary", ReplyAction:="*")>  _
        Function AddMailPackFromLibraryAsync(ByVal request As DrariRia.DMWS2.AddMailPackFromLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailPackFromLibraryResponse)
        
        ''' <summary>
        ''' The explicit Action keeps the wire contract independent of the VB method name. The
        ''' string, not the identifier, is what the service matches.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackFromOrder", ReplyAction:="*")>  _
        Function AddMailPackFromOrder(ByVal request As DrariRia.DMWS2.AddMailPackFromOrderRequest) As DrariRia.DMWS2.AddMailPackFromOrderResponse
        
        ''' <summary>
        ''' Pairs with AddMailPackFromOrder through the shared operation name left after WCF strips
        ''' "Async".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackFromOrder", ReplyAction:="*")>  _
        Function AddMailPackFromOrderAsync(ByVal request As DrariRia.DMWS2.AddMailPackFromOrderRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailPackFromOrderResponse)
        
        ''' <summary>
        ''' Blocks the caller for the full round trip. A faulted channel from an earlier failed call
        ''' makes this throw at once, without sending anything.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerTemplate", ReplyAction:="*")>  _
        Function AddDesignerTemplate(ByVal request As DrariRia.DMWS2.AddDesignerTemplateRequest) As DrariRia.DMWS2.AddDesignerTemplateResponse
        
        ''' <summary>
        ''' No CancellationToken is accepted. Abort the channel to give up early, which faults every
        ''' other call in flight on it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerTemplate", ReplyAction:="*")>  _
        Function AddDesignerTemplateAsync(ByVal request As DrariRia.DMWS2.AddDesignerTemplateRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddDesignerTemplateResponse)
        
        ''' <summary>
        ''' If a reply is larger than the binding's MaxReceivedMessageSize, 65536 bytes by default,
        ''' the call fails with a CommunicationException before any response object exists.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerImage", ReplyAction:="*")>  _
        Function AddDesignerImage(ByVal request As DrariRia.DMWS2.AddDesignerImageRequest) As DrariRia.DMWS2.AddDesignerImageResponse
        
        ''' <summary>
        ''' Same Action as AddDesignerImage above. The two must stay identical for WCF to treat them
        ''' as one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerImage", ReplyAction:="*")>  _
        Function AddDesignerImageAsync(ByVal request As DrariRia.DMWS2.AddDesignerImageRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddDesignerImageResponse)
        
        ''' <summary>
        ''' The request is serialized into the SOAP body when the call starts. Null members are
        ''' written or omitted according to the request type's serialization settings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerStoredImage", ReplyAction:="*")>  _
        Function AddDesignerStoredImage(ByVal request As DrariRia.DMWS2.AddDesignerStoredImageRequest) As DrariRia.DMWS2.AddDesignerStoredImageResponse
        
        ''' <summary>
        ''' Sends immediately on call. The returned task only reports completion, so discarding it
        ''' does not prevent the message from being sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerStoredImage", ReplyAction:="*")>  _
        Function AddDesignerStoredImageAsync(ByVal request As DrariRia.DMWS2.AddDesignerStoredImageRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddDesignerStoredImageResponse)
        
        ''' <summary>
        ''' A SOAP fault that the service declares is still raised here as a FaultException, because
        ''' this interface lists no FaultContract types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerText", ReplyAction:="*")>  _
        Function AddDesignerText(ByVal request As DrariRia.DMWS2.AddDesignerTextRequest) As DrariRia.DMWS2.AddDesignerTextResponse
        
        ''' <summary>
        ''' Asynchronous twin of AddDesignerText. Exceptions appear only when the task is awaited or
        ''' its Result is read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddDesignerText", ReplyAction:="*")>  _
        Function AddDesignerTextAsync(ByVal request As DrariRia.DMWS2.AddDesignerTextRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddDesignerTextResponse)
        
        ''' <summary>
        ''' Every operation name here is unique within the contract, so each Action string
        ''' identifies exactly one sync and async pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetMailPackVariableValue", ReplyAction:="*")>  _
        Function SetMailPackVariableValue(ByVal request As DrariRia.DMWS2.SetMailPackVariableValueRequest) As DrariRia.DMWS2.SetMailPackVariableValueResponse
        
        ''' <summary>
        ''' Reading Result on this task blocks just like the synchronous method, and it wraps
        ''' failures in an AggregateException instead of throwing them directly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetMailPackVariableValue", ReplyAction:="*")>  _
        Function SetMailPackVariableValueAsync(ByVal request As DrariRia.DMWS2.SetMailPackVariableValueRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.SetMailPackVariableValueResponse)
        
        ''' <summary>
        ''' ReplyAction "*" accepts the reply whatever action it carries. A wrong Action on the
        ''' request is still rejected by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetTemplateVariableValue", ReplyAction:="*")>  _
        Function SetTemplateVariableValue(ByVal request As DrariRia.DMWS2.SetTemplateVariableValueRequest) As DrariRia.DMWS2.SetTemplateVariableValueResponse
        
        ''' <summary>
        ''' Pairs with SetTemplateVariableValue by name and Action. Both methods must take the same
        ''' request type and return the same response type, the task wrapping the latter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetTemplateVariableValue", ReplyAction:="*")>  _
        Function SetTemplateVariableValueAsync(ByVal request As DrariRia.DMWS2.SetTemplateVariableValueRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.SetTemplateVariableValueResponse)
        
        ''' <summary>
        ''' The blocking call holds its thread until reply, fault or SendTimeout, whichever comes
        ''' first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateUseRule", ReplyAction:="*")>  _
        Function AddTemplateUseRule(ByVal request As DrariRia.DMWS2.AddTemplateUseRuleRequest) As DrariRia.DMWS2.AddTemplateUseRuleResponse
        
        ''' <summary>
        ''' Completes with AddTemplateUseRuleResponse. A timeout faults the task with
        ''' TimeoutException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateUseRule", ReplyAction:="*")>  _
        Function AddTemplateUseRuleAsync(ByVal request As DrariRia.DMWS2.AddTemplateUseRuleRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateUseRuleResponse)
        
        ''' <summary>
        ''' The action header is built from this literal string. The shared namespace prefix in it
        ''' must match the contract namespace the service uses.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateBackgroundRule", ReplyAction:="*")>  _
        Function AddTemplateBackgroundRule(ByVal request As DrariRia.DMWS2.AddTemplateBackgroundRuleRequest) As DrariRia.DMWS2.AddTemplateBackgroundRuleResponse
        
        ''' <summary>
        ''' Changing only this Action, and not the one above, breaks the sync and async pairing, and
        ''' WCF reports the mismatch when it loads the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateBackgroundRule", ReplyAction:="*")>  _
        Function AddTemplateBackgroundRuleAsync(ByVal request As DrariRia.DMWS2.AddTemplateBackgroundRuleRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateBackgroundRuleResponse)
        
        ''' <summary>
        ''' Whatever the request carries is serialized whole into one message, so its size counts
        ''' against any message size limits on the service side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFile", ReplyAction:="*")>  _
        Function AddMailingListFile(ByVal request As DrariRia.DMWS2.AddMailingListFileRequest) As DrariRia.DMWS2.AddMailingListFileResponse
        
        ''' <summary>
        ''' Task form of AddMailingListFile. It begins sending on call, so two rapid calls create
        ''' two independent requests.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFile", ReplyAction:="*")>  _
        Function AddMailingListFileAsync(ByVal request As DrariRia.DMWS2.AddMailingListFileRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListFileResponse)
        
        ''' <summary>
        ''' If a communication error faults the channel, recreate the proxy before calling this
        ''' again, or the call fails immediately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListString", ReplyAction:="*")>  _
        Function AddMailingListString(ByVal request As DrariRia.DMWS2.AddMailingListStringRequest) As DrariRia.DMWS2.AddMailingListStringResponse
        
        ''' <summary>
        ''' Shares the AddMailingListString Action. WCF treats both methods as one operation
        ''' description.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListString", ReplyAction:="*")>  _
        Function AddMailingListStringAsync(ByVal request As DrariRia.DMWS2.AddMailingListStringRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListStringResponse)
        
        ''' <summary>
        ''' Returns only after the full reply is read. Slow responses hold the thread for as long as
        ''' the binding's timeouts allow.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFromLibrary", ReplyAction:="*")>  _
        Function AddMailingListFromLibrary(ByVal request As DrariRia.DMWS2.AddMailingListFromLibraryRequest) As DrariRia.DMWS2.AddMailingListFromLibraryResponse
        
        ''' <summary>
        ''' Errors surface through the task rather than from the call itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFromLibrary", ReplyAction:="*")>  _
        Function AddMailingListFromLibraryAsync(ByVal request As DrariRia.DMWS2.AddMailingListFromLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListFromLibraryResponse)
        
        ''' <summary>
        ''' The explicit Action keeps this operation reachable even if the VB method is renamed,
        ''' provided the Async twin is renamed to match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFromOrder", ReplyAction:="*")>  _
        Function AddMailingListFromOrder(ByVal request As DrariRia.DMWS2.AddMailingListFromOrderRequest) As DrariRia.DMWS2.AddMailingListFromOrderResponse
        
        ''' <summary>
        ''' Asynchronous form of AddMailingListFromOrder with an identical Action and ReplyAction.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFromOrder", ReplyAction:="*")>  _
        Function AddMailingListFromOrderAsync(ByVal request As DrariRia.DMWS2.AddMailingListFromOrderRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListFromOrderResponse)
        
        ''' <summary>
        ''' Concurrent callers may share one proxy, but a failure that faults the channel affects
        ''' all of them at once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddAddress", ReplyAction:="*")>  _
        Function AddAddress(ByVal request As DrariRia.DMWS2.AddAddressRequest) As DrariRia.DMWS2.AddAddressResponse
        
        ''' <summary>
        ''' Awaiting this returns AddAddressResponse. No cancellation is possible through the
        ''' signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddAddress", ReplyAction:="*")>  _
        Function AddAddressAsync(ByVal request As DrariRia.DMWS2.AddAddressRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddAddressResponse)
        
        ''' <summary>
        ''' Like every operation in this contract, the request takes one parameter, so all inputs
        ''' travel inside the AddSelfRequest object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddSelf", ReplyAction:="*")>  _
        Function AddSelf(ByVal request As DrariRia.DMWS2.AddSelfRequest) As DrariRia.DMWS2.AddSelfResponse
        
        ''' <summary>
        ''' Paired with AddSelf. Removing either method leaves the other still callable on its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddSelf", ReplyAction:="*")>  _
        Function AddSelfAsync(ByVal request As DrariRia.DMWS2.AddSelfRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddSelfResponse)
        
        ''' <summary>
        ''' A fault from the service raises FaultException, and the channel stays open for further
        ''' calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AutoCorrectAddresses", ReplyAction:="*")>  _
        Function AutoCorrectAddresses(ByVal request As DrariRia.DMWS2.AutoCorrectAddressesRequest) As DrariRia.DMWS2.AutoCorrectAddressesResponse
        
        ''' <summary>
        ''' Task-based twin of AutoCorrectAddresses. An unobserved failure is silently lost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AutoCorrectAddresses", ReplyAction:="*")>  _
        Function AutoCorrectAddressesAsync(ByVal request As DrariRia.DMWS2.AutoCorrectAddressesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AutoCorrectAddressesResponse)
        
        ''' <summary>
        ''' The action string must match the service letter for letter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetMailingListProofOption", ReplyAction:="*")>  _
        Function SetMailingListProofOption(ByVal request As DrariRia.DMWS2.SetMailingListProofOptionRequest) As DrariRia.DMWS2.SetMailingListProofOptionResponse
        
        ''' <summary>
        ''' Same Action as above. WCF rejects the pair at load time if the two strings ever differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/SetMailingListProofOption", ReplyAction:="*")>  _
        Function SetMailingListProofOptionAsync(ByVal request As DrariRia.DMWS2.SetMailingListProofOptionRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.SetMailingListProofOptionResponse)
        
        ''' <summary>
        ''' The blocking call returns only after the service replies. A timeout does not tell the
        ''' caller whether the service acted on the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CancelMailing", ReplyAction:="*")>  _
        Function CancelMailing(ByVal request As DrariRia.DMWS2.CancelMailingRequest) As DrariRia.DMWS2.CancelMailingResponse
        
        ''' <summary>
        ''' If this task faults with TimeoutException, the request may still have reached the
        ''' service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CancelMailing", ReplyAction:="*")>  _
        Function CancelMailingAsync(ByVal request As DrariRia.DMWS2.CancelMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.CancelMailingResponse)
        
        ''' <summary>
        ''' Each call sends exactly one message. Repeated calls send repeated messages, and this
        ''' interface does nothing to suppress duplicates.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailing", ReplyAction:="*")>  _
        Function DeleteMailing(ByVal request As DrariRia.DMWS2.DeleteMailingRequest) As DrariRia.DMWS2.DeleteMailingResponse
        
        ''' <summary>
        ''' Asynchronous counterpart of DeleteMailing, sharing its Action and operation name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailing", ReplyAction:="*")>  _
        Function DeleteMailingAsync(ByVal request As DrariRia.DMWS2.DeleteMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.DeleteMailingResponse)
        
        ''' <summary>
        ''' Throws a CommunicationException on a transport failure, after which the channel is
        ''' Faulted and this proxy cannot be reused.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteTemplate", ReplyAction:="*")>  _
        Function DeleteTemplate(ByVal request As DrariRia.DMWS2.DeleteTemplateRequest) As DrariRia.DMWS2.DeleteTemplateResponse
        
        ''' <summary>
        ''' Returns a task for DeleteTemplateResponse. Await it to observe failures.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteTemplate", ReplyAction:="*")>  _
        Function DeleteTemplateAsync(ByVal request As DrariRia.DMWS2.DeleteTemplateRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.DeleteTemplateResponse)
        
        ''' <summary>
        ''' The Action string here is unique in the contract, so the service can tell this call
        ''' apart from the other delete operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailPack", ReplyAction:="*")>  _
        Function DeleteMailPack(ByVal request As DrariRia.DMWS2.DeleteMailPackRequest) As DrariRia.DMWS2.DeleteMailPackResponse
        
        ''' <summary>
        ''' Pairs with DeleteMailPack. Its Action must stay identical to that method's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailPack", ReplyAction:="*")>  _
        Function DeleteMailPackAsync(ByVal request As DrariRia.DMWS2.DeleteMailPackRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.DeleteMailPackResponse)
        
        ''' <summary>
        ''' Blocks until DeleteMailingListResponse is deserialized or an exception is thrown.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailingList", ReplyAction:="*")>  _
        Function DeleteMailingList(ByVal request As DrariRia.DMWS2.DeleteMailingListRequest) As DrariRia.DMWS2.DeleteMailingListResponse
        
        ''' <summary>
        ''' The task carries the same faults the synchronous call would throw.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/DeleteMailingList", ReplyAction:="*")>  _
        Function DeleteMailingListAsync(ByVal request As DrariRia.DMWS2.DeleteMailingListRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.DeleteMailingListResponse)
        
        ''' <summary>
        ''' A reply larger than MaxReceivedMessageSize fails the call before the response object is
        ''' built. Raising that limit in the binding is how larger replies are accepted.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetTemplateImage", ReplyAction:="*")>  _
        Function GetTemplateImage(ByVal request As DrariRia.DMWS2.GetTemplateImageRequest) As DrariRia.DMWS2.GetTemplateImageResponse
        
        ''' <summary>
        ''' Reading MaxReceivedMessageSize limits applies equally to this task form. An oversized
        ''' reply faults the task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetTemplateImage", ReplyAction:="*")>  _
        Function GetTemplateImageAsync(ByVal request As DrariRia.DMWS2.GetTemplateImageRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetTemplateImageResponse)
        
        ''' <summary>
        ''' Blocks for the whole round trip, and the binding's SendTimeout sets the upper bound on
        ''' the wait.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ProcessMailing", ReplyAction:="*")>  _
        Function ProcessMailing(ByVal request As DrariRia.DMWS2.ProcessMailingRequest) As DrariRia.DMWS2.ProcessMailingResponse
        
        ''' <summary>
        ''' Asynchronous form of ProcessMailing. The request is sent on call, not on await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ProcessMailing", ReplyAction:="*")>  _
        Function ProcessMailingAsync(ByVal request As DrariRia.DMWS2.ProcessMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ProcessMailingResponse)
        
        ''' <summary>
        ''' Returns GetMailingDetailsResponse as deserialized from the reply body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingDetails", ReplyAction:="*")>  _
        Function GetMailingDetails(ByVal request As DrariRia.DMWS2.GetMailingDetailsRequest) As DrariRia.DMWS2.GetMailingDetailsResponse
        
        ''' <summary>
        ''' Shares its Action with GetMailingDetails, and WCF pairs them by the name left after
        ''' removing "Async".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingDetails", ReplyAction:="*")>  _
        Function GetMailingDetailsAsync(ByVal request As DrariRia.DMWS2.GetMailingDetailsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetMailingDetailsResponse)
        
        ''' <summary>
        ''' Each call is a separate request. Calling this repeatedly sends one message per call, and
        ''' this interface neither caches nor throttles the calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetStatus", ReplyAction:="*")>  _
        Function GetStatus(ByVal request As DrariRia.DMWS2.GetStatusRequest) As DrariRia.DMWS2.GetStatusResponse
        
        ''' <summary>
        ''' A loop awaiting this task frees its thread between calls, which the blocking GetStatus
        ''' does not.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetStatus", ReplyAction:="*")>  _
        Function GetStatusAsync(ByVal request As DrariRia.DMWS2.GetStatusRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetStatusResponse)
        
        ''' <summary>
        ''' A reply over the binding's MaxReceivedMessageSize is rejected with a
        ''' CommunicationException, which also faults the channel.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetProofFile", ReplyAction:="*")>  _
        Function GetProofFile(ByVal request As DrariRia.DMWS2.GetProofFileRequest) As DrariRia.DMWS2.GetProofFileResponse
        
        ''' <summary>
        ''' Task form of GetProofFile with the same size limits and the same exceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetProofFile", ReplyAction:="*")>  _
        Function GetProofFileAsync(ByVal request As DrariRia.DMWS2.GetProofFileRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetProofFileResponse)
        
        ''' <summary>
        ''' Blocks until the reply arrives. Any binary content in the response counts against the
        ''' binding's size quotas.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetProofImage", ReplyAction:="*")>  _
        Function GetProofImage(ByVal request As DrariRia.DMWS2.GetProofImageRequest) As DrariRia.DMWS2.GetProofImageResponse
        
        ''' <summary>
        ''' Paired with GetProofImage through an identical Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetProofImage", ReplyAction:="*")>  _
        Function GetProofImageAsync(ByVal request As DrariRia.DMWS2.GetProofImageRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetProofImageResponse)
        
        ''' <summary>
        ''' The request still needs a GetBalanceRequest object, because the contract defines no
        ''' parameterless operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetBalance", ReplyAction:="*")>  _
        Function GetBalance(ByVal request As DrariRia.DMWS2.GetBalanceRequest) As DrariRia.DMWS2.GetBalanceResponse
        
        ''' <summary>
        ''' Asynchronous twin of GetBalance. Failures surface on await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetBalance", ReplyAction:="*")>  _
        Function GetBalanceAsync(ByVal request As DrariRia.DMWS2.GetBalanceRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetBalanceResponse)
        
        ''' <summary>
        ''' "GUID" in the action string is upper case, and the service matches the header exactly,
        ''' so the capitals must be kept as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingGUIDFromOrderRef", ReplyAction:="*")>  _
        Function GetMailingGUIDFromOrderRef(ByVal request As DrariRia.DMWS2.GetMailingGUIDFromOrderRefRequest) As DrariRia.DMWS2.GetMailingGUIDFromOrderRefResponse
        
        ''' <summary>
        ''' Must keep the same mixed-case Action as the method above, or WCF refuses to pair them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingGUIDFromOrderRef", ReplyAction:="*")>  _
        Function GetMailingGUIDFromOrderRefAsync(ByVal request As DrariRia.DMWS2.GetMailingGUIDFromOrderRefRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetMailingGUIDFromOrderRefResponse)
        
        ''' <summary>
        ''' A timeout here leaves it unknown whether the service processed the request before the
        ''' client stopped waiting.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/UserApproveMailing", ReplyAction:="*")>  _
        Function UserApproveMailing(ByVal request As DrariRia.DMWS2.UserApproveMailingRequest) As DrariRia.DMWS2.UserApproveMailingResponse
        
        ''' <summary>
        ''' Task form of UserApproveMailing. It sends on call and reports the outcome through the
        ''' task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/UserApproveMailing", ReplyAction:="*")>  _
        Function UserApproveMailingAsync(ByVal request As DrariRia.DMWS2.UserApproveMailingRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.UserApproveMailingResponse)
        
        ''' <summary>
        ''' Throws FaultException for service-reported faults while the channel stays open for
        ''' further calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CancelMailingApproval", ReplyAction:="*")>  _
        Function CancelMailingApproval(ByVal request As DrariRia.DMWS2.CancelMailingApprovalRequest) As DrariRia.DMWS2.CancelMailingApprovalResponse
        
        ''' <summary>
        ''' Same Action as CancelMailingApproval above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CancelMailingApproval", ReplyAction:="*")>  _
        Function CancelMailingApprovalAsync(ByVal request As DrariRia.DMWS2.CancelMailingApprovalRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.CancelMailingApprovalResponse)
        
        ''' <summary>
        ''' Returns a single response object per call. Any paging is carried inside the request and
        ''' response types, since the method has no other parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailings", ReplyAction:="*")>  _
        Function ListMailings(ByVal request As DrariRia.DMWS2.ListMailingsRequest) As DrariRia.DMWS2.ListMailingsResponse
        
        ''' <summary>
        ''' Asynchronous twin of ListMailings. Await each page before issuing the next call if order
        ''' matters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailings", ReplyAction:="*")>  _
        Function ListMailingsAsync(ByVal request As DrariRia.DMWS2.ListMailingsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListMailingsResponse)
        
        ''' <summary>
        ''' This Action differs from ListMailings only by its suffix, and each string maps to its
        ''' own operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingsPageCount", ReplyAction:="*")>  _
        Function ListMailingsPageCount(ByVal request As DrariRia.DMWS2.ListMailingsPageCountRequest) As DrariRia.DMWS2.ListMailingsPageCountResponse
        
        ''' <summary>
        ''' Pairs with ListMailingsPageCount. Its Action must remain identical to that method's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingsPageCount", ReplyAction:="*")>  _
        Function ListMailingsPageCountAsync(ByVal request As DrariRia.DMWS2.ListMailingsPageCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListMailingsPageCountResponse)
        
        ''' <summary>
        ''' Blocks for one round trip and returns ListLibraryTemplatesResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryTemplates", ReplyAction:="*")>  _
        Function ListLibraryTemplates(ByVal request As DrariRia.DMWS2.ListLibraryTemplatesRequest) As DrariRia.DMWS2.ListLibraryTemplatesResponse
        
        ''' <summary>
        ''' Task form. No CancellationToken is available.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryTemplates", ReplyAction:="*")>  _
        Function ListLibraryTemplatesAsync(ByVal request As DrariRia.DMWS2.ListLibraryTemplatesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryTemplatesResponse)
        
        ''' <summary>
        ''' The whole Action string is matched exactly, so a near match such as the
        ''' ListLibraryTemplates action reaches a different operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryTemplatesPageCount", ReplyAction:="*")>  _
        Function ListLibraryTemplatesPageCount(ByVal request As DrariRia.DMWS2.ListLibraryTemplatesPageCountRequest) As DrariRia.DMWS2.ListLibraryTemplatesPageCountResponse
        
        ''' <summary>
        ''' Shares the ListLibraryTemplatesPageCount Action with the synchronous method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryTemplatesPageCount", ReplyAction:="*")>  _
        Function ListLibraryTemplatesPageCountAsync(ByVal request As DrariRia.DMWS2.ListLibraryTemplatesPageCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryTemplatesPageCountResponse)
        
        ''' <summary>
        ''' A large listing reply is bounded by MaxReceivedMessageSize just like any other reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryBackgrounds", ReplyAction:="*")>  _
        Function ListLibraryBackgrounds(ByVal request As DrariRia.DMWS2.ListLibraryBackgroundsRequest) As DrariRia.DMWS2.ListLibraryBackgroundsResponse
        
        ''' <summary>
        ''' Asynchronous twin of ListLibraryBackgrounds.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryBackgrounds", ReplyAction:="*")>  _
        Function ListLibraryBackgroundsAsync(ByVal request As DrariRia.DMWS2.ListLibraryBackgroundsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryBackgroundsResponse)
        
        ''' <summary>
        ''' Returns once the reply is deserialized into ListLibraryBackgroundsPageCountResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryBackgroundsPageCount", ReplyAction:="*")>  _
        Function ListLibraryBackgroundsPageCount(ByVal request As DrariRia.DMWS2.ListLibraryBackgroundsPageCountRequest) As DrariRia.DMWS2.ListLibraryBackgroundsPageCountResponse
        
        ''' <summary>
        ''' Pairs by operation name after WCF strips "Async", and the Action must match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryBackgroundsPageCount", ReplyAction:="*")>  _
        Function ListLibraryBackgroundsPageCountAsync(ByVal request As DrariRia.DMWS2.ListLibraryBackgroundsPageCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryBackgroundsPageCountResponse)
        
        ''' <summary>
        ''' Blocks the calling thread, so prefer the Async form on UI or request-handling threads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailPacks", ReplyAction:="*")>  _
        Function ListLibraryMailPacks(ByVal request As DrariRia.DMWS2.ListLibraryMailPacksRequest) As DrariRia.DMWS2.ListLibraryMailPacksResponse
        
        ''' <summary>
        ''' Task form of ListLibraryMailPacks. Exceptions arrive through the task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailPacks", ReplyAction:="*")>  _
        Function ListLibraryMailPacksAsync(ByVal request As DrariRia.DMWS2.ListLibraryMailPacksRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryMailPacksResponse)
        
        ''' <summary>
        ''' Uses its own unique Action within the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailPacksPageCount", ReplyAction:="*")>  _
        Function ListLibraryMailPacksPageCount(ByVal request As DrariRia.DMWS2.ListLibraryMailPacksPageCountRequest) As DrariRia.DMWS2.ListLibraryMailPacksPageCountResponse
        
        ''' <summary>
        ''' Same Action as ListLibraryMailPacksPageCount above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailPacksPageCount", ReplyAction:="*")>  _
        Function ListLibraryMailPacksPageCountAsync(ByVal request As DrariRia.DMWS2.ListLibraryMailPacksPageCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryMailPacksPageCountResponse)
        
        ''' <summary>
        ''' Returns ListLibraryMailingListsResponse, or throws on a fault, timeout or transport
        ''' error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailingLists", ReplyAction:="*")>  _
        Function ListLibraryMailingLists(ByVal request As DrariRia.DMWS2.ListLibraryMailingListsRequest) As DrariRia.DMWS2.ListLibraryMailingListsResponse
        
        ''' <summary>
        ''' Asynchronous twin. It sends when called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailingLists", ReplyAction:="*")>  _
        Function ListLibraryMailingListsAsync(ByVal request As DrariRia.DMWS2.ListLibraryMailingListsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryMailingListsResponse)
        
        ''' <summary>
        ''' The Action literal ends in the operation name, and the service relies on the whole
        ''' string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailingListsPageCount", ReplyAction:="*")>  _
        Function ListLibraryMailingListsPageCount(ByVal request As DrariRia.DMWS2.ListLibraryMailingListsPageCountRequest) As DrariRia.DMWS2.ListLibraryMailingListsPageCountResponse
        
        ''' <summary>
        ''' Pairs with ListLibraryMailingListsPageCount and must keep its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListLibraryMailingListsPageCount", ReplyAction:="*")>  _
        Function ListLibraryMailingListsPageCountAsync(ByVal request As DrariRia.DMWS2.ListLibraryMailingListsPageCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListLibraryMailingListsPageCountResponse)
        
        ''' <summary>
        ''' One request object goes in, one response object comes back. The interface adds no
        ''' filtering of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingFilterCategories", ReplyAction:="*")>  _
        Function ListMailingFilterCategories(ByVal request As DrariRia.DMWS2.ListMailingFilterCategoriesRequest) As DrariRia.DMWS2.ListMailingFilterCategoriesResponse
        
        ''' <summary>
        ''' Task form of ListMailingFilterCategories.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingFilterCategories", ReplyAction:="*")>  _
        Function ListMailingFilterCategoriesAsync(ByVal request As DrariRia.DMWS2.ListMailingFilterCategoriesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListMailingFilterCategoriesResponse)
        
        ''' <summary>
        ''' Blocks until ListMailingFiltersForCategoryResponse is built.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingFiltersForCategory", ReplyAction:="*")>  _
        Function ListMailingFiltersForCategory(ByVal request As DrariRia.DMWS2.ListMailingFiltersForCategoryRequest) As DrariRia.DMWS2.ListMailingFiltersForCategoryResponse
        
        ''' <summary>
        ''' Same Action as the method above. Keep the two in step.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingFiltersForCategory", ReplyAction:="*")>  _
        Function ListMailingFiltersForCategoryAsync(ByVal request As DrariRia.DMWS2.ListMailingFiltersForCategoryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListMailingFiltersForCategoryResponse)
        
        ''' <summary>
        ''' A communication failure faults the channel for every later operation on the same proxy.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListTemplateVariables", ReplyAction:="*")>  _
        Function ListTemplateVariables(ByVal request As DrariRia.DMWS2.ListTemplateVariablesRequest) As DrariRia.DMWS2.ListTemplateVariablesResponse
        
        ''' <summary>
        ''' Asynchronous twin of ListTemplateVariables.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListTemplateVariables", ReplyAction:="*")>  _
        Function ListTemplateVariablesAsync(ByVal request As DrariRia.DMWS2.ListTemplateVariablesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListTemplateVariablesResponse)
        
        ''' <summary>
        ''' Returns the deserialized ListMailingVariableValuesResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingVariableValues", ReplyAction:="*")>  _
        Function ListMailingVariableValues(ByVal request As DrariRia.DMWS2.ListMailingVariableValuesRequest) As DrariRia.DMWS2.ListMailingVariableValuesResponse
        
        ''' <summary>
        ''' Sends on call, and the result or fault comes through the task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListMailingVariableValues", ReplyAction:="*")>  _
        Function ListMailingVariableValuesAsync(ByVal request As DrariRia.DMWS2.ListMailingVariableValuesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListMailingVariableValuesResponse)
        
        ''' <summary>
        ''' Each call goes to the service. This interface keeps no cached copy of earlier replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListProductTypes", ReplyAction:="*")>  _
        Function ListProductTypes(ByVal request As DrariRia.DMWS2.ListProductTypesRequest) As DrariRia.DMWS2.ListProductTypesResponse
        
        ''' <summary>
        ''' Task form of ListProductTypes with the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListProductTypes", ReplyAction:="*")>  _
        Function ListProductTypesAsync(ByVal request As DrariRia.DMWS2.ListProductTypesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListProductTypesResponse)
        
        ''' <summary>
        ''' Blocks for one round trip, bounded by the binding's SendTimeout.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListDocumentTypes", ReplyAction:="*")>  _
        Function ListDocumentTypes(ByVal request As DrariRia.DMWS2.ListDocumentTypesRequest) As DrariRia.DMWS2.ListDocumentTypesResponse
        
        ''' <summary>
        ''' Pairs with ListDocumentTypes through its matching Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ListDocumentTypes", ReplyAction:="*")>  _
        Function ListDocumentTypesAsync(ByVal request As DrariRia.DMWS2.ListDocumentTypesRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ListDocumentTypesResponse)
        
        ''' <summary>
        ''' A timeout leaves it unknown whether the service already acted, so a retry may send the
        ''' same request twice.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateAccount", ReplyAction:="*")>  _
        Function CreateAccount(ByVal request As DrariRia.DMWS2.CreateAccountRequest) As DrariRia.DMWS2.CreateAccountResponse
        
        ''' <summary>
        ''' Asynchronous twin of CreateAccount. Await it to learn the outcome.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/CreateAccount", ReplyAction:="*")>  _
        Function CreateAccountAsync(ByVal request As DrariRia.DMWS2.CreateAccountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.CreateAccountResponse)
        
        ''' <summary>
        ''' Throws FaultException for faults reported by the service, with the channel still usable
        ''' afterwards.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUser", ReplyAction:="*")>  _
        Function AddUser(ByVal request As DrariRia.DMWS2.AddUserRequest) As DrariRia.DMWS2.AddUserResponse
        
        ''' <summary>
        ''' Same Action as AddUser above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUser", ReplyAction:="*")>  _
        Function AddUserAsync(ByVal request As DrariRia.DMWS2.AddUserRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddUserResponse)
        
        ''' <summary>
        ''' The long action string must match the service exactly, letter case included.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUserOrganisationStructureLink", ReplyAction:="*")>  _
        Function AddUserOrganisationStructureLink(ByVal request As DrariRia.DMWS2.AddUserOrganisationStructureLinkRequest) As DrariRia.DMWS2.AddUserOrganisationStructureLinkResponse
        
        ''' <summary>
        ''' Pairs with AddUserOrganisationStructureLink. The Action must stay identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUserOrganisationStructureLink", ReplyAction:="*")>  _
        Function AddUserOrganisationStructureLinkAsync(ByVal request As DrariRia.DMWS2.AddUserOrganisationStructureLinkRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddUserOrganisationStructureLinkResponse)
        
        ''' <summary>
        ''' Blocks until AddUserSignupDataResponse is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUserSignupData", ReplyAction:="*")>  _
        Function AddUserSignupData(ByVal request As DrariRia.DMWS2.AddUserSignupDataRequest) As DrariRia.DMWS2.AddUserSignupDataResponse
        
        ''' <summary>
        ''' Task form. Exceptions surface on await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddUserSignupData", ReplyAction:="*")>  _
        Function AddUserSignupDataAsync(ByVal request As DrariRia.DMWS2.AddUserSignupDataRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddUserSignupDataResponse)
        
        ''' <summary>
        ''' The request is serialized whole into one message, counting against any size limits on
        ''' the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFileToLibrary", ReplyAction:="*")>  _
        Function AddMailingListFileToLibrary(ByVal request As DrariRia.DMWS2.AddMailingListFileToLibraryRequest) As DrariRia.DMWS2.AddMailingListFileToLibraryResponse
        
        ''' <summary>
        ''' Asynchronous twin of AddMailingListFileToLibrary.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFileToLibrary", ReplyAction:="*")>  _
        Function AddMailingListFileToLibraryAsync(ByVal request As DrariRia.DMWS2.AddMailingListFileToLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListFileToLibraryResponse)
        
        ''' <summary>
        ''' Uses a unique Action, separate from that of AddMailingListString.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListStringToLibrary", ReplyAction:="*")>  _
        Function AddMailingListStringToLibrary(ByVal request As DrariRia.DMWS2.AddMailingListStringToLibraryRequest) As DrariRia.DMWS2.AddMailingListStringToLibraryResponse
        
        ''' <summary>
        ''' Same Action as AddMailingListStringToLibrary above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListStringToLibrary", ReplyAction:="*")>  _
        Function AddMailingListStringToLibraryAsync(ByVal request As DrariRia.DMWS2.AddMailingListStringToLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListStringToLibraryResponse)
        
        ''' <summary>
        ''' Returns once the reply is deserialized, or throws on failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFileToLibrary", ReplyAction:="*")>  _
        Function AddTemplateFileToLibrary(ByVal request As DrariRia.DMWS2.AddTemplateFileToLibraryRequest) As DrariRia.DMWS2.AddTemplateFileToLibraryResponse
        
        ''' <summary>
        ''' Task form of AddTemplateFileToLibrary. It sends on call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateFileToLibrary", ReplyAction:="*")>  _
        Function AddTemplateFileToLibraryAsync(ByVal request As DrariRia.DMWS2.AddTemplateFileToLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateFileToLibraryResponse)
        
        ''' <summary>
        ''' A transport failure faults the channel, and the proxy must then be recreated.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddBackgroundFileToLibrary", ReplyAction:="*")>  _
        Function AddBackgroundFileToLibrary(ByVal request As DrariRia.DMWS2.AddBackgroundFileToLibraryRequest) As DrariRia.DMWS2.AddBackgroundFileToLibraryResponse
        
        ''' <summary>
        ''' Pairs with AddBackgroundFileToLibrary by name and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddBackgroundFileToLibrary", ReplyAction:="*")>  _
        Function AddBackgroundFileToLibraryAsync(ByVal request As DrariRia.DMWS2.AddBackgroundFileToLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddBackgroundFileToLibraryResponse)
        
        ''' <summary>
        ''' Blocks the calling thread for the full round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackToLibrary", ReplyAction:="*")>  _
        Function AddMailPackToLibrary(ByVal request As DrariRia.DMWS2.AddMailPackToLibraryRequest) As DrariRia.DMWS2.AddMailPackToLibraryResponse
        
        ''' <summary>
        ''' Asynchronous twin of AddMailPackToLibrary.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailPackToLibrary", ReplyAction:="*")>  _
        Function AddMailPackToLibraryAsync(ByVal request As DrariRia.DMWS2.AddMailPackToLibraryRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailPackToLibraryResponse)
        
        ''' <summary>
        ''' The Action string is matched exactly by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateToLibraryMailPack", ReplyAction:="*")>  _
        Function AddTemplateToLibraryMailPack(ByVal request As DrariRia.DMWS2.AddTemplateToLibraryMailPackRequest) As DrariRia.DMWS2.AddTemplateToLibraryMailPackResponse
        
        ''' <summary>
        ''' Same Action as AddTemplateToLibraryMailPack above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddTemplateToLibraryMailPack", ReplyAction:="*")>  _
        Function AddTemplateToLibraryMailPackAsync(ByVal request As DrariRia.DMWS2.AddTemplateToLibraryMailPackRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddTemplateToLibraryMailPackResponse)
        
        ''' <summary>
        ''' Returns after one round trip. The interface sets up no later calls on its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListStringForAddressCount", ReplyAction:="*")>  _
        Function AddMailingListStringForAddressCount(ByVal request As DrariRia.DMWS2.AddMailingListStringForAddressCountRequest) As DrariRia.DMWS2.AddMailingListStringForAddressCountResponse
        
        ''' <summary>
        ''' Task form of AddMailingListStringForAddressCount.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListStringForAddressCount", ReplyAction:="*")>  _
        Function AddMailingListStringForAddressCountAsync(ByVal request As DrariRia.DMWS2.AddMailingListStringForAddressCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListStringForAddressCountResponse)
        
        ''' <summary>
        ''' Has its own Action, distinct from AddMailingListFile, so the service dispatches it
        ''' separately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFileForAddressCount", ReplyAction:="*")>  _
        Function AddMailingListFileForAddressCount(ByVal request As DrariRia.DMWS2.AddMailingListFileForAddressCountRequest) As DrariRia.DMWS2.AddMailingListFileForAddressCountResponse
        
        ''' <summary>
        ''' Pairs with AddMailingListFileForAddressCount and must keep its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/AddMailingListFileForAddressCount", ReplyAction:="*")>  _
        Function AddMailingListFileForAddressCountAsync(ByVal request As DrariRia.DMWS2.AddMailingListFileForAddressCountRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.AddMailingListFileForAddressCountResponse)
        
        ''' <summary>
        ''' Each call is one request and one reply. Repeating it means calling again, since the
        ''' interface does no waiting or retrying.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/PollMailingListAddressCounts", ReplyAction:="*")>  _
        Function PollMailingListAddressCounts(ByVal request As DrariRia.DMWS2.PollMailingListAddressCountsRequest) As DrariRia.DMWS2.PollMailingListAddressCountsResponse
        
        ''' <summary>
        ''' Awaiting this in a loop frees the thread between calls, which the blocking
        ''' PollMailingListAddressCounts does not.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/PollMailingListAddressCounts", ReplyAction:="*")>  _
        Function PollMailingListAddressCountsAsync(ByVal request As DrariRia.DMWS2.PollMailingListAddressCountsRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.PollMailingListAddressCountsResponse)
        
        ''' <summary>
        ''' Returns GetMailingPriceEstimateResponse from a single round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingPriceEstimate", ReplyAction:="*")>  _
        Function GetMailingPriceEstimate(ByVal request As DrariRia.DMWS2.GetMailingPriceEstimateRequest) As DrariRia.DMWS2.GetMailingPriceEstimateResponse
        
        ''' <summary>
        ''' Asynchronous twin of GetMailingPriceEstimate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingPriceEstimate", ReplyAction:="*")>  _
        Function GetMailingPriceEstimateAsync(ByVal request As DrariRia.DMWS2.GetMailingPriceEstimateRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetMailingPriceEstimateResponse)
        
        ''' <summary>
        ''' Has a separate Action from GetMailingPriceEstimate, so the two reach different service
        ''' operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetPriceEstimate", ReplyAction:="*")>  _
        Function GetPriceEstimate(ByVal request As DrariRia.DMWS2.GetPriceEstimateRequest) As DrariRia.DMWS2.GetPriceEstimateResponse
        
        ''' <summary>
        ''' Same Action as GetPriceEstimate above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetPriceEstimate", ReplyAction:="*")>  _
        Function GetPriceEstimateAsync(ByVal request As DrariRia.DMWS2.GetPriceEstimateRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetPriceEstimateResponse)
        
        ''' <summary>
        ''' If the reply exceeds the binding's MaxReceivedMessageSize, 65536 bytes by default, the
        ''' call throws a CommunicationException before any response object exists.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailPackZip", ReplyAction:="*")>  _
        Function GetMailPackZip(ByVal request As DrariRia.DMWS2.GetMailPackZipRequest) As DrariRia.DMWS2.GetMailPackZipResponse
        
        ''' <summary>
        ''' The task form is subject to the same receive size limit as the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailPackZip", ReplyAction:="*")>  _
        Function GetMailPackZipAsync(ByVal request As DrariRia.DMWS2.GetMailPackZipRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetMailPackZipResponse)
        
        ''' <summary>
        ''' Blocks until the whole reply is received and deserialized, which for large replies can
        ''' approach the binding's timeouts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingListZip", ReplyAction:="*")>  _
        Function GetMailingListZip(ByVal request As DrariRia.DMWS2.GetMailingListZipRequest) As DrariRia.DMWS2.GetMailingListZipResponse
        
        ''' <summary>
        ''' Pairs with GetMailingListZip through an identical Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/GetMailingListZip", ReplyAction:="*")>  _
        Function GetMailingListZipAsync(ByVal request As DrariRia.DMWS2.GetMailingListZipRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.GetMailingListZipResponse)
        
        ''' <summary>
        ''' A single request and response type covers the whole exchange, so any variation between
        ''' calls lives inside those objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ExtendedCall", ReplyAction:="*")>  _
        Function ExtendedCall(ByVal request As DrariRia.DMWS2.ExtendedCallRequest) As DrariRia.DMWS2.ExtendedCallResponse
        
        ''' <summary>
        ''' Asynchronous twin of ExtendedCall. It sends on call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ExtendedCall", ReplyAction:="*")>  _
        Function ExtendedCallAsync(ByVal request As DrariRia.DMWS2.ExtendedCallRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ExtendedCallResponse)
        
        ''' <summary>
        ''' Uses its own Action, distinct from ExtendedCall.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ExtendedCallDefinition", ReplyAction:="*")>  _
        Function ExtendedCallDefinition(ByVal request As DrariRia.DMWS2.ExtendedCallDefinitionRequest) As DrariRia.DMWS2.ExtendedCallDefinitionResponse
        
        ''' <summary>
        ''' Same Action as ExtendedCallDefinition. WCF pairs them as the contract's last operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://www.cfhdocmail.com/LiveAutoAPI/ExtendedCallDefinition", ReplyAction:="*")>  _
        Function ExtendedCallDefinitionAsync(ByVal request As DrariRia.DMWS2.ExtendedCallDefinitionRequest) As System.Threading.Tasks.Task(Of DrariRia.DMWS2.ExtendedCallDefinitionResponse)
        
    End Interface
    
End Namespace
