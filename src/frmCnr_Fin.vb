''' <summary>
''' Despedida al cerrar el sistema; se cierra sola como frmCnr_Splash.
''' </summary>
Public Class frmCnr_Fin
    Inherits frmCnr_Splash

    Public Sub New()
        lblMensaje.Text = "Fin del sistema de comunicación remota"
    End Sub

End Class
