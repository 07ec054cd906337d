''' <summary>
''' Datos de la licencia y del servidor SQL. Autoriza_Licencia acepta la licencia sólo cuando el
''' código de la licencia temporal coincide con el de la llave SS y con el que se deriva de la
''' clave, el nombre fiscal y el sistema.
''' </summary>
Public Class claseLicenciamiento

    Public ClaveLicencia As String
    Public NombreFiscal As String
    Public Codigo As String
    Public Sistema As String
    Public bolAutorizaLicencia As Boolean

    Public Sub Autoriza_Licencia()
        bolAutorizaLicencia = False
        If Len(Trim(ClaveLicencia)) <> 0 And Len(Trim(Codigo)) <> 0 Then
            If Codigo = mCod And Codigo = Codigo_Licencia(ClaveLicencia & NombreFiscal & Sistema) Then
                bolAutorizaLicencia = True
            End If
        End If
        If bolAutorizaLicencia = False Then
            MessageBox.Show("La licencia no está autorizada." & Chr(13) & "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Function Codigo_Licencia(ByVal strDatos As String) As String
        Dim bytHash() As Byte = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(strDatos))
        Return BitConverter.ToString(bytHash).Replace("-", "").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Lee el servidor SQL, su contraseña y el tipo de acceso del archivo de parámetros.
    ''' </summary>
    Public Sub Leer_servidor()
        modSvrSql = Leer_Parametro("ServidorSql")
        modPswSql = Leer_Parametro("PswSql")
        modAccBd = Leer_Parametro("AccBd")
        modNomSvrSql = modSvrSql
    End Sub

End Class
