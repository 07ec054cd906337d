' Stand-ins de los cuadros de texto del fabricante que colocan frmCnr_AltaLoc, frmCnr_CatPlus y
' frmCnr_HistVtas: TextBox con lo que esas formas usan.

Namespace ControlTextBoxString
    Public Class clase_TextBoxString
        Inherits System.Windows.Forms.TextBox
    End Class
End Namespace

Namespace ControlTextBoxStringNup
    Public Class clase_TextBoxStringNup
        Inherits System.Windows.Forms.TextBox
    End Class
End Namespace

Namespace ControlTextBoxEntero
    ''' <summary>Acepta sólo dígitos y teclas de control.</summary>
    Public Class clase_TextBoxEntero
        Inherits System.Windows.Forms.TextBox

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace
