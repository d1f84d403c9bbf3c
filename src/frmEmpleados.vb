''' <summary>
''' Sign-in: lists the employees; OK gives the chosen one as Valor(0).
''' </summary>
Public Class frmEmpleados
    Inherits frmLista

    Public Valor(0) As Empleado

    Public Sub New()
        MyBase.New("SELECT IdEmpleado, Codigo, Nombre FROM Empleados ORDER BY Codigo")
    End Sub

    Protected Overrides Sub Elegir(ByVal fila As DataRow)
        Valor(0) = New Empleado With {.idEmpleado = fila("IdEmpleado"), .codigoEmp = fila("Codigo").ToString, .nombreEmp = fila("Nombre").ToString}
    End Sub
End Class
