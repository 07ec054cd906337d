#Region " Importaciones "
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports SelviRo.claseMacAdr
Imports SelviRo.claseMacAdrVista
Imports SelviRo.claseLicenciamiento
Imports SelviRo.claseManualUsuario
Imports SelviRo.claseLeerLicMacAdr

Imports dllActualizaSsDat.claActSsDat
Imports dllActualizaSsKey.claActSsKey
Imports dllInstServSierra.claInstServSierra

Imports Microsoft.Win32

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Diseñador de Windows Forms "

    'Declaraciones
    Private cnnBDCnr As SqlConnection
    ''' <summary>
    ''' A second connection of the same type lets one connection keep a SqlDataReader open while a
    ''' command runs on the other, because without multiple active result sets a SqlConnection
    ''' accepts no new command while one of its readers is still open.
    ''' </summary>
    Private cnnBDCnr2 As SqlConnection
    Private cnnBDPdv As SqlConnection
    Private cnnBDSum As SqlConnection

    ''' <summary>
    ''' Qualified as SqlClient.SqlConnection, yet it is the same type as the connections above,
    ''' since Imports System.Data brings the SqlClient namespace into reach by its short name.
    ''' </summary>
    Private cnnBD As SqlClient.SqlConnection
    'Arreglos
    'Plus

    Dim cmdPlu As SqlCommand

    ''' <summary>
    ''' A SqlDataReader is forward-only and keeps its connection busy until Close is called, so a
    ''' reader kept in a field must be closed before its connection runs another command.
    ''' </summary>
    Dim darPlu As SqlDataReader

    Dim dasPlu As DataSet

    ''' <summary>
    ''' A DataView sorts and filters the rows of a DataTable without copying them, so later changes
    ''' to the table show through the view.
    ''' </summary>
    Dim davPlu As DataView

    Dim datPlu As DataTable

    ' Cnr
    Dim cmdCnr As SqlCommand

    ''' <summary>
    ''' Like darPlu, this reader ties up its connection until it is closed.
    ''' </summary>
    Dim darCnr As SqlDataReader

    Dim dasCnr As DataSet

    Dim davCnr As DataView

    Dim datCnr As DataTable

    Private strCnr As String

    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection and closes it again afterwards, but leaves an
    ''' already open connection open, so the connection's state before Fill decides its state after.
    ''' </summary>
    Dim dapCnr As SqlDataAdapter

    Dim cmdSum As SqlCommand

    Private strSum As String

    Dim dasLoc As DataSet


#End Region

    ''' <summary>
    ''' Both license classes are also imported by class name at the top, which lets their Shared
    ''' members be called without qualification; this field only holds an instance.
    ''' </summary>
    Dim claLicMacAdr As claseMacAdr

    Dim claLicMacAdrVista As claseMacAdrVista

#Region " Componentes "


    ''' <summary>
    ''' None of these form fields is created here; each is Nothing until assigned with New, so using
    ''' a member before that throws NullReferenceException.
    ''' </summary>
    Dim frmTraerVtas As frmCnr_TraerVtaPorFecha

    Dim frmSplash As frmCnr_Splash

    Dim frmImp As frmCnr_ImpReportes

    Dim frmTraerArchivos As frmCnr_Transf

    Dim frmHisVta As frmCnr_HistVtas

    Dim frmAltaLoc As frmCnr_AltaLoc

    Dim frmAcercaDe As frmCnr_AcercaDe

    Dim frmPlus As frmCnr_Plus

    Dim frmCatPlus As frmCnr_CatPlus

    Dim frmAcceso As frmCnr_Acceso

    Dim frmFin As frmCnr_Fin

    Dim frmModPsw As frmCnr_ModPsw

    Dim frmMsgConecSql As frmCnr_MsgConecSql

    Dim claLeerSSkey As claseLeerSSkey

    Dim claLeerLicPc As claseAccesaLicPc

    Dim claValFormatoFecha As claseValidarFormatoFecha

    Dim claVersionAut As claseVersionAutorizada


    ' Librerías
    Dim ActualizaSsDat As dllActualizaSsDat.claActSsDat

    ''' <summary>
    ''' The three library classes are imported by class name at the top as well, so their Shared
    ''' members are reachable unqualified; these fields hold instances only.
    ''' </summary>
    Dim ActualizaSskey As dllActualizaSsKey.claActSsKey

    Dim InstServSierra As dllInstServSierra.claInstServSierra

#End Region

    ''' <summary>
    ''' Like dapCnr, this adapter opens and closes its connection around Fill only when the
    ''' connection starts out closed.
    ''' </summary>
    Dim dapLoc As SqlDataAdapter

    Dim cmdLoc As SqlCommand

