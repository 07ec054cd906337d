''' <summary>
''' Nombre, versión y empresa del sistema.
''' </summary>
Public Class frmCnr_AcercaDe
    Inherits Form

    Private WithEvents btnAceptar As New Button

    Public Sub New()
        Dim lblInfo As New Label
        Me.Text = "Acerca de"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(340, 150)
        lblInfo.SetBounds(10, 10, 320, 90)
        ' Chr(13) breaks the label into three lines; the version is that of the assembly holding
        ' this form.
        lblInfo.Text = "Sistema de comunicación remota" & Chr(13) & "Versión " & GetType(frmCnr_AcercaDe).Assembly.GetName().Version.ToString() & Chr(13) & "Cumbre"
        btnAceptar.SetBounds(130, 110, 80, 28)
        btnAceptar.Text = "Aceptar"
        ' There is no Click handler, so DialogResult.OK closes the form only when it was opened
        ' with ShowDialog.
        btnAceptar.DialogResult = DialogResult.OK
        Me.AcceptButton = btnAceptar
        Me.Controls.AddRange(New Control() {lblInfo, btnAceptar})
    End Sub

End Class
