' Drives the sale screen set up by ConPantalla through the end of a sale, then checks what reaches
' the database and the printer file. Each test first calls Abrir to build the screen on a fresh
' database. It then calls Vender to put a quantity at a price into the sale before the closing
' step under test runs. Results are read back with Leer and PrimeraFila, and with
' File.ReadAllLines on the printer file. The printed lines are compared in full, so an extra or
' reordered line fails the test.
Imports System.IO

''' <summary>Finishing the sale: invoice number, header, sales day, printing and e-invoice.</summary>
Public Class CierreTests
    Inherits ConPantalla

    <Fact>
    Public Sub ConPerchaLaVentaTerminaAlAceptarLaPercha()
        Abrir()
        pantalla.Check1.Checked = True
        Vender(2.5, "3")
        ' With Check1 on, finishing asks for a hanger number: PidePercha shows frPercha, and
        ' accepting a number there writes the invoice and prints.
        pantalla.PidePercha()
        Assert.True(pantalla.frPercha.Visible)
        pantalla.txtPercha.Text = "15"
        pantalla.cmdAceptaPercha.PerformClick()
        Assert.False(pantalla.frPercha.Visible)
        Assert.Equal(1L, Leer("SELECT COUNT(*) FROM factura"))
        ' The printed lines are an empty first line, then the hanger number typed, then the
        ' quantity.
        Assert.Equal({"", "15", "3"}, File.ReadAllLines(impresora))
    End Sub

    <Fact>
    Public Sub SinPerchaLaVentaTerminaYVuelveAUnaVentaNuevaSoloConElBotonDeTerminar()
        Abrir()
        Vender(2.5, "3")
        pantalla.txtEntregaCliente.Text = "10"
        pantalla.TerminarVenta()
        Assert.Equal(1L, Leer("SELECT COUNT(*) FROM factura"))
        Assert.True(pantalla.frAnterior.Visible)
        ' Worked numbers: 3 at 2,50 makes a total of 7,50, and 10 handed over leaves 10 − 7,50 =
        ' 2,50 change. The comma decimals come from the es-ES culture.
        Assert.Equal({"7,50", "10", "2,50"}, {pantalla.txtTotalAnterior.Text, pantalla.txtEntregaAnterior.Text, pantalla.txtDevolucionAnterior.Text})
        Assert.Equal("", pantalla.txtCant.Text & pantalla.txtTotal.Text & pantalla.txtEntregaCliente.Text & pantalla.txtDevolucion.Text)
        Assert.False(pantalla.frmTotal.Visible Or pantalla.Panel3.Visible Or pantalla.cmdTerminarVenta.Visible)
        ' A second TerminarVenta on the emptied screen must not write another invoice, so the
        ' count stays at 1.
        pantalla.TerminarVenta()
        Assert.Equal(1L, Leer("SELECT COUNT(*) FROM factura"))
    End Sub

    <Fact>
    Public Sub ElNumeroRealDeFacturaSeTomaYAvanza()
        Abrir()
        Ejecutar("UPDATE ref_factura SET NumFactRealRelacionada = ?", 57)
        ' ObtenerNumFacReal returns the stored counter and writes it back one higher: 57 is read
        ' and 58 is left behind.
        Assert.Equal(57L, pantalla.ObtenerNumFacReal())
        Assert.Equal(58L, Leer("SELECT NumFactRealRelacionada FROM ref_factura"))
        Ejecutar("DELETE FROM ref_factura")
        ' With no ref_factura row it returns 1 and creates no row, so the table stays empty.
        Assert.Equal(1L, pantalla.ObtenerNumFacReal())
        Assert.Equal(0L, Leer("SELECT COUNT(*) FROM ref_factura"))
    End Sub

    <Fact>
    Public Sub LaCabeceraGuardaLaVentaConSuIvaEmpleadoCajaYTipoDePago()
        ' IVA 21 splits the total: 121 with 21% gives a base of 121 / 1,21 = 100,00, the
        ' BaseImponible checked below.
        g.IVA = 21
        g.numerodecaja = 3
        g.CifEmpresa = "B12345678"
        Abrir()
        ' indicarEmpleado is not public, so Llamar invokes it by reflection. The employee is
        ' stored as code, hyphen and first letter of the name, here 12-M.
        Llamar("indicarEmpleado", New Empleado With {.idEmpleado = 7, .codigoEmp = "12", .nombreEmp = "Marta"})
        Vender(121, "1")
        ' TipoPago takes the payment method's Tag, not its label text.
        pantalla.lblNomFPago.Tag = 2
        pantalla.GrabarCabecera_Factura(57)
        Dim factura = PrimeraFila("SELECT * FROM factura")
        Assert.Equal({"57", "12-M", "101", "121,00", "7", "2", "100,00", "3", "B12345678"},
                     {"NumFactura", "Empleado", "TipoDocumento", "Total", "IdEmpleado", "TipoPago", "BaseImponible", "NumCaja", "CifEmpresa"}.Select(Function(c) factura(c).ToString))
        ' DiaVenta is stored as the short date text of AsignarDiaVenta, so both sides are compared
        ' as strings.
        Assert.Equal(pantalla.AsignarDiaVenta().ToShortDateString, factura("DiaVenta"))
        ' The detail's figures enter its SQL with a decimal point; its hidden table refuses it.
        ID_IVA = 10.5
        ' Statements refused while the detail is saved are written to Console.Error, not thrown,
        ' and Rechazadas collects that text.
        Dim errores = Rechazadas(Sub() pantalla.GrabarDetalle_Factura(57))
        ' Each figure must appear with a point even under es-ES: the 121 price, 11.50, and the
        ' 10.5 ID_IVA set above.
        For Each cifra In {Literal_005C(4) & "121", Literal_005C(14) & "11.50", Literal_005C(15) & "10.5"}
            Assert.Contains(cifra & Literal_005C(1), errores)
        Next
    End Sub

    <Fact>
    Public Sub ElDiaDeVentaEsElAnteriorSoloAntesDelCierreDeUnTurnoQueCruzaLaMedianoche()
        Abrir()
        Dim hora = Date.Now.Hour
        ' Before closing: only hours up to 21 leave room for an opening hour after the closing one.
        If hora <= 21 Then
            ' The shift runs from 23:00 to the next hour, so now falls past midnight and before
            ' closing, and the sale belongs to yesterday. At 14 h, for example, the row is 23:00
            ' to 15:00.
            Ejecutar("INSERT INTO turno VALUES (?, ?, ?)", "DP", "23:00", hora + 1 & ":00")
            Assert.Equal(Date.Today.AddDays(-1), pantalla.AsignarDiaVenta().Date)
            Ejecutar("DELETE FROM turno")
        End If
        ' With the closing hour equal to the current hour, now is no longer before closing, so the
        ' day stays today. This branch runs at any hour.
        Ejecutar("INSERT INTO turno VALUES (?, ?, ?)", "DP", "23:00", hora & ":00")
        Assert.Equal(Date.Today, pantalla.AsignarDiaVenta().Date)
    End Sub

    <Fact>
    Public Sub SeImprimenResguardoTicketYSeAbreElCajon()
        g.CabeceraEmpresa = "CABECERA"
        g.PrimerPieLote = "PIE1"
        g.SegundoPieLoteGr = "PIE2"
        ' Semicolon-separated values that end up one per printed line after the ticket.
        g.secuenciasPuertoCajon = "27;112;0;25;250"
        Abrir()
        pantalla.Check1.Checked = True
        pantalla.Check3.Checked = True
        pantalla.Check4.Checked = True
        Vender(2.5, "3")
        pantalla.txtEntregaCliente.Text = "10"
        pantalla.txtPercha.Text = "15"
        pantalla.TerminarVenta()
        ' Order: receipt with header, hanger and quantity (Check1); ticket with header, quantity,
        ' total 7,50, handed 10, change 2,50 and both footers (Check3); then the five drawer
        ' values (Check4).
        Assert.Equal({"CABECERA", "15", "3", "CABECERA", "1", "7,50", "10", "2,50", "PIE1", "PIE2", "27", "112", "0", "25", "250"}, File.ReadAllLines(impresora))

        ' With three sequences the drawer gets the first two only.
        File.Delete(impresora)
        pantalla.Check1.Checked = False
        pantalla.Check3.Checked = False
        g.secuenciasPuertoCajon = "a;b;c"
        Vender(2.5, "3")
        ' CerrarVenta closes without TerminarVenta. With only Check4 left on, the file holds just
        ' the drawer output.
        pantalla.CerrarVenta()
        ' Positions with no value still print as empty lines, so the file keeps five lines.
        Assert.Equal({"a", "b", "", "", ""}, File.ReadAllLines(impresora))
    End Sub

    <Fact>
    Public Sub LaFacturaElectronicaQuedaPendienteSiHayAlmacenOSiElEnvioFalla()
        g.TPVFacturacionElectronica = True
        ' With TieneAlmacenL on, the electronic invoice is recorded as pending instead of being
        ' sent.
        g.TieneAlmacenL = True
        g.Servidor = base
        Abrir()
        pantalla.Check3.Checked = True
        Vender(2.5, "3")
        pantalla.CerrarVenta()
        Dim electronica = PrimeraFila("SELECT * FROM FacturaElectronica")
        ' The row holds invoice number 1, a 1, and the state. The ticket with the 7,50 total
        ' prints regardless.
        Assert.Equal({1L, 1L, "pendiente"}, electronica.ItemArray)
        Assert.Contains("7,50", File.ReadAllText(impresora))

        ' With a certificate and a network the invoice is sent; here the agency rejects it.
        g.TieneAlmacenL = False
        FacturacionElectronicaPV.FuncionesComunes.claveCertificadoTicketbai = "clave"
        FacturacionElectronicaPV.FuncionesComunes.NombrecertificadoTicketbai = "certificado"
        ' The trigger aborts any update to 'enviada', so the send step fails the way an agency
        ' rejection would.
        Ejecutar("CREATE TRIGGER rechazo BEFORE UPDATE ON FacturaElectronica WHEN NEW.Estado = 'enviada' BEGIN SELECT RAISE(ABORT, 'rechazada'); END")
        File.Delete(impresora)
        Vender(2.5, "3")
        pantalla.CerrarVenta()
        ' The second sale is invoice 2. After the failed send it stays pending, and the ticket is
        ' still printed.
        Assert.Equal("pendiente", Leer("SELECT Estado FROM FacturaElectronica WHERE NumFactura = 2"))
        Assert.Contains("7,50", File.ReadAllText(impresora))
    End Sub
End Class
