' Defines the request and response message shapes for a SOAP service in the urn:CSSoapService
' namespace, with one class pair per operation. Each class names its wrapper element through
' MessageContractAttribute with IsWrapped set, so its public fields are written as child elements
' of that wrapper in ascending Order. Every request except GetMagayaDocumentRequest starts with an
' Integer access_key at Order 0. Every response carries a [return] value of type api_session_error
' at Order 0, followed by one or more String results, most of them XML text. Callers either pass
' every field to the full constructor or create an empty instance and assign the public fields; no
' class shares state with another or calls another.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace MagayaWS


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMagayaDocument", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetMagayaDocumentRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public filename As String

        ''' <summary>
        ''' The empty form leaves filename at Nothing, so an instance sent without assigning the
        ''' field carries no file name inside the GetMagayaDocument wrapper.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the single argument into the only body member of this request, with no check: an
        ''' empty string or Nothing is stored and sent as given.
        ''' </summary>
        Public Sub New(ByVal filename As String)
            MyBase.New
            ' Me is required because the parameter has the same name as the field and hides it
            ' inside this constructor. Without the qualifier, the statement would assign the
            ' parameter to itself and the field would stay Nothing.
            Me.filename = filename
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMagayaDocumentResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetMagayaDocumentResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public attach_xml As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public [error] As String

        ''' <summary>
        ''' Lets the response be built empty and filled field by field. [return], attach_xml and
        ''' [error] hold the default values of their types until they are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The parameter order matches the member Order values 0, 1 and 2, so a positional call
        ''' lines up with the order of the elements inside the GetMagayaDocumentResponse wrapper.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal attach_xml As String, ByVal [error] As String)
            MyBase.New
            ' The brackets are needed because Return is a reserved word in Visual Basic. With
            ' them, the name is an ordinary identifier that refers to the Order 0 field.
            Me.[return] = [return]
            Me.attach_xml = attach_xml
            ' Error is also a reserved word, so it needs the same bracketing; Me keeps the field
            ' apart from the parameter of the same name.
            Me.[error] = [error]
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAccountingTransactions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetAccountingTransactionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public number As String

        ''' <summary>
        ''' access_key and flags are Integer, so an instance created here sends 0 for both unless
        ''' they are assigned, while type and number stay Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The positional parameters follow Order 0 to 3: access_key, type, flags, number. type and
        ''' number are both String, so swapping them still compiles and silently sends each value in
        ''' the other's element; named arguments avoid this when calls are edited.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.flags = flags
            Me.number = number
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAccountingTransactionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetAccountingTransactionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_xml As String

        ''' <summary>
        ''' The empty form of the accounting-transactions response, with [return] at Order 0 and
        ''' trans_xml at Order 1, both at their type defaults until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the status value and the transaction text exactly as given. trans_xml is not
        ''' parsed here, so malformed XML only shows up in the code that later reads the field.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_xml = trans_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetRelatedTransactions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetRelatedTransactionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public number As String

        ''' <summary>
        ''' This request has the same four members, in the same Order, as
        ''' GetAccountingTransactionsRequest; only the wrapper name GetRelatedTransactions differs.
        ''' An empty instance sends 0 for access_key and flags.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The same positional rule applies: access_key, type, flags, number. The two String
        ''' parameters can be swapped without a compile error, so check the order when changing
        ''' callers.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String)
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.flags = flags
            Me.number = number
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetRelatedTransactionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetRelatedTransactionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_xml As String

        ''' <summary>
        ''' The empty form of the related-transactions response; its fields mirror
        ''' GetAccountingTransactionsResponse, with trans_xml at Order 1.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies both values unchanged, so a Nothing trans_xml stays Nothing and is not replaced
        ''' by an empty string.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_xml = trans_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAccountDefinitions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetAccountDefinitionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        ''' <summary>
        ''' GetAccountDefinitions takes access_key as its only body member; created empty, the
        ''' request carries 0 for it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the key into the Order 0 member; any Integer, including 0 or a negative value, is
        ''' accepted without a check.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer)
            MyBase.New
            Me.access_key = access_key
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAccountDefinitionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetAccountDefinitionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public account_list_xml As String

        ''' <summary>
        ''' The account-definitions response starts with [return] and account_list_xml at their type
        ''' defaults.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The account list arrives as a single String in account_list_xml rather than as typed
        ''' objects, so callers parse it themselves.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal account_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.account_list_xml = account_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChargeDefinitions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetChargeDefinitionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        ''' <summary>
        ''' The charge-definitions request, like the account one, has access_key as its only member,
        ''' which defaults to 0 here.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The key is stored as given; this class does not check it against anything.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer)
            MyBase.New
            Me.access_key = access_key
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChargeDefinitionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetChargeDefinitionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public service_list_xml As String

        ''' <summary>
        ''' GetChargeDefinitionsResponse returns its list in a member named service_list_xml, not
        ''' one named after charges, so code reading this response has to use that field name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the status and the service list text in Order 0 and Order 1 respectively, without
        ''' any conversion.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal service_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.service_list_xml = service_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetActiveCurrencies", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetActiveCurrenciesRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        ''' <summary>
        ''' The active-currencies request has only access_key, which is 0 on an empty instance.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' A one-argument shortcut that sets the single body member of the GetActiveCurrencies
        ''' wrapper.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer)
            MyBase.New
            Me.access_key = access_key
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetActiveCurrenciesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetActiveCurrenciesResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public currency_list_xml As String

        ''' <summary>
        ''' The empty currency response leaves currency_list_xml at Nothing until it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The currency list is kept as raw text; this class does not validate or split it.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal currency_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.currency_list_xml = currency_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="QueryLog", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class QueryLogRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public start_date As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public end_date As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public log_entry_type As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public trans_type As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public flags As Integer

        ''' <summary>
        ''' QueryLog has the most members of any request here: six, from access_key at Order 0 to
        ''' flags at Order 5. On an empty instance the three Integer members are 0 and the three
        ''' String members are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' start_date and end_date are plain Strings, so no date type or format is enforced here
        ''' and whatever text is passed is sent as it is. They are adjacent String parameters, so
        ''' swapping them compiles without complaint, as does swapping log_entry_type with flags.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal start_date As String, ByVal end_date As String, ByVal log_entry_type As Integer, ByVal trans_type As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.start_date = start_date
            Me.end_date = end_date
            Me.log_entry_type = log_entry_type
            Me.trans_type = trans_type
            ' flags is the last member here (Order 5), whereas in GetAccountingTransactionsRequest
            ' it sits at Order 2, so argument positions cannot be copied between these two
            ' constructors.
            Me.flags = flags
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="QueryLogResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class QueryLogResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_list_xml As String

        ''' <summary>
        ''' The empty log-query response holds [return] and trans_list_xml at their defaults.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The log entries come back as one String in trans_list_xml, stored as received.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.trans_list_xml = trans_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetClientRates", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetClientRatesRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public client_uuid As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public org_port As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public dest_port As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public method As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public include_standard As Integer

        ''' <summary>
        ''' GetClientRatesRequest has six members, with client_uuid at Order 1 ahead of the two
        ''' ports; an empty instance sends 0 for access_key and include_standard.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' org_port and dest_port are adjacent String parameters, so reversing them compiles and
        ''' sends the rates query for the opposite direction. include_standard is an Integer rather
        ''' than a Boolean, so any whole number passes through unchanged.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal client_uuid As String, ByVal org_port As String, ByVal dest_port As String, ByVal method As String, ByVal include_standard As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.client_uuid = client_uuid
            Me.org_port = org_port
            Me.dest_port = dest_port
            Me.method = method
            Me.include_standard = include_standard
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetClientRatesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetClientRatesResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public rate_list_xml As String

        ''' <summary>
        ''' The empty client-rates response leaves rate_list_xml at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the rate list text as given; its field name matches GetStandardRatesResponse, so
        ''' the same reading code can serve both responses.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal rate_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.rate_list_xml = rate_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStandardRates", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetStandardRatesRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public org_port As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public dest_port As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public method As String

        ''' <summary>
        ''' GetStandardRatesRequest drops client_uuid and include_standard, so its members shift:
        ''' org_port is at Order 1 here, compared with Order 2 in GetClientRatesRequest.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The argument order is access_key, org_port, dest_port, method. Reusing a
        ''' GetClientRatesRequest argument list here would not compile, because the counts differ
        ''' (four parameters against six).
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal org_port As String, ByVal dest_port As String, ByVal method As String)
            MyBase.New
            Me.access_key = access_key
            Me.org_port = org_port
            Me.dest_port = dest_port
            Me.method = method
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStandardRatesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetStandardRatesResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public rate_list_xml As String

        ''' <summary>
        ''' This response has the same two members as GetClientRatesResponse; only its wrapper name
        ''' differs.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the status value and the rate list text without checking either.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal rate_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.rate_list_xml = rate_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetClientChargeDefinitions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetClientChargeDefinitionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public client_uuid As String

        ''' <summary>
        ''' The client charge-definitions request has access_key at Order 0 and client_uuid at Order
        ''' 1; an empty instance sends 0 and Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' client_uuid is stored as an opaque String; no format is checked here.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal client_uuid As String)
            MyBase.New
            Me.access_key = access_key
            Me.client_uuid = client_uuid
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetClientChargeDefinitionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetClientChargeDefinitionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public charge_list_xml As String

        ''' <summary>
        ''' The empty form leaves charge_list_xml at Nothing until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Unlike GetChargeDefinitionsResponse, this response names its list field charge_list_xml.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal charge_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.charge_list_xml = charge_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetRate", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetRateRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public rate_xml As String

        ''' <summary>
        ''' SetRate sends flags at Order 1 before rate_xml at Order 2; an empty instance sends 0 for
        ''' access_key and flags.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Here flags comes before the XML argument, whereas the Submit requests below take the XML
        ''' first and flags last. Positional calls written for one shape fail to compile against the
        ''' other because of the Integer and String mismatch, but only under Option Strict On in the
        ''' calling file.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal rate_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.rate_xml = rate_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetRateResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetRateResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public error_desc As String

        ''' <summary>
        ''' The SetRate response returns its text in error_desc rather than a list field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the status and the error description as given; an empty or Nothing description is
        ''' kept unchanged.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetEntity", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetEntityRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public entity_xml As String

        ''' <summary>
        ''' SetEntityRequest has the same member layout as SetRateRequest, with entity_xml in place
        ''' of rate_xml at Order 2.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The entity XML is taken as text and not parsed here, so a malformed document is still
        ''' sent.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal entity_xml As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.entity_xml = entity_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetEntityResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SetEntityResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public error_desc As String

        ''' <summary>
        ''' The empty SetEntity response mirrors SetRateResponse, with [return] and error_desc.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies both arguments into the members at Order 0 and Order 1.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            Me.error_desc = error_desc
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntities", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntitiesRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_with As String

        ''' <summary>
        ''' GetEntitiesRequest sends flags at Order 1 and start_with at Order 2; an empty instance
        ''' sends 0, 0 and Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' start_with is stored as given, so an empty string and Nothing remain distinct values on
        ''' this object.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal start_with As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.start_with = start_with
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntitiesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntitiesResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public entity_list_xml As String

        ''' <summary>
        ''' The entity-list response starts with entity_list_xml at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Keeps the entity list as a single String, exactly as passed in.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal entity_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.entity_list_xml = entity_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntityContacts", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntityContactsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public flags As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public entity_uuid As String

        ''' <summary>
        ''' GetEntityContactsRequest has the same layout as GetEntitiesRequest, but Order 2 holds
        ''' entity_uuid instead of start_with.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The uuid is stored as text with no format check.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal flags As Integer, ByVal entity_uuid As String)
            MyBase.New
            Me.access_key = access_key
            Me.flags = flags
            Me.entity_uuid = entity_uuid
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEntityContactsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEntityContactsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public contact_list_xml As String

        ''' <summary>
        ''' The empty contacts response has contact_list_xml at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the contact list text and status value without conversion.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal contact_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.contact_list_xml = contact_list_xml
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitSalesOrder", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitSalesOrderRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public sales_order_xml As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer

        ''' <summary>
        ''' SubmitSalesOrderRequest puts the XML at Order 1 and flags last at Order 2, the reverse
        ''' of SetRateRequest.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The positional order is access_key, sales_order_xml, flags, matching the member Order,
        ''' so the element sequence inside the SubmitSalesOrder wrapper follows the argument list.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal sales_order_xml As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.sales_order_xml = sales_order_xml
            Me.flags = flags
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitSalesOrderResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitSalesOrderResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public sales_order_number As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public result_string As String

        ''' <summary>
        ''' This response has three members: [return], sales_order_number and result_string, all at
        ''' their defaults on an empty instance.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The order number comes back as a String, not an Integer, so it is kept exactly as
        ''' received, including any leading zeros.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal sales_order_number As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.sales_order_number = sales_order_number
            Me.result_string = result_string
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitCargoRelease", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitCargoReleaseRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public cargo_release_xml As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer

        ''' <summary>
        ''' SubmitCargoReleaseRequest follows the same access_key, XML, flags layout as
        ''' SubmitSalesOrderRequest.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the three arguments in Order 0 to 2; the release XML is not checked here.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal cargo_release_xml As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.cargo_release_xml = cargo_release_xml
            Me.flags = flags
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitCargoReleaseResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitCargoReleaseResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public cargo_release_number As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public result_string As String

        ''' <summary>
        ''' The cargo-release response carries the new number and a result string after [return], in
        ''' that order.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' sales_order_number and result_string are adjacent String parameters in the sales order
        ''' response, and so are cargo_release_number and result_string here. Swapping them compiles
        ''' but stores each value in the other's field.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal cargo_release_number As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.cargo_release_number = cargo_release_number
            Me.result_string = result_string
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitShipment", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitShipmentRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public shipment_xml As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public flags As Integer

        ''' <summary>
        ''' SubmitShipmentRequest uses the same three-member layout as the other Submit requests,
        ''' with shipment_xml at Order 1.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the key, the shipment text and flags as given; an empty instance would instead
        ''' send 0, Nothing and 0.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer, ByVal shipment_xml As String, ByVal flags As Integer)
            MyBase.New
            Me.access_key = access_key
            Me.shipment_xml = shipment_xml
            Me.flags = flags
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SubmitShipmentResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class SubmitShipmentResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public shipment_number As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public result_string As String

        ''' <summary>
        ''' The shipment response mirrors the other Submit responses: [return], shipment_number,
        ''' result_string.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the three values into Order 0, 1 and 2 without interpreting result_string.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal shipment_number As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            Me.shipment_number = shipment_number
            Me.result_string = result_string
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEventDefinitions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEventDefinitionsRequest

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer

        ''' <summary>
        ''' GetEventDefinitionsRequest has only access_key, which is 0 when the instance is created
        ''' empty.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Sets the single body member of the GetEventDefinitions wrapper from the argument.
        ''' </summary>
        Public Sub New(ByVal access_key As Integer)
            MyBase.New
            Me.access_key = access_key
        End Sub
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetEventDefinitionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetEventDefinitionsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public event_definition_list_xml As String

        ''' <summary>
        ''' The empty event-definitions response leaves event_definition_list_xml at Nothing until
        ''' it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the status value and the event definition list text unchanged; like every other
        ''' response here, parsing the XML is left to the caller.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal event_definition_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            Me.event_definition_list_xml = event_definition_list_xml
        End Sub
    End Class
End Namespace
