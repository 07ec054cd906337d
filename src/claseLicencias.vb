''' <summary>
''' Acepta sólo el formato de fecha dd/MM/yyyy, que es el que leen CDate y Mid en las pantallas.
''' </summary>
Public Class claseValidarFormatoFecha
    Public bolAutorizaFecha As Boolean

    Public Sub ValidaFormatoFecha()
        bolAutorizaFecha = (CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy")
        If bolAutorizaFecha = False Then
            MessageBox.Show("El formato de fecha de su computadora debe ser dd/MM/yyyy" & Chr(13) & _
                            "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class

''' <summary>
''' Vuelve a leer la llave SS después de que AutSsKey la actualiza.
''' </summary>
Public Class claseLeerSSkey
    Public Sub LeerSSkey()
        Try
            Using objLector As New StreamReader(modPathLics & "\SS" & modClaveLicencia & ".key")
                Dim strLinea As String = (New EncDecMD5).DecryptPassword(objLector.ReadLine())
                modAutorizaciones = Mid(strLinea, 103, 50).Trim
                modAutorizacionesDemo = Mid(strLinea, 153, 50).Trim
                modCnr = Mid(strLinea, 707, 3).Trim
                mLicAutPc = Mid(strLinea, 710, 6).Trim
            End Using
        Catch ex As Exception
            mExisteLicSs = False
        End Try
    End Sub
End Class

''' <summary>
''' Guarda en memoria el registro de la licencia instalada.
''' </summary>
Public Class claseInstalaLicencia
    Public Registro As RegistroLicencia

    Public Sub Instala_licencia()
        Registro.Clave = modClaveLicencia
        Registro.Nombre = modNombreEmpresa
        Registro.Codigo = modCodigo
        Registro.LicPc = modLicPc
    End Sub
End Class

''' <summary>
''' La licencia de esta pc es la de su primer adaptador de red.
''' </summary>
Public Class claseLeerLicMacAdr
    Public Sub Leer_LicenciaMac()
        Dim claMac As New claseMacAdr
        claMac.Licencia_MacAdr()
        mLicPc = modLicMacAdr(1)
    End Sub
End Class

''' <summary>
''' Llena modLicMacAdr(1 a 10) con la licencia de cada adaptador de red.
''' </summary>
Public Class claseMacAdr
    Public Sub Licencia_MacAdr()
        Dim intI As Integer = 0
        Array.Clear(modLicMacAdr, 0, modLicMacAdr.Length)
        For Each adaptador As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim strMac As String = adaptador.GetPhysicalAddress().ToString()
            If Len(strMac) = 12 And strMac <> "000000000000" And intI < 10 Then
                intI += 1
                modLicMacAdr(intI) = Licencia_Mac(strMac)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Seis dígitos que se derivan de la dirección MAC (12 dígitos hexadecimales).
    ''' </summary>
    Public Shared Function Licencia_Mac(ByVal strMac As String) As String
        Return Format((CLng("&H" & Mid(strMac, 1, 6)) Xor CLng("&H" & Mid(strMac, 7, 6))) Mod 1000000, "000000")
    End Function
End Class

''' <summary>
''' Lo mismo que claseMacAdr, leyendo los adaptadores por WMI.
''' </summary>
Public Class claseMacAdrVista
    Public Sub Licencia_MacAdrVista()
        Dim intI As Integer = 0
        Try
            Dim objBuscar As New ManagementObjectSearcher("SELECT MACAddress FROM Win32_NetworkAdapterConfiguration WHERE IPEnabled = True")
            For Each objAdaptador As ManagementObject In objBuscar.Get()
                If intI < 10 Then
                    intI += 1
                    modLicMacAdr(intI) = claseMacAdr.Licencia_Mac(Replace(objAdaptador("MACAddress").ToString(), ":", ""))
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' La versión del programa (mayor.menor) debe estar entre las autorizadas de la llave.
''' </summary>
Public Class claseVersionAutorizada
    Public Sub Validar_VersionAut()
        Dim strVer As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        modAccesoAutorizado = Array.IndexOf(Split((modAutorizaciones & " " & modAutorizacionesDemo).Trim(), " "), strVer) >= 0
        If modAccesoAutorizado = False Then
            MessageBox.Show("La versión " & strVer & " no está autorizada." & Chr(13) & "Comuniquese a Cumbre...", "No autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class

Public Class claseAccesaLicPc
End Class

Public Structure RegistroLicencia
    Dim Clave, Nombre, Codigo, LicPc As String
End Structure

Public Structure LicenciaTemporal
    Dim Clave, Nombre, Codigo As String
End Structure

Public Structure RegistroTem
    Dim Clave, Loc, Fec As String
End Structure
