''' <summary>
''' Rejilla de solo lectura de las formas. Con una vista sin renglones, el DataGrid de .NET da
''' CurrentRowIndex -1, que las formas revisan antes de leer o seleccionar un renglón; el de Mono
''' da 0, falla al recibir el foco, y su renglón deja de moverse cuando la vista vuelve a tener
''' renglones. Ésta se desliga de su origen mientras la vista está vacía (sin origen, los dos dan
''' -1) y se vuelve a ligar en cuanto la vista tiene renglones.
''' </summary>
Public Class DataGridVistaVacia
    Inherits DataGrid

    Private objOrigen As Object
    Private lstVista As System.ComponentModel.IBindingList

    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        If Not DataSource Is Nothing And Not BindingContext Is Nothing Then
            If Not lstVista Is Nothing Then RemoveHandler lstVista.ListChanged, AddressOf Vista_ListChanged
            objOrigen = DataSource
            lstVista = CType(BindingContext(objOrigen), CurrencyManager).List
            AddHandler lstVista.ListChanged, AddressOf Vista_ListChanged
            Vista_ListChanged(Nothing, Nothing)
        End If
        MyBase.OnDataSourceChanged(e)
    End Sub

    Private Sub Vista_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
        If lstVista.Count = 0 And Not DataSource Is Nothing Then
            DataSource = Nothing
        ElseIf lstVista.Count > 0 And DataSource Is Nothing Then
            DataSource = objOrigen
        End If
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        ' Sin renglones no hay celda que editar; Mono la busca de todos modos.
        If CurrentRowIndex <> -1 Then MyBase.OnEnter(e)
    End Sub

End Class
