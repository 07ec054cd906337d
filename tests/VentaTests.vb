Imports System.IO
Imports SelviRo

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
        End Using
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
