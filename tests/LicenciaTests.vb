''' <summary>The licence checks stay in force: their stand-in always refuses.</summary>
Public Class LicenciaTests
    Inherits ConPantalla

    <Fact>
    Public Sub ElInicioMuestraElAvisoDeTicketbaiYElDeLicenciaYCierra()
        Ejecutar("INSERT INTO TipoVenta VALUES (?, ?, ?, ?)", True, True, False, False)
        ' Main must leave CajaRopero False again and close the screen after the licence check
        ' refuses.
        CajaRopero = True
        Dim conTicketCambio As Boolean
        AlAbrirse(Sub(dialogo)
                      ' Check1 is read while the first dialog is open, which shows the TipoVenta
                      ' row was already applied during the load.
                      conTicketCambio = Application.OpenForms.OfType(Of frmCajaRopero).Single().Check1.Checked
                      dialogo.Close()
                  End Sub)
        Inicio.Main({base})
        ' The dialogs open in this order: the electronic invoice notice first, then
        ' frmModCaducado.
        Assert.Equal({GetType(FacturacionElectronicaPV.frmAvisoTicketbai), GetType(Avisos.frmModCaducado)}, dialogos.Select(Function(d) d.GetType()))
        Assert.True(conTicketCambio)
        Assert.False(CajaRopero)
        Assert.Empty(Application.OpenForms.OfType(Of frmCajaRopero))
    End Sub

    <Fact>
    Public Sub ElLimiteDeLaLicenciaNoDejaTerminarLaVenta()
        Abrir()
        Vender(2.5, "3")
        pantalla.cmdTerminarVenta.PerformClick()
        ' Finishing opens frmAvisoLimite as the only dialog and writes no invoice.
        Assert.IsType(Of Avisos.frmAvisoLimite)(dialogos.Single())
        Assert.Equal(0L, Leer("SELECT COUNT(*) FROM factura"))
    End Sub
End Class
