' Wraps a SOAP service's session and transaction calls and maps the XML each call returns into
' Transaccion, Tramite, Reserva and Cotizacion objects. StartSession yields the integer access key
' that every other method here must be given, and EndSession releases it. QueryLog lists changed
' transactions as Transaccion items, whose GUID and type then drive GetShipment, GetBookingProcess
' or GetQuotationProcess. GetShipment calls SetQuotationData, which chains GetBooking and then
' GetQuotation, and GetBookingProcess also calls GetQuotation. Most failures are logged through
' Utils.SysLog and swallowed, so callers get Nothing, an empty list or a partly filled object
' instead of an exception.
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Globalization
Imports ApiTramitesWelnofen.MagayaWS


''' <summary>
''' Has no fields: each method builds its own SOAP client, request and response objects and Utils,
''' so calls share nothing beyond the access key passed in.
''' </summary>
Public Class Transactions

    ''' <summary>
    ''' Consumo del request StartSession
    ''' </summary>
    ''' <param name="parametros"></param>
    ''' <returns></returns>
    Public Function StartSession(ByVal parametros As Parametros) As Integer

        ' Tries up to three logins with the configured credentials and returns the session key
        ' from the first success. A return of 0 means no session was opened, whether the service
        ' answered with an error code each time or every call threw.
        Dim obj As New CSSoapServiceSoapClient
        Dim request As New StartSessionRequest
        Dim response As New StartSessionResponse
        Dim error_obj As api_session_error = Nothing
        Dim utils As New Utils()
        Dim intentos As Integer = 0
        Dim n_intentos As Integer = 3

        ' request only holds the credentials; the values are read back from it and passed to
        ' StartSession as separate arguments.
        request.user = parametros.userMagaya
        request.pass = parametros.passMagaya

        ' A service error code and an exception each use up one attempt, and there is no wait
        ' between attempts. Trace: if the first two calls throw and the third returns no_error,
        ' the log shows "(Intento 1/3)" and "(Intento 2/3)" and the third key is returned.
        While intentos < n_intentos

            Try
                ' The key comes back through the response.access_key argument filled by the call;
                ' the return value carries only the error code.
                error_obj = obj.StartSession(request.user, request.pass, response.access_key)

                If error_obj = api_session_error.no_error Then
                    utils.SysLog("StartSesion AccessKey: " & response.access_key, 1)
                    Return response.access_key
                Else
                    utils.SysLog("Error al iniciar sesion WS Magaya: " & error_obj.ToString(), 2)
                End If

            Catch ex As Exception
                utils.SysLog("(Intento " & intentos + 1 & "/" & n_intentos & ") ERROR: " & ex.Message, 2)
            Finally
                ' Incrementing in Finally advances the counter on both the error-code path and the
                ' exception path; without it a service that kept failing would loop forever.
                intentos = intentos + 1
            End Try

        End While

        ' Reached only after all three attempts fail, so callers must check for 0 before using the
        ' key.
        Return 0

    End Function


    ''' <summary>
    ''' Consumo del resquest QueryLog
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="start_date"></param>
    ''' <param name="end_date"></param>
    ''' <param name="log_entry_type"></param>
    ''' <param name="trans_type"></param>
    ''' <param name="flags"></param>
    ''' <returns></returns>
    Public Function QueryLog(ByVal access_key As Integer, ByVal start_date As String, ByVal end_date As String,
                                 ByVal log_entry_type As Integer, ByVal trans_type As String, ByVal flags As Integer) As List(Of Transaccion)

        ' Asks the service for the log of transactions between two dates and turns each GUIDItem
        ' element of the returned XML into a Transaccion with its GUID, type and log date. The
        ' result is never Nothing: on a service error it is empty, and on an exception it holds
        ' whatever was collected before the throw.
        Dim obj As New CSSoapServiceSoapClient
        Dim request As New QueryLogRequest
        Dim response As New QueryLogResponse
        Dim error_obj As api_session_error = Nothing
        Dim xmlDoc As New XmlDocument
        Dim lstUIDs As XmlNodeList
        Dim lista_transacciones As New List(Of Transaccion)
        Dim utils As New Utils


        ' start_date and end_date go to the service as given, so their text format is up to the
        ' caller and is not checked here.
        request.access_key = access_key
        request.start_date = start_date
        request.end_date = end_date
        request.log_entry_type = log_entry_type
        request.trans_type = trans_type
        request.flags = flags

        Try
            error_obj = obj.QueryLog(request.access_key, request.start_date, request.end_date,
                                     request.log_entry_type, request.trans_type, request.flags,
                                     response.trans_list_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_list_xml)
                ' GetElementsByTagName searches the whole document at any depth, so every GUIDItem
                ' is picked up however it is nested.
                lstUIDs = xmlDoc.GetElementsByTagName("GUIDItem")
                utils.SysLog("UIDs obtenidos para procesar:", 1)

                For Each uid In lstUIDs

                    Dim transaccion As New Transaccion
                    transaccion.Guid = utils.getValueNode(uid, True, "GUID")
                    ' Type is kept as TipoEmbarque because GetShipment, GetQuotationProcess and
                    ' GetBookingProcess later use it as the element name to search for in the
                    ' fetched XML.
                    transaccion.TipoEmbarque = utils.getValueNode(uid, True, "Type")
                    transaccion.Fecha = utils.convertToDateTime(utils.getValueNode(uid, True, "LogDate"))

                    utils.SysLog("UID: " & transaccion.Guid & " Fecha: " & transaccion.Fecha, 1)
                    ' Entries go through utils.agregarTransaccion rather than List.Add, so any
                    ' rule about which entries enter the list is decided there.
                    utils.agregarTransaccion(lista_transacciones, transaccion)

                Next

            Else
                utils.SysLog("Error al consumir servicio: " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
        End Try

        Return lista_transacciones

    End Function


    ''' <summary>
    ''' Consume el servicio GetTransaction para obtener una Reserva
    ''' en Magaya
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="flags"></param>
    ''' <param name="number"></param>
    ''' <param name="tipoReserva"></param>
    ''' <returns></returns>
    Public Function GetBooking(ByVal access_key As Integer, ByVal flags As Integer, ByVal number As String, ByVal tipoReserva As String) As Reserva

        ' Fetches one booking by GUID and keeps only its number, transport mode, spotting date
        ' and, when it was created from a quotation, that quotation's GUID and number;
        ' SetQuotationData uses this to reach the quotation. tipoReserva is the XML element name
        ' read. An exception returns Nothing, while a service error or a document without that
        ' element returns a Reserva with nothing filled in.
        Dim reserva As New Reserva
        Dim utils As New Utils

        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionRequest
        Dim response As New GetTransactionResponse
        Dim error_obj As New api_session_error

        Dim xmlDoc As New XmlDocument

        request.access_key = access_key
        ' BK selects bookings for GetTransaction; GetQuotation sends QT and GetShipment SH to the
        ' same call.
        request.type = "BK"
        request.flags = flags
        request.number = number

        ' Declared outside the loop; it holds the SpottingDate read for the current element and is
        ' copied into the booking only for sea and air modes.
        Dim fecha_colocacion As Date

        Try

            error_obj = obj.GetTransaction(request.access_key, request.type, request.flags, request.number, response.trans_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_xml)
                Dim lstTagName As XmlNodeList = xmlDoc.GetElementsByTagName(tipoReserva)

                'Obtiene la cabecera
                For Each node In lstTagName

                    ' Every matching element overwrites the same Reserva, so with several elements
                    ' the last one's values win; Guid is the requested number, not read from the
                    ' XML.
                    reserva.Guid = number
                    reserva.Tipo = tipoReserva

                    reserva.Numero = utils.getValueNode(node, True, "Number")
                    reserva.tipo_transporte = Utils.traducir_metodo_transportacion(utils.getValueNode(node, True, "ModeOfTransportation", "Method"))
                    fecha_colocacion = utils.convertToDateTime(utils.getValueNode(node, True, "SpottingDate"))


                    ' Only the translated values MARITIMO and AEREA take the spotting date; for
                    ' any other mode fecha_colocacionreal_reserva is never assigned here.
                    If reserva.tipo_transporte = "MARITIMO" Or reserva.tipo_transporte = "AEREA" Then
                        reserva.fecha_colocacionreal_reserva = fecha_colocacion
                    End If

                    ' The False form of getValueNode is used wherever a node is tested for
                    ' presence or enumerated rather than read as text; here it only decides
                    ' whether the booking names a source document.
                    Dim objCreatedFrom = utils.getValueNode(node, False, "CreatedFrom")

                    'Traerme la cotizacion
                    If Not objCreatedFrom Is Nothing Then

                        Dim quotation As New Cotizacion
                        ' Without CreatedFrom, reserva.Cotizacion is left untouched, and
                        ' SetQuotationData checks it for Nothing before following it.
                        quotation.Guid = utils.getValueNode(node, True, "CreatedFrom", "GUID")
                        quotation.Numero = utils.getValueNode(node, True, "CreatedFrom", "Number")

                        reserva.Cotizacion = quotation

                    End If

                Next

            Else
                utils.SysLog("Error al consumir servicio: UID Reserva: " & request.number & " - " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            ' An exception returns Nothing, while a service error falls through and returns the
            ' unfilled Reserva below.
            Return Nothing
        End Try

        Return reserva

    End Function


    ''' <summary>
    ''' Consume el servicio GetTransaction para obtener una Cotización
    ''' en Magaya
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="flags"></param>
    ''' <param name="number"></param>
    ''' <returns></returns>
    Public Function GetQuotation(ByVal access_key As Integer, ByVal flags As Integer, ByVal number As String) As Cotizacion

        ' Fetches a quotation by GUID with type QT and fills the fields the shipment and booking
        ' flows inherit: number, salesperson, creator, incoterm, free days, seller and guarantee
        ' waiver. Returns Nothing on an exception; on a service error or when no Quotation element
        ' exists it returns a Cotizacion whose Numero was never assigned, which SetQuotationData
        ' takes as the sign that no quotation exists.
        Dim cotizacion As New Cotizacion
        Dim utils As New Utils

        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionRequest
        Dim response As New GetTransactionResponse
        Dim error_obj As New api_session_error

        Dim xmlDoc As New XmlDocument

        request.access_key = access_key
        request.type = "QT"
        request.flags = flags
        request.number = number

        Try

            error_obj = obj.GetTransaction(request.access_key, request.type, request.flags, request.number, response.trans_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_xml)
                Dim lstTagName As XmlNodeList = xmlDoc.GetElementsByTagName("Quotation")

                'Obtiene la cabecera
                For Each node In lstTagName
                    ' Guid is copied from the request rather than read from the XML, and each
                    ' Quotation element overwrites the rest, so the last one wins.
                    cotizacion.Guid = number
                    cotizacion.Numero = utils.getValueNode(node, True, "Number")
                    cotizacion.NombreAsesorCom = utils.getValueNode(node, True, "Salesperson", "Name")
                    cotizacion.NombreUsuCotiza = utils.getValueNode(node, True, "CreatedByName")
                    cotizacion.Incoterm = utils.getValueNode(node, True, "Incoterm", "Code")
                    ' dias_libres and exoneracion_garantia come from named custom fields through
                    ' getValueCustomField, not from fixed elements read with getValueNode.
                    cotizacion.DiaLibre = utils.getValueCustomField(node, "dias_libres")
                    cotizacion.Vendedor = utils.getValueNode(node, True, "SalespersonName")
                    Dim exoneracion As String = utils.getValueCustomField(node, "exoneracion_garantia")

                    ' Only the text true gives S; a missing field or any other value gives N.
                    If exoneracion = "true" Then
                        cotizacion.ExoneracionGarantia = "S"
                    Else
                        cotizacion.ExoneracionGarantia = "N"
                    End If

                Next

            Else
                utils.SysLog("Error al consumir servicio. UID Cotizacion: " & request.number & " - " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            Return Nothing
        End Try

        Return cotizacion

    End Function


    ''' <summary>
    ''' Para un embarque proporcionado, llama al WS y setea la reserva con la que
    ''' está relacionado. Si tiene reserva tambien llena la cotización
    ''' </summary>
    ''' <param name="tramite"></param>
    ''' <param name="access_key"></param>
    ''' <param name="shipNode"></param>
    Public Sub SetQuotationData(ByRef tramite As Tramite, ByVal access_key As Integer, ByVal shipNode As Object)

        ' Follows the shipment's CreatedFrom link to its booking with GetBooking, then the
        ' booking's own CreatedFrom link to its quotation with GetQuotation, and stores the result
        ' on tramite. Both fetches use a fixed flag of 1 whatever flags the shipment was read
        ' with. Only tramite.Reserva, its Cotizacion and tramite.ExisteCotizacion are changed; an
        ' exception is logged and leaves whatever was assigned before it.
        Dim utils As New Utils
        Dim reserva As New Reserva
        Dim flag As Integer = 1

        Try

            Dim objCreatedFrom = utils.getValueNode(shipNode, False, "CreatedFrom")

            'Traerme la cotizacion
            If Not objCreatedFrom Is Nothing Then

                ' The GUID and Type go into a fresh Reserva only to be passed on; GetBooking's
                ' result replaces that object, and Type becomes the element name GetBooking
                ' searches for.
                reserva.Guid = utils.getValueNode(shipNode, True, "CreatedFrom", "GUID")
                reserva.Tipo = utils.getValueNode(shipNode, True, "CreatedFrom", "Type")

                reserva = GetBooking(access_key, flag, reserva.Guid, reserva.Tipo)

                If Not reserva.Cotizacion Is Nothing Then

                    If Not reserva.Cotizacion.Guid Is Nothing Then

                        ' The stub that holds only GUID and number is replaced by the fuller
                        ' object from GetQuotation, and whether Numero is set on it decides if a
                        ' real quotation exists.
                        reserva.Cotizacion = GetQuotation(access_key, flag, reserva.Cotizacion.Guid)

                        ' ExisteCotizacion is set only on these two paths; when the shipment has
                        ' no CreatedFrom or the booking has no quotation GUID it keeps its
                        ' previous value.
                        If (Not reserva.Cotizacion Is Nothing) AndAlso (Not reserva.Cotizacion.Numero Is Nothing) Then

                            tramite.Reserva = reserva
                            tramite.ExisteCotizacion = True

                        Else

                            tramite.ExisteCotizacion = False

                        End If

                    End If
                End If

            End If

            ' Runs on every path that reaches it, so tramite.Reserva is set even when there is no
            ' quotation; a shipment without CreatedFrom gets the empty Reserva created at the
            ' start.
            tramite.Reserva = reserva

            ' Replaces a missing quotation with an empty Cotizacion so later code can read
            ' tramite.Reserva.Cotizacion's fields without a Nothing check.
            If reserva.Cotizacion Is Nothing Then
                tramite.Reserva.Cotizacion = New Cotizacion
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
        End Try

    End Sub


    ''' <summary>
    ''' Consume el request GetTransationStatus
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="type"></param>
    ''' <param name="number"></param>
    ''' <returns></returns>
    Public Function GetStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As String

        ' Reads the status text of one transaction of the given type and number. It returns
        ' Nothing both on a service error and on an exception, so a Nothing result can't tell the
        ' two apart; only the log line shows which happened.
        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionStatusRequest
        Dim response As New GetTransactionStatusResponse
        Dim error_obj As api_session_error = Nothing
        Dim status As String = Nothing
        Dim utils As New Utils

        request.access_key = access_key
        request.type = type
        request.number = number

        Try

            error_obj = obj.GetTransactionStatus(request.access_key, request.type, request.number, response.trans_status)

            If error_obj = api_session_error.no_error Then
                status = response.trans_status
            Else
                utils.SysLog("Error al consumir servicio: " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            Return Nothing
        End Try

        Return status

    End Function


    ''' <summary>
    ''' Consume el servicio GetTransaction para obtener un Embarque de Venta
    ''' en Magaya
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="flags"></param>
    ''' <param name="ship"></param>
    ''' <param name="tipoTransaccion"></param>
    ''' <returns></returns>
    Public Function GetShipment(ByVal access_key As Integer, ByVal flags As Integer, ByVal ship As Transaccion, ByVal tipoTransaccion As String) As List(Of Tramite)

        ' Fetches one shipment document and turns the qualifying elements named by
        ' ship.TipoEmbarque into Tramite objects. Master and Straight elements supply cost data
        ' shared with later entries; House elements, and elements whose number carries BL or AWB
        ' at the checked position, become entries. Each entry also gets its client data, linked
        ' booking and quotation through SetQuotationData, charges, events and an item summary.
        ' Returns an empty list on a service error and Nothing if anything throws, discarding
        ' entries already built.
        Dim lista_tramites As New List(Of Tramite)
        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionRequest
        Dim response As New GetTransactionResponse
        Dim error_obj As api_session_error = Nothing
        Dim xmlDoc As New XmlDocument
        Dim lstTagName As XmlNodeList
        Dim utils As New Utils
        ' costoEmbarque, lista_costos and modificaPadre are set from a Master or Straight element
        ' and carried into every later Tramite of the same document, so element order matters: a
        ' House read before any Master gets 0, the empty cost list and False.
        Dim costoEmbarque As Decimal = 0
        Dim lista_costos As New List(Of Cargo)
        ' lista_costos_hijos is handed to getExpenseParent and is not read again in this method.
        Dim lista_costos_hijos As New List(Of Cargo)
        Dim modificaPadre As Boolean = False

        request.access_key = access_key
        request.type = "SH"
        request.flags = flags
        request.number = ship.Guid

        Try

            error_obj = obj.GetTransaction(request.access_key, request.type, request.flags, request.number, response.trans_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_xml)
                lstTagName = xmlDoc.GetElementsByTagName(ship.TipoEmbarque)

                'Recorre los embarques obtenidos
                For Each node In lstTagName

                    'obtiene 'MASTER', 'STRAIGHT' O 'HOUSE'
                    Dim modelEmbarque As String = utils.getValueNode(node, True, "LayoutType")
                    ' A Master or Straight element does not become a Tramite on that ground alone;
                    ' it refreshes the shared cost data, replacing whatever an earlier Master in
                    ' the loop left.
                    If modelEmbarque = "Master" Or modelEmbarque = "Straight" Then

                        costoEmbarque = utils.getExpenseParent(node, lista_costos_hijos)
                        modificaPadre = True
                        ' The same list object is assigned to every Tramite created after this
                        ' element, so they share one cost list rather than each holding a copy.
                        lista_costos = Tramite.obtener_costos_de_embarque(node, request.access_key)

                    End If

                    'parchar que si la transacción se llama ImportD-000001-BL-1 o ExportL-000001-AWB-1 pase sin bronca
                    Dim NumEmbarque As String = utils.getValueNode(node, True, "Number")
                    ' Mid is 1-based: a number such as 12345BL-9 has BL at positions 6 and 7 and
                    ' is accepted whatever its LayoutType, and one with AWB at positions 6 to 8
                    ' passes the same way. A number shorter than six characters gives an empty Mid
                    ' and depends on LayoutType alone.
                    If modelEmbarque = "House" Or Mid(NumEmbarque, 6, 2) = "BL" Or Mid(NumEmbarque, 6, 3) = "AWB" Then

                        ' node is typed Object by the loop, so getAttribute and
                        ' GetElementsByTagName on it are late-bound calls resolved at run time.
                        utils.SysLog("Obteniendo info de UID: " & node.getAttribute("GUID"), 1)

                        Dim objTramite As New Tramite

                        objTramite.Gasto = costoEmbarque
                        objTramite.ListaCostos = lista_costos
                        objTramite.ModificaPadre = modificaPadre
                        objTramite.NumeroBlguiaMaster = utils.getValueNode(node, True, "MasterWayBillNumber")

                        objTramite.Guid = node.getAttribute("GUID")
                        objTramite.GuidPadre = utils.getValueNode(node, True, "MasterGUID")
                        objTramite.NumEmbarque = NumEmbarque
                        objTramite.NumEmbarquePadre = utils.getValueNode(node, True, "MasterNumber")


                        objTramite.NombreUsuario = utils.getValueNode(node, True, "CreatedByName")

                        objTramite.RucConsigFinal = utils.getValueNode(node, True, "Consignee", "EntityID")
                        objTramite.NombreConsigFinal = utils.getValueNode(node, True, "Consignee", "Name")
                        objTramite.RucConsigIntermedio = utils.getValueNode(node, True, "IntermediateConsignee", "EntityID")
                        objTramite.NombreConsigIntermedio = utils.getValueNode(node, True, "IntermediateConsignee", "Name")

                        Dim guidEntidad As String = Nothing
                        ' When the intermediate consignee has an EntityID it takes the client
                        ' role, both for the entity GUID used to load the client and for
                        ' RucCliente and NombreCliente; otherwise the final consignee is used.
                        If Not objTramite.RucConsigIntermedio Is Nothing Then
                            guidEntidad = Utils.obtener_guid_subentidad(node.GetElementsByTagName("IntermediateConsignee"))

                            'llenar datos del cliente en la entidad trámite
                            objTramite.RucCliente = objTramite.RucConsigIntermedio
                            objTramite.NombreCliente = objTramite.NombreConsigIntermedio
                        Else
                            guidEntidad = Utils.obtener_guid_subentidad(node.GetElementsByTagName("Consignee"))

                            'llenar datos del cliente en la entidad trámite
                            objTramite.RucCliente = objTramite.RucConsigFinal
                            objTramite.NombreCliente = objTramite.NombreConsigFinal
                        End If

                        'obtener clientes (subcuentas de auxiliares relacionadas)
                        Dim cliente = New Cliente(guidEntidad)
                        ' Of the loaded client only documentacion_completa is kept on the Tramite.
                        cliente.cargar_cliente_ws(request.access_key)
                        objTramite.doc_completa = cliente.documentacion_completa

                        objTramite.RucAgenteCarga = utils.getValueNode(node, True, "IssuedBy", "EntityID")
                        objTramite.NombreAgenteCarga = utils.getValueNode(node, True, "IssuedBy", "Name")
                        objTramite.RucAgenteDestino = utils.getValueNode(node, True, "DestinationAgent", "EntityID")
                        objTramite.NombreAgenteDestino = utils.getValueNode(node, True, "DestinationAgent", "Name")

                        objTramite.NombreProveedor = utils.getValueNode(node, True, "Shipper", "Name")

                        objTramite.Detalle = objTramite.NumEmbarque

                        objTramite.Pedido = utils.getValueCustomField(node, "pedido")
                        objTramite.Producto = utils.getValueCustomField(node, "producto")
                        objTramite.Mrn = utils.getValueCustomField(node, "mrncarga")

                        objTramite.TipoTransaccion = tipoTransaccion

                        objTramite.CustomerService = utils.getValueCustomField(node, "customer_service")
                        objTramite.Agilidad = utils.getValueCustomField(node, "agilidad")
                        objTramite.Comunicacion = utils.getValueCustomField(node, "comunicacion")
                        objTramite.Resolucion = utils.getValueCustomField(node, "resolucion")

                        'fechas
                        objTramite.FechaEmbarque = utils.convertToDateTime(utils.getValueNode(node, True, "ActualDepartureDate"))
                        objTramite.FechaLlegada = utils.convertToDateTime(utils.getValueNode(node, True, "ActualArrivalDate"))
                        objTramite.FechaEstimadaEmbarque = utils.convertToDateTime(utils.getValueNode(node, True, "EstimatedDepartureDate"))
                        objTramite.FechaEstimadaLlegada = utils.convertToDateTime(utils.getValueNode(node, True, "EstimatedArrivalDate"))

                        Dim tipoCarga As String = utils.getValueNode(node, True, "ModeOfTransportCode")
                        ' Any other value, including a missing one, gives CS.
                        If tipoCarga = "11" Then

                            'Carga consolidada
                            objTramite.TipoCarga = "CC"

                        Else

                            'Carga suelta
                            objTramite.TipoCarga = "CS"

                        End If

                        objTramite.Expedidor = utils.getValueNode(node, True, "ShipperName")
                        ' Code is passed in the seventh argument position, the same position used
                        ' below for the Unit of weights and volumes, rather than as a child name
                        ' as in the Incoterm lookups.
                        objTramite.PuertoEmbarque = utils.getValueNode(node, True, "OriginPort", , , , "Code")
                        objTramite.PuertoDestino = utils.getValueNode(node, True, "DestinationPort", , , , "Code")

                        ' ViaEmbarque and NumeroGuia follow the element name taken from the log,
                        ' not the LayoutType; for any other type both stay unassigned.
                        If ship.TipoEmbarque = "OceanShipment" Then
                            objTramite.ViaEmbarque = "M"
                            objTramite.NumeroGuia = utils.getValueNode(node, True, "OceanShipmentInfo", "BillOfLadingNumber")

                        ElseIf ship.TipoEmbarque = "AirShipment" Then
                            objTramite.ViaEmbarque = "A"
                            objTramite.NumeroGuia = utils.getValueNode(node, True, "AirShipmentInfo", "AirWayBillNumber")

                        ElseIf ship.TipoEmbarque = "GroundShipment" Then
                            objTramite.ViaEmbarque = "T"
                            objTramite.NumeroGuia = utils.getValueNode(node, True, "GroundShipmentInfo", "BillOfLadingNumber")

                        End If

                        ' Called after all consignee and port fields and before Fecha and Estado
                        ' are set; SetQuotationData changes only the Reserva and ExisteCotizacion
                        ' members.
                        SetQuotationData(objTramite, request.access_key, node)

                        ' Fecha is the log date carried from QueryLog, not a date read from the
                        ' shipment XML.
                        objTramite.Fecha = ship.Fecha
                        objTramite.Estado = utils.getValueNode(node, True, "Status")

                        ' obtener datos de la entidad trámite
                        Dim forma_pago As String = utils.getValueCustomField(node, "forma_pago")

                        ' Values other than Prepaid and Collect leave FormaPago unassigned rather
                        ' than defaulting.
                        If forma_pago = "Prepaid" Then
                            objTramite.FormaPago = "01"
                        ElseIf forma_pago = "Collect" Then
                            objTramite.FormaPago = "02"
                        End If

                        Dim es_directo As String = utils.getValueCustomField(node, "es_directo")
                        If es_directo = "true" Then
                            objTramite.Directo = "01"
                        Else
                            objTramite.Directo = "02"
                        End If

                        objTramite.CategoriaValraria = utils.getValueCustomField(node, "categoratesalia")
                        ' NombreUsuario must already be set here because it is passed on to the
                        ' charge list.
                        objTramite.ListaCargos = Tramite.obtener_cargos_de_embarque(node, objTramite.NombreUsuario, request.access_key)

                        'Obtener si el trámite esta listo para ser facturado
                        Dim ObjEventos = utils.getValueNode(node, False, "Events")
                        ' Starts at 0 and becomes 1 as soon as any event is named exactly Listo
                        ' para Facturar; later events never reset it.
                        objTramite.ListoFacturar = 0
                        If Not ObjEventos Is Nothing Then

                            Dim ListaEventos As New List(Of Evento)

                            ' Each item enumerated from the Events node becomes one Evento, and
                            ' every event is stamped with the shipment creator's name rather than
                            ' a per-event user.
                            For Each itemEvento In ObjEventos

                                Dim evento As New Evento
                                evento.Nombre = utils.getValueNode(itemEvento, True, "EventDefinition", "Name")
                                evento.Detalle = utils.getValueNode(itemEvento, True, "Details")
                                evento.Fecha = utils.convertToDateTime(utils.getValueNode(itemEvento, True, "Date"))
                                evento.Usuario = objTramite.NombreUsuario

                                If evento.Nombre = "Listo para Facturar" Then
                                    objTramite.ListoFacturar = 1
                                End If

                                'obtener si el evento se incluye al tracking
                                Dim incluir_tracking As String = utils.getValueNode(itemEvento, True, "IncludeInTracking")
                                If incluir_tracking = "true" Then
                                    evento.IncluirSeguimiento = "S"
                                Else
                                    evento.IncluirSeguimiento = "N"
                                End If

                                ListaEventos.Add(evento)

                            Next

                            ' ListaEventos is assigned only when an Events node exists; otherwise
                            ' the property is left as the Tramite created it.
                            objTramite.ListaEventos = ListaEventos
                        End If

                        'Llenar la Mercancia
                        Dim ObjItems = utils.getValueNode(node, False, "Items")
                        Dim ListaItems As New List(Of ResumenItems)

                        If Not ObjItems Is Nothing Then

                            'crear el listado de elementos
                            For Each item In ObjItems

                                ' Items with the same PackageName are merged by adding their
                                ' Pieces, keeping first-seen order. Example: (Box, 3), (Pallet,
                                ' 2), (Box, 4) gives Box 7 and Pallet 2, and the summary below
                                ' becomes 7 x Box; 2 x Pallet.
                                Dim embalaje As String = utils.getValueNode(item, True, "PackageName")
                                Dim Piezas As Integer = utils.getValueNode(item, True, "Pieces")

                                ' Items without a package name are skipped entirely, so their
                                ' pieces never reach the summary.
                                If Not embalaje Is Nothing Then

                                    Dim EncontroEmbalaje As Boolean = False

                                    For Each itemLista In ListaItems

                                        If embalaje = itemLista.Descripcion Then
                                            itemLista.Cantidad = itemLista.Cantidad + Piezas
                                            EncontroEmbalaje = True
                                            Exit For
                                        End If

                                    Next

                                    If Not EncontroEmbalaje Then
                                        Dim objItem As New ResumenItems
                                        objItem.Cantidad = Piezas
                                        objItem.Descripcion = embalaje

                                        ListaItems.Add(objItem)
                                    End If

                                End If

                            Next

                            'usar el listado para armar el resumen
                            For Each itemLista In ListaItems
                                ' Comparing a String to Nothing with = is also true for an empty
                                ' string, so the first entry starts the text and later ones are
                                ' joined with a semicolon and a space.
                                If objTramite.Contenedor = Nothing Then
                                    objTramite.Contenedor = itemLista.Cantidad.ToString & " x " & itemLista.Descripcion
                                Else
                                    objTramite.Contenedor = objTramite.Contenedor & "; " & itemLista.Cantidad.ToString & " x " & itemLista.Descripcion
                                End If
                            Next

                        End If

                        ' Weights and volumes go through the unit helpers together with the Unit
                        ' value read beside them, while TotalPieces is stored as read.
                        objTramite.Bultos = utils.getValueNode(node, True, "TotalPieces")
                        objTramite.PesoBruto = utils.obtenerPesoKg(utils.getValueNode(node, True, "TotalWeight"), utils.getValueNode(node, True, "TotalWeight", , , , "Unit"))
                        objTramite.Volumen = utils.obtenerVolumenM3(utils.getValueNode(node, True, "TotalVolume"), utils.getValueNode(node, True, "TotalVolume", , , , "Unit"))
                        objTramite.Peso = utils.obtenerPesoKg(utils.getValueNode(node, True, "ChargeableWeight"), utils.getValueNode(node, True, "ChargeableWeight", , , , "Unit"))

                        objTramite.Transportista = utils.getValueNode(node, True, "CarrierName")

                        objTramite.EmitidoPor = utils.getValueNode(node, True, "IssuedByName")

                        'freehand
                        Dim opcionFree As String = utils.getValueCustomField(node, "freehand")
                        If opcionFree = "true" Then
                            objTramite.OpcionFree = 1
                        Else
                            objTramite.OpcionFree = 0
                        End If

                        ' comision is parsed with en-US rules so a dot is the decimal separator
                        ' whatever the server culture; 1,250.75 gives 1250.75. Text that doesn't
                        ' parse throws, and the outer Catch then discards the whole shipment list.
                        Dim comision As String = utils.getValueCustomField(node, "comision")
                        Dim cultureInfo = New CultureInfo("en-US")

                        If comision Is Nothing Then
                        Else
                            Dim decimalComision As Decimal = Decimal.Parse(comision, cultureInfo)
                            objTramite.Comision = decimalComision
                        End If

                        objTramite.Modo = utils.getValueNode(node, True, "ModeOfTransportation", "Description")

                        lista_tramites.Add(objTramite)

                    End If

                Next

            Else
                utils.SysLog("Error al consumir servicio. UID Embarque: " & request.number & " - " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            ' Returning Nothing here drops every Tramite already built for this document.
            Return Nothing
        End Try

        Return lista_tramites

    End Function


    ''' <summary>
    ''' Consume el servicio GetTransaction 
    ''' para obtener una Cotización desde el proceso
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="flags"></param>
    ''' <param name="quotation"></param>
    ''' <returns></returns>
    Public Function GetQuotationProcess(ByVal access_key As Integer, ByVal flags As Integer, ByVal quotation As Transaccion, ByVal tipoTransaccion As String) As Cotizacion

        ' Fetches a quotation named by a log entry and fills a full Cotizacion: header data, mode
        ' and direction in Spanish, income, container counts, total cost and balance, events and
        ' the entity of the PROFIT charge as provider. quotation.TipoEmbarque is the element name
        ' searched, and each matching element overwrites the same object. Returns Nothing on an
        ' exception and an unfilled Cotizacion on a service error.
        Dim cotizacion As New Cotizacion

        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionRequest
        Dim response As New GetTransactionResponse
        Dim error_obj As api_session_error = Nothing
        Dim xmlDoc As New XmlDocument
        Dim lstTagName As XmlNodeList
        Dim utils As New Utils

        request.access_key = access_key
        request.type = "QT"
        request.flags = flags
        request.number = quotation.Guid


        Try

            error_obj = obj.GetTransaction(request.access_key, request.type, request.flags, request.number, response.trans_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_xml)
                lstTagName = xmlDoc.GetElementsByTagName(quotation.TipoEmbarque)

                'Obtiene la cabecera
                For Each node In lstTagName

                    ' Unlike GetQuotation, the GUID here is read from the element's attribute
                    ' instead of being copied from the request.
                    cotizacion.Guid = node.getAttribute("GUID")
                    cotizacion.Numero = utils.getValueNode(node, True, "Number")
                    cotizacion.Estado = utils.getValueNode(node, True, "Status")
                    cotizacion.NombreCliente = utils.getValueNode(node, True, "Contact", "Name")
                    cotizacion.TipoServicio = utils.getValueNode(node, True, "Service")
                    cotizacion.Frecuencia = utils.getValueNode(node, True, "Frequency")
                    cotizacion.PaisOrigen = utils.getValueNode(node, True, "OriginPort", "Country")
                    cotizacion.PaisDestino = utils.getValueNode(node, True, "DestinationPort", "Country")
                    cotizacion.Empleado = utils.getValueNode(node, True, "CreatedByName")
                    cotizacion.Vendedor = utils.getValueNode(node, True, "SalespersonName")
                    cotizacion.Incoterm = utils.getValueNode(node, True, "Incoterm", "Code")
                    cotizacion.TransportistaPrincipal = utils.getValueNode(node, True, "Carrier", "Name")
                    Dim tipoTransporte As String = utils.getValueNode(node, True, "ModeOfTransportation", "Method")
                    ' Only Ocean, Air and Ground are mapped; any other method leaves Metodo
                    ' unassigned.
                    If tipoTransporte = "Ocean" Then
                        cotizacion.Metodo = "Marítimo"
                    ElseIf tipoTransporte = "Air" Then
                        cotizacion.Metodo = "Aéreo"
                    ElseIf tipoTransporte = "Ground" Then
                        cotizacion.Metodo = "Terrestre"
                    End If

                    ' ChargesAmount becomes Ingreso, the income side of the balance computed
                    ' further down; a missing value leaves Ingreso unassigned.
                    Dim cargos As String = utils.getValueNode(node, True, "ChargesAmount")
                    Dim cultureInfo = New CultureInfo("en-US")
                    If cargos Is Nothing Then
                    Else
                        Dim CantidadIngresos As Decimal = Decimal.Parse(cargos, cultureInfo)
                        cotizacion.Ingreso = CantidadIngresos
                    End If

                    cotizacion.EmitidoPor = utils.getValueNode(node, True, "IssuedByName")

                    cotizacion.Modo = utils.getValueNode(node, True, "ModeOfTransportation", "Description")
                    cotizacion.PuertoOrigen = utils.getValueNode(node, True, "OriginPort", "Name")
                    cotizacion.PuertoDestino = utils.getValueNode(node, True, "DestinationPort", "Name")
                    cotizacion.DiaLibre = utils.getValueCustomField(node, "dias_libres")
                    cotizacion.TInternacional = utils.getValueCustomField(node, "tinternacional")

                    Dim exoneracion As String = utils.getValueCustomField(node, "exoneracion_garantia")

                    cotizacion.pricing = utils.getValueCustomField(node, "pricing")

                    cotizacion.FechaVencimiento = utils.convertToDateTime(utils.getValueNode(node, True, "ExpirationDate"))
                    cotizacion.FechaCreacion = utils.convertToDateTime(utils.getValueNode(node, True, "CreatedOn"))
                    cotizacion.RucAgenteExterior = utils.getValueNode(node, True, "Carrier", "EntityID")
                    cotizacion.NombreAgenteExterior = utils.getValueNode(node, True, "Carrier", "Name")

                    Dim tipoEmbarque As String = utils.getValueNode(node, True, "Direction")
                    cotizacion.tinterno = utils.getValueCustomField(node, "tinterno")
                    cotizacion.transbordo = utils.getValueCustomField(node, "transbordo")
                    cotizacion.lineaNaviera = utils.getValueCustomField(node, "linea_naviera")

                    cotizacion.Agilidad = utils.getValueCustomField(node, "agilidad")
                    cotizacion.Comunicacion = utils.getValueCustomField(node, "comunicacion")
                    cotizacion.Conocimiento = utils.getValueCustomField(node, "conocimiento")
                    cotizacion.CompetitividadPrecio = utils.getValueCustomField(node, "competitividad_precio")
                    cotizacion.CompetitividadCondiciones = utils.getValueCustomField(node, "competitividad_condiciones")

                    ' Only Incoming and Outgoing are mapped; any other direction leaves
                    ' TipoEmbarque unassigned.
                    If tipoEmbarque = "Incoming" Then
                        cotizacion.TipoEmbarque = "Importacion"
                    ElseIf tipoEmbarque = "Outgoing" Then
                        cotizacion.TipoEmbarque = "Exportacion"
                    End If

                    'Exoneracion Garantia
                    If exoneracion = "true" Then
                        cotizacion.ExoneracionGarantia = "S"
                    Else
                        cotizacion.ExoneracionGarantia = "N"
                    End If

                    ' The waiver is kept twice: ExoneracionGarantia is always S or N, while
                    ' ExoneracionGarantiaCot also marks a missing field. Because = Nothing is also
                    ' true for an empty string, an empty value gives Nothing here but N above.
                    If exoneracion = Nothing Then
                        cotizacion.ExoneracionGarantiaCot = Nothing
                    Else
                        If exoneracion = "true" Then
                            cotizacion.ExoneracionGarantiaCot = "SI"
                        Else
                            cotizacion.ExoneracionGarantiaCot = "NO"
                        End If
                    End If

                    'minimos
                    cotizacion.Minimos = utils.getValueNode(node, True, "minimos")

                    Dim mercancia As String = utils.getValueNode(node, True, "IsHazardous")
                    cotizacion.Pieza = utils.getValueNode(node, True, "TotalPieces")
                    cotizacion.Peso = utils.obtenerPesoKg(utils.getValueNode(node, True, "TotalWeight"), utils.getValueNode(node, True, "TotalWeight", , , , "Unit"))
                    cotizacion.Volumen = utils.obtenerVolumenM3(utils.getValueNode(node, True, "TotalVolume"), utils.getValueNode(node, True, "TotalVolume", , , , "Unit"))

                    ' Only the text true marks the goods with 1; a missing or other value gives 0.
                    If mercancia = "true" Then
                        cotizacion.Mercancia = 1
                    Else
                        cotizacion.Mercancia = 0
                    End If

                    cotizacion.TipoTransaccion = tipoTransaccion
                    cotizacion.Fecha = quotation.Fecha

                    'Obtener el Tamaño de contenedor, tipo y cantidad
                    Dim ObjItems = utils.getValueNode(node, False, "Items")
                    Dim ListaItems As New List(Of ResumenItems)

                    If Not ObjItems Is Nothing Then

                        Dim desc As String

                        For Each itemNode In ObjItems

                            ' Embalaje ends up holding the PackageName of the last item that has
                            ' one, whatever its size prefix.
                            Dim Packagename As String = utils.getValueNode(itemNode, True, "PackageName")
                            If Not Packagename Is Nothing Then

                                cotizacion.Embalaje = Packagename

                                Dim Piezas As Integer = utils.getValueNode(itemNode, True, "Pieces")

                                ' Only package names starting with 20 or 40 are grouped and
                                ' counted; others still set Embalaje above but add nothing to the
                                ' container figures.
                                If (Not Packagename Is Nothing) And ((Packagename.Substring(0, 2) = "20") Or (Packagename.Substring(0, 2) = "40")) Then

                                    Dim EncontroEmbalaje As Boolean = False

                                    For Each itemLista In ListaItems

                                        If Packagename = itemLista.Descripcion Then
                                            itemLista.Cantidad = itemLista.Cantidad + Piezas
                                            EncontroEmbalaje = True
                                            Exit For
                                        End If

                                    Next

                                    If Not EncontroEmbalaje Then
                                        Dim objItem As New ResumenItems
                                        objItem.Cantidad = Piezas
                                        objItem.Descripcion = Packagename

                                        ListaItems.Add(objItem)
                                    End If

                                End If

                            End If

                        Next

                        ' desc starts empty, so a quotation with an Items node but no 20 or 40
                        ' packages gets an empty DescContenedores rather than Nothing.
                        desc = ""

                        For Each lista In ListaItems
                            desc += lista.Cantidad.ToString & " x " & lista.Descripcion & vbCrLf

                            If lista.Descripcion.Substring(0, 2) = "20" Then
                                cotizacion.CantidadContenedor20 = cotizacion.CantidadContenedor20 + lista.Cantidad
                            ElseIf lista.Descripcion.Substring(0, 2) = "40" Then
                                cotizacion.CantidadContenedor40 = cotizacion.CantidadContenedor40 + lista.Cantidad
                            End If

                        Next

                        cotizacion.DescContenedores = desc

                    End If

                    Dim ObjCharges = utils.getValueNode(node, False, "Charges")

                    If Not ObjCharges Is Nothing Then

                        Dim decimalGasto As Decimal = 0


                        For Each itemCharge In ObjCharges

                            ' Only charges whose account definition type is CostOfGoodsSold add to
                            ' the cost total, and their amounts are parsed with en-US rules so a
                            ' dot is the decimal separator.
                            Dim tipoCargoXCuenta As String = utils.getValueNode(itemCharge, True, "ChargeDefinition", "AccountDefinition", "Type")
                            If tipoCargoXCuenta = "CostOfGoodsSold" Then

                                Dim cantidadGasto As String = utils.getValueNode(itemCharge, True, "Amount")
                                Dim cultureInfo1 = New CultureInfo("en-US")
                                If cantidadGasto Is Nothing Then
                                Else
                                    Dim decimalCostoBienesCargo As Decimal = Decimal.Parse(cantidadGasto, cultureInfo1)
                                    decimalGasto = decimalGasto + decimalCostoBienesCargo
                                End If

                            End If
                        Next

                        cotizacion.Gasto = decimalGasto

                        ' Example: Ingreso 1500 with cost charges of 400 and 250 gives Gasto 650
                        ' and Balance 850. Both are set only when a Charges node exists.
                        cotizacion.Balance = cotizacion.Ingreso - cotizacion.Gasto

                    End If


                    '**************EVENTOS**************
                    Dim ObjEventos = utils.getValueNode(node, False, "Events")

                    ' Events carry no user here, and the list is assigned to the quotation only
                    ' when an Events node exists.
                    Dim ListaEventos As New List(Of Evento)

                    If Not ObjEventos Is Nothing Then

                        For Each itemEvento In ObjEventos

                            Dim EventosTra As New Evento

                            EventosTra.Nombre = utils.getValueNode(itemEvento, True, "EventDefinition", "Name")
                            Dim IncluirSeguimiento As String = utils.getValueNode(itemEvento, True, "IncludeInTracking")
                            If IncluirSeguimiento = "true" Then
                                EventosTra.IncluirSeguimiento = "S"
                            Else
                                EventosTra.IncluirSeguimiento = "N"
                            End If
                            EventosTra.Fecha = utils.convertToDateTime(utils.getValueNode(itemEvento, True, "Date"))
                            EventosTra.Detalle = utils.getValueNode(itemEvento, True, "Details")
                            ListaEventos.Add(EventosTra)
                        Next

                        cotizacion.ListaEventos = ListaEventos
                    End If

                    cotizacion.VendedorLiveTrack = utils.getValueCustomField(node, "vendedorlivetrack")
                    cotizacion.SoporteBackup = utils.getValueCustomField(node, "soporte_backup")


                    'Buscar el nombre del proveedor
                    Dim objListaCargos = utils.getValueNode(node, False, "Charges")

                    If Not objListaCargos Is Nothing Then

                        Dim NombreProveedor As String = ""

                        For Each itemCargo In objListaCargos

                            Dim Code As String = utils.getValueNode(itemCargo, True, "ChargeDefinition", "Code")
                            If Code = "PROFIT" Then
                                NombreProveedor = utils.getValueNode(itemCargo, True, "Entity", "Name")
                            End If

                        Next

                        cotizacion.Proveedor = NombreProveedor

                    End If

                    'Fin Get Proveedor


                Next

            Else
                utils.SysLog("Error al consumir servicio. UID Cotizacion: " & request.number & " - " & error_obj.ToString(), 2)
            End If

        Catch ex As Exception
            utils.SysLog("Error General: " & ex.Message, 2)
            Return Nothing
        End Try

        Return cotizacion

    End Function

    ''' <summary>
    ''' Consume el servicio GetTransaction 
    ''' para obtener una Reserva desde el proceso
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <param name="flags"></param>
    ''' <param name="entidad"></param>
    ''' <param name="tipoTransaccion"></param>
    ''' <returns></returns>
    Public Function GetBookingProcess(ByVal access_key As Integer, ByVal flags As Integer, ByVal entidad As Transaccion, ByVal tipoTransaccion As String) As Reserva

        ' Fetches a booking named by a log entry and fills a full Reserva, including its quotation
        ' fetched through GetQuotation with a fixed flag of 1 and the incoterm inherited from it.
        ' entidad.TipoEmbarque is the element name searched, and each matching element overwrites
        ' the same object. A service error is not logged and returns an unfilled Reserva; an
        ' exception is logged and returns Nothing.
        Dim reserva As New Reserva
        Dim obj As New CSSoapServiceSoapClient
        Dim request As New GetTransactionRequest
        Dim response As New GetTransactionResponse
        Dim error_obj As api_session_error = Nothing
        Dim xmlDoc As New XmlDocument
        Dim lstTagName As XmlNodeList
        Dim utils As New Utils
        Dim flags_cotizacion As Integer = 1

        request.access_key = access_key
        request.type = "BK"
        request.flags = flags
        request.number = entidad.Guid

        Try

            error_obj = obj.GetTransaction(request.access_key, request.type, request.flags, request.number, response.trans_xml)

            If error_obj = api_session_error.no_error Then

                xmlDoc.LoadXml(response.trans_xml)
                lstTagName = xmlDoc.GetElementsByTagName(entidad.TipoEmbarque)
                ' One en-US CultureInfo serves the three decimal parses below, so commission,
                ' weight and volume all use a dot as the decimal separator.
                Dim cultureInfo = New CultureInfo("en-US")


                'Obtiene la cabecera
                For Each node In lstTagName
                    reserva.numero_reserva = utils.getValueNode(node, True, "Number")
                    reserva.Guid = entidad.Guid
                    reserva.tipo_urgente_normal = utils.getValueCustomField(node, "urgencia_problema")
                    ' A booking without the urgency field is treated as NORMAL.
                    If reserva.tipo_urgente_normal Is Nothing Then
                        reserva.tipo_urgente_normal = "NORMAL"
                    End If

                    reserva.numero_pedido = utils.getValueCustomField(node, "pedido")

                    Dim comision As String = utils.getValueCustomField(node, "comision")
                    If Not comision Is Nothing Then
                        reserva.comision = Decimal.Parse(comision, cultureInfo)
                    End If

                    reserva.usuarioCreacion = utils.getValueNode(node, True, "CreatedByName")
                    reserva.fecha_creacion_reserva = utils.convertToDateTime(utils.getValueNode(node, True, "CreatedOn"))
                    reserva.cliente = utils.getValueNode(node, True, "ConsigneeName")
                    reserva.rucCliente = utils.getValueNode(node, True, "Consignee", "EntityID")
                    reserva.proveedor = utils.getValueNode(node, True, "ShipperName")
                    reserva.piezas = utils.getValueNode(node, True, "TotalPieces")
                    reserva.paisOrigen = utils.getValueNode(node, True, "OriginPort", "Country")
                    reserva.puertoOrigen = utils.getValueNode(node, True, "OriginPort", "Name")
                    reserva.paisDestino = utils.getValueNode(node, True, "DestinationPort", "Country")
                    reserva.puertoDestino = utils.getValueNode(node, True, "DestinationPort", "Name")
                    Dim fecha_col_real_reserva As Date = utils.convertToDateTime(utils.getValueNode(node, True, "SpottingDate"))

                    ' comision is reused as a scratch string for TotalWeight and TotalVolume; they
                    ' are parsed as plain numbers with no unit read, and text that doesn't parse
                    ' throws to the outer Catch.
                    comision = utils.getValueNode(node, True, "TotalWeight")
                    If Not comision Is Nothing Then
                        reserva.peso = Decimal.Parse(comision, cultureInfo)
                    End If

                    comision = utils.getValueNode(node, True, "TotalVolume")
                    If Not comision Is Nothing Then
                        reserva.volumen = Decimal.Parse(comision, cultureInfo)
                    End If


                    reserva.tipo_transporte = Utils.traducir_metodo_transportacion(utils.getValueNode(node, True, "ModeOfTransportation", "Method"))
                    reserva.tipo_import_export = Utils.traducir_direccion(utils.getValueNode(node, True, "Direction"))
                    reserva.fechas_estimadas_de_arribo = utils.convertToDateTime(utils.getValueNode(node, True, "EstimatedArrivalDate"))
                    reserva.fechas_estimadas_de_embarque = utils.convertToDateTime(utils.getValueNode(node, True, "EstimatedDepartureDate"))

                    ' As in GetBooking, only sea and air modes take the spotting date.
                    If reserva.tipo_transporte = "MARITIMO" Or reserva.tipo_transporte = "AEREA" Then
                        reserva.fecha_colocacionreal_reserva = fecha_col_real_reserva
                    End If

                    ' datos adicionales necesarios
                    Dim aplica_seguro As String = utils.getValueCustomField(node, "aplica_seguro")
                    If aplica_seguro = "true" Then
                        reserva.aplicaSeguro = "S"
                    Else
                        reserva.aplicaSeguro = "N"
                    End If


                    ':::: saber que tipo de contenedor
                    reserva.tipo_de_contenedor = ""
                    ' Package names are joined with a pipe in item order: items named 20X and 40Y
                    ' give 20X|40Y. A missing name is concatenated as empty, leaving two adjacent
                    ' pipes, and if nothing was appended the empty string becomes Nothing below.
                    Dim hubo_anterior_contenedor As Boolean = False

                    Dim ObjItems = utils.getValueNode(node, False, "Items")
                    If Not ObjItems Is Nothing Then
                        For Each item In ObjItems
                            If hubo_anterior_contenedor Then
                                reserva.tipo_de_contenedor &= "|"
                            End If
                            reserva.tipo_de_contenedor += utils.getValueNode(item, True, "Package", "Name")
                            hubo_anterior_contenedor = True
                        Next
                    End If

                    If reserva.tipo_de_contenedor = "" Then
                        reserva.tipo_de_contenedor = Nothing
                    End If


                    ':::::: Traerse los eventos con fechas y horas ::::::
                    Dim eventos = utils.getValueNode(node, False, "Events")
                    If Not eventos Is Nothing Then
                        Dim lista_eventos As New List(Of EventoReserva)
                        For Each item_evento In eventos
                            Dim evento As New EventoReserva
                            evento.nombre = utils.getValueNode(item_evento, True, "EventDefinition", "Name")
                            evento.fecha = utils.convertToDateTime(utils.getValueNode(item_evento, True, "Date"))
                            ' IncludeInTracking is read from the event definition here and
                            ' translated by resolver_incluye_tracking, whereas GetShipment
                            ' compares the event's own value with true.
                            evento.incluir_tracking = Utils.resolver_incluye_tracking(utils.getValueNode(item_evento, True, "EventDefinition", "IncludeInTracking"))
                            evento.detalle = utils.getValueNode(item_evento, True, "Details")
                            lista_eventos.Add(evento)
                        Next

                        reserva.eventos_con_fecha_y_hora = lista_eventos
                    End If


                    ':::::: Buscar los datos de la cotización relacionada y heredar algunos
                    reserva.numero_de_cotizacion = utils.getValueNode(node, True, "FromQuoteNumber")
                    reserva.guid_cotizacion = utils.getValueNode(node, True, "CreatedFrom", "GUID")


                    If Not reserva.guid_cotizacion Is Nothing Then
                        ' GetQuotation returns Nothing on an exception; the check keeps the
                        ' incoterm copy from failing, and reserva.Cotizacion then stays Nothing.
                        reserva.Cotizacion = Me.GetQuotation(access_key, flags_cotizacion, reserva.guid_cotizacion)
                        If Not reserva.Cotizacion Is Nothing Then
                            reserva.incoterm = reserva.Cotizacion.Incoterm
                        End If
                    End If

                    ' BookingStatus is stored through traducir_estado rather than as read.
                    reserva.estado = utils.traducir_estado(utils.getValueNode(node, True, "BookingStatus"))

                    reserva.RucAgenteCarga = utils.getValueNode(node, True, "IssuedBy", "EntityID")
                    reserva.NombreAgenteCarga = utils.getValueNode(node, True, "IssuedBy", "Name")
                    reserva.RucAgenteDestino = utils.getValueNode(node, True, "DestinationAgent", "EntityID")
                    reserva.NombreAgenteDestino = utils.getValueNode(node, True, "DestinationAgent", "Name")

                    reserva.CategoriaValraria_reserva = utils.getValueCustomField(node, "categoratesalia")

                    reserva.CustomerService = utils.getValueCustomField(node, "customer_service")
                    reserva.Agilidad = utils.getValueCustomField(node, "agilidad")
                    reserva.Comunicacion = utils.getValueCustomField(node, "comunicacion")
                    reserva.Resolucion = utils.getValueCustomField(node, "resolucion")

                Next

            End If

        Catch ex As Exception
            utils.SysLog("ERROR GetBookingProcess " & ex.Message, 1)
            Return Nothing
        End Try

        Return reserva

    End Function


    ''' <summary>
    ''' Consumo del request EndSession (api session end_session).
    ''' </summary>
    ''' <param name="access_key"></param>
    ''' <returns></returns>
    Public Function EndSession(ByVal access_key As Integer) As Integer

        ' Closes the session for the key obtained from StartSession. There is no Try here, so an
        ' exception from the call reaches the caller; a service error is only logged, and every
        ' return is 0.
        Dim obj As New CSSoapServiceSoapClient
        Dim error_obj As api_session_error = Nothing
        Dim utils As New Utils()

        error_obj = obj.EndSession(access_key)

        If error_obj = api_session_error.no_error Then
            utils.SysLog("EndSession: " & access_key.ToString(), 1)
        Else
            utils.SysLog("Error al cerrar sesion ws Magaya: " & error_obj.ToString(), 2)
        End If

        Return 0

    End Function

End Class
