Imports System.IO
Imports System.Threading
Imports System.Data.SqlClient
Imports Crystaldecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Startup runs as a chain of gates, and each failing gate closes the form and leaves with Exit
    ''' Sub, so the grid, login and UI setup at the end run only when every earlier check passed.
    ''' The order matters: install and read ss.dat, check the clock, check for a local connection,
    ''' test SQL, read and authorize the licenses, then show the splash and login dialogs.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clLeerResolucion As New claseLeerResolucion
        clLeerResolucion.Leer_Resolucion()
        Dim Fecha As Date
        Try
            ' The second character of mResolucion picks the resize branch at the end of this
            ' method (mRes = 1), and any exception leaves it at 0.
            mRes = Mid(mResolucion, 2, 1)
        Catch ex As Exception
            mRes = 0
        End Try
        Dim varPath As String = strPathDocs & "\cumbre.txt"
        ' The single-instance check is skipped when cumbre.txt exists in strPathDocs, so that file
        ' lets several copies run at once.
        If File.Exists(varPath) = True Then
        Else
            ' The count includes this process, so a value above 1 means another copy with the same
            ' process name is already running.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                Beep()
                MessageBox.Show("Este sistema ya está en ejecución...", "Comunicación Remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
                Exit Sub
            End If
        End If
        ' On AMD64 the 32-bit Program Files folder is used. strPF later prefixes the ss.dat path
        ' and the executable whose version fills lblVer.
        strPF = System.Environment.GetEnvironmentVariable("processor_architecture")
        If strPF = "AMD64" Then
            strPF = System.Environment.GetEnvironmentVariable("programfiles(x86)")
        Else
            strPF = System.Environment.GetEnvironmentVariable("programfiles")
        End If
        claValUtiKeyDoc.ValidarUtiKeyDoc()
        ' ValidarUtiKeyDoc sets mBolValUtiKeyDoc to True when startup must stop, which is the
        ' reverse of the other flags checked below.
        If mBolValUtiKeyDoc = True Then
            Me.Close()
            Exit Sub
        End If
        InstServSierra.Instalar_ServicioSierra()
        mPathUrl = "http://" & mSvr
        ActualizaSsDat.Instalar_SsDat()
        Leer_SsDat()
        ' A missing ss.dat and an empty mPswUsr both give the same message and stop startup.
        strPathSsDat = strPF & strDirUti & "ss.dat"
        varPath = strPathSsDat
        If System.IO.File.Exists(varPath) = False Then
            Beep()
            MessageBox.Show("No localizó el archivo ss.dat" & Chr(13) & _
                                "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        If mPswUsr = "" Then
            Beep()
            MessageBox.Show("No localizó el archivo ss.dat" & Chr(13) & _
                                "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        Try
            ' An unreadable mFecVal falls back to today, which passes the check below. A stored
            ' date later than today means the machine clock is taken as wrong, while an equal date
            ' passes.
            Fecha = CDate(mFecVal)
        Catch ex As Exception
            Fecha = Today.Date
        End Try
        If CDate(Today.Date) < Fecha Then
            Beep()
            MessageBox.Show("La fecha de su computadora es incorrecta..." & Chr(13) & _
                                "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        windir = System.Environment.GetEnvironmentVariable("windir")
        strVerSO = CStr(Environment.OSVersion.Version.Major)
        Define_conexion()
        ' This string is built from SvrSql but is replaced inside the Try below before cnnBDAut is
        ' opened.
        strCnnBDAut = "Data Source=" & SvrSql & ";User ID=sa" & _
               ";Password=PASSWORD_AQUI" & _
               ";Initial Catalog=BDAut"
        ' modCnx must be 0 (local) here. It is saved in strCnx and restored after the license
        ' block, and then overwritten by the modAccBd mapping.
        If modCnx <> 0 Then
            MessageBox.Show("Este sistema funciona sólo con conexión Local", _
                            "No autorizado...", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        Verifica_Version()
        claValFormatoFecha.ValidaFormatoFecha()
        bolAutorizaFecha = claValFormatoFecha.bolAutorizaFecha
        If bolAutorizaFecha = False Then
            Me.Close()
            Exit Sub
        End If
        frmMsgConecSql.Show("Conectando a servidor SQL")
        ' PruebaConexion_BDcnr is treated as failing whenever it returns a non-empty string. The
        ' progress form is closed on both paths.
        If PruebaConexion_BDcnr("", "", "") <> "" Then
            frmMsgConecSql.Close()
            Me.Close()
            Exit Sub
        End If
        frmMsgConecSql.Close()
        Tool_tips()
        'Validar licencia
        Leer_LicenciaTemporal()
        Leer_Licencia_SSkey()
        If mExisteLicSs = False Then
            Me.Close()
            Exit Sub
        End If
        ' The key joins the license key and the PC license with an underscore, so "ABC" and "12"
        ' give "ABC_12".
        strKey = modClaveLicencia & "_" & modLicPc
        ActualizaSskey.AutSsKey(strKey, modAccBd, modClaveLicencia, modNomSvrSql)
        claLeerSSkey.LeerSSkey()
        InstalaLicencia.Instala_licencia()
        strCnx = modCnx
        ' mSta starts at "1", so the license counts as active unless Leer_StatusActivo sets it to
        ' "0".
        mSta = "1"
        ' Any exception while opening or reading is swallowed and startup continues. If the server
        ' cannot be reached, the status and usage checks are simply skipped.
        Try
            strCnnBDAut = "Data Source=srvlicencias.example,1433" & ";User ID=sa" & _
                    ";Password=" & modPswSql & _
                    ";Initial Catalog=BDAut"
            cnnBDAut.ConnectionString = strCnnBDAut
            cnnBDAut.Open()
            Leer_StatusActivo()
            If mSta = "0" Then
                MessageBox.Show("Su licencia no está activa." & Chr(13) & _
                                "Comuniquese a Cumbre...", _
                                "No autorizado...", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                cnnBDAut.Close()
                cnnBDAut.Dispose()
                Me.Close()
                Exit Sub
            Else
                Verificar_Uso()
            End If
            cnnBDAut.Close()
            cnnBDAut.Dispose()
        Catch ex As Exception
        End Try
        'fin de validar Licencia
        modCnx = strCnx
        modRemAut = modCnr
        ' modAccBd selects the connection mode: "010010" gives "0", "010110" gives "1", "011010"
        ' gives "2", and any other code falls back to "0".
        Select Case modAccBd
            Case "010010"
                modCnx = "0"
            Case "010110"
                modCnx = "1"
            Case "011010"
                modCnx = "2"
            Case Else
                modCnx = "0"
        End Select
        claLeerLicmacAdr.Leer_LicenciaMac()
        ' The PC license read from the machine must equal the authorized one. Otherwise the
        ' message shows the machine's value and startup stops.
        If mLicPc <> mLicAutPc Then
            MessageBox.Show("Este sistema no está autorizado" & Chr(13) & _
                      "para operar en esta pc." & Chr(13) & _
                      "La licencia de esta pc es " & mLicPc.ToString & "", "Sistema no autorizado ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        sbpLicPc.Text = mLicPc
        claLic.ClaveLicencia = modClaveLicencia
        claLic.NombreFiscal = modNombreEmpresa
        claLic.Codigo = modCodigo
        claLic.Sistema = modSistema
        claLic.Autoriza_Licencia()
        bolAutorizaLicencia = claLic.bolAutorizaLicencia
        If bolAutorizaLicencia = False Then
            Me.Close()
            Exit Sub
        End If
        ' The grid is loaded unsorted, and Asigna_campos then loads the current row's location
        ' fields (strClave, strNombre, strUrl) that the menu actions rely on.
        strSort = ""
        Exhibe_grid()
        Asigna_campos()
        Leer_parametrosTem()
        claVersionAut.Validar_VersionAut()
        If modAccesoAutorizado = False Then
            Me.Close()
            Exit Sub
        End If
        frmSplash.ShowDialog()
        ' bolPsw is reset so that it is True only when frmAcceso sets it after a successful login.
        ' Closing the dialog any other way closes cnnBDCnr and the form.
        bolPsw = False
        frmAcceso.ShowDialog()
        If bolPsw = False Then
            cnnBDCnr.Close()
            Me.Close()
            Exit Sub
        End If
        Crear_controles()
        Timer2.Enabled = True
        intSel = 0
        sbpLicencia.Text = modClaveLicencia
        sbpEmpresa.Text = modNombreEmpresa
        sbpLoc.Text = modRemAut
        ' The date range runs from modFechaMin to today, and the default is yesterday because
        ' Traer_Locs refuses today's date.
        dtpFecha.MinDate = modFechaMin.Date
        dtpFecha.MaxDate = Date.Today
        dtpFecha.Value = Today.Date.AddDays(-1)
        dtpFechaMin.Visible = False
        btnGrabarFecMin.Visible = False
        Validar_CarpetaTrf()
        Crear_carpeta()
        Calcular_localizaciones()
        ' When more locations are registered than modRemAut authorizes, the form is closed.
        If Val(strNumLoc) > modRemAut Then
            MessageBox.Show("Sólo tiene autorizadas " & modRemAut.ToString & " licencias " & Chr(13) & _
                     "Comuniquese a Cumbre...", "Alta no autorizada ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
        strPath = "\Cumbre\Comunicación Remota\"
        strSft = "SelviRo.Exe"
        ' lblVer shows the file version of the executable found under strPF plus strPath.
        strSft = strPF & strPath & strSft
        lblVer.Text = FileVersionInfo.GetVersionInfo(strSft).FileVersion
        CheckForIllegalCrossThreadCalls = False
        ' mGrd must be set to grdLoc before ResizeGrid, which resizes the grid after the form has
        ' been scaled to mWidht by mHeight.
        If mRes = 1 Then
            Dim clResize As New claseResizeForm
            clResize.ResizeForm(Me, mWidht, mHeight)
            mGrd = grdLoc
            clResize.ResizeGrid()
            Me.CenterToScreen()
        End If
    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Both timers are stopped before the hidden form shows frmFin modally, so they cannot fire
        ' during shutdown.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Visible = False
        frmFin.ShowDialog()
        Beep()
    End Sub

    Private Sub tlbPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbPrincipal.ButtonClick
        ' Only odd indexes from 1 to 25 do anything. Within the sales actions, mTip "0" picks the
        ' standard routine and "1" the Pdv one, and any other mTip does nothing.
        Select Case tlbPrincipal.Buttons.IndexOf(e.Button)
            Case 1 'Traer archivos
                ' Unlike the matching menu items, the toolbar clears the calculation fields first
                ' for indexes 1 to 9.
                Inicia_camposCalcular()
                Select Case mTip
                    Case "0"
                        Proc_traerArchivos()
                    Case "1"
                        Proc_traerArchivosPdv()
                End Select
            Case 3 'Calcular ventas dia
                Inicia_camposCalcular()
                Select Case mTip
                    Case "0"
                        Proc_calcularVenta()
                    Case "1"
                        Proc_calcularVentaPdv()
                End Select
            Case 5 'Imprimir análisis
                Inicia_camposCalcular()
                modRep = 1
                Select Case mTip
                    Case "0"
                        Proc_imprimirVenta()
                    Case "1"
                        Proc_imprimirVentaPdv()
                End Select
            Case 7 'Ventas del día
                Inicia_camposCalcular()
                Proc_exhibeReporte()
            Case 9
                Inicia_camposCalcular()
            Case 11 'Alta de locs
                frmAltaLoc.ShowDialog()
                ' The grid is reloaded after the dialog so that a newly added location shows up
                ' and intTotReg is current.
                Exhibe_grid()
            Case 13
                frmHisVta.ShowDialog()
            Case 15 'Ventas por plu
                ' Unlike mnuVtasPlu and mnuCatPlus, these two toolbar cases leave modRep at
                ' whatever value it already holds.
                Proc_ventasPorPlu()
            Case 17 'Catalogo de plus
                Proc_catalogoPlus()
            Case 19
                frmModPsw.ShowDialog()
            Case 21
                Cursor.Current = Cursors.WaitCursor
                modManualSis = "Man_ComunicacionRemota.pdf"
                modPathMan = "/CumbreDocumentacion/Cumbre/Manuales/Software/Ventas/"
                Try
                    ' Any failure while opening the manual is ignored, and the wait cursor is
                    ' still restored.
                    claManUsu.Proc_ManualUsuario()
                Catch ex As Exception

                End Try
                Cursor.Current = Cursors.Default
            Case 23
                frmAcercaDe.ShowDialog()
            Case 25
                ' Abrir explorador con dirección web
                If Len(strUrlVideo) <> 0 Then
                    System.Diagnostics.Process.Start(strUrlVideo)
                Else
                    MessageBox.Show("No tiene asignada dirección de Url para cámaras", "No es posible la conexión", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case Else
        End Select
    End Sub


    Private Sub mnuTraerArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraerArch.Click
        Select Case mTip
            Case "0"
                Proc_traerArchivos()
            Case "1"
                Proc_traerArchivosPdv()
        End Select
    End Sub

    Private Sub mnuCalcAna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcAna.Click
        Select Case mTip
            Case "0"
                Proc_calcularVenta()
            Case "1"
                Proc_calcularVentaPdv()
        End Select
    End Sub

    Private Sub mnuImpAnaVta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpAnaVta.Click
        modRep = 1
        Select Case mTip
            Case "0"
                Proc_imprimirVenta()
            Case "1"
                Proc_imprimirVentaPdv()
        End Select
    End Sub

    Private Sub mnuVtaDia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVtaDia.Click
        ' For mTip "1" this menu item does nothing.
        Select Case mTip
            Case "0"
                Proc_exhibeReporte()
            Case "1"

        End Select
    End Sub

    Private Sub mnuVtasPlu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVtasPlu.Click
        ' modRep tells the shared print and report forms which report to produce, as in the other
        ' menu handlers that set it before a dialog.
        modRep = 4
        Proc_ventasPorPlu()
    End Sub

    Private Sub mnuHistVtas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistVtas.Click
        modRep = 6
        frmHisVta.ShowDialog()
    End Sub

    Private Sub mnuTraerTodasLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraerTodasLoc.Click
        Dim ThreadTraerTodasLocs As System.Threading.Thread
        ' The form takes no input until Traer_Locs ends, so nothing else runs or starts it again
        ' meanwhile.
        Me.Enabled = False
        lblMsgTraer.Visible = True
        lblMsgLoc.Visible = True
        lblMsgAva.Visible = True
        ' intMax is the divisor for the percentage label and the "de" total in Traer_Locs' final
        ' message.
        intMax = intTotReg
        Parametros_ProgressBar()
        ThreadTraerTodasLocs = New System.Threading.Thread(AddressOf Traer_Locs)
        ThreadTraerTodasLocs.Start()
    End Sub

    Private Sub mnuTraeVtaFec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraeVtaFec.Click
        ' The selected row's key, name and URL are copied into the mod fields that frmTraerVtas
        ' reads. The dialog opens only when a grid row is selected.
        modLoc = strClave
        modNombre = strNombre
        modUrl = strUrl
        Inicia_camposCalcular()
        If grdLoc.CurrentRowIndex <> -1 Then
            frmTraerVtas.ShowDialog()
        Else
            MessageBox.Show("Debe seleccionar una sucursal", "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub mnuModFecMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuModFecMin.Click
        dtpFechaMin.Visible = True
        btnGrabarFecMin.Visible = True
        dtpFechaMin.Focus()
        ' The picker and save button stay visible until btnGrabarFecMin saves, which hides them
        ' again.
        dtpFechaMin.Text = modFechaMin.ToShortDateString
    End Sub


    Private Sub btnGrabarFecMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabarFecMin.Click
        ' modFechaMin keeps the short date, and strFechag holds the same day as an eight-digit
        ' year, month, day string for Actualiza_FecMin.
        modFechaMin = dtpFechaMin.Value.ToShortDateString
        strFechag = Format(dtpFechaMin.Value.Date, "yyyyMMdd")
        Actualiza_FecMin()
        dtpFechaMin.Visible = False
        btnGrabarFecMin.Visible = False
    End Sub

    Private Sub mnuLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLimpiar.Click
        Inicia_camposCalcular()
    End Sub


    Private Sub mnuImpResVta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpResVta.Click
        modRep = 5
        frmImp.ShowDialog()
    End Sub

    Private Sub mnuAltaLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAltaLoc.Click
        frmAltaLoc.ShowDialog()
        Exhibe_grid()
    End Sub

    Private Sub mnuRepLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepLoc.Click
        modRep = 2
        frmImp.ShowDialog()
    End Sub

    Private Sub mnuCatPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCatPlus.Click
        modRep = 3
        Proc_catalogoPlus()
    End Sub


    Private Sub mnuPsw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPsw.Click
        frmModPsw.ShowDialog()
    End Sub

    Private Sub mnuManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManual.Click
        ' Same steps as toolbar index 21, except the wait cursor is not set first.
        modManualSis = "Man_ComunicacionRemota.pdf"
        modPathMan = "/CumbreDocumentacion/Cumbre/Manuales/Software/Ventas/"
        Try
            claManUsu.Proc_ManualUsuario()
        Catch ex As Exception

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        frmAcercaDe.ShowDialog()
    End Sub


    Private Sub mnuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on the worker thread started by mnuTraerTodasLoc_Click. bolErrorLoc stays True unless
    ''' the loop actually runs, so the summary message appears only after a real pass over the
    ''' locations.
    ''' </summary>
    Private Sub Traer_Locs()
        bolErrorLoc = True
        If intTotReg > 0 Then
            ' Only past dates are processed, so dtpFecha must hold a day before today.
            If CDate(dtpFecha.Text) <> Today.Date Then
                bolErrorLoc = False
                intJ = 0
                intKont = 0
                For intI = 0 To intTotReg - 1
                    ' intJ counts processed rows for the percentage. With intMax 8 and intJ 2, the
                    ' label shows "25.0%".
                    intJ = intJ + 1
                    ' The grid, labels and progress bar change on the form's own thread.
                    Me.Invoke(New MethodInvoker(Sub()
                                                    PBar1.PerformStep()
                                                    grdLoc.CurrentRowIndex = intI
                                                    Asigna_campos()
                                                    lblMsgLoc.Text = strClave & " " & strNombre
                                                    lblMsgAva.Text = Format(intJ / intMax, "##0.0%")
                                                End Sub))
                    ' The old files are removed and the day's backup is unpacked. The download is
                    ' tried only when bolErrTransf is still True after the unpack, and a backup is
                    ' made and the location counted only when that download clears the flag.
                    Borrar_archivos()
                    Descompacta_Bkmmddaaaa()
                    If bolErrTransf = True Then
                        Traer_archivos()
                        If bolErrTransf = False Then
                            Crear_back()
                            intKont = intKont + 1
                        End If
                    End If
                Next
            Else
                MessageBox.Show("Este procedimiento solamente trae ventas anteriores", "Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The progress UI is hidden and the form re-enabled on every path, including when nothing
        ' was processed.
        Me.Invoke(New MethodInvoker(Sub()
                                        PBar1.Visible = False
                                        lblMsgTraer.Visible = False
                                        lblMsgLoc.Visible = False
                                        lblMsgAva.Visible = False
                                        Me.Enabled = True
                                    End Sub))
        If bolErrorLoc = False Then
            ' intKont counts successful locations, so 3 successes out of 5 report "3 de 5".
            MessageBox.Show("Fueron transferidas " & intKont & " de " & intMax & " sucursales.", "Fin de transferencia...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' lblLoc and lblFecha hold the location and date of the sale last loaded by Traer_venta. The
    ''' user is asked before reloading only when both match the current selection.
    ''' </summary>
    Private Sub Proc_traerArchivos()
        Asigna_campos()
        If chkTrf.Checked = True Then
            ' When chkTrf is checked the stored backup is deleted first, so the next transfer
            ' cannot reuse it.
            Borrar_Bkmmddaaaa()
        End If
        If intTotReg > 0 Then
            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    strMensaje = "La venta de esta fecha, ya está instalada " & Chr(13) & "Desea volver a traerla ?"
                    Respuesta = MessageBox.Show(strMensaje, _
                                 "Comunicación remota", MessageBoxButtons.YesNo, _
                                 MessageBoxIcon.Information)
                    If Respuesta = DialogResult.Yes Then
                        Traer_venta()
                    End If
                Else
                    Traer_venta()
                End If
            Else
                Traer_venta()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' A sale is calculated only when it is the one already loaded and its files still pass
    ''' Valida_archivosTransf. Every other case sets a message naming the mismatch and offers to
    ''' transfer it first.
    ''' </summary>
    Private Sub Proc_calcularVenta()
        Asigna_campos()
        If intTotReg > 0 Then
            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    If Valida_archivosTransf() = True Then
                        Calcular_venta()
                    Else
                        strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                        ProcesoTraer_venta()
                    End If
                Else
                    strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                    ProcesoTraer_venta()
                End If
            Else
                strMensaje = "La venta de esta sucursal, no está instalada " & Chr(13) & "Desea traerla ?"
                ProcesoTraer_venta()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Same checks as Proc_calcularVenta. The print dialog opens only when the calculation leaves a
    ''' non-zero dblTotal.
    ''' </summary>
    Private Sub Proc_imprimirVenta()
        Asigna_campos()
        If intTotReg > 0 Then
            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    If Valida_archivosTransf() = True Then
                        Calcular_venta()
                        If dblTotal <> 0 Then
                            frmImp.ShowDialog()
                        End If
                    Else
                        strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                        ProcesoImprime_analisis()
                    End If
                Else
                    strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                    ProcesoImprime_analisis()
                End If
            Else
                strMensaje = "La venta de esta sucursal, no está instalada " & Chr(13) & "Desea traerla ?"
                ProcesoImprime_analisis()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Proc_exhibeReporte()
        Asigna_campos()
        If intTotReg > 0 Then

            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    ' The analysis routine runs first, which may already show frmImp, and its
                    ' dblTotal then decides whether the summary is built and shown.
                    If Valida_archivosTransf() = True Then
                        Select Case mTip
                            Case "0"
                                Proc_imprimirVenta()
                            Case "1"
                                Proc_imprimirVentaPdv()
                        End Select
                        If dblTotal <> 0 Then
                            Crear_sumpos()
                            Exhibe_reporte()
                        End If
                    Else
                        strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                        ProcesoImprime_reporte()
                    End If
                Else
                    strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                    ProcesoImprime_reporte()
                End If
            Else
                strMensaje = "La venta de esta sucursal, no está instalada " & Chr(13) & "Desea traerla ?"
                ProcesoImprime_reporte()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub Proc_ventasPorPlu()
        Asigna_campos()
        ' Temporary parameters are reread before the checks, so frmPlus sees current values.
        Leer_parametrosTem()
        If intTotReg > 0 Then
            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    If Valida_archivosTransf() = True Then
                        frmPlus.ShowDialog()
                    Else
                        strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                        ProcesoConsultar_plus()
                    End If
                Else
                    strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                    ProcesoConsultar_plus()
                End If
            Else
                strMensaje = "La venta de esta sucursal, no está instalada " & Chr(13) & "Desea traerla ?"
                ProcesoConsultar_plus()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the other actions, with frmCatPlus shown only for a loaded, valid sale.
    ''' </summary>
    Private Sub Proc_catalogoPlus()
        Asigna_campos()
        If intTotReg > 0 Then
            If lblLoc.Text = strClave Then
                If lblFecha.Text = strFecha Then
                    If Valida_archivosTransf() = True Then
                        frmCatPlus.ShowDialog()
                    Else
                        strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                        ProcesoConsultar_catalogo()
                    End If
                Else
                    strMensaje = "La venta de esta fecha, no está instalada " & Chr(13) & "Desea traerla ?"
                    ProcesoConsultar_catalogo()
                End If
            Else
                strMensaje = "La venta de esta sucursal, no está instalada " & Chr(13) & "Desea traerla ?"
                ProcesoConsultar_catalogo()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' On success the sale is calculated and recorded in lblLoc and lblFecha as the loaded sale,
    ''' and then the previous sale's files are removed. On failure bolErrTransf separates a
    ''' communication error from missing data, and the previous sale is restored in both cases.
    ''' </summary>
    Private Sub Traer_venta()
        ProcesoTraer_archivos()
        If Valida_archivosTransf() = True Then
            Calcular_venta()
            lblLoc.Text = strClave
            lblFecha.Text = dtpFecha.Value.Date
            Borra_archivosVentaAnterior()
        Else
            If bolErrTransf = True Then
                strMensaje = "Error de comunicación al transferir archivos..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                strMensaje = "La información solicitada, no existe..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Restaura_ventaAnterior()
        End If
    End Sub
    ''' <summary>
    ''' Respuesta is a shared field, and ProcesoImprime_analisis reads it after this returns.
    ''' </summary>
    Private Sub ProcesoTraer_venta()
        Respuesta = MessageBox.Show(strMensaje, _
                                    "Comunicación remota", MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Information)
        If Respuesta = DialogResult.Yes Then
            Traer_venta()
        End If
    End Sub

    ''' <summary>
    ''' This depends on the user's Yes, not on whether the transfer worked. After a failed transfer,
    ''' dblTotal decides whether the print dialog opens.
    ''' </summary>
    Private Sub ProcesoImprime_analisis()
        ProcesoTraer_venta()
        If Respuesta = DialogResult.Yes Then
            If dblTotal <> 0 Then
                frmImp.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The files are checked again regardless of the answer, so the report shows whenever valid
    ''' files and a non-zero total exist.
    ''' </summary>
    Private Sub ProcesoImprime_reporte()
        ProcesoTraer_venta()
        If Valida_archivosTransf() = True Then
            If dblTotal <> 0 Then
                Crear_sumpos()
                Exhibe_reporte()
            End If
        End If
    End Sub
End Class
