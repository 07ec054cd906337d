''' <summary>
''' Modo "0": traer los archivos del punto de venta de una sucursal, analizar el día y guardarlo.
''' </summary>
Public Class VentaTests

    <Fact>
    Public Sub Traer_archivos_de_ayer_analiza_guarda_y_archiva_el_dia()
        Using web As New ServidorWeb(18081)
            Dim frm As Form1 = Form1_Listo()
            Alta_sucursal("101", web.Url, "0")
            Dim ayer As Date = Today.AddDays(-1)
            web.Archivos("/Pos/Baks/" & BK(ayer)) = ZipDelDia()
            Dim anual As String = mstrPathBak & "\101-" & ayer.Year & ".zip"
            File.Delete(Ruta(anual))
            Dim mensajes = EnUI(Sub()
                                    Seleccionar(frm, "101")
                                    Llamar(frm, "mnuTraerArch_Click", Nothing, EventArgs.Empty)
                                End Sub)
            Assert.Empty(mensajes)
            ' Paneles
            Assert.Equal("400.00", frm.lblVentaTotal.Text)
            Assert.Equal("64.00", frm.lblIva.Text)
            Assert.Equal("50.00", frm.lblCancela.Text)
            Assert.Equal("10.00", frm.lblPropina.Text)
            Assert.Equal({"COMIDA", "300.00", "BEBIDA", "100.00"}, {frm.lblSupT1.Text, frm.lblSup1.Text, frm.lblSupT2.Text, frm.lblSup2.Text})
            Assert.Equal({"300.00", "100.00"}, {frm.lblLoc1.Text, frm.lblLoc2.Text})
            Assert.Equal({"200.00", "100.00", "100.00"}, {frm.lblHor13.Text, frm.lblHor14.Text, frm.lblHor20.Text})
            ' El pago 91 lleva el cambio menos las propinas: 238 + 116 - 10.
            Assert.Equal({"344.00", "110.00", "10.00"}, {frm.lblPago91.Text, frm.lblPago92.Text, frm.lblAbierto.Text})
            Assert.Equal({"2", "3", "4"}, {frm.lblCuentas.Text, frm.lblClientes.Text, frm.lblPlus.Text})
            Assert.Equal({"000042", "000043"}, {frm.lblFolioDe.Text, frm.lblFolioA.Text})
            ' Base de datos
            Assert.Equal(400.0, CDbl(Escalar("SELECT CnrLoc_Ven FROM CnrLoc WHERE CnrLoc_Clave = '101'")))
            Dim cdx = Tabla("SELECT * FROM CnrCdx WHERE CnrCdx_ClaveFecha = '101/" & ayer.ToString("yyyyMMdd") & "'")
            Assert.Equal(1, cdx.Rows.Count)
            Assert.Equal(ayer, CDate(cdx.Rows(0)("CnrCdx_Fec")))
            Assert.Equal({64.0, 50.0, 10.0}, {CDbl(cdx.Rows(0)("CnrCdx_Iva")), CDbl(cdx.Rows(0)("CnrCdx_Can")), CDbl(cdx.Rows(0)("CnrCdx_Pro"))})
            Dim plus = Tabla("SELECT * FROM CnrPlu ORDER BY CnrPlu_Plu")
            Assert.Equal({"10001 TACOS 2 200", "10002 TORTA 1 100", "20001 REFRESCO 1 100"}, plus.Rows.Cast(Of DataRow).Select(Function(r) r(0).Trim() & " " & r(1).Trim() & " " & r(3) & " " & r(4)))
            Assert.Equal(5, CInt(Escalar("SELECT COUNT(*) FROM CnrCat")))
            Assert.Equal({BK(ayer)}, Entradas(anual))

            ' Calcular sobre el día instalado no vuelve a traer nada.
            Dim peticiones As Integer = web.Peticiones
            EnUI(Sub()
                     Llamar(frm, "Inicia_camposCalcular")
                     Llamar(frm, "Proc_calcularVenta")
                 End Sub)
            Assert.Equal(peticiones, web.Peticiones)
            Assert.Equal("400.00", frm.lblVentaTotal.Text)

            ' Ventas del día, después de imprimir el análisis (reporte 1): otra vez el análisis y el
            ' reporte de SUMPOS32 en notepad.
            Dim reporte As List(Of String) = Nothing
            AlAbrir = Sub(f)
                          reporte = Renglones_reporte(f)
                          f.Close()
                      End Sub
            Dim lineaNotepad As String = Nothing
            Dim vigia As New Threading.Thread(Sub()
                                                  Dim limite As Date = Now.AddSeconds(60)
                                                  While Now < limite
                                                      ' Bajo Mono el proceso se llama mono-sgen; su línea de órdenes dice cuál es.
                                                      For Each p In Process.GetProcesses()
                                                          Dim strLinea As String = ""
                                                          Try
                                                              strLinea = File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(Chr(0), " ")
                                                          Catch ex As IOException
                                                          End Try
                                                          If strLinea.Contains("notepad.exe") Then
                                                              Threading.Thread.Sleep(500)
                                                              lineaNotepad = strLinea
                                                              p.Kill()
                                                          End If
                                                      Next
                                                      If lineaNotepad IsNot Nothing Then Exit While
                                                      Threading.Thread.Sleep(100)
                                                  End While
                                              End Sub)
            vigia.Start()
            EnUI(Sub()
                     modRep = 1
                     Llamar(frm, "Inicia_camposCalcular")
                     Llamar(frm, "Proc_exhibeReporte")
                 End Sub)
            vigia.Join()
            Assert.Contains("Venta|400.00|", reporte)
            Assert.Contains("COMIDA|300.00|75.0%", reporte)
            Assert.Contains("notepad.exe SUMPOS.RPT", lineaNotepad)
            Dim rpt As String = File.ReadAllText(Ruta(mstrPathTrf & "\SUMPOS.RPT"))
            Assert.Matches("10001  TACOS\s+2\.00\s+200\.00", rpt)
            Assert.Matches("TOTAL VENTA\s+400\.00", rpt)

            ' Una venta a la hora 00 cuenta en el renglón de las 24.
            File.AppendAllText(Ruta(mstrPathTrf & "\ORDER1.QUE"), Detalle("00", "1", "10002", "30.00", "1") & vbCrLf)
            EnUI(Sub() Llamar(frm, "Proc_calcularVenta"))
            Assert.Equal({"430.00", "30.00", "7.0%"}, {frm.lblVentaTotal.Text, frm.lblHor24.Text, frm.lblPHor24.Text})

            ' Hoy: la sucursal entrega sus archivos sueltos y aún no tiene BK del día; no hay mensaje.
            web.Archivos("/Pos/POS-B.XXX") = Text.Encoding.ASCII.GetBytes(PosB())
            web.Archivos("/Pos/POS-B") = Text.Encoding.ASCII.GetBytes(PosB())
            web.Archivos("/Pos/ORDER.QUE") = Text.Encoding.ASCII.GetBytes(Order1())
            mensajes = EnUI(Sub()
                                frm.dtpFecha.Value = Today
                                Seleccionar(frm, "101")
                                Llamar(frm, "mnuTraerArch_Click", Nothing, EventArgs.Empty)
                            End Sub)
            Assert.Empty(mensajes)
            Assert.Equal("400.00", frm.lblVentaTotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Traer_todas_las_sucursales_trae_un_dia_anterior_de_cada_una()
        Using web As New ServidorWeb(18083)
            Dim frm As Form1 = Form1_Listo()
            Escalar("DELETE FROM CnrLoc")
            Alta_sucursal("201", web.Url, "0")
            Alta_sucursal("202", web.Url, "0")
            Alta_sucursal("203", "http://127.0.0.1:18999", "0")
            Dim dia As Date = Today.AddDays(-2)
            web.Archivos("/Pos/Baks/" & BK(dia)) = ZipDelDia()
            For Each strClave As String In {"201", "202", "203"}
                File.Delete(Ruta(mstrPathBak & "\" & strClave & "-" & dia.Year & ".zip"))
            Next
            Dim mensajes = EnUI(Sub()
                                    frm.dtpFecha.Value = dia
                                    Llamar(frm, "Exhibe_grid")
                                    Llamar(frm, "mnuTraerTodasLoc_Click", Nothing, EventArgs.Empty)
                                    ' Mientras trae, la forma no acepta otra orden.
                                    Assert.False(frm.Enabled)
                                    Esperar(Function() Ayudante.Mensajes.Count > 0)
                                    Assert.True(frm.Enabled)
                                End Sub)
            Assert.Equal({"Fueron transferidas 2 de 3 sucursales."}, mensajes)
            Assert.Equal({BK(dia)}, Entradas(mstrPathBak & "\201-" & dia.Year & ".zip"))
            Assert.Equal({BK(dia)}, Entradas(mstrPathBak & "\202-" & dia.Year & ".zip"))
            Assert.False(File.Exists(Ruta(mstrPathBak & "\203-" & dia.Year & ".zip")))
        End Using
    End Sub

    <Fact>
    Public Sub Modificar_fecha_minima_la_guarda_y_Leer_parametrosTem_la_lee()
        Dim frm As Form1 = Form1_Listo()
        Dim fecha As New Date(2025, 3, 4)
        EnUI(Sub()
                 Llamar(frm, "mnuModFecMin_Click", Nothing, EventArgs.Empty)
                 frm.dtpFechaMin.Value = fecha
                 Llamar(frm, "btnGrabarFecMin_Click", Nothing, EventArgs.Empty)
                 modFechaMin = Today
                 Llamar(frm, "Leer_parametrosTem")
             End Sub)
        Assert.Equal(fecha, CDate(Escalar("SELECT CnrTem_FecMin FROM CnrTem")))
        Assert.Equal(fecha, modFechaMin)
    End Sub

    <Fact>
    Public Sub Sucursal_sin_archivo_para_la_fecha_recibe_el_mensaje_del_programa()
        Using web As New ServidorWeb(18082)
            Dim frm As Form1 = Form1_Listo()
            Alta_sucursal("102", web.Url, "0")
            Dim mensajes = EnUI(Sub()
                                    frm.dtpFecha.Value = Today.AddDays(-3)
                                    Seleccionar(frm, "102")
                                    Llamar(frm, "Proc_traerArchivos")
                                End Sub)
            Assert.Equal({"Error de comunicación al transferir archivos..."}, mensajes)
        End Using
    End Sub

End Class
