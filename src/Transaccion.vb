''' <summary>
''' Identifies a transaction by Guid and Fecha; Reserva.anular reads both fields.
''' </summary>
Public Class Transaccion
    Public Guid As String
    Public TipoEmbarque As String
    Public Fecha As Date
End Class
