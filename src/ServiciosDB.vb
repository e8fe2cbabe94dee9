' Copies shipments, quotations, status changes and cancellations into a database through ODBC
' stored procedures, and reads back lists of quotation and reservation GUIDs. Each public method
' opens its own connection through Conexion, walks its input list and calls one procedure per
' item. It then reads a result row whose first column is an error number (above zero means
' failure) and whose second is a message. Outcomes go to addBitacora with a per-call List(Of
' Bitacora), and each method's Finally passes that list to ingresaBitacoraBD on the same
' connection before cerrarConexion runs. ingresaTramites, guardarCotizaciones and both status
' updates give each item its own transaction.
Imports System.Data.Odbc
Imports System.Text.Encoding

''' <summary>
''' Holds no fields: every method builds its own Conexion, Utils and audit list, so calls share
''' nothing but the database and can run in any order. The write methods start from a parameter
''' object; the two obtenerEstatus methods take only the connection parameters and return GUID
''' lists.
''' </summary>
Public Class ServiciosDB

    ''' <summary>
    ''' Writes each shipment header, then, on the same transaction, its commission, charges,
    ''' observations and costs, and commits once per shipment. Returns False only for a null or
    ''' empty list and True in every other case, even when the connection fails or every shipment is
    ''' rolled back, so the outcome per shipment is found only in the log and in the audit rows
    ''' written from listaBitacora.
    ''' </summary>
    Public Function ingresaTramites(listaTramites As List(Of Tramite), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        ' Returns before any connection is opened, so no audit rows are written and neither the
        ' start nor the end message is logged.
        If listaTramites Is Nothing OrElse listaTramites.Count = 0 Then
            funciones.SysLog("No hay trámites para procesar", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Guardar Embarques", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            ' If the connection could not be opened, no shipment is processed, yet the Finally
            ' still runs ingresaBitacoraBD with an empty list and cerrarConexion with Nothing, and
            ' the method returns True.
            If Not conBD Is Nothing Then

                'Barremos los tramites 
                For Each tramite As Tramite In listaTramites

                    ' Declared outside the Try so both Catch blocks can close whatever reader is
                    ' open at the moment of failure; the same variable is reused for every
                    ' procedure call of this shipment.
                    Dim recordset As OdbcDataReader = Nothing
                    Dim tranTramite As OdbcTransaction

                    ' One transaction per shipment, so one shipment's failure never undoes
                    ' another's. BeginTransaction sits outside the inner Try: if it throws,
                    ' control jumps to the outer Catch and the remaining shipments in the list are
                    ' not processed.
                    tranTramite = conBD.BeginTransaction

                    Try
                        funciones.SysLog("Embarque a guardar en BD - GUID: " & tramite.Guid & " Tipo Transaccion: " & IIf(tramite.TipoTransaccion = "I", "Ingreso", "Actualización"), 1)

                        Dim recorderInsertTramite As OdbcCommand
                        recorderInsertTramite = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)}")

                        recorderInsertTramite.CommandType = CommandType.StoredProcedure
                        recorderInsertTramite.Connection = conBD
                        recorderInsertTramite.Parameters.AddWithValue("@guid_magaya", tramite.Guid)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_magaya", tramite.NumEmbarque)
                        recorderInsertTramite.Parameters.AddWithValue("@tipo_transacccion", tramite.TipoTransaccion)
                        recorderInsertTramite.Parameters.AddWithValue("@ruc_cliente", tramite.RucCliente)
                        recorderInsertTramite.Parameters.AddWithValue("@nombre_oficial", tramite.NombreUsuario)
                        ' In VB a String compared = Nothing is True for both a null and an empty
                        ' string, so either is sent as an empty string rather than as a database
                        ' null.
                        recorderInsertTramite.Parameters.AddWithValue("@pedido", IIf(tramite.Pedido = Nothing, "", tramite.Pedido))
                        recorderInsertTramite.Parameters.AddWithValue("@producto", IIf(tramite.Producto = Nothing, "", tramite.Producto))
                        ' A Date compared = Nothing matches its default value (DateTime.MinValue),
                        ' so an unset date is sent as DBNull instead of that minimum date; the
                        ' next four dates follow the same rule.
                        recorderInsertTramite.Parameters.AddWithValue("@fecha", IIf(tramite.Fecha = Nothing, DBNull.Value, tramite.Fecha))
                        recorderInsertTramite.Parameters.AddWithValue("@fecha_embarque_plan", IIf(tramite.FechaEstimadaEmbarque = Nothing, DBNull.Value, tramite.FechaEstimadaEmbarque))
                        recorderInsertTramite.Parameters.AddWithValue("@fecha_llegada_plan", IIf(tramite.FechaEstimadaLlegada = Nothing, DBNull.Value, tramite.FechaEstimadaLlegada))
                        recorderInsertTramite.Parameters.AddWithValue("@fecha_embarque_real", IIf(tramite.FechaEmbarque = Nothing, DBNull.Value, tramite.FechaEmbarque))
                        recorderInsertTramite.Parameters.AddWithValue("@fecha_llegada_real", IIf(tramite.FechaLlegada = Nothing, DBNull.Value, tramite.FechaLlegada))
                        recorderInsertTramite.Parameters.AddWithValue("@via_embarque", tramite.ViaEmbarque)
                        ' IIf evaluates both branches before choosing, so Reserva.Cotizacion is
                        ' read even when ExisteCotizacion is False; a null Reserva or Cotizacion
                        ' throws NullReferenceException, which the general Catch turns into a
                        ' rollback of this shipment. The same holds for dias_libres,
                        ' exoneracion_garantia and vendedor, while numero_reserva and
                        ' numero_cotizacion read them with no guard at all.
                        recorderInsertTramite.Parameters.AddWithValue("@codigo_incoterms", IIf(tramite.ExisteCotizacion = False, "", tramite.Reserva.Cotizacion.Incoterm))
                        recorderInsertTramite.Parameters.AddWithValue("@codigo_etapa", tramite.Estado)
                        recorderInsertTramite.Parameters.AddWithValue("@bit_revisionTarifas", tramite.ListoFacturar)
                        recorderInsertTramite.Parameters.AddWithValue("@expedidor", tramite.Expedidor)
                        recorderInsertTramite.Parameters.AddWithValue("@puerto_embarque", tramite.PuertoEmbarque)
                        recorderInsertTramite.Parameters.AddWithValue("@puerto_destino", tramite.PuertoDestino)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_guia", tramite.NumeroGuia)
                        recorderInsertTramite.Parameters.AddWithValue("@contenedor", tramite.Contenedor)
                        recorderInsertTramite.Parameters.AddWithValue("@bultos", tramite.Bultos)
                        recorderInsertTramite.Parameters.AddWithValue("@volumen", tramite.Volumen)
                        recorderInsertTramite.Parameters.AddWithValue("@peso_bruto", tramite.PesoBruto)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_reserva", tramite.Reserva.Numero)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_cotizacion", tramite.Reserva.Cotizacion.Numero)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_embarque_master", tramite.NumEmbarquePadre)
                        recorderInsertTramite.Parameters.AddWithValue("@tipo_carga", tramite.TipoCarga)
                        recorderInsertTramite.Parameters.AddWithValue("@gasto_embarque_master", tramite.Gasto)
                        recorderInsertTramite.Parameters.AddWithValue("@numero_blguia_master", IIf(tramite.NumeroBlguiaMaster = Nothing, "", tramite.NumeroBlguiaMaster))
                        recorderInsertTramite.Parameters.AddWithValue("@bit_opcionFree", tramite.OpcionFree)
                        recorderInsertTramite.Parameters.AddWithValue("@dias_libres", IIf(tramite.ExisteCotizacion = False, "", tramite.Reserva.Cotizacion.DiaLibre))
                        recorderInsertTramite.Parameters.AddWithValue("@exoneracion_garantia", IIf(tramite.ExisteCotizacion = False, "", tramite.Reserva.Cotizacion.ExoneracionGarantia))
                        recorderInsertTramite.Parameters.AddWithValue("@forma_pago", tramite.FormaPago)
                        recorderInsertTramite.Parameters.AddWithValue("@directo", tramite.Directo)
                        recorderInsertTramite.Parameters.AddWithValue("@mrn", tramite.Mrn)
                        recorderInsertTramite.Parameters.AddWithValue("@modo_transportacion", tramite.Modo)
                        recorderInsertTramite.Parameters.AddWithValue("@vendedor", IIf(tramite.ExisteCotizacion = False, "", tramite.Reserva.Cotizacion.Vendedor))
                        recorderInsertTramite.Parameters.AddWithValue("@doc_completa", tramite.doc_completa)
                        ' Nested IIf: without a quotation the value is DBNull; with one, a default
                        ' reservation date is also DBNull, otherwise the date itself. Because IIf
                        ' evaluates every argument, tramite.Reserva is still dereferenced in the
                        ' first case.
                        recorderInsertTramite.Parameters.AddWithValue("@fecha_colocacionreal_reserva", IIf(tramite.ExisteCotizacion = False, DBNull.Value, IIf(tramite.Reserva.fecha_colocacionreal_reserva = Nothing, DBNull.Value, tramite.Reserva.fecha_colocacionreal_reserva)))
                        recorderInsertTramite.Parameters.AddWithValue("@nombre_agente_carga", tramite.NombreAgenteCarga)
                        recorderInsertTramite.Parameters.AddWithValue("@nombre_agente_destino", tramite.NombreAgenteDestino)
                        recorderInsertTramite.Parameters.AddWithValue("@peso", tramite.Peso)
                        recorderInsertTramite.Parameters.AddWithValue("@transportista", tramite.Transportista)
                        recorderInsertTramite.Parameters.AddWithValue("@emitidoPor", tramite.EmitidoPor)
                        recorderInsertTramite.Parameters.AddWithValue("@categoria_Valraria", tramite.CategoriaValraria)
                        recorderInsertTramite.Parameters.AddWithValue("@customer_service", tramite.CustomerService)
                        recorderInsertTramite.Parameters.AddWithValue("@agilidad", tramite.Agilidad)
                        recorderInsertTramite.Parameters.AddWithValue("@comunicacion", tramite.Comunicacion)
                        recorderInsertTramite.Parameters.AddWithValue("@resolucion", tramite.Resolucion)

                        ' A command run on a connection with a pending local transaction must
                        ' carry that transaction, or the ODBC provider throws
                        ' InvalidOperationException when the command executes; every later command
                        ' in this loop is set the same way.
                        recorderInsertTramite.Transaction = tranTramite

                        recordset = recorderInsertTramite.ExecuteReader

                        ' numError starts at 1 so that a procedure returning no row counts as a
                        ' failure and rolls the shipment back; idTramiteFacturado starts at 0,
                        ' meaning not invoiced.
                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""
                        Dim idTramite As String = Nothing
                        Dim idTramiteFacturado As Integer = 0

                        ' Expects four columns: integer error, string message, string shipment id,
                        ' integer invoiced flag. If several rows come back, the last row's values
                        ' win. GetString and GetInt32 throw on DBNull, so a null in any column
                        ' sends the shipment to the Catch path and rollback instead of the error
                        ' branch below.
                        While recordset.Read()
                            numError = recordset.GetInt32(0)
                            mensajeError = recordset.GetString(1)
                            idTramite = recordset.GetString(2)
                            idTramiteFacturado = recordset.GetInt32(3)
                        End While

                        ' The reader is closed before any further command runs on this connection,
                        ' because every following call reuses conBD and the same transaction.
                        recordset.Close()

                        funciones.SysLog("Número trámite Welnofen: " & idTramite, 1)

                        ' Only a number above zero is an error; zero or a negative number is
                        ' success. Example: a row (3, msg, id, 0) rolls back, logs msg and records
                        ' an audit entry with numError 3 and an empty id, and nothing else is
                        ' written for that shipment.
                        If numError > 0 Then
                            tranTramite.Rollback()
                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN: " & tramite.NumEmbarque & ". UID: " & tramite.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN. Tipo Trans: " & IIf(tramite.TipoTransaccion = "I", "Ingreso", "Actualización") & ". " & mensajeError, 1, "", numError)
                        Else

                            ' The success entry for the header is recorded before any child row is
                            ' attempted, so if a later exception rolls the shipment back, both
                            ' this entry and the failure entry reach the audit table.
                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, ("Trámite Cabecera Guardado Correctamente. Tipo Trans: " & IIf(tramite.TipoTransaccion = "I", "Ingreso", "Actualización")), 0, idTramite, 0)

                            If idTramiteFacturado = 0 Then

                                '1 Creamos el comisionista
                                If idTramite Is Nothing = False Then
                                    Dim recorderInsertComision As OdbcCommand

                                    ' Three positional parameters: the header id returned above,
                                    ' the commission and the cargo agent's RUC.
                                    recorderInsertComision = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_SERVICIOS_COMISION (?,?,?)}")
                                    recorderInsertComision.CommandType = CommandType.StoredProcedure
                                    recorderInsertComision.Connection = conBD
                                    recorderInsertComision.Parameters.AddWithValue("@id_tramite", idTramite)
                                    recorderInsertComision.Parameters.AddWithValue("@comision", tramite.Comision)
                                    recorderInsertComision.Parameters.AddWithValue("@coloader_cliente", tramite.RucAgenteCarga)
                                    recorderInsertComision.Transaction = tranTramite

                                    ' This call has no Try of its own, so an exception here goes
                                    ' to the shipment-level Catch and rolls back the header
                                    ' together with anything written so far.
                                    recordset = recorderInsertComision.ExecuteReader

                                    numError = 1
                                    mensajeError = ""

                                    While recordset.Read()
                                        numError = recordset.GetInt32(0)
                                        mensajeError = recordset.GetString(1)
                                    End While

                                    recordset.Close()

                                    ' A commission error is logged and recorded but does not roll
                                    ' back; the charges and the commit still follow.
                                    If numError > 0 Then

                                        funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_SERVICIOS_COMISION, Trámite : " & idTramite & ". Comision: " & tramite.Comision & ". " & mensajeError, 2)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.Comision, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_SERVICIOS_COMISION: " & mensajeError, 1, idTramite, numError)
                                    Else
                                        funciones.SysLog("Comision, " & mensajeError, 1)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.Comision, "Comision Guardado Correctamente", 0, idTramite, 0)
                                    End If
                                End If


                                '2 Creamos los cargos
                                If idTramite Is Nothing = False And tramite.ListaCargos Is Nothing = False Then

                                    For Each cargo As Cargo In tramite.ListaCargos

                                        Try
                                            funciones.SysLog("Cargo a guardar en BD: " & cargo.codProducto, 1)

                                            Dim recorderInsertCargo As OdbcCommand

                                            ' Nineteen positional markers, filled by the nineteen
                                            ' parameters below in the same order.
                                            recorderInsertCargo = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_SERVICIOS(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)}")

                                            recorderInsertCargo.CommandType = CommandType.StoredProcedure
                                            recorderInsertCargo.Connection = conBD
                                            recorderInsertCargo.Parameters.AddWithValue("@id_tramite", idTramite)
                                            recorderInsertCargo.Parameters.AddWithValue("@codigo_producto", cargo.codProducto)
                                            recorderInsertCargo.Parameters.AddWithValue("@tipo_cargo", cargo.tipoCargo)
                                            recorderInsertCargo.Parameters.AddWithValue("@ruc_cliente", cargo.rucCliente)
                                            recorderInsertCargo.Parameters.AddWithValue("@nombre_oficial", cargo.nombreOficial)
                                            recorderInsertCargo.Parameters.AddWithValue("@cantidad", cargo.cantidad)
                                            recorderInsertCargo.Parameters.AddWithValue("@costo", cargo.costo)
                                            recorderInsertCargo.Parameters.AddWithValue("@precio", cargo.precio)
                                            recorderInsertCargo.Parameters.AddWithValue("@costo_minimo", cargo.costoMinimo)
                                            recorderInsertCargo.Parameters.AddWithValue("@precio_minimo", cargo.precioMinimo)
                                            recorderInsertCargo.Parameters.AddWithValue("@codigo_divisa", cargo.codigoDivisa)
                                            recorderInsertCargo.Parameters.AddWithValue("@cambio_divisa", cargo.cambioDivisa)
                                            recorderInsertCargo.Parameters.AddWithValue("@mostrar_doc", cargo.mostrarDoc)
                                            recorderInsertCargo.Parameters.AddWithValue("@bit_transmision", cargo.transmision)
                                            recorderInsertCargo.Parameters.AddWithValue("@bit_prepagado", cargo.prepagado)
                                            recorderInsertCargo.Parameters.AddWithValue("@nota", IIf(cargo.nota = Nothing, "", cargo.nota))
                                            recorderInsertCargo.Parameters.AddWithValue("@ordenar", cargo.ordenar)
                                            recorderInsertCargo.Parameters.AddWithValue("@id_pc", cargo.idPc)
                                            recorderInsertCargo.Parameters.AddWithValue("@bit_iva", cargo.flag_iva)

                                            recorderInsertCargo.Transaction = tranTramite

                                            ' The reader variable is shared with the header, so
                                            ' the Finally below and the shipment-level Catch close
                                            ' whichever reader this call opened.
                                            recordset = recorderInsertCargo.ExecuteReader

                                            numError = 1
                                            mensajeError = ""

                                            While recordset.Read()
                                                numError = recordset.GetInt32(0)
                                                mensajeError = recordset.GetString(1)
                                            End While

                                            recordset.Close()

                                            If numError > 0 Then

                                                funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_SERVICIOS, Trámite : " & idTramite & ". Cargo: " & cargo.codProducto & ". " & mensajeError, 2)
                                                funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_SERVICIOS: " & mensajeError, 1, idTramite, numError)
                                            Else
                                                funciones.SysLog("Cargo guardado correctamente", 1)
                                                funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Cargo Guardado Correctamente", 0, idTramite, 0)
                                            End If
                                        Catch ex As OdbcException
                                            funciones.SysLog("Error odbc al procesar servicio: " & cargo.codProducto & ". Cod Tramite BD: " & idTramite & ". " & ex.Errors(0).Message, 2)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error odbc al procesar servicio: " & ex.Errors(0).Message, 1, idTramite, 0)
                                        Catch ex As Exception
                                            funciones.SysLog("Error general al procesar servicio: " & cargo.codProducto & ". Cod Tramite BD: " & idTramite & ". " & ex.Message, 2)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error general al procesar servicio: " & ex.Message, 1, idTramite, 0)
                                        Finally
                                            recordset.Close()
                                        End Try

                                    Next

                                End If

                            Else
                                ' An invoiced shipment is logged at the error level and recorded
                                ' with the error flag 1 and the procedure's message, although the
                                ' transaction is not rolled back and commits after observations
                                ' and costs.
                                funciones.SysLog("Tramite de Servicio Facturado: " & idTramiteFacturado & ". Cod Tramite BD: " & idTramite & ". " & mensajeError, 2)
                                funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, " Tramite de Servicio Facturado: " & mensajeError, 1, idTramite, 0)
                            End If

                            '3 Creamos las observaciones
                            If idTramite Is Nothing = False And tramite.ListaEventos Is Nothing = False Then

                                For Each observacion As Evento In tramite.ListaEventos

                                    Try
                                        funciones.SysLog("Observación a guardar en BD: " & observacion.Nombre, 1)

                                        Dim recorderInsertServicio As OdbcCommand

                                        ' Eight positional markers; the order below must match the
                                        ' procedure signature.
                                        recorderInsertServicio = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_OBSERVACIONES(?,?,?,?,?,?,?,?)}")

                                        recorderInsertServicio.CommandType = CommandType.StoredProcedure
                                        recorderInsertServicio.Connection = conBD
                                        recorderInsertServicio.Parameters.AddWithValue("@id_tramite", idTramite)
                                        ' A default Date is sent as DBNull, the same rule as the
                                        ' header dates.
                                        recorderInsertServicio.Parameters.AddWithValue("@fecha_observacion", IIf(observacion.Fecha = Nothing, DBNull.Value, observacion.Fecha))
                                        recorderInsertServicio.Parameters.AddWithValue("@id_tipo_observacion", observacion.Tipo)
                                        recorderInsertServicio.Parameters.AddWithValue("@nombre", observacion.Nombre)
                                        recorderInsertServicio.Parameters.AddWithValue("@observacion", observacion.Detalle)
                                        recorderInsertServicio.Parameters.AddWithValue("@nombre_usuario", observacion.Usuario)
                                        recorderInsertServicio.Parameters.AddWithValue("@id_pc", observacion.IdPc)
                                        recorderInsertServicio.Parameters.AddWithValue("@incluir_seguimiento", observacion.IncluirSeguimiento)

                                        recorderInsertServicio.Transaction = tranTramite

                                        recordset = recorderInsertServicio.ExecuteReader

                                        numError = 1
                                        mensajeError = ""

                                        While recordset.Read()
                                            numError = recordset.GetInt32(0)
                                            mensajeError = recordset.GetString(1)
                                        End While

                                        recordset.Close()

                                        If numError > 0 Then

                                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_OBSERVACIONES, Trámite : " & idTramite & ". Observación: " & observacion.Nombre & ". " & mensajeError, 2)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_OBSERVACIONES: " & mensajeError, 1, idTramite, numError)
                                        Else
                                            funciones.SysLog("Observación guardada correctamente", 1)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Observación Guardada Correctamente", 0, idTramite, 0)
                                        End If
                                    Catch ex As OdbcException
                                        funciones.SysLog("Error odbc al procesar observación: " & observacion.Nombre & ". Cod Tramite BD: " & idTramite & ". " & ex.Errors(0).Message, 2)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error odbc al procesar observación: " & ex.Errors(0).Message, 1, idTramite, 0)
                                    Catch ex As Exception
                                        funciones.SysLog("Error general al procesar observación: " & observacion.Nombre & ". Cod Tramite BD: " & idTramite & ". " & ex.Message, 2)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error general al procesar observación: " & ex.Message, 1, idTramite, 0)
                                    Finally
                                        recordset.Close()
                                    End Try
                                Next

                            End If

                            '4 Eliminamos y Creamos los costos
                            If idTramite Is Nothing = False And tramite.ListaCostos Is Nothing = False AndAlso tramite.ListaCostos.Count > 0 Then

                                funciones.SysLog("Eliminando costos en BD para tramite " & idTramite, 1)

                                'Eliminamos los costos para el trámite
                                Dim tTransaccion As Integer
                                Dim recorderDeleteCostos As OdbcCommand
                                ' Existing costs are deleted before the new ones are inserted,
                                ' inside the shipment transaction, so a later rollback restores
                                ' them. The delete has no Try of its own: if it throws, the whole
                                ' shipment rolls back.
                                recorderDeleteCostos = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ELIMINAR_COSTOS(?)}")
                                recorderDeleteCostos.CommandType = CommandType.StoredProcedure
                                recorderDeleteCostos.Connection = conBD
                                recorderDeleteCostos.Parameters.AddWithValue("@id_tramite", idTramite)
                                recorderDeleteCostos.Transaction = tranTramite

                                ' The value returned is only logged; what an ODBC driver reports
                                ' as rows affected for a procedure call varies.
                                tTransaccion = recorderDeleteCostos.ExecuteNonQuery

                                funciones.SysLog("Total Costos eliminados: " & tTransaccion, 1)
                                funciones.SysLog("Creando costos en BD", 1)

                                'Creamos los costos
                                For Each costo As Cargo In tramite.ListaCostos

                                    Try
                                        funciones.SysLog("Costo a guardar en BD: " & costo.descProducto, 1)

                                        Dim recorderInsertCosto As OdbcCommand

                                        ' Fourteen positional markers for the fourteen parameters
                                        ' below.
                                        recorderInsertCosto = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_COSTOS(?,?,?,?,?,?,?,?,?,?,?,?,?,?)}")

                                        recorderInsertCosto.CommandType = CommandType.StoredProcedure
                                        recorderInsertCosto.Connection = conBD
                                        recorderInsertCosto.Parameters.AddWithValue("@id_tramite", idTramite)
                                        recorderInsertCosto.Parameters.AddWithValue("@codigo_producto", costo.codProducto)
                                        recorderInsertCosto.Parameters.AddWithValue("@desc_producto", costo.descProducto)
                                        recorderInsertCosto.Parameters.AddWithValue("@rubro_relacionado", costo.rubroRelacionado)
                                        recorderInsertCosto.Parameters.AddWithValue("@cantidad", costo.cantidad)
                                        recorderInsertCosto.Parameters.AddWithValue("@precio", costo.precio)
                                        recorderInsertCosto.Parameters.AddWithValue("@porcentaje_iva", costo.porcentajeIva)
                                        recorderInsertCosto.Parameters.AddWithValue("@valor_iva", costo.valorIva)
                                        recorderInsertCosto.Parameters.AddWithValue("@codigo_divisa", costo.codigoDivisa)
                                        recorderInsertCosto.Parameters.AddWithValue("@cambio_divisa", costo.cambioDivisa)
                                        recorderInsertCosto.Parameters.AddWithValue("@nombre_usuario", costo.nombreOficial)
                                        ' Unlike the charge note, nota is passed without turning
                                        ' Nothing into an empty string.
                                        recorderInsertCosto.Parameters.AddWithValue("@nota", costo.nota)
                                        recorderInsertCosto.Parameters.AddWithValue("@bit_transmision", costo.transmision)
                                        recorderInsertCosto.Parameters.AddWithValue("@aplicar_a", costo.aplicar_a)

                                        recorderInsertCosto.Transaction = tranTramite

                                        recordset = recorderInsertCosto.ExecuteReader

                                        numError = 1
                                        mensajeError = ""

                                        While recordset.Read()
                                            numError = recordset.GetInt32(0)
                                            mensajeError = recordset.GetString(1)
                                        End While

                                        recordset.Close()

                                        If numError > 0 Then

                                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_COSTOS, Trámite : " & idTramite & ". Costo: " & costo.descProducto & ". " & mensajeError, 2)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_COSTOS: " & mensajeError, 1, idTramite, numError)
                                        Else
                                            funciones.SysLog("Costo guardado correctamente", 1)
                                            funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Costo Guardado Correctamente", 0, idTramite, 0)
                                        End If
                                    Catch ex As OdbcException
                                        funciones.SysLog("Error odbc al procesar costo: " & costo.descProducto & ". Cod Tramite BD: " & idTramite & ". " & ex.Errors(0).Message, 2)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error odbc al procesar costo: " & ex.Errors(0).Message, 1, idTramite, 0)
                                    Catch ex As Exception
                                        funciones.SysLog("Error general al procesar costo: " & costo.descProducto & ". Cod Tramite BD: " & idTramite & ". " & ex.Message, 2)
                                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error general al procesar costo: " & ex.Message, 1, idTramite, 0)
                                    Finally
                                        recordset.Close()
                                    End Try
                                Next

                            End If

                            ' Reached only when the header succeeded; errors recorded for the
                            ' commission or for single charges, observations or costs do not stop
                            ' the commit.
                            tranTramite.Commit()

                        End If



                    Catch ex As OdbcException

                        ' Undoes the header and every child row written so far for this shipment.
                        ' The audit entry carries no ERP id, because the header's id is not kept
                        ' at this level. A reader left open would make the rollback fail.
                        If recordset IsNot Nothing Then recordset.Close()
                        tranTramite.Rollback()

                        funciones.SysLog("Error odbc al procesar tramite: " & tramite.NumEmbarque & ". UID: " & tramite.Guid & ". " & ex.Errors(0).Message, 2)
                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error odbc al procesar tramite: " & ex.Errors(0).Message, 1, "", 0)

                    Catch ex As Exception

                        If recordset IsNot Nothing Then recordset.Close()
                        tranTramite.Rollback()

                        funciones.SysLog("Error general al procesar tramite: " & tramite.NumEmbarque & ". UID: " & tramite.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, tramite.Guid, tramite.NumEmbarque, "Error general al procesar tramite: " & ex.Message, 1, "", 0)

                    End Try

                Next

            End If

        Catch ex As Exception
            ' Catches what escapes the per-shipment Try, such as a failure in BeginTransaction;
            ' the remaining shipments are skipped but the Finally still saves the audit rows
            ' gathered so far.
            funciones.SysLog("Error general: " & ex.Message, 2)

        Finally

            funciones.SysLog("Fin Guardar Embarques", 1)

            ' The audit rows go in after all shipments and outside any transaction, so rolled-back
            ' shipments keep their entries. This call must come before cerrarConexion, because it
            ' writes on the same connection.
            ingresaBitacoraBD(listaBitacora, conBD)

            'Cerramos BD
            conexionDB.cerrarConexion(conBD)

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Cancels each shipment by its GUID through one procedure call per item, without an explicit
    ''' transaction, so each call stands alone and one failure does not stop the loop. Returns False
    ''' only for a null or empty list, True otherwise.
    ''' </summary>
    Public Function anulaTramites(listaTransacciones As List(Of Transaccion), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        If listaTransacciones Is Nothing OrElse listaTransacciones.Count = 0 Then
            funciones.SysLog("No hay trámites para anular", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Anular Embarques en BD", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                'Barremos los tramites 
                For Each transaccion As Transaccion In listaTransacciones

                    Try
                        funciones.SysLog("Embarque a anular en BD - GUID: " & transaccion.Guid & " Tipo Transaccion: ANULACION", 1)

                        Dim recorderDeleteTramite As OdbcCommand
                        recorderDeleteTramite = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_TRAMITE(?,?)}")

                        recorderDeleteTramite.CommandType = CommandType.StoredProcedure
                        recorderDeleteTramite.Connection = conBD
                        recorderDeleteTramite.Parameters.AddWithValue("@guid_magaya", transaccion.Guid)
                        ' A default Date is sent as DBNull.
                        recorderDeleteTramite.Parameters.AddWithValue("@fecha", IIf(transaccion.Fecha = Nothing, DBNull.Value, transaccion.Fecha))

                        Dim recordsetDeleteTramite As OdbcDataReader
                        ' numError starts at 1 below, so a procedure that returns no row is
                        ' recorded as a failure with idTramite left as Nothing.
                        recordsetDeleteTramite = recorderDeleteTramite.ExecuteReader

                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""
                        Dim idTramite As String = Nothing

                        While recordsetDeleteTramite.Read()
                            numError = recordsetDeleteTramite.GetInt32(0)
                            mensajeError = recordsetDeleteTramite.GetString(1)
                            ' The returned id is used for both the number slot and the id slot of
                            ' the audit entry; GetString throws on a null id, which leads to the
                            ' Catch below.
                            idTramite = recordsetDeleteTramite.GetString(2)

                        End While

                        recordsetDeleteTramite.Close()

                        ' No rollback is needed here, because no transaction was started for this
                        ' call.
                        If numError > 0 Then

                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_TRAMITE, Trámite : " & idTramite & ". GIUD: " & transaccion.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, transaccion.Guid, idTramite, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_TRAMITE: " & mensajeError, 1, idTramite, numError)
                        Else
                            funciones.SysLog("Embarque anulado correctamente", 1)
                            funciones.addBitacora(listaBitacora, transaccion.Guid, idTramite, "Tramite Anulado Correctamente", 0, idTramite, 0)

                        End If
                    Catch ex As OdbcException
                        funciones.SysLog("Error odbc al anular embarque en Welnofen: " & transaccion.Guid & ". " & ex.Errors(0).Message, 2)
                        ' After an exception no id is known, so the GUID fills the number slot and
                        ' the literal ANULACION fills the id slot.
                        funciones.addBitacora(listaBitacora, transaccion.Guid, transaccion.Guid, "Error odbc al anular embarque en Welnofen: " & transaccion.Guid & ". " & ex.Errors(0).Message, 1, "ANULACION", 0)

                    Catch ex As Exception
                        funciones.SysLog("Error odbc al anular embarque en Welnofen: " & transaccion.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, transaccion.Guid, transaccion.Guid, "Error odbc al anular embarque en Welnofen: " & transaccion.Guid & ". " & ex.Message, 1, "ANULACION", 0)
                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)
        Finally
            funciones.SysLog("Fin Anular Embarques en BD", 1)
            ingresaBitacoraBD(listaBitacora, conBD)
            'Cerramos BD
            conexionDB.cerrarConexion(conBD)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes each collected audit entry through one procedure call on the connection the caller
    ''' passes in; it neither opens nor closes that connection, and uses no transaction. Returns
    ''' False only for a null or empty list and True otherwise, even when the connection is Nothing
    ''' or every insert fails.
    ''' </summary>
    Public Function ingresaBitacoraBD(listaBitacora As List(Of Bitacora), con As OdbcConnection) As Boolean

        Dim funciones As New Utils

        If listaBitacora Is Nothing OrElse listaBitacora.Count = 0 Then
            funciones.SysLog("No se crearon registros en la bitácora", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Guardar en Bitácora de BD", 1)

            ' With no connection, the entries are not written anywhere; only the start and end
            ' messages are logged.
            If Not con Is Nothing Then

                'Barremos la lista de bitácora
                For Each bit As Bitacora In listaBitacora

                    ' One Try per entry, so a failed insert is logged and the rest still go in;
                    ' failed entries are not retried.
                    Try

                        Dim recorderInsertBitacora As OdbcCommand
                        ' Seven positional markers, filled below in this order: id, number, GUID,
                        ' success message, error flag, error number, error message.
                        recorderInsertBitacora = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_BITACORA(?,?,?,?,?,?,?)}")
                        recorderInsertBitacora.CommandType = CommandType.StoredProcedure
                        recorderInsertBitacora.Connection = con


                        ' Each of these four fields is sent as DBNull when it equals Nothing for
                        ' its type: a null or empty string, or 0 for a number.
                        recorderInsertBitacora.Parameters.AddWithValue("@id_tramite", IIf(bit.IdTramite = Nothing, DBNull.Value, bit.IdTramite))
                        recorderInsertBitacora.Parameters.AddWithValue("@numero_magaya", bit.NumMagaya)
                        recorderInsertBitacora.Parameters.AddWithValue("@guid_magaya", bit.UidMagaya)
                        recorderInsertBitacora.Parameters.AddWithValue("@mensaje_exito", IIf(bit.MensajeExito = Nothing, DBNull.Value, bit.MensajeExito))
                        recorderInsertBitacora.Parameters.AddWithValue("@bit_error", bit.EsError)
                        recorderInsertBitacora.Parameters.AddWithValue("@numero_error", IIf(bit.NumError = Nothing, DBNull.Value, bit.NumError))
                        recorderInsertBitacora.Parameters.AddWithValue("@mensaje_error", IIf(bit.MensajeError = Nothing, DBNull.Value, bit.MensajeError))

                        ' The procedure's result is not read, so, unlike the other calls, no error
                        ' number from it is checked.
                        recorderInsertBitacora.ExecuteNonQuery()

                    Catch ex As OdbcException
                        funciones.SysLog("Error odbc al guardar bitacora: . UID: " & bit.UidMagaya & ". " & ex.Errors(0).Message, 2)
                    Catch ex As Exception
                        funciones.SysLog("Error odbc al guardar bitacora: . UID: " & bit.UidMagaya & ". " & ex.Message, 2)
                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)
        Finally
            funciones.SysLog("Fin Guardar Bitácora de BD", 1)
        End Try
        Return True
    End Function

