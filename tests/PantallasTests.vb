''' <summary>
''' Las pantallas de datos (ventas por PLU, catálogo, historial, traer por fechas) y los siete
''' reportes impresos, abiertos desde quien los llama.
''' </summary>
Public Class PantallasTests

    Private Shared Function Boton(ByVal barra As ToolBar, ByVal indice As Integer) As ToolBarButtonClickEventArgs
        Return New ToolBarButtonClickEventArgs(barra.Buttons(indice))
    End Function

    ''' <summary>Abre el reporte con la acción y devuelve sus renglones y su título.</summary>
    Private Shared Function Reporte(ByVal accion As Action, Optional ByRef titulo As String = Nothing) As List(Of String)
        Dim renglones As List(Of String) = Nothing
        Dim strTitulo As String = Nothing
        AlAbrir = Sub(f)
                      If TypeOf f Is frmCnr_ImpReportes Then
                          renglones = Renglones_reporte(f)
                          strTitulo = f.Controls(0).Controls.OfType(Of Label)().First().Text
                          f.Close()
                      End If
                  End Sub
        Dim mensajes = EnUI(accion)
        Assert.Empty(mensajes)
        titulo = strTitulo
        Return renglones
    End Function

    <Fact>
    Public Sub Ventas_por_plu_lista_el_dia_con_sus_totales_e_imprime_el_reporte_4()
        Preparar()
        Escalar("DELETE FROM CnrPlu")
        Escalar("INSERT INTO CnrPlu VALUES ('10001','TACOS','TACOS','3','150'), ('20001','REFRESCO','REF','2','50')")
        Dim frm As New frmCnr_Plus
        Dim renglones = Reporte(Sub()
                                    frm.Show()
                                    Llamar(frm, "tbaPrincipal_ButtonClick", frm.tbaPrincipal, Boton(frm.tbaPrincipal, 1))
                                    frm.Close()
                                End Sub)
        Assert.Equal({"2", "5.00", "200.00"}, {frm.lblTot.Text, frm.lblCan.Text, frm.lblImp.Text})
        Assert.Equal({"10001|TACOS|TACOS|3|150", "20001|REFRESCO|REF|2|50"}, renglones)
    End Sub

    <Fact>
    Public Sub Catalogo_de_una_transferencia_cuenta_cada_nivel_filtra_un_rango_e_imprime_el_reporte_3()
        Using web As New ServidorWeb(18087)
            Dim form1 As Form1 = Form1_Listo()
            Alta_sucursal("103", web.Url, "0")
            web.Archivos("/Pos/Baks/" & BK(Today.AddDays(-1))) = ZipDelDia()
            IO.File.Delete(Ruta(mstrPathBak & "\103-" & Today.AddDays(-1).Year & ".zip"))
            Assert.Empty(EnUI(Sub()
                                  Seleccionar(form1, "103")
                                  Llamar(form1, "mnuTraerArch_Click", Nothing, EventArgs.Empty)
                              End Sub))
        End Using
        ' POS-B: supercategorías 1 y 2 y los PLUs 10001, 10002 y 20001.
        Dim frm As New frmCnr_CatPlus
        Dim titulo As String = Nothing
        Dim renglones = Reporte(Sub()
                                    frm.Show()
                                    Assert.Equal({"5", "2", "0", "0", "3"}, {frm.lblTot.Text, frm.lblSup.Text, frm.lblCat.Text, frm.lblSub.Text, frm.lblPlu.Text})
                                    Llamar(frm, "tbaPrincipal_ButtonClick", frm.tbaPrincipal, Boton(frm.tbaPrincipal, 3))
                                    frm.ctxtPluIni.Text = "2"
                                    frm.ctxtPluFin.Text = "29999"
                                    Assert.Equal({"2", "1", "0", "0", "1"}, {frm.lblTot.Text, frm.lblSup.Text, frm.lblCat.Text, frm.lblSub.Text, frm.lblPlu.Text})
                                    ' Un rango sin PLUs cuenta ceros.
                                    frm.ctxtPluIni.Text = "30000"
                                    Assert.Equal({"0", "0", "0", "0", "0"}, {frm.lblTot.Text, frm.lblSup.Text, frm.lblCat.Text, frm.lblSub.Text, frm.lblPlu.Text})
                                    frm.Close()
                                End Sub, titulo)
        Assert.Equal({"1", "10001", "10002", "2", "20001"}, renglones.Select(Function(r) r.Split("|"c)(0)))
        Assert.Equal("Catálogo de PLUs: 2 supercategorías, 0 categorías, 0 subcategorías, 3 PLUs", titulo)
    End Sub

    <Fact>
    Public Sub Historial_filtra_sucursal_y_fechas_con_totales_y_promedios_e_imprime_los_reportes_6_y_7()
        Preparar()
        Escalar("DELETE FROM CnrCdx")
        Dim vacio As New frmCnr_HistVtas
        Assert.Empty(EnUI(Sub()
                              vacio.Show()
                              Assert.Equal({"0", "0.00"}, {vacio.lblRegistros.Text, vacio.lblVentas.Text})
                              vacio.Close()
                          End Sub))
        Escalar("INSERT INTO CnrCdx VALUES ('401/20261101','401','20261101','1000','160','0','0','10','20','40','80','90','000001','000040'), " &
                "('401/20261102','401','20261102','3000','480','0','0','30','60','60','120','150','000041','000100'), " &
                "('401/20261202','401','20261202','500','80','0','0','0','0','10','20','30','000101','000110'), " &
                "('402/20261101','402','20261101','7000','1120','0','0','70','140','100','200','300','000001','000100')")
        Dim frm As New frmCnr_HistVtas
        Dim historial As List(Of String) = Nothing, porDia As List(Of String) = Nothing, porFecha As List(Of String) = Nothing
        Dim mensajes = EnUI(Sub()
                                frm.Show()
                                Assert.Equal("4", frm.lblRegistros.Text)
                                frm.dtpFechaIni.Value = New Date(2026, 11, 1)
                                frm.dtpFechaFin.Value = New Date(2026, 11, 30)
                                frm.txtLoc.Text = "401"
                                Assert.Equal({"2", "4,000.00", "2,000.00", "16.00%", "40.00"}, {frm.lblRegistros.Text, frm.lblVentas.Text, frm.lblVentasP.Text, frm.lblIvaPo.Text, frm.lblCuentasCo.Text})
                                For Each par In {({5, "historial"}), ({7, "dia"}), ({9, "fecha"})}
                                    Dim destino = par(1)
                                    AlAbrir = Sub(f)
                                                  Dim r = Renglones_reporte(f)
                                                  If destino = "historial" Then historial = r Else If destino = "dia" Then porDia = r Else porFecha = r
                                                  f.Close()
                                              End Sub
                                    Llamar(frm, "tbaPrincipal_ButtonClick", frm.tbaPrincipal, Boton(frm.tbaPrincipal, par(0)))
                                Next
                                ' Una clave sin días y luego todas (000): los tres días de noviembre.
                                frm.txtLoc.Text = "999"
                                Assert.Equal({"0", "", "", ""}, {frm.lblRegistros.Text, frm.lblVentasP.Text, frm.lblIvaPo.Text, frm.lblCuentasCo.Text})
                                frm.txtLoc.Text = "000"
                                Assert.Equal({"3", "11,000.00"}, {frm.lblRegistros.Text, frm.lblVentas.Text})
                                frm.Close()
                            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"401/20261101", "401/20261102"}, historial.Select(Function(r) r.Split("|"c)(0)))
        Assert.Equal({"1|1000", "2|3000"}, porDia)
        Assert.Equal(2, porFecha.Count)
        Assert.EndsWith("|3000", porFecha(1))
    End Sub

    <Fact>
    Public Sub Reportes_de_sucursales_y_resumen_de_ventas_desde_Form1_y_la_consulta()
        Dim form1 = Preparar()
        Escalar("DELETE FROM CnrLoc")
        Alta_sucursal("501", "http://127.0.0.1:18999", "0")
        Alta_sucursal("502", "http://127.0.0.1:18999", "1")
        Dim sucursales = Reporte(Sub() Llamar(form1, "mnuRepLoc_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"501", "502"}, sucursales.Select(Function(r) r.Split("|"c)(0)))
        Dim resumen = Reporte(Sub() Llamar(form1, "mnuImpResVta_Click", Nothing, EventArgs.Empty))
        Assert.Equal({"501|Sucursal 501", "502|Sucursal 502"}, resumen.Select(Function(r) String.Join("|", r.Split("|"c).Take(2))))
        Dim consulta As New frmCnr_ConsultaLoc
        Dim desdeConsulta = Reporte(Sub()
                                        consulta.Show()
                                        ' Doble click en un encabezado: ordena y no elige la sucursal.
                                        Dim x As Integer = consulta.grdLoc.Width \ 2
                                        Dim y As Integer = Enumerable.Range(0, 80).First(Function(i) consulta.grdLoc.HitTest(x, i).Type = DataGrid.HitTestType.ColumnHeader)
                                        Cursor.Position = consulta.grdLoc.PointToScreen(New Drawing.Point(x, y))
                                        Llamar(consulta, "grdLoc_DoubleClick", consulta.grdLoc, EventArgs.Empty)
                                        Assert.Equal("", modClave)
                                        Assert.True(consulta.Visible)
                                        Llamar(consulta, "tbaPrincipal_ButtonClick", Nothing, Boton(consulta.tbaPrincipal, 3))
                                        consulta.Close()
                                    End Sub)
        Assert.Equal({"501", "502"}, desdeConsulta.Select(Function(r) r.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub Traer_por_fechas_archiva_los_dias_que_hay_y_dice_cuales_no()
        Using web As New ServidorWeb(18085)
            Preparar()
            Crear_TrfCnr()
            Dim dias = {Today.AddDays(-6), Today.AddDays(-5), Today.AddDays(-4)}
            web.Archivos("/Pos/Baks/" & BK(dias(0))) = ZipDelDia()
            web.Archivos("/Pos/Baks/" & BK(dias(2))) = ZipDelDia()
            IO.File.Delete(Ruta(mstrPathBak & "\601-" & dias(0).Year & ".zip"))
            IO.File.Delete(Ruta(mstrPathBak & "\601-" & dias(2).Year & ".zip"))
            modLoc = "601" : modNombre = "Sucursal 601" : modUrl = web.Url
            Dim frm As New frmCnr_TraerVtaPorFecha
            Dim mensajes = EnUI(Sub()
                                    frm.Show()
                                    frm.dtpFechaIni.Value = dias(0)
                                    frm.dtpFechaFin.Value = dias(2)
                                    Llamar(frm, "btnTraer_Click", Nothing, EventArgs.Empty)
                                    frm.Close()
                                End Sub)
            Assert.Equal({"Fueron transferidos 2 de 3 días." & Chr(13) & "No se localizaron: " & dias(1).ToShortDateString()}, mensajes)
            Dim archivados = Entradas(mstrPathBak & "\601-" & dias(0).Year & ".zip").Concat(If(dias(2).Year <> dias(0).Year, Entradas(mstrPathBak & "\601-" & dias(2).Year & ".zip"), New List(Of String)))
            Assert.Equal({BK(dias(0)), BK(dias(2))}.OrderBy(Function(x) x), archivados.OrderBy(Function(x) x))
        End Using
    End Sub

End Class
