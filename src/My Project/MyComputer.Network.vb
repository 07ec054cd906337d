' Stand-in de My.Computer.Network.DownloadFile: con showUI True, el de Mono falla dentro de su
' ventana de progreso (Microsoft.VisualBasic.Devices.MyProgressDialog). Éste descarga igual, sin
' esa ventana, para que las llamadas del programa queden como están.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Network As RedSinVentana = New RedSinVentana

    End Class

    Friend Class RedSinVentana
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub

        Public Shadows Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean, ByVal onUserCancel As FileIO.UICancelOption)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite, onUserCancel)
        End Sub

    End Class

End Namespace
