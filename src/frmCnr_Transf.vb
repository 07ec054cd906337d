''' <summary>
''' Mensaje de espera que se muestra con Show(texto) mientras dura un proceso, y se cierra con
''' Close.
''' </summary>
Public Class frmCnr_Transf
    Inherits Form

    Private lblMensaje As New Label

    Public Sub New()
        Me.Text = "Sistema de comunicación remota"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(320, 80)
        Me.ControlBox = False
        lblMensaje.Dock = DockStyle.Fill
        lblMensaje.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(lblMensaje)
    End Sub

    Public Overloads Sub Show(ByVal strMensaje As String)
        lblMensaje.Text = strMensaje
        MyBase.Show()
        Me.Refresh()
    End Sub

End Class
