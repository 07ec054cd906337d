''' <summary>
''' Presentación del sistema: se cierra sola después de intSegundos segundos o con un clic.
''' frmCnr_Fin es la misma ventana al terminar.
''' </summary>
Public Class frmCnr_Splash
    Inherits Form

    Protected WithEvents lblMensaje As New Label
    Private WithEvents tmrCierre As New Timer
    ''' <summary>
    ''' Protected so derived windows can change the delay. It is read only when the form is shown,
    ''' so 2 gives a 2000 ms timer.
    ''' </summary>
    Protected intSegundos As Integer = 2

    Public Sub New()
        Me.Text = "Sistema de comunicación remota"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(360, 120)
        Me.ControlBox = False
        lblMensaje.Dock = DockStyle.Fill
        lblMensaje.TextAlign = ContentAlignment.MiddleCenter
        lblMensaje.Font = New Font("Arial", 12, FontStyle.Bold)
        lblMensaje.Text = "Sistema de comunicación remota" & Chr(13) & "Versión " & My.Application.Info.Version.ToString()
        Me.Controls.Add(lblMensaje)
    End Sub

    Private Sub frmCnr_Splash_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        tmrCierre.Interval = intSegundos * 1000
        tmrCierre.Start()
    End Sub

    ''' <summary>
    ''' The label fills the whole client area, so a click anywhere closes the window; stopping the
    ''' timer first keeps it from ticking again.
    ''' </summary>
    Private Sub Cerrar(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCierre.Tick, lblMensaje.Click
        tmrCierre.Stop()
        Me.Close()
    End Sub

End Class
