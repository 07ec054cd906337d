' Shows the CnrCat catalogue in a grid, lets the user narrow it to a range of codes, and counts
' the visible codes by length. The table is read from the database once, on load, into a DataView.
' After that, each range edit only changes the view's RowFilter. Procesa_grid is the single path
' after an edit: filter, rebind, recount. The same view is handed to the report dialog, so
' printing follows the current range.
Option Strict Off
Option Explicit On

Public Class frmCnr_CatPlus

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Opened only inside Exhibe_grid, then closed and disposed in its Finally block.
    ''' </summary>
    Dim cnnBDCNR As New System.Data.SqlClient.SqlConnection
    Dim dapPlu As New System.Data.SqlClient.SqlDataAdapter
    Dim dasPlu As New DataSet
    Dim cmdPlu As New System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Reused: it holds the SQL text while loading and each row's trimmed code while counting.
    ''' </summary>
    Dim strPlu As String
    ''' <summary>
    ''' Shared by the grid, the range filter, the counts and the report dialog; Exhibe_grid replaces
    ''' it with the table's DefaultView.
    ''' </summary>
    Dim davPlu As New DataView
    Dim datPlu As New DataTable
    Dim frmImp As New frmCnr_ImpReportes
    Dim intMensaje As Integer
    Dim intRenglon As Integer = -1
    Dim intCol As Integer = -1
    Dim intColAnt As Integer = -1
    Dim strColSort As String
    Dim intI, intJ As Integer
    Dim dblTotUnid As Double
    Dim dblTotImpo As Double
    Dim intSup, intCat, intSub, intPlu As Integer
    Dim strFiltro As String = ""

    Private Sub frmCnr_CatPlus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' A missing or unreadable logo file is ignored, so the form still opens.
            Me.PicLogo.Image = System.Drawing.Image.FromFile(modPathImag & "\sierra1x.png")
        Catch ex As Exception
        End Try
        modClave = ""
        Exhibe_grid()
        Calcular_totales()
        modStrFiltro = ""
        modStrSort = ""
        ' Setting the range boxes raises their TextChanged handlers, which apply the filter, so
        ' the grid opens already limited to "1" through "99999".
        Inicializa_txtPlu()
        Me.ctxtPluIni.Focus()

    End Sub

    ''' <summary>
    ''' Highlights the whole current row rather than a single cell.
    ''' </summary>
    Private Sub grdPlu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPlu.Click, grdPlu.DoubleClick
        If grdPlu.CurrentRowIndex <> -1 Then
            grdPlu.Select(grdPlu.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdPlu_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPlu.CurrentCellChanged
        If grdPlu.CurrentRowIndex <> -1 Then
            grdPlu.Select(grdPlu.CurrentRowIndex)
        End If
    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick

        ' Index 1 resets the range and refilters, index 3 prints, and any other button does
        ' nothing.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 1
                Inicializa_txtPlu()
                Procesa_grid()
            Case 3
                modRep = 3
                ' Both values are set before ShowDialog; the view passed on carries whatever range
                ' filter is active.
                modDataView = davPlu
                frmImp.ShowDialog()
        End Select

    End Sub

    Private Sub Inactivar_campos()
        grdPlu.Enabled = False
        ExhibeTodo.Enabled = False
        Imprimir.Enabled = False
    End Sub

    Private Sub Asigna_campos()
        strPlu = davPlu(grdPlu.CurrentRowIndex).Item("CnrPlu_Plu").ToString
        modClave = strPlu
    End Sub


    Private Sub Exhibe_mensaje()

        ' Codes other than 1 and 2 show nothing.
        Select Case intMensaje
            Case 1
                MessageBox.Show("Campo sin información", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case 2
                MessageBox.Show("No se permite doble click", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select

    End Sub

    Private Sub Exhibe_grid()
        Try

            cnnBDCNR.ConnectionString = modstrCnnBDCNR
            cnnBDCNR.Open()

            strPlu = "SELECT * " & _
                "FROM CnrCat ORDER BY CnrCat_Plu"

            dapPlu = New System.Data.SqlClient.SqlDataAdapter(strPlu, cnnBDCNR)
            dasPlu = New DataSet()
            ' The table is filled as "TblGrid" and read back as "tblGrid"; DataSet table lookup
            ' ignores case when only one name matches.
            dapPlu.Fill(dasPlu, "TblGrid")
            datPlu = dasPlu.Tables("tblGrid")

            If Not dasPlu Is Nothing Then
                davPlu = dasPlu.Tables("tblGrid").DefaultView
                grdPlu.DataSource = davPlu
                If grdPlu.CurrentRowIndex <> -1 Then grdPlu.Select(0)
            End If

        Catch ex As Exception
            MessageBox.Show("Error al exhibir grid:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dapPlu.Dispose()
            dasPlu.Dispose()
            cnnBDCNR.Close()
            cnnBDCNR.Dispose()
        End Try
    End Sub

    Private Sub Calcular_totales()
        intSup = 0
        intCat = 0
        intSub = 0
        intPlu = 0
        ' Example: codes "1", "12", "123" and "1234" count one each as Sup, Cat, Sub and Plu. A
        ' code of four or more characters, or an empty one after trimming, falls into the Plu
        ' count.
        intJ = davPlu.Count
        For intI = 1 To intJ
            ' Moving CurrentRowIndex keeps the grid row and the view index in step. Unselecting
            ' stops each visited row from staying highlighted.
            grdPlu.CurrentRowIndex = (intI - 1)
            grdPlu.UnSelect(grdPlu.CurrentRowIndex)
            strPlu = davPlu(grdPlu.CurrentRowIndex).Item("CnrCat_Plu").ToString.Trim
            If Len(strPlu) = 1 Then
                intSup += 1
            ElseIf Len(strPlu) = 2 Then
                intCat += 1
            ElseIf Len(strPlu) = 3 Then
                intSub += 1
            Else : intPlu += 1
            End If
        Next
        lblTot.Text = davPlu.Count.ToString
        lblSup.Text = Format(intSup, "###0")
        lblCat.Text = Format(intCat, "###0")
        lblSub.Text = Format(intSub, "###0")
        lblPlu.Text = Format(intPlu, "###0")
        ' Also copied to module-level variables, so the counts remain available outside this form.
        mSup = intSup
        mCat = intCat
        mSub = intSub
        mPlu = intPlu
        If grdPlu.CurrentRowIndex <> -1 Then
            grdPlu.CurrentRowIndex = 0
            grdPlu.Select(grdPlu.CurrentRowIndex)
        End If
    End Sub


    Private Sub Procesa_grid()
        Ejecuta_Proceso()
        grdPlu.DataSource = davPlu
        ' Counts are recomputed for every range, and an empty view gives zeros.
        Calcular_totales()
        If grdPlu.CurrentRowIndex <> -1 Then
            grdPlu.Select(0)
        End If

    End Sub

    Private Sub Ejecuta_Proceso()
        ' Example: "1    " and "99999" give "(CnrCat_Plu >= '1' AND CnrCat_Plu <= '99999')". An
        ' empty box becomes NULL in the filter.
        strFiltro = "(CnrCat_Plu >= " & PreparaStr(ctxtPluIni.Text) & " AND CnrCat_Plu <= " & PreparaStr(ctxtPluFin.Text) & ")"
        davPlu.RowFilter = strFiltro
        modStrFiltro = strFiltro
    End Sub

    Private Function PreparaStr(ByVal strValor As String) As String
        If strValor.Trim = "" Then
            PreparaStr = "NULL"
            Exit Function
        End If
        ' Doubling apostrophes keeps a quote typed into a code from ending the filter literal
        ' early; for example, O'1 becomes 'O''1'.
        strValor = Replace(strValor, Chr(39), Chr(39) + Chr(39))
        PreparaStr = Chr(39) & strValor.Trim & Chr(39)
    End Function

    Private Sub Inicializa_txtPlu()
        Me.ctxtPluIni.Text = "1    "
        Me.ctxtPluFin.Text = "99999"
        modstrPluIni = ctxtPluIni.Text
        modstrPluFin = ctxtPluFin.Text
    End Sub

    Private Sub ctxtPluIni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtPluIni.TextChanged
        ' A box holding only five spaces is reset to "1". That assignment raises TextChanged
        ' again, so the nested call filters with the default value.
        If Len(Me.ctxtPluIni.Text) = 5 AndAlso Me.ctxtPluIni.Text = "     " Then Me.ctxtPluIni.Text = "1"
        modstrPluIni = ctxtPluIni.Text
        ' Every change to the text refilters and recounts immediately.
        Procesa_grid()
        Me.ctxtPluIni.Focus()
    End Sub

    Private Sub ctxtPluFin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtPluFin.TextChanged
        ' Same reset as the start box, using "99999" as the default upper bound.
        If Len(Me.ctxtPluFin.Text) = 5 AndAlso Me.ctxtPluFin.Text = "     " Then Me.ctxtPluFin.Text = "99999"
        modstrPluFin = ctxtPluFin.Text
        Procesa_grid()
        Me.ctxtPluFin.Focus()
    End Sub
End Class
