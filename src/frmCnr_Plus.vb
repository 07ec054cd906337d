''' <summary>
''' Ventas del día por PLU (CnrPlu, que llenan Crea_plus o Crea_plusPdv), con sus totales; se
''' imprime como reporte 4. Hermana de frmCnr_CatPlus.
''' </summary>
Public Class frmCnr_Plus
    Inherits Form

    Friend WithEvents tbaPrincipal As New ToolBar
    Friend grdPlu As New DataGridVistaVacia
    Friend lblTot As New Label
    Friend lblCan As New Label
    Friend lblImp As New Label
    ''' <summary>
    ''' One report form per window, reused by each print; its VisibleChanged rebuilds the report on
    ''' every ShowDialog.
    ''' </summary>
    Dim frmImp As New frmCnr_ImpReportes
    Dim davPlu As DataView

    Public Sub New()
        Me.Text = "Sistema de comunicación remota - Ventas por plu"
        Me.ClientSize = New Size(544, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        tbaPrincipal.Buttons.Add(New ToolBarButton With {.Style = ToolBarButtonStyle.Separator})
        tbaPrincipal.Buttons.Add(New ToolBarButton With {.Text = "Imprimir", .ToolTipText = "Imprimir ventas por plu"})
        ' MappingName must equal the DataTable name given in Exhibe_grid, otherwise the grid does
        ' not apply these column styles.
        Dim estilo As New DataGridTableStyle With {.MappingName = "TblGrid"}
        For Each col In {({"CnrPlu_Plu", "Plu", "60"}), ({"CnrPlu_Nom", "Nombre", "180"}), ({"CnrPlu_Nco", "Nombre corto", "100"}), ({"CnrPlu_Can", "Cantidad", "70"}), ({"CnrPlu_Imp", "Importe", "90"})}
            estilo.GridColumnStyles.Add(New DataGridTextBoxColumnNoActiveCell With {.MappingName = col(0), .HeaderText = col(1), .Width = CInt(col(2))})
        Next
        grdPlu.TableStyles.Add(estilo)
        grdPlu.ReadOnly = True
        grdPlu.SetBounds(8, 40, 528, 480)
        Dim intX As Integer = 8
        ' Each pair is a caption and its value label, stepped 175 pixels: captions at 8, 183 and
        ' 358, values 70 pixels to their right.
        For Each par In {({"Plus", lblTot}), ({"Cantidad", lblCan}), ({"Importe", lblImp})}
            Me.Controls.Add(New Label With {.Text = par(0), .Left = intX, .Top = 530, .Width = 70})
            CType(par(1), Label).SetBounds(intX + 70, 530, 90, 20)
            Me.Controls.Add(par(1))
            intX += 175
        Next
        Me.Controls.AddRange(New Control() {tbaPrincipal, grdPlu})
    End Sub

    Private Sub frmCnr_Plus_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' The grid and totals are reloaded each time the window is shown, so they follow the
        ' current contents of CnrPlu.
        If Me.Visible Then Exhibe_grid()
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Index 1 is the Imprimir button because index 0 is the separator added first.
        If tbaPrincipal.Buttons.IndexOf(e.Button) = 1 Then
            ' modRep 4 makes frmCnr_ImpReportes query CnrPlu itself for the ventas-por-PLU report.
            modRep = 4
            frmImp.ShowDialog()
        End If
    End Sub

    Private Sub Exhibe_grid()
        Dim datPlu As New DataTable("TblGrid")
        Try
            Using cnnBDCnr As New SqlConnection(modstrCnnBDCNR)
                Call New SqlDataAdapter("SELECT * FROM CnrPlu ORDER BY CnrPlu_Plu", cnnBDCnr).Fill(datPlu)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al exhibir grid: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        davPlu = datPlu.DefaultView
        grdPlu.DataSource = davPlu
        lblTot.Text = Format(davPlu.Count, "###0")
        ' SUM over no rows gives DBNull, whose text is empty, and Val turns it into 0, shown as
        ' 0.00; a sum of 1234.5 shows as 1,234.50.
        lblCan.Text = Format(Val(datPlu.Compute("SUM(CnrPlu_Can)", "").ToString()), "#,##0.00")
        lblImp.Text = Format(Val(datPlu.Compute("SUM(CnrPlu_Imp)", "").ToString()), "#,##0.00")
    End Sub

End Class
