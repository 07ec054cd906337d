Public Class frmCnr_Plus
    Inherits Form
End Class
