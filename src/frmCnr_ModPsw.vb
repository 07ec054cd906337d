''' <summary>
''' Cambia la contraseña de acceso: pide la actual y la nueva dos veces.
''' </summary>
Public Class frmCnr_ModPsw
    Inherits frmCnr_Acceso

    Private txtNueva As New TextBox
    Private txtConfirma As New TextBox

    ''' <summary>
    ''' The base constructor has already added the current-password box and button; this one
    ''' relabels them, moves the button down and adds the two new fields.
    ''' </summary>
    Public Sub New()
        Me.Text = "Cambiar contraseña"
        Me.ClientSize = New Size(300, 170)
        lblPsw.Text = "Actual"
        Dim lblNueva As New Label, lblConfirma As New Label
        lblNueva.SetBounds(10, 45, 100, 20)
        lblNueva.Text = "Nueva"
        lblConfirma.SetBounds(10, 75, 100, 20)
        lblConfirma.Text = "Confirmar"
        For Each txt As TextBox In New TextBox() {txtNueva, txtConfirma}
            txt.PasswordChar = "*"c
            txt.MaxLength = 20
        Next
        txtNueva.SetBounds(120, 42, 160, 20)
        txtConfirma.SetBounds(120, 72, 160, 20)
        btnAceptar.Top = 125
        Me.Controls.AddRange(New Control() {lblNueva, txtNueva, lblConfirma, txtConfirma})
    End Sub

    ''' <summary>
    ''' No Handles clause is needed: the base class's Handles btnAceptar.Click calls this override
    ''' because the method is Overridable.
    ''' </summary>
    Protected Overrides Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A failed lookup (-1) counts as a wrong current password, as do 0 matching rows.
        If Existe_Psw(txtPsw.Text) <= 0 Then
            MessageBox.Show("La contraseña actual es incorrecta", "Cambiar contraseña", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf txtNueva.Text = "" Or txtNueva.Text <> txtConfirma.Text Then
            MessageBox.Show("La nueva contraseña no coincide con su confirmación", "Cambiar contraseña", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Try
                Using cnnBDCnr As New SqlConnection(modstrCnnBDCNR)
                    cnnBDCnr.Open()
                    ' Every CnrPsw row holding the current password is changed, so duplicates all
                    ' get the new one.
                    Dim cmdPsw As New SqlCommand("UPDATE CnrPsw SET CnrPsw_Psw = @Nueva WHERE CnrPsw_Psw = @Actual", cnnBDCnr)
                    cmdPsw.Parameters.AddWithValue("@Nueva", txtNueva.Text)
                    cmdPsw.Parameters.AddWithValue("@Actual", txtPsw.Text)
                    cmdPsw.ExecuteNonQuery()
                End Using
                MessageBox.Show("Contraseña modificada", "Cambiar contraseña", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Cambiar contraseña", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' All three boxes are cleared on every path, so after an error the form stays open and the
        ' user retypes everything.
        txtPsw.Text = "" : txtNueva.Text = "" : txtConfirma.Text = ""
    End Sub

End Class
