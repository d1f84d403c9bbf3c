' Stand-in for the FacturacionElectronicaPV library, which keeps e-invoices and sends them to the
' tax agency's server. Here each call records in the FacturaElectronica table what it was asked
' to do. The seven Ticketbai settings start empty: this machine has no certificate.
Imports System.Net.NetworkInformation

Namespace FacturacionElectronicaPV

    Public Class ConexionNet
        Inherits UtilidadesNet.ConexionNet

        ''' <summary>Opens the server's database: here, the database file the server names.</summary>
        Public Sub New(ByVal servidor As String)
            MyBase.New(New OleDbConnection("Data Source=" & servidor))
            _conexion.Open()
        End Sub

        Public Sub New(ByVal conexion As OleDbConnection)
            MyBase.New(conexion)
        End Sub
    End Class

    Public Module FuncionesComunes
        Public claveCertificadoTicketbai As String = ""
        Public NombrecertificadoTicketbai As String = ""
        Public dniTicketbai As String = ""
        Public tlfTicketbai As String = ""
        Public RazonTicketbai As String = ""
        Public CiudadTicketbai As String = ""
        Public ProvinciaTicketbai As String = ""

        Public Sub GuardarFacturaElectronica(ByVal con As ConexionNet, ByVal rectificativa As Boolean, ByVal numFactura As Long, ByVal numFacReal As Long)
            con._conexion.Comando("INSERT INTO FacturaElectronica (NumFactura, NumFacReal, Estado) VALUES (?, ?, 'guardada')", numFactura, numFacReal).ExecuteNonQuery()
        End Sub

        ''' <summary>Marks the last saved e-invoice as waiting to be sent.</summary>
        Public Sub PonerEstadoPendiente(ByVal con As ConexionNet)
            PonerEstado(con, "pendiente")
        End Sub

        Friend Sub PonerEstado(ByVal con As ConexionNet, ByVal estado As String)
            con._conexion.Comando("UPDATE FacturaElectronica SET Estado = ? WHERE NumFactura = (SELECT MAX(NumFactura) FROM FacturaElectronica)", estado).ExecuteNonQuery()
        End Sub

        ''' <summary>Whether the machine has a working network; no outside address is called.</summary>
        Public Function TieneConexionAInternet() As Boolean
            Return NetworkInterface.GetIsNetworkAvailable()
        End Function
    End Module

    Public Module FuncionesModificacionFacturas
        Public Function ObtenerNumFacConsecutivo(ByVal con As ConexionNet) As Long
            Return CLng(con._conexion.Comando("SELECT IFNULL(MAX(NumFactura), 0) + 1 FROM FacturaElectronica").ExecuteScalar())
        End Function
    End Module

    Public Class EnviarFacturaPV_R
        Private ReadOnly con As ConexionNet

        Public Sub New(ByVal con As ConexionNet, ByVal impresora As String, ByVal cabecera As String, ByVal numFacReal As Long, ByVal entrega As String, ByVal devolucion As String, ByVal primerPie As String, ByVal segundoPie As String, ByVal utilidades As UtilidadesNet.Utilidades1Net, ByVal terminal As String, ByVal rectificativa As Boolean, ByVal copias As Integer, ByVal imprimir As Boolean)
            Me.con = con
        End Sub

        ''' <summary>Sends the last saved e-invoice to the tax agency: here, records it as sent.</summary>
        Public Sub Enviar()
            PonerEstado(con, "enviada")
        End Sub
    End Class

    Public Class frmAvisoTicketbai
        Inherits Sustitutos.FormularioDatos

        Public Sub New(ByVal concesion As String, ByVal cadenaConexion As String, ByVal nombreArqEmpresa As String, ByVal texto As String, ByVal ubicacion As Point, ByVal tamaño As Size)
            MyBase.New(concesion, cadenaConexion, nombreArqEmpresa, texto)
            Location = ubicacion
            Size = tamaño
        End Sub
    End Class

End Namespace
