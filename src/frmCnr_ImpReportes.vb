Public Class frmCnr_ImpReportes
    Inherits Form
End Class
