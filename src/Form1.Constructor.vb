Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports dllActualizaSsKey
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Componentes"

    ''' <summary>
    ''' Runs InitializeComponent first so that the designer controls exist, then creates the
    ''' dialogs, helpers, library objects, connections and adapters that the form's other methods
    ''' reuse, and finally sizes the analysis arrays and sets the folder and file names.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Diálogos
        frmTraerVtas = New frmCnr_TraerVtaPorFecha
        ' Crear_sumpos assigns a new frmCnr_Transf to frmTraerArchivos each time it runs, so this
        ' instance only matters until then.
        frmSplash = New frmCnr_Splash
        frmImp = New frmCnr_ImpReportes
        frmTraerArchivos = New frmCnr_Transf
        frmHisVta = New frmCnr_HistVtas
        frmAltaLoc = New frmCnr_AltaLoc
        frmAcercaDe = New frmCnr_AcercaDe
        frmPlus = New frmCnr_Plus
        frmCatPlus = New frmCnr_CatPlus
        frmAcceso = New frmCnr_Acceso
        frmFin = New frmCnr_Fin
        frmModPsw = New frmCnr_ModPsw
        frmMsgConecSql = New frmCnr_MsgConecSql

        ' Clases auxiliares
        claLicMacAdr = New claseMacAdr
        claLicMacAdrVista = New claseMacAdrVista
        claLeerSSkey = New claseLeerSSkey
        claLeerLicPc = New claseAccesaLicPc
        claValFormatoFecha = New claseValidarFormatoFecha
        claVersionAut = New claseVersionAutorizada
        InstalaLicencia = New claseInstalaLicencia
        claValUtiKeyDoc = New claseValidaUtiKeyDoc
        FuncCls = New EncDecMD5
        claLic = New claseLicenciamiento
        claManUsu = New claseManualUsuario
        claLeerLicmacAdr = New claseLeerLicMacAdr

        ' Librerías
        ActualizaSsDat = New dllActualizaSsDat.claActSsDat
        ActualizaSskey = New dllActualizaSsKey.claActSsKey
        InstServSierra = New dllInstServSierra.claInstServSierra
        ZipForge1 = New ComponentAce.Compression.ZipForge.ZipForge

        ' Conexiones y adaptadores
        cnnBDCnr = New SqlClient.SqlConnection
        ' Actualiza_datosPdv opens this separate connection object with the same connection string
        ' as cnnBDCnr.
        cnnBDCnr2 = New SqlClient.SqlConnection
        cnnBDPdv = New SqlClient.SqlConnection
        cnnBDSum = New SqlClient.SqlConnection
        cnnBD = New SqlClient.SqlConnection
        cnnBDAut = New SqlClient.SqlConnection
        dapLoc = New SqlClient.SqlDataAdapter
        dapTem = New SqlClient.SqlDataAdapter
        dapCdx = New SqlClient.SqlDataAdapter
        dapPlu = New SqlClient.SqlDataAdapter
        dapCnr = New SqlClient.SqlDataAdapter
        dapVersion = New SqlClient.SqlDataAdapter
        dapLic = New SqlClient.SqlDataAdapter
        cmdDatos = New SqlClient.SqlCommand

        ' Arreglos del análisis: localidades 1-9, horas 0-24, pagos 1-9, supercategorías 0-8
        ReDim ctrlVtaLoc(9), ctrlPloc(9), ctrlVtaHora(24), ctrlPHora(24), ctrlPago(9), ctrlPPago(9), ctrlVtaSup(8), ctrlSupT(8), ctrlPSup(8)
        ' VB ReDim takes the upper bound, so ReDim x(9) gives indexes 0 to 9 and ReDim x(24) gives
        ' 0 to 24. Actualiza_cdx stores dblTotalPago(4) in CnrCdx.
        ReDim dblTotalLoc(9), dblTotalHor(24), dblTotalPago(9), dblTotalSup(8), dblSupP(8), strSupT(8)

        ' Carpetas
        strPathDocs = Mid(CurDir(), 1, 2) & "\SierraDocs"
        strDirUti = "\Utilerias Sierra\"
        strDirZalvirio = "\Cumbre"
        strSis = "CNR"
        strCarpReport = strPathDocs & "\Cnr"
        intSegundos = 10

        ' Archivos de transferencia
        strOrder = "ORDER.QUE"
        ' These are bare names. The copy, delete and check routines resolve them against
        ' mstrPathTrf after ChDir, and backup copies add a "VA" prefix, e.g. POS-B becomes
        ' VAPOS-B.
        strOrder1 = "ORDER1.QUE"
        strPosb = "POS-B"
        strPosbxxx = "POS-B.XXX"
        strPposb = "PPOS-B"
        strPluToCsv = "PLUTOCSV.TXT"
        ' SUMPOS32 writes this file through its -P argument, and Exhibe_reporte opens it in
        ' Notepad.
        strRpt = "SUMPOS.RPT"
        strPathPos = "/Pos/"
        strPathBakPos = modPathBakPos
        ' Mid(CurDir(), 1, 2) keeps only the drive, e.g. a current directory of "D:\App\Bin" gives
        ' "D:\Pos". It reads the directory as it stands when the form is built.
        strPathPos2 = Mid(CurDir(), 1, 2) & "\Pos"
        strDestino = Mid(CurDir(), 1, 2) & "\Pos"

    End Sub

#End Region

End Class
