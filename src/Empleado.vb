''' <summary>An employee who signs in at the till.</summary>
Public Class Empleado
    Public idEmpleado As Integer
    Public codigoEmp As String
    Public nombreEmp As String
End Class
