''' <summary>
''' El archivo anual de cada sucursal (Baks\NNN-aaaa.zip) a través del stand-in de ZipForge.
''' </summary>
Public Class ZipTests

    <Fact>
    Public Sub Archiva_extrae_y_borra_dias_en_el_archivo_anual()
        Crear_TrfCnr()
        Dim anual As String = mstrPathBak & "\077-2026.zip"
        File.Delete(Ruta(anual))
        EnUI(Sub()
                 Dim frm As New Form1
                 Asignar(frm, "strNum", "077")
                 For Each strDia As String In {"BK12142026.zip", "BK12152026.zip"}
                     File.WriteAllText(Ruta(mstrPathTrf & "\" & strDia), strDia)
                     Asignar(frm, "strBKmmddaaaa", strDia)
                     Llamar(frm, "Crear_back")
                     Assert.False(File.Exists(Ruta(mstrPathTrf & "\" & strDia)))
                 Next
                 Assert.Equal({"BK12142026.zip", "BK12152026.zip"}, Entradas(anual))

                 Asignar(frm, "strBKmmddaaaa", "BK12142026.zip")
                 Llamar(frm, "Descompacta_Bkmmddaaaa")
                 Assert.False(CBool(Campo(frm, "bolErrTransf")))
                 Assert.Equal("BK12142026.zip", File.ReadAllText(Ruta(mstrPathTrf & "\BK12142026.zip")))

                 Llamar(frm, "Borrar_Bkmmddaaaa")
                 Assert.Equal({"BK12152026.zip"}, Entradas(anual))

                 ' Un día que no está en el archivo: el código lo nota porque no hay archivo.
                 File.Delete(Ruta(mstrPathTrf & "\BK12142026.zip"))
                 Llamar(frm, "Descompacta_Bkmmddaaaa")
                 Assert.True(CBool(Campo(frm, "bolErrTransf")))
             End Sub)

        ' Un archivo anual dañado: el error se muestra y el día queda sin borrar.
        File.WriteAllText(Ruta(anual), "dañado")
        File.WriteAllText(Ruta(mstrPathTrf & "\BK12142026.zip"), "BK12142026.zip")
        Dim mensajes = EnUI(Sub()
                                Dim frm As New Form1
                                Asignar(frm, "strNum", "077")
                                Asignar(frm, "strBKmmddaaaa", "BK12142026.zip")
                                Llamar(frm, "Crear_back")
                            End Sub)
        Assert.Single(mensajes)
        Assert.True(File.Exists(Ruta(mstrPathTrf & "\BK12142026.zip")))
        File.Delete(Ruta(anual))
    End Sub

    <Fact>
    Public Sub Descompacta_BkPdv_extrae_solo_los_mdf_y_ldf()
        Crear_TrfCnr()
        Dim strRespaldo As String = "BK20261214.zip"
        For Each strArchivo As String In {"BDPdv_Data.MDF", "BDPdv_Log.LDF", "Leeme.txt"}
            File.Delete(Ruta(mstrPathTrf & "\" & strArchivo))
        Next
        File.Delete(Ruta(mstrPathTrf & "\" & strRespaldo))
        Using zip = ZipFile.Open(Ruta(mstrPathTrf & "\" & strRespaldo), ZipArchiveMode.Create)
            For Each strArchivo As String In {"BDPdv_Data.MDF", "BDPdv_Log.LDF", "Leeme.txt"}
                Using w As New StreamWriter(zip.CreateEntry(strArchivo).Open())
                    w.Write(strArchivo)
                End Using
            Next
        End Using
        EnUI(Sub()
                 Dim frm As New Form1
                 Asignar(frm, "strBKaaaammdd", strRespaldo)
                 Llamar(frm, "Descompacta_BkPdv")
             End Sub)
        Assert.True(File.Exists(Ruta(mstrPathTrf & "\BDPdv_Data.MDF")))
        Assert.True(File.Exists(Ruta(mstrPathTrf & "\BDPdv_Log.LDF")))
        Assert.False(File.Exists(Ruta(mstrPathTrf & "\Leeme.txt")))
    End Sub

End Class
