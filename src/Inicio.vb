''' <summary>
''' The start: CajaRopero.exe database [disk] [processor] [language]. Opens the database and runs
''' the sale screen on it, as the host program does.
''' </summary>
Module Inicio
    Sub Main(ByVal argumentos() As String)
        Dim conexion As New OleDbConnection("Data Source=" & argumentos(0))
        conexion.Open()
        Application.Run(frmCajaRopero.Instance(conexion, Argumento(argumentos, 1), Argumento(argumentos, 2), Argumento(argumentos, 3)))
    End Sub

    Private Function Argumento(ByVal argumentos() As String, ByVal i As Integer) As String
        Return If(i < argumentos.Length, argumentos(i), "")
    End Function
End Module
