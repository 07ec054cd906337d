Public Class frmCnr_TraerVtaPorFecha
    Inherits Form
End Class
