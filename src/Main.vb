''' <summary>
''' Replicates shipments, quotations and bookings from a SOAP service into local storage, and
''' refreshes the status of stored quotations and bookings. procesar opens one session and passes
''' its key to procesarTramites, procesarCotizacion and procesarReserva. Each of these queries the
''' transaction log for new, modified and deleted entries, fetches details for each entry, and then
''' writes them through ServiciosDB or through the Reserva objects. procesarEstatusCotizacion and
''' procesarEstatusReserva each open their own session, read identifiers back from the database, ask
''' the service for each one's status through GetQuotationStatus or GetBookingStatus, and save the
''' changed ones in one batch. The three outer entry points read parameters and call SysDirectory
''' before their first log line, and failures inside their Try blocks are logged at level 2 rather
''' than rethrown.
''' </summary>
Public Class Main

    ''' <summary>
    ''' Replicates new, modified and deleted shipments, quotations and bookings logged between the
    ''' two dates, using one session key for all three. It always returns True; errors appear as
    ''' level-2 log entries, and a step that fails keeps the last run from being recorded.
    ''' </summary>
    Public Function procesar(fechaIni As DateTime, fechaFin As DateTime, esManual As Boolean) As Boolean
        Dim util As Utils = New Utils
        Dim start_date As String = Nothing
        Dim end_date As String = Nothing
        Dim transaction As New Transactions
        Dim access_key As Integer = 0

        ' #12:00:00 AM# is the default Date value, so an unset date leaves its string as Nothing,
        ' and that Nothing is what reaches every QueryLog call. The custom format copies the T
        ' through as a literal separator between the date and the time.
        If fechaIni <> #12:00:00 AM# Then
            start_date = Format(fechaIni, "yyyy-MM-ddTHH:mm:ss")
        End If
        If fechaFin <> #12:00:00 AM# Then
            end_date = Format(fechaFin, "yyyy-MM-ddTHH:mm:ss")
        End If

        ' StartSession takes the parameters, so they must be read before the Try block, and
        ' SysDirectory runs before the first SysLog call.
        Dim parametros As Parametros = util.leerParametros()
        util.SysDirectory()
        util.SysLog("======== INICIA PROCESO ========", 1)
        ' Concatenating Nothing yields just the label, so an unset bound logs as an empty value
        ' instead of failing.
        util.SysLog("Rango Fecha Desde: " + start_date, 1)
        util.SysLog("Rango Fecha Hasta: " + end_date, 1)

        Try
            ' A key of zero or less means no session. None of the three steps runs and the last
            ' run is not recorded, yet the method still ends normally.
            access_key = transaction.StartSession(parametros)
            If access_key > 0 Then
                ' Each procesar* method catches and logs its own errors and returns False when one
                ' stopped it. And (not AndAlso) still runs all three steps; the last run is recorded
                ' only when none failed. The value stored is the requested fechaFin, not the current time.
                If procesarTramites(start_date, end_date, parametros, access_key) And
                   procesarCotizacion(start_date, end_date, parametros, access_key) And
                   procesarReserva(start_date, end_date, parametros, access_key) Then
                    util.write_last_run(fechaFin)
                End If
            End If
        Catch ex As Exception
            ' Catches what escapes StartSession or write_last_run; the three steps catch their own
            ' errors inside their Try blocks.
            util.SysLog("Error en método Main.procesar: " + ex.Message, 2)
        Finally
        End Try

        util.SysLog("========  FIN PROCESO   ========", 1)

        Return True
    End Function

    ''' <summary>
    ''' Gathers the three log lists first, then fetches full shipments for new and modified entries,
    ''' and only then writes. An exception at any point returns False. A failure while fetching
    ''' means no shipment reaches the database in this run, while a failure during writing leaves
    ''' earlier writes in place.
    ''' </summary>
    Public Function procesarTramites(ByVal start_date As String, ByVal end_date As String, ByVal parametros As Parametros, ByVal access_key As Integer) As Boolean
        Dim trans As Transactions = New Transactions
        Dim util As Utils = New Utils
        Dim servicios_db As ServiciosDB = New ServiciosDB

        ' All three replication steps use the same three log-entry codes and ScrollID 0; only Tipo
        ' and Select_By change between them.
        Dim Inserted As Integer = 1
        Dim Updated As Integer = 4
        Dim Deleted As Integer = 2
        Dim Tipo As String = "SH"
        Dim ScrollID As Integer = 0
        ' Passed to every GetShipment call; quotations and bookings pass &H400 instead.
        Dim Select_By As Integer = &H401

        Dim lista_transacciones_nuevos As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_tramites_nuevos As New List(Of ApiTramitesWelnofen.Tramite)
        Dim lista_transacciones_modificados As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_tramites_modificados As New List(Of ApiTramitesWelnofen.Tramite)
        Dim lista_transacciones_eliminados As New List(Of ApiTramitesWelnofen.Transaccion)

        util.SysLog("Inicia Proceso Replicar Embarques", 1)

        Try
            'Embarques nuevos
            util.SysLog("Buscar embarques nuevos", 1)
            ' All three queries run before any details are fetched, so a failing query stops the
            ' method before any shipment is looked up.
            lista_transacciones_nuevos = trans.QueryLog(access_key, start_date, end_date, Inserted, Tipo, ScrollID)

            'Embarques modificados
            util.SysLog("Buscar embarques modificados", 1)
            lista_transacciones_modificados = trans.QueryLog(access_key, start_date, end_date, Updated, Tipo, ScrollID)

            'Embarques eliminados
            util.SysLog("Buscar embarques eliminados", 1)
            lista_transacciones_eliminados = trans.QueryLog(access_key, start_date, end_date, Deleted, Tipo, ScrollID)

            'Insertando Tramite Nuevo
            For Each transaccion_nueva As ApiTramitesWelnofen.Transaccion In lista_transacciones_nuevos
                ' The flag "I" or "U" matches the entry's kind. The result is a list that may be
                ' Nothing or empty, in which case the entry adds nothing.
                Dim tramite As List(Of ApiTramitesWelnofen.Tramite) = trans.GetShipment(access_key, Select_By, transaccion_nueva, "I")

                If (tramite IsNot Nothing AndAlso tramite.Count > 0) Then
                    ' Entries are merged into the accumulating list through agregaTramites rather
                    ' than added directly.
                    util.agregaTramites(lista_tramites_nuevos, tramite)
                End If
            Next

            'Actualizando Tramite Modificado
            For Each transaccion_modificada As ApiTramitesWelnofen.Transaccion In lista_transacciones_modificados
                Dim tramite_modificado As List(Of ApiTramitesWelnofen.Tramite) = trans.GetShipment(access_key, Select_By, transaccion_modificada, "U")

                If (tramite_modificado IsNot Nothing AndAlso tramite_modificado.Count > 0) Then
                    util.agregaTramites(lista_tramites_modificados, tramite_modificado)
                End If
            Next

            'Ingresando tramites a la bd
            servicios_db.ingresaTramites(lista_tramites_nuevos, parametros)
            ' Modified shipments go through the same ingresaTramites call as new ones, after them.
            servicios_db.ingresaTramites(lista_tramites_modificados, parametros)
            ' Deleted entries are voided straight from their log transactions, with no detail
            ' fetch.
            servicios_db.anulaTramites(lista_transacciones_eliminados, parametros)

        Catch ex As Exception
            util.SysLog("Error en método Main.procesarTramites: " + ex.Message, 2)
            ' Returning False here is what stops procesar from recording the last run.
            Return False
        End Try

        util.SysLog("Fin Proceso Replicar Embarques", 1)

        Return True
    End Function

    ''' <summary>
    ''' Unlike shipments, new quotations are fetched before the modified and deleted logs are
    ''' queried, so an error while fetching a new quotation skips those queries too. Nothing is
    ''' written until all fetching ends, and any exception returns False.
    ''' </summary>
    Public Function procesarCotizacion(ByVal start_date As String, ByVal end_date As String, ByVal parametros As Parametros, ByVal access_key As Integer) As Boolean
        Dim trans As Transactions = New Transactions
        Dim util As Utils = New Utils
        Dim servicios_db As ServiciosDB = New ServiciosDB

        Dim Inserted As Integer = 1
        Dim Updated As Integer = 4
        Dim Deleted As Integer = 2
        Dim Tipo As String = "QT"
        Dim ScrollID As Integer = 0
        Dim Select_By As Integer = &H400

        Dim lista_transacciones_nuevos As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_cotizacion_nuevos As New List(Of ApiTramitesWelnofen.Cotizacion)
        Dim lista_transacciones_modificados As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_cotizacion_modificados As New List(Of ApiTramitesWelnofen.Cotizacion)
        Dim lista_transacciones_eliminados As New List(Of ApiTramitesWelnofen.Transaccion)

        util.SysLog("Inicia Proceso Replicar Cotizaciones", 1)

        Try
            'Cotizaciones nuevas
            util.SysLog("Buscar cotizaciones nuevos", 1)
            lista_transacciones_nuevos = trans.QueryLog(access_key, start_date, end_date, Inserted, Tipo, ScrollID)
            For Each transaccion_nueva As Transaccion In lista_transacciones_nuevos
                ' Returns a single Cotizacion, which is passed on as returned; no Nothing check is
                ' made here.
                Dim cotizacion_nueva As Cotizacion = trans.GetQuotationProcess(access_key, Select_By, transaccion_nueva, "I")
                util.agregaCotizaciones(lista_cotizacion_nuevos, cotizacion_nueva)
            Next

            'Actualizando Cotizaciones Modificados
            util.SysLog("Buscar cotizaciones modificados", 1)
            lista_transacciones_modificados = trans.QueryLog(access_key, start_date, end_date, Updated, Tipo, ScrollID)

            'Cotizaciones eliminadas
            util.SysLog("Buscar cotizaciones eliminados", 1)
            lista_transacciones_eliminados = trans.QueryLog(access_key, start_date, end_date, Deleted, Tipo, ScrollID)

            For Each transaccion_modificada As Transaccion In lista_transacciones_modificados
                Dim Cotizacion_modificado As Cotizacion = trans.GetQuotationProcess(access_key, Select_By, transaccion_modificada, "U")
                util.agregaCotizaciones(lista_cotizacion_modificados, Cotizacion_modificado)
            Next

            'Ingresando Cotizaciones a la bd
            servicios_db.guardarCotizaciones(lista_cotizacion_nuevos, parametros)
            servicios_db.guardarCotizaciones(lista_cotizacion_modificados, parametros)
            servicios_db.anulaCotizaciones(lista_transacciones_eliminados, parametros)

        Catch ex As Exception
            util.SysLog("Error en método Main.procesarCotizaciones: " + ex.Message, 2)
            Return False
        End Try

        util.SysLog("Fin Proceso Replicar Cotizaciones", 1)

        Return True
    End Function

    ''' <summary>
    ''' Bookings are kept only when the fetch returns an object with a Guid, and each one is saved
    ''' through its own save method rather than through ServiciosDB. Deleted bookings are queried
    ''' only after all saves finish, so any error before then leaves deletions unprocessed in this
    ''' run.
    ''' </summary>
    Public Function procesarReserva(ByVal start_date As String, ByVal end_date As String, ByVal parametros As Parametros, ByVal access_key As Integer) As Boolean
        Dim trans As Transactions = New Transactions
        Dim util As Utils = New Utils

        Dim Inserted As Integer = 1
        Dim Updated As Integer = 4
        Dim Deleted As Integer = 2
        Dim Tipo As String = "BK"
        Dim ScrollID As Integer = 0
        Dim Select_By As Integer = &H400

        Dim lista_reserva_nuevos As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_reserva_modificados As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_transacciones_eliminados As New List(Of ApiTramitesWelnofen.Transaccion)
        Dim lista_reserva_insertados As New List(Of ApiTramitesWelnofen.Reserva)
        Dim lista_reserva_actualizados As New List(Of ApiTramitesWelnofen.Reserva)

        util.SysLog("Inicia Proceso Replicar Reserva", 1)

        Try
            'Reserva nuevos
            util.SysLog("Buscar reservas nuevas", 1)
            lista_reserva_nuevos = trans.QueryLog(access_key, start_date, end_date, Inserted, Tipo, ScrollID)
            For Each transaccion_nueva As Transaccion In lista_reserva_nuevos
                Dim reserva_nueva As Reserva = trans.GetBookingProcess(access_key, Select_By, transaccion_nueva, "I")
                ' Both a Nothing result and a Guid of Nothing drop the entry without a log line.
                If reserva_nueva IsNot Nothing Then
                    If reserva_nueva.Guid IsNot Nothing Then
                        ' The booking adds itself to the target list through insertar_en.
                        reserva_nueva.insertar_en(lista_reserva_insertados)
                    End If
                End If

            Next

            'Reserva modificados
            util.SysLog("Buscar reservas modificadas", 1)
            ' Modified bookings pass the same Nothing and Guid filter, fetched with the "U" flag.
            lista_reserva_modificados = trans.QueryLog(access_key, start_date, end_date, Updated, Tipo, ScrollID)
            For Each transaccion_modificada As Transaccion In lista_reserva_modificados
                Dim Reserva_modificado As Reserva = trans.GetBookingProcess(access_key, Select_By, transaccion_modificada, "U")
                If Reserva_modificado IsNot Nothing Then
                    If Reserva_modificado.Guid IsNot Nothing Then
                        Reserva_modificado.insertar_en(lista_reserva_actualizados)
                    End If
                End If
            Next

            ' Each booking saves itself one at a time. An exception stops the loop, and bookings
            ' already saved stay saved.
            For Each reserva_insert As Reserva In lista_reserva_insertados
                reserva_insert.save()
            Next

            ' Updated bookings are saved only after every new one has been saved.
            For Each reserva_insert As Reserva In lista_reserva_actualizados
                reserva_insert.save()
            Next

            'Reserva eliminados
            util.SysLog("Buscar reservas eliminados", 1)
            ' This query runs after the saves, unlike the other two steps, where deletions are
            ' queried up front.
            lista_transacciones_eliminados = trans.QueryLog(access_key, start_date, end_date, Deleted, Tipo, ScrollID)
            For Each transaccion_eliminado As Transaccion In lista_transacciones_eliminados
                'Ingresando Reserva eliminado
                Reserva.anular(transaccion_eliminado)
            Next

        Catch ex As Exception
            util.SysLog("Error en método Main.procesarReserva: " + ex.Message, 2)
            Return False
        End Try

        util.SysLog("Fin Proceso Replicar Reserva", 1)

        Return True
    End Function

    ''' <summary>
    ''' Refreshes quotation statuses. When a date is omitted, the window ends now and starts
    ''' diasCotizacion days earlier: a value of 7 gives the last seven days, and because it is a
    ''' Double, 0.5 gives the last twelve hours. It never records a last run, ignores the result of
    ''' obtenerEstatusCotizacion and always returns True.
    ''' </summary>
    Public Function procesarEstatusCotizacion(Optional ByVal fechaIni As DateTime = #12:00:00 AM#, Optional ByVal fechaFin As DateTime = #12:00:00 AM#) As Boolean
        Dim util As Utils = New Utils
        Dim start_date As String = Nothing
        Dim end_date As String = Nothing
        Dim transaction As New Transactions
        Dim access_key As Integer = 0

        Dim parametros As Parametros = util.leerParametros()
        util.SysDirectory()

        Dim diasCotizacion As Double = parametros.diasCotizacion

        If fechaIni <> #12:00:00 AM# Then
            start_date = Format(fechaIni, "yyyy-MM-ddTHH:mm:ss")
        Else
            ' Both defaults read the current time separately, so the two bounds can differ by the
            ' moment between the calls.
            start_date = Format(Date.Now.AddDays(-diasCotizacion), "yyyy-MM-ddTHH:mm:ss")

        End If
        If fechaFin <> #12:00:00 AM# Then
            end_date = Format(fechaFin, "yyyy-MM-ddTHH:mm:ss")
        Else
            end_date = Format(Date.Now, "yyyy-MM-ddTHH:mm:ss")

        End If

        util.SysLog("======== INICIA PROCESO ACTUALIZACION ESTADOS COTIZACION ========", 1)
        util.SysLog("Rango Fecha Desde: " + start_date, 1)
        util.SysLog("Rango Fecha Hasta: " + end_date, 1)

        Try
            access_key = transaction.StartSession(parametros)
            ' Without a valid key the status step is skipped, and only the banner and range lines
            ' are logged.
            If access_key > 0 Then
                obtenerEstatusCotizacion(start_date, end_date, parametros, access_key)
            End If
        Catch ex As Exception
            util.SysLog("Error en método Main.procesar: " + ex.Message, 2)
        Finally
        End Try

        util.SysLog("========  FIN PROCESO ACTUALIZACION ESTADOS COTIZACION  ========", 1)

        Return True
    End Function

    ''' <summary>
    ''' Mirrors procesarEstatusCotizacion for bookings, with the default window taken from
    ''' diasReserva: a value of 30 covers from thirty days before now up to now.
    ''' </summary>
    Public Function procesarEstatusReserva(Optional ByVal fechaIni As DateTime = #12:00:00 AM#, Optional ByVal fechaFin As DateTime = #12:00:00 AM#) As Boolean
        Dim util As Utils = New Utils
        Dim start_date As String = Nothing
        Dim end_date As String = Nothing
        Dim transaction As New Transactions
        Dim access_key As Integer = 0

        Dim parametros As Parametros = util.leerParametros()
        util.SysDirectory()

        Dim diasReserva As Double = parametros.diasReserva

        If fechaIni <> #12:00:00 AM# Then
            start_date = Format(fechaIni, "yyyy-MM-ddTHH:mm:ss")
        Else
            start_date = Format(Date.Now.AddDays(-diasReserva), "yyyy-MM-ddTHH:mm:ss")

        End If
        If fechaFin <> #12:00:00 AM# Then
            end_date = Format(fechaFin, "yyyy-MM-ddTHH:mm:ss")
        Else
            end_date = Format(Date.Now, "yyyy-MM-ddTHH:mm:ss")

        End If

        util.SysLog("======== INICIA PROCESO ACTUALIZACION ESTADOS RESERVA ========", 1)
        util.SysLog("Rango Fecha Desde: " + start_date, 1)
        util.SysLog("Rango Fecha Hasta: " + end_date, 1)

        Try
            access_key = transaction.StartSession(parametros)
            If access_key > 0 Then
                obtenerEstatusReserva(start_date, end_date, parametros, access_key)
            End If
        Catch ex As Exception
            util.SysLog("Error en método Main.procesar: " + ex.Message, 2)
        Finally
        End Try

        util.SysLog("========  FIN PROCESO ACTUALIZACION ESTADOS RESERVA  ========", 1)

        Return True
    End Function

    ''' <summary>
    ''' Asks the service for the status of one quotation by number. The status is returned only when
    ''' the call reports no_error. Any other error code gives Nothing, and an exception is logged
    ''' and also gives Nothing, so callers cannot tell these cases apart.
    ''' </summary>
    Public Function GetQuotationStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As String
        Dim WS As New MagayaWS.CSSoapServiceSoapClient
        Dim quotationReq As New MagayaWS.GetTransactionRequest
        Dim quotationResp As New MagayaWS.GetTransactionStatusResponse
        Dim magayaerror As New MagayaWS.api_session_error
        Dim strQuotationStatus As String = Nothing
        Dim util As New Utils
        quotationReq.access_key = access_key 'Codigo de Acceso recibido en la funcion StartSession del WS
        quotationReq.type = "QT"
        quotationReq.number = number

        Try
            ' trans_status is passed as the output argument, so a successful call leaves the
            ' status in quotationResp.
            magayaerror = WS.GetTransactionStatus(quotationReq.access_key, quotationReq.type, quotationReq.number, quotationResp.trans_status)

            If magayaerror = MagayaWS.api_session_error.no_error Then

                strQuotationStatus = quotationResp.trans_status

            End If

        Catch ex As Exception
            util.SysLog("Error General: " + ex.Message, 2)
            Return Nothing
        End Try

        Return strQuotationStatus

    End Function

    ''' <summary>
    ''' Works like GetQuotationStatus but sends "BK": it returns the status on no_error, and Nothing
    ''' on any other code or on an exception.
    ''' </summary>
    Public Function GetBookingStatus(ByVal access_key As Integer, ByVal type As String, ByVal number As String) As String
        Dim WS As New MagayaWS.CSSoapServiceSoapClient
        Dim bookingReq As New MagayaWS.GetTransactionRequest
        Dim bookingResp As New MagayaWS.GetTransactionStatusResponse
        Dim magayaerror As New MagayaWS.api_session_error
        Dim strBookingStatus As String = Nothing
        Dim util As New Utils

        bookingReq.access_key = access_key 'Codigo de Acceso recibido en la funcion StartSession del WS
        bookingReq.type = "BK"
        bookingReq.number = number

        Try
            magayaerror = WS.GetTransactionStatus(bookingReq.access_key, bookingReq.type, bookingReq.number, bookingResp.trans_status)

            If magayaerror = MagayaWS.api_session_error.no_error Then

                strBookingStatus = bookingResp.trans_status

            End If

        Catch ex As Exception
            util.SysLog("Error General: " + ex.Message, 2)
            Return Nothing
        End Try

        Return strBookingStatus

    End Function

    ''' <summary>
    ''' Takes the identifiers to check from obtenerEstatusBd and asks the service for each one's
    ''' status. Only statuses that are neither empty nor "Open" are collected, into bare Cotizacion
    ''' objects holding just Guid and Estado. All of them are written in one
    ''' actualizarEstatusCotizaciones call after the loop, so an exception anywhere before that call
    ''' updates nothing. Errors are logged, not returned, and the result is always True.
    ''' </summary>
    Public Function obtenerEstatusCotizacion(ByVal start_date As String, ByVal end_date As String, ByVal parametros As Parametros, ByVal access_key As Integer) As Boolean
        Dim util As Utils = New Utils
        Dim servicios_db As ServiciosDB = New ServiciosDB

        Dim lista_cotizacion_actualizar As New List(Of ApiTramitesWelnofen.Cotizacion)
        Dim strQuotationStatus As String = ""
        Dim quotationReq As New MagayaWS.GetTransactionRequest
        quotationReq.access_key = access_key 'Codigo de Acceso recibido en la funcion StartSession del WS
        quotationReq.type = "QT"


        util.SysLog("Inicia Proceso Replicar Estatus Cotizaciones", 1)

        Try
            util.SysLog("Buscar estatus cotizaciones modificados", 1)
            Dim listaUUID As List(Of String) = New List(Of String)
            listaUUID = servicios_db.obtenerEstatusBd(parametros)
            For Each uid As String In listaUUID
                ' One service call per identifier, all on the same session key.
                strQuotationStatus = GetQuotationStatus(quotationReq.access_key, quotationReq.type, uid)
                Dim cotUPdate As Cotizacion = New Cotizacion
                ' And evaluates all three tests, but VB string comparison treats Nothing as "", so
                ' a Nothing status simply fails the middle test instead of throwing. For example,
                ' "Open" and "" are skipped, while any other text is stored exactly as the service
                ' returned it.
                If (strQuotationStatus IsNot Nothing And strQuotationStatus <> "" And strQuotationStatus <> "Open") Then
                    cotUPdate.Estado = strQuotationStatus
                    cotUPdate.Guid = uid
                    util.SysLog("UID: " + cotUPdate.Guid + " EstatusCotizacion: " + cotUPdate.Estado, 1)
                    lista_cotizacion_actualizar.Add(cotUPdate)
                End If
            Next

            servicios_db.actualizarEstatusCotizaciones(lista_cotizacion_actualizar, parametros)
        Catch ex As Exception
            util.SysLog("Error en método Main.procesarCotizaciones: " + ex.Message, 2)
        End Try

        util.SysLog("Fin Proceso Replicar Cotizaciones", 1)

        Return True
    End Function

    ''' <summary>
    ''' Follows obtenerEstatusCotizacion for bookings, with two differences: "InProcess" is skipped
    ''' as well as "Open", and the service's status text goes through Utils.traducir_estado before
    ''' it is stored.
    ''' </summary>
    Public Function obtenerEstatusReserva(ByVal start_date As String, ByVal end_date As String, ByVal parametros As Parametros, ByVal access_key As Integer) As Boolean
        Dim util As Utils = New Utils
        Dim servicios_db As ServiciosDB = New ServiciosDB

        Dim lista_reserva_actualizar As New List(Of ApiTramitesWelnofen.Reserva)
        Dim strReservaStatus As String = ""
        Dim reservaReq As New MagayaWS.GetTransactionRequest
        reservaReq.access_key = access_key 'Codigo de Acceso recibido en la funcion StartSession del WS
        reservaReq.type = "BK"


        util.SysLog("Inicia Proceso Replicar Estatus Reserva", 1)

        Try
            util.SysLog("Buscar estatus reservaciones modificados", 1)
            Dim listaUUID As List(Of String) = New List(Of String)
            listaUUID = servicios_db.obtenerEstatusBdReserva(parametros)
            For Each uid As String In listaUUID
                strReservaStatus = GetBookingStatus(reservaReq.access_key, reservaReq.type, uid)
                Dim reservaUpdate As Reserva = New Reserva
                If (strReservaStatus IsNot Nothing And strReservaStatus <> "" And strReservaStatus <> "Open" And strReservaStatus <> "InProcess") Then
                    ' The translated value, not the raw status, is both stored and logged.
                    reservaUpdate.estado = Utils.traducir_estado(strReservaStatus)
                    reservaUpdate.Guid = uid
                    util.SysLog("UID: " + reservaUpdate.Guid + " EstatusReserva: " + reservaUpdate.estado, 1)
                    lista_reserva_actualizar.Add(reservaUpdate)
                End If
            Next

            ' One batch write after the loop; an exception while looking up statuses leaves every
            ' booking unchanged.
            servicios_db.actualizarEstatusReservaciones(lista_reserva_actualizar, parametros)
        Catch ex As Exception
            util.SysLog("Error en método Main.procesarReserva: " + ex.Message, 2)
        End Try

        util.SysLog("Fin Proceso Replicar Reserva", 1)

        Return True
    End Function

End Class
