Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paso 1 del vector de versión: CnrTem_FecMin y la vista vwVta.
    ''' </summary>
    Private Sub Verifica_Version1()
        Leer_TablaVersion()
        If Not bolError And Mid(strVector, 1, 1) <> "1" Then
            Agrega_ColumnaFechaMinima()
            If Not bolError Then Crear_vwVta()
            If Not bolError Then
                Mid(strVector, 1, 1) = "1"
                Modifica_VectorVersion()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lee el renglón de CnrTem: la venta instalada, la fecha mínima y el tipo de transferencia.
    ''' </summary>
    Private Sub Leer_parametrosTem()
        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            darLeerTem = New SqlCommand("SELECT * FROM CnrTem", cnnBDCnr).ExecuteReader()
            If darLeerTem.Read() Then
                strClaveTem = darLeerTem("CnrTem_Clave").ToString().Trim()
                lblLoc.Text = darLeerTem("CnrTem_Loc").ToString().Trim()
                If Not IsDBNull(darLeerTem("CnrTem_Fec")) Then lblFecha.Text = CDate(darLeerTem("CnrTem_Fec")).Date
                If Not IsDBNull(darLeerTem("CnrTem_FecMin")) Then modFechaMin = CDate(darLeerTem("CnrTem_FecMin")).Date
                mTip = IIf(darLeerTem("CnrTem_Tip").ToString().Trim() = "1", "1", "0")
            End If
            darLeerTem.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try
        chkPdv.Checked = (mTip = "1")
    End Sub

    Private Sub Borrar_plus()
        strCnr = "TRUNCATE TABLE CnrPlu "
        Borrar_Tabla()
    End Sub

    ''' <summary>
    ''' Llena CnrPlu con la venta del día por PLU (columnas 31 a 35) de los renglones de detalle
    ''' de strOrder1, con las mismas reglas que Calcular_venta; los nombres vienen de strPluToCsv.
    ''' </summary>
    Private Sub Crea_plus()
        Dim dicNombres As Dictionary(Of String, String()) = Leer_PluToCsv()
        Dim dicPlus As New SortedDictionary(Of String, Double())
        Borrar_plus()
        Try
            FileOpen(1, mstrPathTrf + "\" + strOrder1, OpenMode.Input)
            While Not EOF(1)
                strLinea = LineInput(1)
                If Mid(strLinea, 9, 1) = "1" And Mid(strLinea, 122, 1) <> "f" And Mid(strLinea, 30, 1) <> "V" And Mid(strLinea, 31, 1) <> "9" Then
                    strNumPlu = Mid(strLinea, 31, 5)
                    If Not dicPlus.ContainsKey(strNumPlu) Then dicPlus.Add(strNumPlu, New Double() {0, 0})
                    If Mid(strLinea, 66, 1) = "." Then
                        dicPlus(strNumPlu)(0) += Val(Mid(strLinea, 61, 8))
                    Else
                        dicPlus(strNumPlu)(0) += Val(Mid(strLinea, 29, 1))
                    End If
                    dicPlus(strNumPlu)(1) += Val(Mid(strLinea, 70, 8))
                End If
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            FileClose(1)
        End Try
        cnnBDCnr.ConnectionString = modstrCnnBDCNR
        cnnBDCnr.Open()
        For Each strNumPlu In dicPlus.Keys
            strNomPlu = ""
            If dicNombres.ContainsKey(strNumPlu) Then strNomPlu = dicNombres(strNumPlu)(1)
            strNcoPlu = strNomPlu
            dblCanPlu = dicPlus(strNumPlu)(0)
            dblImpPlu = dicPlus(strNumPlu)(1)
            Alta_pluPdv()
        Next
        cnnBDCnr.Close()
        cnnBDCnr.Dispose()
    End Sub

    ''' <summary>
    ''' Renglones de strPluToCsv por número de PLU: número, nombre y hasta tres precios separados
    ''' por comas (el número en las columnas 1-5 y el nombre en las 7-18).
    ''' </summary>
    Private Function Leer_PluToCsv() As Dictionary(Of String, String())
        Dim dicNombres As New Dictionary(Of String, String())
        Try
            FileOpen(1, mstrPathTrf + "\" + strPluToCsv, OpenMode.Input)
            While Not EOF(1)
                Dim strCampos() As String = Split(LineInput(1) & ",,,,", ",")
                For intI = 0 To 4
                    strCampos(intI) = strCampos(intI).Trim()
                Next
                strCampos(0) = Format(Val(strCampos(0)), "00000")
                dicNombres(strCampos(0)) = strCampos
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            FileClose(1)
        End Try
        Return dicNombres
    End Function

    ''' <summary>
    ''' Llena CnrCat con los PLU de strPluToCsv, como Crear_CatPlus lo hace desde BDPdv.
    ''' </summary>
    Private Sub Crear_CnrCat()
        strCnr = "TRUNCATE TABLE CnrCat "
        Borrar_Tabla()
        cnnBDCnr.ConnectionString = modstrCnnBDCNR
        cnnBDCnr.Open()
        For Each strCampos() As String In Leer_PluToCsv().Values
            ' La clave es el número del PLU, sin ceros a la izquierda, como la guarda Crear_CatPlus.
            strNumPlu = CStr(Val(strCampos(0)))
            strNomPlu = EliminaComillas(strCampos(1))
            strNcoPlu = strNomPlu
            decPr1Plu = Val(strCampos(2))
            decPr2Plu = Val(strCampos(3))
            decPr3Plu = Val(strCampos(4))
            Alta_CatPlu()
        Next
        cnnBDCnr.Close()
        cnnBDCnr.Dispose()
    End Sub

    ''' <summary>
    ''' Pasa a modAnalisis las cifras que exhiben los paneles, para el reporte 1.
    ''' </summary>
    Private Sub Asigna_variables_modulo()
        modAnalisis = New DataTable("Analisis")
        modAnalisis.Columns.Add("Concepto")
        modAnalisis.Columns.Add("Importe")
        modAnalisis.Columns.Add("Porcentaje")
        modAnalisis.Rows.Add("Sucursal", strClave & " " & strNombre, dtpFecha.Value.ToShortDateString())
        For intI = 1 To 8
            modAnalisis.Rows.Add(ctrlSupT(intI).Text, ctrlVtaSup(intI).Text, ctrlPSup(intI).Text)
        Next
        For intI = 1 To 9
            modAnalisis.Rows.Add("Localidad " & intI, ctrlVtaLoc(intI).Text, ctrlPloc(intI).Text)
        Next
        For intI = 1 To 24
            modAnalisis.Rows.Add("Hora " & intI, ctrlVtaHora(intI).Text, ctrlPHora(intI).Text)
        Next
        For intI = 1 To 9
            modAnalisis.Rows.Add("Pago 9" & intI, ctrlPago(intI).Text, ctrlPPago(intI).Text)
        Next
        modAnalisis.Rows.Add("Venta", lblVentaTotal.Text, "")
        modAnalisis.Rows.Add("Iva", lblIva.Text, lblPIva.Text)
        modAnalisis.Rows.Add("Cancelaciones", lblCancela.Text, lblPcancela.Text)
        modAnalisis.Rows.Add("Abierto", lblAbierto.Text, lblPAbierto.Text)
        modAnalisis.Rows.Add("Propina", lblPropina.Text, lblPPropina.Text)
        modAnalisis.Rows.Add("Cuentas", lblCuentas.Text, lblPrmCta.Text)
        modAnalisis.Rows.Add("Clientes", lblClientes.Text, lblPrmCli.Text)
        modAnalisis.Rows.Add("Plus", lblPlus.Text, lblPrmPlu.Text)
        modAnalisis.Rows.Add("Folios", lblFolioDe.Text, lblFolioA.Text)
    End Sub

End Class
