' Represents one dated event of a reservation and writes it to SQL Server through an ODBC stored
' procedure. Reserva.save fills numero_reserva with the number its own procedure returns, then
' calls save on each event. Each save opens, commits and closes its own connection, independently
' of the reservation's transaction.
Imports System.Data.Odbc
Public Class EventoReserva
    Public numero_reserva As String
    Public fecha As DateTime
    Public nombre As String
    Public incluir_tracking As Boolean
    Public detalle As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' numero_reserva arrives as Integer and is stored in its string form in the String field.
    ''' </summary>
    Public Sub New(numero_reserva As Integer, fecha As DateTime, nombre As String, incluirTracking As Boolean, detalle As String)
        Me.numero_reserva = numero_reserva
        Me.fecha = fecha
        Me.nombre = nombre
        Me.incluir_tracking = incluirTracking
        Me.detalle = detalle
    End Sub

    ''' <summary>
    ''' Leaves numero_reserva Nothing and incluir_tracking False; numero_reserva has to be set
    ''' before save, as Reserva.save does.
    ''' </summary>
    Public Sub New(fecha As DateTime, nombre As String)
        Me.fecha = fecha
        Me.nombre = nombre
    End Sub

    ''' <summary>
    ''' Writes one event in its own connection and transaction. Returns 0 once committed, the
    ''' procedure's status when it reports an error, or 1 if no connection was opened or the write
    ''' failed.
    ''' </summary>
    Public Function save()
        Dim conexion As New Conexion
        Dim connMagaya As OdbcConnection = Nothing 'conexion inicializada
        Dim utils As New Utils

        Dim band = 1
        Dim desMensaje = ""

        Dim params As Parametros = utils.leerParametros()

        connMagaya = conexion.iniciarConexion(params)

        ' The ?. operator leaves the transaction Nothing when no connection opened, so the check
        ' inside Try can return 1 without calling BeginTransaction on Nothing.
        Dim objTransaccion As OdbcTransaction = connMagaya?.BeginTransaction()

        Try
            If (connMagaya) Is Nothing Then
                Return 1
            End If

            Dim sSql As String = ""

            sSql = "{CALL pa_ievento_magaya_dobr_reserva(?,?,?,?,?)} "

            Dim comman As OdbcCommand = New OdbcCommand(sSql)

            comman.CommandType = CommandType.StoredProcedure

            comman.Connection = connMagaya

            comman.Parameters.AddWithValue("@e_id_reserva", numero_reserva)
            comman.Parameters.AddWithValue("@e_fecha", fecha)
            comman.Parameters.AddWithValue("@e_nombre", nombre)
            comman.Parameters.AddWithValue("@e_incluye_tracking", incluir_tracking)
            comman.Parameters.AddWithValue("@e_detalle", detalle)

            comman.Transaction = objTransaccion
            Dim objResultado As OdbcDataReader = comman.ExecuteReader

            ' Column 1 holds the status and column 2 the message. With several rows the last one
            ' wins; with no rows band stays 1, so the write is rolled back and 1 is returned.
            While objResultado.Read
                band = objResultado.GetInt32(1)
                desMensaje = objResultado.GetString(2)

            End While
            objResultado.Close()

            If band <> 0 Then
                objTransaccion.Rollback()
                utils.SysLog("Error en SP pa_ievento_magaya_dobr_reserva. Numero de reserva: " & numero_reserva & ". " & desMensaje, 2)
                Return band
            End If

            objTransaccion.Commit()

        Catch ex As Exception
            utils.SysLog("Error en SP pa_ievento_magaya_dobr_reserva. Numero de reserva: " & numero_reserva & ". UID: " & ex.Message, 2)
            Console.WriteLine(ex.Message)
            'Guardar el error en los logs
            objTransaccion.Rollback()
            Return 1
        Finally
            utils.SysLog("Fin Guardar Eventos Reserva en BD", 1)
            ' Finally runs on every return path, including the early Return 1, so the connection
            ' is handed to cerrarConexion in each case.
            conexion.cerrarConexion(connMagaya)
        End Try

        Return 0
    End Function

End Class
