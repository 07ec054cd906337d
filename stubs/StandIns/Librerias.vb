' Stand-ins de las librerías del fabricante dllInstServSierra, dllActualizaSsDat y
' dllActualizaSsKey: no instalan servicios ni crean ss.dat o llaves.

Namespace dllInstServSierra
    ''' <summary>Stand-in: el servicio del fabricante no se instala aquí.</summary>
    Public Class claInstServSierra
        Public Sub Instalar_ServicioSierra()
        End Sub
    End Class
End Namespace

Namespace dllActualizaSsDat
    ''' <summary>Stand-in: no trae ni crea ss.dat.</summary>
    Public Class claActSsDat
        Public Sub Instalar_SsDat()
        End Sub
    End Class
End Namespace

Namespace dllActualizaSsKey
    ''' <summary>Stand-in: no actualiza ni crea la llave SS.</summary>
    Public Class claActSsKey
        Public Sub AutSsKey(ByVal strKey As String, ByVal strAccBd As String, ByVal strClave As String, ByVal strSvr As String)
        End Sub
    End Class
End Namespace
