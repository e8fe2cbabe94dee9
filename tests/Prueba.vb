Imports System.Data.Odbc

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers shared by the tests: reading and clearing the stand-in database, the stand-in SOAP
''' service's data folder (MAGAYA_DATA) and a configuration changed for one test.
''' </summary>
Public Module Prueba

    Public ReadOnly Datos As String = Environment.GetEnvironmentVariable("MAGAYA_DATA")

    ''' <summary>
    ''' First column of the first row of the query, with the values bound to its ? marks.
    ''' </summary>
    Public Function Sql(consulta As String, ParamArray valores() As Object) As Object
        Dim con As OdbcConnection = New Conexion().iniciarConexion(New Utils().leerParametros())
        Try
            Dim comando As New OdbcCommand(consulta, con)
            For Each valor In valores
                comando.Parameters.AddWithValue("?", valor)
            Next
            Return comando.ExecuteScalar()
        Finally
            con.Close()
        End Try
    End Function

    Public Sub LimpiarBd()
        For Each tabla In {"tramite", "comision", "servicio", "observacion", "costo", "bitacora", "cotizacion",
                           "cotizacion_evento", "reserva", "evento_reserva", "tramite_seguro"}
            Sql("DELETE FROM " & tabla)
        Next
    End Sub

    ''' <summary>
    ''' Replaces a text in a transaction file of the data folder; returns the old content.
    ''' </summary>
    Public Function CambiarTransaccion(guid As String, antes As String, despues As String) As String
        Dim archivo As String = Path.Combine(Datos, guid & ".xml")
        Dim original As String = File.ReadAllText(archivo)
        File.WriteAllText(archivo, original.Replace(antes, despues))
        Return original
    End Function

    ''' <summary>
    ''' Runs the action in an application domain whose configuration file has a text replaced.
    ''' </summary>
    Public Sub ConOtraConfiguracion(antes As String, despues As String, accion As CrossAppDomainDelegate)
        Dim archivo As String = Path.GetTempFileName()
        File.WriteAllText(archivo, File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Replace(antes, despues))
        Dim dominio As AppDomain = AppDomain.CreateDomain("configuracion", Nothing, New AppDomainSetup With {
            .ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = archivo})
        dominio.DoCallBack(accion)
        File.Delete(archivo)
    End Sub
End Module
