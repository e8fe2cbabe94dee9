' Defines the request and response message shapes for a group of SOAP operations of the
' urn:CSSoapService service, with one wrapped request class and one wrapped response class per
' operation. Each class only holds data: public fields marked as ordered message body members, a
' parameterless constructor that leaves them at their defaults, and a constructor that copies each
' argument into the field of the same name. Most requests begin with an Integer access_key, and
' most responses begin with an api_session_error named return, followed by result strings that are
' mostly named as XML lists. The date-based transaction messages near the end page their results:
' the First responses hand back a cookie and a more_results integer, and GetNextTransbyDateRequest
' carries nothing but a cookie, so consecutive calls are chained through that string.
Option Strict On
Option Explicit On


Namespace MagayaWS
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransactionEvents", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetTransactionEventsRequest
        
        ''' <summary>
        ''' With IsWrapped set to true, all body members are written as children of one wrapper
        ''' element named SetTransactionEvents in the urn:CSSoapService namespace. The empty
        ''' Namespace leaves each child element unqualified. Order sets the child sequence, so
        ''' access_key at 0 is always written first, and renumbering any Order value changes the
        ''' element order the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        ''' <summary>
        ''' flags is a plain Integer, so nothing on this side restricts which bit values are sent;
        ''' whatever the caller stores is passed through unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' type and number are both free strings with no validation here, so an empty or Nothing
        ''' value reaches the service exactly as it was set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public number As String
        
        ''' <summary>
        ''' The event list travels as a single string member, so any XML inside it is serialized as
        ''' escaped text content of the event_list_xml element, not as nested child elements of the
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public event_list_xml As String
        
        ''' <summary>
        ''' Leaves every field at its default until set one by one: 0 for access_key and flags,
        ''' Nothing for the three strings.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me. is needed on each assignment because every parameter shadows the field of the same
        ''' name; without it, each line would assign the parameter to itself and the fields would
        ''' stay at their defaults.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal event_list_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.type = type
            Me.number = number
            Me.event_list_xml = event_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransactionEventsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetTransactionEventsResponse
        
        ''' <summary>
        ''' Return is a Visual Basic keyword, so the brackets are needed to use it as a field name;
        ''' they only escape the identifier, and the member and its element are still named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' error_desc is read second, after the status value, so a caller can inspect return first
        ''' and fall back to this text for detail.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public error_desc As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same shadowing rule as the request constructor: Me.[return] targets the field, while the
        ''' bare [return] is the parameter.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateOrder", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class UpdateOrderRequest
        
        ''' <summary>
        ''' UpdateOrder keeps the access_key then flags prefix used by SetTransactionEvents, so both
        ''' requests write those two elements at positions 0 and 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' The whole order is sent as one XML string at Order 2; its contents are not parsed or
        ''' checked before sending.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public order_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order in this constructor matches the Order values, 0 through 2, though the
        ''' wire order depends only on the attributes, not on the parameter order.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal order_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.order_xml = order_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateOrderResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class UpdateOrderResponse
        
        ''' <summary>
        ''' Response layout is identical to SetTransactionEventsResponse: a status at Order 0 and an
        ''' error_desc string at Order 1, with no result data beyond those two.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public error_desc As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCarrierRates", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetCarrierRatesRequest
        
        ''' <summary>
        ''' GetCarrierRates puts carrier_uuid right after access_key and has no flags member at all,
        ''' unlike most requests in this group.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public carrier_uuid As String
        
        ''' <summary>
        ''' Origin and destination are plain strings at Orders 2 and 3; swapping the two fields'
        ''' Order values would silently swap their meaning on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public org_port As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public dest_port As String
        
        ''' <summary>
        ''' method is a free string field here, unrelated to any .NET method.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public method As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order follows the Order values 0 to 4, so a positional call lines up argument
        ''' position with wire position.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal carrier_uuid As String, ByVal org_port As String, ByVal dest_port As String, ByVal method As String)
            MyBase.New
            Me.access_key = access_key
            Me.carrier_uuid = carrier_uuid
            Me.org_port = org_port
            Me.dest_port = dest_port
            Me.method = method
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCarrierRatesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetCarrierRatesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' Rates come back as one XML string; the caller must parse rate_list_xml itself, as
        ''' nothing in this class exposes individual rates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public rate_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status and the rate string unchanged; no check ties an error status to an
        ''' empty rate list.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal rate_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.rate_list_xml = rate_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntityTransactions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntityTransactionsRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        ''' <summary>
        ''' Here the uuid comes before flags (Orders 1 and 2), the reverse of SetTransactionEvents,
        ''' where flags directly follows access_key.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public entity_uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' Dates are typed as String, so no date format is enforced on this side; a value the
        ''' service cannot read is only rejected by the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public end_date As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order matches the Order attributes: key, entity uuid, flags, then the two
        ''' dates.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal entity_uuid As String, ByVal flags As Integer, ByVal start_date As String, ByVal end_date As String)
            MyBase.New
            Me.access_key = access_key
            Me.entity_uuid = entity_uuid
            Me.flags = flags
            Me.start_date = start_date
            Me.end_date = end_date
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntityTransactionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntityTransactionsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The transaction list arrives as a single XML string after the status.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public acctrans_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal acctrans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.acctrans_list_xml = acctrans_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="QueryLogJS", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class QueryLogJSRequest
        
        ''' <summary>
        ''' QueryLogJS has the longest request in this group, nine members at Orders 0 through 8,
        ''' and every one must keep its position for the service to read the fields correctly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public end_date As String
        
        ''' <summary>
        ''' log_entry_type is an Integer, unlike trans_type below, which is a String; the two are
        ''' independent fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public log_entry_type As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public trans_type As String
        
        ''' <summary>
        ''' Function is a Visual Basic keyword, so it is bracketed to serve as an identifier; the
        ''' element is still named function.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public [function] As String
        
        ''' <summary>
        ''' xml_params pairs with function as a string payload; like the other XML fields it is sent
        ''' as escaped text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public xml_params As String
        
        ''' <summary>
        ''' Two separate flag integers, log_flags at Order 7 and xml_flags at Order 8, are kept
        ''' apart rather than combined into one value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=7)>  _
        Public log_flags As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=8)>  _
        Public xml_flags As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' With nine parameters, a positional call that transposes two same-typed arguments, such
        ''' as start_date and end_date or log_flags and xml_flags, compiles without error and sends
        ''' the wrong values.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal start_date As String, ByVal end_date As String, ByVal log_entry_type As Integer, ByVal trans_type As String, ByVal [function] As String, ByVal xml_params As String, ByVal log_flags As Integer, ByVal xml_flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.start_date = start_date
            Me.end_date = end_date
            Me.log_entry_type = log_entry_type
            Me.trans_type = trans_type
            Me.[function] = [function]
            Me.xml_params = xml_params
            Me.log_flags = log_flags
            Me.xml_flags = xml_flags
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="QueryLogJSResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class QueryLogJSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The result member is named trans_list_xml, the same name used by the billing-client and
        ''' paging responses below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_list_xml = trans_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ExistsTransaction", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class ExistsTransactionRequest
        
        ''' <summary>
        ''' ExistsTransaction and GetTransactionStatus take the same three members in the same
        ''' order, key, type, number, so the two requests are shaped alike on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public number As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal number As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.number = number
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ExistsTransactionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class ExistsTransactionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' exist_trans is an Integer rather than a Boolean, so the caller compares it against
        ''' values the service defines instead of reading a True or False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public exist_trans As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both values unchanged; exist_trans stays 0 when built with the parameterless
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal exist_trans As Integer)
            MyBase.New
            Me.[return] = [return]
            Me.exist_trans = exist_trans
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransactionStatus", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetTransactionStatusRequest
        
        ''' <summary>
        ''' Same three-member layout as ExistsTransactionRequest, only the wrapper element name
        ''' differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public number As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal number As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.number = number
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransactionStatusResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetTransactionStatusResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The status is returned as a String, not as a numeric or enumerated code.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_status As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_status As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_status = trans_status
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetItemDefinitionsByCustomer", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetItemDefinitionsByCustomerRequest
        
        ''' <summary>
        ''' customer_uuid comes before flags, the same uuid then flags ordering as
        ''' GetEntityTransactions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public customer_uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal customer_uuid As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.customer_uuid = customer_uuid
            Me.flags = flags
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetItemDefinitionsByCustomerResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetItemDefinitionsByCustomerResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' Item definitions come back as one XML string in def_list_xml.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public def_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal def_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.def_list_xml = def_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetInventoryItemsByItemDefinition", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetInventoryItemsByItemDefinitionRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        ''' <summary>
        ''' The uuid member carries no prefix in its name; its only meaning here comes from the
        ''' wrapper element GetInventoryItemsByItemDefinition.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal uuid As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.uuid = uuid
            Me.flags = flags
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetInventoryItemsByItemDefinitionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetInventoryItemsByItemDefinitionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' Inventory items are returned as a single XML string after the status.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public item_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal item_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.item_list_xml = item_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransactionsByBillingClient", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetTransactionsByBillingClientRequest
        
        ''' <summary>
        ''' Six members; flags moves to the last position (Order 5), after the two dates, unlike
        ''' GetEntityTransactions, where flags sits before them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public customer_uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public end_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public flags As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order follows the Order attributes, so flags is the final argument.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal customer_uuid As String, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.customer_uuid = customer_uuid
            Me.type = type
            Me.start_date = start_date
            Me.end_date = end_date
            Me.flags = flags
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransactionsByBillingClientResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetTransactionsByBillingClientResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_list_xml = trans_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntitiesOfType", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntitiesOfTypeRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' start_with is a String filter value placed between flags and the Integer entity_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_with As String
        
        ''' <summary>
        ''' entity_type is an Integer sent as is, with no mapping to names on this side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public entity_type As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal start_with As String, ByVal entity_type As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.start_with = start_with
            Me.entity_type = entity_type
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntitiesOfTypeResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntitiesOfTypeResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' Matching entities come back as one XML string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public entity_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal entity_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.entity_list_xml = entity_list_xml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetWebDocument", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetWebDocumentRequest
        
        ''' <summary>
        ''' This request has no access_key; trans_uuid sits at Order 0, so the only inputs are the
        ''' transaction uuid and an Integer doc_id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public trans_uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public doc_id As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal trans_uuid As String, ByVal doc_id As Integer)
            MyBase.New
            Me.trans_uuid = trans_uuid
            Me.doc_id = doc_id
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetWebDocumentResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetWebDocumentResponse
        
        ''' <summary>
        ''' This response has no return status member; a failure can only show through the values of
        ''' the three fields below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public document As String
        
        ''' <summary>
        ''' document_length is a separate field and is not computed from document. The constructor
        ''' stores whatever it is given, so the two values are not forced to agree.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public document_length As Integer
        
        ''' <summary>
        ''' is_ole_doc is an Integer, not a Boolean, and is read as a number.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public is_ole_doc As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal document As String, ByVal document_length As Integer, ByVal is_ole_doc As Integer)
            MyBase.New
            Me.document = document
            Me.document_length = document_length
            Me.is_ole_doc = is_ole_doc
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFirstTransbyDate", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetFirstTransbyDateRequest
        
        ''' <summary>
        ''' First request of the paging pair: it fixes type, date range and flags, and adds
        ''' record_quantity and backwards_order to control the batch.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public end_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' record_quantity and backwards_order are both Integers; neither is range-checked here, so
        ''' 0 or a negative value is sent unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public record_quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public backwards_order As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal record_quantity As Integer, ByVal backwards_order As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.start_date = start_date
            Me.end_date = end_date
            Me.flags = flags
            Me.record_quantity = record_quantity
            Me.backwards_order = backwards_order
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFirstTransbyDateResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetFirstTransbyDateResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The first response returns only a cookie and more_results, with no transaction list, so
        ''' results are fetched through GetNextTransbyDate using this cookie.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public cookie As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public more_results As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status, cookie and more_results unchanged; with the parameterless
        ''' constructor, cookie is Nothing and more_results is 0.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal cookie As String, ByVal more_results As Integer)
            MyBase.New
            Me.[return] = [return]
            Me.cookie = cookie
            Me.more_results = more_results
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFirstTransbyDateJS", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetFirstTransbyDateJSRequest
        
        ''' <summary>
        ''' Orders 0 to 6 repeat GetFirstTransbyDateRequest exactly; function and xml_params are
        ''' appended at 7 and 8, so the shared members keep the same positions in both requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public end_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public flags As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public record_quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public backwards_order As Integer
        
        ''' <summary>
        ''' Bracketed because Function is a keyword; the element is still written as function.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=7)>  _
        Public [function] As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=8)>  _
        Public xml_params As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nine parameters, with three adjacent Integers (flags, record_quantity, backwards_order)
        ''' that a positional call can transpose without any compiler error.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal record_quantity As Integer, ByVal backwards_order As Integer, ByVal [function] As String, ByVal xml_params As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.start_date = start_date
            Me.end_date = end_date
            Me.flags = flags
            Me.record_quantity = record_quantity
            Me.backwards_order = backwards_order
            Me.[function] = [function]
            Me.xml_params = xml_params
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFirstTransbyDateJSResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetFirstTransbyDateJSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The response has the same shape as GetFirstTransbyDateResponse: status, cookie,
        ''' more_results, and no list.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public cookie As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public more_results As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal cookie As String, ByVal more_results As Integer)
            MyBase.New
            Me.[return] = [return]
            Me.cookie = cookie
            Me.more_results = more_results
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetNextTransbyDate", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetNextTransbyDateRequest
        
        ''' <summary>
        ''' The cookie is the only body member, with no access_key, so everything needed to continue
        ''' the sequence travels in this string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public cookie As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes just the cookie; a Nothing or empty cookie is stored as given and sent without a
        ''' check.
        ''' </summary>
        Public Sub New(ByVal cookie As String)
            MyBase.New
            Me.cookie = cookie
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetNextTransbyDateResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetNextTransbyDateResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' A fresh cookie comes back with each batch, so each following call passes the latest
        ''' cookie rather than reusing the first one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public cookie As String
        
        ''' <summary>
        ''' Unlike the First responses, this one carries the batch itself in trans_list_xml at Order
        ''' 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public trans_list_xml As String
        
        ''' <summary>
        ''' more_results is the last member (Order 3) and is an Integer; the caller reads it to
        ''' decide whether another GetNextTransbyDate call follows.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public more_results As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores all four values unchanged in the order status, cookie, list, more_results.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal cookie As String, ByVal trans_list_xml As String, ByVal more_results As Integer)
            MyBase.New
            Me.[return] = [return]
            Me.cookie = cookie
            Me.trans_list_xml = trans_list_xml
            Me.more_results = more_results
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransRangeByDateJS", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetTransRangeByDateJSRequest
        
        ''' <summary>
        ''' Same members as GetFirstTransbyDateJSRequest minus record_quantity and backwards_order.
        ''' As a result, function shifts from Order 7 to Order 5 and xml_params from 8 to 6, so the
        ''' two requests do not share positions after flags.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public end_date As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public flags As Integer
        
        ''' <summary>
        ''' Bracketed keyword identifier; the element name is function.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public [function] As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public xml_params As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven parameters following the Order values 0 to 6.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer, ByVal [function] As String, ByVal xml_params As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.start_date = start_date
            Me.end_date = end_date
            Me.flags = flags
            Me.[function] = [function]
            Me.xml_params = xml_params
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapper element GetTransRangeByDateJSResponse returns the range in one message: a status
    ''' and a trans_list_xml, with no cookie or more_results, so no paging call follows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransRangeByDateJSResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTransRangeByDateJSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' The transaction list for the whole range arrives in this one string at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public trans_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status and list unchanged; Me. is needed because both parameters shadow their
        ''' fields.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_list_xml = trans_list_xml
        End Sub
    End Class
    
End Namespace
