''' <summary>Sign-in, price change, one screen at a time, the other buttons and the look.</summary>
Public Class PantallaTests
    Inherits ConPantalla

    <Fact>
    Public Sub ElEmpleadoQueEntraSeMuestraConSuCodigoEInicial()
        Ejecutar("INSERT INTO Empleados VALUES (?, ?, ?)", 7, "12", "Marta")
        ' An empty name leaves just the code and hyphen, 13-.
        Ejecutar("INSERT INTO Empleados VALUES (?, ?, ?)", 8, "13", "")
        Abrir()
        For Each caso In {(0, "12-M"), (1, "13-")}
            ' The modal frmEmpleados is answered from ConPantalla's timer: Elegir picks the row
            ' for this case and presses OK.
            AlAbrirse(Sub(lista) Elegir(lista, caso.Item1))
            Dim empleados As New frmEmpleados
            Assert.Equal(DialogResult.OK, empleados.ShowDialog())
            Llamar("indicarEmpleado", empleados.Valor(0))
            Assert.Equal(caso.Item2, pantalla.lbl_Empleado.Text)
        Next
    End Sub

    <Fact>
    Public Sub ElCambioDePrecioPoneEnVentaLaEntradaElegidaYCancelarCierraLaPantalla()
        Ejecutar("INSERT INTO Entradas VALUES (?, ?, ?)", "Abrigo", 2.5, 21)
        Ejecutar("INSERT INTO Entradas VALUES (?, ?, ?)", "Maleta", 4, 10)
        ' With cambiaPrecio at -1, opening the screen shows frmSelEntradas at once, so a price is
        ' chosen before any sale.
        cambiaPrecio = -1
        AlAbrirse(Sub(lista) Elegir(lista, 0))
        Abrir()
        Assert.IsType(Of frmSelEntradas)(dialogos.Single())
        ' The chosen entry's price and IVA become precioProducto and ID_IVA: Abrigo gives 2,5 and
        ' 21.
        Assert.Equal({2.5, 21.0}, {precioProducto, ID_IVA})
        AlAbrirse(Sub(lista) Elegir(lista, 1))
        pantalla.cmdCambiaPrecio.PerformClick()
        Assert.Equal({4.0, 10.0}, {precioProducto, ID_IVA})
        Assert.False(pantalla.IsDisposed)
        ' Closing the list without choosing closes the whole sale screen.
        AlAbrirse(Sub(lista) lista.Close())
        pantalla.cmdCambiaPrecio.PerformClick()
        Assert.True(pantalla.IsDisposed)
        ' Once the screen is disposed, Instance builds a new one instead of returning the old one.
        Dim nueva = frmCajaRopero.Instance(ConexionTactil, "D", "P", "es")
        Assert.NotSame(pantalla, nueva)
        pantalla = nueva
    End Sub

    <Fact>
    Public Sub HayUnaSolaPantallaHastaQueSeSale()
        Abrir()
        ' While the screen is open, Instance returns that same screen whatever connection it is
        ' given.
        Assert.Same(pantalla, frmCajaRopero.Instance(ConexionTactil, "D", "P", "es"))
        pantalla.cmdSalir.PerformClick()
        ' After cmdSalir, Instance gives back a screen that is not disposed.
        pantalla = frmCajaRopero.Instance(ConexionTactil, "D", "P", "es")
        Assert.False(pantalla.IsDisposed)
    End Sub

    <Fact>
    Public Sub ElCierreYLasImpresorasAbrenConLosDatosDeLaPantalla()
        g.Servidor = "servidor"
        g.UsuarioSQL = "usuario"
        g.ContraseñaSQL = "clave"
        Abrir()
        pantalla.cmdCierre.PerformClick()
        Dim cierre = Application.OpenForms.OfType(Of ConteoCierreCaja.frmPrincipal).Single()
        ' The closing form receives server, user, password and the database file name in upper
        ' case.
        Assert.Equal({"servidor", "usuario", "clave", "CAJA.DB"}, cierre.Datos)
        pantalla.cmdImpresora.PerformClick()
        ' Two clicks still leave only one printers form open.
        pantalla.cmdImpresora.PerformClick()
        Dim impresoras = Application.OpenForms.OfType(Of Impresoras.frmPrincipal).Single()
        Assert.Equal("DP", impresoras.Datos(3))
        cierre.Close()
        impresoras.Close()
    End Sub

    <Fact>
    Public Sub LaPantallaSeColoreaSeAjustaALaPantallaYSeTraduce()
        ' The translation row is keyed by Cadenas.Texto(825), and its value replaces the employees
        ' label.
        Ejecutar("INSERT INTO Traducciones VALUES (?, ?)", Cadenas.Texto(825), "Empleados")
        Abrir()
        Assert.Equal(Color.FromArgb(-657931), pantalla.BackColor)
        Assert.Equal(Color.FromArgb(-8531), pantalla.cmdAceptar.BackColor)
        Assert.Equal({Color.FromArgb(-128), Color.FromArgb(-16777216)}, {pantalla.color_foco, pantalla.color_letra})
        ' The 1008 wide form is scaled to the screen's width.
        Assert.InRange(pantalla.Panel1.Width, 1024 * Screen.PrimaryScreen.Bounds.Width / 1008 - 1, 1024 * Screen.PrimaryScreen.Bounds.Width / 1008 + 1)
        Assert.Equal("Empleados", pantalla.Lb_empleados.Text)
    End Sub
End Class