#Region " Declaraciones "
    Private strNumLoc As String

    Dim dapCdx As SqlDataAdapter

    Dim dapPlu As SqlDataAdapter

    Dim dapCat As SqlDataAdapter

    Dim dapTem As SqlDataAdapter

    Dim darLeerTem As SqlDataReader

    Dim davLoc As DataView

    Dim dasCdx As DataSet

    Dim cmdDatos As SqlCommand

    Dim darDatos As SqlDataReader

    Dim strDatos As String

    Dim intTotReg As Integer

    Private strClaveTem As String

    ''' <summary>
    ''' Declared as Object, so it can take any value and member calls on it are resolved at run time
    ''' rather than checked at compile time.
    ''' </summary>
    Dim Respuesta As Object

    Dim dapVersion As SqlDataAdapter

    Private dasVersion As DataSet

    Dim cmdVersion As SqlCommand

    Dim darVersion As SqlDataReader

    Private strVersion As String

    Private strVector As String
    Private strVectorZero As String

    ''' <summary>
    ''' One As clause covers every name in the list, so intVer and intKont are both Integer and
    ''' start at 0.
    ''' </summary>
    Private intVer, intKont As Integer

    Private bolAutorizaLicencia As Boolean

    Private bolAutorizaFecha As Boolean

    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Private bolExisteRegistro, bolErrorLoc As Boolean


    ' Grid Locales
    Dim intRenglon, intCol, intColAnt, intI, intK As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as a zero-length string, so calling an instance member
    ''' such as Length on one before assignment throws NullReferenceException.
    ''' </summary>
    Private strSort, strColSort, strMensaje, strClave, strClaveFecha, strNombre, strUrl, strUrlVideo As String
    Private strLoc, strTem, strCdx, strPlu, strCat, strSistema As String

    ' Contabilidad
    Private intSel As Integer
    ''' <summary>
    ''' Each name declares a Control array with no size; every array is Nothing until ReDim or an
    ''' assignment gives it elements, and indexing it earlier throws NullReferenceException.
    ''' </summary>
    Dim ctrlVtaLoc(), ctrlVtaHora(), ctrlPago(), ctrlVtaSup(), ctrlSupT(), ctrlPloc(), ctrlPHora(), ctrlPPago(), ctrlPSup() As System.Windows.Forms.Control

    ' Plus
    Private strNumPlu, strNomPlu, strNcoPlu, strPluX As String
    ''' <summary>
    ''' Double is binary floating point, so sums of amounts such as 0.1 + 0.2 come out as
    ''' 0.30000000000000004 rather than exactly 0.3.
    ''' </summary>
    Private dblPr1Plu, dblPr2Plu, dblPr3Plu, dblCanPlu, dblImpPlu, dblCanPluA, dblImpPluA As Double
    Dim intJ As Integer
    Private strLinea, strClientes, strManual, strCuenta As String
    Private strFolio, strFolioDe, strFolioA, strFolioSt As String
    Private strIni, strFin As String
    Private intLinea, intReg As Integer

    ' Auxiliares
    Private dblSubtotal, dblTotal, dblIva, dblTotalIva, dblPagos As Double
    Private dblAbierto, dblSubtotalx, dblTotalx, dblCambio, dblPropina, dblCancela, dblProp As Double
    ''' <summary>
    ''' These Double arrays are unsized as well, and stay Nothing until allocated.
    ''' </summary>
    Dim dblTotalLoc(), dblTotalHor(), dblTotalPago(), dblTotalSup(), dblSupP() As Double
    ''' <summary>
    ''' An unsized String array; after ReDim its elements start as Nothing.
    ''' </summary>
    Dim strSupT() As String
    Private intLoc, intHor As Integer
    Private intTotClientes, intClientes, intTotCuentas, intTotPlus As Integer

    ' Errores
    Private bolErrTransf, bolExisteZip As Boolean

    ''' <summary>
    ''' These string fields start as Nothing until assigned.
    ''' </summary>
    Private strFechaBk, strFechaBk2, strFechaCdx, strFecha, strFechag, strHora As String

    Private strTemp, strTemp2, strPath1, strPath2, strPath3, strPathBakPos As String

    Private strOrder, strPosb, strPosbxxx, strPluToCsv, strOrder1 As String
    Private strBKmmddaaaa As String
    Private strBKmmddaa As String
    Private strPposb As String
    Private strRpt As String
    Private strCarpReport As String
    Private strNum As String

    ' Tiempo
    Private intMax As Integer

    ' Auditoria
    Private strAud As String

    ' Proceso
    Private proLoc As Process
    ''' <summary>
    ''' A Process object keeps an operating-system handle to the launched program until it is
    ''' disposed, and its HasExited and ExitCode are meaningful only for a process it started or
    ''' attached to.
    ''' </summary>
    Private proLinea As Process

    ' Graficas
    Private strB10, strB40 As String
    Private dblB10, dblP1, dblP2, dblP3, dblP4 As Double
    Private intIr, intJr As Integer
    Private intSegundos As Integer
    Private strRota As String

    ' Registro
    Private regLicencia As RegistroLicencia
    Private regLicenciaTemporal As LicenciaTemporal
    Private strLicencia As String
    Private strEmpresa As String
    Private windir As String
    Private bolError As Boolean
    ''' <summary>
    ''' Declared without WithEvents, so no method can handle this component's events with a Handles
    ''' clause; an AddHandler call is the only way to attach one.
    ''' </summary>
    Private ZipForge1 As ComponentAce.Compression.ZipForge.ZipForge
    Private strZip As String
    Private strUrlMan As String

    ' Fuente  
    Private strPathFs, strDirZalvirio, strPF, strPathWget, strArchOrigen, strArchDestino, strFuente, strDestino As String

    Private InstalaLicencia As claseInstalaLicencia
    Private bolErrLicPc, bolExisteLicPc As Boolean
    Private strPathPos2 As String
    Private strVsftSS As String
    Private strVsftPc As String
    Private strPrg As String
    ''' <summary>
    ''' FileVersionInfo is a read-only snapshot of a file's version resource, taken at the moment it
    ''' is read; it does not follow later changes to the file.
    ''' </summary>
    Private info As FileVersionInfo
    ''' <summary>
    ''' FileInfo caches a file's attributes when first read; Refresh must be called to see a later
    ''' change such as a new size or a deletion.
    ''' </summary>
    Private Arch As IO.FileInfo

    Private SvrSql As String
    Private strPathDocs As String

    Dim strVerSft As String

    Dim strSistemaAnt As String

    Private strArch As String
    Private strVsft As String
    Private intDias As Integer

    Private regTem As RegistroTem

    Private strVerSO As String

    Private strPathPos As String

    Private ExisteCarpeta As Boolean

    Private strDirUti As String

    Private claValUtiKeyDoc As claseValidaUtiKeyDoc

    Private FuncCls As EncDecMD5
    Private strNomSvr As String
    ' Directorios
    Private strPathSsDat As String
    ''' <summary>
    ''' A StreamReader holds its file open until Close or Dispose is called.
    ''' </summary>
    Private objStreamReader As System.IO.StreamReader
    ''' <summary>
    ''' Typed as Object, so whatever is stored here is accessed late-bound.
    ''' </summary>
    Private objDesencriptado As Object
    ''' <summary>
    ''' Text written through a StreamWriter is buffered and may not reach the file until Flush or
    ''' Close is called.
    ''' </summary>
    Private objStreamWriter As System.IO.StreamWriter
    Private objEncriptado As Object
    ''' <summary>
    ''' A separate connection with its own connection-string field, independent of the connections
    ''' declared above.
    ''' </summary>
    Private cnnBDAut As SqlConnection
    Private strCnnBDAut As String

    ' Manual
    Dim claLic As claseLicenciamiento

    Dim claManUsu As claseManualUsuario

    Dim claLeerLicmacAdr As claseLeerLicMacAdr

    Dim dapLic As SqlDataAdapter

    Dim cmdLic As SqlCommand

    ''' <summary>
    ''' Like the other readers, this one blocks further commands on its connection until closed.
    ''' </summary>
    Dim darLic As SqlDataReader

    Private strLic As String

    Private strAutSs As String
    Private strActSft As String
    Private strFue As String
    Private strDes As String
    Private strDoc As String
    Private strPath As String
    Private strSft As String
    Private strCnx As String
    Private strKey As String
    Private strSvrSqlCnx As String
    Private strBKaaaammdd As String
    Private strmsgLog As String
    Private intFolios As Integer
    Private strConecBd As String
    Private strDesconecBD As String
    Private strCnnBd As String
    Private strCnnBDm As String
    ' notas excepciones
    Private strEx As String
    Private strMod As String
    Private strDepto As String

    Private strPdv As String

    ''' <summary>
    ''' Decimal keeps base-10 values exactly, unlike the Double price fields declared earlier, so
    ''' 0.1 + 0.2 is exactly 0.3 here; mixing the two needs explicit conversion to avoid rounding
    ''' drift.
    ''' </summary>
    Dim decPr1Plu As Decimal
    Dim decPr2Plu As Decimal
    Dim decPr3Plu As Decimal
    Dim decTot As Decimal

    ' nuevo - uso

    Private strVacio As String
    Private strSis As String
    Private bolexisteUso As Boolean

