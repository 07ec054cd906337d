''' <summary>
''' Modo "1": la venta del día desde el respaldo de la base del punto de venta (BDPdv), adjuntada
''' en el stand-in de SQL Server.
''' </summary>
Public Class PdvTests

    ''' <summary>
    ''' Respaldo BK&lt;aaaaMMdd&gt;.zip con BDPdv\BDPdv&lt;aaaaMMdd&gt;_Data.MDF (una base SQLite, el
    ''' formato del stand-in) y su _Log.LDF: dos grupos, dos localidades y horas, un renglón
    ''' cancelado, pagos 91 y 92, propina y folios. Sin la vista vwPlu o sin el .MDF si se pide.
    ''' </summary>
    Private Function Respaldo(ByVal fecha As Date, Optional ByVal vwPlu As Boolean = True, Optional ByVal conDatos As Boolean = True) As Byte()
        Dim strNombre As String = "BDPdv" & fecha.ToString("yyyyMMdd")
        Dim strBase As String = Path.GetTempFileName()
        Using cnn As New SqliteConnection("Data Source=" & strBase)
            cnn.Open()
            Dim cmd = cnn.CreateCommand()
            cmd.CommandText = "CREATE TABLE PdvPlu (PdvPlu_Cve char(5), PdvPlu_NomL char(40), PdvPlu_NomC char(20), PdvPlu_Mod char(1), PdvPlu_Pre1 float, PdvPlu_Pre2 float, PdvPlu_Pre3 float);" &
                "INSERT INTO PdvPlu VALUES ('1','ALIMENTOS','ALIM','0',0,0,0), ('2','BEBIDAS','BEB','0',0,0,0), ('10001','TACOS AL PASTOR','TACOS','0',50,55,60), ('20001','REFRESCO','REF','0',25,25,25);" &
                "CREATE TABLE PdvCdx (PdvCdx_Cta int, PdvCdx_Plu char(5), PdvCdx_Can float, PdvCdx_Sub float, PdvCdx_Vod char(1), PdvCdx_Fwd char(1), PdvCdx_Loc char(1), PdvCdx_Hor char(5));" &
                "INSERT INTO PdvCdx VALUES (1,'10001',2,100,'','','1','13:05'), (1,'20001',1,25,'','','2','13:10'), (2,'10001',1,50,'','','1','20:00'), (2,'10001',1,50,'V','','1','20:01');" &
                "CREATE TABLE PdvPag (PdvPag_Cta int, PdvPag_Plu char(5), PdvPag_Imp float);" &
                "INSERT INTO PdvPag VALUES (1,'91',85), (2,'92',90);" &
                "CREATE TABLE PdvCta (PdvCta_Cta int, PdvCta_Per int, PdvCta_Cam float, PdvCta_Pro float, PdvCta_Fol char(8));" &
                "INSERT INTO PdvCta VALUES (1,2,0,5,'000101'), (2,1,0,0,'000102');" &
                If(vwPlu, "CREATE VIEW vwPlu AS SELECT PdvPlu_Cve AS aCve, PdvPlu_NomL AS aNomL, PdvPlu_NomC AS aNomC, PdvPlu_Pre1 AS aPre1, PdvPlu_Pre2 AS aPre2, PdvPlu_Pre3 AS aPre3, PdvPlu_Mod AS aMod FROM PdvPlu;", "") &
                "CREATE VIEW vwPag AS SELECT PdvPag_Plu AS aPlu, PdvPag_Imp AS aImp FROM PdvPag;" &
                "CREATE VIEW vwCta AS SELECT PdvCta_Cta AS aCta, PdvCta_Per AS aPer, PdvCta_Cam AS aCam, PdvCta_Pro AS aPro, PdvCta_Fol AS aFoltxt FROM PdvCta;" &
                "CREATE VIEW vwCdx AS SELECT PdvCdx_Sub AS aSub, PdvCdx_Vod AS aVod, PdvCdx_Can AS aCan FROM PdvCdx"
            cmd.ExecuteNonQuery()
        End Using
        Dim ms As New MemoryStream
        Using zip As New ZipArchive(ms, ZipArchiveMode.Create, True)
            If conDatos Then zip.CreateEntryFromFile(strBase, "BDPdv/" & strNombre & "_Data.MDF")
            zip.CreateEntry("BDPdv/" & strNombre & "_Log.LDF")
        End Using
        File.Delete(strBase)
        Return ms.ToArray()
    End Function

    <Fact>
    Public Sub Transferencia_Pdv_de_un_dia_anterior_adjunta_calcula_guarda_y_archiva()
        Using web As New ServidorWeb(18084)
            Dim frm As Form1 = Form1_Listo()
            Alta_sucursal("301", web.Url, "1")
            Dim dia As Date = Today.AddDays(-3)
            web.Archivos("/SierraBDBak/Pdv/" & dia.Year & "/BK" & dia.ToString("yyyyMMdd") & ".zip") = Respaldo(dia)
            Dim anual As String = mstrPathBak & "\301-" & dia.Year & ".zip"
            File.Delete(Ruta(anual))
            Dim mensajes = EnUI(Sub()
                                    frm.dtpFecha.Value = dia
                                    Seleccionar(frm, "301")
                                    Llamar(frm, "grdLoc_Click", Nothing, EventArgs.Empty)
                                    Assert.Equal("1", mTip)
                                    Assert.Equal("Certificados", frm.Label47.Text)
                                    Llamar(frm, "Proc_traerArchivosPdv")
                                End Sub)
            Assert.Empty(mensajes)
            Assert.Equal({"175.00", "ALIMENTO", "150.00", "BEBIDAS", "25.00"}, {frm.lblVentaTotal.Text, frm.lblSupT1.Text, frm.lblSup1.Text, frm.lblSupT2.Text, frm.lblSup2.Text})
            Assert.Equal({"150.00", "25.00", "125.00", "50.00"}, {frm.lblLoc1.Text, frm.lblLoc2.Text, frm.lblHor13.Text, frm.lblHor20.Text})
            ' El pago 91 lleva el cambio menos las propinas: 85 - 5.
            Assert.Equal({"80.00", "90.00", "50.00", "5.00", "5.00"}, {frm.lblPago91.Text, frm.lblPago92.Text, frm.lblCancela.Text, frm.lblPropina.Text, frm.lblAbierto.Text})
            Assert.Equal({"2", "3", "4", "000101", "000102"}, {frm.lblCuentas.Text, frm.lblClientes.Text, frm.lblPlus.Text, frm.lblFolioDe.Text, frm.lblFolioA.Text})
            Dim plus = Tabla("SELECT * FROM CnrPlu ORDER BY CnrPlu_Plu")
            Assert.Equal({"10001 TACOS AL PASTOR 3 150", "20001 REFRESCO 1 25"}, plus.Rows.Cast(Of DataRow).Select(Function(r) r(0).Trim() & " " & r(1).Trim() & " " & r(3) & " " & r(4)))
            Assert.Equal(4, CInt(Escalar("SELECT COUNT(*) FROM CnrCat")))
            Assert.Equal(175.0, CDbl(Escalar("SELECT CnrLoc_Ven FROM CnrLoc WHERE CnrLoc_Clave = '301'")))
            Assert.Equal(175.0, CDbl(Escalar("SELECT CnrCdx_Ven FROM CnrCdx WHERE CnrCdx_ClaveFecha = '301/" & dia.ToString("yyyyMMdd") & "'")))
            Assert.Equal({"BK" & dia.ToString("yyyyMMdd") & ".zip"}, Entradas(anual))
            ' Separada: otra vez se puede adjuntar desde master.
            Assert.Throws(Of SqlClient.SqlException)(Sub() Escalar_en("BDPdv" & dia.ToString("yyyyMMdd"), "SELECT COUNT(*) FROM PdvCdx"))

            ' Calcular el mismo día lo toma del archivo anual, sin traerlo.
            Dim peticiones As Integer = web.Peticiones
            EnUI(Sub()
                     Llamar(frm, "Inicia_camposCalcular")
                     Llamar(frm, "Proc_calcularVentaPdv")
                 End Sub)
            Assert.Equal(peticiones, web.Peticiones)
            Assert.Equal("175.00", frm.lblVentaTotal.Text)

            ' Un día sin respaldo en la sucursal: el mensaje del programa y un renglón en la bitácora.
            Dim bitacora As String = Ruta(Mid(CurDir(), 1, 2) & "\SierraDocs\Pdv\Bitacora_Avt.log")
            Dim renglones As Integer = If(File.Exists(bitacora), File.ReadAllLines(bitacora).Length, 0)
            mensajes = EnUI(Sub()
                                frm.dtpFecha.Value = Today.AddDays(-5)
                                Llamar(frm, "Asigna_campos")
                                Llamar(frm, "Proc_traerArchivosPdv")
                            End Sub)
            Assert.Equal({"Seleccionar sucursal o la fecha solicitada, no existe..."}, mensajes)
            Assert.Equal(renglones + 1, File.ReadAllLines(bitacora).Length)

            ' Sin la marca de Pdv vuelve el modo "0" con sus títulos.
            EnUI(Sub() frm.chkPdv.Checked = False)
            Assert.Equal("0", mTip)
            Assert.Equal("0", CStr(Escalar("SELECT CnrTem_Tip FROM CnrTem")).Trim())
            Assert.Equal("Ent efectivo", frm.Label47.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Transferencia_Pdv_avisa_lo_que_falla_sin_borrar_lo_guardado()
        Using web As New ServidorWeb(18088)
            Dim frm As Form1 = Form1_Listo()
            Alta_sucursal("302", web.Url, "1")
            Escalar("DELETE FROM CnrPlu")
            Escalar("INSERT INTO CnrPlu VALUES ('10001','TACOS','TACOS','3','150')")
            Dim catalogo As Integer = CInt(Escalar("SELECT COUNT(*) FROM CnrCat"))
            ' Un respaldo sin el .MDF: el programa dice por qué no se adjunta y no borra CnrPlu ni CnrCat.
            Dim dia As Date = Today.AddDays(-6)
            web.Archivos("/SierraBDBak/Pdv/" & dia.Year & "/BK" & dia.ToString("yyyyMMdd") & ".zip") = Respaldo(dia, conDatos:=False)
            File.Delete(Ruta(mstrPathBak & "\302-" & dia.Year & ".zip"))
            Dim mensajes = EnUI(Sub()
                                    frm.dtpFecha.Value = dia
                                    Seleccionar(frm, "302")
                                    Llamar(frm, "grdLoc_Click", Nothing, EventArgs.Empty)
                                    Llamar(frm, "Proc_traerArchivosPdv")
                                End Sub)
            Assert.Single(mensajes)
            Assert.StartsWith("No existe", mensajes(0))
            Assert.Equal(1, CInt(Escalar("SELECT COUNT(*) FROM CnrPlu")))
            Assert.Equal(catalogo, CInt(Escalar("SELECT COUNT(*) FROM CnrCat")))

            ' Una base sin vwPlu y un archivo anual dañado: el día se calcula con un catálogo vacío,
            ' y el error del archivo anual se muestra; el archivo queda como estaba.
            dia = Today.AddDays(-7)
            web.Archivos("/SierraBDBak/Pdv/" & dia.Year & "/BK" & dia.ToString("yyyyMMdd") & ".zip") = Respaldo(dia, vwPlu:=False)
            Dim anual As String = Ruta(mstrPathBak & "\302-" & dia.Year & ".zip")
            File.WriteAllText(anual, "dañado")
            mensajes = EnUI(Sub()
                                frm.dtpFecha.Value = dia
                                Llamar(frm, "Asigna_campos")
                                Llamar(frm, "Proc_traerArchivosPdv")
                            End Sub)
            Assert.Single(mensajes)
            Assert.Equal("175.00", frm.lblVentaTotal.Text)
            Assert.Equal(0, CInt(Escalar("SELECT COUNT(*) FROM CnrCat")))
            Assert.Equal("dañado", File.ReadAllText(anual))
            File.Delete(anual)
            EnUI(Sub() frm.chkPdv.Checked = False)
        End Using
    End Sub

End Class
