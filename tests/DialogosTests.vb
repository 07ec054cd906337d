''' <summary>
''' Los diálogos alrededor de la ventana principal, las rejillas, el manual y la cámara.
''' </summary>
Public Class DialogosTests

    Private Shared Function Boton(ByVal frm As Form1, ByVal indice As Integer) As ToolBarButtonClickEventArgs
        Return New ToolBarButtonClickEventArgs(frm.tlbPrincipal.Buttons(indice))
    End Function

    <Fact>
    Public Sub Splash_se_cierra_solo_acerca_de_da_la_version_instalada_y_mensaje_de_conexion_abre_y_cierra()
        Dim inicio As Date = Now
        Dim abiertas As New List(Of String), acerca As String = Nothing
        AlAbrir = Sub(f)
                      abiertas.Add(f.GetType().Name)
                      If TypeOf f Is frmCnr_AcercaDe Then
                          acerca = f.Controls.OfType(Of Label)().First().Text
                          CType(f.AcceptButton, Button).PerformClick()
                      End If
                  End Sub
        EnUI(Sub()
                 Call New frmCnr_Splash().ShowDialog()
                 Assert.InRange((Now - inicio).TotalSeconds, 1, 10)
                 Call New frmCnr_AcercaDe().ShowDialog()
                 Dim msg As New frmCnr_MsgConecSql
                 msg.Show("Conectando a servidor SQL")
                 Assert.True(msg.Visible)
                 msg.Close()
                 Assert.True(msg.IsDisposed)
             End Sub)
        Assert.Equal({"frmCnr_Splash", "frmCnr_AcercaDe"}, abiertas)
        ' La versión que Form1_Load pone en lblVer, de la copia instalada en "programfiles".
        Dim instalada As String = Diagnostics.FileVersionInfo.GetVersionInfo(Environment.GetEnvironmentVariable("programfiles") & "\Cumbre\Comunicación Remota\SelviRo.Exe").FileVersion
        Assert.Equal("1.1.1.10501", instalada)
        Assert.Contains("Versión " & instalada, acerca)
    End Sub

    Private Shared Function Acceso(ByVal strPsw As String) As List(Of String)
        bolPsw = Nothing
        Return EnUI(Sub()
                        Dim frm As New frmCnr_Acceso
                        frm.Show()
                        CType(Campo(frm, "txtPsw"), TextBox).Text = strPsw
                        Llamar(frm, "btnAceptar_Click", Nothing, EventArgs.Empty)
                    End Sub)
    End Function

    Private Shared Function Cambiar(ByVal ParamArray psw() As String) As List(Of String)
        Return EnUI(Sub()
                        Dim frm As New frmCnr_ModPsw
                        frm.Show()
                        For i As Integer = 0 To 2
                            CType(Campo(frm, {"txtPsw", "txtNueva", "txtConfirma"}(i)), TextBox).Text = psw(i)
                        Next
                        Llamar(frm, "btnAceptar_Click", Nothing, EventArgs.Empty)
                    End Sub)
    End Function

    <Fact>
    Public Sub Acceso_admite_solo_la_contrasena_vigente_y_ModPsw_la_cambia()
        Preparar()
        Assert.Equal({"Contraseña incorrecta"}, Acceso("9999"))
        Assert.False(bolPsw)
        Assert.Empty(Acceso("1234"))
        Assert.True(bolPsw)
        Assert.Equal({"La contraseña actual es incorrecta"}, Cambiar("0000", "5678", "5678"))
        Assert.Equal({"La nueva contraseña no coincide con su confirmación"}, Cambiar("1234", "5678", "5679"))
        Assert.Equal({"Contraseña modificada"}, Cambiar("1234", "5678", "5678"))
        Assert.Equal({"Contraseña incorrecta"}, Acceso("1234"))
        Assert.Empty(Acceso("5678"))
        Assert.True(bolPsw)
        Cambiar("5678", "1234", "1234")
    End Sub

    <Fact>
    Public Sub Un_clic_en_la_rejilla_selecciona_el_renglon_sin_editar_la_celda()
        Dim columna As New DataGridTextBoxColumnNoActiveCell With {.MappingName = "A"}
        Dim rejilla As New DataGrid
        EnUI(Sub()
                 Dim frm As New Form
                 Dim estilo As New DataGridTableStyle With {.MappingName = "T"}
                 estilo.GridColumnStyles.Add(columna)
                 rejilla.TableStyles.Add(estilo)
                 Dim t As New DataTable("T")
                 t.Columns.Add("A")
                 t.Rows.Add("x") : t.Rows.Add("y")
                 rejilla.DataSource = t
                 frm.Controls.Add(rejilla)
                 frm.Show()
                 columna.GetType().GetMethod("Edit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing,
                     {GetType(CurrencyManager), GetType(Integer), GetType(Drawing.Rectangle), GetType(Boolean), GetType(String), GetType(Boolean)}, Nothing) _
                     .Invoke(columna, {frm.BindingContext(t), 1, New Drawing.Rectangle(0, 0, 50, 20), False, Nothing, True})
                 Assert.True(rejilla.IsSelected(1))
                 Assert.False(columna.TextBox.Visible)
                 frm.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub El_manual_se_trae_del_servidor_de_documentacion_y_su_falta_no_detiene_el_programa()
        Using web As New ServidorWeb(18086)
            Dim strManual As String = Path.Combine(Path.GetTempPath(), "Man_ComunicacionRemota.pdf")
            File.Delete(strManual)
            mstrUrl = web.Url
            Dim frm As New Form1
            Assert.Empty(EnUI(Sub() Llamar(frm, "tlbPrincipal_ButtonClick", frm.tlbPrincipal, Boton(frm, 21))))
            Assert.False(File.Exists(strManual))
            web.Archivos("/CumbreDocumentacion/Cumbre/Manuales/Software/Ventas/Man_ComunicacionRemota.pdf") = Text.Encoding.ASCII.GetBytes("%PDF-1.4 manual")
            Assert.Empty(EnUI(Sub() Llamar(frm, "mnuManual_Click", Nothing, EventArgs.Empty)))
            Assert.Equal("%PDF-1.4 manual", File.ReadAllText(strManual))
        End Using
    End Sub

    <Fact>
    Public Sub La_camara_sin_direccion_muestra_el_mensaje_del_programa()
        Dim frm As New Form1
        Dim mensajes = EnUI(Sub()
                                Asignar(frm, "strUrlVideo", "")
                                Llamar(frm, "tlbPrincipal_ButtonClick", frm.tlbPrincipal, Boton(frm, 25))
                            End Sub)
        Assert.Equal({"No tiene asignada dirección de Url para cámaras"}, mensajes)
    End Sub

End Class
