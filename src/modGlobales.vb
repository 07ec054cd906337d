''' <summary>
''' Variables compartidas entre Form1 y sus diálogos.
''' </summary>
Public Module modGlobales

    ' Conexión y bases de datos
    Public modSvrSql, modPswSql, modAccBd, modNomSvr, modNomSvrSql As String
    Public modstrBDCNR, modstrCnnBDCNR, modstrBDPdv, modstrcnnBDPdv2 As String
    Public modCnx As Integer

    ' Carpetas de transferencia: TrfCnr\Transf y TrfCnr\Baks
    Public mstrPathTrf As String = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf"
    Public mstrPathBak As String = Mid(CurDir(), 1, 2) & "\TrfCnr\Baks"
    Public modPathImag As String = Mid(CurDir(), 1, 2) & "\SierraDocs\Imagenes"
    Public modPathLics As String = Mid(CurDir(), 1, 2) & "\WinLic"

    ' Sucursal seleccionada
    Public modClave, modNombre, modUrl, modLoc, modFecha, modHora, modAno As String
    Public modClaveRpt, modNombreRpt, modPathUrl, modPathVenta2, modArchHtp As String
    ''' <summary>Carpeta de la sucursal con los BK de días anteriores (Form1.strPathBakPos).</summary>
    Public Const modPathBakPos As String = "/Pos/Baks/"
    Public mTip As String = "0"
    Public modFechaMin As Date = DateSerial(2000, 1, 1)

    ' Reportes
    Public modRep As Integer
    Public modGra, modStrSort, modStrFiltro, modstrPluIni, modstrPluFin As String
    Public modFechaIni, modFechaFin, modFec1, modFec2 As String
    Public modDataView As DataView
    Public modAnalisis As DataTable
    Public mSup, mCat, mSub, mPlu As Integer

    ' Licencia
    Public modSistema As String = "CNR"
    Public modClaveLicencia, modNombreEmpresa, modCodigo, modLicPc, mLicPc, mLicAutPc As String
    Public modAutorizaciones, modAutorizacionesDemo, modCnr, mCod, mCve, mSta As String
    Public modLicMacAdr(10) As String
    Public modRemAut As Integer
    Public mExisteLicSs, modAccesoAutorizado, mBolValUtiKeyDoc, bolPsw As Boolean

    ' ss.dat y servidor de documentación
    Public mSvr As String = Leer_Parametro("ServidorDoc")
    Public mPswUsr, mPswDoc, mPswSft, mPswUti, mPswSql, mPswBd, mPswSrv, mPswLic, mFecVal As String
    Public mstrUrl, mstrPathSvrSqlSft, mPathUrl, modManualSis, modPathMan As String

    ' Pantalla
    Public mResolucion As String
    Public mRes, mWidht, mHeight As Integer
    Public mGrd As DataGrid

    ''' <summary>
    ''' Valor de una línea "nombre=valor" del archivo SelviRo.cfg que está junto al programa;
    ''' "" cuando no existe.
    ''' </summary>
    Public Function Leer_Parametro(ByVal strNombre As String) As String
        Dim strArchivo As String = System.IO.Path.Combine(Application.StartupPath, "SelviRo.cfg")
        If System.IO.File.Exists(strArchivo) Then
            For Each strLinea As String In System.IO.File.ReadAllLines(strArchivo)
                If strLinea.StartsWith(strNombre & "=") Then Return Mid(strLinea, Len(strNombre) + 2).Trim()
            Next
        End If
        Return ""
    End Function

End Module