#End Region

#Region " Forms generados por Windows Form Designer "

    ''' <summary>
    ''' The container the Windows Forms designer uses to hold components that need disposing along
    ''' with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods of this class handle the control's events through Handles
    ''' clauses, and lets other code in the same assembly reach the control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Declared with the DataGridVistaVacia type rather than the plain DataGrid, so only members of
    ''' that type are reachable through this field without a cast.
    ''' </summary>
    Friend WithEvents grdLoc As DataGridVistaVacia
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAltaLoc As System.Windows.Forms.MenuItem
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblVentaTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises a single ButtonClick event for all of its buttons; a handler tells them
    ''' apart through the Button property of the event arguments, not through separate events per
    ''' button.
    ''' </summary>
    Friend WithEvents tlbPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblLoc9 As System.Windows.Forms.Label
    Friend WithEvents lblLoc8 As System.Windows.Forms.Label
    Friend WithEvents lblLoc7 As System.Windows.Forms.Label
    Friend WithEvents lblLoc6 As System.Windows.Forms.Label
    Friend WithEvents lblLoc5 As System.Windows.Forms.Label
    Friend WithEvents lblLoc4 As System.Windows.Forms.Label
    Friend WithEvents lblLoc3 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblLoc2 As System.Windows.Forms.Label
    Friend WithEvents lblLoc1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFolioA As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFolioDe As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCuentas As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    ''' <summary>
    ''' The hour labels run from lblHor1 to lblHor24, one field for each suffix from 1 to 24,
    ''' declared here in descending order apart from lblHor24.
    ''' </summary>
    Friend WithEvents lblHor23 As System.Windows.Forms.Label
    Friend WithEvents lblHor22 As System.Windows.Forms.Label
    Friend WithEvents lblHor21 As System.Windows.Forms.Label
    Friend WithEvents lblHor20 As System.Windows.Forms.Label
    Friend WithEvents lblHor19 As System.Windows.Forms.Label
    Friend WithEvents lblHor18 As System.Windows.Forms.Label
    Friend WithEvents lblHor17 As System.Windows.Forms.Label
    Friend WithEvents lblHor16 As System.Windows.Forms.Label
    Friend WithEvents lblHor15 As System.Windows.Forms.Label
    Friend WithEvents lblHor14 As System.Windows.Forms.Label
    Friend WithEvents lblHor13 As System.Windows.Forms.Label
    Friend WithEvents lblHor12 As System.Windows.Forms.Label
    Friend WithEvents lblHor11 As System.Windows.Forms.Label
    Friend WithEvents lblHor10 As System.Windows.Forms.Label
    Friend WithEvents lblHor9 As System.Windows.Forms.Label
    Friend WithEvents lblHor8 As System.Windows.Forms.Label
    Friend WithEvents lblHor7 As System.Windows.Forms.Label
    Friend WithEvents lblHor6 As System.Windows.Forms.Label
    Friend WithEvents lblHor5 As System.Windows.Forms.Label
    Friend WithEvents lblHor4 As System.Windows.Forms.Label
    Friend WithEvents lblHor3 As System.Windows.Forms.Label
    Friend WithEvents lblHor2 As System.Windows.Forms.Label
    Friend WithEvents lblHor1 As System.Windows.Forms.Label
    Friend WithEvents lblHor24 As System.Windows.Forms.Label
    Friend WithEvents Transferencia As System.Windows.Forms.ToolBarButton
    Friend WithEvents Reporte As System.Windows.Forms.ToolBarButton
    Friend WithEvents Calcular As System.Windows.Forms.ToolBarButton
    Friend WithEvents Alta As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The lblPago fields carry the suffixes 91 to 94 here and 98 and 99 further down, six in all,
    ''' each with a matching lblPPago field.
    ''' </summary>
    Friend WithEvents lblPago94 As System.Windows.Forms.Label
    Friend WithEvents lblPago93 As System.Windows.Forms.Label
    Friend WithEvents lblPago92 As System.Windows.Forms.Label
    Friend WithEvents lblPago91 As System.Windows.Forms.Label
    Friend WithEvents lblPropina As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblSup, lblSupP and lblSupT each come as eight fields with suffixes 1 to 8.
    ''' </summary>
    Friend WithEvents lblSup8 As System.Windows.Forms.Label
    Friend WithEvents lblSup7 As System.Windows.Forms.Label
    Friend WithEvents lblSup6 As System.Windows.Forms.Label
    Friend WithEvents lblSup5 As System.Windows.Forms.Label
    Friend WithEvents lblSup4 As System.Windows.Forms.Label
    Friend WithEvents lblSup3 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblSup1 As System.Windows.Forms.Label
    Friend WithEvents lblSup2 As System.Windows.Forms.Label
    Friend WithEvents lblSupP1 As System.Windows.Forms.Label
    Friend WithEvents lblSupP2 As System.Windows.Forms.Label
    Friend WithEvents lblSupP3 As System.Windows.Forms.Label
    Friend WithEvents lblSupP4 As System.Windows.Forms.Label
    Friend WithEvents lblSupP5 As System.Windows.Forms.Label
    Friend WithEvents lblSupP6 As System.Windows.Forms.Label
    Friend WithEvents lblSupP7 As System.Windows.Forms.Label
    Friend WithEvents lblSupP8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSupT1 As System.Windows.Forms.Label
    Friend WithEvents lblSupT2 As System.Windows.Forms.Label
    Friend WithEvents lblSupT3 As System.Windows.Forms.Label
    Friend WithEvents lblSupT4 As System.Windows.Forms.Label
    Friend WithEvents lblSupT5 As System.Windows.Forms.Label
    Friend WithEvents lblSupT6 As System.Windows.Forms.Label
    Friend WithEvents lblSupT7 As System.Windows.Forms.Label
    Friend WithEvents lblSupT8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPlus As System.Windows.Forms.Label
    Friend WithEvents lblClientes As System.Windows.Forms.Label
    Friend WithEvents lblPrmCta As System.Windows.Forms.Label
    Friend WithEvents lblPrmCli As System.Windows.Forms.Label
    Friend WithEvents lblPrmPlu As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Limpiar As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly, but while the handler runs the form does not repaint or respond to input.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Like Timer1, this timer runs its Tick handler on the UI thread and only while its Enabled
    ''' property is True.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalir As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRepLoc As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImpAnaVta As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImpResVta As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblCancela As System.Windows.Forms.Label
    Friend WithEvents lblPcancela As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lblPago99 As System.Windows.Forms.Label
    Friend WithEvents lblPago98 As System.Windows.Forms.Label
    Friend WithEvents lblPPropina As System.Windows.Forms.Label
    Friend WithEvents lblPPago94 As System.Windows.Forms.Label
    Friend WithEvents lblPPago91 As System.Windows.Forms.Label
    Friend WithEvents lblPPago92 As System.Windows.Forms.Label
    Friend WithEvents lblPPago93 As System.Windows.Forms.Label
    Friend WithEvents lblPPago98 As System.Windows.Forms.Label
    Friend WithEvents lblPPago99 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblPAbierto As System.Windows.Forms.Label
    Friend WithEvents lblAbierto As System.Windows.Forms.Label
    ''' <summary>
    ''' VideoCamara and VideoCámara, declared further down, are two separate identifiers because the
    ''' accented letter makes the names differ, so each refers to a different toolbar button.
    ''' </summary>
    Friend WithEvents VideoCamara As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblMsgLoc As System.Windows.Forms.Label
    Friend WithEvents lblMsgTraer As System.Windows.Forms.Label
    Friend WithEvents lblMsgAva As System.Windows.Forms.Label
    Friend WithEvents mnuTraerTodas As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTraerTodasLoc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTraeVtaFec As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A DateTimePicker's Value always holds a date and a time, even when the control shows only
    ''' the date.
    ''' </summary>
    Friend WithEvents dtpFechaMin As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnGrabarFecMin As System.Windows.Forms.Button
    Friend WithEvents mnuModFecMin As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A StatusBarPanel shows its text only when the StatusBar that owns it has ShowPanels set to
    ''' True.
    ''' </summary>
    Friend WithEvents Conexion As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Servidor As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A CheckBox's Checked property starts as False unless the designer sets it.
    ''' </summary>
    Friend WithEvents chkTrf As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Spelled with an accented letter, so it is a distinct field from VideoCamara declared above.
    ''' </summary>
    Friend WithEvents VideoCámara As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents lblSuc As System.Windows.Forms.Label
    Friend WithEvents lblFolios As System.Windows.Forms.Label
    ''' <summary>
    ''' Like chkTrf, its Checked state starts as False unless the designer sets it.
    ''' </summary>
    Friend WithEvents chkPdv As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox


#End Region


End Class