#Region "Cotizaciones"

    ''' <summary>
    ''' Writes each quotation header and its events under one transaction per quotation, the same
    ''' way ingresaTramites handles shipments, but with an integer id. Returns False only for a null
    ''' or empty list and True otherwise; the audit rows hold the outcome of each quotation.
    ''' </summary>
    Public Function guardarCotizaciones(listaCotizacion As List(Of Cotizacion), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        If listaCotizacion Is Nothing OrElse listaCotizacion.Count = 0 Then
            funciones.SysLog("No hay cotizaciones para procesar", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Guardar cotizaciones", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                'Barremos las cotizaciones 
                For Each cotizacion As Cotizacion In listaCotizacion

                    Dim recordset As OdbcDataReader = Nothing
                    Dim tran As OdbcTransaction

                    ' Outside the inner Try: a failure to start the transaction skips all
                    ' remaining quotations through the outer Catch.
                    tran = conBD.BeginTransaction

                    Try
                        funciones.SysLog("Cotizacion a guardar en BD - GUID: " & cotizacion.Guid & " Tipo Transaccion: " & IIf(cotizacion.TipoTransaccion = "I", "Ingreso", "Actualización"), 1)

                        Dim recorderInsertCotizacion As OdbcCommand
                        ' Forty-nine positional markers, filled by the forty-nine parameters below
                        ' in the same order.
                        recorderInsertCotizacion = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)}")

                        recorderInsertCotizacion.CommandType = CommandType.StoredProcedure
                        recorderInsertCotizacion.Connection = conBD
                        recorderInsertCotizacion.Parameters.AddWithValue("@guid_magaya", cotizacion.Guid)
                        recorderInsertCotizacion.Parameters.AddWithValue("@numero_magaya", cotizacion.Numero)
                        recorderInsertCotizacion.Parameters.AddWithValue("@tipo_query", cotizacion.TipoTransaccion)
                        recorderInsertCotizacion.Parameters.AddWithValue("@tipo", cotizacion.Embalaje)
                        recorderInsertCotizacion.Parameters.AddWithValue("@estado", cotizacion.Estado)
                        ' A default Date goes as DBNull; fechaVencimiento does the same, and
                        ' pricing and exoneracionGarantia go as DBNull when they equal Nothing.
                        recorderInsertCotizacion.Parameters.AddWithValue("@fecha", IIf(cotizacion.Fecha = Nothing, DBNull.Value, cotizacion.Fecha))
                        recorderInsertCotizacion.Parameters.AddWithValue("@nombre_cliente", cotizacion.NombreCliente)
                        recorderInsertCotizacion.Parameters.AddWithValue("@metodo_transporte", cotizacion.Metodo)
                        recorderInsertCotizacion.Parameters.AddWithValue("@tipo_servicio", cotizacion.TipoServicio)
                        recorderInsertCotizacion.Parameters.AddWithValue("@frecuencia", cotizacion.Frecuencia)
                        recorderInsertCotizacion.Parameters.AddWithValue("@pais_origen", cotizacion.PaisOrigen)
                        recorderInsertCotizacion.Parameters.AddWithValue("@pais_destino", cotizacion.PaisDestino)
                        recorderInsertCotizacion.Parameters.AddWithValue("@empleado", cotizacion.Empleado)
                        recorderInsertCotizacion.Parameters.AddWithValue("@vendedor", cotizacion.Vendedor)
                        recorderInsertCotizacion.Parameters.AddWithValue("@ingreso", cotizacion.Ingreso)
                        recorderInsertCotizacion.Parameters.AddWithValue("@gasto", cotizacion.Gasto)
                        recorderInsertCotizacion.Parameters.AddWithValue("@balance", cotizacion.Balance)
                        recorderInsertCotizacion.Parameters.AddWithValue("@emitidoPor", cotizacion.EmitidoPor)
                        recorderInsertCotizacion.Parameters.AddWithValue("@modo_transporte", cotizacion.Modo)
                        recorderInsertCotizacion.Parameters.AddWithValue("@puerto_origen", cotizacion.PuertoOrigen)
                        recorderInsertCotizacion.Parameters.AddWithValue("@puerto_destino", cotizacion.PuertoDestino)
                        recorderInsertCotizacion.Parameters.AddWithValue("@pieza", cotizacion.Pieza)
                        recorderInsertCotizacion.Parameters.AddWithValue("@volumen", cotizacion.Volumen)
                        recorderInsertCotizacion.Parameters.AddWithValue("@peso", cotizacion.Peso)
                        recorderInsertCotizacion.Parameters.AddWithValue("@dia_libre", cotizacion.DiaLibre)
                        recorderInsertCotizacion.Parameters.AddWithValue("@tInternacional", cotizacion.TInternacional)
                        recorderInsertCotizacion.Parameters.AddWithValue("@codigo_incoterms", cotizacion.Incoterm)
                        recorderInsertCotizacion.Parameters.AddWithValue("@minimos", cotizacion.Minimos)
                        recorderInsertCotizacion.Parameters.AddWithValue("@mercancia", cotizacion.Mercancia)
                        recorderInsertCotizacion.Parameters.AddWithValue("@fechaVencimiento", IIf(cotizacion.FechaVencimiento = Nothing, DBNull.Value, cotizacion.FechaVencimiento))
                        recorderInsertCotizacion.Parameters.AddWithValue("@tipoEmbarque", cotizacion.TipoEmbarque)
                        recorderInsertCotizacion.Parameters.AddWithValue("@agenteExterior", cotizacion.NombreAgenteExterior)
                        recorderInsertCotizacion.Parameters.AddWithValue("@descContenedores", cotizacion.DescContenedores)
                        recorderInsertCotizacion.Parameters.AddWithValue("@cantidadContenedor20", cotizacion.CantidadContenedor20)
                        recorderInsertCotizacion.Parameters.AddWithValue("@cantidadContenedor40", cotizacion.CantidadContenedor40)
                        recorderInsertCotizacion.Parameters.AddWithValue("@pricing", IIf(cotizacion.pricing = Nothing, DBNull.Value, cotizacion.pricing))
                        recorderInsertCotizacion.Parameters.AddWithValue("@exoneracionGarantia", IIf(cotizacion.ExoneracionGarantiaCot = Nothing, DBNull.Value, cotizacion.ExoneracionGarantiaCot))
                        recorderInsertCotizacion.Parameters.AddWithValue("@tinterno", cotizacion.tinterno)
                        recorderInsertCotizacion.Parameters.AddWithValue("@transbordo", cotizacion.transbordo)
                        recorderInsertCotizacion.Parameters.AddWithValue("@lineaNaviera", cotizacion.lineaNaviera)
                        recorderInsertCotizacion.Parameters.AddWithValue("@VendedorLiveTrack", cotizacion.VendedorLiveTrack)
                        recorderInsertCotizacion.Parameters.AddWithValue("@SoporteBackup", cotizacion.SoporteBackup)
                        recorderInsertCotizacion.Parameters.AddWithValue("@Proveedor", cotizacion.Proveedor)
                        recorderInsertCotizacion.Parameters.AddWithValue("@TransportistaPrincipal", cotizacion.TransportistaPrincipal)
                        recorderInsertCotizacion.Parameters.AddWithValue("@Agilidad", cotizacion.Agilidad)
                        recorderInsertCotizacion.Parameters.AddWithValue("@Comunicacion", cotizacion.Comunicacion)
                        recorderInsertCotizacion.Parameters.AddWithValue("@Conocimiento", cotizacion.Conocimiento)
                        recorderInsertCotizacion.Parameters.AddWithValue("@CompetitividadPrecio", cotizacion.CompetitividadPrecio)
                        recorderInsertCotizacion.Parameters.AddWithValue("@CompetitividadCondiciones", cotizacion.CompetitividadCondiciones)

                        recorderInsertCotizacion.Transaction = tran

                        recordset = recorderInsertCotizacion.ExecuteReader

                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""
                        Dim id_cotizacion As Integer = 0

                        ' Expects integer error, string message and integer quotation id; the last
                        ' row wins, and a null in any of these throws and leads to rollback.
                        While recordset.Read()
                            numError = recordset.GetInt32(0)
                            mensajeError = recordset.GetString(1)
                            id_cotizacion = recordset.GetInt32(2)
                        End While

                        recordset.Close()

                        funciones.SysLog("Número trámite Welnofen: " & id_cotizacion, 1)

                        ' Example: a row (2, msg, 0) rolls back and records numError 2 with an
                        ' empty id; no events are written.
                        If numError > 0 Then
                            tran.Rollback()
                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION: " & cotizacion.Numero & ". UID: " & cotizacion.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION. Tipo Trans: " & IIf(cotizacion.TipoTransaccion = "I", "Ingreso", "Actualización") & ". " & mensajeError, 1, "", numError)
                        Else

                            ' Recorded before the events, so it stays in the audit list even if an
                            ' event later fails.
                            funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, ("Cotizacion Cabecera Guardado Correctamente. Tipo Trans: " & IIf(cotizacion.TipoTransaccion = "I", "Ingreso", "Actualización")), 0, id_cotizacion, 0)

                            '3 Creamos las observaciones
                            If id_cotizacion > 0 And cotizacion.ListaEventos Is Nothing = False Then

                                For Each observacion As Evento In cotizacion.ListaEventos

                                    ' Per-event Try: a failing event is logged and skipped, and
                                    ' the quotation still commits with the rest.
                                    Try
                                        funciones.SysLog("Evento a guardar en BD: " & id_cotizacion, 1)

                                        Dim recorderInsertServicio As OdbcCommand

                                        recorderInsertServicio = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_EVENTOS(?,?,?,?,?)}")

                                        recorderInsertServicio.CommandType = CommandType.StoredProcedure
                                        recorderInsertServicio.Connection = conBD
                                        recorderInsertServicio.Parameters.AddWithValue("@id_cotizacion", id_cotizacion)
                                        ' Fecha is passed as it is, so a default Date is sent as
                                        ' that value rather than as DBNull.
                                        recorderInsertServicio.Parameters.AddWithValue("@fecha", observacion.Fecha)
                                        recorderInsertServicio.Parameters.AddWithValue("@nombre_evento", observacion.Nombre)
                                        recorderInsertServicio.Parameters.AddWithValue("@incluir_seguimiento", observacion.IncluirSeguimiento)
                                        recorderInsertServicio.Parameters.AddWithValue("@detalle", observacion.Detalle)
                                        recorderInsertServicio.Transaction = tran

                                        recordset = recorderInsertServicio.ExecuteReader

                                        numError = 1
                                        mensajeError = ""

                                        While recordset.Read()
                                            numError = recordset.GetInt32(0)
                                            mensajeError = recordset.GetString(1)
                                        End While

                                        recordset.Close()

                                        If numError > 0 Then

                                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_EVENTOS, Cotizacion : " & id_cotizacion & ". Cargo: " & id_cotizacion & ". " & mensajeError, 2)
                                            funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_EVENTOS: " & mensajeError, 1, id_cotizacion, numError)
                                        Else
                                            funciones.SysLog("Evento guardado correctamente", 1)
                                            funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Evento Guardado Correctamente", 0, id_cotizacion, 0)
                                        End If
                                    Catch ex As OdbcException
                                        funciones.SysLog("Error odbc al procesar evento: " & id_cotizacion & ". Cod Tramite BD: " & id_cotizacion & ". " & ex.Errors(0).Message, 2)
                                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error odbc al procesar evento: " & ex.Errors(0).Message, 1, id_cotizacion, 0)
                                    Catch ex As Exception
                                        funciones.SysLog("Error general al procesar evento: " & id_cotizacion & ". Cod Tramite BD: " & id_cotizacion & ". " & ex.Message, 2)
                                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error general al procesar evento: " & ex.Message, 1, id_cotizacion, 0)
                                    Finally
                                        recordset.Close()
                                    End Try
                                Next

                            End If

                            ' Commits the header and every event that succeeded; event errors do
                            ' not prevent it.
                            tran.Commit()

                        End If

                    Catch ex As OdbcException

                        ' Closing the open reader first lets the connection roll back; the audit
                        ' entry carries no id.
                        If recordset IsNot Nothing Then recordset.Close()
                        tran.Rollback()

                        funciones.SysLog("Error odbc al procesar tramite: " & cotizacion.Numero & ". UID: " & cotizacion.Guid & ". " & ex.Errors(0).Message, 2)
                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error odbc al procesar tramite: " & ex.Errors(0).Message, 1, "", 0)

                    Catch ex As Exception

                        If recordset IsNot Nothing Then recordset.Close()
                        tran.Rollback()

                        funciones.SysLog("Error general al procesar tramite: " & cotizacion.Numero & ". UID: " & cotizacion.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Numero, "Error general al procesar tramite: " & ex.Message, 1, "", 0)

                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)

        Finally

            funciones.SysLog("Fin Guardar Embarques", 1)

            ' Audit rows are saved outside the transactions, on the same connection, before it is
            ' closed.
            ingresaBitacoraBD(listaBitacora, conBD)

            'Cerramos BD
            conexionDB.cerrarConexion(conBD)

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Sends one status change per quotation, each under its own transaction. Success is only
    ''' logged, with no audit entry; failures are rolled back and recorded with the GUID in both the
    ''' number and the id slot. Returns False only for a null or empty list.
    ''' </summary>
    Public Function actualizarEstatusCotizaciones(listaCotizacion As List(Of Cotizacion), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        If listaCotizacion Is Nothing OrElse listaCotizacion.Count = 0 Then
            funciones.SysLog("No hay cotizaciones estatus para procesar", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Actualizar estatus cotizaciones", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                'Barremos las cotizaciones 
                For Each cotizacion As Cotizacion In listaCotizacion

                    Dim tran As OdbcTransaction

                    ' As in the other loops, BeginTransaction is outside the Try, so a failure
                    ' here ends the loop through the outer Catch.
                    tran = conBD.BeginTransaction

                    Try
                        funciones.SysLog("Cotizacion estatus a guardar en BD - GUID: " & cotizacion.Guid, 1)

                        Dim recorderUpdateCotizacion As OdbcCommand
                        recorderUpdateCotizacion = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_COTIZACION(?,?)}")

                        recorderUpdateCotizacion.CommandType = CommandType.StoredProcedure
                        recorderUpdateCotizacion.Connection = conBD
                        recorderUpdateCotizacion.Parameters.AddWithValue("@guid_magaya", cotizacion.Guid)
                        recorderUpdateCotizacion.Parameters.AddWithValue("@estado", cotizacion.Estado)

                        recorderUpdateCotizacion.Transaction = tran

                        Dim recordset As OdbcDataReader
                        recordset = recorderUpdateCotizacion.ExecuteReader

                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""

                        ' Expects integer error and string message; with no row, numError stays 1
                        ' and the change is rolled back.
                        While recordset.Read()
                            numError = recordset.GetInt32(0)
                            mensajeError = recordset.GetString(1)
                        End While

                        recordset.Close()

                        ' Example: a row (1, msg) rolls back and records numError 1; a row (0,
                        ' msg) commits.
                        If numError > 0 Then
                            tran.Rollback()
                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_COTIZACION: " & cotizacion.Estado & ". UID: " & cotizacion.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Guid, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_COTIZACION: " & mensajeError, 1, cotizacion.Guid, numError)
                        Else
                            funciones.SysLog("Cotizacion Estatus Guardado Correctamente: " & cotizacion.Estado & ". UID: " & cotizacion.Guid & ".", 1)
                            tran.Commit()
                        End If

                    Catch ex As OdbcException

                        tran.Rollback()

                        funciones.SysLog("Error odbc al procesar estatus cotizacion: " & cotizacion.Numero & ". UID: " & cotizacion.Guid & ". " & ex.Errors(0).Message, 2)
                        ' After an exception, the literal ACTUALIZACION ESTATUS takes the id slot.
                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Guid, "Error odbc al procesar estatus cotizacion: " & cotizacion.Guid & ". " & ex.Errors(0).Message, 1, "ACTUALIZACION ESTATUS", 0)

                    Catch ex As Exception

                        tran.Rollback()

                        funciones.SysLog("Error general al estatus cotizacion: " & cotizacion.Numero & ". UID: " & cotizacion.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, cotizacion.Guid, cotizacion.Guid, "Error general al estatus cotizacion: " & cotizacion.Guid & ". " & ex.Message, 1, "ACTUALIZACION ESTATUS", 0)

                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)

        Finally

            funciones.SysLog("Fin Actualizar Estatus Cotizaciones", 1)

            ingresaBitacoraBD(listaBitacora, conBD)

            'Cerramos BD
            conexionDB.cerrarConexion(conBD)

        End Try

        Return True
    End Function


