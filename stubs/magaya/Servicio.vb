' Stand-in for the logistics system's SOAP service (the operations of the MagayaWS client's
' CSSoapServiceSoap contract that the program calls): StartSession, EndSession, QueryLog,
' GetTransaction, GetTransactionStatus and GetChargeDefinitions, answered over HTTP in the wire form
' the client exchanges, from the data folder it is given.
' Use: MagayaStub.exe address folder user password
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Xml

Public Module Servicio

    Private carpeta As String
    Private usuario As String
    Private clave As String
    Private ReadOnly sesiones As New HashSet(Of Integer)
    Private ReadOnly azar As New Random()

    Public Sub Main(args As String())
        carpeta = args(1)
        usuario = args(2)
        clave = args(3)
        Dim escucha As New HttpListener()
        escucha.Prefixes.Add(args(0).TrimEnd("/"c) & "/")
        escucha.Start()
        Console.WriteLine("Servicio en " & args(0) & " con los datos de " & carpeta)
        Do
            Dim contexto As HttpListenerContext = escucha.GetContext()
            Try
                Responder(contexto)
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
                ' Any exception, including one for an operation the stub does not handle, ends the
                ' call with a bare HTTP 500 and an empty body, whereas a SOAP 1.1 service reports
                ' a failed call as a Fault element inside the envelope, so a client of this stub
                ' gets no fault message to read.
                contexto.Response.StatusCode = 500
            End Try
            contexto.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' Reads the operation element of the SOAP body and writes its response element, the
    ''' api_session_error first and then the output part, each unqualified.
    ''' </summary>
    Private Sub Responder(contexto As HttpListenerContext)
        Dim pedido As New XmlDocument()
        pedido.Load(contexto.Request.InputStream)
        Dim operacion As XmlElement = pedido.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")(0).FirstChild
        Dim valor As Func(Of String, String) = Function(nombre) If(operacion(nombre) Is Nothing, Nothing, operacion(nombre).InnerText)
        Dim clave_acceso As Integer = If(valor("access_key") Is Nothing, 0, Integer.Parse(valor("access_key")))
        Dim salida As String = Nothing
        Dim dato As String = Nothing
        Dim resultado As String = "access_denied"

        Select Case operacion.LocalName
            Case "StartSession"
                salida = "access_key"
                If valor("user") = usuario AndAlso valor("pass") = clave Then
                    clave_acceso = azar.Next(1, Integer.MaxValue)
                    sesiones.Add(clave_acceso)
                    dato = clave_acceso.ToString()
                    resultado = "no_error"
                Else
                    dato = "0"
                End If
            Case "EndSession"
                If sesiones.Remove(clave_acceso) Then resultado = "no_error"
            Case "QueryLog"
                salida = "trans_list_xml"
                If sesiones.Contains(clave_acceso) Then
                    dato = QueryLog(valor("start_date"), valor("end_date"), valor("log_entry_type"), valor("trans_type"))
                    resultado = "no_error"
                End If
            Case "GetTransaction", "GetTransactionStatus"
                salida = If(operacion.LocalName = "GetTransaction", "trans_xml", "trans_status")
                Dim archivo As String = Path.Combine(carpeta, valor("number") & ".xml")
                If sesiones.Contains(clave_acceso) AndAlso File.Exists(archivo) Then
                    dato = File.ReadAllText(archivo)
                    If salida = "trans_status" Then dato = Estado(dato)
                    resultado = "no_error"
                End If
            Case "GetChargeDefinitions"
                salida = "service_list_xml"
                If sesiones.Contains(clave_acceso) Then
                    dato = File.ReadAllText(Path.Combine(carpeta, "ChargeDefinitions.xml"))
                    resultado = "no_error"
                End If
            Case Else
                Throw New NotSupportedException(operacion.LocalName)
        End Select

        Dim respuesta As New XmlDocument()
        Dim sobre As XmlElement = respuesta.AppendChild(respuesta.CreateElement("s", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/"))
        Dim cuerpo As XmlElement = sobre.AppendChild(respuesta.CreateElement("s", "Body", sobre.NamespaceURI)).AppendChild(respuesta.CreateElement(operacion.LocalName & "Response", "urn:CSSoapService"))
        cuerpo.AppendChild(respuesta.CreateElement("return", "")).InnerText = resultado
        If salida IsNot Nothing AndAlso dato IsNot Nothing Then cuerpo.AppendChild(respuesta.CreateElement(salida, "")).InnerText = dato
        Dim bytes As Byte() = New Text.UTF8Encoding(False).GetBytes(respuesta.OuterXml)
        contexto.Response.KeepAlive = False
        contexto.Response.ContentType = "text/xml; charset=utf-8"
        contexto.Response.ContentLength64 = bytes.Length
        contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

    ''' <summary>
    ''' Entries of log.xml with the entry and transaction type asked, inside the date window (an
    ''' empty bound is open), as GUIDItem elements.
    ''' </summary>
    Private Function QueryLog(desde As String, hasta As String, tipo_entrada As String, tipo_transaccion As String) As String
        Dim log As New XmlDocument()
        log.Load(Path.Combine(carpeta, "log.xml"))
        Dim lista As New XmlDocument()
        lista.AppendChild(lista.CreateElement("GUIDItems"))
        For Each entrada As XmlElement In log.DocumentElement.GetElementsByTagName("Entry")
            Dim fecha As String = entrada.GetAttribute("LogDate")
            If entrada.GetAttribute("EntryType") = tipo_entrada AndAlso entrada.GetAttribute("TransType") = tipo_transaccion AndAlso
               (String.IsNullOrEmpty(desde) OrElse LeerFecha(fecha) >= LeerFecha(desde)) AndAlso
               (String.IsNullOrEmpty(hasta) OrElse LeerFecha(fecha) <= LeerFecha(hasta)) Then
                Dim item As XmlElement = lista.CreateElement("GUIDItem")
                For Each campo As String In {"GUID", "Type", "LogDate"}
                    item.AppendChild(lista.CreateElement(campo)).InnerText = entrada.GetAttribute(campo)
                Next
                lista.DocumentElement.AppendChild(item)
            End If
        Next
        Return lista.OuterXml
    End Function

    Private Function LeerFecha(texto As String) As Date
        Return Date.Parse(texto, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The Status (or BookingStatus) of the transaction's root element.
    ''' </summary>
    Private Function Estado(transaccion As String) As String
        Dim doc As New XmlDocument()
        doc.LoadXml(transaccion)
        Dim nodo As XmlNode = doc.DocumentElement.SelectSingleNode("Status|BookingStatus")
        Return If(nodo Is Nothing, Nothing, nodo.InnerText)
    End Function
End Module
