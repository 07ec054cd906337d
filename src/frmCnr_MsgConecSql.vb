''' <summary>
''' Mensaje mientras Form1_Load prueba la conexión al servidor SQL.
''' </summary>
Public Class frmCnr_MsgConecSql
    Inherits frmCnr_Transf
End Class
