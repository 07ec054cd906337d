' Stand-in de SNC_Export.exe, la herramienta de la sucursal que exporta el archivo de PLUs del
' punto de venta (POS-B) a texto separado por comas.
'
' Uso: SNC_Export XXX XXX -S POSB_CSV
'   POSB_CSV (en la carpeta de trabajo) dice en su primera línea dónde está POS-B y en la segunda
'   dónde escribir el CSV, relativas a la carpeta de trabajo.
'   Cada renglón de POS-B: PLU (columnas 1-5), nombre (6-17) y tres precios de 10 columnas.
'   Cada renglón del CSV: PLU,nombre a 12 columnas,precio1,precio2,precio3
Module SNC_Export

    Function Main(ByVal args() As String) As Integer
        Dim rutas() As String = File.ReadAllLines(args(Array.IndexOf(args, "-S") + 1))
        Dim csv As New List(Of String)
        For Each strLinea As String In File.ReadAllLines(rutas(0).Trim())
            If strLinea.Trim() <> "" Then
                csv.Add(Mid(strLinea, 1, 5) & "," & Mid(strLinea, 6, 12).PadRight(12) & "," & Val(Mid(strLinea, 18, 10)) & "," & Val(Mid(strLinea, 28, 10)) & "," & Val(Mid(strLinea, 38, 10)))
            End If
        Next
        File.WriteAllLines(rutas(1).Trim(), csv)
        Return 0
    End Function

End Module
