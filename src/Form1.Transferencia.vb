' Fetches and installs one store's sales files for the date chosen in dtpFecha, then records the
' load in the CnrLoc and CnrTem tables. Asigna_campos must run first, because it fills the shared
' fields (store number, archive names, date strings) that the other steps read.
' ProcesoTraer_archivos first looks for the day's BK zip inside the store's yearly archive in
' mstrPathBak. When that zip is absent, it downloads the zip or today's loose POS files from the
' store URL, unpacks them into mstrPathTrf and, once Valida_archivosTransf accepts them, updates
' dates and runs the Crea_plus, Crear_CnrCat and Crear_back steps. bolErrTransf carries success or
' failure between these steps, and most file helpers work through ChDir(mstrPathTrf) with relative
' names.
Option Strict Off
Option Explicit On
Imports ComponentAce.Compression.Archiver
Imports ComponentAce.Compression.Libs.ZLib
Imports System.IO
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Variables "

    'Variables para buscar el archivo Order y Pos-b en el Servidor


#End Region

    ''' <summary>
    ''' Brings in the sale for the current selection, then opens frmPlus modally only when the
    ''' transferred files pass validation; ProcesoConsultar_catalogo follows the same path with
    ''' frmCatPlus.
    ''' </summary>
    Private Sub ProcesoConsultar_plus()

        ProcesoTraer_venta()
        If Valida_archivosTransf() = True Then
            frmPlus.ShowDialog()
        End If
    End Sub
    Private Sub ProcesoConsultar_catalogo()

        ProcesoTraer_venta()
        If Valida_archivosTransf() = True Then
            frmCatPlus.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Handles both Click and DoubleClick, so a double click also reorders the grid and resyncs
    ''' chkPdv from the strPdv flag. Any strPdv other than "1" unchecks the box.
    ''' </summary>
    Private Sub grdLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.DoubleClick, grdLoc.Click
        Orden_grid()

        If strPdv = "1" Then
            chkPdv.Checked = True
        Else
            chkPdv.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Computes the sale from the files already in place: mTip "0" takes the plain calculation, "1"
    ''' the Pdv one, and any other value computes nothing. When validation fails, the message shown
    ''' is whatever strMensaje last held.
    ''' </summary>
    Private Sub grdLoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.DoubleClick
        If Valida_archivosTransf() = True Then
            Inicia_camposCalcular()
            Select Case mTip
                Case "0"
                    Proc_calcularVenta()
                Case "1"
                    Proc_calcularVentaPdv()
            End Select

        Else
            MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' The order matters: Descompacta_Bkmmddaaaa tries the local yearly archive first and sets
    ''' bolErrTransf only when the day's zip did not come out, so the network download in
    ''' Traer_archivos runs just in that case. After this, bolErrTransf False means the needed files
    ''' are in mstrPathTrf.
    ''' </summary>
    Private Sub ProcesoTraer_archivos()

        Borrar_archivos()
        Descompacta_Bkmmddaaaa()

        If bolErrTransf = True Then
            Traer_archivos()
        End If

        If bolErrTransf = False Then
            ' A sale for today arrives as loose files, so only Order is renamed to Order1. An
            ' earlier day's files are unpacked from its BK zip, and a missing Pos-b is filled from
            ' the Pposb copy.
            If CDate(dtpFecha.Text) = DateTime.Today Then
                CopiaOrder_a_Order1()
            Else
                Descompacta_Bk()
                If Dir(strPosb) = "" Then
                    Copiar_pposb()
                End If
            End If
            Try
                ' Mid(CurDir(),1,2) keeps just the drive of the current directory, so "C:" gives
                ' C:\Pos\POS-B. Copy failures are ignored, so a missing POS-B does not stop the
                ' load.
                strFue = mstrPathTrf & "\POS-B"
                strDes = Mid(CurDir(), 1, 2) & "\Pos\POS-B"
                FileCopy(strFue, strDes)
            Catch ex As Exception

            End Try
            Try
                strFue = mstrPathTrf & "\POS-B.XXX"
                strDes = Mid(CurDir(), 1, 2) & "\Pos\POS-B.XXX"
                FileCopy(strFue, strDes)
            Catch ex As Exception

            End Try

            Crear_AscB()

            ' Restaura_PosB is tried once when validation fails; the second check decides whether
            ' the load is recorded and the later steps run.
            If Valida_archivosTransf() = False Then
                Restaura_PosB()
            End If

            If Valida_archivosTransf() = True Then
                Actualiza_fecha()
                Crea_plus()
                Crear_CnrCat()
                Crear_back()

                Exhibe_grid()

                CopiarOrder1_Pos()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies Order1, Pos-b and Pos-b.xxx into strDestino, creating the folder when absent. The
    ''' source names are relative, so they resolve against whatever current directory the previous
    ''' steps left. All three copies share one Try, so one failure shows its message and skips the
    ''' remaining copies.
    ''' </summary>
    Private Sub CopiarOrder1_Pos()
        ExisteCarpeta = Directory.Exists(strDestino)
        If ExisteCarpeta = False Then
            Try
                MkDir(strDestino)
            Catch ex As Exception

            End Try
        End If
        Try
            strFuente = "order1.que"

            FileCopy(strFuente, strDestino & "\order1.que")

            strFuente = "pos-b"

            FileCopy(strFuente, strDestino & "\pos-b")

            strFuente = "pos-b.xxx"

            FileCopy(strFuente, strDestino & "\pos-b.xxx")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Computes the sale only when lblLoc and lblFecha, which Actualiza_tem sets after a successful
    ''' load, match the selected store and date as text and the files still validate. Any mismatch
    ''' leaves a "bring it?" prompt in strMensaje and goes to ProcesoTraer_venta instead.
    ''' </summary>
    Private Sub Proceso_CalcularVenta()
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
    End Sub
    ''' <summary>
    ''' Must run before the transfer steps, since it fills the shared fields they read. With no
    ''' selected row (index -1), nothing changes and the previous values stay.
    ''' </summary>
    Private Sub Asigna_campos()
        If grdLoc.CurrentRowIndex <> -1 Then
            strClave = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Clave").ToString()

            strNombre = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Nom").ToString().Trim()

            strUrl = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Url").ToString().Trim()
            modPathUrl = strUrl

            strUrlVideo = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_UrlVideo").ToString().Trim()

            modFecha = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Fec").ToString().Trim()
            modHora = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Hor").ToString().Trim()
            modClave = strClave
            modNombre = strNombre

            modClaveRpt = strClave
            modNombreRpt = strNombre

            ' CInt needs a numeric store key; key "5" becomes "005", the prefix of the yearly
            ' archive name.
            strNum = Format(CInt(strClave), "000")

            strPdv = davLoc(grdLoc.CurrentRowIndex).Item("cnrLoc_Pdv").ToString().Trim()

            ' For 3 March 2024 this gives strFechaBk "03032024" and strFechaBk2 "030324". It also
            ' gives strFechaCdx "20240303", strBKmmddaaaa "BK03032024.zip", strBKmmddaa
            ' "BK030324.zip", and strClaveFecha "005/20240303" for store 5.
            strFechaBk = Format(dtpFecha.Value.Month, "00") & Format(dtpFecha.Value.Day, "00") & dtpFecha.Value.Year
            strFechaBk2 = Format(dtpFecha.Value.Month, "00") & Format(dtpFecha.Value.Day, "00") & Mid(dtpFecha.Value.Year, 3, 2)

            strFechaCdx = dtpFecha.Value.Year & Format(dtpFecha.Value.Month, "00") & Format(dtpFecha.Value.Day, "00")

            strBKmmddaaaa = "BK" & strFechaBk & ".zip"

            strBKmmddaa = "BK" & strFechaBk2 & ".zip"

            strClaveFecha = strNum & "/" & strFechaCdx
            ' An empty pattern gives the default date text, which Proceso_CalcularVenta compares
            ' as text with lblFecha.
            strFecha = Format(dtpFecha.Value.Date, "")
            strFechag = Format(dtpFecha.Value.Date, "yyyyMMdd")

            strHora = TimeOfDay.ToLongTimeString
        End If
    End Sub
    ''' <summary>
    ''' Moves the day's BK zip from mstrPathTrf into the store's yearly archive in mstrPathBak,
    ''' creating that archive on first use. The loose zip is deleted only after the add succeeded.
    ''' </summary>
    Private Sub Crear_back()
        ChDir(mstrPathTrf)
        ' Today's sale comes as loose files, so there is no day's zip to archive yet.
        If Dir(strBKmmddaaaa) = "" Then Exit Sub

        Try
            ' Mid(strBKmmddaaaa,7,4) picks the year out of "BKmmddyyyy.zip", so BK03032024.zip for
            ' store 5 goes into 005-2024.zip.
            strZip = mstrPathBak & "\" & strNum & "-" & Mid(strBKmmddaaaa, 7, 4) & ".zip"
            ZipForge1.FileName = strZip

            If Dir(strZip) = "" Then
                ZipForge1.OpenArchive(FileMode.Create)

                ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir
                ZipForge1.AddFiles(strBKmmddaaaa)
            Else
                ZipForge1.OpenArchive(FileMode.Open)
                ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir
                ZipForge1.AddFiles(strBKmmddaaaa)

            End If

        Catch ex As Exception
            ' The day's file is kept when it could not be archived.
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            ' CloseArchive runs even when opening failed.
            ZipForge1.CloseArchive()
        End Try

        Try
            Kill(strBKmmddaaaa)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Unpacks Order1, Pos-b, Pos-b.xxx and Pposb from the day's BK zip into mstrPathTrf. An
    ''' exception skips the remaining extractions and is otherwise ignored; ProcesoTraer_archivos
    ''' then checks Pos-b with Dir.
    ''' </summary>
    Private Sub Descompacta_Bk()
        ChDir(mstrPathTrf)

        strZip = mstrPathTrf & "\" & strBKmmddaaaa

        Try
            ZipForge1.FileName = strZip
            ZipForge1.OpenArchive(FileMode.Open)

            ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir

            ZipForge1.ExtractFiles(strOrder1)
            ZipForge1.ExtractFiles(strPosb)
            ZipForge1.ExtractFiles(strPosbxxx)
            ZipForge1.ExtractFiles(strPposb)

        Catch ex As Exception

        Finally
            ZipForge1.CloseArchive()
        End Try

    End Sub
    ''' <summary>
    ''' Extracts the day's zip from the local yearly archive into mstrPathTrf. bolErrTransf ends
    ''' True whenever that zip is not on disk afterwards, whether the archive was missing, lacked
    ''' the entry or failed to open.
    ''' </summary>
    Private Sub Descompacta_Bkmmddaaaa()
        ChDir(mstrPathTrf)
        bolErrTransf = False

        Try
            strZip = mstrPathBak & "\" & strNum & "-" & Mid(strBKmmddaaaa, 7, 4) & ".zip"
            ZipForge1.FileName = strZip

            ZipForge1.OpenArchive(FileMode.Open)

            ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir
            ZipForge1.ExtractFiles(strBKmmddaaaa)

        Catch ex As Exception

        Finally
            ZipForge1.CloseArchive()
        End Try

        If Dir(strBKmmddaaaa) = "" Then
            bolErrTransf = True
        End If

    End Sub
    ''' <summary>
    ''' Removes the day's zip entry from the store's yearly archive. bolErrTransf is reset to False,
    ''' and errors while opening or deleting are ignored.
    ''' </summary>
    Private Sub Borrar_Bkmmddaaaa()
        ChDir(mstrPathTrf)
        bolErrTransf = False

        Try
            strZip = mstrPathBak & "\" & strNum & "-" & Mid(strBKmmddaaaa, 7, 4) & ".zip"

            ZipForge1.FileName = strZip
            ZipForge1.OpenArchive(FileMode.Open)

            ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir
            ZipForge1.DeleteFiles(strBKmmddaaaa)

        Catch ex As Exception

        Finally
            ZipForge1.CloseArchive()
        End Try

    End Sub
    Private Sub Borrar_BkmmddaaaaPdv()
        ChDir(mstrPathTrf)
        bolErrTransf = False

        Try
            ' Takes the year part of the archive name from characters 3 to 6 of strBKaaaammdd,
            ' where Borrar_Bkmmddaaaa uses characters 7 to 10 of strBKmmddaaaa.
            strZip = mstrPathBak & "\" & strNum & "-" & Mid(strBKaaaammdd, 3, 4) & ".zip"

            ZipForge1.FileName = strZip
            ZipForge1.OpenArchive(FileMode.Open)

            ZipForge1.BaseDir = mstrPathTrf 'Carpeta origen que se coloca al comprimir
            ZipForge1.DeleteFiles(strBKaaaammdd)

        Catch ex As Exception

        Finally
            ZipForge1.CloseArchive()
        End Try

    End Sub
    ''' <summary>
    ''' Renames the day's zip by dropping the BK prefix, so BK03032024.zip becomes 03032024.zip. The
    ''' original is deleted even when the copy raised an error.
    ''' </summary>
    Private Sub Copiar_bk()
        ChDir(mstrPathTrf)

        Try
            FileCopy(strBKmmddaaaa, strFechaBk & ".zip")
        Catch ex As Exception

        End Try
        Try
            Kill(strBKmmddaaaa)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets Pposb stand in as Pos-b and then removes Pposb; both steps ignore errors.
    ''' </summary>
    Private Sub Copiar_pposb()
        ChDir(mstrPathTrf)

        Try
            FileCopy(strPposb, strPosb)
        Catch ex As Exception

        End Try

        Try
            Kill(strPposb)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Turns today's downloaded Order into Order1, the name the later steps use.
    ''' </summary>
    Private Sub CopiaOrder_a_Order1()
        ChDir(mstrPathTrf)

        Try
            FileCopy(strOrder, strOrder1)
        Catch ex As Exception

        End Try
        Try
            Kill(strOrder)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' bolErrTransf starts True and is cleared only when every needed file arrived. For today,
    ''' Pos-b.xxx, Pos-b and Order are fetched in that order, each only if the one before it exists;
    ''' for an earlier date, only the BK zip is fetched.
    ''' </summary>
    Private Sub Traer_archivos()
        ChDir(mstrPathTrf)

        bolErrTransf = True
        If CDate(dtpFecha.Text) = DateTime.Today Then
            Try
                modArchHtp = strPosbxxx
                Traer_Archivo()
                ChDir(mstrPathTrf)
                If System.IO.File.Exists(strPosbxxx) = True Then
                    modArchHtp = strPosb
                    Traer_Archivo()
                    ChDir(mstrPathTrf)
                    If System.IO.File.Exists(strPosb) = True Then
                        modArchHtp = strOrder
                        Traer_Archivo()
                        ChDir(mstrPathTrf)
                        If System.IO.File.Exists(strOrder) = True Then
                            bolErrTransf = False
                        End If
                    End If
                End If
            Catch ex As Exception
                bolErrTransf = True
            End Try
        Else
            Try
                modArchHtp = strBKmmddaaaa
                Traer_Archivo()
                If System.IO.File.Exists(strBKmmddaaaa) = True Then
                    bolErrTransf = False
                End If
            Catch ex As Exception
                bolErrTransf = True
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Builds the source URL from strUrl, then strPathPos for today or strPathBakPos for earlier
    ''' dates, then the file name in modArchHtp. The file is saved under the same name in
    ''' mstrPathTrf. The download shows progress UI, uses a 500 ms connection timeout, overwrites,
    ''' passes empty credentials and throws if cancelled.
    ''' </summary>
    Private Sub Traer_Archivo()

        bolError = False
        ChDir(mstrPathTrf)

        If CDate(dtpFecha.Text) = DateTime.Today Then 'TRAER EL ARCHIVO DEL DIA ACTUAL
            strFue = strUrl & strPathPos & modArchHtp
            strDes = mstrPathTrf & "\" & modArchHtp
        Else 'TRAER EL ARCHIVO DE DIAS ANTERIORES
            strFue = strUrl & strPathBakPos & modArchHtp
            strDes = mstrPathTrf & "\" & modArchHtp
        End If

        Try
            My.Computer.Network.DownloadFile(strFue, strDes, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)

            If Dir(strDes) = "" Then
                MessageBox.Show("No localizó la venta solicitada, o" & Chr(13) & "No se estableció comunicación con el Servidor.", "Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bolError = True
            End If
        Catch ex As Exception
            bolError = True
        End Try

        ' On any failure the destination file is deleted, so the callers' File.Exists checks see
        ' the failure.
        If bolError = True Then
            Try
                Kill(strDes)
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub Inicia_osProgressBar()
    End Sub
    Private Sub Termina_osProgressBar()
    End Sub
    ''' <summary>
    ''' Stamps the store's CnrLoc row with the load date (yyyyMMdd) and time. The SQL text is built
    ''' by concatenating PreparaStr results and is handed to Actualiza_datos through strDatos.
    ''' Actualiza_tem runs afterwards even if this update failed.
    ''' </summary>
    Private Sub Actualiza_fecha()
        Try
            strLoc = "UPDATE CnrLoc SET CnrLoc_Fec = " & PreparaStr(strFechag) & " ,CnrLoc_Hor = " & PreparaStr(strHora) & " WHERE CnrLoc_Clave = " & PreparaStr(strClave)
            dapLoc.UpdateCommand = New SqlCommand(strLoc, cnnBDCnr)

            strDatos = strLoc
            Actualiza_datos()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapLoc.Dispose()
        End Try

        modFecha = strFecha
        modHora = strHora

        Actualiza_tem()

    End Sub

    ''' <summary>
    ''' Records the loaded store and date in the CnrTem row keyed by strClaveTem, then sets lblLoc
    ''' and lblFecha. Proceso_CalcularVenta checks these labels to know which sale is installed.
    ''' </summary>
    Private Sub Actualiza_tem()
        Try
            strTem = "UPDATE CnrTem SET CnrTem_Loc = " & PreparaStr(strClave) & " ,CnrTem_Fec = " & PreparaStr(strFechag) & " WHERE CnrTem_Clave = " & PreparaStr(strClaveTem.ToString)
            dapTem.UpdateCommand = New SqlCommand(strTem, cnnBDCnr)

            strDatos = strTem
            Actualiza_datos()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapTem.Dispose()
        End Try

        lblLoc.Text = strClave
        lblFecha.Text = dtpFecha.Value.Date

    End Sub
    ''' <summary>
    ''' Writes the selected date, as yyyyMMdd, into CnrTem_FecMin of the same CnrTem row.
    ''' </summary>
    Private Sub Actualiza_FecMin()
        Try
            strTem = "UPDATE CnrTem SET CnrTem_FecMin = " & PreparaStr(strFechag) & " WHERE CnrTem_Clave = " & PreparaStr(strClaveTem.ToString)
            dapTem.UpdateCommand = New SqlCommand(strTem, cnnBDCnr)

            strDatos = strTem
            Actualiza_datos()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapTem.Dispose()
        End Try


    End Sub
    ''' <summary>
    ''' Rounds the totals, then writes them into the store's CnrLoc row together with the account,
    ''' client and PLU counts and the folio range. Actualiza_cdx runs whether or not the update
    ''' succeeded. dblTotalPago(4) is stored as CnrLoc_Cor.
    ''' </summary>
    Private Sub Actualiza_venta()
        Try
            Redondear()

            strLoc = "UPDATE CnrLoc SET CnrLoc_Ven = " & PreparaStr(dblTotal) _
            & " ,CnrLoc_Iva = " & PreparaStr(dblIva) _
            & " ,CnrLoc_Abi = " & PreparaStr(dblAbierto) _
            & " ,CnrLoc_Cor = " & PreparaStr(dblTotalPago(4)) _
            & " ,CnrLoc_Can = " & PreparaStr(dblCancela) _
            & " ,CnrLoc_Pro = " & PreparaStr(dblPropina) _
            & " ,CnrLoc_Cue = " & PreparaStr(intTotCuentas) _
            & " ,CnrLoc_Cli = " & PreparaStr(intTotClientes) _
            & " ,CnrLoc_Plu = " & PreparaStr(intTotPlus) _
            & " ,CnrLoc_Fod = " & PreparaStr(strFolioDe.ToString) _
            & " ,CnrLoc_Foa = " & PreparaStr(strFolioA.ToString) _
            & " WHERE CnrLoc_Clave = " & PreparaStr(strClave)
            dapLoc.UpdateCommand = New SqlCommand(strLoc, cnnBDCnr)

            strDatos = strLoc
            Actualiza_datos()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dapLoc.Dispose()
        End Try

        Actualiza_cdx()


    End Sub
    ''' <summary>
    ''' Rounds each amount in place to four decimals, so 12.345678 becomes 12.3457; Math.Round's
    ''' default sends exact midpoints to the even digit.
    ''' </summary>
    Private Sub Redondear()
        dblTotal = Math.Round(dblTotal, 4)
        dblIva = Math.Round(dblIva, 4)
        dblAbierto = Math.Round(dblAbierto, 4)
        dblTotalPago(4) = Math.Round(dblTotalPago(4), 4)
        dblCancela = Math.Round(dblCancela, 4)
        dblPropina = Math.Round(dblPropina, 4)

    End Sub

End Class
