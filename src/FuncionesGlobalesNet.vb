''' <summary>
''' The globals of the till, shared by the sale screen and the program that starts it.
''' </summary>
Public Module FuncionesGlobalesNet
    Public ConexionTactil As OleDbConnection
    Public ConexionTactilNet As UtilidadesNet.ConexionNet
    Public dicoTactil As String
    Public procTactil As String
    Public RedimensionarNetTactil As UtilidadesNet.RedimensionarNet
    Public IdiomasNetTactil As UtilidadesNet.IdiomasNet
    ' The frame colour of the screen's buttons.
    Public ColorMarcoBoton As Color
    ' The connection of the reports, made in AbroConexionInformes.
    Public ConexionInformes As OleDbConnection
    ' How the database writes True, as FuncACCESS.AsignarValorVerdadero finds it.
    Public valorVerdadero As String
    Public strConex As String
    Public nombreArqEmpresa As String
    Public camposEmp As String
    Public ConcesionConex As String
    Public tipoLic As String
    Public IDinstalacion As String
    ' -1 opens the price change when the screen loads.
    Public cambiaPrecio As Integer
    ' This module is the cloakroom till.
    Public CajaRopero As Boolean = True
    Public numDecimalesMoneda As Integer = 2
    ' Price and VAT of the entry on sale, chosen in frmSelEntradas.
    Public precioProducto As Double
    Public ID_IVA As Double
    Public TipoIVA As Integer
    Public VariosTipoIVa As Boolean
    Public EsMonederoElectronico As Boolean

    ''' <summary>Message n in the given language. The messages are hidden strings like the others
    ''' (see Cadenas): the stand-in gives the key as text.</summary>
    Public Function msg(ByVal idioma As String, ByVal clave As Integer) As String
        Return CStr(clave)
    End Function
End Module
