' Stand-in for the FuncACCESS library: how the database writes its values.
Namespace FuncACCESS
    Public Module FuncionesAccess
        ''' <summary>Asks the database how it writes True.</summary>
        Public Sub AsignarValorVerdadero(ByVal conexion As UtilidadesNet.ConexionNet, ByRef valorVerdadero As String)
            Dim fila = conexion.ConsultaBD_DataTableReader("SELECT TRUE")
            If fila.Read Then valorVerdadero = CStr(fila(0))
        End Sub
    End Module
End Namespace
