''' <summary>
''' Acceso al sistema: bolPsw es True sólo cuando la contraseña coincide con la de la tabla CnrPsw
''' de BDCnr.
''' </summary>
Public Class frmCnr_Acceso
    Inherits Form

    ''' <summary>
    ''' Protected so frmCnr_ModPsw reuses this box, the label and the button as its current-password
    ''' field.
    ''' </summary>
    Protected txtPsw As New TextBox
    Protected WithEvents btnAceptar As New Button
    Protected lblPsw As New Label

    Public Sub New()
        Me.Text = "Acceso al sistema"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(300, 110)
        lblPsw.SetBounds(10, 15, 100, 20)
        lblPsw.Text = "Contraseña"
        txtPsw.SetBounds(120, 12, 160, 20)
        txtPsw.PasswordChar = "*"c
        txtPsw.MaxLength = 20
        btnAceptar.SetBounds(110, 70, 80, 28)
        btnAceptar.Text = "Aceptar"
        ' Enter in the password box fires btnAceptar_Click through AcceptButton.
        Me.AcceptButton = btnAceptar
        Me.Controls.AddRange(New Control() {lblPsw, txtPsw, btnAceptar})
    End Sub

    ''' <summary>
    ''' Número de renglones de CnrPsw con esa contraseña; -1 si la consulta falla.
    ''' </summary>
    Protected Function Existe_Psw(ByVal strPsw As String) As Integer
        Try
            Using cnnBDCnr As New SqlConnection(modstrCnnBDCNR)
                cnnBDCnr.Open()
                Dim cmdPsw As New SqlCommand("SELECT COUNT(*) FROM CnrPsw WHERE CnrPsw_Psw = @Psw", cnnBDCnr)
                cmdPsw.Parameters.AddWithValue("@Psw", strPsw)
                ' COUNT(*) with no GROUP BY returns one row, so ExecuteScalar gives 0 when no row
                ' holds the password, not Nothing.
                Return CInt(cmdPsw.ExecuteScalar())
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Acceso", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
    End Function

    Protected Overridable Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' bolPsw is the shared flag the caller reads after the form closes. A failed query (-1)
        ' also leaves it False, so the error box is followed by the wrong-password box.
        bolPsw = Existe_Psw(txtPsw.Text) > 0
        If bolPsw = False Then
            MessageBox.Show("Contraseña incorrecta", "Acceso no autorizado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        txtPsw.Text = ""
        ' The form closes whether or not the password matched. The box is cleared first so a
        ' reopened form starts empty.
        Me.Close()
    End Sub

End Class
