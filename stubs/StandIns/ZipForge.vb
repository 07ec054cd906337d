' Stand-in del componente ZipForge: archivos zip reales con System.IO.Compression, sólo con los
' miembros que llama Form1.

Namespace ComponentAce.Compression.ZipForge

    Public Class ZipForge

        ''' <summary>El archivo zip.</summary>
        Public Property FileName As String
        ''' <summary>Carpeta de la que se agregan y a la que se extraen los archivos.</summary>
        Public Property BaseDir As String

        Private zipArchivo As ZipArchive

        Private Shared Function Ruta(ByVal strRuta As String) As String
            Return strRuta.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ''' <summary>FileMode.Create crea un zip nuevo; FileMode.Open falla si no existe.</summary>
        Public Sub OpenArchive(ByVal modo As FileMode)
            CloseArchive()
            zipArchivo = New ZipArchive(New FileStream(Ruta(FileName), modo), ZipArchiveMode.Update)
        End Sub

        Private Function Entradas(ByVal strMascara As String) As List(Of ZipArchiveEntry)
            Return zipArchivo.Entries.Where(Function(x) UCase(x.FullName) Like UCase(strMascara)).ToList()
        End Function

        ''' <summary>Agrega (o reemplaza) los archivos de BaseDir que cumplen la máscara.</summary>
        Public Sub AddFiles(ByVal strMascara As String)
            Dim archivos() As String = Directory.GetFiles(Ruta(BaseDir), Ruta(strMascara))
            If archivos.Length = 0 Then Throw New FileNotFoundException("No existe " & strMascara)
            For Each strArchivo As String In archivos
                Dim strNombre As String = Path.GetFileName(strArchivo)
                DeleteFiles(strNombre)
                zipArchivo.CreateEntryFromFile(strArchivo, strNombre)
            Next
        End Sub

        ''' <summary>
        ''' Extrae a BaseDir, con sus carpetas, las entradas que cumplen la máscara; falla si no hay
        ''' ninguna.
        ''' </summary>
        Public Sub ExtractFiles(ByVal strMascara As String)
            Dim lista As List(Of ZipArchiveEntry) = Entradas(strMascara)
            If lista.Count = 0 Then Throw New FileNotFoundException("No existe " & strMascara)
            For Each entrada As ZipArchiveEntry In lista
                Dim strDestino As String = Path.Combine(Ruta(BaseDir), Ruta(entrada.FullName))
                Directory.CreateDirectory(Path.GetDirectoryName(strDestino))
                entrada.ExtractToFile(strDestino, True)
            Next
        End Sub

        Public Sub DeleteFiles(ByVal strMascara As String)
            For Each entrada As ZipArchiveEntry In Entradas(strMascara)
                entrada.Delete()
            Next
        End Sub

        ''' <summary>Escribe y cierra el zip; no hace nada si no hay uno abierto.</summary>
        Public Sub CloseArchive()
            If zipArchivo IsNot Nothing Then zipArchivo.Dispose()
            zipArchivo = Nothing
        End Sub

    End Class

End Namespace
