Imports UtilidadesNet
Imports DisenoTicket
Imports Avisos
Partial Public Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    Private Sub txtCant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCant.KeyPress
        Dim objComprobaciones As ComprobacionesNet
        objComprobaciones = New ComprobacionesNet
        ' Enter accepts the quantity. The click handler receives Nothing as its event arguments.
        e.KeyChar = objComprobaciones.textoSoloNumeros(e.KeyChar)
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            cmdAceptar_Click(cmdAceptar, Nothing)

        End If
    End Sub
    Private Sub cmdTerminarVenta_Click(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        ' A False result means the limit is not reached and the sale may go on. A LimiteItems of
        ' -1 only shows a message and closes nothing.
        If Not objUtilidades.ComprobarLimiteItems(LCase(Me.Name), Date.Now) Then
            If g.LimiteItems = -1 Then
                Dim ValorMSGBOX As MsgBoxResult
                ValorMSGBOX = MsgBox(msg(Idioma, 10), vbInformation, msg(Idioma, 862))
            Else
                ' With Check1 ticked, the sale is not closed here. PidePercha only shows the
                ' hanger panel and focuses its box.
                If Check1.Checked = True Then
                    PidePercha()
                Else
                    TerminarVenta()
                End If
            End If
        Else
            Dim nuevoAviso As frmAvisoLimite = New frmAvisoLimite(g.Servidor, g.BaseDatos, g.UsuarioSQL, g.ContraseñaSQL, nombreBDReal, LCase(Me.Name))
            Dim resp As DialogResult
            resp = nuevoAviso.ShowDialog
        End If
    End Sub
    Public Sub TerminarVenta()
        ' Being public, this may be called from elsewhere, but it does nothing while the button is
        ' hidden.
        If Me.cmdTerminarVenta.Visible Then
            CerrarVenta()
            ' The previous-sale panel keeps the figures of the sale just closed.
            txtTotalAnterior.Text = txtTotal.Text
            txtEntregaAnterior.Text = txtEntregaCliente.Text
            txtDevolucionAnterior.Text = txtDevolucion.Text
            frAnterior.Visible = True
            'subir valor anterior

            pantallaInicial()
        End If
    End Sub
    Public Sub PidePercha()
        Me.frPercha.Visible = True
        txtPercha.Focus()
    End Sub
    ''' <summary>
    ''' The real invoice number is taken once, before detail and header are saved, so both share it.
    ''' </summary>
    Public Sub CerrarVenta()
        Dim NumFacReal As Long
        NumFacReal = ObtenerNumFacReal()
        GrabarDetalle_Factura(NumFacReal)
        GrabarCabecera_Factura(NumFacReal)
        Dim UsadoFacturaElectronica As Boolean = False
        Dim numfac As Long = 0
        If g.TPVFacturacionElectronica Then
            Dim con As New FacturacionElectronicaPV.ConexionNet(g.Servidor)
            UsadoFacturaElectronica = True
            numfac = FacturacionElectronicaPV.FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(con)
            FacturacionElectronicaPV.FuncionesComunes.GuardarFacturaElectronica(con, False, numfac, NumFacReal)
        End If
        'si no hay conexión a internet NO SE EMITE FACTURA ELECTRONICA y se guarda con estado pendiente de emison
        If g.TPVFacturacionElectronica Then
            ' Even after the electronic invoice is saved, it is marked pending when TieneAlmacenL
            ' is set or there is no internet. The flag is cleared, so the send branch below is
            ' skipped.
            If g.TieneAlmacenL Or Not FacturacionElectronicaPV.FuncionesComunes.TieneConexionAInternet() Then
                Dim con As New FacturacionElectronicaPV.ConexionNet(ConexionTactilNet._conexion)
                FacturacionElectronicaPV.FuncionesComunes.PonerEstadoPendiente(con)
                UsadoFacturaElectronica = False
            End If
        End If
        Dim Impresion As DisenoTicket.Imprimir
        Impresion = New DisenoTicket.Imprimir(ConexionTactilNet, cadenaTactil, objUtilidades, -1, 1, False)
        If Check1.Checked Then
            Impresion.ImpresionResguardo(g.CabeceraEmpresa, g.impresoraTickets, Me.txtPercha.Text, txtCant.Text)
        End If
        If Check3.Checked Or g.TPVFacturacionElectronica Then
            If g.TPVFacturacionElectronica And UsadoFacturaElectronica Then
                Dim con As FacturacionElectronicaPV.ConexionNet
                con = New FacturacionElectronicaPV.ConexionNet(g.Servidor)
                'enviamos la factura a la agencia tributaria
                On Error Resume Next
                ' Sending needs no TieneAlmacenL, an internet connection and a non-empty
                ' certificate key and name. Otherwise the invoice stays pending.
                If Not g.TieneAlmacenL And FacturacionElectronicaPV.FuncionesComunes.TieneConexionAInternet() And FacturacionElectronicaPV.FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FacturacionElectronicaPV.FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                    frEnviandoTicketBai.Visible = True
                    Label21.Refresh()
                    ProgressBar1.PerformStep()
                    Dim fc As New FacturacionElectronicaPV.EnviarFacturaPV_R(con, g.impresoraTickets, g.CabeceraEmpresa, NumFacReal, txtEntregaCliente.Text, txtDevolucion.Text, g.PrimerPieLote, g.SegundoPieLoteGr, objUtilidades, cadenaTactil, False, 1, Check3.Checked)
                    fc.Enviar()
                    If Err.Number <> 0 Then
                        ' A failed send is handled as one with no connection: pending, and the plain ticket.
                        FacturacionElectronicaPV.FuncionesComunes.PonerEstadoPendiente(con)
                        If Check3.Checked Then Impresion.ImprimirTicket(g.impresoraTickets, g.CabeceraEmpresa, NumFacReal, txtEntregaCliente.Text, txtDevolucion.Text, g.PrimerPieLote, g.SegundoPieLoteGr, False, False, False)
                    End If
                    ProgressBar1.PerformStep()
                    frEnviandoTicketBai.Visible = False
                Else
                    'error en envio -> se pone la factura como pendiente de envio a la AEAT. Cuando haya conexion se enviará
                    FacturacionElectronicaPV.FuncionesComunes.PonerEstadoPendiente(con)
                End If
                On Error GoTo 0
            Else
                ' A plain ticket is printed only when electronic sending was not used and Check3
                ' is ticked.
                If Check3.Checked Then
                    Impresion.ImprimirTicket(g.impresoraTickets, g.CabeceraEmpresa, NumFacReal, txtEntregaCliente.Text, txtDevolucion.Text, g.PrimerPieLote, g.SegundoPieLoteGr, False, False, False)
                End If
            End If
        End If
        If Check4.Checked Then
            ' Errors while opening the drawer are ignored so the sale still completes.
            On Error Resume Next
            Dim unitats As String = ""
            Dim unitats2 As String = ""
            Dim unitats5 As String = ""
            Dim unitats10 As String = ""
            Dim billetes As String = ""
            ' Fields 0 to 3 are read only when a field exists after them, and billetes needs at
            ' least five fields. For "a;b;c", unitats is a, unitats2 is b and c is ignored.
            If UBound(Split(g.secuenciasPuertoCajon, ";")) > 0 Then unitats = Split(g.secuenciasPuertoCajon, ";")(0)
            If UBound(Split(g.secuenciasPuertoCajon, ";")) > 1 Then unitats2 = Split(g.secuenciasPuertoCajon, ";")(1)
            If UBound(Split(g.secuenciasPuertoCajon, ";")) > 2 Then unitats5 = Split(g.secuenciasPuertoCajon, ";")(2)
            If UBound(Split(g.secuenciasPuertoCajon, ";")) > 3 Then unitats10 = Split(g.secuenciasPuertoCajon, ";")(3)
            If Not UBound(Split(g.secuenciasPuertoCajon, ";")) < 4 Then billetes = Split(g.secuenciasPuertoCajon, ";")(4)
            Dim caja As New CajonMonedas
            caja.Abrir(g.impresoraTickets, g.SegundoPieLoteGr, unitats, unitats2, unitats5, unitats10, billetes)
            On Error GoTo 0
        End If
    End Sub
    ''' <summary>
    ''' Returns the stored counter and moves it forward by one. With 57 stored, this sale gets 57
    ''' and the table keeps 58. With no row, 1 is returned and nothing is written.
    ''' </summary>
    Public Function ObtenerNumFacReal() As Long
        Dim sqlRef As String
        Dim NumAConsultar As String
        Dim NumFacReal As Long = 1
        NumAConsultar = "NumFactRealRelacionada"
        sqlRef = "SELECT * FROM ref_factura WHERE nombre_ref = 'NumFactRealRelacionada'"
        Dim dtr As DataTableReader
        dtr = ConexionTactilNet.ConsultaBD_DataTableReader(sqlRef)
        If dtr.Read Then
            NumFacReal = dtr.Item(NumAConsultar)
            ConexionTactilNet.Update_BD_Local("ref_factura", NumAConsultar + "= '" + CStr(NumFacReal + 1) + "'", "", False, "", False, "", "", "", -1)
        End If
        dtr.Close()
        Return NumFacReal
    End Function
    Public Sub GrabarCabecera_Factura(ByVal NumFacReal As Long)
        Dim DiaVentaGrabar As Date
        DiaVentaGrabar = AsignarDiaVenta()
        Dim SQL As String
        Dim BaseImpComprobante As Double
        Dim TotalComprobante As Double
        SQL = ""
        SQL = SQL + "'" + CStr(NumFacReal) + "',"
        'Fecha de orden
        SQL = SQL + "'" + Date.Now.ToShortDateString + "',"
        SQL = SQL + "'" + CStr(0) + "',"
        SQL = SQL + "'" + CStr(-1) + "',"
        SQL = SQL + "'" + CStr(0) + "',"
        SQL = SQL + "'" + Replace(lbl_Empleado.Text, "'", "''") + "',"
        'Es de tipo venta
        SQL = SQL + "'" + CStr(101) + "',"
        SQL = SQL + "'" + Replace(txtTotal.Text, "'", "''") + "',"
        ' Implicit conversion from the text box, so non-numeric text throws here.
        TotalComprobante = txtTotal.Text
        SQL = SQL + "'" + Date.Now.ToShortTimeString + "',"
        SQL = SQL + "'" + CStr(idEmple) + "',"
        'Almacena el tipo de pago nombre_tipofac,referencia_tipofac,tipo_tipofac,tag_tipofac
        SQL = SQL + "'" & Replace(CStr(Me.lblNomFPago.Tag), "'", "''") & "',"
        SQL = SQL + "'" + Date.Now.ToShortTimeString + "',"

        ' With a total of 121 and IVA 21 this gives the taxable base of 100, stored with two decimals.
        BaseImpComprobante = TotalComprobante / (1 + g.IVA / 100)

        SQL = SQL + "'" + FormatNumber(BaseImpComprobante, 2) + "',"
        SQL = SQL + "'" + CStr(0) + "',"
        SQL = SQL + "'" + CStr(0) + "',"

        SQL = SQL + "'" + CStr(0) + "',"

        SQL = SQL + "'" + CStr(g.numerodecaja) + "',"
        'Dia VENTA
        SQL = SQL + "'" + DiaVentaGrabar.ToShortDateString + "',"

        SQL = SQL + "'" + Replace(g.CifEmpresa, "'", "''") + "',"
        SQL = SQL + "'" + CStr(False) + "',"
        SQL = SQL + "'" + CStr(-1) + "'"
        'Grabar cabecera
        ConexionTactilNet.Insert_BD_Local("factura", SQL, "", False, "")
    End Sub
    ''' <summary>
    ''' The sales day is the calendar date, moved back one day when the shift spans midnight
    ''' (opening hour greater than closing hour) and the current hour is before closing. With
    ''' opening 20 and closing 3, a sale at 01:30 belongs to the previous day. Only whole hours are
    ''' compared.
    ''' </summary>
    Public Function AsignarDiaVenta() As Date
        ' These defaults apply when no turno row exists or its hours are null. They form a 4-to-3
        ' shift, so sales before 03:00 fall on the previous day.
        Dim houraperture As Integer = 4
        Dim hourclose As Integer = 3
        Dim houractualtime As Integer
        Dim dia As Date = Date.Now
        houractualtime = Date.Now.Hour

        ' Quotes in the shift name are doubled to keep the literal intact.
        Dim sql As String = "SELECT * FROM turno WHERE nombre_turno = '" + Replace(cadenaTactil, "'", "''") + "'"
        Dim dtr As DataTableReader
        dtr = ConexionTactilNet.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            If Not IsDBNull(dtr.Item("hora_apertura")) Then
                houraperture = CDate(dtr.Item("hora_apertura")).Hour
            End If
            If Not IsDBNull(dtr.Item("hora_cierre")) Then
                hourclose = CDate(dtr.Item("hora_cierre")).Hour
            End If
        End If
        dtr.Close()
        ' When opening is at or before closing, the sales day is always today.
        If houraperture > hourclose Then
            If houractualtime < hourclose Then
                dia = dia.AddDays(-1)
            End If
        End If
        Return dia
    End Function
End Class
