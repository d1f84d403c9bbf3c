''' <summary>The sale: ticket options, quantity, total, payment methods, change and keypad.</summary>
Public Class VentaTests
    Inherits ConPantalla

    <Fact>
    Public Sub LaCargaMarcaLasOpcionesDelTicketDelPrimerTipoDeVentaIncluido()
        ' The first column picks the row: the first row has it off, so the boxes follow the second
        ' row, with Check1, Check3 and Check4 taking its last three values.
        Ejecutar("INSERT INTO TipoVenta VALUES (?, ?, ?, ?)", False, True, True, False)
        Ejecutar("INSERT INTO TipoVenta VALUES (?, ?, ?, ?)", True, True, False, True)
        Dim errores = Rechazadas(Sub() Abrir())
        Assert.True(pantalla.Check1.Checked)
        Assert.False(pantalla.Check3.Checked)
        Assert.True(pantalla.Check4.Checked)
        ' The config update that Check4 runs names a hidden table: refused, reported, not thrown.
        Assert.Contains("configcajaropero", errores)
        ' Each box stores its own state.
        errores = Rechazadas(Sub()
                                 ' The sequence changes each box at least once, so each one runs
                                 ' its own update. The refused statements show which column each
                                 ' box writes.
                                 pantalla.Check4.Checked = False
                                 pantalla.Check3.Checked = True
                                 pantalla.Check3.Checked = False
                                 pantalla.Check4.Checked = True
                             End Sub)
        Assert.Contains("Precio_Con_Iva = True", errores)
        Assert.Contains("Redondear_Precio_Venta = True", errores)
    End Sub

    <Fact>
    Public Sub LaCantidadAdmiteSoloCifrasYConIntroDaElTotal()
        Abrir()
        Dim letra As New KeyPressEventArgs("a"c)
        Llamar("txtCant_KeyPress", pantalla.txtCant, letra)
        ' A letter is dropped by replacing KeyChar with Chr(0).
        Assert.Equal(Chr(0), letra.KeyChar)
        ' With no quantity the total is nought and nothing more shows.
        Vender(2.5, "")
        Assert.Equal("0,00", pantalla.txtTotal.Text)
        Assert.False(pantalla.frmTotal.Visible Or pantalla.Panel3.Visible)
        pantalla.txtCant.Text = "3"
        ' Enter in the quantity gives the same total as cmdAceptar: 3 × 2,50 = 7,50. That total is
        ' also copied into the amount handed over.
        Llamar("txtCant_KeyPress", pantalla.txtCant, New KeyPressEventArgs(ChrW(13)))
        Assert.Equal({"7,50", "7,50"}, {pantalla.txtTotal.Text, pantalla.txtEntregaCliente.Text})
        Assert.True(pantalla.frmTotal.Visible And pantalla.Panel3.Visible)
    End Sub

    <Fact>
    Public Sub LasFormasDePagoVisiblesSeMuestranPorPrioridadYPaginan()
        ' Oculta, whose last value is False, gets no button. The rest are ordered by the third
        ' value, which also gives the number in each button name.
        For Each fila In {({3, "Cheque", 3, DBNull.Value, True}), ({2, "Tarjeta", 1, Color.Red.ToArgb, True}),
                          ({1, "Efectivo", 2, DBNull.Value, True}), ({4, "Vale", 4, DBNull.Value, True}),
                          ({5, "Bono", 5, DBNull.Value, True}), ({6, "Oculta", 0, DBNull.Value, False})}
            Ejecutar("INSERT INTO FormasdePago VALUES (?, ?, ?, ?, ?)", fila)
        Next
        Abrir()
        Vender(2.5, "3")
        Dim botones = pantalla.PanelFormasPago.Controls.OfType(Of TableLayoutPanel).Single().Controls.Cast(Of Button).ToList()
        ' A page holds four buttons. Bono, the fifth, is reached with the ">" button.
        Assert.Equal({"Objeto_1_Tarjeta", "Objeto_2_Efectivo", "Objeto_3_Cheque", "Objeto_4_Vale"}, botones.Select(Function(b) b.Name))
        Assert.Equal(Color.Red.ToArgb, botones(0).BackColor.ToArgb)
        ' A stored colour is used as it is. Efectivo has none, so it takes the palette entry
        ' ListaColoresBotoneFormasPago(1).
        Assert.Equal(PanelTactil2017.ListaColoresBotoneFormasPago(1), botones(1).BackColor)
        pantalla.PanelFormasPago.Controls.OfType(Of Button).Single(Function(b) b.Text = ">").PerformClick()
        Assert.Equal("Objeto_5_Bono", pantalla.PanelFormasPago.Controls.OfType(Of TableLayoutPanel).Single().Controls(0).Name)

        ' The card copies the total into the amount handed over; another method needs it covered.
        pantalla.txtEntregaCliente.Text = ""
        pantalla.txtEntregaCliente.Text = "5"
        ' Cheque with 5 handed over against 7,50 does not cover the total, so the finish button
        ' stays hidden.
        botones(2).PerformClick()
        Assert.False(pantalla.cmdTerminarVenta.Visible)
        ' The card overwrites the 5 with the 7,50 total, and the finish button appears.
        botones(0).PerformClick()
        Assert.Equal("Tarjeta", pantalla.lblNomFPago.Text)
        Assert.Equal("7,50", pantalla.txtEntregaCliente.Text)
        Assert.True(pantalla.cmdTerminarVenta.Visible)
    End Sub

    <Fact>
    Public Sub LaDevolucionEsLaEntregaMenosElTotalYElBotonParpadea()
        Ejecutar("INSERT INTO FormasdePago VALUES (?, ?, ?, ?, ?)", 1, "Efectivo", 1, DBNull.Value, True)
        Abrir()
        Vender(2.5, "3")
        pantalla.txtEntregaCliente.Text = "10"
        ' 10 − 7,50 = 2,50 change. The finish button shows and tmrResalto starts.
        Assert.Equal("2,50", pantalla.txtDevolucion.Text)
        Assert.True(pantalla.cmdTerminarVenta.Visible)
        Assert.True(pantalla.tmrResalto.Enabled)
        ' Each tick swaps the finish button between color_foco and color_boton.
        Llamar("tmrResalto_Tick", Nothing, EventArgs.Empty)
        Assert.Equal(pantalla.color_foco, pantalla.cmdTerminarVenta.BackColor)
        Llamar("tmrResalto_Tick", Nothing, EventArgs.Empty)
        Assert.Equal(pantalla.color_boton, pantalla.cmdTerminarVenta.BackColor)

        ' Emptying the amount hides the button and stops the timer.
        pantalla.txtEntregaCliente.Text = ""
        Assert.False(pantalla.cmdTerminarVenta.Visible)
        Assert.False(pantalla.tmrResalto.Enabled)
        ' 5 against 7,50 shows 0,00 change rather than a negative amount, and the button stays
        ' hidden.
        pantalla.txtEntregaCliente.Text = "5"
        Assert.Equal("0,00", pantalla.txtDevolucion.Text)
        Assert.False(pantalla.cmdTerminarVenta.Visible)
    End Sub

    <Fact>
    Public Sub LaEntregaAdmiteUnSeparadorYComoMuchoLosDecimalesDeLaMoneda()
        Abrir()
        Dim entrega = pantalla.txtEntregaCliente
        ' Each case gives the text present, the key typed at its end and the expected KeyChar. A
        ' second comma is refused, and so is a third decimal.
        For Each caso In {("1", "a"c, Chr(0)), ("1", ","c, ","c), ("1,5", ","c, Chr(0)), ("1,5", "0"c, "0"c), ("1,50", "1"c, Chr(0))}
            entrega.Text = caso.Item1
            entrega.SelectionStart = entrega.Text.Length
            Dim tecla As New KeyPressEventArgs(caso.Item2)
            Llamar("txtEntregaCliente_KeyPress", entrega, tecla)
            Assert.Equal(caso.Item3, tecla.KeyChar)
        Next
    End Sub

    <Fact>
    Public Sub ElTecladoEscribeEnLaUltimaCajaConFoco()
        Abrir()
        Vender(2.5, "3")
        pantalla.txtEntregaCliente.Focus()
        pantalla.bt_7.PerformClick()
        ' The digit lands in the focused amount box, which no longer reads 7,50, while the
        ' quantity keeps its 3.
        Assert.NotEqual("7,50", pantalla.txtEntregaCliente.Text)
        Assert.Equal("3", pantalla.txtCant.Text)
    End Sub
End Class
