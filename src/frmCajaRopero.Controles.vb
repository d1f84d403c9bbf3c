Partial Public Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    '''<summary>
    ''' Método necesario para admitir el Diseñador. No se puede modificar
    ''' el contenido del método con el editor de código.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCajaRopero))
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Lb_empleados = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.frEnviandoTicketBai = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.fr_separacionH1 = New System.Windows.Forms.Panel()
        Me.frPercha = New System.Windows.Forms.Panel()
        Me.cmdAceptaPercha = New System.Windows.Forms.Button()
        Me.txtPercha = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_Empleado = New System.Windows.Forms.Label()
        Me.cmdCambiaPrecio = New System.Windows.Forms.Button()
        Me.cmdImpresora = New System.Windows.Forms.Button()
        Me.cmdCierre = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.frmTotal = New System.Windows.Forms.Panel()
        Me.cmdTerminarVenta = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtDevolucion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEntregaCliente = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.frAnterior = New System.Windows.Forms.Panel()
        Me.txtTotalAnterior = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDevolucionAnterior = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEntregaAnterior = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtCant = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelFormasPago = New PanelTactil2017.PanelTactil()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.Panel1.SuspendLayout()
        Me.frEnviandoTicketBai.SuspendLayout()
        Me.frPercha.SuspendLayout()
        Me.frmTotal.SuspendLayout()
        Me.frAnterior.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSalir.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalir.ForeColor = System.Drawing.Color.Black
        Me.cmdSalir.Image = CType(resources.GetObject(Cadenas.Texto(743)), System.Drawing.Image)
        Me.cmdSalir.Location = New System.Drawing.Point(757, 666)
        Me.cmdSalir.Name = Cadenas.Texto(772)
        Me.cmdSalir.Size = New System.Drawing.Size(225, 60)
        Me.cmdSalir.TabIndex = 237
        Me.cmdSalir.Text = Cadenas.Texto(789)
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Lb_empleados
        '
        Me.Lb_empleados.Font = New System.Drawing.Font(Cadenas.Texto(728), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_empleados.Location = New System.Drawing.Point(319, 9)
        Me.Lb_empleados.Name = Cadenas.Texto(800)
        Me.Lb_empleados.Size = New System.Drawing.Size(370, 32)
        Me.Lb_empleados.TabIndex = 1
        Me.Lb_empleados.Text = Cadenas.Texto(825)
        Me.Lb_empleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BotonAyuda1)
        Me.Panel1.Controls.Add(Me.frEnviandoTicketBai)
        Me.Panel1.Controls.Add(Me.fr_separacionH1)
        Me.Panel1.Controls.Add(Me.frPercha)
        Me.Panel1.Controls.Add(Me.lbl_Empleado)
        Me.Panel1.Controls.Add(Me.cmdCambiaPrecio)
        Me.Panel1.Controls.Add(Me.cmdImpresora)
        Me.Panel1.Controls.Add(Me.cmdCierre)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.bt_ce)
        Me.Panel1.Controls.Add(Me.frmTotal)
        Me.Panel1.Controls.Add(Me.bt_0)
        Me.Panel1.Controls.Add(Me.frAnterior)
        Me.Panel1.Controls.Add(Me.bt_7)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.bt_3)
        Me.Panel1.Controls.Add(Me.cmdSalir)
        Me.Panel1.Controls.Add(Me.bt_2)
        Me.Panel1.Controls.Add(Me.bt_1)
        Me.Panel1.Controls.Add(Me.Lb_empleados)
        Me.Panel1.Controls.Add(Me.bt_4)
        Me.Panel1.Controls.Add(Me.bt_8)
        Me.Panel1.Controls.Add(Me.bt_5)
        Me.Panel1.Controls.Add(Me.bt_9)
        Me.Panel1.Controls.Add(Me.bt_6)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = Cadenas.Texto(852)
        Me.Panel1.Size = New System.Drawing.Size(1024, 768)
        Me.Panel1.TabIndex = 1
        '
        'frEnviandoTicketBai
        '
        Me.frEnviandoTicketBai.Controls.Add(Me.ProgressBar1)
        Me.frEnviandoTicketBai.Controls.Add(Me.Label21)
        Me.frEnviandoTicketBai.Location = New System.Drawing.Point(448, 680)
        Me.frEnviandoTicketBai.Name = Cadenas.Texto(865)
        Me.frEnviandoTicketBai.Size = New System.Drawing.Size(403, 27)
        Me.frEnviandoTicketBai.TabIndex = 368
        Me.frEnviandoTicketBai.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(174, 8)
        Me.ProgressBar1.Name = Cadenas.Texto(904)
        Me.ProgressBar1.Size = New System.Drawing.Size(229, 12)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font(Cadenas.Texto(728), 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(4, 5)
        Me.Label21.Name = Cadenas.Texto(929)
        Me.Label21.Size = New System.Drawing.Size(161, 18)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = Cadenas.Texto(944)
        '
        'fr_separacionH1
        '
        Me.fr_separacionH1.BackColor = System.Drawing.Color.Red
        Me.fr_separacionH1.Location = New System.Drawing.Point(3, 55)
        Me.fr_separacionH1.Name = Cadenas.Texto(981)
        Me.fr_separacionH1.Size = New System.Drawing.Size(1008, 1)
        Me.fr_separacionH1.TabIndex = 366
        '
        'frPercha
        '
        Me.frPercha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frPercha.Controls.Add(Me.cmdAceptaPercha)
        Me.frPercha.Controls.Add(Me.txtPercha)
        Me.frPercha.Controls.Add(Me.Label12)
        Me.frPercha.Location = New System.Drawing.Point(798, 144)
        Me.frPercha.Name = Cadenas.Texto(1012)
        Me.frPercha.Size = New System.Drawing.Size(317, 357)
        Me.frPercha.TabIndex = 311
        Me.frPercha.Visible = False
        '
        'cmdAceptaPercha
        '
        Me.cmdAceptaPercha.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdAceptaPercha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAceptaPercha.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdAceptaPercha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptaPercha.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptaPercha.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptaPercha.Image = CType(resources.GetObject(Cadenas.Texto(1029)), System.Drawing.Image)
        Me.cmdAceptaPercha.Location = New System.Drawing.Point(3, 276)
        Me.cmdAceptaPercha.Name = Cadenas.Texto(1072)
        Me.cmdAceptaPercha.Size = New System.Drawing.Size(311, 78)
        Me.cmdAceptaPercha.TabIndex = 242
        Me.cmdAceptaPercha.Text = Cadenas.Texto(1103)
        Me.cmdAceptaPercha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptaPercha.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAceptaPercha.UseVisualStyleBackColor = False
        '
        'txtPercha
        '
        Me.txtPercha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPercha.Font = New System.Drawing.Font(Cadenas.Texto(1118), 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercha.Location = New System.Drawing.Point(82, 139)
        Me.txtPercha.MaxLength = 50
        Me.txtPercha.Name = Cadenas.Texto(1131)
        Me.txtPercha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPercha.Size = New System.Drawing.Size(153, 78)
        Me.txtPercha.TabIndex = 86
        Me.txtPercha.Text = Cadenas.Texto(1150)
        Me.txtPercha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font(Cadenas.Texto(728), 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(3, 10)
        Me.Label12.Name = Cadenas.Texto(1153)
        Me.Label12.Size = New System.Drawing.Size(309, 80)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = Cadenas.Texto(1168)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Empleado
        '
        Me.lbl_Empleado.AutoSize = True
        Me.lbl_Empleado.Location = New System.Drawing.Point(798, 27)
        Me.lbl_Empleado.Name = Cadenas.Texto(1221)
        Me.lbl_Empleado.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Empleado.TabIndex = 309
        Me.lbl_Empleado.Text = Cadenas.Texto(1246)
        Me.lbl_Empleado.Visible = False
        '
        'cmdCambiaPrecio
        '
        Me.cmdCambiaPrecio.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdCambiaPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCambiaPrecio.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdCambiaPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCambiaPrecio.Font = New System.Drawing.Font(Cadenas.Texto(728), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCambiaPrecio.ForeColor = System.Drawing.Color.Black
        Me.cmdCambiaPrecio.Image = CType(resources.GetObject(Cadenas.Texto(1271)), System.Drawing.Image)
        Me.cmdCambiaPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCambiaPrecio.Location = New System.Drawing.Point(35, 666)
        Me.cmdCambiaPrecio.Name = Cadenas.Texto(1314)
        Me.cmdCambiaPrecio.Size = New System.Drawing.Size(100, 60)
        Me.cmdCambiaPrecio.TabIndex = 308
        Me.cmdCambiaPrecio.Text = Cadenas.Texto(1345)
        Me.cmdCambiaPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCambiaPrecio.UseVisualStyleBackColor = False
        '
        'cmdImpresora
        '
        Me.cmdImpresora.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdImpresora.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImpresora.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdImpresora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImpresora.Font = New System.Drawing.Font(Cadenas.Texto(728), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImpresora.ForeColor = System.Drawing.Color.Black
        Me.cmdImpresora.Image = CType(resources.GetObject(Cadenas.Texto(1372)), System.Drawing.Image)
        Me.cmdImpresora.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImpresora.Location = New System.Drawing.Point(240, 666)
        Me.cmdImpresora.Name = Cadenas.Texto(1409)
        Me.cmdImpresora.Size = New System.Drawing.Size(100, 60)
        Me.cmdImpresora.TabIndex = 307
        Me.cmdImpresora.Text = Cadenas.Texto(1434)
        Me.cmdImpresora.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImpresora.UseVisualStyleBackColor = False
        '
        'cmdCierre
        '
        Me.cmdCierre.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdCierre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCierre.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdCierre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCierre.Font = New System.Drawing.Font(Cadenas.Texto(728), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCierre.ForeColor = System.Drawing.Color.Black
        Me.cmdCierre.Image = CType(resources.GetObject(Cadenas.Texto(1455)), System.Drawing.Image)
        Me.cmdCierre.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCierre.Location = New System.Drawing.Point(135, 666)
        Me.cmdCierre.Name = Cadenas.Texto(1486)
        Me.cmdCierre.Size = New System.Drawing.Size(105, 60)
        Me.cmdCierre.TabIndex = 306
        Me.cmdCierre.Text = Cadenas.Texto(1505)
        Me.cmdCierre.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCierre.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font(Cadenas.Texto(1534), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(798, 456)
        Me.Button1.Name = Cadenas.Texto(1575)
        Me.Button1.Size = New System.Drawing.Size(90, 90)
        Me.Button1.TabIndex = 294
        Me.Button1.Tag = Cadenas.Texto(1590)
        Me.Button1.Text = Cadenas.Texto(1590)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Image = CType(resources.GetObject(Cadenas.Texto(1593)), System.Drawing.Image)
        Me.bt_ce.Location = New System.Drawing.Point(887, 456)
        Me.bt_ce.Name = Cadenas.Texto(1616)
        Me.bt_ce.Size = New System.Drawing.Size(90, 90)
        Me.bt_ce.TabIndex = 293
        Me.bt_ce.Tag = Cadenas.Texto(1627)
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'frmTotal
        '
        Me.frmTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frmTotal.Controls.Add(Me.cmdTerminarVenta)
        Me.frmTotal.Controls.Add(Me.Label8)
        Me.frmTotal.Controls.Add(Me.txtTotal)
        Me.frmTotal.Controls.Add(Me.txtDevolucion)
        Me.frmTotal.Controls.Add(Me.Label2)
        Me.frmTotal.Controls.Add(Me.txtEntregaCliente)
        Me.frmTotal.Controls.Add(Me.Label3)
        Me.frmTotal.Location = New System.Drawing.Point(372, 189)
        Me.frmTotal.Name = Cadenas.Texto(1640)
        Me.frmTotal.Size = New System.Drawing.Size(317, 357)
        Me.frmTotal.TabIndex = 240
        '
        'cmdTerminarVenta
        '
        Me.cmdTerminarVenta.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdTerminarVenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTerminarVenta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdTerminarVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTerminarVenta.Font = New System.Drawing.Font(Cadenas.Texto(728), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTerminarVenta.ForeColor = System.Drawing.Color.Black
        Me.cmdTerminarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTerminarVenta.Location = New System.Drawing.Point(18, 274)
        Me.cmdTerminarVenta.Name = Cadenas.Texto(1657)
        Me.cmdTerminarVenta.Size = New System.Drawing.Size(289, 80)
        Me.cmdTerminarVenta.TabIndex = 281
        Me.cmdTerminarVenta.Text = Cadenas.Texto(1690)
        Me.cmdTerminarVenta.UseVisualStyleBackColor = False
        Me.cmdTerminarVenta.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font(Cadenas.Texto(728), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(13, 10)
        Me.Label8.Name = Cadenas.Texto(1719)
        Me.Label8.Size = New System.Drawing.Size(294, 55)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = Cadenas.Texto(1732)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(75, 68)
        Me.txtTotal.MaxLength = 50
        Me.txtTotal.Name = Cadenas.Texto(1775)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(153, 33)
        Me.txtTotal.TabIndex = 81
        Me.txtTotal.Text = Cadenas.Texto(1792)
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDevolucion
        '
        Me.txtDevolucion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDevolucion.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevolucion.Location = New System.Drawing.Point(75, 235)
        Me.txtDevolucion.MaxLength = 50
        Me.txtDevolucion.Name = Cadenas.Texto(1809)
        Me.txtDevolucion.ReadOnly = True
        Me.txtDevolucion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDevolucion.Size = New System.Drawing.Size(153, 33)
        Me.txtDevolucion.TabIndex = 84
        Me.txtDevolucion.Text = Cadenas.Texto(1792)
        Me.txtDevolucion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(Cadenas.Texto(728), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(23, 116)
        Me.Label2.Name = Cadenas.Texto(1836)
        Me.Label2.Size = New System.Drawing.Size(269, 27)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = Cadenas.Texto(1849)
        '
        'txtEntregaCliente
        '
        Me.txtEntregaCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEntregaCliente.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaCliente.Location = New System.Drawing.Point(75, 146)
        Me.txtEntregaCliente.MaxLength = 50
        Me.txtEntregaCliente.Name = Cadenas.Texto(1880)
        Me.txtEntregaCliente.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEntregaCliente.Size = New System.Drawing.Size(153, 33)
        Me.txtEntregaCliente.TabIndex = 79
        Me.txtEntregaCliente.Text = Cadenas.Texto(1792)
        Me.txtEntregaCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(Cadenas.Texto(728), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(23, 194)
        Me.Label3.Name = Cadenas.Texto(1915)
        Me.Label3.Size = New System.Drawing.Size(133, 23)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = Cadenas.Texto(1928)
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Image = CType(resources.GetObject(Cadenas.Texto(1949)), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(709, 456)
        Me.bt_0.Name = Cadenas.Texto(1970)
        Me.bt_0.Size = New System.Drawing.Size(90, 90)
        Me.bt_0.TabIndex = 292
        Me.bt_0.Tag = Cadenas.Texto(1979)
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'frAnterior
        '
        Me.frAnterior.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frAnterior.Controls.Add(Me.txtTotalAnterior)
        Me.frAnterior.Controls.Add(Me.Label5)
        Me.frAnterior.Controls.Add(Me.txtDevolucionAnterior)
        Me.frAnterior.Controls.Add(Me.Label6)
        Me.frAnterior.Controls.Add(Me.txtEntregaAnterior)
        Me.frAnterior.Controls.Add(Me.Label7)
        Me.frAnterior.Controls.Add(Me.Label4)
        Me.frAnterior.Location = New System.Drawing.Point(46, 189)
        Me.frAnterior.Name = Cadenas.Texto(1982)
        Me.frAnterior.Size = New System.Drawing.Size(300, 357)
        Me.frAnterior.TabIndex = 239
        Me.frAnterior.Visible = False
        '
        'txtTotalAnterior
        '
        Me.txtTotalAnterior.BackColor = System.Drawing.Color.White
        Me.txtTotalAnterior.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalAnterior.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAnterior.Location = New System.Drawing.Point(13, 120)
        Me.txtTotalAnterior.MaxLength = 50
        Me.txtTotalAnterior.Name = Cadenas.Texto(2003)
        Me.txtTotalAnterior.ReadOnly = True
        Me.txtTotalAnterior.Size = New System.Drawing.Size(267, 33)
        Me.txtTotalAnterior.TabIndex = 88
        Me.txtTotalAnterior.Text = Cadenas.Texto(1792)
        Me.txtTotalAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font(Cadenas.Texto(728), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(9, 90)
        Me.Label5.Name = Cadenas.Texto(2036)
        Me.Label5.Size = New System.Drawing.Size(271, 23)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = Cadenas.Texto(1732)
        '
        'txtDevolucionAnterior
        '
        Me.txtDevolucionAnterior.BackColor = System.Drawing.Color.White
        Me.txtDevolucionAnterior.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDevolucionAnterior.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevolucionAnterior.Location = New System.Drawing.Point(13, 290)
        Me.txtDevolucionAnterior.MaxLength = 50
        Me.txtDevolucionAnterior.Name = Cadenas.Texto(2049)
        Me.txtDevolucionAnterior.ReadOnly = True
        Me.txtDevolucionAnterior.Size = New System.Drawing.Size(267, 33)
        Me.txtDevolucionAnterior.TabIndex = 91
        Me.txtDevolucionAnterior.Text = Cadenas.Texto(1792)
        Me.txtDevolucionAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font(Cadenas.Texto(728), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(9, 168)
        Me.Label6.Name = Cadenas.Texto(2092)
        Me.Label6.Size = New System.Drawing.Size(271, 29)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = Cadenas.Texto(1849)
        '
        'txtEntregaAnterior
        '
        Me.txtEntregaAnterior.BackColor = System.Drawing.Color.White
        Me.txtEntregaAnterior.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEntregaAnterior.Font = New System.Drawing.Font(Cadenas.Texto(1118), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntregaAnterior.Location = New System.Drawing.Point(13, 209)
        Me.txtEntregaAnterior.MaxLength = 50
        Me.txtEntregaAnterior.Name = Cadenas.Texto(2105)
        Me.txtEntregaAnterior.ReadOnly = True
        Me.txtEntregaAnterior.Size = New System.Drawing.Size(267, 33)
        Me.txtEntregaAnterior.TabIndex = 86
        Me.txtEntregaAnterior.Text = Cadenas.Texto(1792)
        Me.txtEntregaAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font(Cadenas.Texto(728), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(9, 256)
        Me.Label7.Name = Cadenas.Texto(2142)
        Me.Label7.Size = New System.Drawing.Size(134, 23)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = Cadenas.Texto(1928)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font(Cadenas.Texto(728), 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 10)
        Me.Label4.Name = Cadenas.Texto(2155)
        Me.Label4.Size = New System.Drawing.Size(294, 80)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = Cadenas.Texto(2168)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Image = CType(resources.GetObject(Cadenas.Texto(2197)), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(709, 189)
        Me.bt_7.Name = Cadenas.Texto(2218)
        Me.bt_7.Size = New System.Drawing.Size(90, 90)
        Me.bt_7.TabIndex = 291
        Me.bt_7.Tag = Cadenas.Texto(2227)
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.txtCant)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(44, 59)
        Me.Panel2.Name = Cadenas.Texto(2230)
        Me.Panel2.Size = New System.Drawing.Size(933, 123)
        Me.Panel2.TabIndex = 238
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptar.Image = CType(resources.GetObject(Cadenas.Texto(2243)), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(564, 26)
        Me.cmdAceptar.Name = Cadenas.Texto(2276)
        Me.cmdAceptar.Size = New System.Drawing.Size(366, 78)
        Me.cmdAceptar.TabIndex = 241
        Me.cmdAceptar.Text = Cadenas.Texto(1103)
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'txtCant
        '
        Me.txtCant.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCant.Font = New System.Drawing.Font(Cadenas.Texto(1118), 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCant.Location = New System.Drawing.Point(385, 26)
        Me.txtCant.MaxLength = 50
        Me.txtCant.Name = Cadenas.Texto(2297)
        Me.txtCant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCant.Size = New System.Drawing.Size(153, 78)
        Me.txtCant.TabIndex = 80
        Me.txtCant.Text = Cadenas.Texto(1150)
        Me.txtCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(Cadenas.Texto(728), 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 35)
        Me.Label1.Name = Cadenas.Texto(2312)
        Me.Label1.Size = New System.Drawing.Size(370, 52)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = Cadenas.Texto(2325)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Image = CType(resources.GetObject(Cadenas.Texto(2348)), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(887, 367)
        Me.bt_3.Name = Cadenas.Texto(2369)
        Me.bt_3.Size = New System.Drawing.Size(90, 90)
        Me.bt_3.TabIndex = 290
        Me.bt_3.Tag = Cadenas.Texto(2378)
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Image = CType(resources.GetObject(Cadenas.Texto(2381)), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(798, 367)
        Me.bt_2.Name = Cadenas.Texto(2402)
        Me.bt_2.Size = New System.Drawing.Size(90, 90)
        Me.bt_2.TabIndex = 289
        Me.bt_2.Tag = Cadenas.Texto(2411)
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Image = CType(resources.GetObject(Cadenas.Texto(2414)), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(709, 367)
        Me.bt_1.Name = Cadenas.Texto(2435)
        Me.bt_1.Size = New System.Drawing.Size(90, 90)
        Me.bt_1.TabIndex = 288
        Me.bt_1.Tag = Cadenas.Texto(1150)
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Image = CType(resources.GetObject(Cadenas.Texto(2444)), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(709, 278)
        Me.bt_4.Name = Cadenas.Texto(2465)
        Me.bt_4.Size = New System.Drawing.Size(90, 90)
        Me.bt_4.TabIndex = 287
        Me.bt_4.Tag = Cadenas.Texto(2474)
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Image = CType(resources.GetObject(Cadenas.Texto(2477)), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(798, 189)
        Me.bt_8.Name = Cadenas.Texto(2498)
        Me.bt_8.Size = New System.Drawing.Size(90, 90)
        Me.bt_8.TabIndex = 283
        Me.bt_8.Tag = Cadenas.Texto(2507)
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Image = CType(resources.GetObject(Cadenas.Texto(2510)), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(798, 278)
        Me.bt_5.Name = Cadenas.Texto(2531)
        Me.bt_5.Size = New System.Drawing.Size(90, 90)
        Me.bt_5.TabIndex = 286
        Me.bt_5.Tag = Cadenas.Texto(2540)
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Image = CType(resources.GetObject(Cadenas.Texto(2543)), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(887, 189)
        Me.bt_9.Name = Cadenas.Texto(2564)
        Me.bt_9.Size = New System.Drawing.Size(90, 90)
        Me.bt_9.TabIndex = 284
        Me.bt_9.Tag = Cadenas.Texto(2573)
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Image = CType(resources.GetObject(Cadenas.Texto(2576)), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(887, 278)
        Me.bt_6.Name = Cadenas.Texto(2597)
        Me.bt_6.Size = New System.Drawing.Size(90, 90)
        Me.bt_6.TabIndex = 285
        Me.bt_6.Tag = Cadenas.Texto(2606)
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PanelFormasPago)
        Me.Panel3.Controls.Add(Me.Check4)
        Me.Panel3.Controls.Add(Me.lblNomFPago)
        Me.Panel3.Controls.Add(Me.Check3)
        Me.Panel3.Controls.Add(Me.Check1)
        Me.Panel3.Location = New System.Drawing.Point(35, 548)
        Me.Panel3.Name = Cadenas.Texto(2609)
        Me.Panel3.Size = New System.Drawing.Size(947, 117)
        Me.Panel3.TabIndex = 367
        '
        'PanelFormasPago
        '
        Me.PanelFormasPago.BackColor = System.Drawing.SystemColors.Control
        Me.PanelFormasPago.ColorActivado = True
        Me.PanelFormasPago.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.PanelFormasPago.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelFormasPago.ColorVisible = True
        Me.PanelFormasPago.FlechaDerVisible = True
        Me.PanelFormasPago.FlechaIzqVisible = True
        Me.PanelFormasPago.Location = New System.Drawing.Point(337, 1)
        Me.PanelFormasPago.MovimientoActivado = True
        Me.PanelFormasPago.MovimientoVisible = True
        Me.PanelFormasPago.Name = Cadenas.Texto(2622)
        Me.PanelFormasPago.NumColumnasPanelInterno = 4
        Me.PanelFormasPago.NumFilasPanelInterno = 1
        Me.PanelFormasPago.Size = New System.Drawing.Size(605, 82)
        Me.PanelFormasPago.TabIndex = 295
        Me.PanelFormasPago.Tag = ""
        '
        'Check4
        '
        Me.Check4.AutoSize = True
        Me.Check4.BackColor = System.Drawing.Color.Transparent
        Me.Check4.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check4.Location = New System.Drawing.Point(195, 62)
        Me.Check4.Name = Cadenas.Texto(2653)
        Me.Check4.Size = New System.Drawing.Size(108, 20)
        Me.Check4.TabIndex = 296
        Me.Check4.Tag = Cadenas.Texto(2666)
        Me.Check4.Text = Cadenas.Texto(2669)
        Me.Check4.UseVisualStyleBackColor = False
        '
        'lblNomFPago
        '
        Me.lblNomFPago.Font = New System.Drawing.Font(Cadenas.Texto(728), 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomFPago.Location = New System.Drawing.Point(359, 83)
        Me.lblNomFPago.Name = Cadenas.Texto(2696)
        Me.lblNomFPago.Size = New System.Drawing.Size(553, 29)
        Me.lblNomFPago.TabIndex = 310
        Me.lblNomFPago.Text = Cadenas.Texto(2719)
        Me.lblNomFPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check3
        '
        Me.Check3.AutoSize = True
        Me.Check3.BackColor = System.Drawing.Color.Transparent
        Me.Check3.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check3.Location = New System.Drawing.Point(11, 62)
        Me.Check3.Name = Cadenas.Texto(2748)
        Me.Check3.Size = New System.Drawing.Size(124, 20)
        Me.Check3.TabIndex = 297
        Me.Check3.Tag = Cadenas.Texto(2666)
        Me.Check3.Text = Cadenas.Texto(2761)
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.Font = New System.Drawing.Font(Cadenas.Texto(728), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.Location = New System.Drawing.Point(11, 14)
        Me.Check1.Name = Cadenas.Texto(2792)
        Me.Check1.Size = New System.Drawing.Size(151, 20)
        Me.Check1.TabIndex = 298
        Me.Check1.Tag = Cadenas.Texto(2666)
        Me.Check1.Text = Cadenas.Texto(2805)
        Me.Check1.UseVisualStyleBackColor = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'tmrResalto
        '
        Me.tmrResalto.Interval = 500
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(339, 666)
        Me.BotonAyuda1.Name = Cadenas.Texto(2842)
        Me.BotonAyuda1.Size = New System.Drawing.Size(100, 60)
        Me.BotonAyuda1.TabIndex = 369
        Me.BotonAyuda1.WebAyuda = Cadenas.Texto(2865)
        '
        'frmCajaRopero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = Cadenas.Texto(2950)
        Me.Text = Cadenas.Texto(2977)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frEnviandoTicketBai.ResumeLayout(False)
        Me.frEnviandoTicketBai.PerformLayout()
        Me.frPercha.ResumeLayout(False)
        Me.frPercha.PerformLayout()
        Me.frmTotal.ResumeLayout(False)
        Me.frmTotal.PerformLayout()
        Me.frAnterior.ResumeLayout(False)
        Me.frAnterior.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
