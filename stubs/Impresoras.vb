' Stand-in for the Impresoras program of the suite (the printers set-up): one window that shows
' what it was given.
Namespace Impresoras
    Public Class frmPrincipal
        Inherits Sustitutos.FormularioDatos

        Private Shared unica As frmPrincipal

        Private Sub New(ByVal servidor As String, ByVal usuario As String, ByVal contraseña As String, ByVal terminal As String)
            MyBase.New(servidor, usuario, contraseña, terminal)
        End Sub

        ''' <summary>The window, made anew only when there is none open.</summary>
        Public Shared Function Instance(ByVal servidor As String, ByVal usuario As String, ByVal contraseña As String, ByVal terminal As String) As frmPrincipal
            If unica Is Nothing OrElse unica.IsDisposed Then unica = New frmPrincipal(servidor, usuario, contraseña, terminal)
            Return unica
        End Function
    End Class
End Namespace
