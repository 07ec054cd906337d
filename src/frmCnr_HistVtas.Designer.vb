Partial Public Class frmCnr_HistVtas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCnr_HistVtas))
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.grdCdx = New DataGridVistaVacia()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn2 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn3 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn4 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn5 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn6 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn7 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn8 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn9 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn10 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn11 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn12 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn13 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.DataGridTextBoxColumn14 = New SelviRo.DataGridTextBoxColumnNoActiveCell()
        Me.lblCuentas = New System.Windows.Forms.Label()
        Me.lblPropina = New System.Windows.Forms.Label()
        Me.lblCancelaciones = New System.Windows.Forms.Label()
        Me.lblCortesias = New System.Windows.Forms.Label()
        Me.lblAbierto = New System.Windows.Forms.Label()
        Me.lblIva = New System.Windows.Forms.Label()
        Me.lblVentas = New System.Windows.Forms.Label()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.lblClientes = New System.Windows.Forms.Label()
        Me.lblPlus = New System.Windows.Forms.Label()
        Me.txtLoc = New ControlTextBoxEntero.clase_TextBoxEntero()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuConLoc = New System.Windows.Forms.MenuItem()
        Me.mnuExhTodLoc = New System.Windows.Forms.MenuItem()
        Me.lblVentasP = New System.Windows.Forms.Label()
        Me.lblIvaP = New System.Windows.Forms.Label()
        Me.lblAbiertoP = New System.Windows.Forms.Label()
        Me.lblCortesiasP = New System.Windows.Forms.Label()
        Me.lblCancelacionesP = New System.Windows.Forms.Label()
        Me.lblPropinaP = New System.Windows.Forms.Label()
        Me.lblCuentasP = New System.Windows.Forms.Label()
        Me.lblClientesP = New System.Windows.Forms.Label()
        Me.lblPlusP = New System.Windows.Forms.Label()
        Me.lblCortesiasPo = New System.Windows.Forms.Label()
        Me.lblCancelacionesPo = New System.Windows.Forms.Label()
        Me.lblPropinaPo = New System.Windows.Forms.Label()
        Me.lblCuentasCo = New System.Windows.Forms.Label()
        Me.lblClientesCo = New System.Windows.Forms.Label()
        Me.lblPlusCo = New System.Windows.Forms.Label()
        Me.lblAbiertoPo = New System.Windows.Forms.Label()
        Me.lblIvaPo = New System.Windows.Forms.Label()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.Usuarios = New System.Windows.Forms.ToolBarButton()
        Me.Imprimir = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ExhibeTodo = New System.Windows.Forms.ToolBarButton()
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.GraficaDia = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.GraficaFecha = New System.Windows.Forms.ToolBarButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblProm = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.grdCdx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        Me.imlToolBar.Images.SetKeyName(3, "")
        Me.imlToolBar.Images.SetKeyName(4, "")
        Me.imlToolBar.Images.SetKeyName(5, "")
        Me.imlToolBar.Images.SetKeyName(6, "")
        Me.imlToolBar.Images.SetKeyName(7, "")
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIni.Location = New System.Drawing.Point(48, 32)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(88, 20)
        Me.dtpFechaIni.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dtpFechaIni, "Fecha inicial")
        Me.dtpFechaIni.Value = New Date(2007, 1, 1, 0, 0, 0, 0)
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFin.Location = New System.Drawing.Point(48, 56)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(88, 20)
        Me.dtpFechaFin.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dtpFechaFin, "Fecha final")
        Me.dtpFechaFin.Value = New Date(2099, 12, 31, 0, 0, 0, 0)
        '
        'grdCdx
        '
        Me.grdCdx.CaptionForeColor = System.Drawing.Color.White
        Me.grdCdx.DataMember = ""
        Me.grdCdx.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdCdx.Location = New System.Drawing.Point(8, 16)
        Me.grdCdx.Name = "grdCdx"
        Me.grdCdx.ReadOnly = True
        Me.grdCdx.Size = New System.Drawing.Size(896, 479)
        Me.grdCdx.TabIndex = 20
        Me.grdCdx.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.grdCdx.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grdCdx, "Click en columna para ordenar")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdCdx
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn11, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn13, Me.DataGridTextBoxColumn14})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "CnrCdx"
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Clave/Fecha"
        Me.DataGridTextBoxColumn1.MappingName = "CnrCdx_ClaveFecha"
        Me.DataGridTextBoxColumn1.Width = 85
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Loc"
        Me.DataGridTextBoxColumn2.MappingName = "CnrCdx_Clave"
        Me.DataGridTextBoxColumn2.Width = 40
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Fecha"
        Me.DataGridTextBoxColumn3.MappingName = "CnrCdx_Fec"
        Me.DataGridTextBoxColumn3.Width = 70
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn4.Format = "#,##0.00"
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Venta."
        Me.DataGridTextBoxColumn4.MappingName = "CnrCdx_Ven"
        Me.DataGridTextBoxColumn4.Width = 85
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn5.Format = "#,##0.00"
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Iva."
        Me.DataGridTextBoxColumn5.MappingName = "CnrCdx_Iva"
        Me.DataGridTextBoxColumn5.Width = 85
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn6.Format = "#,##0.00"
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Abierto."
        Me.DataGridTextBoxColumn6.MappingName = "CnrCdx_Abi"
        Me.DataGridTextBoxColumn6.Width = 85
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn7.Format = "#,##0.00"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Cortesias."
        Me.DataGridTextBoxColumn7.MappingName = "CnrCdx_Cor"
        Me.DataGridTextBoxColumn7.Width = 85
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn8.Format = "#,##0.00"
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Cancelaciones."
        Me.DataGridTextBoxColumn8.MappingName = "CnrCdx_Can"
        Me.DataGridTextBoxColumn8.Width = 85
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn9.Format = "#,##0.00"
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "Propina."
        Me.DataGridTextBoxColumn9.MappingName = "CnrCdx_Pro"
        Me.DataGridTextBoxColumn9.Width = 85
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Cuentas."
        Me.DataGridTextBoxColumn10.MappingName = "CnrCdx_Cue"
        Me.DataGridTextBoxColumn10.Width = 50
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Clientes."
        Me.DataGridTextBoxColumn11.MappingName = "CnrCdx_Cli"
        Me.DataGridTextBoxColumn11.Width = 50
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn12.Format = ""
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "Plus."
        Me.DataGridTextBoxColumn12.MappingName = "CnrCdx_Plu"
        Me.DataGridTextBoxColumn12.Width = 50
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn13.Format = ""
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "Folio de."
        Me.DataGridTextBoxColumn13.MappingName = "CnrCdx_Fod"
        Me.DataGridTextBoxColumn13.Width = 60
        '
        'DataGridTextBoxColumn14
        '
        Me.DataGridTextBoxColumn14.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn14.Format = ""
        Me.DataGridTextBoxColumn14.FormatInfo = Nothing
        Me.DataGridTextBoxColumn14.HeaderText = "Folio a."
        Me.DataGridTextBoxColumn14.MappingName = "CnrCdx_Foa"
        Me.DataGridTextBoxColumn14.Width = 60
        '
        'lblCuentas
        '
        Me.lblCuentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCuentas.Location = New System.Drawing.Point(560, 24)
        Me.lblCuentas.Name = "lblCuentas"
        Me.lblCuentas.Size = New System.Drawing.Size(64, 16)
        Me.lblCuentas.TabIndex = 18
        Me.lblCuentas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCuentas, "Cuentas cobradas")
        '
        'lblPropina
        '
        Me.lblPropina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropina.Location = New System.Drawing.Point(472, 24)
        Me.lblPropina.Name = "lblPropina"
        Me.lblPropina.Size = New System.Drawing.Size(80, 16)
        Me.lblPropina.TabIndex = 17
        Me.lblPropina.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPropina, "Propina cargada en tarjeta de crédito")
        '
        'lblCancelaciones
        '
        Me.lblCancelaciones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCancelaciones.Location = New System.Drawing.Point(392, 24)
        Me.lblCancelaciones.Name = "lblCancelaciones"
        Me.lblCancelaciones.Size = New System.Drawing.Size(80, 16)
        Me.lblCancelaciones.TabIndex = 16
        Me.lblCancelaciones.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCancelaciones, "Cancelaciones")
        '
        'lblCortesias
        '
        Me.lblCortesias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCortesias.Location = New System.Drawing.Point(312, 24)
        Me.lblCortesias.Name = "lblCortesias"
        Me.lblCortesias.Size = New System.Drawing.Size(80, 16)
        Me.lblCortesias.TabIndex = 15
        Me.lblCortesias.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCortesias, "Cortesias y descuentos")
        '
        'lblAbierto
        '
        Me.lblAbierto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAbierto.Location = New System.Drawing.Point(232, 24)
        Me.lblAbierto.Name = "lblAbierto"
        Me.lblAbierto.Size = New System.Drawing.Size(80, 16)
        Me.lblAbierto.TabIndex = 14
        Me.lblAbierto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAbierto, "Cuentas abiertas")
        '
        'lblIva
        '
        Me.lblIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIva.Location = New System.Drawing.Point(152, 24)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.Size = New System.Drawing.Size(80, 16)
        Me.lblIva.TabIndex = 13
        Me.lblIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblIva, "Iva")
        '
        'lblVentas
        '
        Me.lblVentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVentas.Location = New System.Drawing.Point(56, 24)
        Me.lblVentas.Name = "lblVentas"
        Me.lblVentas.Size = New System.Drawing.Size(96, 16)
        Me.lblVentas.TabIndex = 12
        Me.lblVentas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblVentas, "Ventas")
        '
        'lblRegistros
        '
        Me.lblRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistros.Location = New System.Drawing.Point(8, 24)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(48, 16)
        Me.lblRegistros.TabIndex = 0
        Me.lblRegistros.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblRegistros, "Total de registros")
        '
        'lblClientes
        '
        Me.lblClientes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientes.Location = New System.Drawing.Point(624, 24)
        Me.lblClientes.Name = "lblClientes"
        Me.lblClientes.Size = New System.Drawing.Size(64, 16)
        Me.lblClientes.TabIndex = 20
        Me.lblClientes.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblClientes, "Clientes atendidos")
        '
        'lblPlus
        '
        Me.lblPlus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlus.Location = New System.Drawing.Point(688, 24)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(64, 16)
        Me.lblPlus.TabIndex = 22
        Me.lblPlus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPlus, "Plus servidos")
        '
        'txtLoc
        '
        Me.txtLoc.ContextMenu = Me.ContextMenu1
        Me.txtLoc.Location = New System.Drawing.Point(8, 32)
        Me.txtLoc.MaxLength = 3
        Me.txtLoc.Name = "txtLoc"
        Me.txtLoc.Size = New System.Drawing.Size(32, 20)
        Me.txtLoc.TabIndex = 0
        Me.txtLoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLoc, "Click al boton secundario para consultar sucursales")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConLoc, Me.mnuExhTodLoc})
        '
        'mnuConLoc
        '
        Me.mnuConLoc.Index = 0
        Me.mnuConLoc.Text = "Consultar sucursales"
        '
        'mnuExhTodLoc
        '
        Me.mnuExhTodLoc.Index = 1
        Me.mnuExhTodLoc.Text = "Exhibe todas"
        '
        'lblVentasP
        '
        Me.lblVentasP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVentasP.ForeColor = System.Drawing.Color.Blue
        Me.lblVentasP.Location = New System.Drawing.Point(56, 40)
        Me.lblVentasP.Name = "lblVentasP"
        Me.lblVentasP.Size = New System.Drawing.Size(96, 16)
        Me.lblVentasP.TabIndex = 24
        Me.lblVentasP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblVentasP, "Venta promedio")
        '
        'lblIvaP
        '
        Me.lblIvaP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIvaP.ForeColor = System.Drawing.Color.Blue
        Me.lblIvaP.Location = New System.Drawing.Point(152, 40)
        Me.lblIvaP.Name = "lblIvaP"
        Me.lblIvaP.Size = New System.Drawing.Size(80, 16)
        Me.lblIvaP.TabIndex = 25
        Me.lblIvaP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblIvaP, "Iva promedio ")
        '
        'lblAbiertoP
        '
        Me.lblAbiertoP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAbiertoP.ForeColor = System.Drawing.Color.Blue
        Me.lblAbiertoP.Location = New System.Drawing.Point(232, 40)
        Me.lblAbiertoP.Name = "lblAbiertoP"
        Me.lblAbiertoP.Size = New System.Drawing.Size(80, 16)
        Me.lblAbiertoP.TabIndex = 26
        Me.lblAbiertoP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAbiertoP, "Abierto promedio")
        '
        'lblCortesiasP
        '
        Me.lblCortesiasP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCortesiasP.ForeColor = System.Drawing.Color.Blue
        Me.lblCortesiasP.Location = New System.Drawing.Point(312, 40)
        Me.lblCortesiasP.Name = "lblCortesiasP"
        Me.lblCortesiasP.Size = New System.Drawing.Size(80, 16)
        Me.lblCortesiasP.TabIndex = 27
        Me.lblCortesiasP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCortesiasP, "Cortesias y descuentos promedio")
        '
        'lblCancelacionesP
        '
        Me.lblCancelacionesP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCancelacionesP.ForeColor = System.Drawing.Color.Blue
        Me.lblCancelacionesP.Location = New System.Drawing.Point(392, 40)
        Me.lblCancelacionesP.Name = "lblCancelacionesP"
        Me.lblCancelacionesP.Size = New System.Drawing.Size(80, 16)
        Me.lblCancelacionesP.TabIndex = 28
        Me.lblCancelacionesP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCancelacionesP, "Cancelaciones promedio")
        '
        'lblPropinaP
        '
        Me.lblPropinaP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropinaP.ForeColor = System.Drawing.Color.Blue
        Me.lblPropinaP.Location = New System.Drawing.Point(472, 40)
        Me.lblPropinaP.Name = "lblPropinaP"
        Me.lblPropinaP.Size = New System.Drawing.Size(80, 16)
        Me.lblPropinaP.TabIndex = 29
        Me.lblPropinaP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPropinaP, "Propina cargada en tarjeta de crédito promedio")
        '
        'lblCuentasP
        '
        Me.lblCuentasP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCuentasP.ForeColor = System.Drawing.Color.Blue
        Me.lblCuentasP.Location = New System.Drawing.Point(560, 40)
        Me.lblCuentasP.Name = "lblCuentasP"
        Me.lblCuentasP.Size = New System.Drawing.Size(64, 16)
        Me.lblCuentasP.TabIndex = 30
        Me.lblCuentasP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCuentasP, "Cuentas cobradas promedio")
        '
        'lblClientesP
        '
        Me.lblClientesP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientesP.ForeColor = System.Drawing.Color.Blue
        Me.lblClientesP.Location = New System.Drawing.Point(624, 40)
        Me.lblClientesP.Name = "lblClientesP"
        Me.lblClientesP.Size = New System.Drawing.Size(64, 16)
        Me.lblClientesP.TabIndex = 31
        Me.lblClientesP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblClientesP, "Clientes atendidos promedio")
        '
        'lblPlusP
        '
        Me.lblPlusP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlusP.ForeColor = System.Drawing.Color.Blue
        Me.lblPlusP.Location = New System.Drawing.Point(688, 40)
        Me.lblPlusP.Name = "lblPlusP"
        Me.lblPlusP.Size = New System.Drawing.Size(64, 16)
        Me.lblPlusP.TabIndex = 32
        Me.lblPlusP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPlusP, "Plus servidos promedio")
        '
        'lblCortesiasPo
        '
        Me.lblCortesiasPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCortesiasPo.ForeColor = System.Drawing.Color.Blue
        Me.lblCortesiasPo.Location = New System.Drawing.Point(312, 56)
        Me.lblCortesiasPo.Name = "lblCortesiasPo"
        Me.lblCortesiasPo.Size = New System.Drawing.Size(80, 16)
        Me.lblCortesiasPo.TabIndex = 34
        Me.lblCortesiasPo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCortesiasPo, "Porcentaje de Cortesias y descuentos")
        '
        'lblCancelacionesPo
        '
        Me.lblCancelacionesPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCancelacionesPo.ForeColor = System.Drawing.Color.Blue
        Me.lblCancelacionesPo.Location = New System.Drawing.Point(392, 56)
        Me.lblCancelacionesPo.Name = "lblCancelacionesPo"
        Me.lblCancelacionesPo.Size = New System.Drawing.Size(80, 16)
        Me.lblCancelacionesPo.TabIndex = 35
        Me.lblCancelacionesPo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCancelacionesPo, "Porcentaje de Cancelaciones")
        '
        'lblPropinaPo
        '
        Me.lblPropinaPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropinaPo.ForeColor = System.Drawing.Color.Blue
        Me.lblPropinaPo.Location = New System.Drawing.Point(472, 56)
        Me.lblPropinaPo.Name = "lblPropinaPo"
        Me.lblPropinaPo.Size = New System.Drawing.Size(80, 16)
        Me.lblPropinaPo.TabIndex = 36
        Me.lblPropinaPo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPropinaPo, "Porcentaje de Propina cargada en tarjeta de crédito")
        '
        'lblCuentasCo
        '
        Me.lblCuentasCo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCuentasCo.ForeColor = System.Drawing.Color.Blue
        Me.lblCuentasCo.Location = New System.Drawing.Point(560, 56)
        Me.lblCuentasCo.Name = "lblCuentasCo"
        Me.lblCuentasCo.Size = New System.Drawing.Size(64, 16)
        Me.lblCuentasCo.TabIndex = 37
        Me.lblCuentasCo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCuentasCo, "Consumo promedio por Cuentas cobradas")
        '
        'lblClientesCo
        '
        Me.lblClientesCo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientesCo.ForeColor = System.Drawing.Color.Blue
        Me.lblClientesCo.Location = New System.Drawing.Point(624, 56)
        Me.lblClientesCo.Name = "lblClientesCo"
        Me.lblClientesCo.Size = New System.Drawing.Size(64, 16)
        Me.lblClientesCo.TabIndex = 38
        Me.lblClientesCo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblClientesCo, "Consumo promedio por Clientes atendidos")
        '
        'lblPlusCo
        '
        Me.lblPlusCo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlusCo.ForeColor = System.Drawing.Color.Blue
        Me.lblPlusCo.Location = New System.Drawing.Point(688, 56)
        Me.lblPlusCo.Name = "lblPlusCo"
        Me.lblPlusCo.Size = New System.Drawing.Size(64, 16)
        Me.lblPlusCo.TabIndex = 39
        Me.lblPlusCo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPlusCo, "Valor promedio por Plus servidos")
        '
        'lblAbiertoPo
        '
        Me.lblAbiertoPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAbiertoPo.ForeColor = System.Drawing.Color.Blue
        Me.lblAbiertoPo.Location = New System.Drawing.Point(232, 56)
        Me.lblAbiertoPo.Name = "lblAbiertoPo"
        Me.lblAbiertoPo.Size = New System.Drawing.Size(80, 16)
        Me.lblAbiertoPo.TabIndex = 40
        Me.lblAbiertoPo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAbiertoPo, "Porcentaje de Abierto promedio")
        '
        'lblIvaPo
        '
        Me.lblIvaPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIvaPo.ForeColor = System.Drawing.Color.Blue
        Me.lblIvaPo.Location = New System.Drawing.Point(152, 56)
        Me.lblIvaPo.Name = "lblIvaPo"
        Me.lblIvaPo.Size = New System.Drawing.Size(80, 16)
        Me.lblIvaPo.TabIndex = 41
        Me.lblIvaPo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblIvaPo, "Porcentaje de Iva promedio ")
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Usuarios
        '
        Me.Usuarios.ImageIndex = 5
        Me.Usuarios.Name = "Usuarios"
        Me.Usuarios.ToolTipText = "Consultar sucursales"
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 0
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ExhibeTodo
        '
        Me.ExhibeTodo.ImageIndex = 3
        Me.ExhibeTodo.Name = "ExhibeTodo"
        Me.ExhibeTodo.ToolTipText = "Exhibe todo"
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.Usuarios, Me.ToolBarButton3, Me.ExhibeTodo, Me.ToolBarButton5, Me.Imprimir, Me.ToolBarButton2, Me.GraficaDia, Me.ToolBarButton4, Me.GraficaFecha})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(928, 28)
        Me.tbaPrincipal.TabIndex = 58
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GraficaDia
        '
        Me.GraficaDia.ImageIndex = 6
        Me.GraficaDia.Name = "GraficaDia"
        Me.GraficaDia.ToolTipText = "Gráfica de ventas por dia"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GraficaFecha
        '
        Me.GraficaFecha.ImageIndex = 7
        Me.GraficaFecha.Name = "GraficaFecha"
        Me.GraficaFecha.ToolTipText = "Gráfica de ventas por fecha"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtLoc)
        Me.GroupBox3.Controls.Add(Me.dtpFechaIni)
        Me.GroupBox3.Controls.Add(Me.dtpFechaFin)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Location = New System.Drawing.Point(776, 539)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 80)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Selección por"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Suc"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label10, "Sucursal")
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(48, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Fecha"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdCdx)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(912, 501)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(8, 627)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(96, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 56
        Me.PicLogo.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblIvaPo)
        Me.GroupBox2.Controls.Add(Me.lblAbiertoPo)
        Me.GroupBox2.Controls.Add(Me.lblPlusCo)
        Me.GroupBox2.Controls.Add(Me.lblClientesCo)
        Me.GroupBox2.Controls.Add(Me.lblCuentasCo)
        Me.GroupBox2.Controls.Add(Me.lblPropinaPo)
        Me.GroupBox2.Controls.Add(Me.lblCancelacionesPo)
        Me.GroupBox2.Controls.Add(Me.lblCortesiasPo)
        Me.GroupBox2.Controls.Add(Me.lblPlusP)
        Me.GroupBox2.Controls.Add(Me.lblClientesP)
        Me.GroupBox2.Controls.Add(Me.lblCuentasP)
        Me.GroupBox2.Controls.Add(Me.lblPropinaP)
        Me.GroupBox2.Controls.Add(Me.lblCancelacionesP)
        Me.GroupBox2.Controls.Add(Me.lblCortesiasP)
        Me.GroupBox2.Controls.Add(Me.lblAbiertoP)
        Me.GroupBox2.Controls.Add(Me.lblIvaP)
        Me.GroupBox2.Controls.Add(Me.lblVentasP)
        Me.GroupBox2.Controls.Add(Me.lblProm)
        Me.GroupBox2.Controls.Add(Me.lblPlus)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lblClientes)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblCuentas)
        Me.GroupBox2.Controls.Add(Me.lblPropina)
        Me.GroupBox2.Controls.Add(Me.lblCancelaciones)
        Me.GroupBox2.Controls.Add(Me.lblCortesias)
        Me.GroupBox2.Controls.Add(Me.lblAbierto)
        Me.GroupBox2.Controls.Add(Me.lblIva)
        Me.GroupBox2.Controls.Add(Me.lblVentas)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblRegistros)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 539)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(760, 80)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        '
        'lblProm
        '
        Me.lblProm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProm.ForeColor = System.Drawing.Color.Blue
        Me.lblProm.Location = New System.Drawing.Point(8, 40)
        Me.lblProm.Name = "lblProm"
        Me.lblProm.Size = New System.Drawing.Size(48, 16)
        Me.lblProm.TabIndex = 23
        Me.lblProm.Text = "Promedio"
        Me.lblProm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(688, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Plus"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(624, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Clientes"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(560, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Cuentas"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Propina"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(392, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Cancelaciones"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(312, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Cortesias"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(232, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Abierto"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(152, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Iva"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Ventas"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Registros"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCnr_HistVtas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 668)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCnr_HistVtas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema de comunicación remota - Historial de ventas"
        CType(Me.grdCdx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Usuarios As System.Windows.Forms.ToolBarButton
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ExhibeTodo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRegistros As System.Windows.Forms.Label
    Friend WithEvents grdCdx As DataGridVistaVacia
    Friend WithEvents DataGridTextBoxColumn1 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn2 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn3 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn4 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn5 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn6 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn7 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn8 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn9 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn10 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn11 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn12 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn13 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn14 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblCuentas As System.Windows.Forms.Label
    Friend WithEvents lblPropina As System.Windows.Forms.Label
    Friend WithEvents lblCancelaciones As System.Windows.Forms.Label
    Friend WithEvents lblCortesias As System.Windows.Forms.Label
    Friend WithEvents lblAbierto As System.Windows.Forms.Label
    Friend WithEvents lblIva As System.Windows.Forms.Label
    Friend WithEvents lblVentas As System.Windows.Forms.Label
    Friend WithEvents lblClientes As System.Windows.Forms.Label
    Friend WithEvents lblPlus As System.Windows.Forms.Label
    Friend WithEvents txtLoc As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuConLoc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExhTodLoc As System.Windows.Forms.MenuItem
    Friend WithEvents lblProm As System.Windows.Forms.Label
    Friend WithEvents lblVentasP As System.Windows.Forms.Label
    Friend WithEvents lblIvaP As System.Windows.Forms.Label
    Friend WithEvents lblAbiertoP As System.Windows.Forms.Label
    Friend WithEvents lblCortesiasP As System.Windows.Forms.Label
    Friend WithEvents lblCancelacionesP As System.Windows.Forms.Label
    Friend WithEvents lblPropinaP As System.Windows.Forms.Label
    Friend WithEvents lblCuentasP As System.Windows.Forms.Label
    Friend WithEvents lblPlusP As System.Windows.Forms.Label
    Friend WithEvents lblCortesiasPo As System.Windows.Forms.Label
    Friend WithEvents lblCancelacionesPo As System.Windows.Forms.Label
    Friend WithEvents lblPropinaPo As System.Windows.Forms.Label
    Friend WithEvents lblCuentasCo As System.Windows.Forms.Label
    Friend WithEvents lblClientesCo As System.Windows.Forms.Label
    Friend WithEvents lblClientesP As System.Windows.Forms.Label
    Friend WithEvents lblAbiertoPo As System.Windows.Forms.Label
    Friend WithEvents lblIvaPo As System.Windows.Forms.Label
    Friend WithEvents lblPlusCo As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GraficaDia As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GraficaFecha As System.Windows.Forms.ToolBarButton
End Class
