''' <summary>
''' mResolucion es "0" seguido de "1" cuando la pantalla es menor que la ventana principal
''' (1000 x 646), y mWidht y mHeight el área de trabajo de la pantalla.
''' </summary>
Public Class claseLeerResolucion
    Public Sub Leer_Resolucion()
        mWidht = Screen.PrimaryScreen.WorkingArea.Width
        mHeight = Screen.PrimaryScreen.WorkingArea.Height
        mResolucion = "0" & IIf(mWidht < 1000 Or mHeight < 646, "1", "0")
    End Sub
End Class

''' <summary>
''' Ajusta una forma y la rejilla mGrd al área de la pantalla.
''' </summary>
Public Class claseResizeForm
    Private sngFactor As Single = 1

    Public Sub ResizeForm(ByVal frm As Form, ByVal intAncho As Integer, ByVal intAlto As Integer)
        sngFactor = Math.Min(intAncho / frm.Width, intAlto / frm.Height)
        frm.Scale(New SizeF(sngFactor, sngFactor))
    End Sub

    Public Sub ResizeGrid()
        For Each estilo As DataGridTableStyle In mGrd.TableStyles
            For Each columna As DataGridColumnStyle In estilo.GridColumnStyles
                columna.Width = CInt(columna.Width * sngFactor)
            Next
        Next
    End Sub
End Class

''' <summary>
''' Crea las carpetas de llaves (WinLic) y documentos (SierraDocs, con la bitácora de Pdv) del
''' sistema; si no es posible,
''' mBolValUtiKeyDoc detiene el inicio.
''' </summary>
Public Class claseValidaUtiKeyDoc
    Public Sub ValidarUtiKeyDoc()
        Try
            Directory.CreateDirectory(modPathLics)
            Directory.CreateDirectory(Mid(CurDir(), 1, 2) & "\SierraDocs\Pdv")
            mBolValUtiKeyDoc = False
        Catch ex As Exception
            mBolValUtiKeyDoc = True
            MessageBox.Show(ex.Message, "Comunicación Remota", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

''' <summary>
''' Trae el manual modManualSis del servidor de documentación (mstrUrl y modPathMan) y lo abre.
''' </summary>
Public Class claseManualUsuario
    Public Sub Proc_ManualUsuario()
        Dim strDes As String = Path.Combine(Path.GetTempPath(), modManualSis)
        My.Computer.Network.DownloadFile(mstrUrl & modPathMan & modManualSis, strDes, "", "", False, 5000, True)
        Process.Start(strDes)
    End Sub
End Class
