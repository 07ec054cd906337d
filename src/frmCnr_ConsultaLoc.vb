' Shows every row of the CnrLoc table in a grid so the user can pick one and return its key to the
' caller through the shared variable modClave. Exhibe_grid loads the data once on Load and keeps
' the table's DefaultView in davLoc. Asigna_campos then reads the chosen row's CnrLoc_Clave from
' that view on a double-click or the Insertar button, before the form closes. Column-header clicks
' build a sort expression in the shared modStrSort. The Imprimir button passes davLoc to frmImp
' through the shared modDataView with modRep set to 2.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient


Public Class frmCnr_ConsultaLoc
    Inherits System.Windows.Forms.Form
    Dim cnnBDCNR As New SqlConnection
    Dim dapLoc As New SqlDataAdapter
    Dim dasLoc As New DataSet
    Dim cmdLoc As New SqlCommand
    Dim strLoc As String
    Dim davLoc As New DataView

    Dim frmImp As New frmCnr_ImpReportes
    Dim intMensaje As Integer
    ''' <summary>
    ''' The value -1 means no row or column has been recorded yet, which matches DataGrid's -1 for
    ''' no current row.
    ''' </summary>
    Dim intRenglon As Integer = -1
    Dim intCol As Integer = -1
    Dim intColAnt As Integer = -1
    ''' <summary>
    ''' This starts as Nothing, which VB compares equal to "", so the first header click always
    ''' yields "Asc".
    ''' </summary>
    Dim strColSort As String


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmCnr_ConsultaLoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' If the logo file is missing or unreadable, the form still opens without it.
            PicLogo.Image = System.Drawing.Image.FromFile(modPathImag & "\sierra1x.png")
        Catch ex As Exception
        End Try

        ' Clearing the key first means that closing without a selection leaves modClave empty for
        ' the caller.
        modClave = ""
        Exhibe_grid()
        Tool_tips()
        modStrSort = ""

    End Sub

    Private Sub grdLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.DoubleClick, grdLoc.Click

        Orden_grid()

    End Sub

    Private Sub grdLoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.DoubleClick

        ' A double-click on a column header only sorts.
        If grdLoc.CurrentRowIndex = -1 Or grdLoc.HitTest(grdLoc.PointToClient(Cursor.Position)).Type = DataGrid.HitTestType.ColumnHeader Then
            ' A double-click also raises Click, which Orden_grid handles, so a header double-click
            ' must stop here instead of returning a row.
            Exit Sub
        End If

        Asigna_campos()
        Me.Close()

    End Sub

    Private Sub grdLoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLoc.CurrentCellChanged

        If grdLoc.CurrentRowIndex = -1 Then
            Exit Sub
        End If

        ' Selecting the whole current row keeps the highlight in step with the cell the user moved
        ' to.
        grdLoc.Select(grdLoc.CurrentRowIndex)

    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Buttons 0 and 2 are separators, so index 1 is Insertar and 3 is Imprimir. Reordering the
        ' toolbar breaks these cases.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 1 ' Boton Insertar
                Asigna_campos()
                Me.Close()
            Case 3 ' Boton Imprimir
                Try
                    modRep = 2
                    ' The report form gets the same view the grid shows.
                    modDataView = davLoc

                    frmImp.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
        End Select
    End Sub

    Private Sub Inactivar_campos()

        grdLoc.Enabled = False
        Insertar.Enabled = False
        Imprimir.Enabled = False
    End Sub

    Private Sub Asigna_campos()

        If grdLoc.CurrentRowIndex = -1 Then
            Exit Sub
        End If

        ' The grid is bound to the table, which it displays through DefaultView, so
        ' CurrentRowIndex indexes the same rows in davLoc.
        strLoc = davLoc.Item(grdLoc.CurrentRowIndex).Item("CnrLoc_Clave").ToString
        modClave = strLoc
    End Sub

    Private Sub Tool_tips()
        ToolTip1.SetToolTip(grdLoc, "Doble click en registro para insertar" & vbCr & "Click en columna para ordenar")
    End Sub

    Private Sub Exhibe_mensaje()

        Select Case intMensaje
            Case 1
                MessageBox.Show("Campo sin información", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 2
                MessageBox.Show("No se permite doble click", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select

    End Sub

    Private Sub Orden_grid()

        Dim ptPunto As Point
        Dim ghtTest As DataGrid.HitTestInfo

        ptPunto = grdLoc.PointToClient(Cursor.Position)
        ghtTest = grdLoc.HitTest(ptPunto)

        ' For example, a first header click on column 2 gives "Asc", a second click on column 2
        ' gives "Desc", and a later click on column 0 goes back to "Asc".
        If ghtTest.Type = DataGrid.HitTestType.ColumnHeader Then
            intColAnt = intCol
            intCol = ghtTest.Column
            If (strColSort = "") Then
                strColSort = "Asc"
            Else
                If (intColAnt = intCol) Then
                    If (strColSort = "Desc") Then
                        strColSort = "Asc"
                    Else
                        strColSort = "Desc"
                    End If
                Else
                    strColSort = "Asc"
                End If
            End If
            intCol = ghtTest.Column
            ' The sort key uses the column style's MappingName, the data field name, not the
            ' header caption.
            modStrSort = grdLoc.TableStyles.Item(0).GridColumnStyles.Item(intCol).MappingName & " " & strColSort
        End If

        intRenglon = grdLoc.CurrentRowIndex
        If intRenglon <> -1 Then
            grdLoc.Select(intRenglon)
        End If

    End Sub

    Private Sub Exhibe_grid()

        Try

            cnnBDCNR.ConnectionString = modstrCnnBDCNR
            cnnBDCNR.Open()

            strLoc = "SELECT * FROM CnrLoc "

            dapLoc = New SqlDataAdapter(strLoc, cnnBDCNR)
            dasLoc = New DataSet
            dapLoc.Fill(dasLoc, "TblGrid")

            If Not dasLoc Is Nothing Then
                grdLoc.DataSource = dasLoc.Tables.Item("TblGrid")
                ' Adding the same table style twice would throw, so it is added only when absent.
                If Not grdLoc.TableStyles.Contains(DataGridTableStyle1) Then grdLoc.TableStyles.Add(DataGridTableStyle1)
                davLoc = dasLoc.Tables.Item("TblGrid").DefaultView

                ' This highlights the first row only when the loaded table has rows.
                If grdLoc.CurrentRowIndex <> -1 Then
                    grdLoc.Select(0)
                End If

            End If

        Catch exc As Exception
            MessageBox.Show("Error al exhibir grid:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' The grid and davLoc still refer to the filled table after the adapter, DataSet and
            ' connection are released here.
            dapLoc.Dispose()
            dasLoc.Dispose()
            cnnBDCNR.Close()
            cnnBDCNR.Dispose()
        End Try

    End Sub

End Class
