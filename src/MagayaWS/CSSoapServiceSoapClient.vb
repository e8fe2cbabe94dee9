' Exposes each operation of a SOAP service contract as methods on a WCF client, forwarding every
' call to the channel that the ClientBase base class builds from the chosen endpoint and binding.
' Operations come in up to three forms: a synchronous call, a Task-returning call, and, for
' operations that use wrapped request and response messages, a convenience overload. That overload
' fills a request object from plain arguments, sends it, and unpacks the response into ByRef
' parameters plus a return value. These overloads reach the message-based form through a cast to
' the contract interface, so both paths end on the same channel call, and one channel serves every
' method of an instance. StartSession is the only call whose output includes an access_key, which
' many other calls take as input, and the date-paged queries pass a string cookie from
' GetFirstTransbyDate into GetNextTransbyDate.
Namespace MagayaWS
    
    ''' <summary>
    ''' The class inherits ClientBase for channel creation and endpoint handling and also implements
    ''' the contract interface itself, which lets the convenience overloads call CType(Me,
    ''' CSSoapServiceSoap) and land on this class's own message-based methods. DebuggerStepThrough
    ''' makes the debugger step over these thin forwarding members instead of into them when
    ''' stepping through calling code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CSSoapServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of MagayaWS.CSSoapServiceSoap)
        Implements MagayaWS.CSSoapServiceSoap
        
        ''' <summary>
        ''' Uses ClientBase's parameterless constructor, which looks up the client endpoint for this
        ''' contract in the application configuration file. If no matching endpoint element is
        ''' found, the failure happens here at construction rather than at the first service call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a client endpoint from configuration by its name, which is needed when several
        ''' endpoints are configured for this contract and the parameterless form cannot choose one.
        ''' The binding, address and behaviors all come from that named element.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviors from the named configuration endpoint but replaces its
        ''' address with the given string, which ClientBase turns into an EndpointAddress. A string
        ''' that is not a valid URI fails here, before any request is sent.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address arrives as a ready-made EndpointAddress,
        ''' which can carry identity and header settings that a plain URI string cannot express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code without reading configuration: both the binding and
        ''' the address come from the caller, so timeouts, message size limits and security settings
        ''' come only from the Binding object passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Direct operation form: the two integers go to the channel method unchanged and its
        ''' integer reply is returned as is. No request object is built because the channel method
        ''' itself takes plain parameters for this operation.
        ''' </summary>
        Public Function TestConnection(ByVal in_cookie As Integer, ByVal id As Integer) As Integer Implements MagayaWS.CSSoapServiceSoap.TestConnection
            Return MyBase.Channel.TestConnection(in_cookie, id)
        End Function
        
        ''' <summary>
        ''' Task-returning twin of TestConnection with the same arguments. The Task is handed back
        ''' straight from the channel without awaiting, so errors from the call reach the caller
        ''' through that Task.
        ''' </summary>
        Public Function TestConnectionAsync(ByVal in_cookie As Integer, ByVal id As Integer) As System.Threading.Tasks.Task(Of Integer) Implements MagayaWS.CSSoapServiceSoap.TestConnectionAsync
            Return MyBase.Channel.TestConnectionAsync(in_cookie, id)
        End Function
        
        ''' <summary>
        ''' Message-based form that implements the contract member. EditorBrowsable(Advanced) hides
        ''' it from IntelliSense by default, steering callers to the overload below, yet every call
        ''' to that overload ends up here through the interface cast, so any change made here
        ''' affects both entry points.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function StartTracking(ByVal request As StartTrackingRequest) As StartTrackingResponse Implements CSSoapServiceSoap.StartTracking
            Return MyBase.Channel.StartTracking(request)
        End Function
        
        ''' <summary>
        ''' Builds a StartTrackingRequest from login and password only, sends it, then copies
        ''' services, company_info and cookie from the response into the caller's variables and
        ''' returns the response's integer status. The copies happen only after the call returns, so
        ''' an exception from the channel leaves all three ByRef arguments exactly as the caller
        ''' passed them.
        ''' </summary>
        Public Function StartTracking(ByVal login As String, ByVal password As String, ByRef services As Integer, ByRef company_info As String, ByRef cookie As Integer) As Integer
            Dim inValue As StartTrackingRequest = New StartTrackingRequest()
            inValue.login = login
            inValue.password = password
            ' Calls through the contract interface rather than the message-based method by name,
            ' so dispatch goes to whichever method of this class implements
            ' CSSoapServiceSoap.StartTracking. Every convenience overload in the class uses this
            ' same step, including the two whose implementing method carries a prefixed name.
            Dim retVal As StartTrackingResponse = CType(Me,CSSoapServiceSoap).StartTracking(inValue)
            services = retVal.services
            company_info = retVal.company_info
            cookie = retVal.cookie
            ' retVal.return is the service's status value; Return is a VB keyword, but it needs no
            ' brackets here because it follows a dot as a member name.
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' No convenience overload exists for the Task form: the caller builds the
        ''' StartTrackingRequest itself and reads services, company_info and cookie from the
        ''' StartTrackingResponse once the Task completes.
        ''' </summary>
        Public Function StartTrackingAsync(ByVal request As StartTrackingRequest) As System.Threading.Tasks.Task(Of StartTrackingResponse) Implements CSSoapServiceSoap.StartTrackingAsync
            Return MyBase.Channel.StartTrackingAsync(request)
        End Function
        
        ''' <summary>
        ''' Takes neither an access_key nor a cookie; app and number go to the channel as they are,
        ''' and the service's string comes back with no separate status value, so success or failure
        ''' can only be judged from that string or from an exception.
        ''' </summary>
        Public Function GetTrackingTransaction(ByVal app As String, ByVal number As String) As String Implements MagayaWS.CSSoapServiceSoap.GetTrackingTransaction
            Return MyBase.Channel.GetTrackingTransaction(app, number)
        End Function
        
        ''' <summary>
        ''' Task form of GetTrackingTransaction with the same two string arguments; the Task yields
        ''' the same string the synchronous call returns.
        ''' </summary>
        Public Function GetTrackingTransactionAsync(ByVal app As String, ByVal number As String) As System.Threading.Tasks.Task(Of String) Implements MagayaWS.CSSoapServiceSoap.GetTrackingTransactionAsync
            Return MyBase.Channel.GetTrackingTransactionAsync(app, number)
        End Function
        
        ''' <summary>
        ''' Identifies one attachment by the transaction uuid string plus an integer attach_id,
        ''' scoped by app. No check on attach_id happens here, so zero or negative ids reach the
        ''' service unchanged.
        ''' </summary>
        Public Function GetAttachment(ByVal app As String, ByVal trans_uuid As String, ByVal attach_id As Integer) As String Implements MagayaWS.CSSoapServiceSoap.GetAttachment
            Return MyBase.Channel.GetAttachment(app, trans_uuid, attach_id)
        End Function
        
        ''' <summary>
        ''' Task form of GetAttachment; the three arguments are forwarded in the same order.
        ''' </summary>
        Public Function GetAttachmentAsync(ByVal app As String, ByVal trans_uuid As String, ByVal attach_id As Integer) As System.Threading.Tasks.Task(Of String) Implements MagayaWS.CSSoapServiceSoap.GetAttachmentAsync
            Return MyBase.Channel.GetAttachmentAsync(app, trans_uuid, attach_id)
        End Function
        
        ''' <summary>
        ''' Same shape as GetAttachment without the app argument: a transaction uuid plus an integer
        ''' doc_id, with the service's string returned unchanged.
        ''' </summary>
        Public Function GetDocument(ByVal trans_uuid As String, ByVal doc_id As Integer) As String Implements MagayaWS.CSSoapServiceSoap.GetDocument
            Return MyBase.Channel.GetDocument(trans_uuid, doc_id)
        End Function
        
        ''' <summary>
        ''' Task form of GetDocument, forwarding trans_uuid and doc_id in the same order.
        ''' </summary>
        Public Function GetDocumentAsync(ByVal trans_uuid As String, ByVal doc_id As Integer) As System.Threading.Tasks.Task(Of String) Implements MagayaWS.CSSoapServiceSoap.GetDocumentAsync
            Return MyBase.Channel.GetDocumentAsync(trans_uuid, doc_id)
        End Function
        
        ''' <summary>
        ''' Passes seven plain parameters straight to the channel and returns its integer reply. Six
        ''' of them are strings, so swapping two of them, for example employee and company, still
        ''' compiles and sends the wrong values without any error here.
        ''' </summary>
        Public Function InvitationFromPeer(ByVal id As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String) As Integer Implements MagayaWS.CSSoapServiceSoap.InvitationFromPeer
            Return MyBase.Channel.InvitationFromPeer(id, uuid, employee, body, company, country, city)
        End Function
        
        ''' <summary>
        ''' Task form of InvitationFromPeer; the argument order has to match the synchronous form
        ''' exactly, for the same reason.
        ''' </summary>
        Public Function InvitationFromPeerAsync(ByVal id As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String) As System.Threading.Tasks.Task(Of Integer) Implements MagayaWS.CSSoapServiceSoap.InvitationFromPeerAsync
            Return MyBase.Channel.InvitationFromPeerAsync(id, uuid, employee, body, company, country, city)
        End Function
        
        ''' <summary>
        ''' Message-based form of AnswerInvitation; the convenience overload below reaches it
        ''' through the interface cast, carrying pInfo inside the request and back out in the
        ''' response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AnswerInvitation(ByVal request As AnswerInvitationRequest) As AnswerInvitationResponse Implements CSSoapServiceSoap.AnswerInvitation
            Return MyBase.Channel.AnswerInvitation(request)
        End Function
        
        ''' <summary>
        ''' One of three overloads in this class where a ByRef argument travels both ways, the
        ''' others being AnswerInvitation2 and GetNextTransbyDate. pInfo is placed into the request
        ''' and then replaced by the response's pInfo, so after the call the caller's variable
        ''' refers to whatever contact_info the response carried.
        ''' </summary>
        Public Function AnswerInvitation(ByVal bAccepted As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String, ByRef pInfo As contact_info) As Integer
            Dim inValue As AnswerInvitationRequest = New AnswerInvitationRequest()
            inValue.bAccepted = bAccepted
            inValue.uuid = uuid
            inValue.employee = employee
            inValue.body = body
            inValue.company = company
            inValue.country = country
            inValue.city = city
            ' pInfo is copied into the request before sending so its current content goes to the
            ' service; if the call throws, the assignment after it never runs and the caller's
            ' pInfo keeps this outgoing value.
            inValue.pInfo = pInfo
            Dim retVal As AnswerInvitationResponse = CType(Me,CSSoapServiceSoap).AnswerInvitation(inValue)
            ' Overwrites the caller's pInfo even when the status in retVal.return reports a
            ' failure; nothing here inspects the status before copying.
            pInfo = retVal.pInfo
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form: the caller sets pInfo and the other fields on the AnswerInvitationRequest
        ''' itself and reads the returned pInfo from the AnswerInvitationResponse.
        ''' </summary>
        Public Function AnswerInvitationAsync(ByVal request As AnswerInvitationRequest) As System.Threading.Tasks.Task(Of AnswerInvitationResponse) Implements CSSoapServiceSoap.AnswerInvitationAsync
            Return MyBase.Channel.AnswerInvitationAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of AnswerInvitation2, reached from the overload below through the
        ''' interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AnswerInvitation2(ByVal request As AnswerInvitation2Request) As AnswerInvitation2Response Implements CSSoapServiceSoap.AnswerInvitation2
            Return MyBase.Channel.AnswerInvitation2(request)
        End Function
        
        ''' <summary>
        ''' Same flow as AnswerInvitation, but pInfo is a contact_info2 rather than a contact_info,
        ''' so the two overloads cannot be swapped even though their other seven arguments match.
        ''' pInfo again goes out in the request and is replaced by the response's value.
        ''' </summary>
        Public Function AnswerInvitation2(ByVal bAccepted As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String, ByRef pInfo As contact_info2) As Integer
            Dim inValue As AnswerInvitation2Request = New AnswerInvitation2Request()
            inValue.bAccepted = bAccepted
            inValue.uuid = uuid
            inValue.employee = employee
            inValue.body = body
            inValue.company = company
            inValue.country = country
            inValue.city = city
            inValue.pInfo = pInfo
            Dim retVal As AnswerInvitation2Response = CType(Me,CSSoapServiceSoap).AnswerInvitation2(inValue)
            pInfo = retVal.pInfo
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of AnswerInvitation2; the caller fills and reads AnswerInvitation2Request and
        ''' AnswerInvitation2Response directly.
        ''' </summary>
        Public Function AnswerInvitation2Async(ByVal request As AnswerInvitation2Request) As System.Threading.Tasks.Task(Of AnswerInvitation2Response) Implements CSSoapServiceSoap.AnswerInvitation2Async
            Return MyBase.Channel.AnswerInvitation2Async(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of StartSession; it receives the request built by the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function StartSession(ByVal request As StartSessionRequest) As StartSessionResponse Implements CSSoapServiceSoap.StartSession
            Return MyBase.Channel.StartSession(request)
        End Function
        
        ''' <summary>
        ''' Sends user and pass and returns the api_session_error status from the response, with the
        ''' access_key copied out only after the call returns. StartSession is the only method here
        ''' whose output includes an access_key, while EndSession and many methods below take one as
        ''' input.
        ''' </summary>
        Public Function StartSession(ByVal user As String, ByVal pass As String, ByRef access_key As Integer) As api_session_error
            Dim inValue As StartSessionRequest = New StartSessionRequest()
            inValue.user = user
            inValue.pass = pass
            Dim retVal As StartSessionResponse = CType(Me,CSSoapServiceSoap).StartSession(inValue)
            ' access_key is copied whatever status comes back; nothing here checks the status, so
            ' any decision based on it is left to the caller.
            access_key = retVal.access_key
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form: access_key has to be read from the StartSessionResponse once the Task
        ''' completes, since there is no ByRef parameter to fill.
        ''' </summary>
        Public Function StartSessionAsync(ByVal request As StartSessionRequest) As System.Threading.Tasks.Task(Of StartSessionResponse) Implements CSSoapServiceSoap.StartSessionAsync
            Return MyBase.Channel.StartSessionAsync(request)
        End Function
        
        ''' <summary>
        ''' Takes an access_key and returns only a status. Nothing here closes or disposes the WCF
        ''' channel, so ending a session and closing this client are separate steps.
        ''' </summary>
        Public Function EndSession(ByVal access_key As Integer) As api_session_error Implements MagayaWS.CSSoapServiceSoap.EndSession
            Return MyBase.Channel.EndSession(access_key)
        End Function
        
        ''' <summary>
        ''' Task form of EndSession with the same single argument.
        ''' </summary>
        Public Function EndSessionAsync(ByVal access_key As Integer) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.EndSessionAsync
            Return MyBase.Channel.EndSessionAsync(access_key)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTransaction, reached through the interface cast from the
        ''' overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTransaction(ByVal request As GetTransactionRequest) As GetTransactionResponse Implements CSSoapServiceSoap.GetTransaction
            Return MyBase.Channel.GetTransaction(request)
        End Function
        
        ''' <summary>
        ''' Sends access_key, type, flags and number and returns the transaction text through
        ''' trans_xml, with the api_session_error status as the return value. flags is forwarded as
        ''' a plain integer with no local validation, so what each value means is decided entirely
        ''' by the service.
        ''' </summary>
        Public Function GetTransaction(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String, ByRef trans_xml As String) As api_session_error
            Dim inValue As GetTransactionRequest = New GetTransactionRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.flags = flags
            inValue.number = number
            Dim retVal As GetTransactionResponse = CType(Me,CSSoapServiceSoap).GetTransaction(inValue)
            ' trans_xml is overwritten with whatever the response holds, which may be Nothing; a
            ' value held in the caller's variable from an earlier call does not survive.
            trans_xml = retVal.trans_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form; the caller fills access_key, type, flags and number on the request and reads
        ''' trans_xml from the response.
        ''' </summary>
        Public Function GetTransactionAsync(ByVal request As GetTransactionRequest) As System.Threading.Tasks.Task(Of GetTransactionResponse) Implements CSSoapServiceSoap.GetTransactionAsync
            Return MyBase.Channel.GetTransactionAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetTransaction; the overload below fills it with the XML to send.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetTransaction(ByVal request As SetTransactionRequest) As SetTransactionResponse Implements CSSoapServiceSoap.SetTransaction
            Return MyBase.Channel.SetTransaction(request)
        End Function
        
        ''' <summary>
        ''' Uploads trans_xml for the given type and flags. The service's error text comes back
        ''' through error_desc next to the status, and error_desc is overwritten after every
        ''' completed call, including successful ones, so a message left over from an earlier call
        ''' is always replaced.
        ''' </summary>
        Public Function SetTransaction(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal trans_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetTransactionRequest = New SetTransactionRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.flags = flags
            inValue.trans_xml = trans_xml
            Dim retVal As SetTransactionResponse = CType(Me,CSSoapServiceSoap).SetTransaction(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of SetTransaction; error_desc is read from the SetTransactionResponse instead
        ''' of a ByRef parameter.
        ''' </summary>
        Public Function SetTransactionAsync(ByVal request As SetTransactionRequest) As System.Threading.Tasks.Task(Of SetTransactionResponse) Implements CSSoapServiceSoap.SetTransactionAsync
            Return MyBase.Channel.SetTransactionAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTransRangeByDate, taking the request built by the overload
        ''' below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTransRangeByDate(ByVal request As GetTransRangeByDateRequest) As GetTransRangeByDateResponse Implements CSSoapServiceSoap.GetTransRangeByDate
            Return MyBase.Channel.GetTransRangeByDate(request)
        End Function
        
        ''' <summary>
        ''' Dates travel as plain strings with no parsing or formatting here, so the caller has to
        ''' supply the form the service accepts; a malformed or reversed range is not detected
        ''' locally. The matching records come back as XML text in trans_list_xml.
        ''' </summary>
        Public Function GetTransRangeByDate(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByRef trans_list_xml As String) As api_session_error
            Dim inValue As GetTransRangeByDateRequest = New GetTransRangeByDateRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.flags = flags
            Dim retVal As GetTransRangeByDateResponse = CType(Me,CSSoapServiceSoap).GetTransRangeByDate(inValue)
            trans_list_xml = retVal.trans_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of GetTransRangeByDate; the date strings are set on the request object
        ''' unchanged.
        ''' </summary>
        Public Function GetTransRangeByDateAsync(ByVal request As GetTransRangeByDateRequest) As System.Threading.Tasks.Task(Of GetTransRangeByDateResponse) Implements CSSoapServiceSoap.GetTransRangeByDateAsync
            Return MyBase.Channel.GetTransRangeByDateAsync(request)
        End Function
        
        ''' <summary>
        ''' Status-only operation: the three arguments go straight to the channel and only the
        ''' api_session_error comes back, with no error text.
        ''' </summary>
        Public Function DeleteTransaction(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.DeleteTransaction
            Return MyBase.Channel.DeleteTransaction(access_key, type, number)
        End Function
        
        ''' <summary>
        ''' Task form of DeleteTransaction, forwarding the same three arguments.
        ''' </summary>
        Public Function DeleteTransactionAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.DeleteTransactionAsync
            Return MyBase.Channel.DeleteTransactionAsync(access_key, type, number)
        End Function
        
        ''' <summary>
        ''' Passes the existing number and the new_name as separate strings; both are strings, so
        ''' their order matters and a swap is not caught at compile time.
        ''' </summary>
        Public Function RenameTransaction(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal new_name As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.RenameTransaction
            Return MyBase.Channel.RenameTransaction(access_key, type, number, new_name)
        End Function
        
        ''' <summary>
        ''' Task form of RenameTransaction with the same four arguments in the same order.
        ''' </summary>
        Public Function RenameTransactionAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal new_name As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.RenameTransactionAsync
            Return MyBase.Channel.RenameTransactionAsync(access_key, type, number, new_name)
        End Function
        
        ''' <summary>
        ''' This implementation of the contract member carries a prefixed name instead of
        ''' GetWorkingPorts, so on the class the plain name refers only to the ByRef overload below;
        ''' the Implements clause still binds this method to the interface, which is how the cast in
        ''' that overload finds it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MagayaWS_CSSoapServiceSoap_GetWorkingPorts(ByVal request As GetWorkingPortsRequest) As GetWorkingPortsResponse Implements CSSoapServiceSoap.GetWorkingPorts
            Return MyBase.Channel.GetWorkingPorts(request)
        End Function
        
        ''' <summary>
        ''' Sends an empty GetWorkingPortsRequest, since no field is set and no access_key is taken,
        ''' and returns the port list XML through ports_list_xml alongside the status.
        ''' </summary>
        Public Function GetWorkingPorts(ByRef ports_list_xml As String) As api_session_error
            Dim inValue As GetWorkingPortsRequest = New GetWorkingPortsRequest()
            Dim retVal As GetWorkingPortsResponse = CType(Me,CSSoapServiceSoap).GetWorkingPorts(inValue)
            ports_list_xml = retVal.ports_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form; the caller passes a GetWorkingPortsRequest, which can be a freshly
        ''' constructed empty one as the overload above uses.
        ''' </summary>
        Public Function GetWorkingPortsAsync(ByVal request As GetWorkingPortsRequest) As System.Threading.Tasks.Task(Of GetWorkingPortsResponse) Implements CSSoapServiceSoap.GetWorkingPortsAsync
            Return MyBase.Channel.GetWorkingPortsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTripSchedule, receiving the request built from the six filter
        ''' strings below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTripSchedule(ByVal request As GetTripScheduleRequest) As GetTripScheduleResponse Implements CSSoapServiceSoap.GetTripSchedule
            Return MyBase.Channel.GetTripSchedule(request)
        End Function
        
        ''' <summary>
        ''' Copies six string filters into the request by name: two arrival-date bounds, two
        ''' departure-date bounds, and origin and destination ports. All are strings, so swapping
        ''' two arguments compiles silently; no access_key is sent, and the result arrives as XML in
        ''' trip_list_xml.
        ''' </summary>
        Public Function GetTripSchedule(ByVal arr_start_date As String, ByVal arr_end_date As String, ByVal dep_start_date As String, ByVal dep_end_date As String, ByVal org_port As String, ByVal dest_port As String, ByRef trip_list_xml As String) As api_session_error
            Dim inValue As GetTripScheduleRequest = New GetTripScheduleRequest()
            inValue.arr_start_date = arr_start_date
            inValue.arr_end_date = arr_end_date
            inValue.dep_start_date = dep_start_date
            inValue.dep_end_date = dep_end_date
            inValue.org_port = org_port
            inValue.dest_port = dest_port
            Dim retVal As GetTripScheduleResponse = CType(Me,CSSoapServiceSoap).GetTripSchedule(inValue)
            trip_list_xml = retVal.trip_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of GetTripSchedule; the request's fields are set by the caller.
        ''' </summary>
        Public Function GetTripScheduleAsync(ByVal request As GetTripScheduleRequest) As System.Threading.Tasks.Task(Of GetTripScheduleResponse) Implements CSSoapServiceSoap.GetTripScheduleAsync
            Return MyBase.Channel.GetTripScheduleAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of BookingRequest, receiving booking_xml and trip_uuid in the
        ''' request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BookingRequest(ByVal request As BookingRequestRequest) As BookingRequestResponse Implements CSSoapServiceSoap.BookingRequest
            Return MyBase.Channel.BookingRequest(request)
        End Function
        
        ''' <summary>
        ''' Sends the booking XML together with trip_uuid and returns both booking_number and
        ''' result_string besides the status. Both outputs are replaced after every completed call,
        ''' even when the status reports an error, so a booking_number left in the same variable
        ''' from an earlier call does not survive.
        ''' </summary>
        Public Function BookingRequest(ByVal booking_xml As String, ByVal trip_uuid As String, ByRef booking_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As BookingRequestRequest = New BookingRequestRequest()
            inValue.booking_xml = booking_xml
            inValue.trip_uuid = trip_uuid
            Dim retVal As BookingRequestResponse = CType(Me,CSSoapServiceSoap).BookingRequest(inValue)
            booking_number = retVal.booking_number
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of BookingRequest; booking_number and result_string are read from the response
        ''' object.
        ''' </summary>
        Public Function BookingRequestAsync(ByVal request As BookingRequestRequest) As System.Threading.Tasks.Task(Of BookingRequestResponse) Implements CSSoapServiceSoap.BookingRequestAsync
            Return MyBase.Channel.BookingRequestAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of StartTracking2, reached through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function StartTracking2(ByVal request As StartTracking2Request) As StartTracking2Response Implements CSSoapServiceSoap.StartTracking2
            Return MyBase.Channel.StartTracking2(request)
        End Function
        
        ''' <summary>
        ''' Works like StartTracking but the response carries one more output, user_info, copied out
        ''' between company_info and cookie; cookie here is an Integer, unlike the String cookie of
        ''' the date-paged queries.
        ''' </summary>
        Public Function StartTracking2(ByVal login As String, ByVal password As String, ByRef services As Integer, ByRef company_info As String, ByRef user_info As String, ByRef cookie As Integer) As Integer
            Dim inValue As StartTracking2Request = New StartTracking2Request()
            inValue.login = login
            inValue.password = password
            Dim retVal As StartTracking2Response = CType(Me,CSSoapServiceSoap).StartTracking2(inValue)
            services = retVal.services
            company_info = retVal.company_info
            user_info = retVal.user_info
            cookie = retVal.cookie
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of StartTracking2; all four outputs are read from the StartTracking2Response.
        ''' </summary>
        Public Function StartTracking2Async(ByVal request As StartTracking2Request) As System.Threading.Tasks.Task(Of StartTracking2Response) Implements CSSoapServiceSoap.StartTracking2Async
            Return MyBase.Channel.StartTracking2Async(request)
        End Function
        
        ''' <summary>
        ''' Prefixed implementation name, as with GetWorkingPorts: the class-level name
        ''' GetPackageTypes belongs to the ByRef overload, and this method is reached through the
        ''' interface or by its prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MagayaWS_CSSoapServiceSoap_GetPackageTypes(ByVal request As GetPackageTypesRequest) As GetPackageTypesResponse Implements CSSoapServiceSoap.GetPackageTypes
            Return MyBase.Channel.GetPackageTypes(request)
        End Function
        
        ''' <summary>
        ''' Sends an empty GetPackageTypesRequest with no access_key and returns the package list
        ''' XML through pack_list_xml.
        ''' </summary>
        Public Function GetPackageTypes(ByRef pack_list_xml As String) As api_session_error
            Dim inValue As GetPackageTypesRequest = New GetPackageTypesRequest()
            Dim retVal As GetPackageTypesResponse = CType(Me,CSSoapServiceSoap).GetPackageTypes(inValue)
            pack_list_xml = retVal.pack_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form; an empty request object is enough, matching what the overload above sends.
        ''' </summary>
        Public Function GetPackageTypesAsync(ByVal request As GetPackageTypesRequest) As System.Threading.Tasks.Task(Of GetPackageTypesResponse) Implements CSSoapServiceSoap.GetPackageTypesAsync
            Return MyBase.Channel.GetPackageTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Takes only the booking_uuid, with no access_key, and returns the status straight from
        ''' the channel.
        ''' </summary>
        Public Function CancelBooking(ByVal booking_uuid As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.CancelBooking
            Return MyBase.Channel.CancelBooking(booking_uuid)
        End Function
        
        Public Function CancelBookingAsync(ByVal booking_uuid As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.CancelBookingAsync
            Return MyBase.Channel.CancelBookingAsync(booking_uuid)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetCustomFieldDefinitions, whose request carries only type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCustomFieldDefinitions(ByVal request As GetCustomFieldDefinitionsRequest) As GetCustomFieldDefinitionsResponse Implements CSSoapServiceSoap.GetCustomFieldDefinitions
            Return MyBase.Channel.GetCustomFieldDefinitions(request)
        End Function
        
        ''' <summary>
        ''' Sends only a type string, with no access_key, and returns the field definitions as XML
        ''' through field_list_xml.
        ''' </summary>
        Public Function GetCustomFieldDefinitions(ByVal type As String, ByRef field_list_xml As String) As api_session_error
            Dim inValue As GetCustomFieldDefinitionsRequest = New GetCustomFieldDefinitionsRequest()
            inValue.type = type
            Dim retVal As GetCustomFieldDefinitionsResponse = CType(Me,CSSoapServiceSoap).GetCustomFieldDefinitions(inValue)
            field_list_xml = retVal.field_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of GetCustomFieldDefinitions.
        ''' </summary>
        Public Function GetCustomFieldDefinitionsAsync(ByVal request As GetCustomFieldDefinitionsRequest) As System.Threading.Tasks.Task(Of GetCustomFieldDefinitionsResponse) Implements CSSoapServiceSoap.GetCustomFieldDefinitionsAsync
            Return MyBase.Channel.GetCustomFieldDefinitionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetItemFromVIN, receiving access_key and vin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetItemFromVIN(ByVal request As GetItemFromVINRequest) As GetItemFromVINResponse Implements CSSoapServiceSoap.GetItemFromVIN
            Return MyBase.Channel.GetItemFromVIN(request)
        End Function
        
        ''' <summary>
        ''' The vin string is forwarded as given, with no length or character check here, and the
        ''' matching item comes back as XML through item_xml.
        ''' </summary>
        Public Function GetItemFromVIN(ByVal access_key As Integer, ByVal vin As String, ByRef item_xml As String) As api_session_error
            Dim inValue As GetItemFromVINRequest = New GetItemFromVINRequest()
            inValue.access_key = access_key
            inValue.vin = vin
            Dim retVal As GetItemFromVINResponse = CType(Me,CSSoapServiceSoap).GetItemFromVIN(inValue)
            item_xml = retVal.item_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of GetItemFromVIN.
        ''' </summary>
        Public Function GetItemFromVINAsync(ByVal request As GetItemFromVINRequest) As System.Threading.Tasks.Task(Of GetItemFromVINResponse) Implements CSSoapServiceSoap.GetItemFromVINAsync
            Return MyBase.Channel.GetItemFromVINAsync(request)
        End Function
        
        ''' <summary>
        ''' status is a string here, while SetApprovalStatus below takes an Integer status, so the
        ''' two are not interchangeable; the shipment is named by its uuid string rather than by
        ''' type and number.
        ''' </summary>
        Public Function SetShipmentStatus(ByVal access_key As Integer, ByVal status As String, ByVal shipment_uuid As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.SetShipmentStatus
            Return MyBase.Channel.SetShipmentStatus(access_key, status, shipment_uuid)
        End Function
        
        ''' <summary>
        ''' Task form of SetShipmentStatus, forwarding the same three arguments.
        ''' </summary>
        Public Function SetShipmentStatusAsync(ByVal access_key As Integer, ByVal status As String, ByVal shipment_uuid As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.SetShipmentStatusAsync
            Return MyBase.Channel.SetShipmentStatusAsync(access_key, status, shipment_uuid)
        End Function
        
        ''' <summary>
        ''' Message-based form of the document lookup by filename, reached from the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMagayaDocument(ByVal request As GetMagayaDocumentRequest) As GetMagayaDocumentResponse Implements CSSoapServiceSoap.GetMagayaDocument
            Return MyBase.Channel.GetMagayaDocument(request)
        End Function
        
        ''' <summary>
        ''' The output parameter is written [error] in brackets because Error is a VB keyword, while
        ''' retVal.error needs none after the dot. Two texts come back, attach_xml and the service's
        ''' error text, besides the status, and both are replaced after every completed call.
        ''' </summary>
        Public Function GetMagayaDocument(ByVal filename As String, ByRef attach_xml As String, ByRef [error] As String) As api_session_error
            Dim inValue As GetMagayaDocumentRequest = New GetMagayaDocumentRequest()
            inValue.filename = filename
            Dim retVal As GetMagayaDocumentResponse = CType(Me,CSSoapServiceSoap).GetMagayaDocument(inValue)
            attach_xml = retVal.attach_xml
            [error] = retVal.error
            Return retVal.return
        End Function
        
        Public Function GetMagayaDocumentAsync(ByVal request As GetMagayaDocumentRequest) As System.Threading.Tasks.Task(Of GetMagayaDocumentResponse) Implements CSSoapServiceSoap.GetMagayaDocumentAsync
            Return MyBase.Channel.GetMagayaDocumentAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetAccountingTransactions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAccountingTransactions(ByVal request As GetAccountingTransactionsRequest) As GetAccountingTransactionsResponse Implements CSSoapServiceSoap.GetAccountingTransactions
            Return MyBase.Channel.GetAccountingTransactions(request)
        End Function
        
        ''' <summary>
        ''' Has exactly the same parameter list as GetTransaction and GetRelatedTransactions, so the
        ''' compiler cannot catch a call to the wrong one of the three; only the request type sent
        ''' to the channel differs.
        ''' </summary>
        Public Function GetAccountingTransactions(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String, ByRef trans_xml As String) As api_session_error
            Dim inValue As GetAccountingTransactionsRequest = New GetAccountingTransactionsRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.flags = flags
            inValue.number = number
            Dim retVal As GetAccountingTransactionsResponse = CType(Me,CSSoapServiceSoap).GetAccountingTransactions(inValue)
            trans_xml = retVal.trans_xml
            Return retVal.return
        End Function
        
        Public Function GetAccountingTransactionsAsync(ByVal request As GetAccountingTransactionsRequest) As System.Threading.Tasks.Task(Of GetAccountingTransactionsResponse) Implements CSSoapServiceSoap.GetAccountingTransactionsAsync
            Return MyBase.Channel.GetAccountingTransactionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetRelatedTransactions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetRelatedTransactions(ByVal request As GetRelatedTransactionsRequest) As GetRelatedTransactionsResponse Implements CSSoapServiceSoap.GetRelatedTransactions
            Return MyBase.Channel.GetRelatedTransactions(request)
        End Function
        
        ''' <summary>
        ''' Same arguments as GetTransaction: access_key, type, flags and number go out, and the
        ''' related records come back through trans_xml.
        ''' </summary>
        Public Function GetRelatedTransactions(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String, ByRef trans_xml As String) As api_session_error
            Dim inValue As GetRelatedTransactionsRequest = New GetRelatedTransactionsRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.flags = flags
            inValue.number = number
            Dim retVal As GetRelatedTransactionsResponse = CType(Me,CSSoapServiceSoap).GetRelatedTransactions(inValue)
            trans_xml = retVal.trans_xml
            Return retVal.return
        End Function
        
        Public Function GetRelatedTransactionsAsync(ByVal request As GetRelatedTransactionsRequest) As System.Threading.Tasks.Task(Of GetRelatedTransactionsResponse) Implements CSSoapServiceSoap.GetRelatedTransactionsAsync
            Return MyBase.Channel.GetRelatedTransactionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetAccountDefinitions, whose request carries only access_key.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAccountDefinitions(ByVal request As GetAccountDefinitionsRequest) As GetAccountDefinitionsResponse Implements CSSoapServiceSoap.GetAccountDefinitions
            Return MyBase.Channel.GetAccountDefinitions(request)
        End Function
        
        ''' <summary>
        ''' Sends only the access_key and returns the account list as XML through account_list_xml.
        ''' </summary>
        Public Function GetAccountDefinitions(ByVal access_key As Integer, ByRef account_list_xml As String) As api_session_error
            Dim inValue As GetAccountDefinitionsRequest = New GetAccountDefinitionsRequest()
            inValue.access_key = access_key
            Dim retVal As GetAccountDefinitionsResponse = CType(Me,CSSoapServiceSoap).GetAccountDefinitions(inValue)
            account_list_xml = retVal.account_list_xml
            Return retVal.return
        End Function
        
        Public Function GetAccountDefinitionsAsync(ByVal request As GetAccountDefinitionsRequest) As System.Threading.Tasks.Task(Of GetAccountDefinitionsResponse) Implements CSSoapServiceSoap.GetAccountDefinitionsAsync
            Return MyBase.Channel.GetAccountDefinitionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetChargeDefinitions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetChargeDefinitions(ByVal request As GetChargeDefinitionsRequest) As GetChargeDefinitionsResponse Implements CSSoapServiceSoap.GetChargeDefinitions
            Return MyBase.Channel.GetChargeDefinitions(request)
        End Function
        
        ''' <summary>
        ''' Sends only the access_key; the definitions come back in a field named service_list_xml,
        ''' which is copied into the ByRef parameter of that name.
        ''' </summary>
        Public Function GetChargeDefinitions(ByVal access_key As Integer, ByRef service_list_xml As String) As api_session_error
            Dim inValue As GetChargeDefinitionsRequest = New GetChargeDefinitionsRequest()
            inValue.access_key = access_key
            Dim retVal As GetChargeDefinitionsResponse = CType(Me,CSSoapServiceSoap).GetChargeDefinitions(inValue)
            service_list_xml = retVal.service_list_xml
            Return retVal.return
        End Function
        
        Public Function GetChargeDefinitionsAsync(ByVal request As GetChargeDefinitionsRequest) As System.Threading.Tasks.Task(Of GetChargeDefinitionsResponse) Implements CSSoapServiceSoap.GetChargeDefinitionsAsync
            Return MyBase.Channel.GetChargeDefinitionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetActiveCurrencies.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetActiveCurrencies(ByVal request As GetActiveCurrenciesRequest) As GetActiveCurrenciesResponse Implements CSSoapServiceSoap.GetActiveCurrencies
            Return MyBase.Channel.GetActiveCurrencies(request)
        End Function
        
        ''' <summary>
        ''' Sends only the access_key and returns the currency list as XML through
        ''' currency_list_xml.
        ''' </summary>
        Public Function GetActiveCurrencies(ByVal access_key As Integer, ByRef currency_list_xml As String) As api_session_error
            Dim inValue As GetActiveCurrenciesRequest = New GetActiveCurrenciesRequest()
            inValue.access_key = access_key
            Dim retVal As GetActiveCurrenciesResponse = CType(Me,CSSoapServiceSoap).GetActiveCurrencies(inValue)
            currency_list_xml = retVal.currency_list_xml
            Return retVal.return
        End Function
        
        Public Function GetActiveCurrenciesAsync(ByVal request As GetActiveCurrenciesRequest) As System.Threading.Tasks.Task(Of GetActiveCurrenciesResponse) Implements CSSoapServiceSoap.GetActiveCurrenciesAsync
            Return MyBase.Channel.GetActiveCurrenciesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of QueryLog, receiving six inputs from the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function QueryLog(ByVal request As QueryLogRequest) As QueryLogResponse Implements CSSoapServiceSoap.QueryLog
            Return MyBase.Channel.QueryLog(request)
        End Function
        
        ''' <summary>
        ''' Sends a date range as strings, an integer log_entry_type, a trans_type string and flags,
        ''' and returns matching entries through trans_list_xml. log_entry_type and flags are
        ''' separate integers placed next to each other in the request, so their order matters.
        ''' </summary>
        Public Function QueryLog(ByVal access_key As Integer, ByVal start_date As String, ByVal end_date As String, ByVal log_entry_type As Integer, ByVal trans_type As String, ByVal flags As Integer, ByRef trans_list_xml As String) As api_session_error
            Dim inValue As QueryLogRequest = New QueryLogRequest()
            inValue.access_key = access_key
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.log_entry_type = log_entry_type
            inValue.trans_type = trans_type
            inValue.flags = flags
            Dim retVal As QueryLogResponse = CType(Me,CSSoapServiceSoap).QueryLog(inValue)
            trans_list_xml = retVal.trans_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of QueryLog.
        ''' </summary>
        Public Function QueryLogAsync(ByVal request As QueryLogRequest) As System.Threading.Tasks.Task(Of QueryLogResponse) Implements CSSoapServiceSoap.QueryLogAsync
            Return MyBase.Channel.QueryLogAsync(request)
        End Function
        
        ''' <summary>
        ''' Like GetTrackingTransaction, takes app plus a transaction uuid and returns the service's
        ''' string directly, with no status value.
        ''' </summary>
        Public Function GetPODData(ByVal app As String, ByVal trans_uuid As String) As String Implements MagayaWS.CSSoapServiceSoap.GetPODData
            Return MyBase.Channel.GetPODData(app, trans_uuid)
        End Function
        
        ''' <summary>
        ''' Task form of GetPODData.
        ''' </summary>
        Public Function GetPODDataAsync(ByVal app As String, ByVal trans_uuid As String) As System.Threading.Tasks.Task(Of String) Implements MagayaWS.CSSoapServiceSoap.GetPODDataAsync
            Return MyBase.Channel.GetPODDataAsync(app, trans_uuid)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetClientRates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetClientRates(ByVal request As GetClientRatesRequest) As GetClientRatesResponse Implements CSSoapServiceSoap.GetClientRates
            Return MyBase.Channel.GetClientRates(request)
        End Function
        
        ''' <summary>
        ''' include_standard is an Integer rather than a Boolean and is forwarded as given, so any
        ''' nonzero meaning is decided by the service. The route is described by org_port and
        ''' dest_port strings plus a method string, and rates come back through rate_list_xml.
        ''' </summary>
        Public Function GetClientRates(ByVal access_key As Integer, ByVal client_uuid As String, ByVal org_port As String, ByVal dest_port As String, ByVal method As String, ByVal include_standard As Integer, ByRef rate_list_xml As String) As api_session_error
            Dim inValue As GetClientRatesRequest = New GetClientRatesRequest()
            inValue.access_key = access_key
            inValue.client_uuid = client_uuid
            inValue.org_port = org_port
            inValue.dest_port = dest_port
            inValue.method = method
            inValue.include_standard = include_standard
            Dim retVal As GetClientRatesResponse = CType(Me,CSSoapServiceSoap).GetClientRates(inValue)
            rate_list_xml = retVal.rate_list_xml
            Return retVal.return
        End Function
        
        Public Function GetClientRatesAsync(ByVal request As GetClientRatesRequest) As System.Threading.Tasks.Task(Of GetClientRatesResponse) Implements CSSoapServiceSoap.GetClientRatesAsync
            Return MyBase.Channel.GetClientRatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetStandardRates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStandardRates(ByVal request As GetStandardRatesRequest) As GetStandardRatesResponse Implements CSSoapServiceSoap.GetStandardRates
            Return MyBase.Channel.GetStandardRates(request)
        End Function
        
        ''' <summary>
        ''' Same route arguments as GetClientRates but without client_uuid and include_standard;
        ''' rates return through rate_list_xml.
        ''' </summary>
        Public Function GetStandardRates(ByVal access_key As Integer, ByVal org_port As String, ByVal dest_port As String, ByVal method As String, ByRef rate_list_xml As String) As api_session_error
            Dim inValue As GetStandardRatesRequest = New GetStandardRatesRequest()
            inValue.access_key = access_key
            inValue.org_port = org_port
            inValue.dest_port = dest_port
            inValue.method = method
            Dim retVal As GetStandardRatesResponse = CType(Me,CSSoapServiceSoap).GetStandardRates(inValue)
            rate_list_xml = retVal.rate_list_xml
            Return retVal.return
        End Function
        
        Public Function GetStandardRatesAsync(ByVal request As GetStandardRatesRequest) As System.Threading.Tasks.Task(Of GetStandardRatesResponse) Implements CSSoapServiceSoap.GetStandardRatesAsync
            Return MyBase.Channel.GetStandardRatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetClientChargeDefinitions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetClientChargeDefinitions(ByVal request As GetClientChargeDefinitionsRequest) As GetClientChargeDefinitionsResponse Implements CSSoapServiceSoap.GetClientChargeDefinitions
            Return MyBase.Channel.GetClientChargeDefinitions(request)
        End Function
        
        ''' <summary>
        ''' Sends access_key and the client_uuid and returns that client's charge list through
        ''' charge_list_xml.
        ''' </summary>
        Public Function GetClientChargeDefinitions(ByVal access_key As Integer, ByVal client_uuid As String, ByRef charge_list_xml As String) As api_session_error
            Dim inValue As GetClientChargeDefinitionsRequest = New GetClientChargeDefinitionsRequest()
            inValue.access_key = access_key
            inValue.client_uuid = client_uuid
            Dim retVal As GetClientChargeDefinitionsResponse = CType(Me,CSSoapServiceSoap).GetClientChargeDefinitions(inValue)
            charge_list_xml = retVal.charge_list_xml
            Return retVal.return
        End Function
        
        Public Function GetClientChargeDefinitionsAsync(ByVal request As GetClientChargeDefinitionsRequest) As System.Threading.Tasks.Task(Of GetClientChargeDefinitionsResponse) Implements CSSoapServiceSoap.GetClientChargeDefinitionsAsync
            Return MyBase.Channel.GetClientChargeDefinitionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetRate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetRate(ByVal request As SetRateRequest) As SetRateResponse Implements CSSoapServiceSoap.SetRate
            Return MyBase.Channel.SetRate(request)
        End Function
        
        ''' <summary>
        ''' Sends one rate as XML with flags; the service's error text arrives through error_desc,
        ''' which is overwritten after every completed call.
        ''' </summary>
        Public Function SetRate(ByVal access_key As Integer, ByVal flags As Integer, ByVal rate_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetRateRequest = New SetRateRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.rate_xml = rate_xml
            Dim retVal As SetRateResponse = CType(Me,CSSoapServiceSoap).SetRate(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function SetRateAsync(ByVal request As SetRateRequest) As System.Threading.Tasks.Task(Of SetRateResponse) Implements CSSoapServiceSoap.SetRateAsync
            Return MyBase.Channel.SetRateAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetEntity.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetEntity(ByVal request As SetEntityRequest) As SetEntityResponse Implements CSSoapServiceSoap.SetEntity
            Return MyBase.Channel.SetEntity(request)
        End Function
        
        ''' <summary>
        ''' Same shape as SetRate, with entity_xml in place of rate_xml; flags comes before the XML
        ''' here, unlike the Submit overloads below, where the XML comes first.
        ''' </summary>
        Public Function SetEntity(ByVal access_key As Integer, ByVal flags As Integer, ByVal entity_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetEntityRequest = New SetEntityRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.entity_xml = entity_xml
            Dim retVal As SetEntityResponse = CType(Me,CSSoapServiceSoap).SetEntity(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function SetEntityAsync(ByVal request As SetEntityRequest) As System.Threading.Tasks.Task(Of SetEntityResponse) Implements CSSoapServiceSoap.SetEntityAsync
            Return MyBase.Channel.SetEntityAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetEntities.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEntities(ByVal request As GetEntitiesRequest) As GetEntitiesResponse Implements CSSoapServiceSoap.GetEntities
            Return MyBase.Channel.GetEntities(request)
        End Function
        
        ''' <summary>
        ''' start_with is a string prefix filter sent unchanged; an empty string is sent as empty,
        ''' and what it matches is decided by the service. Results return as XML through
        ''' entity_list_xml.
        ''' </summary>
        Public Function GetEntities(ByVal access_key As Integer, ByVal flags As Integer, ByVal start_with As String, ByRef entity_list_xml As String) As api_session_error
            Dim inValue As GetEntitiesRequest = New GetEntitiesRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.start_with = start_with
            Dim retVal As GetEntitiesResponse = CType(Me,CSSoapServiceSoap).GetEntities(inValue)
            entity_list_xml = retVal.entity_list_xml
            Return retVal.return
        End Function
        
        Public Function GetEntitiesAsync(ByVal request As GetEntitiesRequest) As System.Threading.Tasks.Task(Of GetEntitiesResponse) Implements CSSoapServiceSoap.GetEntitiesAsync
            Return MyBase.Channel.GetEntitiesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetEntityContacts.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEntityContacts(ByVal request As GetEntityContactsRequest) As GetEntityContactsResponse Implements CSSoapServiceSoap.GetEntityContacts
            Return MyBase.Channel.GetEntityContacts(request)
        End Function
        
        ''' <summary>
        ''' Sends access_key, flags and the entity_uuid and returns that entity's contacts through
        ''' contact_list_xml.
        ''' </summary>
        Public Function GetEntityContacts(ByVal access_key As Integer, ByVal flags As Integer, ByVal entity_uuid As String, ByRef contact_list_xml As String) As api_session_error
            Dim inValue As GetEntityContactsRequest = New GetEntityContactsRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.entity_uuid = entity_uuid
            Dim retVal As GetEntityContactsResponse = CType(Me,CSSoapServiceSoap).GetEntityContacts(inValue)
            contact_list_xml = retVal.contact_list_xml
            Return retVal.return
        End Function
        
        Public Function GetEntityContactsAsync(ByVal request As GetEntityContactsRequest) As System.Threading.Tasks.Task(Of GetEntityContactsResponse) Implements CSSoapServiceSoap.GetEntityContactsAsync
            Return MyBase.Channel.GetEntityContactsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SubmitSalesOrder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SubmitSalesOrder(ByVal request As SubmitSalesOrderRequest) As SubmitSalesOrderResponse Implements CSSoapServiceSoap.SubmitSalesOrder
            Return MyBase.Channel.SubmitSalesOrder(request)
        End Function
        
        ''' <summary>
        ''' Takes the order XML before flags, the reverse of SetEntity, and returns both the
        ''' assigned sales_order_number and a result_string besides the status; both outputs are
        ''' replaced after the call whatever the status says.
        ''' </summary>
        Public Function SubmitSalesOrder(ByVal access_key As Integer, ByVal sales_order_xml As String, ByVal flags As Integer, ByRef sales_order_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As SubmitSalesOrderRequest = New SubmitSalesOrderRequest()
            inValue.access_key = access_key
            inValue.sales_order_xml = sales_order_xml
            inValue.flags = flags
            Dim retVal As SubmitSalesOrderResponse = CType(Me,CSSoapServiceSoap).SubmitSalesOrder(inValue)
            sales_order_number = retVal.sales_order_number
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function SubmitSalesOrderAsync(ByVal request As SubmitSalesOrderRequest) As System.Threading.Tasks.Task(Of SubmitSalesOrderResponse) Implements CSSoapServiceSoap.SubmitSalesOrderAsync
            Return MyBase.Channel.SubmitSalesOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SubmitCargoRelease.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SubmitCargoRelease(ByVal request As SubmitCargoReleaseRequest) As SubmitCargoReleaseResponse Implements CSSoapServiceSoap.SubmitCargoRelease
            Return MyBase.Channel.SubmitCargoRelease(request)
        End Function
        
        ''' <summary>
        ''' Same pattern as SubmitSalesOrder: XML, then flags, returning cargo_release_number and
        ''' result_string.
        ''' </summary>
        Public Function SubmitCargoRelease(ByVal access_key As Integer, ByVal cargo_release_xml As String, ByVal flags As Integer, ByRef cargo_release_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As SubmitCargoReleaseRequest = New SubmitCargoReleaseRequest()
            inValue.access_key = access_key
            inValue.cargo_release_xml = cargo_release_xml
            inValue.flags = flags
            Dim retVal As SubmitCargoReleaseResponse = CType(Me,CSSoapServiceSoap).SubmitCargoRelease(inValue)
            cargo_release_number = retVal.cargo_release_number
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function SubmitCargoReleaseAsync(ByVal request As SubmitCargoReleaseRequest) As System.Threading.Tasks.Task(Of SubmitCargoReleaseResponse) Implements CSSoapServiceSoap.SubmitCargoReleaseAsync
            Return MyBase.Channel.SubmitCargoReleaseAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SubmitShipment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SubmitShipment(ByVal request As SubmitShipmentRequest) As SubmitShipmentResponse Implements CSSoapServiceSoap.SubmitShipment
            Return MyBase.Channel.SubmitShipment(request)
        End Function
        
        ''' <summary>
        ''' Same pattern as SubmitSalesOrder, returning shipment_number and result_string.
        ''' </summary>
        Public Function SubmitShipment(ByVal access_key As Integer, ByVal shipment_xml As String, ByVal flags As Integer, ByRef shipment_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As SubmitShipmentRequest = New SubmitShipmentRequest()
            inValue.access_key = access_key
            inValue.shipment_xml = shipment_xml
            inValue.flags = flags
            Dim retVal As SubmitShipmentResponse = CType(Me,CSSoapServiceSoap).SubmitShipment(inValue)
            shipment_number = retVal.shipment_number
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function SubmitShipmentAsync(ByVal request As SubmitShipmentRequest) As System.Threading.Tasks.Task(Of SubmitShipmentResponse) Implements CSSoapServiceSoap.SubmitShipmentAsync
            Return MyBase.Channel.SubmitShipmentAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetEventDefinitions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEventDefinitions(ByVal request As GetEventDefinitionsRequest) As GetEventDefinitionsResponse Implements CSSoapServiceSoap.GetEventDefinitions
            Return MyBase.Channel.GetEventDefinitions(request)
        End Function
        
        ''' <summary>
        ''' Sends only the access_key and returns definitions through event_definition_list_xml.
        ''' </summary>
        Public Function GetEventDefinitions(ByVal access_key As Integer, ByRef event_definition_list_xml As String) As api_session_error
            Dim inValue As GetEventDefinitionsRequest = New GetEventDefinitionsRequest()
            inValue.access_key = access_key
            Dim retVal As GetEventDefinitionsResponse = CType(Me,CSSoapServiceSoap).GetEventDefinitions(inValue)
            event_definition_list_xml = retVal.event_definition_list_xml
            Return retVal.return
        End Function
        
        Public Function GetEventDefinitionsAsync(ByVal request As GetEventDefinitionsRequest) As System.Threading.Tasks.Task(Of GetEventDefinitionsResponse) Implements CSSoapServiceSoap.GetEventDefinitionsAsync
            Return MyBase.Channel.GetEventDefinitionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetTransactionEvents.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetTransactionEvents(ByVal request As SetTransactionEventsRequest) As SetTransactionEventsResponse Implements CSSoapServiceSoap.SetTransactionEvents
            Return MyBase.Channel.SetTransactionEvents(request)
        End Function
        
        ''' <summary>
        ''' Identifies the target transaction by type and number, sends the events as XML, and
        ''' returns error text through error_desc; flags comes second, right after access_key.
        ''' </summary>
        Public Function SetTransactionEvents(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal event_list_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetTransactionEventsRequest = New SetTransactionEventsRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.type = type
            inValue.number = number
            inValue.event_list_xml = event_list_xml
            Dim retVal As SetTransactionEventsResponse = CType(Me,CSSoapServiceSoap).SetTransactionEvents(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function SetTransactionEventsAsync(ByVal request As SetTransactionEventsRequest) As System.Threading.Tasks.Task(Of SetTransactionEventsResponse) Implements CSSoapServiceSoap.SetTransactionEventsAsync
            Return MyBase.Channel.SetTransactionEventsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of UpdateOrder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateOrder(ByVal request As UpdateOrderRequest) As UpdateOrderResponse Implements CSSoapServiceSoap.UpdateOrder
            Return MyBase.Channel.UpdateOrder(request)
        End Function
        
        ''' <summary>
        ''' Same shape as SetRate: access_key, flags and the order XML go out, and error_desc comes
        ''' back.
        ''' </summary>
        Public Function UpdateOrder(ByVal access_key As Integer, ByVal flags As Integer, ByVal order_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As UpdateOrderRequest = New UpdateOrderRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.order_xml = order_xml
            Dim retVal As UpdateOrderResponse = CType(Me,CSSoapServiceSoap).UpdateOrder(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function UpdateOrderAsync(ByVal request As UpdateOrderRequest) As System.Threading.Tasks.Task(Of UpdateOrderResponse) Implements CSSoapServiceSoap.UpdateOrderAsync
            Return MyBase.Channel.UpdateOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Five plain arguments go straight to the channel: the transaction's type and number, the
        ''' field's internal name, and its new value as a string. Only a status returns.
        ''' </summary>
        Public Function SetCustomFieldValue(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal field_internal_name As String, ByVal field_value As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.SetCustomFieldValue
            Return MyBase.Channel.SetCustomFieldValue(access_key, type, number, field_internal_name, field_value)
        End Function
        
        Public Function SetCustomFieldValueAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal field_internal_name As String, ByVal field_value As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.SetCustomFieldValueAsync
            Return MyBase.Channel.SetCustomFieldValueAsync(access_key, type, number, field_internal_name, field_value)
        End Function
        
        ''' <summary>
        ''' status is an Integer here, sent as given, unlike the string status of SetShipmentStatus.
        ''' </summary>
        Public Function SetApprovalStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal status As Integer) As api_session_error Implements MagayaWS.CSSoapServiceSoap.SetApprovalStatus
            Return MyBase.Channel.SetApprovalStatus(access_key, type, number, status)
        End Function
        
        Public Function SetApprovalStatusAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal status As Integer) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.SetApprovalStatusAsync
            Return MyBase.Channel.SetApprovalStatusAsync(access_key, type, number, status)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetCarrierRates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCarrierRates(ByVal request As GetCarrierRatesRequest) As GetCarrierRatesResponse Implements CSSoapServiceSoap.GetCarrierRates
            Return MyBase.Channel.GetCarrierRates(request)
        End Function
        
        ''' <summary>
        ''' Like GetClientRates, but keyed by carrier_uuid and without include_standard; rates come
        ''' back through rate_list_xml.
        ''' </summary>
        Public Function GetCarrierRates(ByVal access_key As Integer, ByVal carrier_uuid As String, ByVal org_port As String, ByVal dest_port As String, ByVal method As String, ByRef rate_list_xml As String) As api_session_error
            Dim inValue As GetCarrierRatesRequest = New GetCarrierRatesRequest()
            inValue.access_key = access_key
            inValue.carrier_uuid = carrier_uuid
            inValue.org_port = org_port
            inValue.dest_port = dest_port
            inValue.method = method
            Dim retVal As GetCarrierRatesResponse = CType(Me,CSSoapServiceSoap).GetCarrierRates(inValue)
            rate_list_xml = retVal.rate_list_xml
            Return retVal.return
        End Function
        
        Public Function GetCarrierRatesAsync(ByVal request As GetCarrierRatesRequest) As System.Threading.Tasks.Task(Of GetCarrierRatesResponse) Implements CSSoapServiceSoap.GetCarrierRatesAsync
            Return MyBase.Channel.GetCarrierRatesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetEntityTransactions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEntityTransactions(ByVal request As GetEntityTransactionsRequest) As GetEntityTransactionsResponse Implements CSSoapServiceSoap.GetEntityTransactions
            Return MyBase.Channel.GetEntityTransactions(request)
        End Function
        
        ''' <summary>
        ''' flags sits between entity_uuid and the two date strings, an order that differs from
        ''' GetTransRangeByDate, where flags follows the dates; results arrive through
        ''' acctrans_list_xml.
        ''' </summary>
        Public Function GetEntityTransactions(ByVal access_key As Integer, ByVal entity_uuid As String, ByVal flags As Integer, ByVal start_date As String, ByVal end_date As String, ByRef acctrans_list_xml As String) As api_session_error
            Dim inValue As GetEntityTransactionsRequest = New GetEntityTransactionsRequest()
            inValue.access_key = access_key
            inValue.entity_uuid = entity_uuid
            inValue.flags = flags
            inValue.start_date = start_date
            inValue.end_date = end_date
            Dim retVal As GetEntityTransactionsResponse = CType(Me,CSSoapServiceSoap).GetEntityTransactions(inValue)
            acctrans_list_xml = retVal.acctrans_list_xml
            Return retVal.return
        End Function
        
        Public Function GetEntityTransactionsAsync(ByVal request As GetEntityTransactionsRequest) As System.Threading.Tasks.Task(Of GetEntityTransactionsResponse) Implements CSSoapServiceSoap.GetEntityTransactionsAsync
            Return MyBase.Channel.GetEntityTransactionsAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of QueryLogJS, receiving ten inputs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function QueryLogJS(ByVal request As QueryLogJSRequest) As QueryLogJSResponse Implements CSSoapServiceSoap.QueryLogJS
            Return MyBase.Channel.QueryLogJS(request)
        End Function
        
        ''' <summary>
        ''' Extends QueryLog with a [function] string and xml_params, and splits flags into
        ''' log_flags and xml_flags; [function] needs brackets because Function is a VB keyword.
        ''' Three integers and several strings sit side by side, so argument order is easy to get
        ''' wrong without a compile error.
        ''' </summary>
        Public Function QueryLogJS(ByVal access_key As Integer, ByVal start_date As String, ByVal end_date As String, ByVal log_entry_type As Integer, ByVal trans_type As String, ByVal [function] As String, ByVal xml_params As String, ByVal log_flags As Integer, ByVal xml_flags As Integer, ByRef trans_list_xml As String) As api_session_error
            Dim inValue As QueryLogJSRequest = New QueryLogJSRequest()
            inValue.access_key = access_key
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.log_entry_type = log_entry_type
            inValue.trans_type = trans_type
            inValue.[function] = [function]
            inValue.xml_params = xml_params
            inValue.log_flags = log_flags
            inValue.xml_flags = xml_flags
            Dim retVal As QueryLogJSResponse = CType(Me,CSSoapServiceSoap).QueryLogJS(inValue)
            trans_list_xml = retVal.trans_list_xml
            Return retVal.return
        End Function
        
        ''' <summary>
        ''' Task form of QueryLogJS.
        ''' </summary>
        Public Function QueryLogJSAsync(ByVal request As QueryLogJSRequest) As System.Threading.Tasks.Task(Of QueryLogJSResponse) Implements CSSoapServiceSoap.QueryLogJSAsync
            Return MyBase.Channel.QueryLogJSAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of ExistsTransaction.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ExistsTransaction(ByVal request As ExistsTransactionRequest) As ExistsTransactionResponse Implements CSSoapServiceSoap.ExistsTransaction
            Return MyBase.Channel.ExistsTransaction(request)
        End Function
        
        ''' <summary>
        ''' The existence answer comes back through exist_trans as an Integer while the return value
        ''' is the api_session_error status, so the two have to be read separately; exist_trans is
        ''' overwritten after every completed call.
        ''' </summary>
        Public Function ExistsTransaction(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByRef exist_trans As Integer) As api_session_error
            Dim inValue As ExistsTransactionRequest = New ExistsTransactionRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.number = number
            Dim retVal As ExistsTransactionResponse = CType(Me,CSSoapServiceSoap).ExistsTransaction(inValue)
            exist_trans = retVal.exist_trans
            Return retVal.return
        End Function
        
        Public Function ExistsTransactionAsync(ByVal request As ExistsTransactionRequest) As System.Threading.Tasks.Task(Of ExistsTransactionResponse) Implements CSSoapServiceSoap.ExistsTransactionAsync
            Return MyBase.Channel.ExistsTransactionAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTransactionStatus.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTransactionStatus(ByVal request As GetTransactionStatusRequest) As GetTransactionStatusResponse Implements CSSoapServiceSoap.GetTransactionStatus
            Return MyBase.Channel.GetTransactionStatus(request)
        End Function
        
        ''' <summary>
        ''' The transaction's status comes back as a string through trans_status, distinct from the
        ''' api_session_error that describes the call itself.
        ''' </summary>
        Public Function GetTransactionStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByRef trans_status As String) As api_session_error
            Dim inValue As GetTransactionStatusRequest = New GetTransactionStatusRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.number = number
            Dim retVal As GetTransactionStatusResponse = CType(Me,CSSoapServiceSoap).GetTransactionStatus(inValue)
            trans_status = retVal.trans_status
            Return retVal.return
        End Function
        
        Public Function GetTransactionStatusAsync(ByVal request As GetTransactionStatusRequest) As System.Threading.Tasks.Task(Of GetTransactionStatusResponse) Implements CSSoapServiceSoap.GetTransactionStatusAsync
            Return MyBase.Channel.GetTransactionStatusAsync(request)
        End Function
        
        ''' <summary>
        ''' Six plain arguments go straight to the channel, including a login and password for the
        ''' user being configured and a user_config_xml string with its own xml_flags.
        ''' </summary>
        Public Function SetTrackingUser(ByVal access_key As Integer, ByVal contact_uuid As String, ByVal login As String, ByVal password As String, ByVal user_config_xml As String, ByVal xml_flags As Integer) As api_session_error Implements MagayaWS.CSSoapServiceSoap.SetTrackingUser
            Return MyBase.Channel.SetTrackingUser(access_key, contact_uuid, login, password, user_config_xml, xml_flags)
        End Function
        
        ''' <summary>
        ''' Task form of SetTrackingUser, forwarding the same six arguments in the same order.
        ''' </summary>
        Public Function SetTrackingUserAsync(ByVal access_key As Integer, ByVal contact_uuid As String, ByVal login As String, ByVal password As String, ByVal user_config_xml As String, ByVal xml_flags As Integer) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.SetTrackingUserAsync
            Return MyBase.Channel.SetTrackingUserAsync(access_key, contact_uuid, login, password, user_config_xml, xml_flags)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetItemDefinitionsByCustomer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetItemDefinitionsByCustomer(ByVal request As GetItemDefinitionsByCustomerRequest) As GetItemDefinitionsByCustomerResponse Implements CSSoapServiceSoap.GetItemDefinitionsByCustomer
            Return MyBase.Channel.GetItemDefinitionsByCustomer(request)
        End Function
        
        ''' <summary>
        ''' Sends access_key, the customer_uuid and flags and returns the definitions through
        ''' def_list_xml.
        ''' </summary>
        Public Function GetItemDefinitionsByCustomer(ByVal access_key As Integer, ByVal customer_uuid As String, ByVal flags As Integer, ByRef def_list_xml As String) As api_session_error
            Dim inValue As GetItemDefinitionsByCustomerRequest = New GetItemDefinitionsByCustomerRequest()
            inValue.access_key = access_key
            inValue.customer_uuid = customer_uuid
            inValue.flags = flags
            Dim retVal As GetItemDefinitionsByCustomerResponse = CType(Me,CSSoapServiceSoap).GetItemDefinitionsByCustomer(inValue)
            def_list_xml = retVal.def_list_xml
            Return retVal.return
        End Function
        
        Public Function GetItemDefinitionsByCustomerAsync(ByVal request As GetItemDefinitionsByCustomerRequest) As System.Threading.Tasks.Task(Of GetItemDefinitionsByCustomerResponse) Implements CSSoapServiceSoap.GetItemDefinitionsByCustomerAsync
            Return MyBase.Channel.GetItemDefinitionsByCustomerAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetInventoryItemsByItemDefinition.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInventoryItemsByItemDefinition(ByVal request As GetInventoryItemsByItemDefinitionRequest) As GetInventoryItemsByItemDefinitionResponse Implements CSSoapServiceSoap.GetInventoryItemsByItemDefinition
            Return MyBase.Channel.GetInventoryItemsByItemDefinition(request)
        End Function
        
        ''' <summary>
        ''' The uuid argument names the item definition whose items are wanted; the list returns
        ''' through item_list_xml.
        ''' </summary>
        Public Function GetInventoryItemsByItemDefinition(ByVal access_key As Integer, ByVal uuid As String, ByVal flags As Integer, ByRef item_list_xml As String) As api_session_error
            Dim inValue As GetInventoryItemsByItemDefinitionRequest = New GetInventoryItemsByItemDefinitionRequest()
            inValue.access_key = access_key
            inValue.uuid = uuid
            inValue.flags = flags
            Dim retVal As GetInventoryItemsByItemDefinitionResponse = CType(Me,CSSoapServiceSoap).GetInventoryItemsByItemDefinition(inValue)
            item_list_xml = retVal.item_list_xml
            Return retVal.return
        End Function
        
        Public Function GetInventoryItemsByItemDefinitionAsync(ByVal request As GetInventoryItemsByItemDefinitionRequest) As System.Threading.Tasks.Task(Of GetInventoryItemsByItemDefinitionResponse) Implements CSSoapServiceSoap.GetInventoryItemsByItemDefinitionAsync
            Return MyBase.Channel.GetInventoryItemsByItemDefinitionAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTransactionsByBillingClient.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTransactionsByBillingClient(ByVal request As GetTransactionsByBillingClientRequest) As GetTransactionsByBillingClientResponse Implements CSSoapServiceSoap.GetTransactionsByBillingClient
            Return MyBase.Channel.GetTransactionsByBillingClient(request)
        End Function
        
        ''' <summary>
        ''' Combines a customer_uuid and type with a string date range and flags; as elsewhere, the
        ''' dates are not checked here, and results arrive through trans_list_xml.
        ''' </summary>
        Public Function GetTransactionsByBillingClient(ByVal access_key As Integer, ByVal customer_uuid As String, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByRef trans_list_xml As String) As api_session_error
            Dim inValue As GetTransactionsByBillingClientRequest = New GetTransactionsByBillingClientRequest()
            inValue.access_key = access_key
            inValue.customer_uuid = customer_uuid
            inValue.type = type
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.flags = flags
            Dim retVal As GetTransactionsByBillingClientResponse = CType(Me,CSSoapServiceSoap).GetTransactionsByBillingClient(inValue)
            trans_list_xml = retVal.trans_list_xml
            Return retVal.return
        End Function
        
        Public Function GetTransactionsByBillingClientAsync(ByVal request As GetTransactionsByBillingClientRequest) As System.Threading.Tasks.Task(Of GetTransactionsByBillingClientResponse) Implements CSSoapServiceSoap.GetTransactionsByBillingClientAsync
            Return MyBase.Channel.GetTransactionsByBillingClientAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetEntitiesOfType.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEntitiesOfType(ByVal request As GetEntitiesOfTypeRequest) As GetEntitiesOfTypeResponse Implements CSSoapServiceSoap.GetEntitiesOfType
            Return MyBase.Channel.GetEntitiesOfType(request)
        End Function
        
        ''' <summary>
        ''' Adds an integer entity_type to the GetEntities arguments, placed after start_with; the
        ''' list returns through entity_list_xml.
        ''' </summary>
        Public Function GetEntitiesOfType(ByVal access_key As Integer, ByVal flags As Integer, ByVal start_with As String, ByVal entity_type As Integer, ByRef entity_list_xml As String) As api_session_error
            Dim inValue As GetEntitiesOfTypeRequest = New GetEntitiesOfTypeRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.start_with = start_with
            inValue.entity_type = entity_type
            Dim retVal As GetEntitiesOfTypeResponse = CType(Me,CSSoapServiceSoap).GetEntitiesOfType(inValue)
            entity_list_xml = retVal.entity_list_xml
            Return retVal.return
        End Function
        
        Public Function GetEntitiesOfTypeAsync(ByVal request As GetEntitiesOfTypeRequest) As System.Threading.Tasks.Task(Of GetEntitiesOfTypeResponse) Implements CSSoapServiceSoap.GetEntitiesOfTypeAsync
            Return MyBase.Channel.GetEntitiesOfTypeAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetWebDocument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetWebDocument(ByVal request As GetWebDocumentRequest) As GetWebDocumentResponse Implements CSSoapServiceSoap.GetWebDocument
            Return MyBase.Channel.GetWebDocument(request)
        End Function
        
        ''' <summary>
        ''' Unlike most overloads, the return value is the document string itself rather than a
        ''' status; document_length and is_ole_doc come back through ByRef parameters. There is
        ''' therefore no api_session_error to check, and a failed call surfaces only as an exception
        ''' or through the returned values.
        ''' </summary>
        Public Function GetWebDocument(ByVal trans_uuid As String, ByVal doc_id As Integer, ByRef document_length As Integer, ByRef is_ole_doc As Integer) As String
            Dim inValue As GetWebDocumentRequest = New GetWebDocumentRequest()
            inValue.trans_uuid = trans_uuid
            inValue.doc_id = doc_id
            Dim retVal As GetWebDocumentResponse = CType(Me,CSSoapServiceSoap).GetWebDocument(inValue)
            document_length = retVal.document_length
            is_ole_doc = retVal.is_ole_doc
            Return retVal.document
        End Function
        
        Public Function GetWebDocumentAsync(ByVal request As GetWebDocumentRequest) As System.Threading.Tasks.Task(Of GetWebDocumentResponse) Implements CSSoapServiceSoap.GetWebDocumentAsync
            Return MyBase.Channel.GetWebDocumentAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetFirstTransbyDate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFirstTransbyDate(ByVal request As GetFirstTransbyDateRequest) As GetFirstTransbyDateResponse Implements CSSoapServiceSoap.GetFirstTransbyDate
            Return MyBase.Channel.GetFirstTransbyDate(request)
        End Function
        
        ''' <summary>
        ''' Opens a paged query: record_quantity and backwards_order are integers sent as given, and
        ''' the response yields a string cookie and more_results but no transaction list in this
        ''' overload. Records are then fetched with GetNextTransbyDate, which takes this cookie.
        ''' </summary>
        Public Function GetFirstTransbyDate(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal record_quantity As Integer, ByVal backwards_order As Integer, ByRef cookie As String, ByRef more_results As Integer) As api_session_error
            Dim inValue As GetFirstTransbyDateRequest = New GetFirstTransbyDateRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.flags = flags
            inValue.record_quantity = record_quantity
            inValue.backwards_order = backwards_order
            Dim retVal As GetFirstTransbyDateResponse = CType(Me,CSSoapServiceSoap).GetFirstTransbyDate(inValue)
            ' cookie is a String here, unlike the Integer cookie of StartTracking, and it is the
            ' value that GetNextTransbyDate expects in its ByRef cookie.
            cookie = retVal.cookie
            more_results = retVal.more_results
            Return retVal.return
        End Function
        
        Public Function GetFirstTransbyDateAsync(ByVal request As GetFirstTransbyDateRequest) As System.Threading.Tasks.Task(Of GetFirstTransbyDateResponse) Implements CSSoapServiceSoap.GetFirstTransbyDateAsync
            Return MyBase.Channel.GetFirstTransbyDateAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetFirstTransbyDateJS.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFirstTransbyDateJS(ByVal request As GetFirstTransbyDateJSRequest) As GetFirstTransbyDateJSResponse Implements CSSoapServiceSoap.GetFirstTransbyDateJS
            Return MyBase.Channel.GetFirstTransbyDateJS(request)
        End Function
        
        ''' <summary>
        ''' Same paging start as GetFirstTransbyDate, with [function] and xml_params added after
        ''' backwards_order; it also yields a cookie and more_results rather than records.
        ''' </summary>
        Public Function GetFirstTransbyDateJS(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal record_quantity As Integer, ByVal backwards_order As Integer, ByVal [function] As String, ByVal xml_params As String, ByRef cookie As String, ByRef more_results As Integer) As api_session_error
            Dim inValue As GetFirstTransbyDateJSRequest = New GetFirstTransbyDateJSRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.flags = flags
            inValue.record_quantity = record_quantity
            inValue.backwards_order = backwards_order
            inValue.[function] = [function]
            inValue.xml_params = xml_params
            Dim retVal As GetFirstTransbyDateJSResponse = CType(Me,CSSoapServiceSoap).GetFirstTransbyDateJS(inValue)
            cookie = retVal.cookie
            more_results = retVal.more_results
            Return retVal.return
        End Function
        
        Public Function GetFirstTransbyDateJSAsync(ByVal request As GetFirstTransbyDateJSRequest) As System.Threading.Tasks.Task(Of GetFirstTransbyDateJSResponse) Implements CSSoapServiceSoap.GetFirstTransbyDateJSAsync
            Return MyBase.Channel.GetFirstTransbyDateJSAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetNextTransbyDate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetNextTransbyDate(ByVal request As GetNextTransbyDateRequest) As GetNextTransbyDateResponse Implements CSSoapServiceSoap.GetNextTransbyDate
            Return MyBase.Channel.GetNextTransbyDate(request)
        End Function
        
        ''' <summary>
        ''' Continues a paged query: the caller's cookie is sent and then replaced by the response's
        ''' cookie, while trans_list_xml and more_results are filled in. For example, if
        ''' GetFirstTransbyDate left c1 in a variable, passing that variable here sends c1 and
        ''' leaves c2 in it, so the next call in a loop sends c2 without any copying by the caller.
        ''' </summary>
        Public Function GetNextTransbyDate(ByRef cookie As String, ByRef trans_list_xml As String, ByRef more_results As Integer) As api_session_error
            Dim inValue As GetNextTransbyDateRequest = New GetNextTransbyDateRequest()
            ' The cookie goes out exactly as held; if the variable is Nothing, Nothing is sent,
            ' and if the call throws, the variable keeps the value it had.
            inValue.cookie = cookie
            Dim retVal As GetNextTransbyDateResponse = CType(Me,CSSoapServiceSoap).GetNextTransbyDate(inValue)
            cookie = retVal.cookie
            trans_list_xml = retVal.trans_list_xml
            more_results = retVal.more_results
            Return retVal.return
        End Function
        
        Public Function GetNextTransbyDateAsync(ByVal request As GetNextTransbyDateRequest) As System.Threading.Tasks.Task(Of GetNextTransbyDateResponse) Implements CSSoapServiceSoap.GetNextTransbyDateAsync
            Return MyBase.Channel.GetNextTransbyDateAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetTransRangeByDateJS.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTransRangeByDateJS(ByVal request As GetTransRangeByDateJSRequest) As GetTransRangeByDateJSResponse Implements CSSoapServiceSoap.GetTransRangeByDateJS
            Return MyBase.Channel.GetTransRangeByDateJS(request)
        End Function
        
        ''' <summary>
        ''' GetTransRangeByDate with [function] and xml_params added after flags; the whole range
        ''' returns in one trans_list_xml rather than in pages.
        ''' </summary>
        Public Function GetTransRangeByDateJS(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal [function] As String, ByVal xml_params As String, ByRef trans_list_xml As String) As api_session_error
            Dim inValue As GetTransRangeByDateJSRequest = New GetTransRangeByDateJSRequest()
            inValue.access_key = access_key
            inValue.type = type
            inValue.start_date = start_date
            inValue.end_date = end_date
            inValue.flags = flags
            inValue.[function] = [function]
            inValue.xml_params = xml_params
            Dim retVal As GetTransRangeByDateJSResponse = CType(Me,CSSoapServiceSoap).GetTransRangeByDateJS(inValue)
            trans_list_xml = retVal.trans_list_xml
            Return retVal.return
        End Function
        
        Public Function GetTransRangeByDateJSAsync(ByVal request As GetTransRangeByDateJSRequest) As System.Threading.Tasks.Task(Of GetTransRangeByDateJSResponse) Implements CSSoapServiceSoap.GetTransRangeByDateJSAsync
            Return MyBase.Channel.GetTransRangeByDateJSAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetSecureTrackingTransaction.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetSecureTrackingTransaction(ByVal request As GetSecureTrackingTransactionRequest) As GetSecureTrackingTransactionResponse Implements CSSoapServiceSoap.GetSecureTrackingTransaction
            Return MyBase.Channel.GetSecureTrackingTransaction(request)
        End Function
        
        ''' <summary>
        ''' Sends user and pass with every call instead of an access_key, plus app and number, and
        ''' returns the transaction text through trans_xml with a status.
        ''' </summary>
        Public Function GetSecureTrackingTransaction(ByVal user As String, ByVal pass As String, ByVal app As String, ByVal number As String, ByRef trans_xml As String) As api_session_error
            Dim inValue As GetSecureTrackingTransactionRequest = New GetSecureTrackingTransactionRequest()
            inValue.user = user
            inValue.pass = pass
            inValue.app = app
            inValue.number = number
            Dim retVal As GetSecureTrackingTransactionResponse = CType(Me,CSSoapServiceSoap).GetSecureTrackingTransaction(inValue)
            trans_xml = retVal.trans_xml
            Return retVal.return
        End Function
        
        Public Function GetSecureTrackingTransactionAsync(ByVal request As GetSecureTrackingTransactionRequest) As System.Threading.Tasks.Task(Of GetSecureTrackingTransactionResponse) Implements CSSoapServiceSoap.GetSecureTrackingTransactionAsync
            Return MyBase.Channel.GetSecureTrackingTransactionAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of Invoke.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function Invoke(ByVal request As InvokeRequest) As InvokeResponse Implements CSSoapServiceSoap.Invoke
            Return MyBase.Channel.Invoke(request)
        End Function
        
        ''' <summary>
        ''' General entry point: an operation name string, flags and an input string go out, and the
        ''' service's output string comes back through output next to the status. No check on the
        ''' operation name happens here.
        ''' </summary>
        Public Function Invoke(ByVal access_key As Integer, ByVal operation As String, ByVal flags As Integer, ByVal input As String, ByRef output As String) As api_session_error
            Dim inValue As InvokeRequest = New InvokeRequest()
            inValue.access_key = access_key
            inValue.operation = operation
            inValue.flags = flags
            inValue.input = input
            Dim retVal As InvokeResponse = CType(Me,CSSoapServiceSoap).Invoke(inValue)
            output = retVal.output
            Return retVal.return
        End Function
        
        Public Function InvokeAsync(ByVal request As InvokeRequest) As System.Threading.Tasks.Task(Of InvokeResponse) Implements CSSoapServiceSoap.InvokeAsync
            Return MyBase.Channel.InvokeAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of ValidateSalesOrder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ValidateSalesOrder(ByVal request As ValidateSalesOrderRequest) As ValidateSalesOrderResponse Implements CSSoapServiceSoap.ValidateSalesOrder
            Return MyBase.Channel.ValidateSalesOrder(request)
        End Function
        
        ''' <summary>
        ''' Sends the order XML and returns result_xml and result_string, but no order number,
        ''' unlike SubmitSalesOrder.
        ''' </summary>
        Public Function ValidateSalesOrder(ByVal access_key As Integer, ByVal sales_order_xml As String, ByRef result_xml As String, ByRef result_string As String) As api_session_error
            Dim inValue As ValidateSalesOrderRequest = New ValidateSalesOrderRequest()
            inValue.access_key = access_key
            inValue.sales_order_xml = sales_order_xml
            Dim retVal As ValidateSalesOrderResponse = CType(Me,CSSoapServiceSoap).ValidateSalesOrder(inValue)
            result_xml = retVal.result_xml
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function ValidateSalesOrderAsync(ByVal request As ValidateSalesOrderRequest) As System.Threading.Tasks.Task(Of ValidateSalesOrderResponse) Implements CSSoapServiceSoap.ValidateSalesOrderAsync
            Return MyBase.Channel.ValidateSalesOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of CancelSalesOrder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CancelSalesOrder(ByVal request As CancelSalesOrderRequest) As CancelSalesOrderResponse Implements CSSoapServiceSoap.CancelSalesOrder
            Return MyBase.Channel.CancelSalesOrder(request)
        End Function
        
        ''' <summary>
        ''' Names the order by its sales_order_number string and returns text through result_string.
        ''' </summary>
        Public Function CancelSalesOrder(ByVal access_key As Integer, ByVal sales_order_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As CancelSalesOrderRequest = New CancelSalesOrderRequest()
            inValue.access_key = access_key
            inValue.sales_order_number = sales_order_number
            Dim retVal As CancelSalesOrderResponse = CType(Me,CSSoapServiceSoap).CancelSalesOrder(inValue)
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function CancelSalesOrderAsync(ByVal request As CancelSalesOrderRequest) As System.Threading.Tasks.Task(Of CancelSalesOrderResponse) Implements CSSoapServiceSoap.CancelSalesOrderAsync
            Return MyBase.Channel.CancelSalesOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetTransactionCharges.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetTransactionCharges(ByVal request As SetTransactionChargesRequest) As SetTransactionChargesResponse Implements CSSoapServiceSoap.SetTransactionCharges
            Return MyBase.Channel.SetTransactionCharges(request)
        End Function
        
        ''' <summary>
        ''' Same argument order as SetTransactionEvents: access_key, flags, type, number, then
        ''' charge_list_xml, with error text through error_desc.
        ''' </summary>
        Public Function SetTransactionCharges(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal charge_list_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetTransactionChargesRequest = New SetTransactionChargesRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.type = type
            inValue.number = number
            inValue.charge_list_xml = charge_list_xml
            Dim retVal As SetTransactionChargesResponse = CType(Me,CSSoapServiceSoap).SetTransactionCharges(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function SetTransactionChargesAsync(ByVal request As SetTransactionChargesRequest) As System.Threading.Tasks.Task(Of SetTransactionChargesResponse) Implements CSSoapServiceSoap.SetTransactionChargesAsync
            Return MyBase.Channel.SetTransactionChargesAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of UpdatePOD, receiving seven inputs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatePOD(ByVal request As UpdatePODRequest) As UpdatePODResponse Implements CSSoapServiceSoap.UpdatePOD
            Return MyBase.Channel.UpdatePOD(request)
        End Function
        
        ''' <summary>
        ''' Sends three separate XML strings, the POD itself plus delivered and undelivered items,
        ''' along with internal_comments; since all are strings, the order of the XML arguments is
        ''' not checked at compile time. Error text returns through error_desc.
        ''' </summary>
        Public Function UpdatePOD(ByVal access_key As Integer, ByVal trans_type As String, ByVal trans_uuid As String, ByVal pod_xml As String, ByVal delivered_items_xml As String, ByVal undelivered_items_xml As String, ByVal internal_comments As String, ByRef error_desc As String) As api_session_error
            Dim inValue As UpdatePODRequest = New UpdatePODRequest()
            inValue.access_key = access_key
            inValue.trans_type = trans_type
            inValue.trans_uuid = trans_uuid
            inValue.pod_xml = pod_xml
            inValue.delivered_items_xml = delivered_items_xml
            inValue.undelivered_items_xml = undelivered_items_xml
            inValue.internal_comments = internal_comments
            Dim retVal As UpdatePODResponse = CType(Me,CSSoapServiceSoap).UpdatePOD(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function UpdatePODAsync(ByVal request As UpdatePODRequest) As System.Threading.Tasks.Task(Of UpdatePODResponse) Implements CSSoapServiceSoap.UpdatePODAsync
            Return MyBase.Channel.UpdatePODAsync(request)
        End Function
        
        ''' <summary>
        ''' Passes type, number and approved_by straight to the channel and returns only the status.
        ''' </summary>
        Public Function ApproveOrder(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal approved_by As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.ApproveOrder
            Return MyBase.Channel.ApproveOrder(access_key, type, number, approved_by)
        End Function
        
        Public Function ApproveOrderAsync(ByVal access_key As Integer, ByVal type As String, ByVal number As String, ByVal approved_by As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.ApproveOrderAsync
            Return MyBase.Channel.ApproveOrderAsync(access_key, type, number, approved_by)
        End Function
        
        ''' <summary>
        ''' Message-based form of SubmitPickupOrder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SubmitPickupOrder(ByVal request As SubmitPickupOrderRequest) As SubmitPickupOrderResponse Implements CSSoapServiceSoap.SubmitPickupOrder
            Return MyBase.Channel.SubmitPickupOrder(request)
        End Function
        
        ''' <summary>
        ''' Like SubmitSalesOrder but without flags, returning pickup_order_number and
        ''' result_string.
        ''' </summary>
        Public Function SubmitPickupOrder(ByVal access_key As Integer, ByVal pickup_order_xml As String, ByRef pickup_order_number As String, ByRef result_string As String) As api_session_error
            Dim inValue As SubmitPickupOrderRequest = New SubmitPickupOrderRequest()
            inValue.access_key = access_key
            inValue.pickup_order_xml = pickup_order_xml
            Dim retVal As SubmitPickupOrderResponse = CType(Me,CSSoapServiceSoap).SubmitPickupOrder(inValue)
            pickup_order_number = retVal.pickup_order_number
            result_string = retVal.result_string
            Return retVal.return
        End Function
        
        Public Function SubmitPickupOrderAsync(ByVal request As SubmitPickupOrderRequest) As System.Threading.Tasks.Task(Of SubmitPickupOrderResponse) Implements CSSoapServiceSoap.SubmitPickupOrderAsync
            Return MyBase.Channel.SubmitPickupOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of SetAttachment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetAttachment(ByVal request As SetAttachmentRequest) As SetAttachmentResponse Implements CSSoapServiceSoap.SetAttachment
            Return MyBase.Channel.SetAttachment(request)
        End Function
        
        ''' <summary>
        ''' Identifies the transaction by type and number, sends the attachment as attach_xml, and
        ''' returns error text through error_desc.
        ''' </summary>
        Public Function SetAttachment(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal attach_xml As String, ByRef error_desc As String) As api_session_error
            Dim inValue As SetAttachmentRequest = New SetAttachmentRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.type = type
            inValue.number = number
            inValue.attach_xml = attach_xml
            Dim retVal As SetAttachmentResponse = CType(Me,CSSoapServiceSoap).SetAttachment(inValue)
            error_desc = retVal.error_desc
            Return retVal.return
        End Function
        
        Public Function SetAttachmentAsync(ByVal request As SetAttachmentRequest) As System.Threading.Tasks.Task(Of SetAttachmentResponse) Implements CSSoapServiceSoap.SetAttachmentAsync
            Return MyBase.Channel.SetAttachmentAsync(request)
        End Function
        
        ''' <summary>
        ''' Message-based form of GetAllAttachments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAllAttachments(ByVal request As GetAllAttachmentsRequest) As GetAllAttachmentsResponse Implements CSSoapServiceSoap.GetAllAttachments
            Return MyBase.Channel.GetAllAttachments(request)
        End Function
        
        ''' <summary>
        ''' Same addressing as SetAttachment, returning every attachment of the transaction through
        ''' attach_list_xml.
        ''' </summary>
        Public Function GetAllAttachments(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByRef attach_list_xml As String) As api_session_error
            Dim inValue As GetAllAttachmentsRequest = New GetAllAttachmentsRequest()
            inValue.access_key = access_key
            inValue.flags = flags
            inValue.type = type
            inValue.number = number
            Dim retVal As GetAllAttachmentsResponse = CType(Me,CSSoapServiceSoap).GetAllAttachments(inValue)
            attach_list_xml = retVal.attach_list_xml
            Return retVal.return
        End Function
        
        Public Function GetAllAttachmentsAsync(ByVal request As GetAllAttachmentsRequest) As System.Threading.Tasks.Task(Of GetAllAttachmentsResponse) Implements CSSoapServiceSoap.GetAllAttachmentsAsync
            Return MyBase.Channel.GetAllAttachmentsAsync(request)
        End Function
        
        ''' <summary>
        ''' Passes the two guid strings straight to the channel; both are strings, so swapping
        ''' entity_guid and parent_guid compiles and sends them the other way round.
        ''' </summary>
        Public Function SetParentEntity(ByVal access_key As Integer, ByVal entity_guid As String, ByVal parent_guid As String) As api_session_error Implements MagayaWS.CSSoapServiceSoap.SetParentEntity
            Return MyBase.Channel.SetParentEntity(access_key, entity_guid, parent_guid)
        End Function
        
        Public Function SetParentEntityAsync(ByVal access_key As Integer, ByVal entity_guid As String, ByVal parent_guid As String) As System.Threading.Tasks.Task(Of api_session_error) Implements MagayaWS.CSSoapServiceSoap.SetParentEntityAsync
            Return MyBase.Channel.SetParentEntityAsync(access_key, entity_guid, parent_guid)
        End Function
    End Class
End Namespace
