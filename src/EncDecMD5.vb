''' <summary>
''' Descifra las líneas de ss.dat y de las llaves: TripleDES (ECB) en Base64 con la clave MD5 de
''' la frase del sistema.
''' </summary>
Public Class EncDecMD5

    Private Const strFrase As String = "SelviRo"

    Public Function DecryptPassword(ByVal strTexto As String) As String
        Using objDes As New TripleDESCryptoServiceProvider
            objDes.Key = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(strFrase))
            objDes.Mode = CipherMode.ECB
            Dim bytDatos() As Byte = Convert.FromBase64String(strTexto)
            Return Encoding.UTF8.GetString(objDes.CreateDecryptor().TransformFinalBlock(bytDatos, 0, bytDatos.Length))
        End Using
    End Function

End Class
