' Represents a reservation and replicates it into SQL Server through ODBC stored procedures, then
' may open an insurance tramite for its client. save writes the reservation in one transaction,
' saves each EventoReserva under the returned reservation number and commits. When aplicaSeguro is
' "S", it then looks up the client by RUC and creates a tramite on a second connection. existe_en
' and insertar_en keep an in-memory list free of duplicate Guid values, and the shared anular
' cancels a reservation identified by a Transaccion.
Imports System.Data.Odbc
Public Class Reserva
    ''' <summary>
    ''' Identity used by existe_en and insertar_en to detect duplicates; it is also the first
    ''' parameter save sends.
    ''' </summary>
    Public Guid As String
    Public Numero As String
    Public Tipo As String
    Public Cotizacion As Cotizacion
    'Variables para el insert de reservas
    Public numero_reserva As String
    Public tipo_urgente_normal As String
    Public comision As Decimal
    Public cliente As String
    Public proveedor As String
    Public piezas As Integer
    Public tipo_de_contenedor As String
    Public peso As Decimal
    Public volumen As Decimal
    Public tipo_transporte As String
    Public tipo_import_export As String
    Public fechas_estimadas_de_arribo As Date
    Public fechas_estimadas_de_embarque As Date
    ''' <summary>
    ''' Each event is saved separately by save after the reservation procedure succeeds; Nothing
    ''' skips that step.
    ''' </summary>
    Public eventos_con_fecha_y_hora As List(Of EventoReserva)
    Public numero_de_cotizacion As String
    Public estado As String  'estas variables se guardan en la cotización en las dos tablas intermedias
    Public paisOrigen As String
    Public puertoOrigen As String
    Public paisDestino As String
    Public puertoDestino As String
    ''' <summary>
    ''' Only the exact value "S" triggers the insurance tramite step at the end of save.
    ''' </summary>
    Public aplicaSeguro As String
    Public rucCliente As String

    'Variables para el pa_ireplica_magayadobr_reserva *en la misma tabla en la que vamos a hacer el insert
    Public guid_cotizacion As String
    Public incoterm As String
    Public usuarioCreacion As String
    Public fecha_creacion_reserva As DateTime
    Public fecha_colocacionreal_reserva As DateTime

    ''' <summary>
    ''' Neither constructor sets this; save sends NULL when it is Nothing or empty.
    ''' </summary>
    Public numero_pedido As String
    Public RucAgenteCarga As String
    Public NombreAgenteCarga As String
    Public RucAgenteDestino As String
    Public NombreAgenteDestino As String
    Public CategoriaValraria_reserva As String
    ''' <summary>
    ''' Agilidad, Comunicacion, Resolucion and CustomerService are set by neither constructor, yet
    ''' save passes them to the replication procedure, so they go as Nothing unless a caller assigns
    ''' them.
    ''' </summary>
    Public Agilidad As String
    Public Comunicacion As String
    Public Resolucion As String
    Public CustomerService As String
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Copies each argument into the field of the same name. Its argument order differs from the
    ''' field order, so callers passing by position must follow this signature. numero_pedido and
    ''' the four survey fields stay unset.
    ''' </summary>
    Public Sub New(guid As String, numero_reserva As String, tipo_urgente_normal As String, comision As Decimal, cliente As String, proveedor As String, piezas As Integer, tipo_de_contenedor As String, peso As Decimal, volumen As Decimal, tipo_transporte As String, tipo_import_export As String, fechas_estimadas_de_arribo As Date, fechas_estimadas_de_embarque As Date, eventos_con_fecha_y_hora As List(Of EventoReserva), numero_de_cotizacion As String, estado As String, paisOrigen As String, puertoOrigen As String, paisDestino As String, puertoDestino As String, aplicaSeguro As String, rucCliente As String, cotizacion As Cotizacion, guid_cotizacion As String, incoterm As String, usuarioCreacion As String, fecha_creacion_reserva As DateTime, fecha_colocacionreal_reserva As DateTime, RucAgenteCarga As String, NombreAgenteCarga As String, RucAgenteDestino As String, NombreAgenteDestino As String, CategoriaValraria_reserva As String)
        Me.Guid = guid
        Me.numero_reserva = numero_reserva
        Me.tipo_urgente_normal = tipo_urgente_normal
        Me.comision = comision
        Me.cliente = cliente
        Me.proveedor = proveedor
        Me.piezas = piezas
        Me.tipo_de_contenedor = tipo_de_contenedor
        Me.peso = peso
        Me.volumen = volumen
        Me.tipo_transporte = tipo_transporte
        Me.tipo_import_export = tipo_import_export
        Me.fechas_estimadas_de_arribo = fechas_estimadas_de_arribo
        Me.fechas_estimadas_de_embarque = fechas_estimadas_de_embarque
        Me.eventos_con_fecha_y_hora = eventos_con_fecha_y_hora
        Me.numero_de_cotizacion = numero_de_cotizacion
        Me.estado = estado
        Me.paisOrigen = paisOrigen
        Me.puertoOrigen = puertoOrigen
        Me.paisDestino = paisDestino
        Me.puertoDestino = puertoDestino
        Me.aplicaSeguro = aplicaSeguro
        Me.rucCliente = rucCliente
        Me.Cotizacion = cotizacion
        Me.guid_cotizacion = guid_cotizacion
        Me.incoterm = incoterm
        Me.usuarioCreacion = usuarioCreacion
        Me.fecha_creacion_reserva = fecha_creacion_reserva
        Me.fecha_colocacionreal_reserva = fecha_colocacionreal_reserva
        Me.RucAgenteCarga = RucAgenteCarga
        Me.NombreAgenteCarga = NombreAgenteCarga
        Me.RucAgenteDestino = RucAgenteDestino
        Me.NombreAgenteDestino = NombreAgenteDestino
        Me.CategoriaValraria_reserva = CategoriaValraria_reserva
    End Sub

    ''' <summary>
    ''' Linear scan comparing this Guid with each entry's Guid using VB string equality. It returns
    ''' True on the first match, so cost grows with the list length.
    ''' </summary>
    Public Function existe_en(registros As List(Of Reserva))
        For Each registro In registros
            If registro.Guid = Guid Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Adds this instance itself only when no entry shares its Guid. Returns True when added and
    ''' False for a duplicate: inserting two Reserva objects with the same Guid leaves one entry,
    ''' the first.
    ''' </summary>
    Public Function insertar_en(ByRef registros As List(Of Reserva))
        If Not (existe_en(registros)) Then
            registros.Add(Me)
            Return True
        End If
        Return False
    End Function
    ''=================================================================================================================
    'Metodo para guardar una reserva en la base de datos Sql Server
    Public Function save()
        Dim conexion As New Conexion
        Dim connMagaya As OdbcConnection = Nothing 'conexion inicializada
        Dim utils As New Utils
        Dim band = 1
        Dim desMensaje = ""
        Dim sNumero_reserva = ""
        Dim params As Parametros = utils.leerParametros()

        connMagaya = conexion.iniciarConexion(params)

        ' ?. leaves the transaction Nothing when the connection failed, so the Nothing check below
        ' can return 1.
        Dim objTransaccion As OdbcTransaction = connMagaya?.BeginTransaction()

        Try
            utils.SysLog("Guardando Reserva. Guid: " & Me.Guid & " - Número: " & numero_reserva, 1)

            If (connMagaya) Is Nothing Then
                Return 1
            End If

            Dim sSql As String = ""

            ' ODBC binds the 32 ? markers by position, so the AddWithValue calls below must stay
            ' in the procedure's parameter order; the names given play no part in matching.
            sSql = "{CALL pa_ireplica_magayadobr_reserva(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)} "

            Dim comman As OdbcCommand = New OdbcCommand(sSql)

            comman.CommandType = CommandType.StoredProcedure
            comman.Connection = connMagaya
            comman.Parameters.AddWithValue("@e_guid", Me.Guid)
            comman.Parameters.AddWithValue("@e_numero_reserva", Me.numero_reserva)
            comman.Parameters.AddWithValue("@e_tipo_urgente_normal", Me.tipo_urgente_normal)
            comman.Parameters.AddWithValue("@e_comision", Me.comision)
            comman.Parameters.AddWithValue("@e_cliente", Me.cliente)
            comman.Parameters.AddWithValue("@e_proveedor", Me.proveedor)
            comman.Parameters.AddWithValue("@e_piezas", Me.piezas)
            comman.Parameters.AddWithValue("@e_tipo_de_contenedor", Me.tipo_de_contenedor)
            comman.Parameters.AddWithValue("@e_peso", Me.peso)
            comman.Parameters.AddWithValue("@e_volumen", Me.volumen)
            comman.Parameters.AddWithValue("@e_tipo_transporte", Me.tipo_transporte)
            comman.Parameters.AddWithValue("@e_tipo_import_export", Me.tipo_import_export)
            ' Date.MinValue marks an unset date. A Reserva built with New() has both estimated
            ' dates at Date.MinValue, so the procedure receives NULL for each.
            comman.Parameters.AddWithValue("@e_fechas_estimadas_de_arribo", IIf(fechas_estimadas_de_arribo = Date.MinValue, DBNull.Value, fechas_estimadas_de_arribo))
            comman.Parameters.AddWithValue("@e_fechas_estimadas_de_embarque", IIf(fechas_estimadas_de_embarque = Date.MinValue, DBNull.Value, fechas_estimadas_de_embarque))
            comman.Parameters.AddWithValue("@e_numero_de_cotizacion", Me.numero_de_cotizacion)
            comman.Parameters.AddWithValue("@e_estado", Me.estado)
            comman.Parameters.AddWithValue("@e_paisOrigen", Me.paisOrigen)
            comman.Parameters.AddWithValue("@e_puertoOrigen", Me.puertoOrigen)
            comman.Parameters.AddWithValue("@e_paisDestino", Me.paisDestino)
            comman.Parameters.AddWithValue("@e_puertoDestino", Me.puertoDestino)
            ' VB string comparison treats Nothing and "" alike, so either one is sent as an empty
            ' string rather than NULL.
            comman.Parameters.AddWithValue("@e_codigo_incoterms", IIf(Me.incoterm = Nothing, "", Me.incoterm))
            comman.Parameters.AddWithValue("@e_ruc_cliente", Me.rucCliente)
            comman.Parameters.AddWithValue("@e_usuarioCreacion", Me.usuarioCreacion)
            comman.Parameters.AddWithValue("@e_fecha_creacion_reserva", IIf(fecha_creacion_reserva = Date.MinValue, DBNull.Value, fecha_creacion_reserva))
            comman.Parameters.AddWithValue("@e_numero_pedido", IIf(numero_pedido = Nothing, DBNull.Value, numero_pedido))
            comman.Parameters.AddWithValue("@e_nombre_agente_carga", Me.NombreAgenteCarga)
            comman.Parameters.AddWithValue("@e_nombre_agente_destino", Me.NombreAgenteDestino)
            comman.Parameters.AddWithValue("@e_categoriaValraria_reserva", Me.CategoriaValraria_reserva)
            comman.Parameters.AddWithValue("@e_customer_service", Me.CustomerService)
            comman.Parameters.AddWithValue("@e_agilidad", Me.Agilidad)
            comman.Parameters.AddWithValue("@e_comunicacion", Me.Comunicacion)
            comman.Parameters.AddWithValue("@e_resolucion", Me.Resolucion)

            comman.Transaction = objTransaccion
            Dim objResultado As OdbcDataReader = comman.ExecuteReader

            ' Columns are reservation number, status and message. The last row wins; with no row
            ' band stays 1, so the write is rolled back and 1 is returned.
            While objResultado.Read
                sNumero_reserva = objResultado.GetString(0)
                band = objResultado.GetInt32(1)
                desMensaje = objResultado.GetString(2)

            End While
            objResultado.Close()
            If band = 0 Then
                If eventos_con_fecha_y_hora IsNot Nothing Then
                    ' Each EventoReserva.save uses its own connection and transaction and commits
                    ' on its own, before and regardless of this transaction's commit. Its status
                    ' is not read here.
                    For Each evento In eventos_con_fecha_y_hora
                        evento.numero_reserva = sNumero_reserva
                        evento.save()
                    Next
                End If
            Else
                objTransaccion.Rollback()
                utils.SysLog("Error en SP pa_ireplica_magayadobr_reserva. Numero de reserva:" & numero_reserva & ". " & desMensaje, 2)
                Return band
            End If


            objTransaccion.Commit()

        Catch ex As Exception
            ' An exception, including one from the event loop, rolls back the reservation but not
            ' events already committed.
            objTransaccion.Rollback()
            utils.SysLog("Error en SP pa_ievento_magaya_dobr_reserva. Numero de reserva:" & numero_reserva & ". UID: " & ex.Message, 2)
            Return 1

        Finally
            utils.SysLog("Fin Guardar Reserva en BD", 1)
            ' Runs on every return path, so the first connection is closed before the insurance
            ' step opens a new one.
            conexion.cerrarConexion(connMagaya)
        End Try
        ' Runs only after the reservation committed. It works on a fresh connection with no
        ' transaction, and each failure in it is only logged, never changing save's result.
        If ((band = 0) And (Not (Guid) Is Nothing) And (aplicaSeguro = "S") And (Not (rucCliente) Is Nothing)) Then
            Try
                connMagaya = conexion.iniciarConexion(params)

                Dim comman As OdbcCommand = New OdbcCommand("{CALL fn_creplica_magayadobr_reserva_clientetyt_por_ruc (?)}")
                comman.CommandType = CommandType.StoredProcedure
                comman.Connection = connMagaya
                comman.Parameters.AddWithValue("@e_ruc_cliente", Me.rucCliente)

                Dim objResultado As OdbcDataReader = comman.ExecuteReader
                band = 1
                desMensaje = ""
                Dim clienteid As String = Nothing

                ' The lookup returns status, message and client id in columns 0 to 2. With no rows
                ' band stays 1, and the missing client is logged as an error.
                While objResultado.Read
                    band = objResultado.GetInt32(0)
                    desMensaje = objResultado.GetString(1)
                    clienteid = objResultado.GetString(2)
                End While
                objResultado.Close()
                If band > 0 Then
                    utils.SysLog("Error en SP fn_creplica_magayadobr_reserva_clientetyt_por_ruc, Cliente : " & clienteid & ". Trámite: " & Guid & ". " & desMensaje, 2)
                Else
                    utils.SysLog("Cliente encontrado Correctamente", 1)
                    Dim userComm As String = "MAGAYA"
                    Dim sucursal As String = "00"
                    Dim pcId As String = ""
                    Dim ordenTrm As String = Nothing

                    ' A lookup with status 0 that still yields no client id skips tramite creation
                    ' without logging anything.
                    If (Not (clienteid) Is Nothing) Then

                        Dim comman2 As OdbcCommand = New OdbcCommand("{CALL RESERVA_TOLEPU_CREATE_TRAMITE_PA (?,?,?,?,?)}")
                        comman2.CommandType = CommandType.StoredProcedure
                        comman2.Connection = connMagaya
                        comman2.Parameters.AddWithValue("@e_guid", Me.Guid)
                        comman2.Parameters.AddWithValue("@e_clienteid", clienteid)
                        ' The user code, branch and PC id sent here are fixed values, not taken
                        ' from the reservation.
                        comman2.Parameters.AddWithValue("@e_userCode", userComm)
                        comman2.Parameters.AddWithValue("@e_SucursalID", sucursal)
                        comman2.Parameters.AddWithValue("@e_PCID", pcId)

                        Dim objResultado2 As OdbcDataReader = comman2.ExecuteReader
                        band = 1
                        desMensaje = ""

                        ' This procedure returns order, message and status in columns 0 to 2, a
                        ' different column order from the lookup above.
                        While objResultado2.Read
                            ordenTrm = objResultado2.GetString(0)
                            desMensaje = objResultado2.GetString(1)
                            band = objResultado2.GetInt32(2)
                        End While
                        objResultado2.Close()
                        If band > 0 Then
                            utils.SysLog("Error en SP TRM_TRAMITES_TOLEPU_CREATE_TRAMITE_PA, Orden : " & ordenTrm & ". Reserva: " & Guid & ". " & desMensaje, 2)
                        Else
                            utils.SysLog("Creacion Tramite Aplicacion Seguros Correctamente", 1)
                            utils.SysLog("Guardando Tramite Aplicacion Seguros. Guid: " & Me.Guid & " - ordenTrm: " & ordenTrm, 1)
                        End If
                    End If
                End If

            Catch ex As Exception
                utils.SysLog("Error en al insertar tramite en TyT. Numero de reserva:" & numero_reserva & ". UID: " & ex.Message, 2)

            Finally
                utils.SysLog("Fin Guardar Tramite PA en TyT en BD", 1)
                conexion.cerrarConexion(connMagaya)
            End Try
        End If
        ' Reached whenever the first phase committed, so 0 means the reservation was saved even if
        ' the tramite was not created.
        Return 0
    End Function
    ''' <summary>
    ''' Cancels the reservation whose Guid is in transaccion, sending its Fecha, or NULL when Fecha
    ''' is Date.MinValue. Returns False only when no connection opened or an exception occurred. The
    ''' transaction is committed and True returned even when the procedure reports a non-zero
    ''' status. transaccion is only read, though passed ByRef.
    ''' </summary>
    Public Shared Function anular(ByRef transaccion As Transaccion) As Boolean
        Dim conexion As New Conexion
        Dim connMagaya As OdbcConnection = Nothing 'conexion inicializada
        Dim utils As New Utils

        Dim band = 1
        Dim desMensaje = ""
        Dim numeroReserva = ""

        Dim params As Parametros = utils.leerParametros()

        connMagaya = conexion.iniciarConexion(params)

        Dim objTransaccion As OdbcTransaction = connMagaya?.BeginTransaction()

        Try
            If (connMagaya) Is Nothing Then
                Return False
            End If

            Dim sSql As String = ""

            sSql = "{CALL SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_RESERVA(?,?)} "

            Dim comman As OdbcCommand = New OdbcCommand(sSql)

            comman.CommandType = CommandType.StoredProcedure

            comman.Connection = connMagaya

            comman.Parameters.AddWithValue("@guid_magaya", transaccion.Guid)
            comman.Parameters.AddWithValue("@fecha", IIf(transaccion.Fecha = Date.MinValue, DBNull.Value, transaccion.Fecha))

            comman.Transaction = objTransaccion
            Dim objResultado As OdbcDataReader = comman.ExecuteReader

            ' Columns are status, message and reservation number; only a zero status leads to a
            ' log entry.
            While objResultado.Read
                band = objResultado.GetInt32(0)
                desMensaje = objResultado.GetString(1)
                numeroReserva = objResultado.GetString(2)

            End While
            objResultado.Close()

            If band = 0 Then
                utils.SysLog("Reserva anulada correctamente:" & numeroReserva & ". UID: " & transaccion.Guid, 2)
            End If

            objTransaccion.Commit()

        Catch ex As Exception
            objTransaccion.Rollback()
            utils.SysLog("Error en SP SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_RESERVA. UID de reserva:" & transaccion.Guid, 2)
            Return False

        Finally
            conexion.cerrarConexion(connMagaya)
        End Try

        Return True
    End Function

End Class
