' Plain record of one event's name, date, tracking flag, detail, type, user and PC id.
Imports System.Data.Odbc
Public Class Evento
    Public Nombre As String
    Public Fecha As Date
    Public IncluirSeguimiento As String
    Public Detalle As String
    Public Tipo As String
    Public Usuario As String
    Public IdPc As String

End Class