#End Region

#Region "Reservaciones"
    ''' <summary>
    ''' Same pattern as actualizarEstatusCotizaciones, for reservations: one transaction and one
    ''' status procedure call per reservation, with audit entries only on failure, and False
    ''' returned only for a null or empty list.
    ''' </summary>
    Public Function actualizarEstatusReservaciones(listaReserva As List(Of Reserva), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        If listaReserva Is Nothing OrElse listaReserva.Count = 0 Then
            funciones.SysLog("No hay reservaciones estatus para procesar", 1)
            Return False
        End If

        Try
            funciones.SysLog("Inicio Actualizar estatus reservaciones", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                'Barremos las reservaciones 
                For Each reserva As Reserva In listaReserva

                    Dim tran As OdbcTransaction

                    tran = conBD.BeginTransaction

                    Try
                        funciones.SysLog("Cotizacion estatus a guardar en BD - GUID: " & reserva.Guid, 1)

                        Dim recorderUpdateReserva As OdbcCommand
                        recorderUpdateReserva = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_RESERVA(?,?)}")

                        recorderUpdateReserva.CommandType = CommandType.StoredProcedure
                        recorderUpdateReserva.Connection = conBD
                        recorderUpdateReserva.Parameters.AddWithValue("@guid_magaya", reserva.Guid)
                        ' Two positional parameters: the reservation GUID and its estado.
                        recorderUpdateReserva.Parameters.AddWithValue("@estado", reserva.estado)

                        recorderUpdateReserva.Transaction = tran

                        Dim recordset As OdbcDataReader
                        recordset = recorderUpdateReserva.ExecuteReader

                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""

                        While recordset.Read()
                            numError = recordset.GetInt32(0)
                            mensajeError = recordset.GetString(1)
                        End While

                        recordset.Close()

                        ' Example: a row (4, msg) rolls back and records numError 4 with the GUID
                        ' as id; a row (0, msg) commits and is only logged.
                        If numError > 0 Then
                            tran.Rollback()
                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_RESERVA: " & reserva.estado & ". UID: " & reserva.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, reserva.Guid, reserva.Guid, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_RESERVA: " & mensajeError, 1, reserva.Guid, numError)
                        Else
                            funciones.SysLog("Reservs Estatus Guardado Correctamente: " & reserva.estado & ". UID: " & reserva.Guid & ".", 1)
                            tran.Commit()
                        End If

                    Catch ex As OdbcException

                        tran.Rollback()

                        funciones.SysLog("Error odbc al procesar estatus reservacion: " & reserva.Numero & ". UID: " & reserva.Guid & ". " & ex.Errors(0).Message, 2)
                        ' After an exception, the GUID fills both identifying slots and the
                        ' literal ACTUALIZACION ESTATUS takes the id slot.
                        funciones.addBitacora(listaBitacora, reserva.Guid, reserva.Guid, "Error odbc al procesar estatus reservacion: " & reserva.Guid & ". " & ex.Errors(0).Message, 1, "ACTUALIZACION ESTATUS", 0)

                    Catch ex As Exception

                        tran.Rollback()

                        funciones.SysLog("Error general al estatus reservacion: " & reserva.Numero & ". UID: " & reserva.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, reserva.Guid, reserva.Guid, "Error general al estatus reservacion: " & reserva.Guid & ". " & ex.Message, 1, "ACTUALIZACION ESTATUS", 0)

                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)

        Finally

            funciones.SysLog("Fin Actualizar Estatus Reservaciones", 1)

            ingresaBitacoraBD(listaBitacora, conBD)

            'Cerramos BD
            conexionDB.cerrarConexion(conBD)

        End Try

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Cancels quotations by GUID the same way anulaTramites cancels shipments: one procedure call
    ''' per item, no explicit transaction, and a loop that continues past failures. Returns False
    ''' only for a null or empty list.
    ''' </summary>
    Public Function anulaCotizaciones(listaTransacciones As List(Of Transaccion), parametros As Parametros) As Boolean

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)

        If listaTransacciones Is Nothing OrElse listaTransacciones.Count = 0 Then
            funciones.SysLog("No hay cotizacion para anular", 1)
            Return False
        End If


        Try
            funciones.SysLog("Inicio Anular Cotizacion en BD", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                'Barremos las cotizaciones 
                For Each transaccion As Transaccion In listaTransacciones

                    Try
                        funciones.SysLog("Cotizacion a anular en BD - GUID: " & transaccion.Guid & " Tipo Transaccion: ANULACION", 1)

                        Dim recorderDeleteCotizacion As OdbcCommand
                        recorderDeleteCotizacion = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_COTIZACION(?,?)}")

                        recorderDeleteCotizacion.CommandType = CommandType.StoredProcedure
                        recorderDeleteCotizacion.Connection = conBD
                        recorderDeleteCotizacion.Parameters.AddWithValue("@guid_magaya", transaccion.Guid)
                        ' A default Date is sent as DBNull.
                        recorderDeleteCotizacion.Parameters.AddWithValue("@fecha", IIf(transaccion.Fecha = Nothing, DBNull.Value, transaccion.Fecha))

                        Dim recordsetDeleteCotizacion As OdbcDataReader
                        recordsetDeleteCotizacion = recorderDeleteCotizacion.ExecuteReader

                        ' A procedure that returns no row counts as a failure, with idCotizacion left
                        ' as Nothing.
                        Dim numError As Integer = 1
                        Dim mensajeError As String = ""
                        Dim idCotizacion As String = Nothing

                        While recordsetDeleteCotizacion.Read()
                            numError = recordsetDeleteCotizacion.GetInt32(0)
                            mensajeError = recordsetDeleteCotizacion.GetString(1)
                            ' GetString throws on a null id, sending the item to the Catch below
                            ' instead of the error branch.
                            idCotizacion = recordsetDeleteCotizacion.GetString(2)

                        End While

                        recordsetDeleteCotizacion.Close()

                        ' Example: a row (5, msg, id) records numError 5 with id in both slots; a
                        ' row (0, msg, id) records a success entry.
                        If numError > 0 Then

                            funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_COTIZACION, Trámite : " & idCotizacion & ". GIUD: " & transaccion.Guid & ". " & mensajeError, 2)
                            funciones.addBitacora(listaBitacora, transaccion.Guid, idCotizacion, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_COTIZACION: " & mensajeError, 1, idCotizacion, numError)
                        Else
                            funciones.SysLog("Cotizacion anulado correctamente", 1)
                            funciones.addBitacora(listaBitacora, transaccion.Guid, idCotizacion, "Cotizacion Anulada Correctamente", 0, idCotizacion, 0)

                        End If
                    Catch ex As OdbcException
                        funciones.SysLog("Error odbc al anular cotizacion en Welnofen: " & transaccion.Guid & ". " & ex.Errors(0).Message, 2)
                        ' After an exception no id is known, so the GUID fills the number slot and
                        ' the literal ANULACION the id slot.
                        funciones.addBitacora(listaBitacora, transaccion.Guid, transaccion.Guid, "Error odbc al anular cotizacion en Welnofen: " & transaccion.Guid & ". " & ex.Errors(0).Message, 1, "ANULACION", 0)

                    Catch ex As Exception
                        funciones.SysLog("Error odbc al anular cotizacion en Welnofen: " & transaccion.Guid & ". " & ex.Message, 2)
                        funciones.addBitacora(listaBitacora, transaccion.Guid, transaccion.Guid, "Error odbc al anular cotizacion en Welnofen: " & transaccion.Guid & ". " & ex.Message, 1, "ANULACION", 0)
                    End Try

                Next

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)
        Finally
            funciones.SysLog("Fin Anular Cotizacion en BD", 1)
            ingresaBitacoraBD(listaBitacora, conBD)
            'Cerramos BD
            conexionDB.cerrarConexion(conBD)
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Calls a parameterless procedure and returns the GUID from the third column of every row it
    ''' yields; the returned list is never Nothing and is empty when the connection or the call
    ''' fails. Only one audit entry is made, judged on the last row.
    ''' </summary>
    Public Function obtenerEstatusBd(parametros As Parametros) As List(Of String)

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)
        Dim listaCotizaciones As New List(Of String)


        Try
            funciones.SysLog("Inicio Actualizacion Cotizacion en BD", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                Try
                    funciones.SysLog("Cotizacion a actualizar estatus en BD - GUID:  Tipo Transaccion: actualizacion estatus", 1)

                    Dim recorderCotizacionesEstatus As OdbcCommand
                    recorderCotizacionesEstatus = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_ESTATUS_BD}")

                    recorderCotizacionesEstatus.CommandType = CommandType.StoredProcedure
                    recorderCotizacionesEstatus.Connection = conBD

                    Dim recordsetCotizacionesEstatus As OdbcDataReader
                    ' Runs without a transaction; it only reads.
                    recordsetCotizacionesEstatus = recorderCotizacionesEstatus.ExecuteReader

                    Dim numError As Integer = 1
                    Dim mensajeError As String = ""
                    Dim guidCotizacion As String = Nothing

                    ' Each row adds its GUID; numError and the message keep the last row's values.
                    ' Example: rows (0, m, A) then (0, m, B) return [A, B] and record one success
                    ' entry with B.
                    While recordsetCotizacionesEstatus.Read()
                        numError = recordsetCotizacionesEstatus.GetInt32(0)
                        mensajeError = recordsetCotizacionesEstatus.GetString(1)
                        guidCotizacion = recordsetCotizacionesEstatus.GetString(2)
                        listaCotizaciones.Add(guidCotizacion)

                    End While

                    recordsetCotizacionesEstatus.Close()

                    ' With no rows, numError stays 1, so an empty result is recorded as an error
                    ' with guidCotizacion still Nothing, while an empty list is returned.
                    If numError > 0 Then

                        funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_ESTATUS_BD, Cotizacion : " & ". GIUD: " & ". " & mensajeError, 2)
                        ' The UID slot gets an empty string, and the last GUID fills both the
                        ' number slot and the id slot.
                        funciones.addBitacora(listaBitacora, "", guidCotizacion, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_ESTATUS_BD: " & mensajeError, 1, guidCotizacion, numError)
                    Else
                        funciones.SysLog("Cotizacion estatus correctamente", 1)
                        funciones.addBitacora(listaBitacora, "", guidCotizacion, "Cotizacion Estatus Correctamente", 0, guidCotizacion, 0)

                    End If
                Catch ex As OdbcException
                    funciones.SysLog("Error odbc al actualizar estatus cotizacion en Welnofen: . " & ex.Errors(0).Message, 2)
                    ' GUIDs read before an exception stay in the list and are still returned.
                    funciones.addBitacora(listaBitacora, "", "", "Error odbc al actualizar estatus cotizacion en Welnofen: . " & ex.Errors(0).Message, 1, "ACTUALIZACION ESTATUS", 0)

                Catch ex As Exception
                    funciones.SysLog("Error odbc al actualizar estatus cotizacion cotizacion en Welnofen: . " & ex.Message, 2)
                    funciones.addBitacora(listaBitacora, "", "", "Error odbc al actualizar estatus cotizacion en Welnofen: . " & ex.Message, 1, "ACTUALIZACION ESTATUS", 0)
                End Try

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)
        Finally
            funciones.SysLog("Fin estatus Cotizacion en BD", 1)
            ingresaBitacoraBD(listaBitacora, conBD)
            'Cerramos BD
            conexionDB.cerrarConexion(conBD)
        End Try
        Return listaCotizaciones
    End Function

    ''' <summary>
    ''' Same as obtenerEstatusBd, for reservations: it collects the GUID in the third column of each
    ''' row, returns the list, empty on failure and never Nothing, and makes one audit entry from
    ''' the last row.
    ''' </summary>
    Public Function obtenerEstatusBdReserva(parametros As Parametros) As List(Of String)

        Dim conexionDB As New Conexion

        Dim conBD As OdbcConnection = Nothing
        Dim funciones As New Utils

        Dim listaBitacora As New List(Of Bitacora)
        Dim listaReservas As New List(Of String)


        Try
            funciones.SysLog("Inicio Actualizacion Reserva en BD", 1)

            'DMZ 
            conBD = conexionDB.iniciarConexion(parametros)

            If Not conBD Is Nothing Then

                Try
                    funciones.SysLog("Reserva a actualizar estatus en BD - GUID:  Tipo Transaccion: actualizacion estatus", 1)

                    Dim recorderReservasEstatus As OdbcCommand
                    recorderReservasEstatus = New OdbcCommand("{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_RESERVACION_ESTATUS_BD}")

                    recorderReservasEstatus.CommandType = CommandType.StoredProcedure
                    recorderReservasEstatus.Connection = conBD

                    Dim recordsetReservasEstatus As OdbcDataReader
                    recordsetReservasEstatus = recorderReservasEstatus.ExecuteReader

                    Dim numError As Integer = 1
                    Dim mensajeError As String = ""
                    Dim guidReserva As String = Nothing

                    ' The last row's error and message decide the single audit entry; an empty
                    ' result leaves numError at 1 and is recorded as an error.
                    While recordsetReservasEstatus.Read()
                        numError = recordsetReservasEstatus.GetInt32(0)
                        mensajeError = recordsetReservasEstatus.GetString(1)
                        guidReserva = recordsetReservasEstatus.GetString(2)
                        listaReservas.Add(guidReserva)
                    End While

                    recordsetReservasEstatus.Close()

                    If numError > 0 Then

                        funciones.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_RESERVACION_ESTATUS_BD, Reserva : . GIUD: . " & mensajeError, 2)
                        funciones.addBitacora(listaBitacora, "", guidReserva, "Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_RESERVACION_ESTATUS_BD: " & mensajeError, 1, guidReserva, numError)
                    Else
                        funciones.SysLog("Reserva estatus correctamente", 1)
                        funciones.addBitacora(listaBitacora, "", guidReserva, "Reserva Estatus Correctamente", 0, guidReserva, 0)

                    End If
                Catch ex As OdbcException
                    funciones.SysLog("Error odbc al actualizar estatus reserva en Welnofen: . " & ex.Errors(0).Message, 2)
                    ' A partial list read before the exception is still returned after this entry
                    ' is recorded.
                    funciones.addBitacora(listaBitacora, "", "", "Error odbc al actualizar estatus reserva en Welnofen: . " & ex.Errors(0).Message, 1, "ACTUALIZACION ESTATUS", 0)

                Catch ex As Exception
                    funciones.SysLog("Error odbc al actualizar estatus  reserva en Welnofen: . " & ex.Message, 2)
                    funciones.addBitacora(listaBitacora, "", "", "Error odbc al actualizar estatus reserva en Welnofen: . " & ex.Message, 1, "ACTUALIZACION ESTATUS", 0)
                End Try

            End If

        Catch ex As Exception
            funciones.SysLog("Error general: " & ex.Message, 2)
        Finally
            funciones.SysLog("Fin estatus Reserva en BD", 1)
            ingresaBitacoraBD(listaBitacora, conBD)
            'Cerramos BD
            conexionDB.cerrarConexion(conBD)
        End Try
        Return listaReservas
    End Function

End Class
