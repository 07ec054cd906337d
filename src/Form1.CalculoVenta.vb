' Reads a fixed-width sales export line by line, adds up check headers, item details, payments and
' voids into form-level totals, and then fills the form's labels with amounts and percentages.
' Calcular_venta drives the run: it clears fields and labels, counts lines for the progress bar,
' loads supercategory names from a second export, parses the sales file, and then shows the
' results in its Finally block. All routines share state through form fields, such as the total
' arrays, intLinea, strLinea and file number 1. Each file is opened and closed in turn, so two of
' them are never open at once.
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports SelviRo.dllInstServSierra

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Calcular_venta "
    ''' <summary>
    ''' The order of the calls matters. Inicia_camposCalcular blanks strSupT, so the names must be
    ''' loaded after it. Calcula_registros must set intMax before Parametros_ProgressBar uses it as
    ''' the bar's Maximum.
    ''' </summary>
    Private Sub Calcular_venta()

        ' The wait cursor covers all the file passes below and is restored only after the progress
        ' form closes.
        Cursor.Current = Cursors.WaitCursor

        frmTraerArchivos = New frmCnr_Transf
        frmTraerArchivos.Show("Análisis de la venta...")

        ' Runs before Obtener_nombres_supercategorias, because this reset clears the strSupT names
        ' that routine then fills.
        Inicia_camposCalcular()
        Calcula_registros()
        Obtener_nombres_supercategorias()
        ' Called after the line count so that one PerformStep per line lands exactly on intMax.
        Parametros_ProgressBar()

        Try
            ' File number 1 is reused here. This open works only because Calcula_registros and
            ' Obtener_nombres_supercategorias close it in their Finally blocks.
            FileOpen(1, mstrPathTrf + "\" + strOrder1, OpenMode.Input)
            While Not EOF(1)
                strLinea = LineInput(1)
                ' Steps once for every line read, including the skipped first line, so the bar
                ' keeps pace with the count made by Calcula_registros.
                PBar1.PerformStep()

                intLinea += 1
                ' intLinea was reset to 0 by Obtener_nombres_supercategorias, so the first line
                ' becomes 1 and is skipped. Only later lines are parsed.
                If intLinea > 1 Then
                    ' Column 9 holds the record type. Lines with any value other than "0" or "1"
                    ' add nothing.
                    If Mid(strLinea, 9, 1) = "0" Then ' --> Cabecera 
                        Try
                            ' A header with 0 or blank clients counts as 1, so the per-client
                            ' average still includes every check.
                            intClientes = Val(Mid(strLinea, 28, 2)) ' clientes 
                            If intClientes = 0 Then
                                intClientes = 1 ' Minimo 1 cliente x cuenta
                            End If

                            ' IVA and the amount in columns 70-77 are summed per header.
                            ' Exhibe_venta adds dblIva to sales and adds dblCambio to payment type
                            ' 1.
                            dblIva += Val(Mid(strLinea, 54, 8)) ' iva introducido
                            dblCambio += Val(Mid(strLinea, 70, 8)) ' subtotal introducido

                            ' This is a direct text-to-number conversion, not Val. A non-numeric
                            ' field throws and jumps to the empty Catch, which skips the rest of
                            ' this header.
                            dblSubtotalx = Mid(strLinea, 46, 8) ' subtotal de la cuenta: sin incluir iva
                            intTotClientes += intClientes ' acumula clientes
                            intTotCuentas += 1 ' acumula cuenta
                            dblTotalx += dblSubtotalx ' acumula subtotal sin incluir iva de la cuenta

                            ' Para calcular los folios:
                            strB40 = Mid(strLinea, 95, 4)
                            ' Turns the four characters in columns 95-98 into a six-digit decimal
                            ' folio held in strB10.
                            Convertir_Base40_a_Base10()
                            strFolio = strB10
                            ' strFolioSt "1" means no folio has been seen since the reset. The
                            ' first header seeds the low folio, and strFolioA already starts at
                            ' "0".
                            If strFolioSt = "1" Then
                                strFolioDe = strFolio
                                strFolioSt = "2"
                            End If
                            ' Padding to six digits keeps text order equal to numeric order for
                            ' folios below 1,000,000. The running minimum and maximum then give
                            ' the folio range.
                            If strFolio < strFolioDe Then
                                strFolioDe = strFolio
                            End If
                            If strFolio > strFolioA Then
                                strFolioA = strFolio
                            End If
                        Catch ex As Exception

                        End Try
                    ElseIf Mid(strLinea, 9, 1) = "1" Then ' --> Detalle
                        ' Lines marked "f" are left out of every total below, including payments
                        ' and cancellations.
                        If Mid(strLinea, 122, 1) <> "f" Then ' no toma cantidades facturadas

                            ' Column 30 "V" sends the line to the void branch. Otherwise, column
                            ' 31 is a supercategory digit, or "9" for a payment.
                            If Mid(strLinea, 30, 1) <> "V" Then
                                If Mid(strLinea, 31, 1) <> "9" Then

                                    Try
                                        ' The item amount in columns 70-77 goes into the grand
                                        ' total before the locality and hour checks. A failure
                                        ' after this line leaves it counted.
                                        dblSubtotal = Val(Mid(strLinea, 70, 8)) ' subtotal de la venta
                                        dblTotal += dblSubtotal ' acumula venta subtotal

                                        intLoc = Mid(strLinea, 111, 1) ' toma la localidad
                                        intHor = Mid(strLinea, 5, 2) ' toma la hora

                                        ' Out-of-range values are clamped. Locality 0 or 10+ goes
                                        ' to 1, and hour "00" or "24" goes to slot 24. For
                                        ' example, "07" stays 7.
                                        If intLoc < 1 Or intLoc > 9 Then
                                            intLoc = 1
                                        End If
                                        If intHor < 1 Or intHor > 23 Then
                                            intHor = 24
                                        End If

                                        dblTotalLoc(intLoc) += dblSubtotal ' acumula venta x localidad
                                        dblTotalHor(intHor) += dblSubtotal ' acumula venta x hora 
                                        ' The supercategory comes from the same column 31 digit
                                        ' that was tested against "9" above.
                                        intK = Val(Mid(strLinea, 31, 1)) ' supercategorias
                                        dblTotalSup(intK) += dblSubtotal ' acumula por supercategoria
                                        ' When column 66 holds a period, the quantity is the
                                        ' 8-character field at column 61. Otherwise it is the
                                        ' single digit at column 29. CInt rounds half to even, so
                                        ' 2.5 counts as 2 and 3.5 as 4.
                                        If Mid(strLinea, 66, 1) = "." Then ' acumula platillos vendidos para la prima por plato
                                            intTotPlus += CInt(Val(Mid(strLinea, 61, 8)))
                                        Else
                                            intTotPlus += CInt(Val(Mid(strLinea, 29, 1)))
                                        End If
                                    Catch ex As Exception

                                    End Try
                                Else ' es un pago

                                    Try
                                        dblSubtotal = Val(Mid(strLinea, 70, 8)) ' subtotal del pago
                                        ' The payment category comes from column 32, and the
                                        ' payment amount goes into that category's bucket.
                                        intK = Val(Mid(strLinea, 32, 1)) ' suma pagos x categoria 
                                        dblTotalPago(intK) += dblSubtotal ' acumula por categoria de pago

                                        dblProp = Val(Mid(strLinea, 62, 8)) ' monto de la propina
                                        ' A tip larger than its payment is discarded. For example,
                                        ' a payment of 100 with a tip of 150 adds 0 to the tips.
                                        If dblProp > dblSubtotal Then
                                            dblProp = 0
                                        End If

                                        ' A column-45 value of 3 keeps the tip out of dblPropina,
                                        ' although the payment itself was already added above.
                                        If Val(Mid(strLinea, 45, 1)) <> 3 Then ' se toma la propina incluida
                                            dblPropina += dblProp
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            Else
                                ' Only voided item lines count here, not voided payments. They add
                                ' to cancellations only when the fields at columns 91-94 and
                                ' 123-126 differ.
                                If Mid(strLinea, 31, 1) <> "9" Then ' si va a la carcaza
                                    strIni = Mid(strLinea, 91, 4)
                                    strFin = Mid(strLinea, 123, 4)
                                    If strIni <> strFin Then
                                        dblCancela += Val(Mid(strLinea, 70, 8))
                                    End If
                                End If
                            End If
                        End If


                    End If
                End If
            End While
        Catch ex As Exception
            ' Any read error ends the loop. The Finally block still shows whatever totals were
            ' gathered up to that point.
            MessageBox.Show(ex.Message)
        Finally
            PBar1.Visible = False
            ' Uses only the accumulated fields, not the open file, so it can run before FileClose.
            Exhibe_venta()
            FileClose(1)
            Actualiza_venta()
            Exhibe_grid()
            Asigna_variables_modulo()
        End Try

        ' Closes the progress form that was opened at the start.
        frmTraerArchivos.Close()
        Cursor.Current = Cursors.Default

    End Sub
#End Region

#Region " Exhibe_venta "
    ''' <summary>
    ''' Turns the accumulators into label text. Sales shares are taken against dblTotal, the pre-IVA
    ''' item sum, and payment shares against dblTotalIva. It changes dblTotalPago(1) and dblPagos,
    ''' so calling it twice without a reset would count them twice.
    ''' </summary>
    Private Sub Exhibe_venta()


        ' With no item sales, all fields and labels are reset and a notice is shown. This early
        ' exit also keeps every division below away from a zero dblTotal.
        If dblTotal = 0 Then
            Inicia_camposCalcular()
            strMensaje = "No tiene venta registrada "
            MessageBox.Show(strMensaje, "Comunicación remota", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' Sales plus IVA, used as the denominator for payment shares.
            dblTotalIva = dblTotal + dblIva
        End If


        ' Exhibe las supercategorias
        For intI = 1 To 8
            ' The names come from strSupT, which Obtener_nombres_supercategorias filled earlier.
            ctrlSupT(intI).Text = strSupT(intI).ToString ' Lee la denominación de la supercategoria
            If dblTotalSup(intI) = 0 Then
                ctrlVtaSup(intI).Text = ""
                ctrlPSup(intI).Text = ""
            Else
                ctrlVtaSup(intI).Text = Format(dblTotalSup(intI), "#,##0.00")
                If dblTotal = 0 Then
                    ctrlPSup(intI).Text = ""
                ElseIf dblTotalSup(intI) = 0 Then
                    ctrlPSup(intI).Text = ""
                Else
                    ' For example, 250 in a supercategory out of a 1,000 total shows "25.0%".
                    ctrlPSup(intI).Text = Format(dblTotalSup(intI) / dblTotal, "##0.0%")
                End If
            End If
        Next

        ' Exhibe las localidades
        For intI = 1 To 9
            If dblTotalLoc(intI) = 0 Then

                ctrlVtaLoc(intI).Text = ""
                ctrlPloc(intI).Text = ""
            Else
                ctrlVtaLoc(intI).Text = Format(dblTotalLoc(intI), "#,##0.00")
                If dblTotal = 0 Then
                    ctrlPloc(intI).Text = ""
                ElseIf dblTotalLoc(intI) = 0 Then
                    ctrlPloc(intI).Text = ""
                Else
                    ctrlPloc(intI).Text = Format(dblTotalLoc(intI) / dblTotal, "##0.0%")
                End If
            End If
        Next

        ' Exhibe las horas
        For intI = 1 To 24
            If dblTotalHor(intI) = 0 Then
                ctrlVtaHora(intI).Text = ""
                ctrlPHora(intI).Text = ""
                ' Slot 24 also shows dblTotalHor(0) when it is nonzero. Both slots use the same
                ' label, so this value replaces whatever slot 24 would show.
                If intI = 24 Then
                    If dblTotalHor(0) <> 0 Then
                        ctrlVtaHora(intI).Text = Format(dblTotalHor(0), "#,##0.00")
                        ctrlPHora(intI).Text = Format(dblTotalHor(0) / dblTotal, "##0.0%")
                    End If
                End If

            Else
                ctrlVtaHora(intI).Text = Format(dblTotalHor(intI), "#,##0.00")
                If dblTotal = 0 Then
                    ctrlPHora(intI).Text = ""
                Else
                    If dblTotalHor(intI) = 0 Then
                        ctrlPHora(intI).Text = ""
                    Else
                        ctrlPHora(intI).Text = Format(dblTotalHor(intI) / dblTotal, "##0.0%")
                    End If
                    ' Same override for the case where slot 24 has its own amount: a nonzero slot
                    ' 0 replaces it.
                    If intI = 24 And dblTotalHor(0) <> 0 Then
                        ctrlVtaHora(intI).Text = Format(dblTotalHor(0), "#,##0.00") ' Suma customers
                        ctrlPHora(intI).Text = Format(dblTotalHor(0) / dblTotal, "##0.0%")
                    End If
                End If
            End If
        Next

        ' Exhibe los pagos
        dblTotalPago(1) = dblTotalPago(1) + dblCambio - dblPropina
        For intI = 1 To 9
            If dblTotalPago(intI) = 0 Then
                ctrlPago(intI).Text = ""
                ctrlPPago(intI).Text = ""
            Else
                ctrlPago(intI).Text = Format(dblTotalPago(intI), "#,##0.00")
                If dblTotalIva = 0 Then
                    ctrlPPago(intI).Text = ""
                ElseIf dblTotalPago(intI) = 0 Then
                    ctrlPPago(intI).Text = ""
                Else
                    ctrlPPago(intI).Text = Format(dblTotalPago(intI) / dblTotalIva, "##0.0%")
                End If
                ' Only nonzero payment buckets are summed, after the type 1 adjustment. This total
                ' feeds the open-balance figure.
                dblPagos += dblTotalPago(intI)
            End If
        Next

        ' Exhibe la venta total
        If dblTotal = 0 Then
            lblVentaTotal.Text = ""
        Else
            lblVentaTotal.Text = Format(dblTotal, "#,##0.00")
        End If

        ' Exhibe el iva
        If dblIva = 0 Then
            lblIva.Text = ""
            lblPIva.Text = ""
        Else
            lblIva.Text = Format(dblIva, "#,##0.00")
            If dblIva = 0 Then
                lblPIva.Text = ""
            Else
                ' The IVA share is taken against pre-IVA sales. For example, 160 on 1,000 shows
                ' "16.0%".
                lblPIva.Text = Format(dblIva / dblTotal, "##0.0%")
            End If
        End If

        ' Exhibe las cancelaciones
        If dblCancela = 0 Then
            lblCancela.Text = ""
            lblPcancela.Text = ""
        Else
            lblCancela.Text = Format(dblCancela, "#,##0.00")
            If dblCancela = 0 Then
                lblPcancela.Text = ""
            Else
                lblPcancela.Text = Format(dblCancela / dblTotal, "##0.0%")
            End If
        End If

        ' Exhibe abierto
        dblAbierto = Math.Round(dblTotal + dblIva - dblPagos, 4) ' Redondea por la suma de las supercategorias y los IVAS
        If dblAbierto = 0 Then ' lo calcula por diferencia
            lblAbierto.Text = ""
            lblPAbierto.Text = ""
        Else
            lblAbierto.Text = Format(dblAbierto, "#,##0.00")
            If dblAbierto = 0 Then
                lblPAbierto.Text = ""
            Else
                lblPAbierto.Text = Format(dblAbierto / dblTotal, "##0.0%")
            End If
        End If

        ' Exhibe propinas
        If dblPropina = 0 Then
            lblPropina.Text = ""
        Else
            lblPropina.Text = Format(dblPropina, "#,##0.00")
        End If

        ' The tip share is measured against payment type 2 only, not against total sales.
        If dblTotalPago(2) = 0 Then
            lblPPropina.Text = ""
        Else
            If dblPropina = 0 Then
                lblPPropina.Text = ""
            Else
                lblPPropina.Text = Format(dblPropina / dblTotalPago(2), "##0.0%")
            End If
        End If

        ' Exhibe rotación
        lblCuentas.Text = Format(intTotCuentas, "###0") ' totla de cuentas
        If intTotCuentas = 0 Then
            lblPrmCta.Text = ""
        ElseIf dblTotal = 0 Then
            lblPrmCta.Text = ""
        Else
            lblPrmCta.Text = Format(dblTotal / intTotCuentas, "#,##0.00") ' Prima por cuenta
        End If
        lblClientes.Text = Format(intTotClientes, "###0")
        If intTotClientes = 0 Then
            lblPrmCli.Text = ""
        ElseIf dblTotal = 0 Then
            lblPrmCli.Text = ""
        Else
            lblPrmCli.Text = Format(dblTotal / intTotClientes, "#,##0.00")
        End If
        lblPlus.Text = Format(intTotPlus, "###0")
        If intTotPlus = 0 Then
            lblPrmPlu.Text = ""
        ElseIf dblTotal = 0 Then
            lblPrmPlu.Text = ""
        Else
            lblPrmPlu.Text = Format(dblTotal / intTotPlus, "#,##0.00")
        End If
        lblFolioDe.Text = strFolioDe.ToString
        lblFolioA.Text = strFolioA.ToString
        Try
            ' The folio count is inclusive. For example, "000120" to "000150" gives 31. A value
            ' that won't convert falls back to 0.
            intFolios = CInt(strFolioA) - CInt(strFolioDe) + 1

        Catch ex As Exception
            intFolios = 0
        End Try

        lblFolios.Text = intFolios.ToString
    End Sub
#End Region

#Region " Calcula_registros "
    ''' <summary>
    ''' Counts every line of the sales export, the header included, to size the progress bar. A
    ''' missing or unreadable file is ignored and leaves intMax at 0.
    ''' </summary>
    Private Sub Calcula_registros()
        intReg = 0 ' Calculo del máximo
        Try
            FileOpen(1, mstrPathTrf + "\" + strOrder1, OpenMode.Input)
            While Not EOF(1)
                strLinea = LineInput(1)
                intReg += 1
            End While
        Catch ex As Exception
        Finally
            FileClose(1)
        End Try

        intMax = intReg
    End Sub
#End Region

#Region " Inicia_camposCalcular "
    ''' <summary>
    ''' Resets all accumulators and labels so that each run starts from zero. The progress form and
    ''' the names are handled elsewhere.
    ''' </summary>
    Private Sub Inicia_camposCalcular()

        intLinea = 0 ' inicia la cuente de registros del archivo
        dblTotal = 0 ' Total de ventas con iva
        dblSubtotal = 0 ' subtotal del detalle
        dblTotalx = 0 ' subtotal de la cuenta
        dblSubtotalx = 0 ' total de la cuenta
        intTotClientes = 0 ' Total de clientes
        intTotCuentas = 0 ' Total de cuentas con ventas
        dblCambio = 0 ' Cambio de los pagos en efectivo
        dblPropina = 0 ' Total de propinas
        dblPagos = 0 ' Total de pagos
        dblIva = 0 ' Total de IVA recargado
        dblCancela = 0 ' Total de cancelaciones
        dblAbierto = 0 ' Cuentas abiertas
        intTotPlus = 0 ' Para la prima por platillo

        '  Inicializa los textboxes  ******************************************************************
        lblVentaTotal.Text = "" ' Venta total
        lblIva.Text = "" ' Venta total
        lblPIva.Text = ""
        lblCancela.Text = "" ' Cancelaciones
        lblPcancela.Text = "" ' % de cancelaciones
        lblPropina.Text = "" ' Propinas
        lblPPropina.Text = "" ' % de propinas
        lblAbierto.Text = "" ' abierto
        lblPAbierto.Text = "" ' % abierto
        lblFolioDe.Text = ""
        lblFolioA.Text = ""
        lblCuentas.Text = "" ' Total de cuentas
        lblClientes.Text = "" ' Total de clientes
        lblPlus.Text = "" ' Total de cuentas plus
        lblPrmCta.Text = "" ' Prima por cuenta
        lblPrmCli.Text = "" ' Prima por cliente
        lblPrmPlu.Text = "" ' Prima por plato
        lblFolios.Text = ""

        strFolioDe = "0"
        strFolioA = "0"
        strFolioSt = "1"

        For intI = 1 To 8

            ctrlVtaSup(intI).Text = "" ' Importe x supercategorias
            ctrlPSup(intI).Text = "" ' Porcentaje x supercategorias
            dblTotalSup(intI) = 0 ' Venta x supercategoria
            dblSupP(intI) = 0 ' Porcentaje x supercategoria
            ctrlSupT(intI).Text = "" ' Denominación de la supercategoria
            strSupT(intI) = ""
        Next

        For intI = 1 To 9
            ctrlVtaLoc(intI).Text = "" ' Importes x localidad
            ctrlPloc(intI).Text = "" ' Porcentaje x localidad
            dblTotalLoc(intI) = 0 ' Venta x localidad
            dblTotalPago(intI) = 0 ' Pagos x tipo         
        Next

        ' The hour loop includes slot 0, so the value that Exhibe_venta may show under slot 24 is
        ' cleared as well.
        For intI = 0 To 24
            ctrlVtaHora(intI).Text = "" ' importes por hora
            ctrlPHora(intI).Text = "" ' Porcentaje por hora
            dblTotalHor(intI) = 0 ' Venta por hora
        Next

        For intI = 1 To 9
            ctrlPago(intI).Text = "" ' importes por tipo de pago
            ctrlPPago(intI).Text = "" ' participación por tipo de pago
        Next

    End Sub
#End Region

#Region " Parametros_ProgressBar "
    ''' <summary>
    ''' A step of 1 from 0 to intMax matches one PerformStep per line in Calcular_venta.
    ''' </summary>
    Private Sub Parametros_ProgressBar()

        PBar1.Visible = True
        PBar1.Minimum = 0
        PBar1.Maximum = intMax
        PBar1.Value = 0
        PBar1.Step = 1

    End Sub
#End Region

#Region " Crear_controles "
    ''' <summary>
    ''' Maps the control arrays to the form's labels. It must run before Inicia_camposCalcular or
    ''' Exhibe_venta, which write through these arrays.
    ''' </summary>
    Private Sub Crear_controles()

        ctrlVtaLoc(1) = lblLoc1
        ctrlVtaLoc(2) = lblLoc2
        ctrlVtaLoc(3) = lblLoc3
        ctrlVtaLoc(4) = lblLoc4
        ctrlVtaLoc(5) = lblLoc5
        ctrlVtaLoc(6) = lblLoc6
        ctrlVtaLoc(7) = lblLoc7
        ctrlVtaLoc(8) = lblLoc8
        ctrlVtaLoc(9) = lblLoc9
        ctrlPloc(1) = lblPLoc1
        ctrlPloc(2) = lblPLoc2
        ctrlPloc(3) = lblPLoc3
        ctrlPloc(4) = lblPLoc4
        ctrlPloc(5) = lblPLoc5
        ctrlPloc(6) = lblPLoc6
        ctrlPloc(7) = lblPLoc7
        ctrlPloc(8) = lblPLoc8
        ctrlPloc(9) = lblPLoc9

        ' Hour slots 0 and 24 point to the same pair of labels, so writing either index updates
        ' one display.
        ctrlVtaHora(0) = lblHor24
        ctrlVtaHora(1) = lblHor1
        ctrlVtaHora(2) = lblHor2
        ctrlVtaHora(3) = lblHor3
        ctrlVtaHora(4) = lblHor4
        ctrlVtaHora(5) = lblHor5
        ctrlVtaHora(6) = lblHor6
        ctrlVtaHora(7) = lblHor7
        ctrlVtaHora(8) = lblHor8
        ctrlVtaHora(9) = lblHor9
        ctrlVtaHora(10) = lblHor10
        ctrlVtaHora(11) = lblHor11
        ctrlVtaHora(12) = lblHor12
        ctrlVtaHora(13) = lblHor13
        ctrlVtaHora(14) = lblHor14
        ctrlVtaHora(15) = lblHor15
        ctrlVtaHora(16) = lblHor16
        ctrlVtaHora(17) = lblHor17
        ctrlVtaHora(18) = lblHor18
        ctrlVtaHora(19) = lblHor19
        ctrlVtaHora(20) = lblHor20
        ctrlVtaHora(21) = lblHor21
        ctrlVtaHora(22) = lblHor22
        ctrlVtaHora(23) = lblHor23
        ctrlVtaHora(24) = lblHor24

        ctrlPHora(0) = lblPHor24
        ctrlPHora(1) = lblPHor1
        ctrlPHora(2) = lblPHor2
        ctrlPHora(3) = lblPHor3
        ctrlPHora(4) = lblPhor4
        ctrlPHora(5) = lblPHor5
        ctrlPHora(6) = lblPHor6
        ctrlPHora(7) = lblPHor7
        ctrlPHora(8) = lblPHor8
        ctrlPHora(9) = lblPHor9
        ctrlPHora(10) = lblPHor10
        ctrlPHora(11) = lblPHor11
        ctrlPHora(12) = lblPHor12
        ctrlPHora(13) = lblPHor13
        ctrlPHora(14) = lblPHor14
        ctrlPHora(15) = lblPHor15
        ctrlPHora(16) = lblPHor16
        ctrlPHora(17) = lblPHor17
        ctrlPHora(18) = lblPHor18
        ctrlPHora(19) = lblPHor19
        ctrlPHora(20) = lblPHor20
        ctrlPHora(21) = lblPHor21
        ctrlPHora(22) = lblPHor22
        ctrlPHora(23) = lblPHor23
        ctrlPHora(24) = lblPHor24

        ctrlVtaSup(1) = lblSup1
        ctrlVtaSup(2) = lblSup2
        ctrlVtaSup(3) = lblSup3
        ctrlVtaSup(4) = lblSup4
        ctrlVtaSup(5) = lblSup5
        ctrlVtaSup(6) = lblSup6
        ctrlVtaSup(7) = lblSup7
        ctrlVtaSup(8) = lblSup8
        ctrlPSup(1) = lblSupP1
        ctrlPSup(2) = lblSupP2
        ctrlPSup(3) = lblSupP3
        ctrlPSup(4) = lblSupP4
        ctrlPSup(5) = lblSupP5
        ctrlPSup(6) = lblSupP6
        ctrlPSup(7) = lblSupP7
        ctrlPSup(8) = lblSupP8
        ctrlSupT(1) = lblSupT1
        ctrlSupT(2) = lblSupT2
        ctrlSupT(3) = lblSupT3
        ctrlSupT(4) = lblSupT4
        ctrlSupT(5) = lblSupT5
        ctrlSupT(6) = lblSupT6
        ctrlSupT(7) = lblSupT7
        ctrlSupT(8) = lblSupT8

        ' Payment buckets 1-9 correspond to lblPago91 through lblPago99.
        ctrlPago(1) = lblPago91
        ctrlPago(2) = lblPago92
        ctrlPago(3) = lblPago93
        ctrlPago(4) = lblPago94
        ctrlPago(5) = lblPago95
        ctrlPago(6) = lblPago96
        ctrlPago(7) = lblPago97
        ctrlPago(8) = lblPago98
        ctrlPago(9) = lblPago99
        ctrlPPago(1) = lblPPago91
        ctrlPPago(2) = lblPPago92
        ctrlPPago(3) = lblPPago93
        ctrlPPago(4) = lblPPago94
        ctrlPPago(5) = lblPpago95
        ctrlPPago(6) = lblPPago96
        ctrlPPago(7) = lblPPago97
        ctrlPPago(8) = lblPPago98
        ctrlPPago(9) = lblPPago99

    End Sub
#End Region

#Region " Obtener_nombres_supercategorias "
    ''' <summary>
    ''' Loads supercategory names 1-8 from the second export. In lines whose first five columns give
    ''' a number from 1 to 8, columns 7-18 are trimmed to get the name. Its call to
    ''' Calcula_registros recounts the sales file, not this one.
    ''' </summary>
    Private Sub Obtener_nombres_supercategorias()


        Calcula_registros()
        Try
            FileOpen(1, mstrPathTrf + "\" + strPluToCsv, OpenMode.Input)
            While Not EOF(1)
                strLinea = LineInput(1)
                intK = Val(Mid(strLinea, 1, 5))
                If intK >= 1 And intK <= 8 Then
                    strSupT(intK) = Mid(strLinea, 7, 12).Trim
                End If
                intLinea += 1
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            FileClose(1)
        End Try
        ' Calcular_venta counts the export's lines from 0 to skip its first line.
        intLinea = 0
    End Sub
#End Region

#Region " Crear_AscB "
    ''' <summary>
    ''' Runs the external exporter hidden and waits for it to finish. It then copies the exported
    ''' file from strPathPos2 into mstrPathTrf, where Obtener_nombres_supercategorias reads it.
    ''' </summary>
    Private Sub Crear_AscB()

        ' The started process inherits this working directory because WorkingDirectory is not set.
        ChDir(mstrPathTrf)
        Try

            proLoc = New System.Diagnostics.Process()
            proLoc.StartInfo.FileName = "SNC_Export.exe" ' Campos
            proLoc.StartInfo.Arguments = " XXX XXX -S POSB_CSV"
            proLoc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proLoc.Start()
            proLoc.WaitForExit()
            proLoc.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' A failed copy is ignored, and any earlier copy of the file in mstrPathTrf stays in
        ' place.
        Try
            strFue = strPathPos2 + "\" + strPluToCsv
            strDes = mstrPathTrf + "\" + strPluToCsv
            FileCopy(strFue, strDes)
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region " Convertir_Base40_a_Base10 "
    ''' <summary>
    ''' Each character's code minus 48 is one base-40 digit, weighted 64000, 1600, 40 and 1 from
    ''' left to right. For example, "0102" gives 1×1600 + 0×40 + 2 = 1602, which is then padded to
    ''' "001602".
    ''' </summary>
    Private Sub Convertir_Base40_a_Base10()

        dblP4 = Asc(Mid(strB40, 1, 1)) - 48
        dblP3 = Asc(Mid(strB40, 2, 1)) - 48
        dblP2 = Asc(Mid(strB40, 3, 1)) - 48
        dblP1 = Asc(Mid(strB40, 4, 1)) - 48
        dblB10 = dblP1 * 1 + dblP2 * 40 + dblP3 * 1600 + dblP4 * 64000
        strB10 = CStr(dblB10)
        strB10 = StrDup(6 - Len(strB10), "0") + strB10

    End Sub
#End Region

End Class ' fin
