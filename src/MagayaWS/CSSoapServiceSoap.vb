Namespace MagayaWS

    ''' <summary>
    ''' Service contract of the logistics SOAP service, one member for each operation that
    ''' CSSoapServiceSoapClient forwards. Operations are RPC/encoded in urn:CSSoapService.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="urn:CSSoapService", ConfigurationName:="MagayaWS.CSSoapServiceSoap"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(Style:=System.ServiceModel.OperationFormatStyle.Rpc, SupportFaults:=True, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
    Public Interface CSSoapServiceSoap

        ''' <summary>
        ''' TestConnection sends two Integer parts, in_cookie and id, and gets an Integer back.
        ''' Under the RPC/encoded formatting declared on the contract, parameter names become
        ''' element names inside the call wrapper, so renaming in_cookie or id here changes the
        ''' message on the wire, not just the Visual Basic signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#TestConnection", ReplyAction:="*")>  _
        Function TestConnection(ByVal in_cookie As Integer, ByVal id As Integer) As Integer

        ''' <summary>
        ''' This is the Task-returning twin of TestConnection. It declares the same Action string,
        ''' which is how WCF ties it to the synchronous method as a single operation, so if either
        ''' Action is edited, both must be edited together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#TestConnection", ReplyAction:="*")>  _
        Function TestConnectionAsync(ByVal in_cookie As Integer, ByVal id As Integer) As System.Threading.Tasks.Task(Of Integer)

        ''' <summary>
        ''' StartTracking takes one StartTrackingRequest and returns a StartTrackingResponse instead
        ''' of loose parameters. Arguments are set on the request object's members rather than
        ''' passed here, and every request and response type in this interface is named as the
        ''' operation name plus Request or Response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartTracking", ReplyAction:="*")>  _
        Function StartTracking(ByVal request As StartTrackingRequest) As StartTrackingResponse

        ''' <summary>
        ''' ReplyAction "*" puts no fixed action on the reply, and every operation in this interface
        ''' declares it. The async form awaits the same StartTrackingResponse that the blocking call
        ''' returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartTracking", ReplyAction:="*")>  _
        Function StartTrackingAsync(ByVal request As StartTrackingRequest) As System.Threading.Tasks.Task(Of StartTrackingResponse)

        ''' <summary>
        ''' GetTrackingTransaction takes no access key, only the strings app and number, and returns
        ''' a single String. No typed result is declared, so callers work with that string
        ''' themselves.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTrackingTransaction", ReplyAction:="*")>  _
        Function GetTrackingTransaction(ByVal app As String, ByVal number As String) As String

        ''' <summary>
        ''' The awaitable form keeps the same parameter names as GetTrackingTransaction, and under
        ''' RPC style those names identify the message parts. Renaming a parameter on only one of
        ''' the pair would make the two disagree about the message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTrackingTransaction", ReplyAction:="*")>  _
        Function GetTrackingTransactionAsync(ByVal app As String, ByVal number As String) As System.Threading.Tasks.Task(Of String)

        ''' <summary>
        ''' GetAttachment selects by trans_uuid and an Integer attach_id, together with app, and
        ''' returns a String. GetAllAttachments, further down, is a separate operation that uses a
        ''' request object and its own response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAttachment", ReplyAction:="*")>  _
        Function GetAttachment(ByVal app As String, ByVal trans_uuid As String, ByVal attach_id As Integer) As String

        ''' <summary>
        ''' The async GetAttachment keeps the parameter order app, trans_uuid, attach_id. The two
        ''' strings share a type, so swapping app and trans_uuid at a call site compiles but sends
        ''' the values in the wrong parts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAttachment", ReplyAction:="*")>  _
        Function GetAttachmentAsync(ByVal app As String, ByVal trans_uuid As String, ByVal attach_id As Integer) As System.Threading.Tasks.Task(Of String)

        ''' <summary>
        ''' GetDocument addresses its target by trans_uuid and an Integer doc_id, with no app
        ''' argument unlike GetAttachment, and returns a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetDocument", ReplyAction:="*")>  _
        Function GetDocument(ByVal trans_uuid As String, ByVal doc_id As Integer) As String

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetDocument", ReplyAction:="*")>  _
        Function GetDocumentAsync(ByVal trans_uuid As String, ByVal doc_id As Integer) As System.Threading.Tasks.Task(Of String)

        ''' <summary>
        ''' InvitationFromPeer passes seven scalar parts in the declared order: id, uuid, employee,
        ''' body, company, country, city. Six of them are Strings, so a misordered positional call
        ''' still compiles; named arguments at call sites avoid that.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#InvitationFromPeer", ReplyAction:="*")>  _
        Function InvitationFromPeer(ByVal id As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String) As Integer

        ''' <summary>
        ''' The async InvitationFromPeer returns Task(Of Integer), carrying the same Integer result
        ''' as the blocking call once the task completes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#InvitationFromPeer", ReplyAction:="*")>  _
        Function InvitationFromPeerAsync(ByVal id As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String) As System.Threading.Tasks.Task(Of Integer)

        ''' <summary>
        ''' AnswerInvitation and AnswerInvitation2 are separate operations, each with its own Action
        ''' and its own request and response types. Choosing one over the other changes the Action
        ''' sent on the wire, not just which overload runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#AnswerInvitation", ReplyAction:="*")>  _
        Function AnswerInvitation(ByVal request As AnswerInvitationRequest) As AnswerInvitationResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#AnswerInvitation", ReplyAction:="*")>  _
        Function AnswerInvitationAsync(ByVal request As AnswerInvitationRequest) As System.Threading.Tasks.Task(Of AnswerInvitationResponse)

        ''' <summary>
        ''' AnswerInvitation2's Action ends in "AnswerInvitation2". Actions are matched as exact
        ''' strings, so a missing or extra digit would target the other operation or none.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#AnswerInvitation2", ReplyAction:="*")>  _
        Function AnswerInvitation2(ByVal request As AnswerInvitation2Request) As AnswerInvitation2Response

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#AnswerInvitation2", ReplyAction:="*")>  _
        Function AnswerInvitation2Async(ByVal request As AnswerInvitation2Request) As System.Threading.Tasks.Task(Of AnswerInvitation2Response)

        ''' <summary>
        ''' StartSession takes its inputs in a StartSessionRequest object. EndSession, next, takes
        ''' only an Integer access_key, the same type that DeleteTransaction, SetShipmentStatus,
        ''' ApproveOrder and the other access_key operations take as their first part.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartSession", ReplyAction:="*")>  _
        Function StartSession(ByVal request As StartSessionRequest) As StartSessionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartSession", ReplyAction:="*")>  _
        Function StartSessionAsync(ByVal request As StartSessionRequest) As System.Threading.Tasks.Task(Of StartSessionResponse)

        ''' <summary>
        ''' EndSession reports its outcome as an api_session_error value. A SOAP fault still reaches
        ''' the caller as an exception from the proxy, so a caller that wants to handle both
        ''' outcomes needs both a check of the returned value and a Catch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#EndSession", ReplyAction:="*")>  _
        Function EndSession(ByVal access_key As Integer) As api_session_error

        ''' <summary>
        ''' Awaiting EndSessionAsync yields the same api_session_error. A faulted task rethrows on
        ''' Await, so the Catch has to wrap the Await rather than the call that starts the task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#EndSession", ReplyAction:="*")>  _
        Function EndSessionAsync(ByVal access_key As Integer) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetTransaction uses a request object. DeleteTransaction and RenameTransaction below
        ''' instead pass access_key, type and number as separate parts, so their call shapes differ
        ''' even though all three take a transaction identified by type and number.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransaction", ReplyAction:="*")>  _
        Function GetTransaction(ByVal request As GetTransactionRequest) As GetTransactionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransaction", ReplyAction:="*")>  _
        Function GetTransactionAsync(ByVal request As GetTransactionRequest) As System.Threading.Tasks.Task(Of GetTransactionResponse)

        ''' <summary>
        ''' SetTransaction also goes through a request object and returns its own response type
        ''' rather than api_session_error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransaction", ReplyAction:="*")>  _
        Function SetTransaction(ByVal request As SetTransactionRequest) As SetTransactionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransaction", ReplyAction:="*")>  _
        Function SetTransactionAsync(ByVal request As SetTransactionRequest) As System.Threading.Tasks.Task(Of SetTransactionResponse)

        ''' <summary>
        ''' GetTransRangeByDate has a JS-suffixed counterpart further down with its own Action and
        ''' its own types, so the two cannot be swapped by changing only the method name at a call
        ''' site.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransRangeByDate", ReplyAction:="*")>  _
        Function GetTransRangeByDate(ByVal request As GetTransRangeByDateRequest) As GetTransRangeByDateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransRangeByDate", ReplyAction:="*")>  _
        Function GetTransRangeByDateAsync(ByVal request As GetTransRangeByDateRequest) As System.Threading.Tasks.Task(Of GetTransRangeByDateResponse)

        ''' <summary>
        ''' DeleteTransaction names its target by the pair type and number, both Strings, under an
        ''' access_key. The result is an api_session_error, not a Boolean, so the caller reads
        ''' success from that value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#DeleteTransaction", ReplyAction:="*")>  _
        Function DeleteTransaction(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#DeleteTransaction", ReplyAction:="*")>  _
        Function DeleteTransactionAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' RenameTransaction uses the same type and number pair plus new_name. number and new_name
        ''' are adjacent Strings, so for a call like RenameTransaction(key, t, "A1", "A2"), swapping
        ''' the last two compiles and renames the wrong way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#RenameTransaction", ReplyAction:="*")>  _
        Function RenameTransaction(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal new_name As String) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#RenameTransaction", ReplyAction:="*")>  _
        Function RenameTransactionAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal new_name As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetWorkingPorts follows the request-object pattern: one GetWorkingPortsRequest in, one
        ''' GetWorkingPortsResponse out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetWorkingPorts", ReplyAction:="*")>  _
        Function GetWorkingPorts(ByVal request As GetWorkingPortsRequest) As GetWorkingPortsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetWorkingPorts", ReplyAction:="*")>  _
        Function GetWorkingPortsAsync(ByVal request As GetWorkingPortsRequest) As System.Threading.Tasks.Task(Of GetWorkingPortsResponse)

        ''' <summary>
        ''' GetTripSchedule also follows the request-object pattern, and its async form is declared
        ''' next with the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTripSchedule", ReplyAction:="*")>  _
        Function GetTripSchedule(ByVal request As GetTripScheduleRequest) As GetTripScheduleResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTripSchedule", ReplyAction:="*")>  _
        Function GetTripScheduleAsync(ByVal request As GetTripScheduleRequest) As System.Threading.Tasks.Task(Of GetTripScheduleResponse)

        ''' <summary>
        ''' The operation is named BookingRequest and its request type is BookingRequestRequest. The
        ''' doubled word comes from appending Request to the operation name, the rule used for every
        ''' request type in this interface.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#BookingRequest", ReplyAction:="*")>  _
        Function BookingRequest(ByVal request As BookingRequestRequest) As BookingRequestResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#BookingRequest", ReplyAction:="*")>  _
        Function BookingRequestAsync(ByVal request As BookingRequestRequest) As System.Threading.Tasks.Task(Of BookingRequestResponse)

        ''' <summary>
        ''' StartTracking2 has its own Action and its own request and response types, separate from
        ''' StartTracking. Objects built for one cannot be passed to the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartTracking2", ReplyAction:="*")>  _
        Function StartTracking2(ByVal request As StartTracking2Request) As StartTracking2Response

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#StartTracking2", ReplyAction:="*")>  _
        Function StartTracking2Async(ByVal request As StartTracking2Request) As System.Threading.Tasks.Task(Of StartTracking2Response)

        ''' <summary>
        ''' GetPackageTypes follows the request-object pattern, with a matching async form declared
        ''' next.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetPackageTypes", ReplyAction:="*")>  _
        Function GetPackageTypes(ByVal request As GetPackageTypesRequest) As GetPackageTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetPackageTypes", ReplyAction:="*")>  _
        Function GetPackageTypesAsync(ByVal request As GetPackageTypesRequest) As System.Threading.Tasks.Task(Of GetPackageTypesResponse)

        ''' <summary>
        ''' CancelBooking takes only booking_uuid, with no access_key, yet returns api_session_error
        ''' like the operations that do take one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#CancelBooking", ReplyAction:="*")>  _
        Function CancelBooking(ByVal booking_uuid As String) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#CancelBooking", ReplyAction:="*")>  _
        Function CancelBookingAsync(ByVal booking_uuid As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetCustomFieldDefinitions uses a request object. SetCustomFieldValue, further down,
        ''' writes a single field by field_internal_name through scalar parts instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetCustomFieldDefinitions", ReplyAction:="*")>  _
        Function GetCustomFieldDefinitions(ByVal request As GetCustomFieldDefinitionsRequest) As GetCustomFieldDefinitionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetCustomFieldDefinitions", ReplyAction:="*")>  _
        Function GetCustomFieldDefinitionsAsync(ByVal request As GetCustomFieldDefinitionsRequest) As System.Threading.Tasks.Task(Of GetCustomFieldDefinitionsResponse)

        ''' <summary>
        ''' GetItemFromVIN follows the request-object pattern, and its Action keeps the upper-case
        ''' VIN exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetItemFromVIN", ReplyAction:="*")>  _
        Function GetItemFromVIN(ByVal request As GetItemFromVINRequest) As GetItemFromVINResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetItemFromVIN", ReplyAction:="*")>  _
        Function GetItemFromVINAsync(ByVal request As GetItemFromVINRequest) As System.Threading.Tasks.Task(Of GetItemFromVINResponse)

        ''' <summary>
        ''' SetShipmentStatus takes status before shipment_uuid, both Strings. A call that passes
        ''' them in the other order compiles and sends each value in the wrong part.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetShipmentStatus", ReplyAction:="*")>  _
        Function SetShipmentStatus(ByVal access_key As Integer, ByVal status As String, ByVal shipment_uuid As String) As api_session_error

        ''' <summary>
        ''' The async SetShipmentStatus resolves to api_session_error, so the returned value is
        ''' checked after the Await just as with the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetShipmentStatus", ReplyAction:="*")>  _
        Function SetShipmentStatusAsync(ByVal access_key As Integer, ByVal status As String, ByVal shipment_uuid As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetMagayaDocument is a distinct operation from GetDocument and GetWebDocument, with its
        ''' own Action and its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetMagayaDocument", ReplyAction:="*")>  _
        Function GetMagayaDocument(ByVal request As GetMagayaDocumentRequest) As GetMagayaDocumentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetMagayaDocument", ReplyAction:="*")>  _
        Function GetMagayaDocumentAsync(ByVal request As GetMagayaDocumentRequest) As System.Threading.Tasks.Task(Of GetMagayaDocumentResponse)

        ''' <summary>
        ''' GetAccountingTransactions and GetRelatedTransactions, next, each take their own request
        ''' type. Neither shares a request or response type with GetTransaction.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAccountingTransactions", ReplyAction:="*")>  _
        Function GetAccountingTransactions(ByVal request As GetAccountingTransactionsRequest) As GetAccountingTransactionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAccountingTransactions", ReplyAction:="*")>  _
        Function GetAccountingTransactionsAsync(ByVal request As GetAccountingTransactionsRequest) As System.Threading.Tasks.Task(Of GetAccountingTransactionsResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetRelatedTransactions", ReplyAction:="*")>  _
        Function GetRelatedTransactions(ByVal request As GetRelatedTransactionsRequest) As GetRelatedTransactionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetRelatedTransactions", ReplyAction:="*")>  _
        Function GetRelatedTransactionsAsync(ByVal request As GetRelatedTransactionsRequest) As System.Threading.Tasks.Task(Of GetRelatedTransactionsResponse)

        ''' <summary>
        ''' GetAccountDefinitions, GetChargeDefinitions and GetActiveCurrencies are three separate
        ''' request-object operations declared in sequence, each with its own awaitable twin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAccountDefinitions", ReplyAction:="*")>  _
        Function GetAccountDefinitions(ByVal request As GetAccountDefinitionsRequest) As GetAccountDefinitionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAccountDefinitions", ReplyAction:="*")>  _
        Function GetAccountDefinitionsAsync(ByVal request As GetAccountDefinitionsRequest) As System.Threading.Tasks.Task(Of GetAccountDefinitionsResponse)

        ''' <summary>
        ''' GetChargeDefinitions is separate from GetClientChargeDefinitions further down. Each has
        ''' its own Action and its own types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetChargeDefinitions", ReplyAction:="*")>  _
        Function GetChargeDefinitions(ByVal request As GetChargeDefinitionsRequest) As GetChargeDefinitionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetChargeDefinitions", ReplyAction:="*")>  _
        Function GetChargeDefinitionsAsync(ByVal request As GetChargeDefinitionsRequest) As System.Threading.Tasks.Task(Of GetChargeDefinitionsResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetActiveCurrencies", ReplyAction:="*")>  _
        Function GetActiveCurrencies(ByVal request As GetActiveCurrenciesRequest) As GetActiveCurrenciesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetActiveCurrencies", ReplyAction:="*")>  _
        Function GetActiveCurrenciesAsync(ByVal request As GetActiveCurrenciesRequest) As System.Threading.Tasks.Task(Of GetActiveCurrenciesResponse)

        ''' <summary>
        ''' QueryLog and QueryLogJS are different operations. Their Actions differ only by the JS
        ''' suffix, so the suffix must be kept exactly on both the Action and the request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#QueryLog", ReplyAction:="*")>  _
        Function QueryLog(ByVal request As QueryLogRequest) As QueryLogResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#QueryLog", ReplyAction:="*")>  _
        Function QueryLogAsync(ByVal request As QueryLogRequest) As System.Threading.Tasks.Task(Of QueryLogResponse)

        ''' <summary>
        ''' GetPODData takes the same app and trans_uuid pair as GetAttachment but no numeric
        ''' selector, and returns a String. UpdatePOD, further down, uses a request object instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetPODData", ReplyAction:="*")>  _
        Function GetPODData(ByVal app As String, ByVal trans_uuid As String) As String

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetPODData", ReplyAction:="*")>  _
        Function GetPODDataAsync(ByVal app As String, ByVal trans_uuid As String) As System.Threading.Tasks.Task(Of String)

        ''' <summary>
        ''' GetClientRates, GetStandardRates and GetCarrierRates are three separate operations, each
        ''' with its own request and response pair, so a rate lookup has to pick the matching
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetClientRates", ReplyAction:="*")>  _
        Function GetClientRates(ByVal request As GetClientRatesRequest) As GetClientRatesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetClientRates", ReplyAction:="*")>  _
        Function GetClientRatesAsync(ByVal request As GetClientRatesRequest) As System.Threading.Tasks.Task(Of GetClientRatesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetStandardRates", ReplyAction:="*")>  _
        Function GetStandardRates(ByVal request As GetStandardRatesRequest) As GetStandardRatesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetStandardRates", ReplyAction:="*")>  _
        Function GetStandardRatesAsync(ByVal request As GetStandardRatesRequest) As System.Threading.Tasks.Task(Of GetStandardRatesResponse)

        ''' <summary>
        ''' GetClientChargeDefinitions follows the request-object pattern; its Action differs from
        ''' GetChargeDefinitions by the word Client.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetClientChargeDefinitions", ReplyAction:="*")>  _
        Function GetClientChargeDefinitions(ByVal request As GetClientChargeDefinitionsRequest) As GetClientChargeDefinitionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetClientChargeDefinitions", ReplyAction:="*")>  _
        Function GetClientChargeDefinitionsAsync(ByVal request As GetClientChargeDefinitionsRequest) As System.Threading.Tasks.Task(Of GetClientChargeDefinitionsResponse)

        ''' <summary>
        ''' SetRate writes through a SetRateRequest object and returns SetRateResponse, not
        ''' api_session_error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetRate", ReplyAction:="*")>  _
        Function SetRate(ByVal request As SetRateRequest) As SetRateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetRate", ReplyAction:="*")>  _
        Function SetRateAsync(ByVal request As SetRateRequest) As System.Threading.Tasks.Task(Of SetRateResponse)

        ''' <summary>
        ''' SetEntity writes through a request object. SetParentEntity, at the end of the interface,
        ''' links two entities by guid strings instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetEntity", ReplyAction:="*")>  _
        Function SetEntity(ByVal request As SetEntityRequest) As SetEntityResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetEntity", ReplyAction:="*")>  _
        Function SetEntityAsync(ByVal request As SetEntityRequest) As System.Threading.Tasks.Task(Of SetEntityResponse)

        ''' <summary>
        ''' GetEntities, GetEntityContacts and GetEntitiesOfType further down are separate
        ''' operations with distinct request types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntities", ReplyAction:="*")>  _
        Function GetEntities(ByVal request As GetEntitiesRequest) As GetEntitiesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntities", ReplyAction:="*")>  _
        Function GetEntitiesAsync(ByVal request As GetEntitiesRequest) As System.Threading.Tasks.Task(Of GetEntitiesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntityContacts", ReplyAction:="*")>  _
        Function GetEntityContacts(ByVal request As GetEntityContactsRequest) As GetEntityContactsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntityContacts", ReplyAction:="*")>  _
        Function GetEntityContactsAsync(ByVal request As GetEntityContactsRequest) As System.Threading.Tasks.Task(Of GetEntityContactsResponse)

        ''' <summary>
        ''' SubmitSalesOrder, ValidateSalesOrder and CancelSalesOrder, further down, have their own
        ''' Actions and their own types, so a validation call does not go through SubmitSalesOrder.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitSalesOrder", ReplyAction:="*")>  _
        Function SubmitSalesOrder(ByVal request As SubmitSalesOrderRequest) As SubmitSalesOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitSalesOrder", ReplyAction:="*")>  _
        Function SubmitSalesOrderAsync(ByVal request As SubmitSalesOrderRequest) As System.Threading.Tasks.Task(Of SubmitSalesOrderResponse)

        ''' <summary>
        ''' SubmitCargoRelease and SubmitShipment, next, follow the same submit pattern, each with a
        ''' dedicated request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitCargoRelease", ReplyAction:="*")>  _
        Function SubmitCargoRelease(ByVal request As SubmitCargoReleaseRequest) As SubmitCargoReleaseResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitCargoRelease", ReplyAction:="*")>  _
        Function SubmitCargoReleaseAsync(ByVal request As SubmitCargoReleaseRequest) As System.Threading.Tasks.Task(Of SubmitCargoReleaseResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitShipment", ReplyAction:="*")>  _
        Function SubmitShipment(ByVal request As SubmitShipmentRequest) As SubmitShipmentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitShipment", ReplyAction:="*")>  _
        Function SubmitShipmentAsync(ByVal request As SubmitShipmentRequest) As System.Threading.Tasks.Task(Of SubmitShipmentResponse)

        ''' <summary>
        ''' GetEventDefinitions reads through a request object. SetTransactionEvents, next, writes
        ''' through its own request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEventDefinitions", ReplyAction:="*")>  _
        Function GetEventDefinitions(ByVal request As GetEventDefinitionsRequest) As GetEventDefinitionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEventDefinitions", ReplyAction:="*")>  _
        Function GetEventDefinitionsAsync(ByVal request As GetEventDefinitionsRequest) As System.Threading.Tasks.Task(Of GetEventDefinitionsResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransactionEvents", ReplyAction:="*")>  _
        Function SetTransactionEvents(ByVal request As SetTransactionEventsRequest) As SetTransactionEventsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransactionEvents", ReplyAction:="*")>  _
        Function SetTransactionEventsAsync(ByVal request As SetTransactionEventsRequest) As System.Threading.Tasks.Task(Of SetTransactionEventsResponse)

        ''' <summary>
        ''' UpdateOrder takes an UpdateOrderRequest. ApproveOrder, further down, uses scalar parts
        ''' with an access_key.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#UpdateOrder", ReplyAction:="*")>  _
        Function UpdateOrder(ByVal request As UpdateOrderRequest) As UpdateOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#UpdateOrder", ReplyAction:="*")>  _
        Function UpdateOrderAsync(ByVal request As UpdateOrderRequest) As System.Threading.Tasks.Task(Of UpdateOrderResponse)

        ''' <summary>
        ''' SetCustomFieldValue sends five parts. field_value is a String whatever the field holds,
        ''' so a number or date has to be formatted as text by the caller before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetCustomFieldValue", ReplyAction:="*")>  _
        Function SetCustomFieldValue(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal field_internal_name As String, ByVal field_value As String) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetCustomFieldValue", ReplyAction:="*")>  _
        Function SetCustomFieldValueAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal field_internal_name As String, ByVal field_value As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' In SetApprovalStatus, status is an Integer, while status in SetShipmentStatus is a
        ''' String. The parameter names match but the encoded types differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetApprovalStatus", ReplyAction:="*")>  _
        Function SetApprovalStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal status As Integer) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetApprovalStatus", ReplyAction:="*")>  _
        Function SetApprovalStatusAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal status As Integer) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetCarrierRates follows the request-object pattern, with the awaitable form declared
        ''' next.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetCarrierRates", ReplyAction:="*")>  _
        Function GetCarrierRates(ByVal request As GetCarrierRatesRequest) As GetCarrierRatesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetCarrierRates", ReplyAction:="*")>  _
        Function GetCarrierRatesAsync(ByVal request As GetCarrierRatesRequest) As System.Threading.Tasks.Task(Of GetCarrierRatesResponse)

        ''' <summary>
        ''' GetEntityTransactions is separate from GetTransactionsByBillingClient further down. Each
        ''' has its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntityTransactions", ReplyAction:="*")>  _
        Function GetEntityTransactions(ByVal request As GetEntityTransactionsRequest) As GetEntityTransactionsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntityTransactions", ReplyAction:="*")>  _
        Function GetEntityTransactionsAsync(ByVal request As GetEntityTransactionsRequest) As System.Threading.Tasks.Task(Of GetEntityTransactionsResponse)

        ''' <summary>
        ''' QueryLogJS carries its own request and response types. Code written for QueryLog needs
        ''' both types changed, not just the method name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#QueryLogJS", ReplyAction:="*")>  _
        Function QueryLogJS(ByVal request As QueryLogJSRequest) As QueryLogJSResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#QueryLogJS", ReplyAction:="*")>  _
        Function QueryLogJSAsync(ByVal request As QueryLogJSRequest) As System.Threading.Tasks.Task(Of QueryLogJSResponse)

        ''' <summary>
        ''' ExistsTransaction and GetTransactionStatus, next, both use request objects and return
        ''' typed responses rather than a bare Boolean or Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ExistsTransaction", ReplyAction:="*")>  _
        Function ExistsTransaction(ByVal request As ExistsTransactionRequest) As ExistsTransactionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ExistsTransaction", ReplyAction:="*")>  _
        Function ExistsTransactionAsync(ByVal request As ExistsTransactionRequest) As System.Threading.Tasks.Task(Of ExistsTransactionResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransactionStatus", ReplyAction:="*")>  _
        Function GetTransactionStatus(ByVal request As GetTransactionStatusRequest) As GetTransactionStatusResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransactionStatus", ReplyAction:="*")>  _
        Function GetTransactionStatusAsync(ByVal request As GetTransactionStatusRequest) As System.Threading.Tasks.Task(Of GetTransactionStatusResponse)

        ''' <summary>
        ''' SetTrackingUser sends six parts in this order: access_key, contact_uuid, login,
        ''' password, user_config_xml, xml_flags. user_config_xml is a String, so markup in it is
        ''' carried as escaped text rather than as nested elements.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTrackingUser", ReplyAction:="*")>  _
        Function SetTrackingUser(ByVal access_key As Integer, ByVal contact_uuid As String, ByVal login As String, ByVal password As String, ByVal user_config_xml As String, ByVal xml_flags As Integer) As api_session_error

        ''' <summary>
        ''' The async SetTrackingUser keeps the same six-part order, with the four Strings adjacent
        ''' from contact_uuid through user_config_xml.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTrackingUser", ReplyAction:="*")>  _
        Function SetTrackingUserAsync(ByVal access_key As Integer, ByVal contact_uuid As String, ByVal login As String, ByVal password As String, ByVal user_config_xml As String, ByVal xml_flags As Integer) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' GetItemDefinitionsByCustomer and GetInventoryItemsByItemDefinition, next, are separate
        ''' request-object operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetItemDefinitionsByCustomer", ReplyAction:="*")>  _
        Function GetItemDefinitionsByCustomer(ByVal request As GetItemDefinitionsByCustomerRequest) As GetItemDefinitionsByCustomerResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetItemDefinitionsByCustomer", ReplyAction:="*")>  _
        Function GetItemDefinitionsByCustomerAsync(ByVal request As GetItemDefinitionsByCustomerRequest) As System.Threading.Tasks.Task(Of GetItemDefinitionsByCustomerResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetInventoryItemsByItemDefinition", ReplyAction:="*")>  _
        Function GetInventoryItemsByItemDefinition(ByVal request As GetInventoryItemsByItemDefinitionRequest) As GetInventoryItemsByItemDefinitionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetInventoryItemsByItemDefinition", ReplyAction:="*")>  _
        Function GetInventoryItemsByItemDefinitionAsync(ByVal request As GetInventoryItemsByItemDefinitionRequest) As System.Threading.Tasks.Task(Of GetInventoryItemsByItemDefinitionResponse)

        ''' <summary>
        ''' GetTransactionsByBillingClient follows the request-object pattern, with its awaitable
        ''' form declared next.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransactionsByBillingClient", ReplyAction:="*")>  _
        Function GetTransactionsByBillingClient(ByVal request As GetTransactionsByBillingClientRequest) As GetTransactionsByBillingClientResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransactionsByBillingClient", ReplyAction:="*")>  _
        Function GetTransactionsByBillingClientAsync(ByVal request As GetTransactionsByBillingClientRequest) As System.Threading.Tasks.Task(Of GetTransactionsByBillingClientResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntitiesOfType", ReplyAction:="*")>  _
        Function GetEntitiesOfType(ByVal request As GetEntitiesOfTypeRequest) As GetEntitiesOfTypeResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetEntitiesOfType", ReplyAction:="*")>  _
        Function GetEntitiesOfTypeAsync(ByVal request As GetEntitiesOfTypeRequest) As System.Threading.Tasks.Task(Of GetEntitiesOfTypeResponse)

        ''' <summary>
        ''' GetWebDocument is another distinct document operation, taking a request object where
        ''' GetDocument takes trans_uuid and doc_id.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetWebDocument", ReplyAction:="*")>  _
        Function GetWebDocument(ByVal request As GetWebDocumentRequest) As GetWebDocumentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetWebDocument", ReplyAction:="*")>  _
        Function GetWebDocumentAsync(ByVal request As GetWebDocumentRequest) As System.Threading.Tasks.Task(Of GetWebDocumentResponse)

        ''' <summary>
        ''' In GetFirstTransbyDate, the lower-case b in "by" is part of the Action string, while
        ''' GetTransRangeByDate uses an upper-case B. Actions match as exact strings, so correcting
        ''' the case would break the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetFirstTransbyDate", ReplyAction:="*")>  _
        Function GetFirstTransbyDate(ByVal request As GetFirstTransbyDateRequest) As GetFirstTransbyDateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetFirstTransbyDate", ReplyAction:="*")>  _
        Function GetFirstTransbyDateAsync(ByVal request As GetFirstTransbyDateRequest) As System.Threading.Tasks.Task(Of GetFirstTransbyDateResponse)

        ''' <summary>
        ''' GetFirstTransbyDateJS has its own Action and types apart from GetFirstTransbyDate, with
        ''' the same lower-case b.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetFirstTransbyDateJS", ReplyAction:="*")>  _
        Function GetFirstTransbyDateJS(ByVal request As GetFirstTransbyDateJSRequest) As GetFirstTransbyDateJSResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetFirstTransbyDateJS", ReplyAction:="*")>  _
        Function GetFirstTransbyDateJSAsync(ByVal request As GetFirstTransbyDateJSRequest) As System.Threading.Tasks.Task(Of GetFirstTransbyDateJSResponse)

        ''' <summary>
        ''' GetNextTransbyDate also writes "by" with a lower-case b in its Action and takes its own
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetNextTransbyDate", ReplyAction:="*")>  _
        Function GetNextTransbyDate(ByVal request As GetNextTransbyDateRequest) As GetNextTransbyDateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetNextTransbyDate", ReplyAction:="*")>  _
        Function GetNextTransbyDateAsync(ByVal request As GetNextTransbyDateRequest) As System.Threading.Tasks.Task(Of GetNextTransbyDateResponse)

        ''' <summary>
        ''' GetTransRangeByDateJS keeps the upper-case B, unlike the transbyDate operations just
        ''' above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransRangeByDateJS", ReplyAction:="*")>  _
        Function GetTransRangeByDateJS(ByVal request As GetTransRangeByDateJSRequest) As GetTransRangeByDateJSResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetTransRangeByDateJS", ReplyAction:="*")>  _
        Function GetTransRangeByDateJSAsync(ByVal request As GetTransRangeByDateJSRequest) As System.Threading.Tasks.Task(Of GetTransRangeByDateJSResponse)

        ''' <summary>
        ''' GetSecureTrackingTransaction takes a request object, while GetTrackingTransaction near
        ''' the top takes the plain strings app and number and returns a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetSecureTrackingTransaction", ReplyAction:="*")>  _
        Function GetSecureTrackingTransaction(ByVal request As GetSecureTrackingTransactionRequest) As GetSecureTrackingTransactionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetSecureTrackingTransaction", ReplyAction:="*")>  _
        Function GetSecureTrackingTransactionAsync(ByVal request As GetSecureTrackingTransactionRequest) As System.Threading.Tasks.Task(Of GetSecureTrackingTransactionResponse)

        ''' <summary>
        ''' Invoke has the generic Action "urn:CSSoapService#Invoke" and passes everything through
        ''' InvokeRequest and InvokeResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#Invoke", ReplyAction:="*")>  _
        Function Invoke(ByVal request As InvokeRequest) As InvokeResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#Invoke", ReplyAction:="*")>  _
        Function InvokeAsync(ByVal request As InvokeRequest) As System.Threading.Tasks.Task(Of InvokeResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ValidateSalesOrder", ReplyAction:="*")>  _
        Function ValidateSalesOrder(ByVal request As ValidateSalesOrderRequest) As ValidateSalesOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ValidateSalesOrder", ReplyAction:="*")>  _
        Function ValidateSalesOrderAsync(ByVal request As ValidateSalesOrderRequest) As System.Threading.Tasks.Task(Of ValidateSalesOrderResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#CancelSalesOrder", ReplyAction:="*")>  _
        Function CancelSalesOrder(ByVal request As CancelSalesOrderRequest) As CancelSalesOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#CancelSalesOrder", ReplyAction:="*")>  _
        Function CancelSalesOrderAsync(ByVal request As CancelSalesOrderRequest) As System.Threading.Tasks.Task(Of CancelSalesOrderResponse)

        ''' <summary>
        ''' SetTransactionCharges writes through a request object, separate from SetTransaction.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransactionCharges", ReplyAction:="*")>  _
        Function SetTransactionCharges(ByVal request As SetTransactionChargesRequest) As SetTransactionChargesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetTransactionCharges", ReplyAction:="*")>  _
        Function SetTransactionChargesAsync(ByVal request As SetTransactionChargesRequest) As System.Threading.Tasks.Task(Of SetTransactionChargesResponse)

        ''' <summary>
        ''' UpdatePOD uses a request object, unlike GetPODData, which takes scalar strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#UpdatePOD", ReplyAction:="*")>  _
        Function UpdatePOD(ByVal request As UpdatePODRequest) As UpdatePODResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#UpdatePOD", ReplyAction:="*")>  _
        Function UpdatePODAsync(ByVal request As UpdatePODRequest) As System.Threading.Tasks.Task(Of UpdatePODResponse)

        ''' <summary>
        ''' ApproveOrder takes access_key, type, number and approved_by. The last three are Strings,
        ''' so positional calls must keep that order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ApproveOrder", ReplyAction:="*")>  _
        Function ApproveOrder(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal approved_by As String) As api_session_error

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#ApproveOrder", ReplyAction:="*")>  _
        Function ApproveOrderAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal approved_by As String) As System.Threading.Tasks.Task(Of api_session_error)

        ''' <summary>
        ''' SubmitPickupOrder follows the submit pattern used by SubmitSalesOrder and
        ''' SubmitShipment, with its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitPickupOrder", ReplyAction:="*")>  _
        Function SubmitPickupOrder(ByVal request As SubmitPickupOrderRequest) As SubmitPickupOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SubmitPickupOrder", ReplyAction:="*")>  _
        Function SubmitPickupOrderAsync(ByVal request As SubmitPickupOrderRequest) As System.Threading.Tasks.Task(Of SubmitPickupOrderResponse)

        ''' <summary>
        ''' SetAttachment writes through a request object. GetAttachment near the top reads one
        ''' attachment by attach_id and returns a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetAttachment", ReplyAction:="*")>  _
        Function SetAttachment(ByVal request As SetAttachmentRequest) As SetAttachmentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetAttachment", ReplyAction:="*")>  _
        Function SetAttachmentAsync(ByVal request As SetAttachmentRequest) As System.Threading.Tasks.Task(Of SetAttachmentResponse)

        ''' <summary>
        ''' GetAllAttachments uses a request object and its own response type, unlike GetAttachment.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAllAttachments", ReplyAction:="*")>  _
        Function GetAllAttachments(ByVal request As GetAllAttachmentsRequest) As GetAllAttachmentsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#GetAllAttachments", ReplyAction:="*")>  _
        Function GetAllAttachmentsAsync(ByVal request As GetAllAttachmentsRequest) As System.Threading.Tasks.Task(Of GetAllAttachmentsResponse)

        ''' <summary>
        ''' SetParentEntity takes entity_guid before parent_guid, both Strings. Passing them
        ''' reversed compiles and reverses the link.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetParentEntity", ReplyAction:="*")>  _
        Function SetParentEntity(ByVal access_key As Integer, ByVal entity_guid As String, ByVal parent_guid As String) As api_session_error

        ''' <summary>
        ''' The async SetParentEntity is the last member of the contract and resolves to
        ''' api_session_error after the Await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CSSoapService#SetParentEntity", ReplyAction:="*")>  _
        Function SetParentEntityAsync(ByVal access_key As Integer, ByVal entity_guid As String, ByVal parent_guid As String) As System.Threading.Tasks.Task(Of api_session_error)
    End Interface
End Namespace
