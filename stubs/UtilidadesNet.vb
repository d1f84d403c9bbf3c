' Stand-in for the UtilidadesNet library: the database connection, the screen's colours, size
' and translation, the key checks of the text boxes, and the licence checks (which always refuse).
Namespace UtilidadesNet

    Public Class ConexionNet
        Public _conexion As OleDbConnection

        Public Sub New(ByVal conexion As OleDbConnection)
            _conexion = conexion
        End Sub

        ''' <summary>Opens the program's database: the first argument it was started with.</summary>
        Public Shared Function AbrirConexion() As ConexionNet
            Dim conexion As New OleDbConnection("Data Source=" & Environment.GetCommandLineArgs()(1))
            conexion.Open()
            Return New ConexionNet(conexion)
        End Function

        ''' <summary>The rows of the query, or Nothing when the database refuses it.</summary>
        Public Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
            Try
                Dim tabla As New DataTable
                tabla.Load(_conexion.Comando(sql).ExecuteReader())
                Return tabla.CreateDataReader()
            Catch ex As Exception
                Rechazada(sql, ex)
                Return Nothing
            End Try
        End Function

        Public Function Insert_BD_Local(ByVal tabla As String, ByVal valores As String, ByVal campos As String, ByVal conId As Boolean, ByVal campoId As String) As Integer
            Return Ejecutar("INSERT INTO " & tabla & " VALUES (" & valores & ")")
        End Function

        Public Function Update_BD_Local(ByVal tabla As String, ByVal campos As String, ByVal campoId As String, ByVal conId As Boolean, ByVal condicion As String, ByVal registrar As Boolean, ByVal usuario As String, ByVal equipo As String, ByVal formulario As String, ByVal idRegistro As Long) As Integer
            Return Ejecutar("UPDATE " & tabla & " SET " & campos & If(condicion = "", "", " WHERE " & condicion))
        End Function

        ''' <summary>The rows changed, or 0 when the database refuses the statement.</summary>
        Private Function Ejecutar(ByVal sql As String) As Integer
            Try
                Return _conexion.Comando(sql).ExecuteNonQuery()
            Catch ex As Exception
                Rechazada(sql, ex)
                Return 0
            End Try
        End Function

        Private Shared Sub Rechazada(ByVal sql As String, ByVal ex As Exception)
            Console.Error.WriteLine(sql & " -> " & ex.Message)
        End Sub
    End Class

    ''' <summary>The screen's colours, from the Colores table of the database.</summary>
    Public Class ColorearNet
        Private ReadOnly colores As New Dictionary(Of String, Color)

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal formulario As String)
            Dim filas = New ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT Nombre, Color FROM Colores")
            While filas.Read
                colores(CStr(filas("Nombre"))) = Color.FromArgb(255, Color.FromArgb(CInt(filas("Color"))))
            End While
        End Sub

        Private Function Leer(ByVal nombre As String) As Color
            Dim valor As Color
            colores.TryGetValue(nombre, valor)
            Return valor
        End Function

        Public Function Obtenercolorletra() As Color
            Return Leer("letra")
        End Function

        Public Function ObtenercolorHijo() As Color
            Return Leer("hijo")
        End Function

        Public Function ObtenerColor_Resalto() As Color
            Return Leer("resalto")
        End Function

        Public Function ObtenercolorFondoBoton() As Color
            Return Leer("fondoboton")
        End Function

        Public Function ObtenerColor_MarcoBoton() As Color
            Return Leer("marcoboton")
        End Function

        Public Function ObtenercolorTextBox() As Color
            Return Leer("textbox")
        End Function

        Public Function ObtenerColor_Foco() As Color
            Return Leer("foco")
        End Function

        Public Sub ColorearFormulario(ByVal formulario As Form)
            formulario.BackColor = ObtenercolorHijo()
            Colorear(formulario.Controls)
        End Sub

        Private Sub Colorear(ByVal controles As Control.ControlCollection)
            For Each control As Control In controles
                If TypeOf control Is Button Then
                    control.BackColor = ObtenercolorFondoBoton()
                    CType(control, Button).FlatAppearance.BorderColor = ObtenerColor_MarcoBoton()
                ElseIf TypeOf control Is TextBox Then
                    control.BackColor = ObtenercolorTextBox()
                End If
                control.ForeColor = Obtenercolorletra()
                Colorear(control.Controls)
            Next
        End Sub
    End Class

    ''' <summary>Fits a form to the screen.</summary>
    Public Class RedimensionarNet
        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
        End Sub

        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.Bounds.Width
            alto = Screen.PrimaryScreen.Bounds.Height
        End Sub

        Public Sub CambiarTamaño(ByVal formulario As Form, ByVal anchoActual As Double, ByVal altoActual As Double, ByVal anchoNuevo As Double, ByVal altoNuevo As Double, ByVal escalarLetra As Boolean)
            formulario.Scale(New SizeF(CSng(anchoNuevo / anchoActual), CSng(altoNuevo / altoActual)))
        End Sub
    End Class

    ''' <summary>Replaces each control's text by its translation in the Traducciones table.</summary>
    Public Class IdiomasNet
        Public Sub TraducirFormulario(ByVal conexion As OleDbConnection, ByVal formulario As Form)
            Dim traducciones As New Dictionary(Of String, String)
            Dim filas = New ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT Texto, Traduccion FROM Traducciones")
            While filas.Read
                traducciones(CStr(filas("Texto"))) = CStr(filas("Traduccion"))
            End While
            Traducir(formulario, traducciones)
        End Sub

        Private Sub Traducir(ByVal control As Control, ByVal traducciones As Dictionary(Of String, String))
            Dim texto As String = Nothing
            If traducciones.TryGetValue(control.Text, texto) Then control.Text = texto
            For Each hijo As Control In control.Controls
                Traducir(hijo, traducciones)
            Next
        End Sub
    End Class

    ''' <summary>Key checks for text boxes: each returns the key, or Chr(0) to drop it.</summary>
    Public Class ComprobacionesNet
        Public Function textoSoloNumeros(ByVal tecla As Char) As Char
            Return If(Char.IsDigit(tecla) OrElse Pasa(tecla), tecla, Chr(0))
        End Function

        ''' <summary>Digits and one decimal separator, with at most the given decimals.</summary>
        Public Function textoNumerico(ByVal tecla As Char, ByVal caja As TextBox, ByVal decimales As Integer) As Char
            If Pasa(tecla) Then Return tecla
            Dim separador = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If Not Char.IsDigit(tecla) AndAlso CStr(tecla) <> separador Then Return Chr(0)
            Dim partes = Split(caja.Text.Remove(caja.SelectionStart, caja.SelectionLength).Insert(caja.SelectionStart, tecla), separador)
            Return If(partes.Length > 2 OrElse (partes.Length = 2 AndAlso partes(1).Length > decimales), Chr(0), tecla)
        End Function

        ''' <summary>Enter and Backspace always pass.</summary>
        Private Function Pasa(ByVal tecla As Char) As Boolean
            Return tecla = ControlChars.Cr OrElse tecla = ControlChars.Back
        End Function
    End Class

    ''' <summary>Licence checks. Stand-in for a licence server: it always refuses.</summary>
    Public Class Utilidades1Net
        Public Sub New(ByVal conexion As ConexionNet, ByVal cadenaConexion As String, ByVal nombreArqEmpresa As String, ByVal camposEmp As String, ByVal ruta As String)
        End Sub

        Public Function ObtenerTipoLic() As String
            Return "0"
        End Function

        Public Function ComprobarFechas(ByVal tipoLicencia As String) As Boolean
            Return False
        End Function

        ''' <summary>True when the limit of the licence is reached.</summary>
        Public Function ComprobarLimiteItems(ByVal formulario As String, ByVal fecha As Date) As Boolean
            Return True
        End Function
    End Class

End Namespace
