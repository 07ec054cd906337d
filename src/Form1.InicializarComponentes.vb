Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "inicializar componentes"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.grdLoc = New DataGridVistaVacia
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.Cve = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Sucursal = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Fecha = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Hora = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Venta = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Iva = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Cortesia = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Cancelaciones = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Abierto = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Cuentas = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Clientes = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.Plu = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.FolioDe = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.FolioA = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lblPPago97 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.lblPago97 = New System.Windows.Forms.Label
        Me.lblPPago96 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.lblPago96 = New System.Windows.Forms.Label
        Me.lblPpago95 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.lblPago95 = New System.Windows.Forms.Label
        Me.lblPAbierto = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblAbierto = New System.Windows.Forms.Label
        Me.lblPPago99 = New System.Windows.Forms.Label
        Me.lblPPago98 = New System.Windows.Forms.Label
        Me.lblPPago93 = New System.Windows.Forms.Label
        Me.lblPPago92 = New System.Windows.Forms.Label
        Me.lblPPago91 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblPago99 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblPago98 = New System.Windows.Forms.Label
        Me.lblPPropina = New System.Windows.Forms.Label
        Me.lblPPago94 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblPago94 = New System.Windows.Forms.Label
        Me.lblPago93 = New System.Windows.Forms.Label
        Me.lblPago92 = New System.Windows.Forms.Label
        Me.lblPago91 = New System.Windows.Forms.Label
        Me.lblPropina = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblSupP8 = New System.Windows.Forms.Label
        Me.lblSupP7 = New System.Windows.Forms.Label
        Me.lblSupP6 = New System.Windows.Forms.Label
        Me.lblSupP5 = New System.Windows.Forms.Label
        Me.lblSupP4 = New System.Windows.Forms.Label
        Me.lblSupP3 = New System.Windows.Forms.Label
        Me.lblPIva = New System.Windows.Forms.Label
        Me.lblSupP2 = New System.Windows.Forms.Label
        Me.lblIva = New System.Windows.Forms.Label
        Me.lblSupP1 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.lblSup8 = New System.Windows.Forms.Label
        Me.lblPcancela = New System.Windows.Forms.Label
        Me.lblSup7 = New System.Windows.Forms.Label
        Me.lblCancela = New System.Windows.Forms.Label
        Me.lblSup6 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblSup5 = New System.Windows.Forms.Label
        Me.lblSup4 = New System.Windows.Forms.Label
        Me.lblSup3 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblSup2 = New System.Windows.Forms.Label
        Me.lblSup1 = New System.Windows.Forms.Label
        Me.lblSupT1 = New System.Windows.Forms.Label
        Me.lblSupT2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblVentaTotal = New System.Windows.Forms.Label
        Me.lblSupT3 = New System.Windows.Forms.Label
        Me.lblSupT4 = New System.Windows.Forms.Label
        Me.lblSupT5 = New System.Windows.Forms.Label
        Me.lblSupT6 = New System.Windows.Forms.Label
        Me.lblSupT7 = New System.Windows.Forms.Label
        Me.lblSupT8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblPHor11 = New System.Windows.Forms.Label
        Me.lblPHor10 = New System.Windows.Forms.Label
        Me.lblPHor9 = New System.Windows.Forms.Label
        Me.lblPHor8 = New System.Windows.Forms.Label
        Me.lblPHor7 = New System.Windows.Forms.Label
        Me.lblPHor6 = New System.Windows.Forms.Label
        Me.lblPHor5 = New System.Windows.Forms.Label
        Me.lblPhor4 = New System.Windows.Forms.Label
        Me.lblPHor3 = New System.Windows.Forms.Label
        Me.lblPHor2 = New System.Windows.Forms.Label
        Me.lblPHor1 = New System.Windows.Forms.Label
        Me.lblPHor24 = New System.Windows.Forms.Label
        Me.lblPHor23 = New System.Windows.Forms.Label
        Me.lblPHor22 = New System.Windows.Forms.Label
        Me.lblPHor21 = New System.Windows.Forms.Label
        Me.lblPHor20 = New System.Windows.Forms.Label
        Me.lblPHor19 = New System.Windows.Forms.Label
        Me.lblPHor18 = New System.Windows.Forms.Label
        Me.lblPHor17 = New System.Windows.Forms.Label
        Me.lblPHor16 = New System.Windows.Forms.Label
        Me.lblPHor15 = New System.Windows.Forms.Label
        Me.lblPHor13 = New System.Windows.Forms.Label
        Me.lblPHor14 = New System.Windows.Forms.Label
        Me.lblPHor12 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblHor24 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblHor23 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblHor22 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblHor21 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.lblHor20 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblHor19 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblHor18 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblHor17 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblHor16 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblHor15 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.lblHor14 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.lblHor13 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lblHor12 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.lblHor11 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.lblHor10 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.lblHor9 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblHor8 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.lblHor7 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.lblHor6 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.lblHor5 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.lblHor4 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.lblHor3 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.lblHor2 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.lblHor1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblPLoc9 = New System.Windows.Forms.Label
        Me.lblPLoc8 = New System.Windows.Forms.Label
        Me.lblPLoc7 = New System.Windows.Forms.Label
        Me.lblPLoc6 = New System.Windows.Forms.Label
        Me.lblPLoc5 = New System.Windows.Forms.Label
        Me.lblPLoc4 = New System.Windows.Forms.Label
        Me.lblPLoc3 = New System.Windows.Forms.Label
        Me.lblPLoc2 = New System.Windows.Forms.Label
        Me.lblPLoc1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblLoc9 = New System.Windows.Forms.Label
        Me.lblLoc8 = New System.Windows.Forms.Label
        Me.lblLoc7 = New System.Windows.Forms.Label
        Me.lblLoc6 = New System.Windows.Forms.Label
        Me.lblLoc5 = New System.Windows.Forms.Label
        Me.lblLoc4 = New System.Windows.Forms.Label
        Me.lblLoc3 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblLoc2 = New System.Windows.Forms.Label
        Me.lblLoc1 = New System.Windows.Forms.Label
        Me.lblFolioA = New System.Windows.Forms.Label
        Me.lblFolioDe = New System.Windows.Forms.Label
        Me.lblPrmPlu = New System.Windows.Forms.Label
        Me.lblPrmCli = New System.Windows.Forms.Label
        Me.lblPrmCta = New System.Windows.Forms.Label
        Me.lblPlus = New System.Windows.Forms.Label
        Me.lblCuentas = New System.Windows.Forms.Label
        Me.lblClientes = New System.Windows.Forms.Label
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker
        Me.lblFecha = New System.Windows.Forms.Label
        Me.lblLoc = New System.Windows.Forms.Label
        Me.dtpFechaMin = New System.Windows.Forms.DateTimePicker
        Me.btnGrabarFecMin = New System.Windows.Forms.Button
        Me.chkTrf = New System.Windows.Forms.CheckBox
        Me.lblVer = New System.Windows.Forms.Label
        Me.lblSuc = New System.Windows.Forms.Label
        Me.lblFolios = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuTraerArch = New System.Windows.Forms.MenuItem
        Me.mnuCalcAna = New System.Windows.Forms.MenuItem
        Me.mnuImpAnaVta = New System.Windows.Forms.MenuItem
        Me.mnuVtaDia = New System.Windows.Forms.MenuItem
        Me.mnuVtasPlu = New System.Windows.Forms.MenuItem
        Me.mnuHistVtas = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuTraerTodas = New System.Windows.Forms.MenuItem
        Me.mnuTraerTodasLoc = New System.Windows.Forms.MenuItem
        Me.mnuTraeVtaFec = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuModFecMin = New System.Windows.Forms.MenuItem
        Me.mnuLimpiar = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuImpResVta = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuAltaLoc = New System.Windows.Forms.MenuItem
        Me.mnuRepLoc = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuCatPlus = New System.Windows.Forms.MenuItem
        Me.mnuPsw = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuManual = New System.Windows.Forms.MenuItem
        Me.mnuInfo = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuSalir = New System.Windows.Forms.MenuItem
        Me.tlbPrincipal = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.Transferencia = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.Calcular = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.Imprimir = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.Reporte = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.Limpiar = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.Alta = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.Historial = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Plus = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.Catalogo = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.Password = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.Ayuda = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.Informacion = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.VideoCámara = New System.Windows.Forms.ToolBarButton
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.sbaPrincipal = New System.Windows.Forms.StatusBar
        Me.sbpLicencia = New System.Windows.Forms.StatusBarPanel
        Me.sbpEmpresa = New System.Windows.Forms.StatusBarPanel
        Me.Conexion = New System.Windows.Forms.StatusBarPanel
        Me.Servidor = New System.Windows.Forms.StatusBarPanel
        Me.sbpLoc = New System.Windows.Forms.StatusBarPanel
        Me.sbpLicPc = New System.Windows.Forms.StatusBarPanel
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.PicLogoF = New System.Windows.Forms.PictureBox
        Me.lblAvance = New System.Windows.Forms.Label
        Me.lblMsgLoc = New System.Windows.Forms.Label
        Me.lblMsgTraer = New System.Windows.Forms.Label
        Me.lblMsgAva = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkPdv = New System.Windows.Forms.CheckBox
        CType(Me.grdLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.sbpLicencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Conexion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Servidor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpLicPc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogoF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdLoc
        '
        Me.grdLoc.DataMember = ""
        Me.grdLoc.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdLoc.Location = New System.Drawing.Point(8, 32)
        Me.grdLoc.Name = "grdLoc"
        Me.grdLoc.ReadOnly = True
        Me.grdLoc.Size = New System.Drawing.Size(986, 220)
        Me.grdLoc.TabIndex = 0
        Me.grdLoc.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdLoc
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.Cve, Me.Sucursal, Me.Fecha, Me.Hora, Me.Venta, Me.Iva, Me.Cortesia, Me.Cancelaciones, Me.Abierto, Me.Cuentas, Me.Clientes, Me.Plu, Me.FolioDe, Me.FolioA})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "tblGrid"
        '
        'Cve
        '
        Me.Cve.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Cve.Format = ""
        Me.Cve.FormatInfo = Nothing
        Me.Cve.HeaderText = "Suc"
        Me.Cve.MappingName = "CnrLoc_Clave"
        Me.Cve.NullText = ""
        Me.Cve.ReadOnly = True
        Me.Cve.Width = 35
        '
        'Sucursal
        '
        Me.Sucursal.Format = ""
        Me.Sucursal.FormatInfo = Nothing
        Me.Sucursal.HeaderText = "      Nombre de Sucursal"
        Me.Sucursal.MappingName = "CnrLoc_Nom"
        Me.Sucursal.NullText = ""
        Me.Sucursal.ReadOnly = True
        Me.Sucursal.Width = 165
        '
        'Fecha
        '
        Me.Fecha.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Fecha.Format = ""
        Me.Fecha.FormatInfo = Nothing
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MappingName = "CnrLoc_Fec"
        Me.Fecha.NullText = ""
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 70
        '
        'Hora
        '
        Me.Hora.Format = ""
        Me.Hora.FormatInfo = Nothing
        Me.Hora.HeaderText = "       Hora"
        Me.Hora.MappingName = "CnrLoc_Hor"
        Me.Hora.NullText = ""
        Me.Hora.ReadOnly = True
        Me.Hora.Width = 75
        '
        'Venta
        '
        Me.Venta.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Venta.Format = "#,##0.00"
        Me.Venta.FormatInfo = Nothing
        Me.Venta.HeaderText = "Venta  ."
        Me.Venta.MappingName = "CnrLoc_Ven"
        Me.Venta.NullText = ""
        Me.Venta.ReadOnly = True
        Me.Venta.Width = 85
        '
        'Iva
        '
        Me.Iva.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Iva.Format = "#,##0.00"
        Me.Iva.FormatInfo = Nothing
        Me.Iva.HeaderText = "Iva  ."
        Me.Iva.MappingName = "CnrLoc_Iva"
        Me.Iva.NullText = ""
        Me.Iva.ReadOnly = True
        Me.Iva.Width = 70
        '
        'Cortesia
        '
        Me.Cortesia.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cortesia.Format = "#,##0.00"
        Me.Cortesia.FormatInfo = Nothing
        Me.Cortesia.HeaderText = "Cortesías  ."
        Me.Cortesia.MappingName = "CnrLoc_Cor"
        Me.Cortesia.NullText = ""
        Me.Cortesia.ReadOnly = True
        Me.Cortesia.Width = 70
        '
        'Cancelaciones
        '
        Me.Cancelaciones.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cancelaciones.Format = "#,##0.00"
        Me.Cancelaciones.FormatInfo = Nothing
        Me.Cancelaciones.HeaderText = "Cancela  ."
        Me.Cancelaciones.MappingName = "CnrLoc_Can"
        Me.Cancelaciones.NullText = ""
        Me.Cancelaciones.ReadOnly = True
        Me.Cancelaciones.Width = 70
        '
        'Abierto
        '
        Me.Abierto.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Abierto.Format = "#,##0.00"
        Me.Abierto.FormatInfo = Nothing
        Me.Abierto.HeaderText = "Abierto  ."
        Me.Abierto.MappingName = "CnrLoc_Abi"
        Me.Abierto.NullText = ""
        Me.Abierto.ReadOnly = True
        Me.Abierto.Width = 70
        '
        'Cuentas
        '
        Me.Cuentas.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cuentas.Format = ""
        Me.Cuentas.FormatInfo = Nothing
        Me.Cuentas.HeaderText = "Ctas  ."
        Me.Cuentas.MappingName = "CnrLoc_Cue"
        Me.Cuentas.NullText = ""
        Me.Cuentas.ReadOnly = True
        Me.Cuentas.Width = 40
        '
        'Clientes
        '
        Me.Clientes.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Clientes.Format = ""
        Me.Clientes.FormatInfo = Nothing
        Me.Clientes.HeaderText = "Cli  ."
        Me.Clientes.MappingName = "CnrLoc_Cli"
        Me.Clientes.NullText = ""
        Me.Clientes.ReadOnly = True
        Me.Clientes.Width = 40
        '
        'Plu
        '
        Me.Plu.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.Plu.Format = ""
        Me.Plu.FormatInfo = Nothing
        Me.Plu.HeaderText = "Plus  ."
        Me.Plu.MappingName = "CnrLoc_Plu"
        Me.Plu.NullText = ""
        Me.Plu.ReadOnly = True
        Me.Plu.Width = 40
        '
        'FolioDe
        '
        Me.FolioDe.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.FolioDe.Format = ""
        Me.FolioDe.FormatInfo = Nothing
        Me.FolioDe.HeaderText = "Folio de"
        Me.FolioDe.MappingName = "CnrLoc_Fod"
        Me.FolioDe.NullText = ""
        Me.FolioDe.ReadOnly = True
        Me.FolioDe.Width = 50
        '
        'FolioA
        '
        Me.FolioA.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.FolioA.Format = ""
        Me.FolioA.FormatInfo = Nothing
        Me.FolioA.HeaderText = "Folio a"
        Me.FolioA.MappingName = "CnrLoc_Foa"
        Me.FolioA.NullText = ""
        Me.FolioA.ReadOnly = True
        Me.FolioA.Width = 50
        '
        'PBar1
        '
        Me.PBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBar1.Location = New System.Drawing.Point(0, 608)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(1000, 16)
        Me.PBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBar1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.PBar1, "Avance")
        Me.PBar1.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblPPago97)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.lblPago97)
        Me.GroupBox6.Controls.Add(Me.lblPPago96)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.lblPago96)
        Me.GroupBox6.Controls.Add(Me.lblPpago95)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.lblPago95)
        Me.GroupBox6.Controls.Add(Me.lblPAbierto)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.lblAbierto)
        Me.GroupBox6.Controls.Add(Me.lblPPago99)
        Me.GroupBox6.Controls.Add(Me.lblPPago98)
        Me.GroupBox6.Controls.Add(Me.lblPPago93)
        Me.GroupBox6.Controls.Add(Me.lblPPago92)
        Me.GroupBox6.Controls.Add(Me.lblPPago91)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.lblPago99)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.lblPago98)
        Me.GroupBox6.Controls.Add(Me.lblPPropina)
        Me.GroupBox6.Controls.Add(Me.lblPPago94)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.lblPago94)
        Me.GroupBox6.Controls.Add(Me.lblPago93)
        Me.GroupBox6.Controls.Add(Me.lblPago92)
        Me.GroupBox6.Controls.Add(Me.lblPago91)
        Me.GroupBox6.Controls.Add(Me.lblPropina)
        Me.GroupBox6.Location = New System.Drawing.Point(770, 293)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(224, 216)
        Me.GroupBox6.TabIndex = 108
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Formas de Pago"
        Me.ToolTip1.SetToolTip(Me.GroupBox6, "Formas de Pago")
        '
        'lblPPago97
        '
        Me.lblPPago97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago97.Location = New System.Drawing.Point(168, 112)
        Me.lblPPago97.Name = "lblPPago97"
        Me.lblPPago97.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago97.TabIndex = 144
        Me.lblPPago97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago97, "Porcentaje del total de la venta")
        '
        'Label73
        '
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(8, 112)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(64, 16)
        Me.Label73.TabIndex = 143
        Me.Label73.Text = "Certificados"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.ForeColor = System.Drawing.Color.Blue
        Me.Label75.Location = New System.Drawing.Point(64, 112)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 16)
        Me.Label75.TabIndex = 142
        Me.Label75.Text = "97"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago97
        '
        Me.lblPago97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago97.Location = New System.Drawing.Point(88, 112)
        Me.lblPago97.Name = "lblPago97"
        Me.lblPago97.Size = New System.Drawing.Size(80, 16)
        Me.lblPago97.TabIndex = 141
        Me.lblPago97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago97, "Certificados")
        '
        'lblPPago96
        '
        Me.lblPPago96.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago96.Location = New System.Drawing.Point(168, 96)
        Me.lblPPago96.Name = "lblPPago96"
        Me.lblPPago96.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago96.TabIndex = 140
        Me.lblPPago96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago96, "Porcentaje del total de la venta")
        '
        'Label65
        '
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(8, 96)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(64, 16)
        Me.Label65.TabIndex = 139
        Me.Label65.Text = "Sal efectivo"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.ForeColor = System.Drawing.Color.Blue
        Me.Label67.Location = New System.Drawing.Point(64, 96)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 16)
        Me.Label67.TabIndex = 138
        Me.Label67.Text = "96"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago96
        '
        Me.lblPago96.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago96.Location = New System.Drawing.Point(88, 96)
        Me.lblPago96.Name = "lblPago96"
        Me.lblPago96.Size = New System.Drawing.Size(80, 16)
        Me.lblPago96.TabIndex = 137
        Me.lblPago96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago96, "Salidas de efectivo")
        '
        'lblPpago95
        '
        Me.lblPpago95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPpago95.Location = New System.Drawing.Point(168, 80)
        Me.lblPpago95.Name = "lblPpago95"
        Me.lblPpago95.Size = New System.Drawing.Size(48, 16)
        Me.lblPpago95.TabIndex = 136
        Me.lblPpago95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPpago95, "Porcentaje del total de la venta")
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 16)
        Me.Label47.TabIndex = 135
        Me.Label47.Text = "Ent efectivo"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.Blue
        Me.Label55.Location = New System.Drawing.Point(64, 80)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(24, 16)
        Me.Label55.TabIndex = 134
        Me.Label55.Text = "95"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago95
        '
        Me.lblPago95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago95.Location = New System.Drawing.Point(88, 80)
        Me.lblPago95.Name = "lblPago95"
        Me.lblPago95.Size = New System.Drawing.Size(80, 16)
        Me.lblPago95.TabIndex = 133
        Me.lblPago95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago95, "Entradas de efectivo")
        '
        'lblPAbierto
        '
        Me.lblPAbierto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPAbierto.Location = New System.Drawing.Point(168, 160)
        Me.lblPAbierto.Name = "lblPAbierto"
        Me.lblPAbierto.Size = New System.Drawing.Size(48, 16)
        Me.lblPAbierto.TabIndex = 132
        Me.lblPAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPAbierto, "Porcentaje de ventas, sin cobrar aún")
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 160)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 16)
        Me.Label45.TabIndex = 131
        Me.Label45.Text = "Abierto"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbierto
        '
        Me.lblAbierto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAbierto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAbierto.Location = New System.Drawing.Point(88, 160)
        Me.lblAbierto.Name = "lblAbierto"
        Me.lblAbierto.Size = New System.Drawing.Size(80, 16)
        Me.lblAbierto.TabIndex = 130
        Me.lblAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAbierto, "Importe sin cobrar aún")
        '
        'lblPPago99
        '
        Me.lblPPago99.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago99.Location = New System.Drawing.Point(168, 144)
        Me.lblPPago99.Name = "lblPPago99"
        Me.lblPPago99.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago99.TabIndex = 129
        Me.lblPPago99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago99, "Porcentaje del total de la venta")
        '
        'lblPPago98
        '
        Me.lblPPago98.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago98.Location = New System.Drawing.Point(168, 128)
        Me.lblPPago98.Name = "lblPPago98"
        Me.lblPPago98.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago98.TabIndex = 128
        Me.lblPPago98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago98, "Porcentaje del total de la venta")
        '
        'lblPPago93
        '
        Me.lblPPago93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago93.Location = New System.Drawing.Point(168, 48)
        Me.lblPPago93.Name = "lblPPago93"
        Me.lblPPago93.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago93.TabIndex = 127
        Me.lblPPago93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago93, "Porcentaje del total de la venta")
        '
        'lblPPago92
        '
        Me.lblPPago92.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago92.Location = New System.Drawing.Point(168, 32)
        Me.lblPPago92.Name = "lblPPago92"
        Me.lblPPago92.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago92.TabIndex = 126
        Me.lblPPago92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago92, "Porcentaje del total de la venta")
        '
        'lblPPago91
        '
        Me.lblPPago91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago91.Location = New System.Drawing.Point(168, 16)
        Me.lblPPago91.Name = "lblPPago91"
        Me.lblPPago91.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago91.TabIndex = 125
        Me.lblPPago91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago91, "Porcentaje del total de la venta")
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(8, 144)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(56, 16)
        Me.Label57.TabIndex = 124
        Me.Label57.Text = "Vales"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(64, 144)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(24, 16)
        Me.Label59.TabIndex = 123
        Me.Label59.Text = "99"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago99
        '
        Me.lblPago99.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago99.Location = New System.Drawing.Point(88, 144)
        Me.lblPago99.Name = "lblPago99"
        Me.lblPago99.Size = New System.Drawing.Size(80, 16)
        Me.lblPago99.TabIndex = 122
        Me.lblPago99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago99, "Vales y cupones")
        '
        'Label49
        '
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 128)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(56, 16)
        Me.Label49.TabIndex = 120
        Me.Label49.Text = "Cuartos"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(64, 128)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 16)
        Me.Label51.TabIndex = 119
        Me.Label51.Text = "98"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago98
        '
        Me.lblPago98.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago98.Location = New System.Drawing.Point(88, 128)
        Me.lblPago98.Name = "lblPago98"
        Me.lblPago98.Size = New System.Drawing.Size(80, 16)
        Me.lblPago98.TabIndex = 118
        Me.lblPago98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago98, "Cargo a cuartos")
        '
        'lblPPropina
        '
        Me.lblPPropina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPropina.Location = New System.Drawing.Point(168, 184)
        Me.lblPPropina.Name = "lblPPropina"
        Me.lblPPropina.Size = New System.Drawing.Size(48, 16)
        Me.lblPPropina.TabIndex = 117
        Me.lblPPropina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPropina, "Porcentaje de propina cargada, en tarjetas de crédito")
        '
        'lblPPago94
        '
        Me.lblPPago94.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPPago94.Location = New System.Drawing.Point(168, 64)
        Me.lblPPago94.Name = "lblPPago94"
        Me.lblPPago94.Size = New System.Drawing.Size(48, 16)
        Me.lblPPago94.TabIndex = 116
        Me.lblPPago94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPPago94, "Porcentaje del total de la venta")
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 184)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 16)
        Me.Label31.TabIndex = 110
        Me.Label31.Text = "Propina Tarj"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 64)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 16)
        Me.Label29.TabIndex = 109
        Me.Label29.Text = "Cortesías"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 16)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = "Crédito"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 16)
        Me.Label26.TabIndex = 107
        Me.Label26.Text = "Tarjetas"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 16)
        Me.Label23.TabIndex = 106
        Me.Label23.Text = "Efectivo"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(64, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "94"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(64, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 102
        Me.Label17.Text = "93"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(64, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "92"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(64, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "91"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPago94
        '
        Me.lblPago94.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago94.Location = New System.Drawing.Point(88, 64)
        Me.lblPago94.Name = "lblPago94"
        Me.lblPago94.Size = New System.Drawing.Size(80, 16)
        Me.lblPago94.TabIndex = 99
        Me.lblPago94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago94, "Cortesías y descuentos")
        '
        'lblPago93
        '
        Me.lblPago93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago93.Location = New System.Drawing.Point(88, 48)
        Me.lblPago93.Name = "lblPago93"
        Me.lblPago93.Size = New System.Drawing.Size(80, 16)
        Me.lblPago93.TabIndex = 98
        Me.lblPago93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago93, "Crédito de la casa")
        '
        'lblPago92
        '
        Me.lblPago92.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago92.Location = New System.Drawing.Point(88, 32)
        Me.lblPago92.Name = "lblPago92"
        Me.lblPago92.Size = New System.Drawing.Size(80, 16)
        Me.lblPago92.TabIndex = 97
        Me.lblPago92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago92, "Tarjetas de crédito")
        '
        'lblPago91
        '
        Me.lblPago91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPago91.Location = New System.Drawing.Point(88, 16)
        Me.lblPago91.Name = "lblPago91"
        Me.lblPago91.Size = New System.Drawing.Size(80, 16)
        Me.lblPago91.TabIndex = 96
        Me.lblPago91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPago91, "Efectivo")
        '
        'lblPropina
        '
        Me.lblPropina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropina.Location = New System.Drawing.Point(88, 184)
        Me.lblPropina.Name = "lblPropina"
        Me.lblPropina.Size = New System.Drawing.Size(80, 16)
        Me.lblPropina.TabIndex = 104
        Me.lblPropina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPropina, "Propina cargada, en tarjetas de crédito")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.lblSupP8)
        Me.GroupBox2.Controls.Add(Me.lblSupP7)
        Me.GroupBox2.Controls.Add(Me.lblSupP6)
        Me.GroupBox2.Controls.Add(Me.lblSupP5)
        Me.GroupBox2.Controls.Add(Me.lblSupP4)
        Me.GroupBox2.Controls.Add(Me.lblSupP3)
        Me.GroupBox2.Controls.Add(Me.lblPIva)
        Me.GroupBox2.Controls.Add(Me.lblSupP2)
        Me.GroupBox2.Controls.Add(Me.lblIva)
        Me.GroupBox2.Controls.Add(Me.lblSupP1)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.lblSup8)
        Me.GroupBox2.Controls.Add(Me.lblPcancela)
        Me.GroupBox2.Controls.Add(Me.lblSup7)
        Me.GroupBox2.Controls.Add(Me.lblCancela)
        Me.GroupBox2.Controls.Add(Me.lblSup6)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.lblSup5)
        Me.GroupBox2.Controls.Add(Me.lblSup4)
        Me.GroupBox2.Controls.Add(Me.lblSup3)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.lblSup2)
        Me.GroupBox2.Controls.Add(Me.lblSup1)
        Me.GroupBox2.Controls.Add(Me.lblSupT1)
        Me.GroupBox2.Controls.Add(Me.lblSupT2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblVentaTotal)
        Me.GroupBox2.Controls.Add(Me.lblSupT3)
        Me.GroupBox2.Controls.Add(Me.lblSupT4)
        Me.GroupBox2.Controls.Add(Me.lblSupT5)
        Me.GroupBox2.Controls.Add(Me.lblSupT6)
        Me.GroupBox2.Controls.Add(Me.lblSupT7)
        Me.GroupBox2.Controls.Add(Me.lblSupT8)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 290)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 219)
        Me.GroupBox2.TabIndex = 106
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ventas por SuperCategoría"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Ventas por Supercategoría")
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(70, 80)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 16)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "5"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(70, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 16)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "6"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(70, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 16)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(67, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "8"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(70, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(18, 16)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "4"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(70, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 16)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "3"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(70, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(18, 16)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "2"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupP8
        '
        Me.lblSupP8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP8.Location = New System.Drawing.Point(168, 128)
        Me.lblSupP8.Name = "lblSupP8"
        Me.lblSupP8.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP8.TabIndex = 48
        Me.lblSupP8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP8, "Porcentaje del total de la venta")
        '
        'lblSupP7
        '
        Me.lblSupP7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP7.Location = New System.Drawing.Point(168, 112)
        Me.lblSupP7.Name = "lblSupP7"
        Me.lblSupP7.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP7.TabIndex = 47
        Me.lblSupP7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP7, "Porcentaje del total de la venta")
        '
        'lblSupP6
        '
        Me.lblSupP6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP6.Location = New System.Drawing.Point(168, 96)
        Me.lblSupP6.Name = "lblSupP6"
        Me.lblSupP6.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP6.TabIndex = 46
        Me.lblSupP6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP6, "Porcentaje del total de la venta")
        '
        'lblSupP5
        '
        Me.lblSupP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP5.Location = New System.Drawing.Point(168, 80)
        Me.lblSupP5.Name = "lblSupP5"
        Me.lblSupP5.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP5.TabIndex = 45
        Me.lblSupP5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP5, "Porcentaje del total de la venta")
        '
        'lblSupP4
        '
        Me.lblSupP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP4.Location = New System.Drawing.Point(168, 64)
        Me.lblSupP4.Name = "lblSupP4"
        Me.lblSupP4.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP4.TabIndex = 44
        Me.lblSupP4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP4, "Porcentaje del total de la venta")
        '
        'lblSupP3
        '
        Me.lblSupP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP3.Location = New System.Drawing.Point(168, 48)
        Me.lblSupP3.Name = "lblSupP3"
        Me.lblSupP3.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP3.TabIndex = 43
        Me.lblSupP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP3, "Porcentaje del total de la venta")
        '
        'lblPIva
        '
        Me.lblPIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPIva.Location = New System.Drawing.Point(168, 167)
        Me.lblPIva.Name = "lblPIva"
        Me.lblPIva.Size = New System.Drawing.Size(48, 16)
        Me.lblPIva.TabIndex = 118
        Me.lblPIva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPIva, "Porcentaje del total de la venta")
        '
        'lblSupP2
        '
        Me.lblSupP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP2.Location = New System.Drawing.Point(168, 32)
        Me.lblSupP2.Name = "lblSupP2"
        Me.lblSupP2.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP2.TabIndex = 42
        Me.lblSupP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP2, "Porcentaje del total de la venta")
        '
        'lblIva
        '
        Me.lblIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIva.Location = New System.Drawing.Point(88, 167)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.Size = New System.Drawing.Size(80, 16)
        Me.lblIva.TabIndex = 117
        Me.lblIva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblIva, "Si el iva es cero, se incluye en el total de la venta")
        '
        'lblSupP1
        '
        Me.lblSupP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupP1.Location = New System.Drawing.Point(168, 16)
        Me.lblSupP1.Name = "lblSupP1"
        Me.lblSupP1.Size = New System.Drawing.Size(48, 16)
        Me.lblSupP1.TabIndex = 41
        Me.lblSupP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupP1, "Porcentaje del total de la venta")
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(11, 167)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 16)
        Me.Label53.TabIndex = 116
        Me.Label53.Text = "Iva"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSup8
        '
        Me.lblSup8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup8.Location = New System.Drawing.Point(88, 128)
        Me.lblSup8.Name = "lblSup8"
        Me.lblSup8.Size = New System.Drawing.Size(80, 16)
        Me.lblSup8.TabIndex = 33
        Me.lblSup8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup8, "Importe de venta de la supercategoría")
        '
        'lblPcancela
        '
        Me.lblPcancela.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPcancela.Location = New System.Drawing.Point(168, 193)
        Me.lblPcancela.Name = "lblPcancela"
        Me.lblPcancela.Size = New System.Drawing.Size(48, 16)
        Me.lblPcancela.TabIndex = 115
        Me.lblPcancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPcancela, "Porcentaje de cancelaciones, del total de la venta")
        '
        'lblSup7
        '
        Me.lblSup7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup7.Location = New System.Drawing.Point(88, 112)
        Me.lblSup7.Name = "lblSup7"
        Me.lblSup7.Size = New System.Drawing.Size(80, 16)
        Me.lblSup7.TabIndex = 32
        Me.lblSup7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup7, "Importe de venta de la supercategoría")
        '
        'lblCancela
        '
        Me.lblCancela.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCancela.Location = New System.Drawing.Point(88, 193)
        Me.lblCancela.Name = "lblCancela"
        Me.lblCancela.Size = New System.Drawing.Size(80, 16)
        Me.lblCancela.TabIndex = 114
        Me.lblCancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCancela, "Importe de plus cancelados")
        '
        'lblSup6
        '
        Me.lblSup6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup6.Location = New System.Drawing.Point(88, 96)
        Me.lblSup6.Name = "lblSup6"
        Me.lblSup6.Size = New System.Drawing.Size(80, 16)
        Me.lblSup6.TabIndex = 31
        Me.lblSup6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup6, "Importe de venta de la supercategoría")
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(11, 193)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 16)
        Me.Label35.TabIndex = 113
        Me.Label35.Text = "Cancelacion"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSup5
        '
        Me.lblSup5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup5.Location = New System.Drawing.Point(88, 80)
        Me.lblSup5.Name = "lblSup5"
        Me.lblSup5.Size = New System.Drawing.Size(80, 16)
        Me.lblSup5.TabIndex = 30
        Me.lblSup5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup5, "Importe de venta de la supercategoría")
        '
        'lblSup4
        '
        Me.lblSup4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup4.Location = New System.Drawing.Point(88, 64)
        Me.lblSup4.Name = "lblSup4"
        Me.lblSup4.Size = New System.Drawing.Size(80, 16)
        Me.lblSup4.TabIndex = 29
        Me.lblSup4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup4, "Importe de venta de la supercategoría")
        '
        'lblSup3
        '
        Me.lblSup3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup3.Location = New System.Drawing.Point(88, 48)
        Me.lblSup3.Name = "lblSup3"
        Me.lblSup3.Size = New System.Drawing.Size(80, 16)
        Me.lblSup3.TabIndex = 28
        Me.lblSup3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup3, "Importe de venta de la supercategoría")
        '
        'Label39
        '
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(70, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(18, 16)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "1"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSup2
        '
        Me.lblSup2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup2.Location = New System.Drawing.Point(88, 32)
        Me.lblSup2.Name = "lblSup2"
        Me.lblSup2.Size = New System.Drawing.Size(80, 16)
        Me.lblSup2.TabIndex = 22
        Me.lblSup2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup2, "Importe de venta de la supercategoría")
        '
        'lblSup1
        '
        Me.lblSup1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup1.Location = New System.Drawing.Point(88, 16)
        Me.lblSup1.Name = "lblSup1"
        Me.lblSup1.Size = New System.Drawing.Size(80, 16)
        Me.lblSup1.TabIndex = 21
        Me.lblSup1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSup1, "Importe de venta de la supercategoría")
        '
        'lblSupT1
        '
        Me.lblSupT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT1.Location = New System.Drawing.Point(8, 16)
        Me.lblSupT1.Name = "lblSupT1"
        Me.lblSupT1.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT1.TabIndex = 49
        Me.lblSupT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT2
        '
        Me.lblSupT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT2.Location = New System.Drawing.Point(8, 32)
        Me.lblSupT2.Name = "lblSupT2"
        Me.lblSupT2.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT2.TabIndex = 50
        Me.lblSupT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "TOTAL "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVentaTotal
        '
        Me.lblVentaTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVentaTotal.Location = New System.Drawing.Point(88, 150)
        Me.lblVentaTotal.Name = "lblVentaTotal"
        Me.lblVentaTotal.Size = New System.Drawing.Size(80, 16)
        Me.lblVentaTotal.TabIndex = 7
        Me.lblVentaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblVentaTotal, "Total de la venta")
        '
        'lblSupT3
        '
        Me.lblSupT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT3.Location = New System.Drawing.Point(8, 48)
        Me.lblSupT3.Name = "lblSupT3"
        Me.lblSupT3.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT3.TabIndex = 51
        Me.lblSupT3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT4
        '
        Me.lblSupT4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT4.Location = New System.Drawing.Point(8, 64)
        Me.lblSupT4.Name = "lblSupT4"
        Me.lblSupT4.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT4.TabIndex = 52
        Me.lblSupT4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT5
        '
        Me.lblSupT5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT5.Location = New System.Drawing.Point(8, 80)
        Me.lblSupT5.Name = "lblSupT5"
        Me.lblSupT5.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT5.TabIndex = 53
        Me.lblSupT5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT6
        '
        Me.lblSupT6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT6.Location = New System.Drawing.Point(8, 96)
        Me.lblSupT6.Name = "lblSupT6"
        Me.lblSupT6.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT6.TabIndex = 54
        Me.lblSupT6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT7
        '
        Me.lblSupT7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT7.Location = New System.Drawing.Point(8, 112)
        Me.lblSupT7.Name = "lblSupT7"
        Me.lblSupT7.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT7.TabIndex = 55
        Me.lblSupT7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupT8
        '
        Me.lblSupT8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupT8.Location = New System.Drawing.Point(8, 128)
        Me.lblSupT8.Name = "lblSupT8"
        Me.lblSupT8.Size = New System.Drawing.Size(72, 16)
        Me.lblSupT8.TabIndex = 56
        Me.lblSupT8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPHor11)
        Me.GroupBox1.Controls.Add(Me.lblPHor10)
        Me.GroupBox1.Controls.Add(Me.lblPHor9)
        Me.GroupBox1.Controls.Add(Me.lblPHor8)
        Me.GroupBox1.Controls.Add(Me.lblPHor7)
        Me.GroupBox1.Controls.Add(Me.lblPHor6)
        Me.GroupBox1.Controls.Add(Me.lblPHor5)
        Me.GroupBox1.Controls.Add(Me.lblPhor4)
        Me.GroupBox1.Controls.Add(Me.lblPHor3)
        Me.GroupBox1.Controls.Add(Me.lblPHor2)
        Me.GroupBox1.Controls.Add(Me.lblPHor1)
        Me.GroupBox1.Controls.Add(Me.lblPHor24)
        Me.GroupBox1.Controls.Add(Me.lblPHor23)
        Me.GroupBox1.Controls.Add(Me.lblPHor22)
        Me.GroupBox1.Controls.Add(Me.lblPHor21)
        Me.GroupBox1.Controls.Add(Me.lblPHor20)
        Me.GroupBox1.Controls.Add(Me.lblPHor19)
        Me.GroupBox1.Controls.Add(Me.lblPHor18)
        Me.GroupBox1.Controls.Add(Me.lblPHor17)
        Me.GroupBox1.Controls.Add(Me.lblPHor16)
        Me.GroupBox1.Controls.Add(Me.lblPHor15)
        Me.GroupBox1.Controls.Add(Me.lblPHor13)
        Me.GroupBox1.Controls.Add(Me.lblPHor14)
        Me.GroupBox1.Controls.Add(Me.lblPHor12)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.lblHor24)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.lblHor23)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.lblHor22)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.lblHor21)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.lblHor20)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.lblHor19)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.lblHor18)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.lblHor17)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.lblHor16)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.lblHor15)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.lblHor14)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.lblHor13)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.lblHor12)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.lblHor11)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.lblHor10)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.lblHor9)
        Me.GroupBox1.Controls.Add(Me.Label60)
        Me.GroupBox1.Controls.Add(Me.lblHor8)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.lblHor7)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.lblHor6)
        Me.GroupBox1.Controls.Add(Me.Label66)
        Me.GroupBox1.Controls.Add(Me.lblHor5)
        Me.GroupBox1.Controls.Add(Me.Label68)
        Me.GroupBox1.Controls.Add(Me.lblHor4)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.lblHor3)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.lblHor2)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.lblHor1)
        Me.GroupBox1.Location = New System.Drawing.Point(238, 293)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 216)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ventas por Hora"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Ventas por Hora")
        '
        'lblPHor11
        '
        Me.lblPHor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor11.Location = New System.Drawing.Point(128, 192)
        Me.lblPHor11.Name = "lblPHor11"
        Me.lblPHor11.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor11.TabIndex = 150
        Me.lblPHor11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor11, "Porcentaje del total de la venta")
        '
        'lblPHor10
        '
        Me.lblPHor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor10.Location = New System.Drawing.Point(128, 176)
        Me.lblPHor10.Name = "lblPHor10"
        Me.lblPHor10.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor10.TabIndex = 149
        Me.lblPHor10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor10, "Porcentaje del total de la venta")
        '
        'lblPHor9
        '
        Me.lblPHor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor9.Location = New System.Drawing.Point(128, 160)
        Me.lblPHor9.Name = "lblPHor9"
        Me.lblPHor9.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor9.TabIndex = 148
        Me.lblPHor9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor9, "Porcentaje del total de la venta")
        '
        'lblPHor8
        '
        Me.lblPHor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor8.Location = New System.Drawing.Point(128, 144)
        Me.lblPHor8.Name = "lblPHor8"
        Me.lblPHor8.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor8.TabIndex = 147
        Me.lblPHor8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor8, "Porcentaje del total de la venta")
        '
        'lblPHor7
        '
        Me.lblPHor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor7.Location = New System.Drawing.Point(128, 128)
        Me.lblPHor7.Name = "lblPHor7"
        Me.lblPHor7.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor7.TabIndex = 146
        Me.lblPHor7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor7, "Porcentaje del total de la venta")
        '
        'lblPHor6
        '
        Me.lblPHor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor6.Location = New System.Drawing.Point(128, 112)
        Me.lblPHor6.Name = "lblPHor6"
        Me.lblPHor6.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor6.TabIndex = 145
        Me.lblPHor6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor6, "Porcentaje del total de la venta")
        '
        'lblPHor5
        '
        Me.lblPHor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor5.Location = New System.Drawing.Point(128, 96)
        Me.lblPHor5.Name = "lblPHor5"
        Me.lblPHor5.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor5.TabIndex = 144
        Me.lblPHor5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor5, "Porcentaje del total de la venta")
        '
        'lblPhor4
        '
        Me.lblPhor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhor4.Location = New System.Drawing.Point(128, 80)
        Me.lblPhor4.Name = "lblPhor4"
        Me.lblPhor4.Size = New System.Drawing.Size(48, 16)
        Me.lblPhor4.TabIndex = 143
        Me.lblPhor4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPhor4, "Porcentaje del total de la venta")
        '
        'lblPHor3
        '
        Me.lblPHor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor3.Location = New System.Drawing.Point(128, 64)
        Me.lblPHor3.Name = "lblPHor3"
        Me.lblPHor3.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor3.TabIndex = 142
        Me.lblPHor3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor3, "Porcentaje del total de la venta")
        '
        'lblPHor2
        '
        Me.lblPHor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor2.Location = New System.Drawing.Point(128, 48)
        Me.lblPHor2.Name = "lblPHor2"
        Me.lblPHor2.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor2.TabIndex = 141
        Me.lblPHor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor2, "Porcentaje del total de la venta")
        '
        'lblPHor1
        '
        Me.lblPHor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor1.Location = New System.Drawing.Point(128, 32)
        Me.lblPHor1.Name = "lblPHor1"
        Me.lblPHor1.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor1.TabIndex = 140
        Me.lblPHor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor1, "Porcentaje del total de la venta")
        '
        'lblPHor24
        '
        Me.lblPHor24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor24.Location = New System.Drawing.Point(128, 16)
        Me.lblPHor24.Name = "lblPHor24"
        Me.lblPHor24.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor24.TabIndex = 139
        Me.lblPHor24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor24, "Porcentaje del total de la venta")
        '
        'lblPHor23
        '
        Me.lblPHor23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor23.Location = New System.Drawing.Point(304, 192)
        Me.lblPHor23.Name = "lblPHor23"
        Me.lblPHor23.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor23.TabIndex = 138
        Me.lblPHor23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor23, "Porcentaje del total de la venta")
        '
        'lblPHor22
        '
        Me.lblPHor22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor22.Location = New System.Drawing.Point(304, 176)
        Me.lblPHor22.Name = "lblPHor22"
        Me.lblPHor22.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor22.TabIndex = 137
        Me.lblPHor22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor22, "Porcentaje del total de la venta")
        '
        'lblPHor21
        '
        Me.lblPHor21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor21.Location = New System.Drawing.Point(304, 160)
        Me.lblPHor21.Name = "lblPHor21"
        Me.lblPHor21.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor21.TabIndex = 136
        Me.lblPHor21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor21, "Porcentaje del total de la venta")
        '
        'lblPHor20
        '
        Me.lblPHor20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor20.Location = New System.Drawing.Point(304, 144)
        Me.lblPHor20.Name = "lblPHor20"
        Me.lblPHor20.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor20.TabIndex = 135
        Me.lblPHor20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor20, "Porcentaje del total de la venta")
        '
        'lblPHor19
        '
        Me.lblPHor19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor19.Location = New System.Drawing.Point(304, 128)
        Me.lblPHor19.Name = "lblPHor19"
        Me.lblPHor19.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor19.TabIndex = 134
        Me.lblPHor19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor19, "Porcentaje del total de la venta")
        '
        'lblPHor18
        '
        Me.lblPHor18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor18.Location = New System.Drawing.Point(304, 112)
        Me.lblPHor18.Name = "lblPHor18"
        Me.lblPHor18.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor18.TabIndex = 133
        Me.lblPHor18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor18, "Porcentaje del total de la venta")
        '
        'lblPHor17
        '
        Me.lblPHor17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor17.Location = New System.Drawing.Point(304, 96)
        Me.lblPHor17.Name = "lblPHor17"
        Me.lblPHor17.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor17.TabIndex = 132
        Me.lblPHor17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor17, "Porcentaje del total de la venta")
        '
        'lblPHor16
        '
        Me.lblPHor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor16.Location = New System.Drawing.Point(304, 80)
        Me.lblPHor16.Name = "lblPHor16"
        Me.lblPHor16.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor16.TabIndex = 131
        Me.lblPHor16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor16, "Porcentaje del total de la venta")
        '
        'lblPHor15
        '
        Me.lblPHor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor15.Location = New System.Drawing.Point(304, 64)
        Me.lblPHor15.Name = "lblPHor15"
        Me.lblPHor15.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor15.TabIndex = 130
        Me.lblPHor15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor15, "Porcentaje del total de la venta")
        '
        'lblPHor13
        '
        Me.lblPHor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor13.Location = New System.Drawing.Point(304, 32)
        Me.lblPHor13.Name = "lblPHor13"
        Me.lblPHor13.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor13.TabIndex = 129
        Me.lblPHor13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor13, "Porcentaje del total de la venta")
        '
        'lblPHor14
        '
        Me.lblPHor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor14.Location = New System.Drawing.Point(304, 48)
        Me.lblPHor14.Name = "lblPHor14"
        Me.lblPHor14.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor14.TabIndex = 128
        Me.lblPHor14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor14, "Porcentaje del total de la venta")
        '
        'lblPHor12
        '
        Me.lblPHor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPHor12.Location = New System.Drawing.Point(304, 16)
        Me.lblPHor12.Name = "lblPHor12"
        Me.lblPHor12.Size = New System.Drawing.Size(48, 16)
        Me.lblPHor12.TabIndex = 127
        Me.lblPHor12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPHor12, "Porcentaje del total de la venta")
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(8, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 16)
        Me.Label28.TabIndex = 99
        Me.Label28.Text = "00-01"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor24
        '
        Me.lblHor24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor24.Location = New System.Drawing.Point(48, 16)
        Me.lblHor24.Name = "lblHor24"
        Me.lblHor24.Size = New System.Drawing.Size(80, 16)
        Me.lblHor24.TabIndex = 98
        Me.lblHor24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor24, "Importe de la venta por hora")
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(184, 192)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 16)
        Me.Label30.TabIndex = 97
        Me.Label30.Text = "23-24"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor23
        '
        Me.lblHor23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor23.Location = New System.Drawing.Point(224, 192)
        Me.lblHor23.Name = "lblHor23"
        Me.lblHor23.Size = New System.Drawing.Size(80, 16)
        Me.lblHor23.TabIndex = 96
        Me.lblHor23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor23, "Importe de la venta por hora")
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(184, 176)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 16)
        Me.Label32.TabIndex = 95
        Me.Label32.Text = "22-23"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor22
        '
        Me.lblHor22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor22.Location = New System.Drawing.Point(224, 176)
        Me.lblHor22.Name = "lblHor22"
        Me.lblHor22.Size = New System.Drawing.Size(80, 16)
        Me.lblHor22.TabIndex = 94
        Me.lblHor22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor22, "Importe de la venta por hora")
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(184, 160)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 16)
        Me.Label34.TabIndex = 93
        Me.Label34.Text = "21-22"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor21
        '
        Me.lblHor21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor21.Location = New System.Drawing.Point(224, 160)
        Me.lblHor21.Name = "lblHor21"
        Me.lblHor21.Size = New System.Drawing.Size(80, 16)
        Me.lblHor21.TabIndex = 92
        Me.lblHor21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor21, "Importe de la venta por hora")
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(184, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 16)
        Me.Label36.TabIndex = 91
        Me.Label36.Text = "20-21"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor20
        '
        Me.lblHor20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor20.Location = New System.Drawing.Point(224, 144)
        Me.lblHor20.Name = "lblHor20"
        Me.lblHor20.Size = New System.Drawing.Size(80, 16)
        Me.lblHor20.TabIndex = 90
        Me.lblHor20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor20, "Importe de la venta por hora")
        '
        'Label38
        '
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(184, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 16)
        Me.Label38.TabIndex = 89
        Me.Label38.Text = "19-20"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor19
        '
        Me.lblHor19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor19.Location = New System.Drawing.Point(224, 128)
        Me.lblHor19.Name = "lblHor19"
        Me.lblHor19.Size = New System.Drawing.Size(80, 16)
        Me.lblHor19.TabIndex = 88
        Me.lblHor19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor19, "Importe de la venta por hora")
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(184, 112)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 16)
        Me.Label40.TabIndex = 87
        Me.Label40.Text = "18-19"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor18
        '
        Me.lblHor18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor18.Location = New System.Drawing.Point(224, 112)
        Me.lblHor18.Name = "lblHor18"
        Me.lblHor18.Size = New System.Drawing.Size(80, 16)
        Me.lblHor18.TabIndex = 86
        Me.lblHor18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor18, "Importe de la venta por hora")
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(184, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 16)
        Me.Label42.TabIndex = 85
        Me.Label42.Text = "17-18"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor17
        '
        Me.lblHor17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor17.Location = New System.Drawing.Point(224, 96)
        Me.lblHor17.Name = "lblHor17"
        Me.lblHor17.Size = New System.Drawing.Size(80, 16)
        Me.lblHor17.TabIndex = 84
        Me.lblHor17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor17, "Importe de la venta por hora")
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(184, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 16)
        Me.Label44.TabIndex = 83
        Me.Label44.Text = "16-17"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor16
        '
        Me.lblHor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor16.Location = New System.Drawing.Point(224, 80)
        Me.lblHor16.Name = "lblHor16"
        Me.lblHor16.Size = New System.Drawing.Size(80, 16)
        Me.lblHor16.TabIndex = 82
        Me.lblHor16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor16, "Importe de la venta por hora")
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(184, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 16)
        Me.Label46.TabIndex = 81
        Me.Label46.Text = "15-16"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor15
        '
        Me.lblHor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor15.Location = New System.Drawing.Point(224, 64)
        Me.lblHor15.Name = "lblHor15"
        Me.lblHor15.Size = New System.Drawing.Size(80, 16)
        Me.lblHor15.TabIndex = 80
        Me.lblHor15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor15, "Importe de la venta por hora")
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(184, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 16)
        Me.Label48.TabIndex = 79
        Me.Label48.Text = "14-15"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor14
        '
        Me.lblHor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor14.Location = New System.Drawing.Point(224, 48)
        Me.lblHor14.Name = "lblHor14"
        Me.lblHor14.Size = New System.Drawing.Size(80, 16)
        Me.lblHor14.TabIndex = 78
        Me.lblHor14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor14, "Importe de la venta por hora")
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(184, 32)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 16)
        Me.Label50.TabIndex = 77
        Me.Label50.Text = "13-14"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor13
        '
        Me.lblHor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor13.Location = New System.Drawing.Point(224, 32)
        Me.lblHor13.Name = "lblHor13"
        Me.lblHor13.Size = New System.Drawing.Size(80, 16)
        Me.lblHor13.TabIndex = 76
        Me.lblHor13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor13, "Importe de la venta por hora")
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(184, 16)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 16)
        Me.Label52.TabIndex = 75
        Me.Label52.Text = "12-13"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor12
        '
        Me.lblHor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor12.Location = New System.Drawing.Point(224, 16)
        Me.lblHor12.Name = "lblHor12"
        Me.lblHor12.Size = New System.Drawing.Size(80, 16)
        Me.lblHor12.TabIndex = 74
        Me.lblHor12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor12, "Importe de la venta por hora")
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(8, 192)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 16)
        Me.Label54.TabIndex = 73
        Me.Label54.Text = "11-12"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor11
        '
        Me.lblHor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor11.Location = New System.Drawing.Point(48, 192)
        Me.lblHor11.Name = "lblHor11"
        Me.lblHor11.Size = New System.Drawing.Size(80, 16)
        Me.lblHor11.TabIndex = 72
        Me.lblHor11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor11, "Importe de la venta por hora")
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(8, 176)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 16)
        Me.Label56.TabIndex = 71
        Me.Label56.Text = "10-11"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor10
        '
        Me.lblHor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor10.Location = New System.Drawing.Point(48, 176)
        Me.lblHor10.Name = "lblHor10"
        Me.lblHor10.Size = New System.Drawing.Size(80, 16)
        Me.lblHor10.TabIndex = 70
        Me.lblHor10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor10, "Importe de la venta por hora")
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(8, 160)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(40, 16)
        Me.Label58.TabIndex = 69
        Me.Label58.Text = "09-10"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor9
        '
        Me.lblHor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor9.Location = New System.Drawing.Point(48, 160)
        Me.lblHor9.Name = "lblHor9"
        Me.lblHor9.Size = New System.Drawing.Size(80, 16)
        Me.lblHor9.TabIndex = 68
        Me.lblHor9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor9, "Importe de la venta por hora")
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(8, 144)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 16)
        Me.Label60.TabIndex = 67
        Me.Label60.Text = "08-09"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor8
        '
        Me.lblHor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor8.Location = New System.Drawing.Point(48, 144)
        Me.lblHor8.Name = "lblHor8"
        Me.lblHor8.Size = New System.Drawing.Size(80, 16)
        Me.lblHor8.TabIndex = 66
        Me.lblHor8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor8, "Importe de la venta por hora")
        '
        'Label62
        '
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(8, 128)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 16)
        Me.Label62.TabIndex = 65
        Me.Label62.Text = "07-08"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor7
        '
        Me.lblHor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor7.Location = New System.Drawing.Point(48, 128)
        Me.lblHor7.Name = "lblHor7"
        Me.lblHor7.Size = New System.Drawing.Size(80, 16)
        Me.lblHor7.TabIndex = 64
        Me.lblHor7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor7, "Importe de la venta por hora")
        '
        'Label64
        '
        Me.Label64.ForeColor = System.Drawing.Color.Blue
        Me.Label64.Location = New System.Drawing.Point(8, 112)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 16)
        Me.Label64.TabIndex = 63
        Me.Label64.Text = "06-07"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor6
        '
        Me.lblHor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor6.Location = New System.Drawing.Point(48, 112)
        Me.lblHor6.Name = "lblHor6"
        Me.lblHor6.Size = New System.Drawing.Size(80, 16)
        Me.lblHor6.TabIndex = 62
        Me.lblHor6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor6, "Importe de la venta por hora")
        '
        'Label66
        '
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(8, 96)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 16)
        Me.Label66.TabIndex = 61
        Me.Label66.Text = "05-06"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor5
        '
        Me.lblHor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor5.Location = New System.Drawing.Point(48, 96)
        Me.lblHor5.Name = "lblHor5"
        Me.lblHor5.Size = New System.Drawing.Size(80, 16)
        Me.lblHor5.TabIndex = 60
        Me.lblHor5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor5, "Importe de la venta por hora")
        '
        'Label68
        '
        Me.Label68.ForeColor = System.Drawing.Color.Blue
        Me.Label68.Location = New System.Drawing.Point(8, 80)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 16)
        Me.Label68.TabIndex = 59
        Me.Label68.Text = "04-05"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor4
        '
        Me.lblHor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor4.Location = New System.Drawing.Point(48, 80)
        Me.lblHor4.Name = "lblHor4"
        Me.lblHor4.Size = New System.Drawing.Size(80, 16)
        Me.lblHor4.TabIndex = 58
        Me.lblHor4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor4, "Importe de la venta por hora")
        '
        'Label70
        '
        Me.Label70.ForeColor = System.Drawing.Color.Blue
        Me.Label70.Location = New System.Drawing.Point(8, 64)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 16)
        Me.Label70.TabIndex = 57
        Me.Label70.Text = "03-04"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor3
        '
        Me.lblHor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor3.Location = New System.Drawing.Point(48, 64)
        Me.lblHor3.Name = "lblHor3"
        Me.lblHor3.Size = New System.Drawing.Size(80, 16)
        Me.lblHor3.TabIndex = 56
        Me.lblHor3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor3, "Importe de la venta por hora")
        '
        'Label72
        '
        Me.Label72.ForeColor = System.Drawing.Color.Blue
        Me.Label72.Location = New System.Drawing.Point(8, 48)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(40, 16)
        Me.Label72.TabIndex = 55
        Me.Label72.Text = "02-03"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor2
        '
        Me.lblHor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor2.Location = New System.Drawing.Point(48, 48)
        Me.lblHor2.Name = "lblHor2"
        Me.lblHor2.Size = New System.Drawing.Size(80, 16)
        Me.lblHor2.TabIndex = 54
        Me.lblHor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor2, "Importe de la venta por hora")
        '
        'Label74
        '
        Me.Label74.ForeColor = System.Drawing.Color.Blue
        Me.Label74.Location = New System.Drawing.Point(8, 32)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(40, 16)
        Me.Label74.TabIndex = 53
        Me.Label74.Text = "01-02"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHor1
        '
        Me.lblHor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHor1.Location = New System.Drawing.Point(48, 32)
        Me.lblHor1.Name = "lblHor1"
        Me.lblHor1.Size = New System.Drawing.Size(80, 16)
        Me.lblHor1.TabIndex = 52
        Me.lblHor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblHor1, "Importe de la venta por hora")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblPLoc9)
        Me.GroupBox4.Controls.Add(Me.lblPLoc8)
        Me.GroupBox4.Controls.Add(Me.lblPLoc7)
        Me.GroupBox4.Controls.Add(Me.lblPLoc6)
        Me.GroupBox4.Controls.Add(Me.lblPLoc5)
        Me.GroupBox4.Controls.Add(Me.lblPLoc4)
        Me.GroupBox4.Controls.Add(Me.lblPLoc3)
        Me.GroupBox4.Controls.Add(Me.lblPLoc2)
        Me.GroupBox4.Controls.Add(Me.lblPLoc1)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.lblLoc9)
        Me.GroupBox4.Controls.Add(Me.lblLoc8)
        Me.GroupBox4.Controls.Add(Me.lblLoc7)
        Me.GroupBox4.Controls.Add(Me.lblLoc6)
        Me.GroupBox4.Controls.Add(Me.lblLoc5)
        Me.GroupBox4.Controls.Add(Me.lblLoc4)
        Me.GroupBox4.Controls.Add(Me.lblLoc3)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.lblLoc2)
        Me.GroupBox4.Controls.Add(Me.lblLoc1)
        Me.GroupBox4.Location = New System.Drawing.Point(604, 293)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 168)
        Me.GroupBox4.TabIndex = 77
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ventas por Localización"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "Ventas por Localización")
        '
        'lblPLoc9
        '
        Me.lblPLoc9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc9.Location = New System.Drawing.Point(104, 144)
        Me.lblPLoc9.Name = "lblPLoc9"
        Me.lblPLoc9.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc9.TabIndex = 134
        Me.lblPLoc9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc9, "Porcentaje del total de la venta")
        '
        'lblPLoc8
        '
        Me.lblPLoc8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc8.Location = New System.Drawing.Point(104, 128)
        Me.lblPLoc8.Name = "lblPLoc8"
        Me.lblPLoc8.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc8.TabIndex = 133
        Me.lblPLoc8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc8, "Porcentaje del total de la venta")
        '
        'lblPLoc7
        '
        Me.lblPLoc7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc7.Location = New System.Drawing.Point(104, 112)
        Me.lblPLoc7.Name = "lblPLoc7"
        Me.lblPLoc7.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc7.TabIndex = 132
        Me.lblPLoc7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc7, "Porcentaje del total de la venta")
        '
        'lblPLoc6
        '
        Me.lblPLoc6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc6.Location = New System.Drawing.Point(104, 96)
        Me.lblPLoc6.Name = "lblPLoc6"
        Me.lblPLoc6.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc6.TabIndex = 131
        Me.lblPLoc6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc6, "Porcentaje del total de la venta")
        '
        'lblPLoc5
        '
        Me.lblPLoc5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc5.Location = New System.Drawing.Point(104, 80)
        Me.lblPLoc5.Name = "lblPLoc5"
        Me.lblPLoc5.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc5.TabIndex = 130
        Me.lblPLoc5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc5, "Porcentaje del total de la venta")
        '
        'lblPLoc4
        '
        Me.lblPLoc4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc4.Location = New System.Drawing.Point(104, 64)
        Me.lblPLoc4.Name = "lblPLoc4"
        Me.lblPLoc4.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc4.TabIndex = 129
        Me.lblPLoc4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc4, "Porcentaje del total de la venta")
        '
        'lblPLoc3
        '
        Me.lblPLoc3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc3.Location = New System.Drawing.Point(104, 48)
        Me.lblPLoc3.Name = "lblPLoc3"
        Me.lblPLoc3.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc3.TabIndex = 128
        Me.lblPLoc3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc3, "Porcentaje del total de la venta")
        '
        'lblPLoc2
        '
        Me.lblPLoc2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc2.Location = New System.Drawing.Point(104, 32)
        Me.lblPLoc2.Name = "lblPLoc2"
        Me.lblPLoc2.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc2.TabIndex = 127
        Me.lblPLoc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc2, "Porcentaje del total de la venta")
        '
        'lblPLoc1
        '
        Me.lblPLoc1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPLoc1.Location = New System.Drawing.Point(104, 16)
        Me.lblPLoc1.Name = "lblPLoc1"
        Me.lblPLoc1.Size = New System.Drawing.Size(48, 16)
        Me.lblPLoc1.TabIndex = 126
        Me.lblPLoc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPLoc1, "Porcentaje del total de la venta")
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(11, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "9"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(11, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 16)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "8"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(11, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 16)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "7"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(11, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 16)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "6"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(11, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 16)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "5"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(11, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 16)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "4"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(11, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 16)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "3"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLoc9
        '
        Me.lblLoc9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc9.Location = New System.Drawing.Point(24, 144)
        Me.lblLoc9.Name = "lblLoc9"
        Me.lblLoc9.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc9.TabIndex = 34
        Me.lblLoc9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc9, "Importe de la venta por localización")
        '
        'lblLoc8
        '
        Me.lblLoc8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc8.Location = New System.Drawing.Point(24, 128)
        Me.lblLoc8.Name = "lblLoc8"
        Me.lblLoc8.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc8.TabIndex = 33
        Me.lblLoc8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc8, "Importe de la venta por localización")
        '
        'lblLoc7
        '
        Me.lblLoc7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc7.Location = New System.Drawing.Point(24, 112)
        Me.lblLoc7.Name = "lblLoc7"
        Me.lblLoc7.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc7.TabIndex = 32
        Me.lblLoc7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc7, "Importe de la venta por localización")
        '
        'lblLoc6
        '
        Me.lblLoc6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc6.Location = New System.Drawing.Point(24, 96)
        Me.lblLoc6.Name = "lblLoc6"
        Me.lblLoc6.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc6.TabIndex = 31
        Me.lblLoc6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc6, "Importe de la venta por localización")
        '
        'lblLoc5
        '
        Me.lblLoc5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc5.Location = New System.Drawing.Point(24, 80)
        Me.lblLoc5.Name = "lblLoc5"
        Me.lblLoc5.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc5.TabIndex = 30
        Me.lblLoc5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc5, "Importe de la venta por localización")
        '
        'lblLoc4
        '
        Me.lblLoc4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc4.Location = New System.Drawing.Point(24, 64)
        Me.lblLoc4.Name = "lblLoc4"
        Me.lblLoc4.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc4.TabIndex = 29
        Me.lblLoc4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc4, "Importe de la venta por localización")
        '
        'lblLoc3
        '
        Me.lblLoc3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc3.Location = New System.Drawing.Point(24, 48)
        Me.lblLoc3.Name = "lblLoc3"
        Me.lblLoc3.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc3.TabIndex = 28
        Me.lblLoc3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc3, "Importe de la venta por localización")
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(11, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 16)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(11, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 16)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "1"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLoc2
        '
        Me.lblLoc2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc2.Location = New System.Drawing.Point(24, 32)
        Me.lblLoc2.Name = "lblLoc2"
        Me.lblLoc2.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc2.TabIndex = 22
        Me.lblLoc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc2, "Importe de la venta por localización")
        '
        'lblLoc1
        '
        Me.lblLoc1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc1.Location = New System.Drawing.Point(24, 16)
        Me.lblLoc1.Name = "lblLoc1"
        Me.lblLoc1.Size = New System.Drawing.Size(80, 16)
        Me.lblLoc1.TabIndex = 21
        Me.lblLoc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLoc1, "Importe de la venta por localización")
        '
        'lblFolioA
        '
        Me.lblFolioA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolioA.Location = New System.Drawing.Point(56, 24)
        Me.lblFolioA.Name = "lblFolioA"
        Me.lblFolioA.Size = New System.Drawing.Size(48, 16)
        Me.lblFolioA.TabIndex = 94
        Me.lblFolioA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFolioA, "Folio final de venta")
        '
        'lblFolioDe
        '
        Me.lblFolioDe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolioDe.Location = New System.Drawing.Point(56, 8)
        Me.lblFolioDe.Name = "lblFolioDe"
        Me.lblFolioDe.Size = New System.Drawing.Size(48, 16)
        Me.lblFolioDe.TabIndex = 92
        Me.lblFolioDe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFolioDe, "Folio inicial de venta")
        '
        'lblPrmPlu
        '
        Me.lblPrmPlu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrmPlu.Location = New System.Drawing.Point(112, 56)
        Me.lblPrmPlu.Name = "lblPrmPlu"
        Me.lblPrmPlu.Size = New System.Drawing.Size(56, 16)
        Me.lblPrmPlu.TabIndex = 93
        Me.lblPrmPlu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPrmPlu, "Promedio de venta por plu")
        '
        'lblPrmCli
        '
        Me.lblPrmCli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrmCli.Location = New System.Drawing.Point(112, 40)
        Me.lblPrmCli.Name = "lblPrmCli"
        Me.lblPrmCli.Size = New System.Drawing.Size(56, 16)
        Me.lblPrmCli.TabIndex = 92
        Me.lblPrmCli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPrmCli, "Promedio de venta por cliente")
        '
        'lblPrmCta
        '
        Me.lblPrmCta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrmCta.Location = New System.Drawing.Point(112, 24)
        Me.lblPrmCta.Name = "lblPrmCta"
        Me.lblPrmCta.Size = New System.Drawing.Size(56, 16)
        Me.lblPrmCta.TabIndex = 91
        Me.lblPrmCta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPrmCta, "Promedio de venta por cuenta")
        '
        'lblPlus
        '
        Me.lblPlus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlus.Location = New System.Drawing.Point(56, 56)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(48, 16)
        Me.lblPlus.TabIndex = 96
        Me.lblPlus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPlus, "Plus servidos")
        '
        'lblCuentas
        '
        Me.lblCuentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCuentas.Location = New System.Drawing.Point(56, 24)
        Me.lblCuentas.Name = "lblCuentas"
        Me.lblCuentas.Size = New System.Drawing.Size(48, 16)
        Me.lblCuentas.TabIndex = 90
        Me.lblCuentas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCuentas, "Cuentas atendidas")
        '
        'lblClientes
        '
        Me.lblClientes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientes.Location = New System.Drawing.Point(56, 40)
        Me.lblClientes.Name = "lblClientes"
        Me.lblClientes.Size = New System.Drawing.Size(48, 16)
        Me.lblClientes.TabIndex = 88
        Me.lblClientes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblClientes, "Clientes atendidos")
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(882, 258)
        Me.dtpFecha.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(88, 20)
        Me.dtpFecha.TabIndex = 120
        Me.ToolTip1.SetToolTip(Me.dtpFecha, "Fecha de venta a consultar ")
        Me.dtpFecha.Value = New Date(2006, 7, 7, 0, 0, 0, 0)
        '
        'lblFecha
        '
        Me.lblFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFecha.ForeColor = System.Drawing.Color.Red
        Me.lblFecha.Location = New System.Drawing.Point(160, 258)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(64, 16)
        Me.lblFecha.TabIndex = 121
        Me.lblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFecha, "Fecha de venta instalada")
        '
        'lblLoc
        '
        Me.lblLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoc.ForeColor = System.Drawing.Color.Red
        Me.lblLoc.Location = New System.Drawing.Point(120, 258)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(32, 16)
        Me.lblLoc.TabIndex = 122
        Me.lblLoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblLoc, "Sucursal instalada")
        '
        'dtpFechaMin
        '
        Me.dtpFechaMin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaMin.Location = New System.Drawing.Point(685, 260)
        Me.dtpFechaMin.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpFechaMin.Name = "dtpFechaMin"
        Me.dtpFechaMin.Size = New System.Drawing.Size(88, 20)
        Me.dtpFechaMin.TabIndex = 133
        Me.ToolTip1.SetToolTip(Me.dtpFechaMin, "Fecha mínima")
        Me.dtpFechaMin.Value = New Date(2006, 7, 7, 0, 0, 0, 0)
        '
        'btnGrabarFecMin
        '
        Me.btnGrabarFecMin.Image = CType(resources.GetObject("btnGrabarFecMin.Image"), System.Drawing.Image)
        Me.btnGrabarFecMin.Location = New System.Drawing.Point(781, 260)
        Me.btnGrabarFecMin.Name = "btnGrabarFecMin"
        Me.btnGrabarFecMin.Size = New System.Drawing.Size(24, 20)
        Me.btnGrabarFecMin.TabIndex = 134
        Me.ToolTip1.SetToolTip(Me.btnGrabarFecMin, "Grabar fecha mínima")
        '
        'chkTrf
        '
        Me.chkTrf.Location = New System.Drawing.Point(858, 262)
        Me.chkTrf.Name = "chkTrf"
        Me.chkTrf.Size = New System.Drawing.Size(16, 16)
        Me.chkTrf.TabIndex = 135
        Me.ToolTip1.SetToolTip(Me.chkTrf, "Volver a traer la venta del servidor")
        '
        'lblVer
        '
        Me.lblVer.AutoSize = True
        Me.lblVer.ForeColor = System.Drawing.Color.Blue
        Me.lblVer.Location = New System.Drawing.Point(27, 560)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(64, 13)
        Me.lblVer.TabIndex = 137
        Me.lblVer.Text = "1.1.1.10501"
        Me.ToolTip1.SetToolTip(Me.lblVer, "Versión")
        '
        'lblSuc
        '
        Me.lblSuc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSuc.ForeColor = System.Drawing.Color.Red
        Me.lblSuc.Location = New System.Drawing.Point(8, 258)
        Me.lblSuc.Name = "lblSuc"
        Me.lblSuc.Size = New System.Drawing.Size(32, 16)
        Me.lblSuc.TabIndex = 138
        Me.lblSuc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSuc, "Sucursales")
        '
        'lblFolios
        '
        Me.lblFolios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolios.Location = New System.Drawing.Point(104, 24)
        Me.lblFolios.Name = "lblFolios"
        Me.lblFolios.Size = New System.Drawing.Size(48, 16)
        Me.lblFolios.TabIndex = 139
        Me.lblFolios.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFolios, "total folios")
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem7, Me.mnuImpResVta, Me.MenuItem5, Me.mnuAltaLoc, Me.mnuRepLoc, Me.MenuItem13, Me.mnuCatPlus, Me.mnuPsw, Me.MenuItem3, Me.mnuManual, Me.mnuInfo, Me.MenuItem10, Me.mnuSalir})
        Me.MenuItem1.Text = "&Menú"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTraerArch, Me.mnuCalcAna, Me.mnuImpAnaVta, Me.mnuVtaDia, Me.mnuVtasPlu, Me.mnuHistVtas, Me.MenuItem6, Me.mnuTraerTodas, Me.MenuItem4, Me.mnuModFecMin, Me.mnuLimpiar})
        Me.MenuItem2.Text = "&Ventas "
        '
        'mnuTraerArch
        '
        Me.mnuTraerArch.Index = 0
        Me.mnuTraerArch.Text = "&Traer archivos"
        '
        'mnuCalcAna
        '
        Me.mnuCalcAna.Index = 1
        Me.mnuCalcAna.Text = "&Calcular análisis de la venta"
        '
        'mnuImpAnaVta
        '
        Me.mnuImpAnaVta.Index = 2
        Me.mnuImpAnaVta.Text = "&Imprimir análisis de la venta"
        '
        'mnuVtaDia
        '
        Me.mnuVtaDia.Index = 3
        Me.mnuVtaDia.Text = "&Venta del dia"
        '
        'mnuVtasPlu
        '
        Me.mnuVtasPlu.Index = 4
        Me.mnuVtasPlu.Text = "Ventas por &plu"
        '
        'mnuHistVtas
        '
        Me.mnuHistVtas.Index = 5
        Me.mnuHistVtas.Text = "&Historial de ventas"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "-"
        '
        'mnuTraerTodas
        '
        Me.mnuTraerTodas.Index = 7
        Me.mnuTraerTodas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTraerTodasLoc, Me.mnuTraeVtaFec})
        Me.mnuTraerTodas.Text = "T&raer ventas"
        '
        'mnuTraerTodasLoc
        '
        Me.mnuTraerTodasLoc.Index = 0
        Me.mnuTraerTodasLoc.Text = "Todas las &sucursales"
        '
        'mnuTraeVtaFec
        '
        Me.mnuTraeVtaFec.Index = 1
        Me.mnuTraeVtaFec.Text = "Por rango de &fechas"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 8
        Me.MenuItem4.Text = "-"
        '
        'mnuModFecMin
        '
        Me.mnuModFecMin.Index = 9
        Me.mnuModFecMin.Text = "&Definir fecha mínima"
        '
        'mnuLimpiar
        '
        Me.mnuLimpiar.Index = 10
        Me.mnuLimpiar.Text = "&Limpiar análisis de ventas"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mnuImpResVta
        '
        Me.mnuImpResVta.Index = 2
        Me.mnuImpResVta.Text = "&Imprimir resumen de ventas"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuAltaLoc
        '
        Me.mnuAltaLoc.Index = 4
        Me.mnuAltaLoc.Text = "&Alta de sucursales URL"
        '
        'mnuRepLoc
        '
        Me.mnuRepLoc.Index = 5
        Me.mnuRepLoc.Text = "&Reporte de sucursales URL"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "-"
        '
        'mnuCatPlus
        '
        Me.mnuCatPlus.Index = 7
        Me.mnuCatPlus.Text = "&Catálogo de plus"
        '
        'mnuPsw
        '
        Me.mnuPsw.Index = 8
        Me.mnuPsw.Text = "&Modificar clave de acceso"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 9
        Me.MenuItem3.Text = "-"
        '
        'mnuManual
        '
        Me.mnuManual.Index = 10
        Me.mnuManual.Text = "Manual del &usuario"
        '
        'mnuInfo
        '
        Me.mnuInfo.Index = 11
        Me.mnuInfo.Text = "&Información del sistema"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 12
        Me.MenuItem10.Text = "-"
        '
        'mnuSalir
        '
        Me.mnuSalir.Index = 13
        Me.mnuSalir.Text = "&Salir"
        '
        'tlbPrincipal
        '
        Me.tlbPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.Transferencia, Me.ToolBarButton5, Me.Calcular, Me.ToolBarButton7, Me.Imprimir, Me.ToolBarButton3, Me.Reporte, Me.ToolBarButton2, Me.Limpiar, Me.ToolBarButton4, Me.Alta, Me.ToolBarButton6, Me.Historial, Me.ToolBarButton10, Me.Plus, Me.ToolBarButton11, Me.Catalogo, Me.ToolBarButton12, Me.Password, Me.ToolBarButton8, Me.Ayuda, Me.ToolBarButton9, Me.Informacion, Me.ToolBarButton13, Me.VideoCámara})
        Me.tlbPrincipal.DropDownArrows = True
        Me.tlbPrincipal.ImageList = Me.imlToolBar
        Me.tlbPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlbPrincipal.Name = "tlbPrincipal"
        Me.tlbPrincipal.ShowToolTips = True
        Me.tlbPrincipal.Size = New System.Drawing.Size(1000, 28)
        Me.tlbPrincipal.TabIndex = 88
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Transferencia
        '
        Me.Transferencia.ImageIndex = 0
        Me.Transferencia.Name = "Transferencia"
        Me.Transferencia.ToolTipText = "Traer archivos"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Calcular
        '
        Me.Calcular.ImageIndex = 17
        Me.Calcular.Name = "Calcular"
        Me.Calcular.ToolTipText = "Calcular análisis de la venta"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 7
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir análisis de la venta"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Reporte
        '
        Me.Reporte.ImageIndex = 2
        Me.Reporte.Name = "Reporte"
        Me.Reporte.ToolTipText = "Ventas del dia"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Limpiar
        '
        Me.Limpiar.ImageIndex = 9
        Me.Limpiar.Name = "Limpiar"
        Me.Limpiar.ToolTipText = "Limpiar análisis de la venta"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Alta
        '
        Me.Alta.ImageIndex = 5
        Me.Alta.Name = "Alta"
        Me.Alta.ToolTipText = "Alta de sucursales"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Historial
        '
        Me.Historial.ImageIndex = 1
        Me.Historial.Name = "Historial"
        Me.Historial.ToolTipText = "Consultar historial de ventas"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Plus
        '
        Me.Plus.ImageIndex = 15
        Me.Plus.Name = "Plus"
        Me.Plus.ToolTipText = "Ventas por plu"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Catalogo
        '
        Me.Catalogo.ImageIndex = 16
        Me.Catalogo.Name = "Catalogo"
        Me.Catalogo.ToolTipText = "Catálogo de plus"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.Name = "ToolBarButton12"
        Me.ToolBarButton12.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Password
        '
        Me.Password.ImageIndex = 19
        Me.Password.Name = "Password"
        Me.Password.ToolTipText = "Modificar clave de acceso"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Ayuda
        '
        Me.Ayuda.ImageIndex = 11
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.ToolTipText = "Manual del usuario"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Informacion
        '
        Me.Informacion.ImageIndex = 13
        Me.Informacion.Name = "Informacion"
        Me.Informacion.ToolTipText = "Información del sistema"
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.Name = "ToolBarButton13"
        Me.ToolBarButton13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'VideoCámara
        '
        Me.VideoCámara.ImageIndex = 23
        Me.VideoCámara.Name = "VideoCámara"
        Me.VideoCámara.ToolTipText = "Video Cámara"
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
        Me.imlToolBar.Images.SetKeyName(8, "")
        Me.imlToolBar.Images.SetKeyName(9, "")
        Me.imlToolBar.Images.SetKeyName(10, "")
        Me.imlToolBar.Images.SetKeyName(11, "")
        Me.imlToolBar.Images.SetKeyName(12, "")
        Me.imlToolBar.Images.SetKeyName(13, "")
        Me.imlToolBar.Images.SetKeyName(14, "")
        Me.imlToolBar.Images.SetKeyName(15, "")
        Me.imlToolBar.Images.SetKeyName(16, "")
        Me.imlToolBar.Images.SetKeyName(17, "")
        Me.imlToolBar.Images.SetKeyName(18, "")
        Me.imlToolBar.Images.SetKeyName(19, "")
        Me.imlToolBar.Images.SetKeyName(20, "")
        Me.imlToolBar.Images.SetKeyName(21, "")
        Me.imlToolBar.Images.SetKeyName(22, "")
        Me.imlToolBar.Images.SetKeyName(23, "")
        Me.imlToolBar.Images.SetKeyName(24, "diskette.gif")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(954, 551)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox2.TabIndex = 89
        Me.PictureBox2.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblFolios)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.lblFolioA)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.lblFolioDe)
        Me.GroupBox5.Location = New System.Drawing.Point(604, 463)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 46)
        Me.GroupBox5.TabIndex = 107
        Me.GroupBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Folio a"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "Folio de"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "Plus"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Cuentas"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(8, 40)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 16)
        Me.Label77.TabIndex = 89
        Me.Label77.Text = "Clientes"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lblCuentas)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.lblPlus)
        Me.GroupBox3.Controls.Add(Me.lblClientes)
        Me.GroupBox3.Controls.Add(Me.lblPrmPlu)
        Me.GroupBox3.Controls.Add(Me.lblPrmCli)
        Me.GroupBox3.Controls.Add(Me.lblPrmCta)
        Me.GroupBox3.Location = New System.Drawing.Point(770, 509)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(176, 80)
        Me.GroupBox3.TabIndex = 110
        Me.GroupBox3.TabStop = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(48, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 16)
        Me.Label33.TabIndex = 121
        Me.Label33.Text = "Número"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(112, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 16)
        Me.Label41.TabIndex = 120
        Me.Label41.Text = "Promedio"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'sbaPrincipal
        '
        Me.sbaPrincipal.Location = New System.Drawing.Point(0, 624)
        Me.sbaPrincipal.Name = "sbaPrincipal"
        Me.sbaPrincipal.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpLicencia, Me.sbpEmpresa, Me.Conexion, Me.Servidor, Me.sbpLoc, Me.sbpLicPc})
        Me.sbaPrincipal.ShowPanels = True
        Me.sbaPrincipal.Size = New System.Drawing.Size(1000, 22)
        Me.sbaPrincipal.SizingGrip = False
        Me.sbaPrincipal.TabIndex = 123
        '
        'sbpLicencia
        '
        Me.sbpLicencia.Icon = CType(resources.GetObject("sbpLicencia.Icon"), System.Drawing.Icon)
        Me.sbpLicencia.Name = "sbpLicencia"
        Me.sbpLicencia.ToolTipText = "Licencia "
        Me.sbpLicencia.Width = 65
        '
        'sbpEmpresa
        '
        Me.sbpEmpresa.Name = "sbpEmpresa"
        Me.sbpEmpresa.ToolTipText = "Empresa Autorizada"
        Me.sbpEmpresa.Width = 450
        '
        'Conexion
        '
        Me.Conexion.Icon = CType(resources.GetObject("Conexion.Icon"), System.Drawing.Icon)
        Me.Conexion.Name = "Conexion"
        Me.Conexion.ToolTipText = "Conexión"
        Me.Conexion.Width = 70
        '
        'Servidor
        '
        Me.Servidor.Icon = CType(resources.GetObject("Servidor.Icon"), System.Drawing.Icon)
        Me.Servidor.Name = "Servidor"
        Me.Servidor.ToolTipText = "Servidor Autorizado"
        Me.Servidor.Width = 330
        '
        'sbpLoc
        '
        Me.sbpLoc.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbpLoc.Name = "sbpLoc"
        Me.sbpLoc.ToolTipText = "Sucursales autorizadas"
        Me.sbpLoc.Width = 30
        '
        'sbpLicPc
        '
        Me.sbpLicPc.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbpLicPc.Name = "sbpLicPc"
        Me.sbpLicPc.ToolTipText = "Licencia Pc autorizada"
        Me.sbpLicPc.Width = 50
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(8, 551)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(98, 80)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 124
        Me.PicLogo.TabStop = False
        '
        'PicLogoF
        '
        Me.PicLogoF.Image = CType(resources.GetObject("PicLogoF.Image"), System.Drawing.Image)
        Me.PicLogoF.Location = New System.Drawing.Point(123, 567)
        Me.PicLogoF.Name = "PicLogoF"
        Me.PicLogoF.Size = New System.Drawing.Size(80, 24)
        Me.PicLogoF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogoF.TabIndex = 125
        Me.PicLogoF.TabStop = False
        Me.PicLogoF.Visible = False
        '
        'lblAvance
        '
        Me.lblAvance.Location = New System.Drawing.Point(120, 523)
        Me.lblAvance.Name = "lblAvance"
        Me.lblAvance.Size = New System.Drawing.Size(40, 16)
        Me.lblAvance.TabIndex = 126
        Me.lblAvance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMsgLoc
        '
        Me.lblMsgLoc.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgLoc.Location = New System.Drawing.Point(264, 539)
        Me.lblMsgLoc.Name = "lblMsgLoc"
        Me.lblMsgLoc.Size = New System.Drawing.Size(216, 16)
        Me.lblMsgLoc.TabIndex = 131
        Me.lblMsgLoc.Visible = False
        '
        'lblMsgTraer
        '
        Me.lblMsgTraer.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgTraer.Location = New System.Drawing.Point(120, 591)
        Me.lblMsgTraer.Name = "lblMsgTraer"
        Me.lblMsgTraer.Size = New System.Drawing.Size(175, 16)
        Me.lblMsgTraer.TabIndex = 130
        Me.lblMsgTraer.Text = "Transfiriendo ventas de Sucursal"
        Me.lblMsgTraer.Visible = False
        '
        'lblMsgAva
        '
        Me.lblMsgAva.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgAva.Location = New System.Drawing.Point(488, 539)
        Me.lblMsgAva.Name = "lblMsgAva"
        Me.lblMsgAva.Size = New System.Drawing.Size(48, 16)
        Me.lblMsgAva.TabIndex = 132
        Me.lblMsgAva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMsgAva.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(312, 563)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(360, 40)
        Me.PictureBox1.TabIndex = 136
        Me.PictureBox1.TabStop = False
        '
        'chkPdv
        '
        Me.chkPdv.AutoSize = True
        Me.chkPdv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPdv.ForeColor = System.Drawing.Color.Black
        Me.chkPdv.Location = New System.Drawing.Point(770, 588)
        Me.chkPdv.Name = "chkPdv"
        Me.chkPdv.Size = New System.Drawing.Size(167, 17)
        Me.chkPdv.TabIndex = 141
        Me.chkPdv.Text = "Punto de Venta Sierra ZalvirioPdv"
        Me.chkPdv.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1000, 646)
        Me.Controls.Add(Me.chkPdv)
        Me.Controls.Add(Me.lblSuc)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.chkTrf)
        Me.Controls.Add(Me.btnGrabarFecMin)
        Me.Controls.Add(Me.dtpFechaMin)
        Me.Controls.Add(Me.lblMsgAva)
        Me.Controls.Add(Me.lblMsgLoc)
        Me.Controls.Add(Me.lblMsgTraer)
        Me.Controls.Add(Me.lblAvance)
        Me.Controls.Add(Me.PicLogoF)
        Me.Controls.Add(Me.sbaPrincipal)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.tlbPrincipal)
        Me.Controls.Add(Me.grdLoc)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblLoc)
        Me.Controls.Add(Me.PicLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema de comunicación remota - Menú principal"
        CType(Me.grdLoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.sbpLicencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Conexion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Servidor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpLoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpLicPc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogoF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
