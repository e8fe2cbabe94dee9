' Defines the SOAP contact types and the request and response messages that a client exchanges
' with the service in the urn:CSSoapService namespace. The two contact classes are written with
' SOAP-encoded XML serialization and raise PropertyChanged from every setter, so any bound
' listener sees each assignment. Each message class is a wrapped contract: WCF writes a wrapper
' element named after the operation and then the public fields as child elements in their Order
' sequence, and fills a response object the same way from the reply. Several requests take an
' Integer access_key of the same name and type that StartSessionResponse returns. Most responses
' put a [return] value of type api_session_error first and follow it with String results.
Option Strict On
Option Explicit On


Namespace MagayaWS
    
    ''' <summary>
    ''' Serializable lets the runtime serialize the private fields. DebuggerStepThrough makes the
    ''' debugger step over these accessors. SoapType sets the XML type namespace used when the
    ''' object is written with SOAP encoding, so changing it changes the type identity the XML
    ''' carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:CSSoapService")>  _
    Public Class contact_info
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for id. Each property of this class reads and writes its own private field
        ''' with no validation, so any value is accepted, including Nothing for the String members.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Holds Nothing until name is assigned; the getter does no lazy initialization, so callers
        ''' must handle a Nothing result.
        ''' </summary>
        Private nameField As String
        
        Private emailField As String
        
        Private web_siteField As String
        
        ''' <summary>
        ''' The address strings are stored exactly as given; nothing here parses them or checks
        ''' their format.
        ''' </summary>
        Private wan_ipField As String
        
        Private lan_ipField As String
        
        ''' <summary>
        ''' A Short holds -32768 through 32767. Under Option Strict an Integer must be converted
        ''' explicitly before assignment, for example CShort(8080).
        ''' </summary>
        Private portField As Short
        
        ''' <summary>
        ''' A Byte holds 0 through 255; CByte(300) would throw an OverflowException before the
        ''' setter is even reached.
        ''' </summary>
        Private connect_typeField As Byte
        
        Private net_versionField As Byte
        
        ''' <summary>
        ''' Stored as a plain Integer; no range or set of values is enforced on assignment.
        ''' </summary>
        Private availabilityField As Integer
        
        Private versionField As Integer
        
        ''' <summary>
        ''' loc_lic and rem_lic are Shorts with the same range limits as port.
        ''' </summary>
        Private loc_licField As Short
        
        Private rem_licField As Short
        
        ''' <summary>
        ''' services is a full Integer, so it can hold values up to 2147483647 with no conversion
        ''' needed from other Integer values.
        ''' </summary>
        Private servicesField As Integer
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                ' The getter returns the field directly and raises nothing, so reading a property
                ' never triggers change notification.
                Return Me.idField
            End Get
            Set
                ' The field is written before the event is raised, so a handler that reads id
                ' inside PropertyChanged already sees the new value.
                Me.idField = value
                ' The string must match the property name exactly; a listener filtering on "id"
                ' would miss updates if the property were renamed without this literal. The event
                ' fires even when the value is unchanged, so setting id to 5 twice raises it
                ' twice.
                Me.RaisePropertyChanged("id")
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' A Nothing assignment is stored and still raises PropertyChanged for "name".
                Me.nameField = value
                Me.RaisePropertyChanged("name")
            End Set
        End Property
        
        '''<remarks/>
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End Set
        End Property
        
        '''<remarks/>
        Public Property web_site() As String
            Get
                Return Me.web_siteField
            End Get
            Set
                Me.web_siteField = value
                ' Like the other setters, this raises PropertyChanged synchronously, so the
                ' handlers finish before the setter returns.
                Me.RaisePropertyChanged("web_site")
            End Set
        End Property
        
        '''<remarks/>
        Public Property wan_ip() As String
            Get
                Return Me.wan_ipField
            End Get
            Set
                Me.wan_ipField = value
                Me.RaisePropertyChanged("wan_ip")
            End Set
        End Property
        
        '''<remarks/>
        Public Property lan_ip() As String
            Get
                Return Me.lan_ipField
            End Get
            Set
                Me.lan_ipField = value
                Me.RaisePropertyChanged("lan_ip")
            End Set
        End Property
        
        '''<remarks/>
        Public Property port() As Short
            Get
                Return Me.portField
            End Get
            Set
                ' Assigning port = CShort(8080) stores 8080 and then raises PropertyChanged with
                ' "port".
                Me.portField = value
                Me.RaisePropertyChanged("port")
            End Set
        End Property
        
        '''<remarks/>
        Public Property connect_type() As Byte
            Get
                Return Me.connect_typeField
            End Get
            Set
                ' Only values already converted to Byte can reach this line, because Option Strict
                ' rejects an implicit Integer-to-Byte narrowing.
                Me.connect_typeField = value
                Me.RaisePropertyChanged("connect_type")
            End Set
        End Property
        
        '''<remarks/>
        Public Property net_version() As Byte
            Get
                Return Me.net_versionField
            End Get
            Set
                Me.net_versionField = value
                Me.RaisePropertyChanged("net_version")
            End Set
        End Property
        
        '''<remarks/>
        Public Property availability() As Integer
            Get
                Return Me.availabilityField
            End Get
            Set
                ' No check is made here, so negative values are stored and announced like any
                ' other.
                Me.availabilityField = value
                Me.RaisePropertyChanged("availability")
            End Set
        End Property
        
        '''<remarks/>
        Public Property version() As Integer
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
                Me.RaisePropertyChanged("version")
            End Set
        End Property
        
        '''<remarks/>
        Public Property loc_lic() As Short
            Get
                Return Me.loc_licField
            End Get
            Set
                ' The notification name is the property name loc_lic, not the field name
                ' loc_licField.
                Me.loc_licField = value
                Me.RaisePropertyChanged("loc_lic")
            End Set
        End Property
        
        '''<remarks/>
        Public Property rem_lic() As Short
            Get
                Return Me.rem_licField
            End Get
            Set
                Me.rem_licField = value
                Me.RaisePropertyChanged("rem_lic")
            End Set
        End Property
        
        '''<remarks/>
        Public Property services() As Integer
            Get
                Return Me.servicesField
            End Get
            Set
                Me.servicesField = value
                Me.RaisePropertyChanged("services")
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so setters
            ' work on objects that nobody observes. The method is Protected so that a derived
            ' class can raise the event for properties it adds.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:CSSoapService")>  _
    Public Class contact_info2
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' contact_info2 carries the same fourteen fields as contact_info plus lan_port and
        ''' wms_lic. The two classes share no base type, so converting one into the other means
        ''' copying each property.
        ''' </summary>
        Private idField As Integer
        
        Private nameField As String
        
        Private emailField As String
        
        Private web_siteField As String
        
        Private wan_ipField As String
        
        Private lan_ipField As String
        
        ''' <summary>
        ''' Same Short range as contact_info.port, -32768 through 32767.
        ''' </summary>
        Private portField As Short
        
        Private connect_typeField As Byte
        
        Private net_versionField As Byte
        
        Private availabilityField As Integer
        
        Private versionField As Integer
        
        Private loc_licField As Short
        
        Private rem_licField As Short
        
        Private servicesField As Integer
        
        ''' <summary>
        ''' A second Short port value; it has the same range limits as portField and is set
        ''' independently of it.
        ''' </summary>
        Private lan_portField As Short
        
        ''' <summary>
        ''' Another Short value; only contact_info2 carries it.
        ''' </summary>
        Private wms_licField As Short
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' As in contact_info, the value is stored first and the event follows, so handlers
                ' observe the new state.
                Me.idField = value
                ' The literal must stay in step with the property name for listeners that filter
                ' by name.
                Me.RaisePropertyChanged("id")
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("name")
            End Set
        End Property
        
        '''<remarks/>
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End Set
        End Property
        
        '''<remarks/>
        Public Property web_site() As String
            Get
                Return Me.web_siteField
            End Get
            Set
                Me.web_siteField = value
                Me.RaisePropertyChanged("web_site")
            End Set
        End Property
        
        '''<remarks/>
        Public Property wan_ip() As String
            Get
                Return Me.wan_ipField
            End Get
            Set
                Me.wan_ipField = value
                Me.RaisePropertyChanged("wan_ip")
            End Set
        End Property
        
        '''<remarks/>
        Public Property lan_ip() As String
            Get
                Return Me.lan_ipField
            End Get
            Set
                Me.lan_ipField = value
                Me.RaisePropertyChanged("lan_ip")
            End Set
        End Property
        
        '''<remarks/>
        Public Property port() As Short
            Get
                Return Me.portField
            End Get
            Set
                ' Takes a value that is already a Short; Integer sources need CShort under Option
                ' Strict.
                Me.portField = value
                Me.RaisePropertyChanged("port")
            End Set
        End Property
        
        '''<remarks/>
        Public Property connect_type() As Byte
            Get
                Return Me.connect_typeField
            End Get
            Set
                Me.connect_typeField = value
                Me.RaisePropertyChanged("connect_type")
            End Set
        End Property
        
        '''<remarks/>
        Public Property net_version() As Byte
            Get
                Return Me.net_versionField
            End Get
            Set
                Me.net_versionField = value
                Me.RaisePropertyChanged("net_version")
            End Set
        End Property
        
        '''<remarks/>
        Public Property availability() As Integer
            Get
                Return Me.availabilityField
            End Get
            Set
                Me.availabilityField = value
                Me.RaisePropertyChanged("availability")
            End Set
        End Property
        
        '''<remarks/>
        Public Property version() As Integer
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
                Me.RaisePropertyChanged("version")
            End Set
        End Property
        
        '''<remarks/>
        Public Property loc_lic() As Short
            Get
                Return Me.loc_licField
            End Get
            Set
                Me.loc_licField = value
                Me.RaisePropertyChanged("loc_lic")
            End Set
        End Property
        
        '''<remarks/>
        Public Property rem_lic() As Short
            Get
                Return Me.rem_licField
            End Get
            Set
                Me.rem_licField = value
                Me.RaisePropertyChanged("rem_lic")
            End Set
        End Property
        
        '''<remarks/>
        Public Property services() As Integer
            Get
                Return Me.servicesField
            End Get
            Set
                Me.servicesField = value
                Me.RaisePropertyChanged("services")
            End Set
        End Property
        
        '''<remarks/>
        Public Property lan_port() As Short
            Get
                Return Me.lan_portField
            End Get
            Set
                ' Setting lan_port leaves port untouched; each of the two members raises only its
                ' own notification name.
                Me.lan_portField = value
                ' Raises "lan_port", which a listener will only receive if it handles this class's
                ' event, not contact_info's.
                Me.RaisePropertyChanged("lan_port")
            End Set
        End Property
        
        '''<remarks/>
        Public Property wms_lic() As Short
            Get
                Return Me.wms_licField
            End Get
            Set
                ' wms_lic is announced under its own name, like every other setter here.
                Me.wms_licField = value
                Me.RaisePropertyChanged("wms_lic")
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as contact_info: RaiseEvent does nothing without handlers, and the
            ' handlers run on the caller's thread.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AnswerInvitation", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class AnswerInvitationRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public bAccepted As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public uuid As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public employee As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public body As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public company As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public country As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public city As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=7)>  _
        Public pInfo As contact_info
        
        '''<remarks/>
        Public Sub New()
            ' WCF needs this parameterless constructor so it can create the object and then fill
            ' fields. Until assignment, bAccepted is 0 and the String fields and pInfo are
            ' Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal bAccepted As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String, ByVal pInfo As contact_info)
            ' Wire order comes from each field's Order attribute, not from this argument order;
            ' here the two happen to match, bAccepted at 0 through pInfo at 7.
            MyBase.New
            ' Me. is required because each parameter shadows the field of the same name; without
            ' it the assignment would write the parameter back to itself.
            Me.bAccepted = bAccepted
            ' The string values are stored as given; nothing here trims them or checks whether
            ' they are empty.
            Me.uuid = uuid
            Me.employee = employee
            Me.body = body
            Me.company = company
            Me.country = country
            Me.city = city
            ' contact_info is a class, so this stores a reference. Changes made to that object
            ' before the message is sent still appear in the request.
            Me.pInfo = pInfo
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AnswerInvitationResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class AnswerInvitationResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public pInfo As contact_info
        
        '''<remarks/>
        Public Sub New()
            ' Used when WCF reads the AnswerInvitation reply; it then assigns [return] and pInfo
            ' from the body elements at Order 0 and 1.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As Integer, ByVal pInfo As contact_info)
            ' [return] is bracketed because Return is a Visual Basic keyword; the element name on
            ' the wire is still "return".
            MyBase.New
            Me.[return] = [return]
            ' The response carries a contact_info of its own, separate from the object that was
            ' sent in the request.
            Me.pInfo = pInfo
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AnswerInvitation2", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class AnswerInvitation2Request
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public bAccepted As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public uuid As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public employee As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public body As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public company As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public country As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=6)>  _
        Public city As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=7)>  _
        Public pInfo As contact_info2
        
        '''<remarks/>
        Public Sub New()
            ' Mirrors AnswerInvitationRequest except that pInfo is typed contact_info2 and the
            ' wrapper element is AnswerInvitation2.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal bAccepted As Integer, ByVal uuid As String, ByVal employee As String, ByVal body As String, ByVal company As String, ByVal country As String, ByVal city As String, ByVal pInfo As contact_info2)
            ' Argument order matches the body Order 0 through 7, the same as in
            ' AnswerInvitationRequest.
            MyBase.New
            Me.bAccepted = bAccepted
            Me.uuid = uuid
            Me.employee = employee
            Me.body = body
            Me.company = company
            Me.country = country
            Me.city = city
            ' The extra lan_port and wms_lic values travel only because pInfo here is a
            ' contact_info2.
            Me.pInfo = pInfo
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AnswerInvitation2Response", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class AnswerInvitation2Response
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public pInfo As contact_info2
        
        '''<remarks/>
        Public Sub New()
            ' Filled by WCF from the AnswerInvitation2Response wrapper element.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As Integer, ByVal pInfo As contact_info2)
            MyBase.New
            ' [return] is an Integer here, not api_session_error as in most other responses.
            Me.[return] = [return]
            Me.pInfo = pInfo
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="StartSession", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class StartSessionRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public user As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public pass As String
        
        '''<remarks/>
        Public Sub New()
            ' Both user and pass start as Nothing until they are assigned.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal user As String, ByVal pass As String)
            ' user is sent at Order 0 and pass at Order 1, in that sequence inside the
            ' StartSession wrapper.
            MyBase.New
            Me.user = user
            ' The value is placed in the message body as given; nothing in this class transforms
            ' it.
            Me.pass = pass
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="StartSessionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class StartSessionResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public access_key As Integer
        
        '''<remarks/>
        Public Sub New()
            ' After deserialization, access_key holds the Integer that later requests send back in
            ' their own access_key field.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal access_key As Integer)
            ' The [return] value sits at Order 0, ahead of access_key at Order 1.
            MyBase.New
            Me.[return] = [return]
            ' This is the only response here that returns an access_key; GetTransaction,
            ' SetTransaction, GetTransRangeByDate and GetItemFromVIN all send one at Order 0.
            Me.access_key = access_key
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransaction", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTransactionRequest
        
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
        
        '''<remarks/>
        Public Sub New()
            ' Until assigned, access_key and flags are 0, and type and number are Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal number As String)
            ' access_key goes first at Order 0, followed by type, flags and number.
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            ' flags is sent as a raw Integer; no bit meanings are defined in this class.
            Me.flags = flags
            Me.number = number
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransactionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTransactionResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' trans_xml arrives as one String; any XML it contains must be parsed separately by
            ' the caller.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_xml As String)
            MyBase.New
            ' [return] and trans_xml are independent fields, so a caller should read [return]
            ' before relying on trans_xml.
            Me.[return] = [return]
            Me.trans_xml = trans_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransaction", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetTransactionRequest
        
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
        Public trans_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Shares the shape of GetTransactionRequest except that the fourth member is trans_xml
            ' instead of number.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal flags As Integer, ByVal trans_xml As String)
            ' Body order is access_key, type, flags, then trans_xml, matching Order 0 through 3.
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.flags = flags
            ' trans_xml is written as a string element, so any markup inside it is escaped as text
            ' rather than nested as child elements.
            Me.trans_xml = trans_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetTransactionResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class SetTransactionResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public error_desc As String
        
        '''<remarks/>
        Public Sub New()
            ' Reply for SetTransaction: a [return] value and an error_desc string.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal error_desc As String)
            MyBase.New
            Me.[return] = [return]
            ' error_desc is a plain String taken from the Order 1 element of the reply.
            Me.error_desc = error_desc
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransRangeByDate", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTransRangeByDateRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public type As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public start_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public end_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public flags As Integer
        
        '''<remarks/>
        Public Sub New()
            ' Until assigned, the two date fields are Nothing; nothing in this class validates
            ' their format.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal access_key As Integer, ByVal type As String, ByVal start_date As String, ByVal end_date As String, ByVal flags As Integer)
            ' Argument order access_key, type, start_date, end_date, flags matches the Order
            ' values 0 through 4.
            MyBase.New
            Me.access_key = access_key
            Me.type = type
            Me.start_date = start_date
            ' The dates are Strings, so no DateTime formatting is applied here; the caller decides
            ' the text that is sent.
            Me.end_date = end_date
            Me.flags = flags
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTransRangeByDateResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTransRangeByDateResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trans_list_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Result of GetTransRangeByDate: a [return] value and a list returned as a single
            ' String.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal trans_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' trans_list_xml is a single String that holds the whole result.
            Me.trans_list_xml = trans_list_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetWorkingPorts", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetWorkingPortsRequest
        
        '''<remarks/>
        Public Sub New()
            ' This request has no body members, so only the empty GetWorkingPorts wrapper element
            ' is sent; unlike GetTransaction, it takes no access_key.
            MyBase.New
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetWorkingPortsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetWorkingPortsResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public ports_list_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Filled from the GetWorkingPortsResponse wrapper: [return] at Order 0 and
            ' ports_list_xml at Order 1.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal ports_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' The ports list comes back as one String for the caller to parse.
            Me.ports_list_xml = ports_list_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTripSchedule", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTripScheduleRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public arr_start_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public arr_end_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public dep_start_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public dep_end_date As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public org_port As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=5)>  _
        Public dest_port As String
        
        '''<remarks/>
        Public Sub New()
            ' Six String members and no access_key; each one is Nothing until it is assigned.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal arr_start_date As String, ByVal arr_end_date As String, ByVal dep_start_date As String, ByVal dep_end_date As String, ByVal org_port As String, ByVal dest_port As String)
            ' Order runs arrival start and end, then departure start and end, then origin and
            ' destination port, at Order 0 through 5, the same as the argument order.
            MyBase.New
            Me.arr_start_date = arr_start_date
            Me.arr_end_date = arr_end_date
            Me.dep_start_date = dep_start_date
            Me.dep_end_date = dep_end_date
            Me.org_port = org_port
            ' Every value is stored unchanged; empty or Nothing strings are passed through as they
            ' are.
            Me.dest_port = dest_port
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTripScheduleResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetTripScheduleResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trip_list_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Response for GetTripSchedule with the trip list as a String at Order 1.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal trip_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' trip_list_xml carries the whole list; this class does no parsing.
            Me.trip_list_xml = trip_list_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BookingRequest", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class BookingRequestRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public booking_xml As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public trip_uuid As String
        
        '''<remarks/>
        Public Sub New()
            ' The wrapper element is BookingRequest; the class name adds Request to it, like the
            ' other request classes.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal booking_xml As String, ByVal trip_uuid As String)
            ' booking_xml goes at Order 0 and trip_uuid at Order 1; there is no access_key in this
            ' message.
            MyBase.New
            ' Sent as a string element, so any XML inside is escaped as text.
            Me.booking_xml = booking_xml
            Me.trip_uuid = trip_uuid
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BookingRequestResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class BookingRequestResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public booking_number As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public result_string As String
        
        '''<remarks/>
        Public Sub New()
            ' Filled with three members: [return], booking_number and result_string, at Order 0
            ' through 2.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal booking_number As String, ByVal result_string As String)
            MyBase.New
            Me.[return] = [return]
            ' booking_number is a String, so its value is kept exactly as the reply supplies it.
            Me.booking_number = booking_number
            Me.result_string = result_string
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="StartTracking2", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class StartTracking2Request
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public login As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public password As String
        
        '''<remarks/>
        Public Sub New()
            ' Like StartSessionRequest this carries two strings, here named login and password, in
            ' the StartTracking2 wrapper.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal login As String, ByVal password As String)
            ' login is sent at Order 0 and password at Order 1.
            MyBase.New
            Me.login = login
            Me.password = password
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="StartTracking2Response", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class StartTracking2Response
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public services As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2)>  _
        Public company_info As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=3)>  _
        Public user_info As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=4)>  _
        Public cookie As Integer
        
        '''<remarks/>
        Public Sub New()
            ' All five members start at defaults: 0 for the three Integers and Nothing for the two
            ' Strings.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As Integer, ByVal services As Integer, ByVal company_info As String, ByVal user_info As String, ByVal cookie As Integer)
            ' Unlike StartSessionResponse, [return] is an Integer and the Integer key is named
            ' cookie instead of access_key.
            MyBase.New
            Me.[return] = [return]
            Me.services = services
            ' company_info and user_info are opaque Strings that this class does not interpret.
            Me.company_info = company_info
            Me.user_info = user_info
            Me.cookie = cookie
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPackageTypes", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetPackageTypesRequest
        
        '''<remarks/>
        Public Sub New()
            ' No body members, so only the empty GetPackageTypes wrapper element is sent.
            MyBase.New
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPackageTypesResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetPackageTypesResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public pack_list_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Result of GetPackageTypes: [return] at Order 0 and the package list as a String at
            ' Order 1.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal pack_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' pack_list_xml holds the whole list as one String.
            Me.pack_list_xml = pack_list_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomFieldDefinitions", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetCustomFieldDefinitionsRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public type As String
        
        '''<remarks/>
        Public Sub New()
            ' The only member is type, and there is no access_key, which differs from
            ' GetTransactionRequest.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal type As String)
            ' type is stored unchanged and sent at Order 0.
            MyBase.New
            Me.type = type
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomFieldDefinitionsResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetCustomFieldDefinitionsResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public field_list_xml As String
        
        '''<remarks/>
        Public Sub New()
            ' Filled from the GetCustomFieldDefinitionsResponse wrapper element.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As api_session_error, ByVal field_list_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' field_list_xml is kept as received; nothing here parses the definitions.
            Me.field_list_xml = field_list_xml
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetItemFromVIN", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Public Class GetItemFromVINRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public access_key As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public vin As String
        
        '''<remarks/>
        Public Sub New()
            ' access_key starts at 0 and vin at Nothing until they are assigned.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal access_key As Integer, ByVal vin As String)
            ' access_key is sent at Order 0, ahead of vin at Order 1.
            MyBase.New
            Me.access_key = access_key
            ' vin is passed through as given; no length or character check is made here.
            Me.vin = vin
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetItemFromVINResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
    Partial Public Class GetItemFromVINResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=0)>  _
        Public [return] As api_session_error

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1)>  _
        Public item_xml As String

        ''' <summary>
        ''' The class is declared Partial, so another declaration of GetItemFromVINResponse can add
        ''' members without editing this one. WCF uses this constructor before assigning [return]
        ''' and item_xml from the reply.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Builds a response directly from a [return] value and an item string, with the arguments
        ''' in Order 0 and 1 sequence.
        ''' </summary>
        Public Sub New(ByVal [return] As api_session_error, ByVal item_xml As String)
            MyBase.New
            Me.[return] = [return]
            ' item_xml holds the item as a single String; callers parse it themselves.
            Me.item_xml = item_xml
        End Sub
    End Class
    
End Namespace
