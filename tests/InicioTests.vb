Imports SelviRo

''' <summary>
''' El inicio sin ss.dat ni llave: el programa rechaza con su propio mensaje, muestra frmCnr_Fin
''' y se cierra.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub Sin_ssdat_rechaza_muestra_fin_y_termina()
        Dim frm As Form1 = Nothing
        Dim dialogos As New List(Of String)
        AlAbrir = Sub(f) dialogos.Add(f.GetType().Name)
        Dim mensajes = EnUI(Sub()
                                frm = New Form1
                                Try
                                    frm.Show()
                                Catch ex As NullReferenceException When frm.IsDisposed
                                    ' Mono sigue mostrando la forma que su Load cerró (ver MyApplication.OnRun).
                                End Try
                            End Sub)
        Assert.Equal({"No localizó el archivo ss.dat" & Chr(13) & "Comuniquese a Cumbre..."}, mensajes)
        Assert.Equal({"frmCnr_Fin"}, dialogos)
        Assert.True(frm.IsDisposed)
    End Sub

End Class
