Partial Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Lb_empleados As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents frmTotal As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtDevolucion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEntregaCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents frAnterior As System.Windows.Forms.Panel
    Friend WithEvents txtTotalAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDevolucionAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEntregaAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtCant As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents PanelFormasPago As PanelTactil2017.PanelTactil
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCambiaPrecio As System.Windows.Forms.Button
    Friend WithEvents cmdImpresora As System.Windows.Forms.Button
    Friend WithEvents cmdCierre As System.Windows.Forms.Button
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents cmdTerminarVenta As System.Windows.Forms.Button
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    Friend WithEvents frPercha As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptaPercha As System.Windows.Forms.Button

End Class
