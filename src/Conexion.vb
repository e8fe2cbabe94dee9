Imports System.Data.Odbc

''' <summary>
''' ODBC connection to the ERP's SQL Server database named in the settings (ipSqlServer,
''' bdSqlServer, userSqlServer, passSqlServer), through the driver named "SQL Server".
''' </summary>
Public Class Conexion

    ''' <summary>
    ''' Returns the open connection, or Nothing when it cannot be opened; the error is logged.
    ''' </summary>
    Public Function iniciarConexion(parametros As Parametros) As OdbcConnection
        Dim utils As New Utils
        Dim con As New OdbcConnection("Driver={SQL Server};Server=" & parametros.ipSqlServer & ";Database=" & parametros.bdSqlServer &
                                      ";Uid=" & parametros.userSqlServer & ";Pwd=" & parametros.passSqlServer & ";")
        Try
            con.Open()
        Catch ex As Exception
            utils.SysLog("Error al conectar con la base de datos: " & ex.Message, 2)
            Return Nothing
        End Try
        Return con
    End Function

    ''' <summary>
    ''' Closes the connection when it is open. Nothing is ignored.
    ''' </summary>
    Public Sub cerrarConexion(con As OdbcConnection)
        If con IsNot Nothing AndAlso con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

End Class
