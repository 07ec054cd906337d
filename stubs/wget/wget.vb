' Stand-in de wget.exe: trae una dirección HTTP a un archivo.
'
' Uso: wget URL [-O archivo]
Module wget

    Function Main(ByVal args() As String) As Integer
        Dim strDestino As String = If(Array.IndexOf(args, "-O") >= 0, args(Array.IndexOf(args, "-O") + 1), Path.GetFileName(New Uri(args(0)).LocalPath))
        Try
            Call New System.Net.WebClient().DownloadFile(args(0), strDestino)
            Return 0
        Catch ex As System.Net.WebException
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

End Module
