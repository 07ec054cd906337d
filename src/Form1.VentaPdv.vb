' Loads the point-of-sale sales of the branch selected in grdLoc for the date in dtpFecha and
' summarizes them. Asigna_camposPdv fills shared form fields with backup file names, a folder key
' and a per-day connection string, and Traer_BDPdv, Calcular_ventaPdv and Calcula_Venta all read
' those fields. A past date's backup is first taken from a local yearly archive, then downloaded
' if that fails. Today's backup is always downloaded on the Proc_traerArchivosPdv path. After
' validation the day's database is attached, local tables are rebuilt and totals are computed by
' group, location, hour and payment type. Separate routines read the license status and stamp
' usage rows through cnnBDAut.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Convert
Imports ZipForge
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the license row keyed by modClaveLicencia joined with modLicPc. bolError starts
    ''' True and is cleared only when a row is read, so callers can take bolError as "no license
    ''' row". If column 1 can't be read as a 16-bit integer, for example when it is null, mSta
    ''' becomes "0" but the row still counts as found.
    ''' </summary>
    Private Sub Leer_StatusActivo()
        bolError = True
        ' Appends the SQL Server port in the server,port form that SqlClient accepts, so an mSvr
        ' of "host" gives "host,1433".
        strSvrSqlCnx = mSvr & ",1433"
        Try
            strLic = "SELECT * FROM AutLicencias WHERE AutLicencias_Cve = " + PreparaStr(modClaveLicencia + modLicPc)
            cmdLic = New SqlCommand(strLic, cnnBDAut)
            dapLic.SelectCommand = New SqlCommand(strLic, cnnBDAut)
            darLic = cmdLic.ExecuteReader()
            If darLic.HasRows Then
                If darLic.Read() Then
                    Try
                        mSta = darLic.GetInt16(1).ToString()
                    Catch ex As Exception
                        mSta = "0"
                    End Try
                    bolError = False
                End If
            End If
        Catch ex As Exception
        Finally
            ' The reader must be closed before cnnBDAut runs another command, because SqlClient
            ' allows only one open reader per connection by default.
            cmdLic.Dispose()
            dapLic.Dispose()
            darLic.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Marks that this license, PC and system (strSis) used the program. A lookup sets
    ''' bolexisteUso, then the second step either inserts a new AutUso row or refreshes that row's
    ''' timestamp.
    ''' </summary>
    Private Sub Verificar_Uso()
        bolexisteUso = False
        Try
            strLic = "SELECT * FROM AutUso WHERE AutUso_LicZalvirio = " + PreparaStr(modClaveLicencia) + " AND AutUso_LicPc = " + PreparaStr(modLicPc) + " AND AutUso_Sis = " + PreparaStr(strSis)
            cmdLic = New SqlCommand(strLic, cnnBDAut)
            dapLic.SelectCommand = New SqlCommand(strLic, cnnBDAut)
            darLic = cmdLic.ExecuteReader()
            If darLic.HasRows Then
                If darLic.Read() Then
                    bolexisteUso = True
                End If
            End If
        Catch ex As Exception
        Finally
            cmdLic.Dispose()
            dapLic.Dispose()
            darLic.Close()
        End Try
        ' The lookup's finally block has already closed the reader, so the insert or update below
        ' can run on the same connection.
        Select Case bolexisteUso
            Case False
                Try
                    ' The INSERT has no column list, so the values must follow AutUso's column
                    ' order: license, PC, system, timestamp. The unseparated yyyyMMdd form is read
                    ' the same way by SQL Server whatever the language setting.
                    strLic = "INSERT INTO AutUso VALUES (" + PreparaStr(modClaveLicencia) + "," + PreparaStr(modLicPc) + "," + PreparaStr(strSis) + "," + PreparaStr(Format(Now, "yyyyMMdd HH:mm:ss").ToString) + ")"
                    dapLic.InsertCommand = New SqlCommand(strLic, cnnBDAut)
                    cmdLic = New SqlCommand(strLic, cnnBDAut)
                    cmdLic.ExecuteNonQuery()
                Catch ex As Exception
                Finally
                    dapLic.Dispose()
                End Try
            Case True
                Try
                    strLic = "UPDATE AutUso SET AutUso_Fec = " + PreparaStr(Format(Now, "yyyyMMdd HH:mm:ss").ToString) + " WHERE AutUso_LicZalvirio = " + PreparaStr(modClaveLicencia) + " AND AutUso_LicPc = " + PreparaStr(modLicPc) + " AND AutUso_Sis = " + PreparaStr(strSis)
                    dapLic.UpdateCommand = New SqlCommand(strLic, cnnBDAut)
                    cmdLic = New SqlCommand(strLic, cnnBDAut)
                    cmdLic.ExecuteNonQuery()
                Catch ex As Exception
                    dapLic.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Runs the full fetch-and-calculate path for one branch and date. It resets the calculation
    ''' fields, takes the branch from the grid and optionally clears old backups when chkTrf is
    ''' checked. It then gets the backup, validates it and either calculates or shows which kind of
    ''' failure happened.
    ''' </summary>
    Private Sub Proc_traerArchivosPdv()
        modPathVenta2 = "/SierraBDBak/Pdv"
        Inicia_camposCalcular()
        Asigna_camposPdv()
        If chkTrf.Checked = True Then
            Borrar_BkmmddaaaaPdv()
        End If
        ' intTotReg holds the number of branch rows; zero means there is nothing to fetch, so the
        ' routine stops here.
        If intTotReg > 0 Then
            If dtpFecha.Value.Date = Today.Date Then
                Traer_BDPdv()
            Else
                ' Mid(CurDir(), 1, 2) keeps only the drive of the current directory, so "C:\App"
                ' gives "C:". Branch "7" and its year give C:\TrfCnr\Baks\007-<year>.zip.
                strFue = Mid(CurDir(), 1, 2) + "\TrfCnr\Baks\" + strNum + "-" + modAno + ".zip"
                If File.Exists(strFue) Then
                    Descompacta_BkPdvaaaammdd()
                    strDes = mstrPathTrf + "\" + strBKaaaammdd
                    ' A download is tried only when the local yearly archive did not yield the
                    ' day's zip.
                    If File.Exists(strDes) = False Then
                        Traer_BDPdv()
                    End If
                Else
                    Traer_BDPdv()
                End If
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' bolErrTransf decides the message: a transfer failure, or a branch/date that has no data.
        If Valida_archivosTransfPdv() = True Then
            Calcular_ventaPdv()
            lblLoc.Text = strClave
            lblFecha.Text = dtpFecha.Value.Date
        Else
            If bolErrTransf = True Then
                strMensaje = "Error de comunicación al transferir archivos..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
                strMensaje = "Seleccionar sucursal o la fecha solicitada, no existe..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected grid row into shared fields and derives every name the later steps use.
    ''' When no row is selected (index -1), nothing changes and the previous values stay in place.
    ''' </summary>
    Private Sub Asigna_camposPdv()
        If grdLoc.CurrentRowIndex <> -1 Then
            strClave = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Clave").ToString()
            strNombre = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Nom").ToString().Trim()
            strUrl = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Url").ToString().Trim()
            strUrlVideo = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_UrlVideo").ToString().Trim()
            modFecha = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Fec").ToString().Trim()
            modHora = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Hor").ToString().Trim()
            modClave = strClave
            modNombre = strNombre
            modClaveRpt = strClave
            modNombreRpt = strNombre
            ' Pads the branch key to three digits, so "7" becomes "007". CInt throws if the key is
            ' not numeric.
            strNum = Format(CInt(strClave), "000")
            ' Month 3 and day 5 give "0305" followed by the four-digit year; strFechaBk2 keeps
            ' only the last two digits of the year.
            strFechaBk = Format(dtpFecha.Value.Month, "00") + Format(dtpFecha.Value.Day, "00") + CStr(dtpFecha.Value.Year)

            strFechaBk2 = Format(dtpFecha.Value.Month, "00") + Format(dtpFecha.Value.Day, "00") + Mid(CStr(dtpFecha.Value.Year), 3, 2)

            strFechaCdx = CStr(dtpFecha.Value.Year) + Format(dtpFecha.Value.Month, "00") + Format(dtpFecha.Value.Day, "00")
            strBKmmddaaaa = "BK" + strFechaBk + ".zip"
            strBKmmddaa = "BK" + strFechaBk2 + ".zip"
            strClaveFecha = strNum + "/" + strFechaCdx
            strFecha = Format(dtpFecha.Value.Date)
            strFechag = Format(dtpFecha.Value.Date, "yyyyMMdd")
            strHora = TimeOfDay.ToLongTimeString
            modAno = dtpFecha.Value.Year.ToString
            ' strFechaBk is reassigned here to year-month-day order. The month-first value above
            ' survives only in strBKmmddaaaa, and every later use sees the yyyyMMdd form.
            strFechaBk = CStr(dtpFecha.Value.Year) + Format(dtpFecha.Value.Month, "00") + Format(dtpFecha.Value.Day, "00")
            strBKaaaammdd = "BK" + strFechaBk + ".zip"
            ' The catalog name BDPdv plus yyyyMMdd matches the renamed data files. With pooling
            ' off, closing a connection ends its server session instead of keeping it in a pool.
            modstrcnnBDPdv2 = "Data Source=" + modSvrSql + ";User ID=sa;Password=" + modPswSql + ";Initial Catalog=BDPdv" + strFechaBk + ";POOLING=FALSE"
        End If
    End Sub

    ''' <summary>
    ''' ChDir changes the process's current directory, and later paths built from Mid(CurDir(), 1,
    ''' 2) take their drive from it. Errors are ignored, so a missing file is not a failure.
    ''' </summary>
    Private Sub Borrar_BKaaaammdd()
        ChDir(mstrPathTrf)
        Try
            Kill(strBKaaaammdd)
        Catch ex As Exception
        End Try
        Try
            Kill("*.zip")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Downloads the branch backup from modPathUrl. Today's sales come from a fixed BDPdv.zip,
    ''' while past dates come from the year folder's BKyyyyMMdd.zip. Both are saved under the same
    ''' date-stamped local name, so later steps do not need to know the source.
    ''' </summary>
    Private Sub Traer_BDPdv()
        modPathVenta2 = "/SierraBDBak/Pdv"
        bolError = False
        If dtpFecha.Value.Date = Today.Date Then
            strFue = modPathUrl + modPathVenta2 + "/BDPdv.zip"
            strDes = mstrPathTrf + "\" + strBKaaaammdd
        Else
            strFue = modPathUrl + modPathVenta2 + "/" + modAno + "/" + strBKaaaammdd
            strDes = mstrPathTrf + "\" + strBKaaaammdd
        End If
        Try
            ' Empty credentials, progress UI shown, a 500 ms connection timeout, and overwrite of
            ' any existing local file.
            My.Computer.Network.DownloadFile(strFue, strDes, "", "", True, 500, True)
            ' Dir returns an empty string when the path does not exist, so a download that ended
            ' without a file is logged as not found.
            If Dir(strDes) = "" Then
                strmsgLog = "No localizó la venta " + strFue
                Grabar_ErrLog()
                bolError = True
            End If
        Catch ex As Exception
            strmsgLog = ex.Message
            Grabar_ErrLog()
            bolError = True
        End Try

        ' Deleting the partial file keeps later File.Exists and validation checks from treating a
        ' broken download as valid.
        If bolError = True Then
            Try
                Kill(strDes)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Appends strmsgLog, prefixed by a timestamp with an upper-cased month abbreviation, to a log
    ''' file on the current directory's drive.
    ''' </summary>
    Private Sub Grabar_ErrLog()
        Dim bitac As StreamWriter
        bitac = My.Computer.FileSystem.OpenTextFileWriter(Mid(CurDir(), 1, 2) + "\SierraDocs\Pdv\Bitacora_Avt.log", True)
        bitac.WriteLine(Format(Now, "dd-MMM-yyyy  HH:mm:ss  ").ToUpper + strmsgLog, False)
        bitac.Close()
    End Sub
    ''' <summary>
    ''' Stores the checkbox state as "1" or "0" in CnrTem row "001". Actualiza_datosPdv takes the
    ''' statement from strDatos, and Verifica_TitPagos then runs whether or not the update
    ''' succeeded.
    ''' </summary>
    Private Sub chkPdv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPdv.CheckedChanged
        If chkPdv.Checked = True Then
            mTip = "1"
        Else
            mTip = "0"
        End If
        Try
            strTem = "UPDATE CnrTem SET CnrTem_Tip = " + PreparaStr(mTip) + " WHERE CnrTem_Clave = " + PreparaStr("001")
            dapTem.UpdateCommand = New SqlCommand(strTem, cnnBDCnr2)
            strDatos = strTem
            Actualiza_datosPdv()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally
            dapTem.Dispose()
        End Try
        Verifica_TitPagos()
    End Sub

    ''' <summary>
    ''' Does the same as Proc_traerArchivosPdv except that it does not reset fields or clear
    ''' backups. It also tries the local yearly archive first even for today's date.
    ''' </summary>
    Private Sub Proc_calcularVentaPdv()
        Asigna_camposPdv()
        If intTotReg > 0 Then
            strFue = Mid(CurDir(), 1, 2) + "\TrfCnr\Baks\" + strNum + "-" + modAno + ".zip"
            If File.Exists(strFue) Then
                Descompacta_BkPdvaaaammdd()
                strDes = mstrPathTrf + "\" + strBKaaaammdd
                If File.Exists(strDes) = False Then
                    Traer_BDPdv()
                End If
            Else
                Traer_BDPdv()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If Valida_archivosTransfPdv() = True Then
            Calcular_ventaPdv()
            lblLoc.Text = strClave
            lblFecha.Text = dtpFecha.Value.Date
        Else
            If bolErrTransf = True Then
                strMensaje = "Error de comunicación al transferir archivos..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
                strMensaje = "Seleccionar sucursal o la fecha solicitada, no existe..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steps through 13 progress stages: extract, prepare files, connect, detach, attach, then
    ''' load, calculate and clean up. A failed attach ends the routine early with the progress bar
    ''' hidden.
    ''' </summary>
    Private Sub Calcular_ventaPdv()
        Cursor.Current = Cursors.WaitCursor
        intMax = 13
        Parametros_ProgressBar()
        PBar1.PerformStep()
        Inicia_camposCalcular()
        PBar1.PerformStep()
        Descompacta_BkPdv()
        ' Today's backup extracts with the live file names. Renaming them with the yyyyMMdd stamp
        ' makes them match the per-day catalog in modstrcnnBDPdv2, and copies go into the BDPdv
        ' subfolder. Each step ignores its own failure, for example when the target already
        ' exists.
        If dtpFecha.Value.Date = Today.Date Then
            Try
                Rename(mstrPathTrf + "\BDPdv_Data.MDF", mstrPathTrf + "\BDPdv" + strFechaBk + "_Data.MDF")
            Catch ex As Exception
            End Try
            Try
                Rename(mstrPathTrf + "\BDPdv_Log.LDF", mstrPathTrf + "\BDPdv" + strFechaBk + "_Log.LDF")
            Catch ex As Exception
            End Try
            ExisteCarpeta = Directory.Exists(mstrPathTrf + "\BDPdv" + "\")
            If ExisteCarpeta = False Then
                Try
                    MkDir(mstrPathTrf + "\BDPdv" + "\")
                Catch ex As Exception
                End Try
            End If
            Try
                FileCopy(mstrPathTrf + "\BDPdv" + strFechaBk + "_Data.MDF", mstrPathTrf + "\BDPdv\BDPdv" + strFechaBk + "_Data.MDF")
            Catch ex As Exception
            End Try
            Try
                FileCopy(mstrPathTrf + "\BDPdv" + strFechaBk + "_Log.LDF", mstrPathTrf + "\BDPdv\BDPdv" + strFechaBk + "_Log.LDF")
            Catch ex As Exception
            End Try
        End If
        PBar1.PerformStep()
        Asignar_conexionPdv()
        PBar1.PerformStep()
        ' Separar_BDPdv runs both before attaching and again after the results are shown, so the
        ' day's database is detached on both sides of the load.
        Separar_BDPdv()
        PBar1.PerformStep()
        ' Without the attached database the load steps below would clear CnrPlu and CnrCat.
        If Adjuntar_BD() = False Then
            PBar1.Visible = False
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        PBar1.PerformStep()

        Actualiza_fecha()
        PBar1.PerformStep()

        Crea_plusPdv()
        ' CnrCat is emptied through strCnr and Borrar_Tabla so that Crear_CatPlus can refill it
        ' from scratch.
        strCnr = "TRUNCATE TABLE CnrCat "
        Borrar_Tabla()
        PBar1.PerformStep()
        Crear_CatPlus()
        PBar1.PerformStep()
        Calcula_Venta()
        PBar1.PerformStep()
        Exhibe_grid()
        PBar1.PerformStep()
        Separar_BDPdv()
        PBar1.PerformStep()
        ' Only past dates get a backup made; today's data is fetched fresh each time.
        If dtpFecha.Value.Date <> Today.Date Then
            Crear_backPdv()
        End If
        PBar1.PerformStep()
        Borrar_BdPdv()
        ' Clearing bolErrTransf marks the run as successful.
        bolErrTransf = False
        PBar1.Visible = False
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Opens its own connection to the per-day database and fills the total arrays. Groups 1–8 are
    ''' keyed by the first PLU digit, locations 1–9, hours 00–23 and payments 91–99. Every sales sum
    ''' excludes voids 'V', forwarded lines 'f' and PLUs whose first two characters compare at or
    ''' above '88'.
    ''' </summary>
    Private Sub Calcula_Venta()
        cnnBDSum.ConnectionString = modstrcnnBDPdv2
        cnnBDSum.Open()
        ' vwPlu rows with a one-character aCve supply the group names used as headers below.
        strPlu = "SELECT * FROM vwPlu WHERE LEN(aCve) = " + PreparaStr(1)
        Cargar_Plus()
        dblTotal = 0
        dblIva = 0
        intK = 1
        Do
            ' The '88' test compares strings, so PLU "910" gives "91", which is at least "88" and
            ' is excluded; "870" gives "87", which is included.
            strSum = "SELECT SUM(PdvCdx_Sub) FROM PdvCdx WHERE SUBSTRING(PdvCdx_Plu, 1, 1) = " + PreparaStr(CStr(intK)) + " AND NOT PdvCdx_Vod = " + PreparaStr("V") + " AND (NOT (SUBSTRING(PdvCdx_Plu, 1, 2) >= '88'))  AND (NOT (PdvCdx_Vod = 'V')) AND (NOT (PdvCdx_Fwd = 'f')) " 'Filtrar bebidas
            cmdSum = New SqlCommand(strSum, cnnBDSum)
            Calcular_decTot()
            dblTotalSup(intK) = CDbl(decTot)
            dblTotal += CDbl(decTot)

            For intJ = 0 To davPlu.Count - 1
                If davPlu(intJ).Item("aCve") = intK Then
                    Try
                        strNombre = davPlu(intJ).Item("aNomL").Trim
                    Catch ex As Exception
                        strNombre = ""
                    End Try
                    ' Keeps at most 8 characters of the name, and Exit For keeps only the first
                    ' matching row for each group.
                    If Len(strNombre) > 8 Then
                        strNombre = Mid(strNombre, 1, 8)
                    End If
                    strSupT(intK) = strNombre
                    Exit For
                End If
            Next
            intK += 1
        Loop Until intK > 8
        intK = 1
        Do
            strSum = "SELECT SUM(PdvCdx_Sub) FROM PdvCdx WHERE PdvCdx_Loc = " + PreparaStr(CStr(intK)) + " AND NOT PdvCdx_Vod = " + PreparaStr("V") + " AND (NOT (SUBSTRING(PdvCdx_Plu, 1, 2) >= '88'))  AND (NOT (PdvCdx_Vod = 'V')) AND (NOT (PdvCdx_Fwd = 'f')) " 'Filtrar bebidas
            cmdSum = New SqlCommand(strSum, cnnBDSum)
            Calcular_decTot()
            dblTotalLoc(intK) = CDbl(decTot)
            intK += 1
        Loop Until intK > 9
        intK = 0
        Do
            ' StrDup pads the hour to two characters, so 5 becomes "05" while 12 stays "12".
            strSum = "SELECT SUM(PdvCdx_Sub) FROM PdvCdx WHERE SUBSTRING(PdvCdx_Hor, 1, 2) = " + PreparaStr(StrDup(2 - Len(intK.ToString()), "0") + intK.ToString()) + " AND NOT PdvCdx_Vod = " + PreparaStr("V") + " AND (NOT (SUBSTRING(PdvCdx_Plu, 1, 2) >= '88'))  AND (NOT (PdvCdx_Vod = 'V')) AND (NOT (PdvCdx_Fwd = 'f')) "
            cmdSum = New SqlCommand(strSum, cnnBDSum)
            Calcular_decTot()
            dblTotalHor(intK) = CDbl(decTot)
            intK += 1
        Loop Until intK > 23

        intK = 1
        Do
            ' Builds payment prefixes "91" through "99" for intK 1 to 9.
            strPluX = "9" + intK.ToString
            strSum = "SELECT SUM(aImp) FROM vwPag WHERE SUBSTRING(aPlu, 1, 2) = " + PreparaStr(strPluX)
            cmdSum = New SqlCommand(strSum, cnnBDSum)
            Calcular_decTot()
            dblTotalPago(intK) = CDbl(decTot)

            ' Payment type 1 also adds the aCam sum from vwCta on top of its vwPag amount.
            If intK = 1 Then
                strSum = "SELECT SUM(aCam) FROM vwCta "
                cmdSum = New SqlCommand(strSum, cnnBDSum)
                Calcular_decTot()
                dblTotalPago(intK) = dblTotalPago(intK) + CDbl(decTot)
            End If
            intK += 1
        Loop Until intK > 9
        strSum = "SELECT SUM(aSub) FROM vwCdx " _
       & " WHERE aVod = " + PreparaStr("V")
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Calcular_decTot()
        dblCancela = CDbl(decTot)
        strSum = "SELECT SUM(aPro) FROM vwCta "
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Calcular_decTot()
        dblPropina = CDbl(decTot)
        strSum = "SELECT COUNT(aCta) FROM vwCta "
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Calcular_decTot()
        intTotCuentas = CInt(decTot)
        strSum = "SELECT SUM(aPer) FROM vwCta "
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Calcular_decTot()
        intTotClientes = CInt(decTot)
        strSum = "SELECT SUM(aCan) FROM vwCdx" _
        & " WHERE NOT aVod = " + PreparaStr("V")
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Calcular_decTot()
        intTotPlus = CInt(decTot)

        ' MIN and MAX work on folio text with the special movement labels left out. Ordering is
        ' textual, so "100" sorts before "99".
        strSum = "SELECT MIN(aFoltxt) FROM vwCta" _
            & " WHERE NOT aFolTxt = 'EntEfe'" _
            & " AND NOT aFolTxt = 'SalEfe'" _
            & " AND NOT aFolTxt = 'Certif' " _
            & " AND NOT aFolTxt = 'Certific'" _
            & " AND NOT aFolTxt = 'Antici'" _
            & " AND NOT aFolTxt = 'Cancel' "
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Buscar_Folio()
        strFolioDe = strFolio
        strSum = "SELECT MAX(aFoltxt) FROM vwCta" _
            & " WHERE NOT aFolTxt = 'EntEfe'" _
            & " AND NOT aFolTxt = 'SalEfe'" _
            & " AND NOT aFolTxt = 'Certif' " _
            & " AND NOT aFolTxt = 'Certific'" _
            & " AND NOT aFolTxt = 'Antici'" _
            & " AND NOT aFolTxt = 'Cancel' "
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Buscar_Folio()
        strFolioA = strFolio
        ' The connection is closed before display and update, which use only the computed fields.
        cnnBDSum.Close()
        cnnBDSum.Dispose()
        Exhibe_venta()
        Actualiza_venta()
        Exhibe_grid()
        Asigna_variables_modulo()
    End Sub
    ''' <summary>
    ''' Runs cmdSum as a scalar query. A null result (SUM over no rows) or any error gives 0, so an
    ''' hour with no sales yields 0 instead of stopping the calculation.
    ''' </summary>
    Private Sub Calcular_decTot()
        Try
            Dim objTot As Object = cmdSum.ExecuteScalar()
            If IsDBNull(objTot) Then
                decTot = 0
            Else
                decTot = CDec(objTot)
            End If
        Catch ex As Exception
            decTot = 0
        End Try
    End Sub

End Class
