' Supports the main form's startup: it spins a logo, upgrades the database schema, builds the
' connection string, prepares local transfer folders and reads license and settings files.
' Verifica_Version drives the schema upgrade through a one-column version table whose text holds
' one flag character per step, reading it with Leer_TablaVersion and running each statement
' through Actualiza_BDCnr. All database helpers share cnnBDCnr, cmdVersion and dapVersion, opening
' and disposing the connection on every call, so they must run one after another. The shared
' bolError flag carries success from one helper to the next. The license and settings readers
' decrypt the first line of a file and cut it into fixed-width fields.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Definiciones"

#End Region

#Region "Variables Globales"

    ''' <summary>
    ''' Set by Leer_TablaVersion to True when the version query returns no rows, so
    ''' Verifica_Version0 can tell an empty table from a missing one; it keeps its previous value
    ''' when the query throws.
    ''' </summary>
    Private bolVersionVacia As Boolean

#End Region

#Region " FUNCIONES PROPIAS "

    ''' <summary>
    ''' Draws PicLogoF's image rotated by the current angle into PicLogo, one degree more per tick;
    ''' past 360 the timer stops, so each activation by Timer2 makes one full turn.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Rotación
        'https://www.vbforums.com/showthread.php?458296-Rotating-an-image-in-a-PictureBox
        strRota = intIr
        ' The frame uses the angle before the increment; after a reset to 1 the frames run 1 to
        ' 360, and the tick that draws 360 leaves intIr at 361 and stops the timer.
        intIr = intIr + 1

        ' Create one Bitmap object. Make it the original plus enough
        ' room to see the whole rotated and scaled image.
        Dim old_bm As New Bitmap(PicLogoF.Image)
        ' Width and height are Singles, but the Point corners below hold integers, so each
        ' assignment converts implicitly.
        Dim wid As Single = old_bm.Width
        Dim hgt As Single = old_bm.Height

        ' Make the PointF array that defines the image's corners.
        Dim corners() As Point = { _
            New Point(0, 0), _
            New Point(wid, 0), _
            New Point(0, hgt), _
            New Point(wid, hgt)}

        ' Translate to center the bounding box at the origin.
        Dim mid_x As Single = wid / 2
        Dim mid_y As Single = hgt / 2
        Dim i As Long
        ' Centers the image on the origin so it rotates about its middle; a 100x60 image gets
        ' corners (-50,-30), (50,-30), (-50,30), (50,30).
        For i = 0 To 3
            corners(i).X -= mid_x
            corners(i).Y -= mid_y
        Next i

        ' Rotate.
        Dim theta As Single = Single.Parse(strRota) * Math.PI / 180.0
        Dim sin_theta As Single = CSng(Math.Sin(theta))
        Dim cos_theta As Single = CSng(Math.Cos(theta))
        Dim X As Single
        Dim Y As Single
        For i = 0 To 3
            X = corners(i).X
            Y = corners(i).Y
            ' Rotates each corner, rounding to whole pixels; at 90 degrees sin is 1 and cos is 0,
            ' so (X,Y) becomes (Y,-X) and (-50,-30) becomes (-30,50).
            corners(i).X = CInt(X * cos_theta + Y * sin_theta)
            corners(i).Y = CInt(-X * sin_theta + Y * cos_theta)
        Next i

        ' Translate so X >= 0 and Y >= 0 for all corners.
        Dim xmin, ymin As Single
        ' Because the box is centered, the smallest X and Y are minus half the rotated width and
        ' height, which is what sizes the new bitmap.
        xmin = corners(0).X
        ymin = corners(0).Y
        For i = 1 To 3
            If xmin > corners(i).X Then xmin = corners(i).X
            If ymin > corners(i).Y Then ymin = corners(i).Y
        Next i

        ' Shifts all corners into non-negative coordinates so they fall inside the new bitmap.
        For i = 0 To 3
            corners(i).X -= xmin
            corners(i).Y -= ymin
        Next i

        ' Create the result Bitmap.
        Dim new_bm As New Bitmap( _
            CInt(-2 * xmin), _
            CInt(-2 * ymin))

        ' Draw the result onto the output Bitmap.
        Dim gr As Graphics = Graphics.FromImage(new_bm)
        ' DrawImage with three points maps them to the image's upper-left, upper-right and
        ' lower-left corners and infers the fourth, which matches the order the corners were built
        ' in.
        ReDim Preserve corners(2)
        gr.DrawImage(old_bm, corners)
        gr.Dispose()
        old_bm.Dispose()

        ' Display the result, releasing the previous frame.
        Dim old_image As Image = PicLogo.Image
        PicLogo.Image = new_bm
        If Not old_image Is Nothing Then old_image.Dispose()

        If intIr > 360 Then
            Timer1.Enabled = False
            intIr = 1
        End If

    End Sub

    ''' <summary>
    ''' Counts ticks between rotations; after a reset to 1 the counter reaches intSegundos after
    ''' intSegundos - 1 ticks, then restarts Timer1.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        intJr = intJr + 1
        If intJr = intSegundos Then
            Timer1.Enabled = True
            intJr = 1
        End If

    End Sub

    ''' <summary>
    ''' The first-run setup and the earlier upgrade step run before the flag-driven steps below.
    ''' </summary>
    Private Sub Verifica_Version()

        Verifica_Version0()
        Verifica_Version1()

        ' Rereads the vector into strVector and resets bolError; if the read fails, this step is
        ' skipped.
        Leer_TablaVersion()

        If Not bolError Then
            ' Each character of the vector marks one upgrade step; "1" means the step has been
            ' applied. The flag is written only after all of that step's statements have run, so
            ' an interrupted or failed step is repeated.
            If Mid(strVector, 2, 1) <> "1" Then
                ' Step 2 widens text columns and adds CnrTem_Tip; CnrLoc_UrlVideo, created as
                ' char(50) during first-run setup, becomes char(80) here.
                strVersion = "ALTER TABLE CnrCat ALTER COLUMN CnrCat_Nom char(150)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrCat ALTER COLUMN CnrCat_Nco char(40)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrLoc ALTER COLUMN CnrLoc_Nom char(80)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrLoc ALTER COLUMN CnrLoc_Url char(80)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrLoc ALTER COLUMN CnrLoc_UrlVideo char(80)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrPlu ALTER COLUMN CnrPlu_Nom char(150)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrPlu ALTER COLUMN CnrPlu_Nco char(80)"
                Actualiza_BDCnr()
                strVersion = "ALTER TABLE CnrTem ADD CnrTem_Tip char(1)"
                Actualiza_BDCnr()

                ' The Mid statement replaces one character in place and keeps the length, so
                ' "000…" becomes "010…". The UPDATE has no WHERE clause, so it rewrites every row
                ' of the table, which the first-run setup fills with one row.
                Mid(strVector, 2, 1) = "1"
                strVersion = "UPDATE CnrVersion SET CnrVersion_Vector = " & PreparaStr(strVector)
                Actualiza_BDCnr()
            End If
        End If

        ' Reading again clears bolError when a row comes back, so a failure in step 2 does not
        ' stop step 3 from running.
        Leer_TablaVersion()

        If Not bolError Then
            If Mid(strVector, 3, 1) <> "1" Then
                strVersion = "ALTER TABLE CnrLoc ADD CnrLoc_Pdv char(1)"
                Actualiza_BDCnr()
                Mid(strVector, 3, 1) = "1"
                strVersion = "UPDATE CnrVersion SET CnrVersion_Vector = " & PreparaStr(strVector)
                Actualiza_BDCnr()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs whatever statement the caller left in strVersion, so the caller must set strVersion
    ''' before each call.
    ''' </summary>
    Private Sub Actualiza_BDCnr()

        ' After a failed statement the rest of the step, and the flag that marks it applied, are
        ' skipped until Leer_TablaVersion reads the vector again.
        If bolError Then Exit Sub

        ' The connection string is set before every Open because each helper closes and disposes
        ' the shared connection in its Finally.
        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
            bolError = False
        Catch ex As Exception
            bolError = True
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and failure alike, leaving the shared connection closed for the next
            ' helper.
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Handles a first run: creates the version table if needed, inserts an all-zero vector and
    ''' adds the video column.
    ''' </summary>
    Private Sub Verifica_Version0()

        Leer_TablaVersion()
        ' bolError is set both when the table is missing and when it has no rows; both cases are
        ' handled as a first run, and only a missing table is created.
        If bolError Then
            If bolVersionVacia Then bolError = False Else Crear_TablaVersion()
            If Not bolError Then
                ' Runs only when the table had no row or was just created, so the zero vector is
                ' inserted once.
                Crear_VectorVersion()
                Agrega_ColumnaVideoCamara()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the first column of the first row into strVector, trimmed because the column is
    ''' fixed-width char. It sets bolError False when a row is read, and True when there are no rows
    ''' or the query throws.
    ''' </summary>
    Private Sub Leer_TablaVersion()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "SELECT * FROM CnrVersion"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            darVersion = cmdVersion.ExecuteReader
            bolVersionVacia = Not darVersion.HasRows

            If darVersion.HasRows Then
                If darVersion.Read Then
                    bolError = False
                    ' A NULL value makes GetString throw, which the Catch turns into bolError =
                    ' True.
                    strVector = darVersion.GetString(0).Trim()
                End If
            Else
                bolError = True
            End If

        Catch ex As Exception
            bolError = True

        Finally
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the version table with a single char(100) column, room for one flag per upgrade
    ''' step.
    ''' </summary>
    Private Sub Crear_TablaVersion()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "CREATE TABLE CnrVersion (CnrVersion_Vector char(100))"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
            bolError = False
        Catch ex As Exception
            bolError = True
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    Private Sub Crear_VectorVersion()

        ' A vector of 100 zeros matches the column width, so every position that Mid reads or
        ' writes exists and starts as not applied.
        strVectorZero = StrDup(100, "0")

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "INSERT INTO CnrVersion VALUES (" & PreparaStr(strVectorZero) & ")"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            ' Failures show a message but leave bolError unchanged.
            cmdVersion.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current strVector back, the same statement the upgrade steps run inline.
    ''' </summary>
    Private Sub Modifica_VectorVersion()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "UPDATE CnrVersion SET CnrVersion_Vector = " & PreparaStr(strVector)
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.UpdateCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds the video URL column at char(50); errors, for example when the column already exists,
    ''' only show a message.
    ''' </summary>
    Private Sub Agrega_ColumnaVideoCamara()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "ALTER TABLE CnrLoc ADD CnrLoc_UrlVideo char(50)"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a datetime column to CnrTem and reports the result through bolError.
    ''' </summary>
    Private Sub Agrega_ColumnaFechaMinima()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "ALTER TABLE CnrTem ADD CnrTem_FecMin datetime"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
            bolError = False
        Catch ex As Exception
            bolError = True
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a view over CnrCdx with short aliases and the day of the month taken from
    ''' CnrCdx_Fec.
    ''' </summary>
    Private Sub Crear_vwVta()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strVersion = "CREATE VIEW vwVta AS SELECT CnrCdx_Clave AS Aloc, CnrCdx_Fec AS Afec, CnrCdx_Ven AS aVen, DAY(CnrCdx_Fec) AS aDia FROM CnrCdx"
            cmdVersion = New SqlCommand(strVersion, cnnBDCnr)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDCnr)
            cmdVersion.ExecuteNonQuery()
            bolError = False
        Catch ex As Exception
            bolError = True
            MessageBox.Show(ex.Message)
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the connection string for catalog BDCnr from modSvrSql and modPswSql after
    ''' Leer_servidor runs, then shows the connection type and server on the form's labels. With
    ''' pooling off, each Close ends the physical connection.
    ''' </summary>
    Private Sub Define_conexion()
        claLic.Leer_servidor()
        modstrBDCNR = "BDCnr"
        modstrCnnBDCNR = "Data Source=" & modSvrSql & ";User ID=sa;Password=" & modPswSql & ";Initial Catalog=" & modstrBDCNR & ";POOLING=FALSE"
        Asigna_modCnx()
        modNomSvr = strNomSvr
        Conexion.Text = strNomSvr
        Servidor.Text = modSvrSql
    End Sub

    ''' <summary>
    ''' Maps the access code to a connection mode and label: "010010" gives 0/Local, "010110" gives
    ''' 1/Red, "011010" gives 2/Internet; any other code falls back to 0/Local.
    ''' </summary>
    Private Sub Asigna_modCnx()

        Select Case modAccBd
            Case "010010"
                modCnx = 0
                strNomSvr = "Local"
            Case "010110"
                modCnx = 1
                strNomSvr = "Red"
            Case "011010"
                modCnx = 2
                strNomSvr = "Internet"
            Case Else
                modCnx = 0
                strNomSvr = "Local"
        End Select

    End Sub

    ''' <summary>
    ''' Mid(CurDir(), 1, 2) takes the drive of the current folder, so "C:\App" yields "C:\TrfCnr".
    ''' MkDir throws when a folder exists and the error is swallowed, so repeated runs are harmless;
    ''' parents are created before children.
    ''' </summary>
    Private Sub Validar_CarpetaTrf()

        Try
            MkDir(Mid(CurDir(), 1, 2) & "\TrfCnr")
        Catch ex As Exception
        End Try

        Try
            MkDir(Mid(CurDir(), 1, 2) & "\TrfCnr\Baks")
        Catch ex As Exception
        End Try

        Try
            MkDir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf")
        Catch ex As Exception
        End Try

        ' Dir returns "" when the file is absent, so each file is copied only when missing and
        ' existing copies are left alone. FileCopy errors are not caught here and reach the
        ' caller.
        If Dir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\SNC_Export.exe", FileAttribute.Normal) = "" Then
            strArchOrigen = strPF & strDirZalvirio & "\Comunicación Remota\TrfCnr\Transf\SNC_Export.exe"
            strArchDestino = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\SNC_Export.exe"
            FileCopy(strArchOrigen, strArchDestino)
        End If

        If Dir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\POSB_CSV", FileAttribute.Normal) = "" Then
            strArchOrigen = strPF & strDirZalvirio & "\Comunicación Remota\TrfCnr\Transf\POSB_CSV"
            strArchDestino = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\POSB_CSV"
            FileCopy(strArchOrigen, strArchDestino)
        End If

        If Dir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\SUMPOS32.exe", FileAttribute.Normal) = "" Then
            strArchOrigen = strPF & strDirZalvirio & "\Comunicación Remota\TrfCnr\Transf\SUMPOS32.exe"
            strArchDestino = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\SUMPOS32.exe"
            FileCopy(strArchOrigen, strArchDestino)
        End If

        If Dir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\notepad.exe", FileAttribute.Normal) = "" Then
            strArchOrigen = strPF & strDirZalvirio & "\Comunicación Remota\TrfCnr\Transf\notepad.exe"
            strArchDestino = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\notepad.exe"
            FileCopy(strArchOrigen, strArchDestino)
        End If

        If Dir(Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\wget.exe", FileAttribute.Normal) = "" Then
            ' This file comes from a different source folder under strPF than the others.
            strArchOrigen = strPF & "\Utilerias Sierra\Utilerias de Base de Datos SQL\wget.exe"
            strArchDestino = Mid(CurDir(), 1, 2) & "\TrfCnr\Transf\wget.exe"
            FileCopy(strArchOrigen, strArchDestino)
        End If

    End Sub

    ''' <summary>
    ''' In mode 1 the PC license is accepted without a check. Otherwise it calls Licencia_MacAdr,
    ''' looks for mLicPc among modLicMacAdr(1) to (10) and stops at the first match.
    ''' </summary>
    Private Sub Leer_mLicPc()
        bolExisteLicPc = False

        If modCnx <> 1 Then
            claLicMacAdr.Licencia_MacAdr()

            For intI = 1 To 10
                If modLicMacAdr(intI) = mLicPc Then
                    bolExisteLicPc = True
                    Exit Sub
                End If
            Next

            ' When the first scan finds nothing and strVerSO compares at or above "6" as a string,
            ' a second lookup runs and the same ten slots are scanned again.
            If strVerSO >= "6" Then
                claLicMacAdrVista.Licencia_MacAdrVista()

                For intI = 1 To 10
                    If modLicMacAdr(intI) = mLicPc Then
                        bolExisteLicPc = True
                        Exit Sub
                    End If
                Next
            End If
        Else
            bolExisteLicPc = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the number of non-null CnrLoc_Clave values as text in strNumLoc; on failure strNumLoc
    ''' keeps its previous value.
    ''' </summary>
    Private Sub Calcular_localizaciones()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strLoc = "SELECT COUNT(CnrLoc_Clave) FROM CnrLoc"

            cmdLoc = New SqlCommand(strLoc, cnnBDCnr)
            strNumLoc = cmdLoc.ExecuteScalar().ToString()
        Catch ex As Exception
            MessageBox.Show("Error al calcular número de sucursales: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdLoc.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    Public Function PruebaConexion_BDAut(Optional ByVal UserName As String = "", Optional ByVal Password As String = "", Optional ByVal DataSource As String = "") As String
        ' Esta función establece la conexión con la base de datos indicado.
        ' Devuelve "" si la conexión pudo establecerse con la base de datos indicada.
        ' En caso de error devuelve la descripción del mismo.

        If cnnBDAut.State <> ConnectionState.Open Then
            ' When the connection is already open it returns "" without testing. Otherwise the
            ' Finally still runs after Return, so a successful test leaves the connection closed
            ' and disposed.
            Try
                cnnBDAut.ConnectionString = strCnnBDAut
                cnnBDAut.Open()
                Return ""

            Catch ex As System.Exception
                Return ex.Message

            Finally
                cnnBDAut.Close()
                cnnBDAut.Dispose()
            End Try
        End If
        Return ""
    End Function

    Private Sub Crear_carpeta()

        ' CreateDirectory also creates any missing parent folders of strCarpReport.
        If Not Directory.Exists(strCarpReport) Then
            Directory.CreateDirectory(strCarpReport)
        End If

    End Sub

    Private Sub Leer_LicenciaTemporal()
        ' Reads a fixed key file on the current drive and decrypts its first line. Mid is 1-based,
        ' so the key is characters 1 to 6, the company name 7 to 86 and the code 87 to 94.
        strLicencia = Mid(CurDir(), 1, 2) & "\WinLic\SS000000.key"
        Try
            objStreamReader = New StreamReader(strLicencia)
            strLinea = objStreamReader.ReadLine()
            objDesencriptado = FuncCls.DecryptPassword(strLinea)
            strLinea = objDesencriptado.ToString
            ' The key read here names the file that Leer_Licencia_SSkey opens, so this method must
            ' run first.
            modClaveLicencia = Mid(strLinea, 1, 6).Trim()
            modNombreEmpresa = Mid(strLinea, 7, 80).Trim()
            modCodigo = Mid(strLinea, 87, 8).Trim()
            objStreamReader.Close()
        Catch ex As Exception
            If objStreamReader IsNot Nothing Then objStreamReader.Close()
            MessageBox.Show(ex.Message.ToString() & Chr(13) & "Licencia temporal.", "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Leer_Licencia_SSkey()

        ' The file name is built from modClaveLicencia, for example key "123456" gives
        ' "SS123456.key" under modPathLics.
        strLicencia = modPathLics & "\SS" & modClaveLicencia & ".key"

        Try
            objStreamReader = New StreamReader(strLicencia)
            strLinea = objStreamReader.ReadLine()
            objDesencriptado = FuncCls.DecryptPassword(strLinea)
            strLinea = objDesencriptado.ToString
            ' Fields come from fixed positions in the decrypted line: 710 for six characters, 103
            ' and 153 for fifty, 707 for three, 87 and 95 for eight. Mid returns "" for positions
            ' past the end of a shorter line.
            mLicAutPc = Mid(strLinea, 710, 6).Trim
            modLicPc = Mid(strLinea, 710, 6).Trim
            modAutorizaciones = Mid(strLinea, 103, 50).Trim
            modAutorizacionesDemo = Mid(strLinea, 153, 50).Trim
            modCnr = Mid(strLinea, 707, 3).Trim
            mCod = Mid(strLinea, 87, 8).Trim
            mCve = Mid(strLinea, 95, 8).Trim

            objStreamReader.Close()
            ' Set only after every field was read, so any exception leaves mExisteLicSs False.
            mExisteLicSs = True
        Catch ex As Exception
            mExisteLicSs = False
            MessageBox.Show(ex.Message.ToString(), "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the settings file and splits its decrypted first line into ten-character fields at
    ''' positions 1, 11, 21, up to 81.
    ''' </summary>
    Private Sub Leer_SsDat()
        ' These fields are cleared first so a failed read leaves them empty; mPswBd, mPswSrv and
        ' mFecVal keep their previous values.
        mPswUsr = ""
        mPswDoc = ""
        mPswSft = ""
        mPswUti = ""
        mPswSql = ""
        mPswLic = ""

        strVerSft = strPF & strDirUti & "ss.dat"

        Try
            objStreamReader = New StreamReader(strVerSft)
            strLinea = objStreamReader.ReadLine()
            objDesencriptado = FuncCls.DecryptPassword(strLinea)
            strLinea = objDesencriptado.ToString
            mPswUsr = Mid(strLinea, 1, 10).Trim()
            mPswDoc = Mid(strLinea, 11, 10).Trim()
            mPswSft = Mid(strLinea, 21, 10).Trim()
            mPswUti = Mid(strLinea, 31, 10).Trim()
            mPswSql = Mid(strLinea, 41, 10).Trim()
            mPswBd = Mid(strLinea, 51, 10).Trim()
            mPswSrv = Mid(strLinea, 61, 10).Trim()
            mPswLic = Mid(strLinea, 71, 10).Trim()
            mFecVal = Mid(strLinea, 81, 10).Trim()
            ' Both URLs put the user and a password before mSvr in the form user:password@server.
            mstrPathSvrSqlSft = "http://" & mPswUsr & ":" & mPswSft & "@" & mSvr
            mstrUrl = "http://" & mPswUsr & ":" & mPswDoc & "@" & mSvr

            objStreamReader.Close()
        Catch ex As Exception
            ' Errors are swallowed without a message; the stream is closed if it was opened.
            If objStreamReader IsNot Nothing Then objStreamReader.Close()
        End Try

    End Sub

#End Region

End Class
