' Stand-in for the DisenoTicket library. The ticket printer and the cash drawer are devices: here
' the printer is a text file whose path is the printer's name, and each print, like each opening
' of the drawer, is added to it.
Namespace DisenoTicket

    Public Class Imprimir
        Private ReadOnly conexion As UtilidadesNet.ConexionNet

        Public Sub New(ByVal conexion As UtilidadesNet.ConexionNet, ByVal terminal As String, ByVal utilidades As UtilidadesNet.Utilidades1Net, ByVal modelo As Integer, ByVal copias As Integer, ByVal vistaPrevia As Boolean)
            Me.conexion = conexion
        End Sub

        ''' <summary>The cloakroom receipt: hanger number and quantity.</summary>
        Public Sub ImpresionResguardo(ByVal cabecera As String, ByVal impresora As String, ByVal percha As String, ByVal cantidad As String)
            Escribir(impresora, cabecera, percha, cantidad)
        End Sub

        ''' <summary>The ticket of a stored invoice.</summary>
        Public Sub ImprimirTicket(ByVal impresora As String, ByVal cabecera As String, ByVal numFactura As Long, ByVal entrega As String, ByVal devolucion As String, ByVal primerPie As String, ByVal segundoPie As String, ByVal regalo As Boolean, ByVal duplicado As Boolean, ByVal vistaPrevia As Boolean)
            Dim total = conexion._conexion.Comando("SELECT Total FROM factura WHERE NumFactura = ?", numFactura).ExecuteScalar()
            Escribir(impresora, cabecera, numFactura, total, entrega, devolucion, primerPie, segundoPie)
        End Sub
    End Class

    Public Class CajonMonedas
        ''' <summary>Opens the drawer by sending it its sequences.</summary>
        Public Sub Abrir(ByVal impresora As String, ByVal puerto As String, ByVal unidades As String, ByVal unidades2 As String, ByVal unidades5 As String, ByVal unidades10 As String, ByVal billetes As String)
            Escribir(impresora, unidades, unidades2, unidades5, unidades10, billetes)
        End Sub
    End Class

    Friend Module Impresora
        Friend Sub Escribir(ByVal impresora As String, ByVal ParamArray lineas() As Object)
            IO.File.AppendAllText(impresora, String.Join(Environment.NewLine, lineas) & Environment.NewLine)
        End Sub
    End Module

End Namespace
