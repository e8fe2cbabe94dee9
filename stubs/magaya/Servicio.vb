' Stand-in for the logistics system's SOAP service (the MagayaWS client's CSSoapServiceSoap
' contract): hosts StartSession, EndSession, QueryLog, GetTransaction, GetTransactionStatus and
' GetChargeDefinitions on the given address, serving the data folder it is given.
' Use: MagayaStub.exe address folder user password
Imports System.Globalization
Imports System.IO

<ServiceContract(Name:="CSSoapServiceSoap", [Namespace]:="urn:CSSoapService"),
 XmlSerializerFormat(Style:=OperationFormatStyle.Rpc, SupportFaults:=True, Use:=OperationFormatUse.Encoded)>
Public Interface IServicioMagaya
    <OperationContract(Action:="urn:CSSoapService#StartSession", ReplyAction:="*")>
    Function StartSession(request As StartSessionRequest) As StartSessionResponse
    <OperationContract(Action:="urn:CSSoapService#EndSession", ReplyAction:="*")>
    Function EndSession(access_key As Integer) As api_session_error
    <OperationContract(Action:="urn:CSSoapService#QueryLog", ReplyAction:="*")>
    Function QueryLog(request As QueryLogRequest) As QueryLogResponse
    <OperationContract(Action:="urn:CSSoapService#GetTransaction", ReplyAction:="*")>
    Function GetTransaction(request As GetTransactionRequest) As GetTransactionResponse
    <OperationContract(Action:="urn:CSSoapService#GetTransactionStatus", ReplyAction:="*")>
    Function GetTransactionStatus(request As GetTransactionStatusRequest) As GetTransactionStatusResponse
    <OperationContract(Action:="urn:CSSoapService#GetChargeDefinitions", ReplyAction:="*")>
    Function GetChargeDefinitions(request As GetChargeDefinitionsRequest) As GetChargeDefinitionsResponse
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class Servicio
    Implements IServicioMagaya

    Private ReadOnly carpeta As String
    Private ReadOnly usuario As String
    Private ReadOnly clave As String
    Private ReadOnly sesiones As New HashSet(Of Integer)
    Private ReadOnly azar As New Random()

    Public Sub New(carpeta As String, usuario As String, clave As String)
        Me.carpeta = carpeta
        Me.usuario = usuario
        Me.clave = clave
    End Sub

    Public Shared Sub Main(args As String())
        Dim host As New ServiceHost(New Servicio(args(1), args(2), args(3)), New Uri(args(0)))
        host.AddServiceEndpoint(GetType(IServicioMagaya), New BasicHttpBinding(), "")
        host.Open()
        Console.WriteLine("Servicio en " & args(0) & " con los datos de " & args(1))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function StartSession(request As StartSessionRequest) As StartSessionResponse Implements IServicioMagaya.StartSession
        If request.user <> usuario OrElse request.pass <> clave Then Return New StartSessionResponse(api_session_error.access_denied, 0)
        Dim clave_acceso As Integer = azar.Next(1, Integer.MaxValue)
        sesiones.Add(clave_acceso)
        Return New StartSessionResponse(api_session_error.no_error, clave_acceso)
    End Function

    Public Function EndSession(access_key As Integer) As api_session_error Implements IServicioMagaya.EndSession
        Return If(sesiones.Remove(access_key), api_session_error.no_error, api_session_error.access_denied)
    End Function

    ''' <summary>
    ''' Entries of log.xml with the entry and transaction type asked, inside the date window (an
    ''' empty bound is open), as GUIDItem elements.
    ''' </summary>
    Public Function QueryLog(request As QueryLogRequest) As QueryLogResponse Implements IServicioMagaya.QueryLog
        If Not sesiones.Contains(request.access_key) Then Return New QueryLogResponse(api_session_error.access_denied, Nothing)
        Dim log As New XmlDocument()
        log.Load(Path.Combine(carpeta, "log.xml"))
        Dim lista As New XmlDocument()
        lista.AppendChild(lista.CreateElement("GUIDItems"))
        For Each entrada As XmlElement In log.DocumentElement.ChildNodes.OfType(Of XmlElement)()
            Dim fecha As String = entrada.GetAttribute("LogDate")
            If entrada.GetAttribute("EntryType") = request.log_entry_type.ToString() AndAlso entrada.GetAttribute("TransType") = request.trans_type AndAlso
               (String.IsNullOrEmpty(request.start_date) OrElse Fecha(fecha) >= Fecha(request.start_date)) AndAlso
               (String.IsNullOrEmpty(request.end_date) OrElse Fecha(fecha) <= Fecha(request.end_date)) Then
                Dim item As XmlElement = lista.CreateElement("GUIDItem")
                For Each campo As String In {"GUID", "Type", "LogDate"}
                    item.AppendChild(lista.CreateElement(campo)).InnerText = entrada.GetAttribute(campo)
                Next
                lista.DocumentElement.AppendChild(item)
            End If
        Next
        Return New QueryLogResponse(api_session_error.no_error, lista.OuterXml)
    End Function

    Private Shared Function Fecha(texto As String) As Date
        Return Date.Parse(texto, CultureInfo.InvariantCulture)
    End Function

    Public Function GetTransaction(request As GetTransactionRequest) As GetTransactionResponse Implements IServicioMagaya.GetTransaction
        Dim archivo As String = Path.Combine(carpeta, request.number & ".xml")
        If Not sesiones.Contains(request.access_key) OrElse Not File.Exists(archivo) Then Return New GetTransactionResponse(api_session_error.access_denied, Nothing)
        Return New GetTransactionResponse(api_session_error.no_error, File.ReadAllText(archivo))
    End Function

    ''' <summary>
    ''' The Status (or BookingStatus) of the transaction file's root element.
    ''' </summary>
    Public Function GetTransactionStatus(request As GetTransactionStatusRequest) As GetTransactionStatusResponse Implements IServicioMagaya.GetTransactionStatus
        Dim archivo As String = Path.Combine(carpeta, request.number & ".xml")
        If Not sesiones.Contains(request.access_key) OrElse Not File.Exists(archivo) Then Return New GetTransactionStatusResponse(api_session_error.access_denied, Nothing)
        Dim doc As New XmlDocument()
        doc.Load(archivo)
        Dim estado As XmlNode = doc.DocumentElement.SelectSingleNode("Status|BookingStatus")
        Return New GetTransactionStatusResponse(api_session_error.no_error, If(estado Is Nothing, Nothing, estado.InnerText))
    End Function

    Public Function GetChargeDefinitions(request As GetChargeDefinitionsRequest) As GetChargeDefinitionsResponse Implements IServicioMagaya.GetChargeDefinitions
        If Not sesiones.Contains(request.access_key) Then Return New GetChargeDefinitionsResponse(api_session_error.access_denied, Nothing)
        Return New GetChargeDefinitionsResponse(api_session_error.no_error, File.ReadAllText(Path.Combine(carpeta, "ChargeDefinitions.xml")))
    End Function
End Class
