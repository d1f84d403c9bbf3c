Imports System.Globalization
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A sale screen on a new database made from src/CajaRopero.sql, built as the start builds it.
''' The tests begin behind the licence check: the screen is shown without the handler of its
''' Shown event, which holds the check (it always refuses here) and the sign-in.
''' </summary>
Public MustInherit Class ConPantalla
    Implements IDisposable

    Protected Shared ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "cajaropero-pruebas")
    Protected Shared ReadOnly base As String = Path.Combine(carpeta, "caja.db")
    Protected Shared ReadOnly impresora As String = Path.Combine(carpeta, "impresora.txt")
    Protected ReadOnly datos As New OleDbConnection("Data Source=" & base)
    Protected pantalla As frmCajaRopero
    ' The modal dialogs that opened, in order.
    Protected ReadOnly dialogos As New List(Of Form)
    Private ReadOnly reloj As New Timer With {.Interval = 100}
    Private respuesta As Action(Of Form) = Sub(dialogo) dialogo.Close()

    Protected Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        Directory.CreateDirectory(carpeta)
        File.Create(base).Dispose()
        datos.Open()
        Ejecutar(File.ReadAllText("CajaRopero.sql"))
        CajaRopero = False
        cambiaPrecio = 0
        g.impresoraTickets = impresora
        g.TPVFacturacionElectronica = False
        g.TieneAlmacenL = False
        FacturacionElectronicaPV.FuncionesComunes.claveCertificadoTicketbai = ""
        AddHandler reloj.Tick, Sub() Responder()
        reloj.Start()
    End Sub

    Protected Sub Ejecutar(ByVal sql As String, ByVal ParamArray valores() As Object)
        datos.Comando(sql, valores).ExecuteNonQuery()
    End Sub

    Protected Function Leer(ByVal sql As String) As Object
        Return datos.Comando(sql).ExecuteScalar()
    End Function

    Protected Function PrimeraFila(ByVal sql As String) As DataRow
        Dim tabla As New DataTable
        tabla.Load(datos.Comando(sql).ExecuteReader())
        Return tabla.Rows(0)
    End Function

    ''' <summary>Builds the screen with Instance, as the start does, and shows it.</summary>
    Protected Sub Abrir()
        Dim conexion As New OleDbConnection("Data Source=" & base)
        conexion.Open()
        pantalla = frmCajaRopero.Instance(conexion, "D", "P", "es")
        RemoveHandler pantalla.Shown, [Delegate].CreateDelegate(GetType(EventHandler), pantalla, "frmCajaRopero_Shown")
        pantalla.Show()
    End Sub

    ''' <summary>Runs one of the screen's own methods or handlers.</summary>
    Protected Sub Llamar(ByVal nombre As String, ByVal ParamArray argumentos() As Object)
        GetType(frmCajaRopero).GetMethod(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(pantalla, argumentos)
    End Sub

    ''' <summary>Types the quantity at this price and accepts it.</summary>
    Protected Sub Vender(ByVal precio As Double, ByVal cantidad As String)
        precioProducto = precio
        pantalla.txtCant.Text = cantidad
        pantalla.cmdAceptar.PerformClick()
    End Sub

    ''' <summary>How the next modal dialogs are answered; by default they are closed.</summary>
    Protected Sub AlAbrirse(ByVal accion As Action(Of Form))
        respuesta = accion
    End Sub

    Private Sub Responder()
        For Each dialogo In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not dialogos.Contains(f)).ToList()
            dialogos.Add(dialogo)
            respuesta(dialogo)
        Next
    End Sub

    ''' <summary>Chooses a row of a list form and presses its OK.</summary>
    Protected Shared Sub Elegir(ByVal lista As Form, ByVal fila As Integer)
        Dim tabla = lista.Controls.OfType(Of DataGridView).Single()
        tabla.CurrentCell = tabla.Rows(fila).Cells(0)
        CType(lista.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>The statements the stand-in connection reports as refused while the action runs.</summary>
    Protected Shared Function Rechazadas(ByVal accion As Action) As String
        Dim errores As New StringWriter, salida = Console.Error
        Console.SetError(errores)
        Try
            accion()
        Finally
            Console.SetError(salida)
        End Try
        Return errores.ToString
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
        If pantalla IsNot Nothing AndAlso Not pantalla.IsDisposed Then Llamar("cmdSalir_Click", Nothing, EventArgs.Empty)
        datos.Close()
    End Sub
End Class
