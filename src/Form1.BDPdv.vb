' Builds a point-of-sale catalog and sales report from a point-of-sale backup, using a SQL Server
' database attached from the backup and a ZipForge archive. Proc_imprimirVentaPdv finds the day's
' backup file, taking it from a yearly archive when that archive exists and calling Traer_BDPdv
' otherwise, then checks the file and hands off to the sales calculation and print dialog.
' Asignar_conexionPdv must run before Adjuntar_BD, Separar_BDPdv and Cargar_Plus, because it
' builds the attach, detach and connection strings they use. The methods share form-level fields
' rather than parameters: strPlu holds the query, davPlu the rows it returns, and strNumPlu and
' its sibling fields one row at a time.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.forms
Imports System.IO
Imports ComponentAce.Compression.ZipForge


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------carga PDV----------
    Private Sub Buscar_Folio()
        ' Any failure, including a scalar that will not convert to String, leaves strFolio empty,
        ' so callers test for "" rather than catching errors; cmdSum must already carry its
        ' connection and text.
        Try
            Dim objFol As Object
            objFol = cmdSum.ExecuteScalar()
            If IsDBNull(objFol) Then
                strFolio = ""
            Else
                strFolio = CType(objFol, String)
            End If
        Catch excAlFol As Exception
            strFolio = ""
        End Try
    End Sub
    ''' <summary>
    ''' Each deletion has its own Try so that a missing folder, or no matching files, does not stop
    ''' the remaining cleanup.
    ''' </summary>
    Private Sub Borrar_BdPdv()
        PBar1.PerformStep()
        ' Kill takes patterns relative to the current directory, so the working folder must be the
        ' transfer path first.
        ChDir(mstrPathTrf)
        Try 'Borra directorios
            Directory.Delete(mstrPathTrf & "\BDPdv", True)
        Catch excDirB As Exception
        End Try
        Try 'Borra archivos zip
            Kill("*.zip")
        Catch excKzip As Exception
        End Try
        Try 'Borra archivos mdf 
            Kill("*.MDF")
        Catch excKmdf As Exception
        End Try
        Try 'Borra archivos ldf 
            Kill("*.LDF")
        Catch excKldf As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Every name derives from strFechaBk: for a value "Q" the database is BDPdvQ, with files
    ''' BDPdvQ_Data.mdf and BDPdvQ_Log.ldf under mstrPathTrf\BDPdv.
    ''' </summary>
    Private Sub Asignar_conexionPdv()
        PBar1.PerformStep()
        modstrBDPdv = "BDPdv" & strFechaBk
        strConecBd = "EXEC sp_attach_db '" & modstrBDPdv & "', '" & _
                    mstrPathTrf & "\BDPdv\" & modstrBDPdv & "_Data.mdf', '" & _
                    mstrPathTrf & "\BDPdv\" & modstrBDPdv & "_Log.ldf'"
        ' The 'true' argument tells sp_detach_db to skip updating statistics before detaching.
        strDesconecBD = "EXEC sp_detach_db '" & modstrBDPdv & "', 'true'"
        ' Turning pooling off makes Close end the session, so an open pooled connection does not
        ' hold the attached database in use.
        strCnnBd = "Data Source=" & modSvrSql & _
         ";User ID=sa;Password=" & modPswSql & ";Initial Catalog=" & _
         modstrBDPdv & ";POOLING=FALSE"
        ' Attach and detach statements run against master, since the target database does not
        ' exist until it is attached.
        strCnnBDm = "Data Source=" & modSvrSql & _
         ";User ID=sa;Password=" & modPswSql & ";Initial Catalog=master"
    End Sub
    ''' <summary>
    ''' Returns True only when the attach statement ran without error; otherwise it shows the
    ''' message, and the function keeps its default of False.
    ''' </summary>
    Private Function Adjuntar_BD() As Boolean
        PBar1.PerformStep()
        cnnBD.ConnectionString = strCnnBDm
        Try
            cnnBD.Open()
            cmdDatos.Connection = cnnBD
            cmdDatos.CommandText = strConecBd
            cmdDatos.ExecuteNonQuery()
            Adjuntar_BD = True
        Catch excAdj As Exception
            MessageBox.Show(excAdj.Message)
        Finally
            cmdDatos.Dispose()
        End Try
        ' The close sits after the Try so it runs on both paths; closing a connection that never
        ' opened does nothing.
        cnnBD.Close()
        cnnBD.Dispose()
    End Function
    ''' <summary>
    ''' A failed detach is ignored, so callers get no sign that the database is still attached.
    ''' </summary>
    Private Sub Separar_BDPdv()
        PBar1.PerformStep()
        cnnBD.ConnectionString = strCnnBDm
        Try
            cnnBD.Open()
            cmdDatos.Connection = cnnBD
            cmdDatos.CommandText = strDesconecBD
            cmdDatos.ExecuteNonQuery()
        Catch excDAdj As Exception
        Finally
            cmdDatos.Dispose()
        End Try
        cnnBD.Close()
        cnnBD.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the day's backup zip and extracts only the data and log files into the transfer
    ''' folder; CloseArchive in Finally runs even when opening failed.
    ''' </summary>
    Private Sub Descompacta_BkPdv()
        PBar1.PerformStep()
        ChDir(mstrPathTrf)
        Try
            strZip = mstrPathTrf & "\" & strBKaaaammdd
            ZipForge1.FileName = strZip
            ZipForge1.OpenArchive(System.IO.FileMode.Open)
            ZipForge1.BaseDir = mstrPathTrf
            ZipForge1.ExtractFiles("*.MDF")
            ZipForge1.ExtractFiles("*.LDF")
        Catch excBdPdvDes As Exception
        Finally
            ZipForge1.CloseArchive()
        End Try
    End Sub
    ''' <summary>
    ''' Pulls the single day's file named strBKaaaammdd out of the archive in strFue; strDes keeps
    ''' that name so Valida_archivosTransfPdv can look for it in the transfer folder.
    ''' </summary>
    Private Sub Descompacta_BkPdvaaaammdd()
        PBar1.PerformStep()
        ChDir(mstrPathTrf)
        Try
            ZipForge1.FileName = strFue
            ZipForge1.OpenArchive(System.IO.FileMode.Open)
            ZipForge1.BaseDir = mstrPathTrf
            strDes = strBKaaaammdd
            ZipForge1.ExtractFiles(strDes)
        Catch excBdPdvDes As Exception
        Finally
            ZipForge1.CloseArchive()
        End Try
    End Sub
    ''' <summary>
    ''' Copies each row of vwPlu from the attached database into CnrCat over cnnBDCnr, which stays
    ''' open for the whole loop that Alta_CatPlu uses.
    ''' </summary>
    Private Sub Crear_CatPlus()
        Cursor.Current = Cursors.WaitCursor
        strPlu = "SELECT * FROM vwPlu "
        Cargar_Plus()
        cnnBDCnr.ConnectionString = modstrCnnBDCNR
        cnnBDCnr.Open()
        cnnBDPdv.ConnectionString = strCnnBd
        cnnBDPdv.Open()
        For intI = 0 To davPlu.Count - 1
            Try
                ' Trim on a null column throws, so a missing key becomes "" and the row is skipped
                ' below.
                strNumPlu = davPlu.Item(intI)("aCve").Trim()
            Catch excNumPlu As Exception
                strNumPlu = ""
            End Try
            Try
                strNomPlu = davPlu.Item(intI)("aNomL").Trim()
                strNomPlu = EliminaComillas(strNomPlu)
            Catch excNomPlu As Exception
                strNomPlu = ""
            End Try
            ' Mid is 1-based, so a 30-character name keeps characters 1 to 24.
            If Len(strNomPlu) > 24 Then
                strNomPlu = Mid(strNomPlu, 1, 24)
            End If
            Try
                strNcoPlu = davPlu.Item(intI)("aNomC").Trim()
                strNcoPlu = EliminaComillas(strNcoPlu)
            Catch excNcoPlu As Exception
                strNcoPlu = ""
            End Try
            If Len(strNcoPlu) > 12 Then
                strNcoPlu = Mid(strNcoPlu, 1, 12)
            End If
            Try
                ' A null or non-numeric price fails the conversion and falls back to 0, so the row
                ' is still inserted.
                decPr1Plu = davPlu.Item(intI)("aPre1")
            Catch excPrePlu As Exception
                decPr1Plu = 0
            End Try
            Try
                decPr2Plu = davPlu.Item(intI)("aPre2")
            Catch excPrePlu As Exception
                decPr2Plu = 0
            End Try
            Try
                decPr3Plu = davPlu.Item(intI)("aPre3")
            Catch excPrePlu As Exception
                decPr3Plu = 0
            End Try
            Try
                strMod = davPlu.Item(intI)("aMod")
            Catch excModPlu As Exception
                strMod = "0"
            End Try
            If strNumPlu <> "" Then
                Alta_CatPlu()
            End If
        Next intI
        cnnBDCnr.Close()
        cnnBDCnr.Dispose()
        cnnBDPdv.Close()
        cnnBDPdv.Dispose()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs whatever query the caller left in strPlu against the attached database and exposes the
    ''' rows through davPlu; the connection is closed in Finally on every path.
    ''' </summary>
    Private Sub Cargar_Plus()
        Try
            cnnBDPdv.ConnectionString = strCnnBd
            cnnBDPdv.Open()
            dapPlu.SelectCommand = New SqlCommand(strPlu, cnnBDPdv)
            dasPlu = New DataSet
            dapPlu.Fill(dasPlu, "tabPlu")
            datPlu = dasPlu.Tables("tabPlu")
            If Not dasPlu Is Nothing Then
                davPlu = dasPlu.Tables("tabPlu").DefaultView
            End If
        Catch excPlugr As Exception
            strmsgLog = excPlugr.Message
            Call Grabar_ErrLog()
            ' The callers then read no rows instead of the previous query's.
            davPlu = New DataView
        Finally
            dapPlu.Dispose()
            dasPlu.Dispose()
            cnnBDPdv.Close()
            cnnBDPdv.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same load as Cargar_Plus but against the local catalog database; on failure davPlu keeps the
    ''' rows from the previous load.
    ''' </summary>
    Private Sub Cargar_CatPlu()
        Try
            cnnBDPdv.ConnectionString = modstrCnnBDCNR
            cnnBDPdv.Open()
            dapPlu.SelectCommand = New SqlCommand(strPlu, cnnBDPdv)
            dasPlu = New DataSet
            dapPlu.Fill(dasPlu, "tabPlu")
            datPlu = dasPlu.Tables("tabPlu")
            If Not dasPlu Is Nothing Then
                davPlu = dasPlu.Tables("tabPlu").DefaultView
            End If
        Catch excPlugr As Exception
            strmsgLog = excPlugr.Message
            Call Grabar_ErrLog()
        Finally
            dapPlu.Dispose()
            dasPlu.Dispose()
            cnnBDPdv.Close()
            cnnBDPdv.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Needs cnnBDCnr already open. The VALUES list is positional, so the six parameters must
    ''' follow the column order of CnrCat.
    ''' </summary>
    Private Sub Alta_CatPlu()
        Try
            strCnr = "INSERT INTO CnrCat VALUES (@Num, @Nom, @Nco, @Pr1, @Pr2, @Pr3)"
            dapCnr.InsertCommand = New SqlCommand(strCnr, cnnBDCnr)
            With dapCnr.InsertCommand.Parameters
                .AddWithValue("@Num", strNumPlu)
                .AddWithValue("@Nom", strNomPlu)
                .AddWithValue("@Nco", strNcoPlu)
                .AddWithValue("@Pr1", decPr1Plu)
                .AddWithValue("@Pr2", decPr2Plu)
                .AddWithValue("@Pr3", decPr3Plu)
            End With
            ' strDatos keeps the last statement text, which Actualiza_datosCat can run again.
            strDatos = strCnr
            dapCnr.InsertCommand.ExecuteNonQuery()
        Catch excAltaCat As Exception
            strmsgLog = excAltaCat.Message
            Call Grabar_ErrLog()
        Finally
            dapCnr.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs strDatos on the catalog connection and drops any error silently.
    ''' </summary>
    Private Sub Actualiza_datosCat()
        Try
            cmdDatos = New SqlCommand(strDatos, cnnBDCnr)
            cmdDatos.ExecuteNonQuery()
        Catch excCap As Exception
        Finally
            cmdDatos.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The caller puts the statement in strCnr; it is copied to strDatos for Actualiza_datos, and
    ''' failures are both shown and logged.
    ''' </summary>
    Private Sub Borrar_Tabla()
        Try
            dapCnr.InsertCommand = New SqlCommand(strCnr, cnnBDCnr)
            strDatos = strCnr
            Actualiza_datos()
        Catch excTb As Exception
            MessageBox.Show(excTb.Message)
            strmsgLog = excTb.Message
            Call Grabar_ErrLog()
        Finally
            dapCnr.Dispose()
        End Try
    End Sub
    Private Function Valida_archivosTransfPdv() As Boolean
        strMensaje = "Archivos transferidos correctamente..."
        ChDir(mstrPathTrf)
        ' Dir returns "" when nothing matches, which marks the transfer as failed and sets the
        ' error text.
        If Dir(strDes) = "" Then
            strMensaje = "Error al transferir archivos..."
            Return False
        End If
        Return True
    End Function
    Private Sub Crear_backPdv()
        ChDir(mstrPathTrf)
        Try
            ' The archive name takes four characters from position 3 of the day's file name:
            ' strNum "07" and file "AB1234CD" give "07-1234.zip" in the backup folder.
            strZip = mstrPathBak & "\" & strNum & "-" & Mid(strBKaaaammdd, 3, 4) & ".zip"
            ZipForge1.FileName = strZip
            ' Create starts a new archive; Open adds to the existing one, so repeated days
            ' accumulate in one zip.
            If Dir(strZip) = "" Then
                ZipForge1.OpenArchive(System.IO.FileMode.Create)
                ZipForge1.BaseDir = mstrPathTrf
                ZipForge1.AddFiles(strBKaaaammdd)
            Else
                ZipForge1.OpenArchive(System.IO.FileMode.Open)
                ZipForge1.BaseDir = mstrPathTrf
                ZipForge1.AddFiles(strBKaaaammdd)
            End If
        Catch excBdPdv As Exception
            ' A failed archive is shown, and the day's file is not deleted here.
            MessageBox.Show(excBdPdv.Message)
            ' Exit Sub inside Catch still runs the Finally block, so the archive is closed first.
            Exit Sub
        Finally
            ZipForge1.CloseArchive()
        End Try
        Try
            ' The loose file is removed only after the archive has been written and closed.
            Kill(strBKaaaammdd)
        Catch excBd As Exception
        End Try
    End Sub
    Private Sub Verifica_TitPagos()
        ' Only values 0 and 1 are handled; any other mTip leaves the captions and visibility
        ' unchanged.
        Select Case mTip
            Case 0
                Label47.Text = "Ent efectivo"
                Label65.Text = "Sal efectivo"
                Label73.Text = "Certificados"
                Reporte.Visible = True
                mnuVtaDia.Visible = True
            Case 1
                Label47.Text = "Certificados"
                Label65.Text = "Puntos"
                Label73.Text = "E/S efectiv"
                Reporte.Visible = False
                mnuVtaDia.Visible = False
        End Select
    End Sub
    Private Sub Crea_plusPdv()
        Cursor.Current = Cursors.WaitCursor
        Borrar_plus()
        ' Totals quantity and subtotal per code from PdvCdx. It excludes codes starting with '88',
        ' and groups marked void 'V', flag 'f' or Mod '1'. Those flag columns are in GROUP BY, so
        ' HAVING drops whole groups, and a code can give one row per flag combination.
        strPlu = "SELECT PdvCdx.PdvCdx_Plu AS aPlu, PdvPlu.PdvPlu_NomL AS aNomL, " & _
        "PdvPlu.PdvPlu_NomC AS aNomC, SUM(PdvCdx.PdvCdx_Can) AS aCan, " & _
        "SUM(PdvCdx.PdvCdx_Sub) AS aSub, PdvCdx.PdvCdx_Vod AS aVod, " & _
        "PdvCdx.PdvCdx_Fwd AS aFwd, PdvPlu.PdvPlu_Mod AS aMod, " & _
        "SUBSTRING(PdvCdx.PdvCdx_Plu, 1, 2) AS aCat, " & _
        "SUBSTRING(PdvCdx.PdvCdx_Plu, 1, 2) AS aCat2 " & _
        "FROM   PdvCdx INNER JOIN PdvPlu ON PdvCdx.PdvCdx_Plu = PdvPlu.PdvPlu_Cve " & _
        "WHERE (NOT (SUBSTRING(PdvCdx.PdvCdx_Plu, 1, 2) = '88')) " & _
        "GROUP BY PdvCdx.PdvCdx_Plu, PdvPlu.PdvPlu_NomL, PdvPlu.PdvPlu_NomC, " & _
        "PdvCdx.PdvCdx_Vod, PdvCdx.PdvCdx_Fwd, PdvPlu.PdvPlu_Mod, " & _
        "SUBSTRING(PdvCdx.PdvCdx_Plu, 1, 2) " & _
        "HAVING (NOT (PdvCdx.PdvCdx_Vod = 'V')) AND (NOT (PdvCdx.PdvCdx_Fwd = 'f')) " & _
        "AND (NOT (PdvPlu.PdvPlu_Mod = '1'))"
        Cargar_Plus()
        cnnBDCnr.ConnectionString = modstrCnnBDCNR
        ' The catalog connection stays open across the loop because Alta_pluPdv expects it open.
        cnnBDCnr.Open()
        For intK = 0 To davPlu.Count - 1
            Try
                strNumPlu = davPlu.Item(intK)("aPlu").Trim()
            Catch excNumPlu As Exception
                strNumPlu = ""
            End Try
            Try
                strNomPlu = davPlu.Item(intK)("aNomL").Trim()
            Catch excNomPlu As Exception
                strNomPlu = ""
            End Try
            Try
                strNcoPlu = davPlu.Item(intK)("aNomC").Trim()
            Catch excNcoPlu As Exception
                strNcoPlu = ""
            End Try
            Try
                dblCanPlu = davPlu.Item(intK)("aCan")
            Catch excCanPlu As Exception
                dblCanPlu = 0
            End Try
            Try
                dblImpPlu = davPlu.Item(intK)("aSub")
            Catch excImpPlu As Exception
                dblImpPlu = 0
            End Try
            ' A blank short name is replaced by the long name, so CnrPlu always gets a display
            ' name when one exists.
            If strNcoPlu = "" Then
                strNcoPlu = strNomPlu
            End If
            If strNumPlu <> "" Then
                Alta_pluPdv()
            End If
        Next intK
        cnnBDCnr.Close()
        cnnBDCnr.Dispose()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Strips quotes from both names, then inserts one sales row. A failure shows a message box for
    ''' that row, and the loop continues.
    ''' </summary>
    Private Sub Alta_pluPdv()
        Try
            strNomPlu = EliminaComillas(strNomPlu)
            strNcoPlu = EliminaComillas(strNcoPlu)
            strPlu = "INSERT INTO CnrPlu VALUES (@Num, @Nom, @Nco, @Can, @Imp)"
            dapPlu.InsertCommand = New SqlCommand(strPlu, cnnBDCnr)
            With dapPlu.InsertCommand.Parameters
                .AddWithValue("@Num", strNumPlu)
                .AddWithValue("@Nom", strNomPlu)
                .AddWithValue("@Nco", strNcoPlu)
                .AddWithValue("@Can", dblCanPlu)
                .AddWithValue("@Imp", dblImpPlu)
            End With
            strDatos = strPlu
            dapPlu.InsertCommand.ExecuteNonQuery()
        Catch excAltaPlu As Exception
            MessageBox.Show(excAltaPlu.Message)
        Finally
            dapPlu.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Entry point for the sales report. It locates the day's backup, checks that it is present,
    ''' then calculates and prints.
    ''' </summary>
    Private Sub Proc_imprimirVentaPdv()
        modPathVenta2 = "/SierraBDBak/Pdv"
        Asigna_camposPdv()
        If chkTrf.Checked Then
            Borrar_BkmmddaaaaPdv()
        End If
        ' intTotReg must be positive; otherwise the user is told that no branch address exists,
        ' and nothing else runs.
        If intTotReg > 0 Then
            ' Mid(CurDir(), 1, 2) keeps the drive, so on drive C: the archive is
            ' C:\TrfCnr\Baks\<strNum>-<modAno>.zip.
            strFue = Mid(CurDir(), 1, 2) & "\TrfCnr\Baks\" & strNum & "-" & modAno & ".zip"
            If File.Exists(strFue) Then
                Descompacta_BkPdvaaaammdd()
                strDes = mstrPathTrf & "\" & strBKaaaammdd
                ' If the yearly archive lacks the day's file, extraction leaves nothing, and the
                ' backup is fetched with Traer_BDPdv instead.
                If Not File.Exists(strDes) Then
                    Traer_BDPdv()
                End If
            Else
                Traer_BDPdv()
            End If
        Else
            MessageBox.Show("No existen sucursales URL", "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Valida_archivosTransfPdv() Then
            Calcular_ventaPdv()
            lblLoc.Text = strClave
            lblFecha.Text = dtpFecha.Value.Date
            ' The print dialog opens only when the calculation produced a nonzero total.
            If dblTotal <> 0 Then
                frmImp.ShowDialog()
            End If
        Else
            ' bolErrTransf picks between a communication error and a missing branch or date.
            If bolErrTransf Then
                strMensaje = "Error de comunicación al transferir archivos..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                strMensaje = "Seleccionar sucursal o la fecha solicitada, no existe..."
                MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
End Class
