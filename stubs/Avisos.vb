' Stand-in for the Avisos program of the suite: the notices of the licence, as forms that show
' what they were given.
Namespace Avisos

    Public Class frmModCaducado
        Inherits Sustitutos.FormularioDatos

        Public Sub New(ByVal concesion As String, ByVal cadenaConexion As String, ByVal nombreArqEmpresa As String, ByVal tipoLic As String, ByVal idInstalacion As String)
            MyBase.New(concesion, cadenaConexion, nombreArqEmpresa, tipoLic, idInstalacion)
        End Sub
    End Class

    Public Class frmAvisoLimite
        Inherits Sustitutos.FormularioDatos

        Public Sub New(ByVal servidor As String, ByVal baseDatos As String, ByVal usuario As String, ByVal contraseña As String, ByVal nombreBD As String, ByVal formulario As String)
            MyBase.New(servidor, baseDatos, usuario, contraseña, nombreBD, formulario)
        End Sub
    End Class

End Namespace
