' Message contract for the reply to a StartTracking SOAP call: WCF reads a StartTrackingResponse
' wrapper in namespace urn:CSSoapService and maps its unqualified children, in order, to return,
' services, company_info and cookie. The brackets around return let a VB keyword serve as the
' field name, so it matches the element name.
Option Strict On
Option Explicit On

Namespace MagayaWS
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="StartTrackingResponse", WrapperNamespace:="urn:CSSoapService", IsWrapped:=true)>  _
Public Class StartTrackingResponse
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=0)>  _
    Public [return] As Integer
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=1)>  _
    Public services As Integer
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=2)>  _
    Public company_info As String
    
    '''<remarks/>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="", Order:=3)>  _
    Public cookie As Integer
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
    End Sub
    
    '''<remarks/>
    Public Sub New(ByVal [return] As Integer, ByVal services As Integer, ByVal company_info As String, ByVal cookie As Integer)
        MyBase.New
        ' With the parameterless constructor the three Integer members stay zero and company_info
        ' stays Nothing until deserialization fills them.
        Me.[return] = [return]
        Me.services = services
        Me.company_info = company_info
        Me.cookie = cookie
    End Sub
End Class
End Namespace
