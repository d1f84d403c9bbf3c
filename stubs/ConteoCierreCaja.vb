' Stand-in for the ConteoCierreCaja program of the suite (the cash close): a form that shows what
' it was given.
Namespace ConteoCierreCaja
    Public Class frmPrincipal
        Inherits Sustitutos.FormularioDatos

        Public Sub New(ByVal servidor As String, ByVal usuario As String, ByVal contraseña As String, ByVal nombreBD As String)
            MyBase.New(servidor, usuario, contraseña, nombreBD)
        End Sub
    End Class
End Namespace
