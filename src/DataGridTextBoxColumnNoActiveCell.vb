''' <summary>
''' Columna de las rejillas: un clic selecciona el renglón completo y no abre la celda para editar.
''' </summary>
Public Class DataGridTextBoxColumnNoActiveCell
    Inherits DataGridTextBoxColumn

    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
        Me.DataGridTableStyle.DataGrid.Select(rowNum)
    End Sub

End Class
