''' <summary>
''' Plain record of one logged outcome: identifiers, an error flag and number, and a success or
''' error message.
''' </summary>
Public Class Bitacora

    Public IdTramite As String
    Public UidMagaya As String
    Public NumMagaya As String
    Public MensajeExito As String
    Public EsError As Integer
    Public NumError As Integer
    Public MensajeError As String

    Public Sub New()

    End Sub
End Class
