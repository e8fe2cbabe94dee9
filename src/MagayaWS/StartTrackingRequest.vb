' Message contract for a StartTracking SOAP call: WCF wraps login and password, in that order, in
' a StartTracking element of namespace urn:CSSoapService, with both child elements unqualified.
Option Strict On
Option Explicit On

Namespace MagayaWS
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="StartTracking", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
Public Class StartTrackingRequest
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)>  _
    Public login As String
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)>  _
    Public password As String
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
    End Sub
    
    '''<remarks/>
    Public Sub New(ByVal login As String, ByVal password As String)
        MyBase.New
        ' The two-argument constructor fills both body members, while the parameterless one leaves
        ' them Nothing.
        Me.login = login
        Me.password = password
    End Sub
End Class
End Namespace
