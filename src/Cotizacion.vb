' Holds a quotation's header, item and survey data as public fields, with no behaviour of its own.
' Reserva keeps a reference to one in its Cotizacion field. Fields left unset keep their language
' defaults: Nothing for strings and lists, zero for numbers and Date.MinValue for dates, so
' readers must handle those values.
Imports System.Data.Odbc
Public Class Cotizacion
    Public Guid As String
    Public Numero As String
    'Variables para las cabeceras
    Public NombreUsuCotiza As String
    Public NombreAsesorCom As String
    Public Incoterm As String
    Public Embalaje As String
    Public Estado As String
    Public Fecha As Date
    Public NombreCliente As String
    Public Metodo As String
    Public TipoServicio As String
    Public Frecuencia As String
    Public PaisOrigen As String
    Public PaisDestino As String
    Public Empleado As String
    Public Vendedor As String
    ''' <summary>
    ''' Ingreso, Gasto and Balance are stored independently; nothing in this class derives Balance
    ''' from the other two.
    ''' </summary>
    Public Ingreso As Decimal
    Public Gasto As Decimal
    Public Balance As Decimal
    Public TipoCargoXCuenta As String
    Public EmitidoPor As String
    Public Modo As String
    'Variables para los items
    Public PuertoOrigen As String
    Public PuertoDestino As String
    Public Pieza As Decimal
    Public Peso As Decimal
    Public Volumen As Decimal
    Public DiaLibre As String
    Public TInternacional As String
    Public Minimos As String
    Public Mercancia As String
    Public TipoTransaccion As String
    'Variable para los eventos que en esta rutina van vacios.
    Public ListaEventos As List(Of Evento)
    Public ExoneracionGarantia As String
    Public FechaVencimiento As Date
    Public FechaCreacion As Date
    Public RucAgenteExterior As String
    Public NombreAgenteExterior As String
    Public CantidadContenedor20 As Integer
    Public CantidadContenedor40 As Integer
    Public DescContenedores As String
    Public TipoEmbarque As String
    Public pricing As String
    Public tinterno As String
    Public transbordo As String
    Public lineaNaviera As String
    Public ExoneracionGarantiaCot As String
    Public VendedorLiveTrack As String
    Public SoporteBackup As String
    Public Proveedor As String
    Public Agilidad As String
    Public Comunicacion As String
    Public Conocimiento As String
    Public CompetitividadPrecio As String
    Public CompetitividadCondiciones As String
    Public TransportistaPrincipal As String


End Class
