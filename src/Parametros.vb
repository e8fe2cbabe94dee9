''' <summary>
''' Settings from utils.leerParametros, passed to Conexion.iniciarConexion by each save.
''' </summary>
Public Class Parametros
    Public ipSqlServer As String
    Public userSqlServer As String
    Public passSqlServer As String
    Public bdSqlServer As String
    Public userMagaya As String
    Public passMagaya As String
    Public diasCotizacion As Integer
    Public diasReserva As Integer
End Class
