Imports UtilidadesNet

Partial Public Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    Public Sub GrabarDetalle_Factura(NumFacReal As Long)
        Dim Total As Double
        Dim IVA As Double
        Dim CuotaIVA As Double

        Total = txtTotal.Text
        IVA = ID_IVA


        Dim strSql As String

        strSql = ""
        strSql = strSql & Literal_0052(0) & NumFacReal & Literal_0052(1)
        strSql = strSql & Literal_005C(0) & TipoIVA & Literal_005C(1)
        strSql = strSql & Literal_005C(2) & VariosTipoIVa & Literal_005C(1)
        strSql = strSql & Literal_005C(3) & txtCant.Text & Literal_005C(1)
        strSql = strSql & Literal_005C(4) & Total.ToString(Globalization.CultureInfo.InvariantCulture) & Literal_005C(1)
        strSql = strSql & Literal_005C(5) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(6) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(7) & EsMonederoElectronico & Literal_005C(1)
        strSql = strSql & Literal_005C(10) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(11) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(12) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(13) & 0 & Literal_005C(1)

        CuotaIVA = Total - (Total / (1 + (IVA / 100)))


        strSql = strSql & Literal_005C(14) & CuotaIVA.ToString("0.00", Globalization.CultureInfo.InvariantCulture) & Literal_005C(1)
        strSql = strSql & Literal_005C(15) & IVA.ToString(Globalization.CultureInfo.InvariantCulture) & Literal_005C(1)
        strSql = strSql & Literal_005C(16) & 0 & Literal_005C(1)
        strSql = strSql & Literal_005C(17) & 1 & Literal_005C(1)

        strSql = strSql & Literal_005C(21) & idEmple & Literal_005C(1)
        strSql = strSql & Literal_005C(22) & lbl_Empleado.Text & Literal_005C(1)
        ConexionTactilNet.Insert_BD_Local(AAARGHHH(1), strSql, "", False, "")
    End Sub

    '*TECLAS PULSADAS*'
    Private Sub frmCajaRopero_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        instanciaUnica = Nothing
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        instanciaUnica = Nothing
        Me.Close()
    End Sub

    Private Sub cmdCambiaPrecio_Click(sender As System.Object, e As System.EventArgs) Handles cmdCambiaPrecio.Click
        Dim fr As New frmSelEntradas
        Dim Result As DialogResult

        Result = fr.ShowDialog()

        If Result = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub cmdCierre_Click(sender As System.Object, e As System.EventArgs) Handles cmdCierre.Click
        Dim fr As New ConteoCierreCaja.frmPrincipal(g.Servidor, g.UsuarioSQL, g.ContraseñaSQL, nombreBDReal)
        fr.Show()

    End Sub
    '*FIN TECLAS PULSADAS*#

    Private Sub cmdImpresora_Click(sender As Object, e As EventArgs) Handles cmdImpresora.Click
        Dim _Impresoras As Impresoras.frmPrincipal
        _Impresoras = Impresoras.frmPrincipal.Instance(g.Servidor, g.UsuarioSQL, g.ContraseñaSQL, cadenaTactil)
        _Impresoras.Show()
    End Sub

    Private Sub Check1_CheckedChanged(sender As Object, e As EventArgs) Handles Check1.CheckedChanged

    End Sub

    Private Sub Check3_CheckedChanged(sender As Object, e As EventArgs) Handles Check3.CheckedChanged
        Dim strSql As String
        strSql = "update configcajaropero set Precio_Con_Iva = " & Check3.Checked & " where Id = 1;"
        ConexionTactilNet.Update_BD_Local(AAARGHHH(4), strSql, "", False, AAARGHHH(3) & cadenaTactil & AAARGHHH(2), False, "", "", "", -1L)
    End Sub

    Private Sub Check4_CheckedChanged(sender As Object, e As EventArgs) Handles Check4.CheckedChanged
        Dim strSql As String
        strSql = "update configcajaropero set Redondear_Precio_Venta = " & Check4.Checked & " where Id = 1;"
        ConexionTactilNet.Update_BD_Local(AAARGHHH(4), strSql, "", False, AAARGHHH(3) & cadenaTactil & AAARGHHH(2), False, "", "", "", -1L)
    End Sub

    Private Sub cmdAceptaPercha_Click(sender As Object, e As EventArgs) Handles cmdAceptaPercha.Click
        frPercha.Visible = False
        TerminarVenta()
    End Sub

    Private Sub cmdTerminarVenta_VisibleChanged(sender As Object, e As EventArgs) Handles cmdTerminarVenta.VisibleChanged
        If cmdTerminarVenta.Visible = True Then
            Me.tmrResalto.Enabled = True
        Else
            Me.tmrResalto.Enabled = False
        End If
    End Sub

    Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        If cmdTerminarVenta.BackColor = colorear.ObtenerColor_Foco Then
            cmdTerminarVenta.BackColor = colorear.ObtenercolorFondoBoton
        Else
            cmdTerminarVenta.BackColor = colorear.ObtenerColor_Foco
        End If

    End Sub

End Class
