Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace MagayaWS
    
    ''' <summary>
    ''' On the wire the request element is "GetSecureTrackingTransaction", taken from WrapperName
    ''' and not from the class name. Renaming the class leaves the message unchanged, but editing
    ''' WrapperName does not. Unlike the other requests here, this one has no access_key and carries
    ''' user, pass and app as body members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSecureTrackingTransaction", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetSecureTrackingTransactionRequest
        
        ''' <summary>
        ''' user opens the body at Order 0. Namespace "" writes it as an unqualified element, so it
        ''' appears as a bare "user" child inside the wrapper that carries urn:CSSoapService, and
        ''' the same holds for every body member in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public user As String
        
        ''' <summary>
        ''' pass travels at Order 1 as a plain public String. The class neither checks nor
        ''' transforms it, so whatever the caller assigns goes into the message as it is.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public pass As String
        
        ''' <summary>
        ''' app fills Order 2 and completes the three credential members. Together with number they
        ''' make up the whole body, so no session key is needed before this call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public app As String
        
        ''' <summary>
        ''' number, at Order 3, is the only member that picks which transaction to fetch. The other
        ''' three identify the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public number As String
        
        ''' <summary>
        ''' With this constructor all four Strings stay Nothing until the caller assigns each field
        ''' by name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters share the field names, so each line needs Me. to reach the field. Written
        ''' as "user = user", the parameter would be assigned to itself and the field would stay
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal user As String, ByVal pass As String, ByVal app As String, ByVal number As String)
            MyBase.New
            Me.user = user
            Me.pass = pass
            Me.app = app
            Me.number = number
        End Sub
    End Class
    
    ''' <summary>
    ''' The response wrapper name is the request wrapper plus "Response".
    ''' DebuggerStepThroughAttribute makes the debugger step over these members, so breakpoints
    ''' placed inside them are easy to miss.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSecureTrackingTransactionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetSecureTrackingTransactionResponse
        
        ''' <summary>
        ''' Return is a Visual Basic keyword, so the field name needs brackets. The brackets are not
        ''' part of the name, so the element on the wire is "return". Every response class in this
        ''' file puts this same type at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' trans_xml holds the fetched transaction as XML text at Order 1. The class keeps it as a
        ''' String and parses nothing, so reading its contents is left to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public trans_xml As String
        
        ''' <summary>
        ''' This constructor leaves both [return] and trans_xml as Nothing until the caller sets
        ''' them.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The bracketed parameter lets a keyword-named argument be passed, and Me.[return] copies
        ''' it into the field of the same name.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_xml = trans_xml
        End Sub
    End Class
    
    ''' <summary>
    ''' Invoke is a single general-purpose message. The action is chosen at run time by the
    ''' operation string rather than by a dedicated wrapper, so every action sent through it shares
    ''' this shape.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Invoke", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class InvokeRequest
        
        ''' <summary>
        ''' access_key is an Integer, so a request built with the parameterless constructor and
        ''' never assigned sends 0 here rather than leaving the element out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' operation sits at Order 1, between access_key and flags. Because every Invoke call has
        ''' the same wrapper, this value together with input is the only thing that tells one
        ''' request from another.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public operation As String
        
        ''' <summary>
        ''' flags is also an Integer and goes out as 0 when unset. It follows operation at Order 2,
        ''' so the body sequence is access_key, operation, flags, input.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public flags As Integer
        
        ''' <summary>
        ''' input is a String passed through unchanged. Whatever format operation expects must
        ''' already be encoded into it by the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public input As String
        
        ''' <summary>
        ''' All four members keep their defaults here: 0 for the two Integers and Nothing for the
        ''' two Strings.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order access_key, operation, flags, input matches Order 0 to 3. The charge
        ''' and attachment requests use a different sequence that puts flags second, so their
        ''' constructors are not interchangeable with this one.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal operation As String, ByVal flags As Integer, ByVal input As String)
            MyBase.New
            Me.access_key = access_key
            Me.operation = operation
            Me.flags = flags
            Me.input = input
        End Sub
    End Class
    
    ''' <summary>
    ''' InvokeResponse keeps the same session-result-first layout as the other responses, with one
    ''' String after it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InvokeResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class InvokeResponse
        
        ''' <summary>
        ''' The session result sits at Order 0, ahead of output, in the same slot as in every
        ''' response in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' output is the only payload of InvokeResponse and follows the session result at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public output As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order 0 and 1, so the session result is passed first and output
        ''' second.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal output As String)
            MyBase.New
            Me.[return] = [return]
            Me.output = output
        End Sub
    End Class
    
    ''' <summary>
    ''' ValidateSalesOrder sends an access key and one XML document, the same two-member shape as
    ''' SubmitPickupOrder further down.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateSalesOrder", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class ValidateSalesOrderRequest
        
        ''' <summary>
        ''' ValidateSalesOrder and CancelSalesOrder both start with access_key at Order 0. The first
        ''' sends the whole order as XML text; the second sends only its number.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' sales_order_xml at Order 1 carries the whole order as one XML string. The caller builds
        ''' and encodes it, and the class sends it unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public sales_order_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' A positional call maps to Order 0 and then Order 1, so the key comes before the XML.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal sales_order_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.sales_order_xml = sales_order_xml
        End Sub
    End Class
    
    ''' <summary>
    ''' This is one of two responses here with three body members; SubmitPickupOrderResponse is the
    ''' other. In both the session result comes first and two Strings follow.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateSalesOrderResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class ValidateSalesOrderResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' This response returns two payloads, result_xml at Order 1 and result_string at Order 2.
        ''' They are separate elements, and either can be read without the other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public result_xml As String
        
        ''' <summary>
        ''' result_string takes Order 2, after result_xml. In CancelSalesOrderResponse the same name
        ''' sits at Order 1, so the name does not fix the position.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public result_string As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments go session result, result_xml, result_string, matching Order 0 to 2.
        ''' Swapping the two Strings would still compile.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal result_xml As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.result_xml = result_xml
            Me.result_string = result_string
        End Sub
    End Class
    
    ''' <summary>
    ''' CancelSalesOrder identifies the order by its number alone, so the request carries just two
    ''' members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelSalesOrder", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class CancelSalesOrderRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' sales_order_number at Order 1 is the only data sent besides the key.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public sales_order_number As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments map positionally to Order 0 and 1: key first, then the order number.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal sales_order_number As String)
            MyBase.New
            Me.access_key = access_key
            Me.sales_order_number = sales_order_number
        End Sub
    End Class
    
    ''' <summary>
    ''' CancelSalesOrderResponse has no XML payload, only the session result and one text field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelSalesOrderResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class CancelSalesOrderResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' result_string fills Order 1 here. In the validate and pickup responses a result_string
        ''' sits at Order 2, behind an earlier payload.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public result_string As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As api_session_error, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.result_string = result_string
        End Sub
    End Class
    
    ''' <summary>
    ''' SetTransactionCharges targets a transaction by type and number and sends the charges as XML.
    ''' Its first four members match the attachment requests below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransactionCharges", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetTransactionChargesRequest
        
        ''' <summary>
        ''' SetTransactionCharges, SetAttachment and GetAllAttachments all share the sequence
        ''' access_key, flags, type, number. The first two then append one XML payload at Order 4.
        ''' Keep that order aligned with the service when adding members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' flags at Order 1 comes right after access_key, unlike InvokeRequest where flags is
        ''' third. As an Integer it goes out as 0 when left unassigned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public flags As Integer
        
        ''' <summary>
        ''' type at Order 2 and number at Order 3 together point at the target transaction. Neither
        ''' one alone is enough to name it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public number As String
        
        ''' <summary>
        ''' charge_list_xml, at Order 4, is the last member. It carries the charge list as XML text
        ''' built by the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=4)> _
        Public charge_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order matches Order 0 to 4, so a positional call fills each element in
        ''' sequence. type, number and charge_list_xml are all Strings and can be swapped without a
        ''' compile error.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal charge_list_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.type = type
            Me.number = number
            Me.charge_list_xml = charge_list_xml
        End Sub
    End Class
    
    ''' <summary>
    ''' Failure text comes back in error_desc, next to the session result, instead of a payload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransactionChargesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetTransactionChargesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' Unlike the lookup responses, this response carries error_desc at Order 1 instead of an
        ''' XML payload. UpdatePOD and SetAttachment follow the same shape.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public error_desc As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' [return] comes first and error_desc second, matching their Order values.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class
    
    ''' <summary>
    ''' UpdatePOD names its target with trans_type and trans_uuid instead of the type and number
    ''' pair used by the charge and attachment requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdatePOD", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class UpdatePODRequest
        
        ''' <summary>
        ''' access_key leads at Order 0, as in every request here except
        ''' GetSecureTrackingTransaction.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' trans_type and trans_uuid together name the target transaction. The remaining members
        ''' carry the proof-of-delivery data and are sent in the order given by their Order values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public trans_type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public trans_uuid As String
        
        ''' <summary>
        ''' pod_xml at Order 3 opens the proof-of-delivery data, ahead of the delivered and
        ''' undelivered item lists.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public pod_xml As String
        
        ''' <summary>
        ''' The delivered and undelivered item lists are two separate XML strings at Orders 4 and 5,
        ''' so each is built and sent on its own.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=4)> _
        Public delivered_items_xml As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=5)> _
        Public undelivered_items_xml As String
        
        ''' <summary>
        ''' internal_comments closes the body at Order 6. It is the only data member without an _xml
        ''' suffix.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=6)> _
        Public internal_comments As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five adjacent String parameters follow trans_type. A swapped argument still compiles and
        ''' is sent under the wrong element, so pass them in the declared Order 1 to 6 sequence.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal trans_type As String, ByVal trans_uuid As String, ByVal pod_xml As String, ByVal delivered_items_xml As String, ByVal undelivered_items_xml As String, ByVal internal_comments As String)
            MyBase.New
            Me.access_key = access_key
            Me.trans_type = trans_type
            Me.trans_uuid = trans_uuid
            Me.pod_xml = pod_xml
            Me.delivered_items_xml = delivered_items_xml
            Me.undelivered_items_xml = undelivered_items_xml
            Me.internal_comments = internal_comments
        End Sub
    End Class
    
    ''' <summary>
    ''' UpdatePODResponse has the same two-member layout as the charge and attachment responses: the
    ''' session result, then error_desc.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdatePODResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class UpdatePODResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public error_desc As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments map positionally to Order 0 and 1.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class
    
    ''' <summary>
    ''' SubmitPickupOrder sends an access key and a single XML document. Unlike the validate call,
    ''' its response also returns an identifying number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitPickupOrder", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SubmitPickupOrderRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        ''' <summary>
        ''' pickup_order_xml at Order 1 is the entire pickup order as XML text, passed through
        ''' unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public pickup_order_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The access key comes first and the XML second, matching the Order values.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal pickup_order_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.pickup_order_xml = pickup_order_xml
        End Sub
    End Class
    
    ''' <summary>
    ''' SubmitPickupOrderResponse returns three members: the session result, the new number and a
    ''' text result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitPickupOrderResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SubmitPickupOrderResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' pickup_order_number comes back at Order 1, before result_string at Order 2. It is the
        ''' only place the number produced by SubmitPickupOrder is returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public pickup_order_number As String
        
        ''' <summary>
        ''' result_string follows pickup_order_number at Order 2, so the number sits in the earlier
        ''' slot even though both are Strings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public result_string As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order is session result, pickup_order_number, result_string. Passing the
        ''' two Strings in reverse compiles and sends each under the other's element.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal pickup_order_number As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.pickup_order_number = pickup_order_number
            Me.result_string = result_string
        End Sub
    End Class
    
    ''' <summary>
    ''' SetAttachment reuses the access_key, flags, type, number prefix and adds the attachment as
    ''' XML at Order 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetAttachment", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetAttachmentRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public flags As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public type As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public number As String
        
        ''' <summary>
        ''' attach_xml takes the Order 4 slot that SetTransactionCharges gives to charge_list_xml.
        ''' Apart from that slot and the wrapper, the two requests have the same body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=4)> _
        Public attach_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments go key, flags, type, number, then attach_xml, matching Order 0 to 4.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String, ByVal attach_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.type = type
            Me.number = number
            Me.attach_xml = attach_xml
        End Sub
    End Class
    
    ''' <summary>
    ''' SetAttachmentResponse gives back error_desc, not a stored identifier, after the session
    ''' result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetAttachmentResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetAttachmentResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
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
    
    ''' <summary>
    ''' GetAllAttachments sends only the four shared prefix members and no payload, because it reads
    ''' the attachments of the transaction named by type and number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAllAttachments", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetAllAttachmentsRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public access_key As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public flags As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)> _
        Public type As String
        
        ''' <summary>
        ''' number at Order 3 is the last request member here. Nothing follows it, unlike
        ''' SetAttachment, which appends attach_xml.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)> _
        Public number As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The argument order matches the SetAttachment constructor without its final XML
        ''' parameter, so the two calls line up argument for argument.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal type As String, ByVal number As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.type = type
            Me.number = number
        End Sub
    End Class
    
    ''' <summary>
    ''' GetAllAttachmentsResponse has the same two-member layout as the lookup responses: the
    ''' session result, then one XML string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAllAttachmentsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetAllAttachmentsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)> _
        Public [return] As api_session_error
        
        ''' <summary>
        ''' attach_list_xml returns the attachment list as one XML string rather than as typed
        ''' objects, so the caller parses it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)> _
        Public attach_list_xml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' [return] is assigned first and attach_list_xml second, matching Order 0 and 1. Neither
        ''' value is checked.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal attach_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.attach_list_xml = attach_list_xml
        End Sub
    End Class
End Namespace
