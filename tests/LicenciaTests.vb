''' <summary>
''' Las revisiones de licencia de Form1_Load rechazan con los valores que pone cada prueba; aquí no
''' hay llave válida.
''' </summary>
Public Class LicenciaTests

    <Fact>
    Public Sub Formato_de_fecha_distinto_de_ddMMyyyy_no_autoriza()
        Dim cla As New claseValidarFormatoFecha
        Dim mensajes = EnUI(Sub()
                                Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                                cla.ValidaFormatoFecha()
                            End Sub)
        Assert.False(cla.bolAutorizaFecha)
        Assert.Single(mensajes)
        EnUI(Sub()
                 Thread.CurrentThread.CurrentCulture = New CultureInfo("es-MX")
                 cla.ValidaFormatoFecha()
             End Sub)
        Assert.True(cla.bolAutorizaFecha)
    End Sub

    <Fact>
    Public Sub Sin_llaves_Form1_rechaza_la_licencia_temporal_y_la_llave_SS()
        Dim frm As Form1 = Nothing
        Dim mensajes = EnUI(Sub()
                                frm = New Form1
                                modClaveLicencia = "000001"
                                Llamar(frm, "Leer_LicenciaTemporal")
                                Llamar(frm, "Leer_Licencia_SSkey")
                                Call New claseLeerSSkey().LeerSSkey()
                            End Sub)
        Assert.Equal(2, mensajes.Count)
        Assert.EndsWith("Licencia temporal.", mensajes(0))
        Assert.False(mExisteLicSs)
    End Sub

    <Fact>
    Public Sub Licencia_con_codigo_de_otra_pc_o_sin_codigo_no_se_autoriza()
        Dim cla As New claseLicenciamiento With {.ClaveLicencia = "000001", .NombreFiscal = "Empresa", .Sistema = modSistema}
        mCod = "1A2B3C4D"
        For Each strCodigo As String In {"", "1A2B3C4D", "FFFFFFFF"}
            cla.Codigo = strCodigo
            Dim mensajes = EnUI(Sub() cla.Autoriza_Licencia())
            Assert.False(cla.bolAutorizaLicencia)
            Assert.Single(mensajes)
        Next
    End Sub

    <Fact>
    Public Sub Version_no_incluida_en_la_llave_no_se_autoriza()
        modAutorizaciones = "0.1 0.2"
        modAutorizacionesDemo = ""
        Dim mensajes = EnUI(Sub() Call New claseVersionAutorizada().Validar_VersionAut())
        Assert.False(modAccesoAutorizado)
        Assert.Single(mensajes)
    End Sub

    <Fact>
    Public Sub La_licencia_de_esta_pc_no_es_la_de_otra()
        Call New claseLeerLicMacAdr().Leer_LicenciaMac()
        Assert.Matches("^\d{6}$", mLicPc)
        Assert.NotEqual(claseMacAdr.Licencia_Mac("0242AC110003"), claseMacAdr.Licencia_Mac("0242AC110002"))
    End Sub

End Class
