Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.String
Imports UtilidadesNet
Imports UtilidadesNet.ComprobacionesNet
Imports UtilidadesNet.manejoFicheros
Imports FuncACCESS
Imports PanelTactil2017
Imports Impresoras.Funciones
Imports System.Drawing.Printing
Imports System.Drawing
Imports FacturacionElectronicaPV
Imports FacturacionElectronicaPV.FuncionesComunes
Imports DisenoTicket.PrintTicketComandos
Partial Public Class frmCajaRopero

    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Dim objUtilidades As Utilidades1Net
    Dim idEmple As Integer
    ' The text box that the on-screen keypad writes into: the last one that had focus.
    Dim objTextAct As TextBox
    Dim listaFormasPago As List(Of Object)
    Dim FPagoSelecc As String
    Dim cantTicket As Integer
    Dim CantTextoTicket As Integer

#End Region


#Region "Eventos"

    ''' <summary>
    ''' ImprimirTicket builds its query from valorVerdadero, so that value is set first and
    ''' objUtilidades exists before the screen is prepared.
    ''' </summary>
    Private Sub frmCajaRopero_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        AsignarValorVerdadero(ConexionTactilNet, valorVerdadero)
        objUtilidades = New Utilidades1Net(ConexionTactilNet, strConex, nombreArqEmpresa, camposEmp, Application.StartupPath)
        ImprimirTicket()
        Call pantallaInicial()

        ' frPercha and frmTotal share one spot on screen.
        Me.frPercha.Location = Me.frmTotal.Location

        ' A cambiaPrecio of -1 opens the price change as if its button had been pressed.
        If cambiaPrecio = -1 Then cmdCambiaPrecio_Click(cmdCambiaPrecio, Nothing)

        Me.Panel3.BackColor = Me.Panel1.BackColor

        If CajaRopero Then
            ' Or evaluates every operand, so all seven strings must be non-Nothing here. A single
            ' empty field is enough to show the e-invoicing warning.
            If claveCertificadoTicketbai.Length = 0 Or _
                NombrecertificadoTicketbai.Length = 0 Or
                dniTicketbai.Length = 0 Or
                tlfTicketbai.Length = 0 Or
                RazonTicketbai.Length = 0 Or
                CiudadTicketbai.Length = 0 Or
                ProvinciaTicketbai.Length = 0 Then
                Dim loc As New Point(0, 0)
                Dim tamano As New Size(645, 384)
                Dim frmAviso As New FacturacionElectronicaPV.frmAvisoTicketbai(ConcesionConex, strConex, nombreArqEmpresa, "", loc, tamano)
                frmAviso.ShowDialog()
                ' CajaRopero is turned off whatever the warning dialog returns.
                CajaRopero = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only the first TipoVenta row flagged IncluirEnTicket sets the three print checkboxes. With
    ''' no such row they keep their current state.
    ''' </summary>
    Public Sub ImprimirTicket()
        cantTicket = 1
        CantTextoTicket = 1

        Dim strSql = "SELECT * from [TipoVenta] where IncluirEnTicket='" + valorVerdadero + "'"
        Dim dTableTicket As DataTableReader = ConexionTactilNet.ConsultaBD_DataTableReader(strSql)
        If dTableTicket.Read Then

            If dTableTicket.Item("ImprimirTicketCambio") = True Then
                Me.Check1.Checked = True
            Else
                Me.Check1.Checked = False
            End If
            If dTableTicket.Item("ImprimirTicketRegalo") = True Then
                Check3.Checked = True
            Else
                Check3.Checked = False
            End If
            If dTableTicket.Item("ImprimirTicket") = True Then
                Check4.Checked = True
            Else
                Check4.Checked = False
            End If
        End If

        dTableTicket.Close()
    End Sub
    ''' <summary>
    ''' Handles Shown, so this runs once after the form first appears. If the licence check fails
    ''' the form closes before sign-in. Cancelling sign-in also closes it.
    ''' </summary>
    Private Sub frmCajaRopero_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If esNecesarioActualizar() = False Then

            Dim formCaducado As New Avisos.frmModCaducado(ConcesionConex, strConex, nombreArqEmpresa, tipoLic, IDinstalacion)
            formCaducado.ShowDialog()
            instanciaUnica = Nothing
            Me.Close()
        Else
            Dim Loc As New Point(Me.Left + 4, Me.Top + 24)
            Dim tamano As Size = Me.Size

            Dim formEmps As New frmEmpleados
            Dim dr As DialogResult = formEmps.ShowDialog()
            If dr = DialogResult.OK Then
                Dim emple As Empleado
                ' Only the first employee returned by the sign-in form is used.
                emple = formEmps.Valor(0)
                Call indicarEmpleado(emple)
            Else
                Me.Close()
            End If

            formEmps.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Licence type 3 skips the date check and always counts as valid. With Option Strict Off the
    ''' string is compared numerically, so a non-numeric type throws.
    ''' </summary>
    Private Function esNecesarioActualizar() As Boolean
        Dim tipoLicencia As String = objUtilidades.ObtenerTipoLic
        Dim resultado As Boolean = True
        If tipoLicencia <> 3 Then
            resultado = objUtilidades.ComprobarFechas(tipoLicencia)
        End If
        Return resultado
    End Function
    Private Sub indicarEmpleado(ByVal emp As Empleado)
        If Not emp Is Nothing Then
            lbl_Empleado.Tag = emp
            ' An empty name gives an empty initial. For example, code 12 and a name starting with
            ' M show "12-M".
            Dim InicialEmple As String = If(emp.nombreEmp.Length > 0, emp.nombreEmp.Substring(0, 1), "")
            lbl_Empleado.Text = emp.codigoEmp & "-" & InicialEmple

            idEmple = emp.idEmpleado
        End If
    End Sub
    ''' <summary>
    ''' Called on every quantity confirmation. The button list and its handlers are rebuilt from the
    ''' visible payment methods, ordered by Prioridad.
    ''' </summary>
    Private Sub mostrarFormasdePagoPanel()

        'Formas de pago
        Dim c As Integer = 1
        listaFormasPago = New List(Of Object)
        Dim colorTemporal As System.Drawing.Color
        Dim contFPagos As Integer = 0
        Dim strsql As String = "select * from FormasdePago where Visible=true order by Prioridad ASC"
        Dim coleccionDatas As DataTableReader = ConexionTactilNet.ConsultaBD_DataTableReader(strsql)
        Dim numColor As Integer = 0
        While coleccionDatas.Read
            Dim objF As New FormaPago(coleccionDatas.Item("IDFormaPago").ToString, _
                                      coleccionDatas.Item("Descripcion").ToString, _
                                      coleccionDatas.Item("Prioridad").ToString, _
                                      coleccionDatas.Item("Descripcion").ToString, _
                                      coleccionDatas.Item("Descripcion").ToString, _
                                      False)

            If coleccionDatas.Item("ColorTicket").ToString.Length > 0 Then
                ' ColorTicket holds an ARGB integer. Alpha is forced to 255 so the button is
                ' always opaque.
                colorTemporal = Color.FromArgb(255, Color.FromArgb(CInt(coleccionDatas.Item("ColorTicket"))))
            Else
                'sino, se le asigna un color en función de lo que esta primero
                numColor = contFPagos Mod 4
                colorTemporal = ListaColoresBotoneFormasPago(numColor)
            End If
            objFPago = CrearObjetoPanel(objF, _
                                       "Objeto_" & c & "_" & objF.Descripcion, _
                                       CStr(IIf(IsDBNull(coleccionDatas.Item("Prioridad")), "", coleccionDatas.Item("Prioridad"))), _
                                       colorear.ObtenerColor_MarcoBoton, _
                                       ObtenerColor_texto, _
                                       colorTemporal, _
                                       "", _
                                       False, _
                                       9, _
                                       FontStyle.Regular, _
                                       False, _
                                       False)
            c = c + 1

            AddHandler objFPago.ClickBoton, AddressOf clickFpago
            listaFormasPago.Add(objFPago)
            contFPagos += 1
        End While
        coleccionDatas.Close()
        PanelFormasPago.MostrarLista(listaFormasPago)

        If listaFormasPago.Count > 0 Then
            'mostramos la primera forma de pago seleccionada
            Me.lblNomFPago.Visible = True
            ' The label and tag get these fixed values, not values from the first listed row.
            Me.lblNomFPago.Text = "Efectivo"
            Me.lblNomFPago.Tag = 2

            If txtEntregaCliente.Text.Length > 0 Then

                If CDbl(txtEntregaCliente.Text) >= CDbl(txtTotal.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntregaCliente.Focus()
                End If
            Else
                txtEntregaCliente.Focus()
            End If
            FPagoSelecc = lblNomFPago.Text
        End If
    End Sub
    Private Sub clickFpago(ByVal Sender As Object, ByVal ObjetoFpago As ObjetoPanel)

        Dim IDFPago As String
        ' A button with no payment method falls back to ID "1" and clears the label.
        If ObjetoFpago.Valor Is Nothing Then
            IDFPago = "1"
            lblNomFPago.Text = ""
        Else
            Dim objFormapago = CType(ObjetoFpago.Valor, FormaPago)
            IDFPago = objFormapago.idFpago
            lblNomFPago.Text = objFormapago.Descripcion
        End If

        'asignamos el valor a la celda de la categoria seleccionada
        Me.lblNomFPago.Tag = IDFPago

        ' ID 1 changes nothing else. ID 2 copies the total into the amount handed over, so the
        ' change is zero. Any other ID shows the finish button only if the amount covers the
        ' total.
        If IDFPago = 1 Then

        ElseIf IDFPago = 2 Then
            'Si es pago con tarjeta, ponemos directamente el valor del pago
            txtEntregaCliente.Text = txtTotal.Text
            cmdTerminarVenta.Visible = True

        Else
            If txtEntregaCliente.Text.Length > 0 Then
                If CDbl(txtEntregaCliente.Text) >= CDbl(txtTotal.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntregaCliente.Focus()
                End If
            Else
                txtEntregaCliente.Focus()
            End If
            txtEntregaCliente.Focus()
        End If

        FPagoSelecc = lblNomFPago.Text

    End Sub
    Private Sub cmdAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAceptar.Click

        If txtCant.Text = "" Then
            ' An empty quantity only resets the total. The payment panel stays hidden.
            txtTotal.Text = "0,00"
        Else
            ' Total is price times quantity, rounded to numDecimalesMoneda. For example, 2.50 × 3
            ' = 7.50.
            txtTotal.Text = FormatNumber(precioProducto * CDbl(txtCant.Text), numDecimalesMoneda, , , )
            ' Set after txtTotal because its TextChanged handler reads the total. Prefilling with
            ' the total starts the change at 0.
            txtEntregaCliente.Text = FormatNumber(precioProducto * CDbl(txtCant.Text), numDecimalesMoneda, , , )
            frmTotal.Visible = True
            Me.Panel3.Visible = True

            frAnterior.Visible = False
            Call mostrarFormasdePagoPanel()

            txtEntregaCliente.Focus()

        End If

    End Sub
    Private Sub EscribirPanelNumeros(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt_0.Click, bt_9.Click, bt_8.Click, bt_7.Click, bt_6.Click, bt_5.Click, bt_4.Click, bt_3.Click, bt_2.Click, bt_1.Click, bt_ce.Click, Button1.Click

        Call EscribirTeclado(eventSender)

    End Sub

    'Procedimiento que nos indica el teclado si deseamos que escriba en el txt numérico o en alfanumérico
    Public Sub EscribirTeclado(ByVal tecla)
        Dim codigo_ascii As Integer
        Dim chrMiCaracter As Char
        Dim objComprobaciones As New ComprobacionesNet


        ' objTextAct is set by the GotFocus handler. Until a field has focus, keypad presses are
        ' ignored.
        If objTextAct IsNot Nothing Then

            'Deseleccionamos lo seleccionado
            If objTextAct.SelectionLength = objTextAct.Text.Length Then
                objTextAct.Text = ""
            End If


            'Aseguramos que el Enfoque estará en el punto donde se termina el texto
            objTextAct.SelectionStart = objTextAct.Text.Length

            Dim bot = CType(tecla, Button)

            'Primero miramos si el elemento pulsado es una tecla normal (numero o letra)
            If bot.Tag.Length > 1 Then

                If bot.Tag = Chr(Keys.Back) Then 'borrado
                    codigo_ascii = Keys.Back
                ElseIf bot.Tag = Chr(Keys.Space) Then 'Espacio
                    codigo_ascii = Keys.Space
                End If

            Else
                chrMiCaracter = CChar(bot.Tag)

                'Dependiendo del campo controlamos que valor metemos
                Select Case objTextAct.Name
                    Case "txtDescuento"
                        chrMiCaracter = objComprobaciones.textoNumerico(CChar(bot.Tag), objTextAct, numDecimalesMoneda)

                    Case "txtCant"
                        chrMiCaracter = objComprobaciones.textoSoloNumeros(CChar(bot.Tag))
                End Select
                codigo_ascii = Asc(chrMiCaracter)
            End If

            On Error Resume Next

            If objTextAct.ReadOnly = False Then
                'Sacamos el caracter para meterlo en el texto.

                If codigo_ascii = Keys.Back And Len(objTextAct.Text) > 0 Then
                    objTextAct.Text = objTextAct.Text.Substring(0, Len(objTextAct.Text) - 1)
                Else
                    ' Backspace on empty text ends up here and is dropped. Backspace and Enter are
                    ' never added as characters.
                    If Not codigo_ascii = Keys.Back And Not codigo_ascii = Keys.Return Then
                        objTextAct.Text = objTextAct.Text & Chr(codigo_ascii)
                    End If
                End If

            End If
            On Error GoTo 0
        End If

    End Sub


    'COMPORTAMIENTO GENERAL
    Private Sub cajaTexto_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEntregaCliente.GotFocus, txtCant.GotFocus
        ' Records the field that the on-screen keypad writes into.
        objTextAct = CType(eventSender, TextBox)
        objTextAct.BackColor = colorear.ObtenerColor_Foco
        objTextAct.SelectAll()
    End Sub
    Private Sub txtEntregaCliente_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEntregaCliente.LostFocus
        eventSender.backColor = colorear.ObtenercolorTextBox
    End Sub
#End Region

#Region "Comportamiento General"

    ''' <summary>
    ''' Back to a new sale: quantity empty and focused, total, amount and change cleared, the
    ''' total, payment and finish hidden. The previous sale's panel stays as it is.
    ''' </summary>
    Private Sub pantallaInicial()
        txtCant.Text = ""
        txtTotal.Text = ""
        txtEntregaCliente.Text = ""
        txtDevolucion.Text = ""
        frmTotal.Visible = False
        Panel3.Visible = False
        cmdTerminarVenta.Visible = False
        txtCant.Focus()
    End Sub

    'Entrega->texto
    Private Sub txtEntregaCliente_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEntregaCliente.TextChanged
        ' If either field is empty, the change shows 0 and the sale cannot be finished.
        If (txtEntregaCliente.Text.Length > 0 And txtTotal.Text.Length > 0) Then
            calculoCambio()
        Else

            txtDevolucion.Text = FormatNumber(0, numDecimalesMoneda, , , )
            cmdTerminarVenta.Visible = False
        End If

    End Sub
    Private Sub calculoCambio()

        ' CDbl throws if the total is not numeric in the current culture.
        Dim Ptotal As Double = CDbl(txtTotal.Text)
        Dim PEntrega As Double = 0.0


        If (txtEntregaCliente.Text.Length > 0) Then
            PEntrega = CDbl(txtEntregaCliente.Text)
        End If

        ' Change is the amount handed over minus the total. For example, 10 − 7.50 = 2.50. A
        ' payment tag of -1 keeps the finish button hidden.
        If (PEntrega >= Ptotal) Then
            txtDevolucion.Text = FormatNumber(PEntrega - Ptotal, numDecimalesMoneda, , , )

            If lblNomFPago.Tag = -1 Then
            Else
                cmdTerminarVenta.Visible = True

            End If

        Else
            txtDevolucion.Text = FormatNumber(0, numDecimalesMoneda, , , )
        End If

    End Sub

    Private Sub txtEntregaCliente_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEntregaCliente.KeyPress
        '  Comportamiento general
        '  Evita las pulsaciones que no correspondan al tipo numérico
        Dim objComprobaciones As New ComprobacionesNet

        eventArgs.KeyChar = objComprobaciones.textoNumerico(eventArgs.KeyChar, eventSender, numDecimalesMoneda)
        ' Enter calls the finish handler directly, whether or not the button is visible.
        If eventArgs.KeyChar = Convert.ToChar(Keys.Return) Then

            Call cmdTerminarVenta_Click(Me.cmdTerminarVenta, Nothing)
        End If

    End Sub

#End Region
End Class
