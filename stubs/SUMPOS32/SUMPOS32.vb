' Stand-in de SUMPOS32.exe, la herramienta de la sucursal que escribe el reporte de ventas del día
' a partir de las transacciones (ORDER1.QUE) y del archivo de PLUs (POS-B).
'
' Uso: SUMPOS32 -F POS-B -Q ORDER1.QUE -RPT 01 -P reporte
'   Renglones de detalle de ORDER1.QUE (columna 9 = "1"): hora 5-6, cantidad 29 (o 61-68 con
'   punto en 66), V en 30 si se canceló, PLU 31-35 (9 en 31 es un pago, su tipo en 32), importe
'   70-77 y f en 122 si se facturó.
Module SUMPOS32

    Private Function Argumento(ByVal args() As String, ByVal strClave As String) As String
        Return args(Array.IndexOf(args, strClave) + 1)
    End Function

    Function Main(ByVal args() As String) As Integer
        Dim nombres As New Dictionary(Of String, String)
        For Each strLinea As String In File.ReadAllLines(Argumento(args, "-F"))
            If Len(strLinea) >= 5 Then nombres(Mid(strLinea, 1, 5)) = Mid(strLinea, 6, 12).Trim()
        Next
        Dim ventas As New SortedDictionary(Of String, Double())
        Dim pagos As New SortedDictionary(Of String, Double)
        For Each strLinea As String In File.ReadAllLines(Argumento(args, "-Q")).Skip(1)
            If Mid(strLinea, 9, 1) <> "1" Or Mid(strLinea, 122, 1) = "f" Or Mid(strLinea, 30, 1) = "V" Then Continue For
            Dim importe As Double = Val(Mid(strLinea, 70, 8))
            If Mid(strLinea, 31, 1) = "9" Then
                Dim strTipo As String = Mid(strLinea, 32, 1)
                pagos(strTipo) = If(pagos.ContainsKey(strTipo), pagos(strTipo), 0) + importe
            Else
                Dim strPlu As String = Mid(strLinea, 31, 5)
                If Not ventas.ContainsKey(strPlu) Then ventas(strPlu) = New Double() {0, 0}
                ventas(strPlu)(0) += If(Mid(strLinea, 66, 1) = ".", Val(Mid(strLinea, 61, 8)), Val(Mid(strLinea, 29, 1)))
                ventas(strPlu)(1) += importe
            End If
        Next
        Dim reporte As New List(Of String)
        reporte.Add("REPORTE " & Argumento(args, "-RPT") & " - VENTAS DEL DIA")
        reporte.Add("")
        reporte.Add("PLU    NOMBRE          CANTIDAD      IMPORTE")
        For Each v In ventas
            reporte.Add(v.Key.PadRight(7) & If(nombres.ContainsKey(v.Key), nombres(v.Key), "").PadRight(12) & Format(v.Value(0), "0.00").PadLeft(12) & Format(v.Value(1), "0.00").PadLeft(13))
        Next
        reporte.Add("TOTAL VENTA".PadRight(31) & Format(ventas.Values.Sum(Function(x) x(1)), "0.00").PadLeft(13))
        reporte.Add("")
        For Each p In pagos
            reporte.Add(("PAGO 9" & p.Key).PadRight(31) & Format(p.Value, "0.00").PadLeft(13))
        Next
        File.WriteAllLines(Argumento(args, "-P"), reporte)
        Return 0
    End Function

End Module
