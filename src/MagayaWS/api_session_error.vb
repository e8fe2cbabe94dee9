Namespace MagayaWS

    ''' <summary>
    ''' Result code of every session call of the logistics SOAP service. no_error is the only
    ''' success; access_denied answers a wrong user or password and an unknown access key.
    ''' </summary>
    <System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:CSSoapService")>  _
    Public Enum api_session_error
        no_error
        access_denied
    End Enum
End Namespace
