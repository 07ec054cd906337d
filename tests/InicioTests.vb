''' <summary>
''' El inicio sin ss.dat ni llave: el programa rechaza con su propio mensaje, muestra frmCnr_Fin
''' y se cierra.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub Sin_ssdat_rechaza_muestra_fin_y_termina()
        Dim frm As Form1 = Nothing
        Dim dialogos As New List(Of String)
        AlAbrir = Sub(f) dialogos.Add(f.GetType().Name)
        Dim mensajes = EnUI(Sub()
                                frm = New Form1
                                Try
                                    frm.Show()
                                Catch ex As NullReferenceException When frm.IsDisposed
                                    ' Mono sigue mostrando la forma que su Load cerró (ver MyApplication.OnRun).
                                End Try
                            End Sub)
        Assert.Equal({"No localizó el archivo ss.dat" & Chr(13) & "Comuniquese a Cumbre..."}, mensajes)
        Assert.Equal({"frmCnr_Fin"}, dialogos)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Sin_sucursales_abre_resiste_el_foco_en_la_rejilla_y_da_de_alta_la_primera()
        Dim frm As Form1 = Preparar()
        Escalar("DELETE FROM CnrLoc")
        Dim mensajes = EnUI(Sub()
                                ' Lo que Form1_Load hace tras la licencia; luego se muestra sin su Load.
                                Llamar(frm, "Exhibe_grid")
                                Llamar(frm, "Asigna_campos")
                                Dim clave As Object = GetType(Form).GetField("LoadEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                                Dim eventos As ComponentModel.EventHandlerList = Llamar(frm, "get_Events")
                                eventos.RemoveHandler(clave, eventos(clave))
                                frm.Show()
                                frm.grdLoc.Focus()
                                Application.DoEvents()
                                Assert.Equal(-1, frm.grdLoc.CurrentRowIndex)
                                AlAbrir = Sub(f)
                                              Dim alta As frmCnr_AltaLoc = f
                                              alta.txtClave.Text = "701"
                                              alta.cstrLoc.Text = "Sucursal Centro"
                                              alta.cStrUrl.Text = "http://127.0.0.1:8081"
                                              Llamar(alta, "Proceso_grabar")
                                              alta.Close()
                                          End Sub
                                Llamar(frm, "mnuAltaLoc_Click", Nothing, EventArgs.Empty)
                                AlAbrir = Nothing
                                Assert.Equal({"701", "Sucursal Centro"}, {CStr(frm.grdLoc(0, 0)).Trim(), CStr(frm.grdLoc(0, 1)).Trim()})
                                ' Cada tic del logo suelta el cuadro que reemplaza.
                                Dim cuadro As Drawing.Image = frm.PicLogo.Image
                                Llamar(frm, "Timer1_Tick", Nothing, EventArgs.Empty)
                                Assert.Throws(Of ArgumentException)(Function() cuadro.Width)
                                frm.Close()
                            End Sub)
        Assert.Empty(mensajes)
    End Sub

End Class
