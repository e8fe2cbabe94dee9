''' <summary>
''' Pairs a description with an integer quantity; holds no behaviour.
''' </summary>
Public Class ResumenItems
    Public Descripcion As String
    Public Cantidad As Integer
End Class
