' Saves one day's totals to the CnrCdx table, keyed by strClaveFecha, and manages the files in the
' transfer folder: it backs them up, restores and deletes them, runs SUMPOS32.exe to build a
' report and opens that report in Notepad. It also fills the CnrLoc grid and tracks the
' column-header sort direction. Lee_cdx sets bolExisteRegistro, and Actualiza_cdx uses that flag
' to choose between UPDATE and INSERT. The SQL text is passed through strCdx and strDatos to
' Actualiza_datos, which runs it. Every file routine first calls ChDir(mstrPathTrf), so the bare
' file names resolve inside the transfer folder.
Imports System.Management
Imports System.Security.Cryptography
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Actualiza_cdx()

        ' Lee_cdx has to run first, because the bolExisteRegistro flag it sets picks the branch
        ' below.
        Lee_cdx()
        If bolExisteRegistro Then
            Try
                ' Both paths round the values with Redondear before they are stored.
                Redondear()
                ' Only the row whose CnrCdx_ClaveFecha matches is changed, and dblTotalPago(4)
                ' goes into CnrCdx_Cor. The numbers and integers are turned into strings when they
                ' are passed to PreparaStr, so each one is sent quoted.
                strCdx = "UPDATE CnrCdx SET " &
                "CnrCdx_Clave = " & PreparaStr(strClave) & " ," &
                "CnrCdx_Fec = " & PreparaStr(strFechag) & " ," &
                "CnrCdx_Ven = " & PreparaStr(dblTotal) & " ," &
                "CnrCdx_Iva = " & PreparaStr(dblIva) & " ," &
                "CnrCdx_Abi = " & PreparaStr(dblAbierto) & " ," &
                "CnrCdx_Cor = " & PreparaStr(dblTotalPago(4)) & " ," &
                "CnrCdx_Can = " & PreparaStr(dblCancela) & " ," &
                "CnrCdx_Pro = " & PreparaStr(dblPropina) & " ," &
                "CnrCdx_Cue = " & PreparaStr(intTotCuentas) & " ," &
                "CnrCdx_Cli = " & PreparaStr(intTotClientes) & " ," &
                "CnrCdx_Plu = " & PreparaStr(intTotPlus) & " ," &
                "CnrCdx_Fod = " & PreparaStr(strFolioDe.ToString) & " ," &
                "CnrCdx_Foa = " & PreparaStr(strFolioA.ToString) & " " &
                "WHERE CnrCdx_ClaveFecha = " & PreparaStr(strClaveFecha)

                ' The statement is not run through dapCdx. Actualiza_datos builds its own command
                ' from strDatos on a fresh connection.
                dapCdx.UpdateCommand = New SqlCommand(strCdx, cnnBDCnr)

                strDatos = strCdx
                ' Errors from the execution are shown by Actualiza_datos and are not passed back
                ' here, so this Catch only sees failures from building the statement.
                Actualiza_datos()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                dapCdx.Dispose()
            End Try
        Else
            Try
                Redondear()
                ' The INSERT gives no column list, so the fourteen values have to match the
                ' table's column order: the key first, then the same thirteen values, in the same
                ' order, as the UPDATE sets.
                strCdx = "INSERT INTO CnrCdx VALUES (" &
                         PreparaStr(strClaveFecha) & "," &
                         PreparaStr(strClave) & "," &
                         PreparaStr(strFechag) & "," &
                         PreparaStr(dblTotal) & "," &
                         PreparaStr(dblIva) & "," &
                         PreparaStr(dblAbierto) & "," &
                         PreparaStr(dblTotalPago(4)) & "," &
                         PreparaStr(dblCancela) & "," &
                         PreparaStr(dblPropina) & "," &
                         PreparaStr(intTotCuentas) & "," &
                         PreparaStr(intTotClientes) & "," &
                         PreparaStr(intTotPlus) & "," &
                         PreparaStr(strFolioDe.ToString) & "," &
                         PreparaStr(strFolioA.ToString) & ")"

                dapCdx.InsertCommand = New SqlCommand(strCdx, cnnBDCnr)

                strDatos = strCdx
                Actualiza_datos()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                dapCdx.Dispose()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' bolExisteRegistro is reset before the connection opens, so a failed lookup never keeps the
    ''' previous day's value.
    ''' </summary>
    Private Sub Lee_cdx()

        bolExisteRegistro = False
        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()

            ' Only whether a row exists matters here. The reader is read once, and none of its
            ' columns are used.
            strCdx = "SELECT * FROM CnrCdx WHERE CnrCdx_ClaveFecha = " & PreparaStr(strClaveFecha)
            cmdDatos = New SqlCommand(strCdx, cnnBDCnr)
            darLeerTem = cmdDatos.ExecuteReader
            If darLeerTem.HasRows Then
                If darLeerTem.Read Then
                    bolExisteRegistro = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The reader, the command and the connection are all released here, so later methods
            ' can assign ConnectionString again and reopen cnnBDCnr.
            cmdDatos.Dispose()
            darLeerTem.Close()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Runs whatever is in strDatos as a non-query, so callers must set strDatos before they call
    ''' it. A failure shows a message box and goes no further.
    ''' </summary>
    Private Sub Actualiza_datos()

        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()

            cmdDatos = New SqlCommand(strDatos, cnnBDCnr)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmdDatos.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Works the same as Actualiza_datos, but through cnnBDCnr2 with the same connection string.
    ''' </summary>
    Private Sub Actualiza_datosPdv()

        Try
            cnnBDCnr2.ConnectionString = modstrCnnBDCNR
            cnnBDCnr2.Open()

            cmdDatos = New SqlCommand(strDatos, cnnBDCnr2)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmdDatos.Dispose()
            cnnBDCnr2.Close()
            cnnBDCnr2.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Each Kill has its own Try, so a missing file does not stop the ones after it. Only strPosb,
    ''' strPosbxxx, strOrder1 and strPluToCsv get a VA copy first. strOrder, strPposb, both strBK
    ''' names and strRpt are deleted with no backup.
    ''' </summary>
    Private Sub Borrar_archivos()

        'Borra los archivos en sucursal
        Respalda_ventaAnterior()
        ChDir(mstrPathTrf)
        Try
            Kill(strOrder)
        Catch ex As Exception
        End Try
        Try
            Kill(strPosb)
        Catch ex As Exception
        End Try
        Try
            Kill(strPosbxxx)
        Catch ex As Exception
        End Try
        Try
            Kill(strPposb)
        Catch ex As Exception
        End Try
        Try
            Kill(strOrder1)
        Catch ex As Exception
        End Try
        Try
            Kill(strPluToCsv)
        Catch ex As Exception
        End Try
        Try
            Kill(strBKmmddaaaa)
        Catch ex As Exception
        End Try
        Try
            Kill(strBKmmddaa)
        Catch ex As Exception
        End Try
        Try
            Kill(strRpt)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies go to the same folder with a "VA" prefix, e.g. POS-B to VAPOS-B. A missing
    ''' source is skipped silently.
    ''' </summary>
    Private Sub Respalda_ventaAnterior()

        'Respalda archivos anteriores
        ChDir(mstrPathTrf)
        Try
            ' If the target already exists, FileCopy replaces it, so an older VA copy is lost.
            FileCopy(strPosb, "VA" & strPosb)
        Catch ex As Exception
        End Try
        Try
            FileCopy(strPosbxxx, "VA" & strPosbxxx)
        Catch ex As Exception
        End Try
        Try
            FileCopy(strOrder1, "VA" & strOrder1)
        Catch ex As Exception
        End Try
        Try
            FileCopy(strPluToCsv, "VA" & strPluToCsv)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Restores three files and leaves strOrder1 alone. The VA copies are kept, so this can be run
    ''' more than once.
    ''' </summary>
    Private Sub Restaura_PosB()

        'Restaura archivos
        ChDir(mstrPathTrf)
        Try
            FileCopy("VA" & strPosb, strPosb)
        Catch ex As Exception
        End Try
        Try
            FileCopy("VA" & strPosbxxx, strPosbxxx)
        Catch ex As Exception
        End Try
        Try
            FileCopy("VA" & strPluToCsv, strPluToCsv)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Restores all four backed-up files and then deletes the VA copies.
    ''' </summary>
    Private Sub Restaura_ventaAnterior()

        'Restaura archivos
        ChDir(mstrPathTrf)
        Try
            FileCopy("VA" & strPosb, strPosb)
        Catch ex As Exception
        End Try
        Try
            FileCopy("VA" & strPosbxxx, strPosbxxx)
        Catch ex As Exception
        End Try
        Try
            FileCopy("VA" & strOrder1, strOrder1)
        Catch ex As Exception
        End Try
        Try
            FileCopy("VA" & strPluToCsv, strPluToCsv)
        Catch ex As Exception
        End Try
        ' Once this deletion runs, a second restore has nothing left to copy back.
        Borra_archivosVentaAnterior()

    End Sub

    ''' <summary>
    ''' Uses the same four names that Respalda_ventaAnterior copies, each with its own Try so a
    ''' missing copy is skipped.
    ''' </summary>
    Private Sub Borra_archivosVentaAnterior()

        'Borra archivos
        ChDir(mstrPathTrf)
        Try
            Kill("VA" & strPosb)
        Catch ex As Exception
        End Try
        Try
            Kill("VA" & strPosbxxx)
        Catch ex As Exception
        End Try
        Try
            Kill("VA" & strOrder1)
        Catch ex As Exception
        End Try
        Try
            Kill("VA" & strPluToCsv)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Exhibe_reporte()

        'Verifica si existe archivo
        ChDir(mstrPathTrf)
        ' Dir returns an empty string when no file matches, so a missing report stops here before
        ' Notepad is started.
        If Dir(strRpt) = "" Then
            MessageBox.Show("No existe el reporte.." & strRpt, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            proLoc = New Process
            proLoc.StartInfo.FileName = "notepad.exe"
            proLoc.StartInfo.Arguments = strRpt
            proLoc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            proLoc.Start()
            ' WaitForExit blocks the form until the user closes Notepad.
            proLoc.WaitForExit()
            proLoc.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Crear_sumpos checks the transferred files first and only runs SUMPOS32.exe when all four are
    ''' present. The report it writes to strRpt is the file that Exhibe_reporte opens.
    ''' </summary>
    Private Sub Crear_sumpos()

        'Verifica archivos transferidos
        Cursor.Current = Cursors.WaitCursor
        If Not Valida_archivosTransf() Then
            MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            'Crea archivo sumpos
            frmTraerArchivos = New frmCnr_Transf
            frmTraerArchivos.Show("Generando reporte...")

            Try
                ChDir(mstrPathTrf)
                proLoc = New Process
                proLoc.StartInfo.FileName = "SUMPOS32.exe"
                ' The arguments are the POS-B file after -F, the order file after -Q, report
                ' number 01, and the output file after -P, giving "-F <strPosb> -Q <strOrder1>
                ' -RPT 01 -P <strRpt>".
                proLoc.StartInfo.Arguments = "-F " & strPosb & " -Q " & strOrder1 & " -RPT 01 -P " & strRpt
                proLoc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                proLoc.Start()
                proLoc.WaitForExit()
                proLoc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
            End Try

            ' The progress form closes even when starting the process failed, because the Catch
            ' does not rethrow.
            frmTraerArchivos.Close()
        End If
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sorting cycle: the first header click ever sets Asc. A second click on the same column
    ''' switches between Desc and Asc, and a click on a different column goes back to Asc. For
    ''' example, clicking column 2 three times gives Asc, Desc, Asc, and then clicking column 3
    ''' gives Asc. strSort ends up as "&lt;MappingName&gt; &lt;direction&gt;".
    ''' </summary>
    Private Sub Orden_grid()

        Dim pto As Point = grdLoc.PointToClient(Cursor.Position)
        Dim hti As DataGrid.HitTestInfo = grdLoc.HitTest(pto)

        If hti.Type = DataGrid.HitTestType.ColumnHeader Then

            intColAnt = intCol
            intCol = hti.Column

            If strColSort = "" Then
                strColSort = "Asc"
            Else
                If intColAnt = intCol Then
                    If strColSort = "Desc" Then
                        strColSort = "Asc"
                    Else
                        strColSort = "Desc"
                    End If
                Else
                    strColSort = "Asc"
                End If
            End If

            intCol = hti.Column
            strSort = grdLoc.TableStyles(0).GridColumnStyles(intCol).MappingName & " " & strColSort
            intRenglon = 0
        End If

        ' This runs for any click, header or not, so the current grid row becomes the selection
        ' that Asigna_campos works on.
        intRenglon = grdLoc.CurrentRowIndex
        grdLoc.Select(intRenglon)
        intSel = intRenglon

        Asigna_campos()

    End Sub

    ''' <summary>
    ''' Fills the "TblGrid" table from CnrLoc and binds it to grdLoc. DataGridTableStyle1 is added
    ''' only once, which avoids adding a duplicate style on each refresh.
    ''' </summary>
    Private Sub Exhibe_grid()

        Try

            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()

            strLoc = "SELECT * FROM CnrLoc "
            dapLoc = New SqlDataAdapter(strLoc, cnnBDCnr)
            dasLoc = New DataSet
            dapLoc.Fill(dasLoc, "TblGrid")

            If Not dasLoc Is Nothing Then
                grdLoc.DataSource = dasLoc.Tables("TblGrid")
                If Not grdLoc.TableStyles.Contains(DataGridTableStyle1) Then grdLoc.TableStyles.Add(DataGridTableStyle1)
                davLoc = dasLoc.Tables("TblGrid").DefaultView

                ' CurrentRowIndex is -1 when the grid has no current row. Otherwise the earlier
                ' selection intSel is selected again.
                If grdLoc.CurrentRowIndex <> -1 Then
                    grdLoc.Select(intSel)
                    grdLoc.CurrentRowIndex = intSel
                End If

                intTotReg = davLoc.Count

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapLoc.Dispose()
            dasLoc.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

        ' This runs after the Finally and reads davLoc, which is set only when the fill above
        ' succeeds.
        lblSuc.Text = davLoc.Count.ToString

    End Sub

    Private Sub Tool_tips()

        'Despliega ayuda
        ToolTip1.SetToolTip(grdLoc, "Doble click en registro para calcular venta" & Chr(13) & "Click en columna para ordenar")

    End Sub

    ''' <summary>
    ''' Returns "" when the connection is already open or when opening works. Otherwise it returns
    ''' the exception text. The Finally closes the connection either way, so this only tests whether
    ''' a connection can be made.
    ''' </summary>
    Public Function PruebaConexion_BDcnr(Optional UserName As String = "", Optional Password As String = "", Optional DataSource As String = "") As String

        If cnnBDCnr.State <> ConnectionState.Open Then
            Try
                cnnBDCnr.ConnectionString = modstrCnnBDCNR
                cnnBDCnr.Open()
                Return "" 'conectó 
            Catch ex As Exception
                MessageBox.Show("No puede abrir la Base de Datos " & Chr(13) & cnnBDCnr.Database, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ex.Message 'No conectó.
            Finally
                cnnBDCnr.Close()
                cnnBDCnr.Dispose()
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' A blank or all-whitespace value becomes the unquoted word NULL. Any other value has each
    ''' single quote doubled and is then trimmed and wrapped in quotes. For example, " a'b " becomes
    ''' 'a''b'.
    ''' </summary>
    Private Function PreparaStr(strValor As String) As String
        If strValor.Trim = "" Then
            Return "NULL"
        Else
            strValor = Replace(strValor, "'", "''")
            Return "'" & strValor.Trim & "'"
        End If
    End Function

    ''' <summary>
    ''' Unlike PreparaStr, this removes single quotes instead of doubling them and does not wrap the
    ''' result in quotes. A blank value still comes back as the text NULL.
    ''' </summary>
    Private Function EliminaComillas(strValor As String) As String
        If strValor.Trim = "" Then
            Return "NULL"
        Else
            Return Replace(strValor, "'", "").Trim
        End If
    End Function

    ''' <summary>
    ''' Checks the four files in order and stops at the first one missing. strMensaje starts as the
    ''' success text and is replaced on a failure. Crear_sumpos shows it only when this returns
    ''' False.
    ''' </summary>
    Private Function Valida_archivosTransf() As Boolean

        'Verifica que fueron transferidos
        strMensaje = "Archivos transferidos correctamente..."

        ChDir(mstrPathTrf)
        If Dir(strOrder1) = "" Then
            strMensaje = "Error al transferir archivos..."
            Valida_archivosTransf = False
            Exit Function
        End If

        If Dir(strPosb) = "" Then
            strMensaje = "Error al transferir archivos..."
            Valida_archivosTransf = False
            Exit Function

        End If

        If Dir(strPosbxxx) = "" Then
            strMensaje = "Error al transferir archivos..."
            Valida_archivosTransf = False
            Exit Function

        End If

        If Dir(strPluToCsv) = "" Then
            strMensaje = "Error al transferir archivo..."
            Valida_archivosTransf = False
            Exit Function

        End If
        Valida_archivosTransf = True

    End Function

End Class
