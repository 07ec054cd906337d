' Shows per-location sales records from the CnrCdx table in a grid, filtered by a location key and
' a date range, with sums, per-record averages and ratios to sales shown in labels. On load the
' whole table is read once into a DataSet. After that, each change of location or dates only
' resets the RowFilter of its DataView through Procesa_grid, which then recomputes and redisplays
' the totals. Calcula_totales must run before Exhibe_Totales, because the second reads the row
' count in intJ and the sums in dblTot that the first leaves behind. Filter and date values are
' also copied into module-level variables before a report dialog is shown.
Imports System.Data.SqlClient

Partial Public Class frmCnr_HistVtas

    'Declaración de forms auxiliares
    Dim frmConsultaLoc As New frmCnr_ConsultaLoc
    Dim frmImp As New frmCnr_ImpReportes

    'Declaración de conexiones y comandos
    Dim cnnBDCNR As New SqlConnection
    Dim cnnBDCNRfec As New SqlConnection

    'Declaración de dataadapters y datasets
    Dim dapCdx As New SqlDataAdapter
    Dim dasCdx As New DataSet

    'Declaración de comandos
    Dim cmdCdx As New SqlCommand
    Dim cmdCnr As SqlCommand

    'Declaración de variables para base de datos
    Dim strCdx As String
    Dim davCdx As New DataView
    Dim strCnr As String
    Dim datFecha1 As Date
    Dim datFecha2 As Date
    Dim strTotal As String
    Dim strSelect As String
    Dim strUsuarioTem As String
    Dim strFiltro As String
    Dim strTipoMov As String
    Dim strFecha As String
    Dim strFecha1 As String
    Dim strFecha2 As String

    'Declaración de variables generales
    Dim intMensaje As Integer
    ''' <summary>
    ''' Shared counters: intI is the loop variable in Calcula_totales and Inicializa_tot, and intJ
    ''' keeps the filtered row count that Exhibe_Totales later uses as its divisor.
    ''' </summary>
    Dim intI As Integer
    Dim intJ As Integer
    Dim intRenglon As Integer = -1  'Guarda el número de renglón del datagrid
    Dim intCol As Integer = -1               'Guarda el número de columna del datagrid
    Dim intColAnt As Integer = -1                             'Guarda el número de  la columna
    Dim strColSort As String
    ''' <summary>
    ''' Slots 1 to 9 hold the column sums, in the order Calcula_totales adds them: sales, IVA, open,
    ''' courtesies, cancellations, tips, accounts, clients and plus.
    ''' </summary>
    Dim dblTot(9) As Double
    Dim dbltotal As Double
    Dim dblReg As Double
    Dim dblEnt As Double
    Dim dblSal As Double
    Dim dblAlt As Double
    Dim dblBaj As Double
    Dim dblMod As Double
    Dim dblRep As Double
    Dim dblPro As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Exhibe_grid must fill davCdx before Procesa_grid filters it. Limite_Fechas runs again at the
    ''' end so the date pickers span the table's full date range. A missing logo image is ignored.
    ''' </summary>
    Private Sub frmCnr_HistVtas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            PicLogo.Image = Image.FromFile(modPathImag + "\sierra1x.png")
        Catch ex As Exception
        End Try

        modClave = ""
        modStrFiltro = ""
        modStrSort = ""

        'Indica a que control pertenece cada tool tip
        Tool_tips()

        'Inicializa campos
        Inicializar_campos()

        'Exhibe los datos en el datagrid
        Exhibe_grid()

        'Ejecuta el proceso para filtrar información
        Procesa_grid()

        'Calcula totales
        Calcula_totales()

        'Exhibe totales
        Exhibe_Totales()

        'LLeva el focus al control
        txtLoc.Focus()

        'Obtiene la mímima y máxima de las fechas en la tabla
        Limite_Fechas()

    End Sub
    Private Sub grdCdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.Click, grdCdx.DoubleClick
        If grdCdx.CurrentRowIndex <> -1 Then
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If
    End Sub
    Private Sub grdCdx_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCdx.CurrentCellChanged
        grdCdx.Select(grdCdx.CurrentRowIndex)
    End Sub
    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick

        ' The value is the button's position in the toolbar's Buttons collection, so only
        ' positions 1, 3, 5, 7 and 9 do anything. Clicks on any other position fall through.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)

            Case 1
                ' After the lookup dialog closes, whatever modClave holds becomes the location
                ' filter. An empty value shows all locations.
                frmConsultaLoc.ShowDialog()
                txtLoc.Text = modClave
                Procesa_grid()

            Case 3
                'Inicializa campos
                Inicializar_campos()

                'Ejecuta el proceso para filtrar información
                Procesa_grid()

            Case 5
                'Imprime reporte
                Try
                    ' Report 6 takes the current location and the picker dates, with the time of
                    ' day dropped by DateSerial. Any error, including picker text that CDate
                    ' cannot parse, is swallowed and no report is shown.
                    modRep = 6
                    modClave = txtLoc.Text
                    modFechaIni = DateSerial(Year(CDate(dtpFechaIni.Text)), Month(CDate(dtpFechaIni.Text)), DateAndTime.Day(CDate(dtpFechaIni.Text)))
                    modFechaFin = DateSerial(Year(CDate(dtpFechaFin.Text)), Month(CDate(dtpFechaFin.Text)), DateAndTime.Day(CDate(dtpFechaFin.Text)))
                    frmImp.ShowDialog()
                Catch ex As Exception
                End Try

            Case 7
                'Imprime reporte gráfico de ventas por dia
                modRep = 7
                modGra = "1"
                frmImp.ShowDialog()

            Case 9
                'Imprime reporte gráfico de ventas por fecha
                modRep = 7
                modGra = "2"
                frmImp.ShowDialog()

        End Select

    End Sub
    Private Sub mnuConLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConLoc.Click
        frmConsultaLoc.ShowDialog()
        txtLoc.Text = modClave
        Procesa_grid()
    End Sub
    Private Sub mnuExhTodLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExhTodLoc.Click
        txtLoc.Text = ""
        Procesa_grid()
    End Sub
    ''' <summary>
    ''' Runs the same lookup-then-filter sequence as toolbar position 1 and mnuConLoc_Click.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmConsultaLoc.ShowDialog()
        txtLoc.Text = modClave
        Procesa_grid()
    End Sub
    Private Sub txtLoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc.TextChanged
        'Ejecuta filtro
        If Len(txtLoc.Text) = 3 Then
            If txtLoc.Text = "000" Then
                txtLoc.Text = ""
            End If
            Procesa_grid()
        End If
        txtLoc.Focus()
    End Sub
    ''' <summary>
    ''' Also fires when Limite_Fechas sets the picker text in code, so setting the range limits
    ''' refilters the grid.
    ''' </summary>
    Private Sub dtpFechaIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaIni.TextChanged
        'Ejecuta filtro
        Procesa_grid()
    End Sub
    Private Sub dtpFechaFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaFin.TextChanged
        'Ejecuta filtro
        Procesa_grid()
    End Sub
    Private Sub Asigna_campos()

        ' The grid index is used against davCdx, so it refers to a row in the filtered view's
        ' order, not in the underlying table.
        strCdx = davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Clave").ToString
        modClave = strCdx

    End Sub
    ''' <summary>
    ''' Quotes a value for a filter expression. For example, " O'Neil " becomes 'O''Neil', and a
    ''' blank or all-space value becomes NULL without quotes.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String
        Dim strAux As String
        If strValor.Trim = "" Then
            PreparaStr = "NULL"
        Else
            strAux = Replace(strValor, "'", "''")
            PreparaStr = "'" & strAux.Trim & "'"
        End If
    End Function
    ''' <summary>
    ''' Once the grid has rows, it is rebound to the filtered view and row 0 is highlighted.
    ''' </summary>
    Private Sub Procesa_grid()

        'Ejecuta el proceso para filtrar información
        Ejecuta_Proceso()

        'Asigna DataView al grid
        grdCdx.DataSource = davCdx

        'Reselecciona el renglón
        If grdCdx.CurrentRowIndex <> -1 Then
            grdCdx.Select(0)
        End If

    End Sub
    Private Sub Ejecuta_Proceso()

        'Obtiene las fechas de la selección
        strFecha1 = Format(dtpFechaIni.Value.Date, "yyyyMMdd")
        strFecha2 = Format(dtpFechaFin.Value.Date, "yyyyMMdd")

        'Prepara codición según fecha
        strFecha = "(CnrCdx_Fec >= " & PreparaStr(dtpFechaIni.Value.ToShortDateString) & " AND CnrCdx_Fec <= " & PreparaStr(dtpFechaFin.Value.ToShortDateString) & ")"

        'Prepara codición según sucursal
        If txtLoc.Text = "" Then
            strFiltro = strFecha
        Else
            strFiltro = "(CnrCdx_Clave = " & PreparaStr(txtLoc.Text.Trim) + ")" + " AND " + strFecha
        End If

        'Ejecuta filtro
        davCdx.RowFilter = strFiltro
        modStrFiltro = strFiltro

        'Inicializa totales
        Inicializa_Totales()

        'Calcula totales
        Calcula_totales()

        'Exhibe totales
        Exhibe_Totales()

        'Prepara valores de selección para imprimir
        modFechaIni = Format(dtpFechaIni.Value.Date, "yyyyMMdd")
        modFechaFin = Format(dtpFechaFin.Value.Date, "yyyyMMdd")
        modFec1 = Mid(dtpFechaIni.Text, 1, 10)
        modFec2 = Mid(dtpFechaFin.Text, 1, 10)
        modLoc = txtLoc.Text

    End Sub
    ''' <summary>
    ''' Walks every row of the filtered view by moving the grid's current row. Each field is read as
    ''' text and implicitly converted to Double when added to its slot. With no rows the loop is
    ''' skipped, every sum stays 0 and intJ is 0.
    ''' </summary>
    Private Sub Calcula_totales()

        'Inicializa total
        Inicializa_tot()

        'Asigna total de registros
        intJ = davCdx.Count

        For intI = 1 To intJ

            'Lee renglón del datagrid
            grdCdx.CurrentRowIndex = intI - 1

            'Renglón completo
            grdCdx.UnSelect(grdCdx.CurrentRowIndex)

            'Acumula valores
            dblTot(1) = dblTot(1) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Ven").ToString
            dblTot(2) = dblTot(2) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Iva").ToString
            dblTot(3) = dblTot(3) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Abi").ToString
            dblTot(4) = dblTot(4) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Cor").ToString
            dblTot(5) = dblTot(5) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Can").ToString
            dblTot(6) = dblTot(6) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Pro").ToString
            dblTot(7) = dblTot(7) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Cue").ToString
            dblTot(8) = dblTot(8) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Cli").ToString
            dblTot(9) = dblTot(9) + davCdx(grdCdx.CurrentRowIndex)("CnrCdx_Plu").ToString

        Next

        'Selecciona renglón del datagrid
        If grdCdx.CurrentRowIndex <> -1 Then
            'Forza rencolar el grid
            grdCdx.CurrentRowIndex = 0
            'Selecciona renglón
            grdCdx.Select(grdCdx.CurrentRowIndex)
        End If

    End Sub
    Private Sub Exhibe_Totales()

        'Exhibe totales
        lblRegistros.Text = Format(intJ, "###0")
        lblVentas.Text = Format(dblTot(1), "#,##0.00")
        lblIva.Text = Format(dblTot(2), "#,##0.00")
        lblAbierto.Text = Format(dblTot(3), "#,##0.00")
        lblCortesias.Text = Format(dblTot(4), "#,##0.00")
        lblCancelaciones.Text = Format(dblTot(5), "#,##0.00")
        lblPropina.Text = Format(dblTot(6), "#,##0.00")
        lblCuentas.Text = Format(dblTot(7), "###0")
        lblClientes.Text = Format(dblTot(8), "###0")
        lblPlus.Text = Format(dblTot(9), "###0")

        ' Per-record averages. For example, sales of 1000 over 4 records give 250.00. They are
        ' skipped when no rows match, so the labels keep the blanks set by Inicializa_Totales.
        If intJ <> 0 Then
            lblVentasP.Text = Format(dblTot(1) / intJ, "#,##0.00")
            lblIvaP.Text = Format(dblTot(2) / intJ, "#,##0.00")
            lblAbiertoP.Text = Format(dblTot(3) / intJ, "#,##0.00")
            lblCortesiasP.Text = Format(dblTot(4) / intJ, "#,##0.00")
            lblCancelacionesP.Text = Format(dblTot(5) / intJ, "#,##0.00")
            lblPropinaP.Text = Format(dblTot(6) / intJ, "#,##0.00")
            lblCuentasP.Text = Format(dblTot(7) / intJ, "###0")
            lblClientesP.Text = Format(dblTot(8) / intJ, "###0")
            lblPlusP.Text = Format(dblTot(9) / intJ, "###0")
        End If

        ' Shares of sales. The "%" format multiplies by 100, so IVA 160 on sales 1000 gives 0.16,
        ' shown as 16.00%. The whole block, including the per-count ratios, is skipped when sales
        ' are zero.
        If dblTot(1) <> 0 Then
            lblIvaPo.Text = Format(dblTot(2) / dblTot(1), "##0.00%")
            lblAbiertoPo.Text = Format(dblTot(3) / dblTot(1), "##0.00%")
            lblCortesiasPo.Text = Format(dblTot(4) / dblTot(1), "##0.00%")
            lblCancelacionesPo.Text = Format(dblTot(5) / dblTot(1), "##0.00%")
            lblPropinaPo.Text = Format(dblTot(6) / dblTot(1), "##0.00%")
            If dblTot(7) <> 0 Then
                ' This is sales per account, e.g. 1000 over 40 accounts gives 25.00. Each divisor
                ' is checked separately so a zero count leaves its label blank.
                lblCuentasCo.Text = Format(dblTot(1) / dblTot(7), "#,##0.00")
            End If
            If dblTot(8) <> 0 Then
                lblClientesCo.Text = Format(dblTot(1) / dblTot(8), "#,##0.00")
            End If
            If dblTot(9) <> 0 Then
                lblPlusCo.Text = Format(dblTot(1) / dblTot(9), "#,##0.00")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Blanks every total label first, so any average or ratio skipped for a zero divisor shows
    ''' empty instead of a value from the previous filter.
    ''' </summary>
    Private Sub Inicializa_Totales()
        lblRegistros.Text = ""
        lblVentas.Text = ""
        lblIva.Text = ""
        lblAbierto.Text = ""
        lblCortesias.Text = ""
        lblCancelaciones.Text = ""
        lblPropina.Text = ""
        lblCuentas.Text = ""
        lblClientes.Text = ""
        lblPlus.Text = ""
        lblVentasP.Text = ""
        lblIvaP.Text = ""
        lblAbiertoP.Text = ""
        lblCortesiasP.Text = ""
        lblCancelacionesP.Text = ""
        lblPropinaP.Text = ""
        lblCuentasP.Text = ""
        lblClientesP.Text = ""
        lblPlusP.Text = ""
        lblIvaPo.Text = ""
        lblAbiertoPo.Text = ""
        lblCortesiasPo.Text = ""
        lblCancelacionesPo.Text = ""
        lblPropinaPo.Text = ""
        lblCuentasCo.Text = ""
        lblClientesCo.Text = ""
        lblPlusCo.Text = ""
    End Sub
    Private Sub Tool_tips()
        'Asigna descripción a los tool tips
        ToolTip1.SetToolTip(txtLoc, "Click en boton secundario," + Chr(13) + "para consultar sucursales")
    End Sub
    ''' <summary>
    ''' intMensaje picks the message shown. Any value other than 1, 2 or 3 shows nothing.
    ''' </summary>
    Private Sub Exhibe_mensaje()
        Select Case intMensaje
            Case 1
                MessageBox.Show("Campo sin información", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 2
                MessageBox.Show("No se permite doble click", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 3
                MessageBox.Show("No se encontró ningún registro", "Aviso!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Loads every CnrCdx row, ordered by CnrCdx_Clavefecha, into a DataSet and binds it to the
    ''' grid. davCdx becomes the table's DefaultView, which all later filtering and totals work
    ''' through. The adapter, DataSet and connection are released in Finally whether or not the load
    ''' succeeded.
    ''' </summary>
    Private Sub Exhibe_grid()
        Try
            'Inicora conexión con la base de datos
            cnnBDCNR.ConnectionString = modstrCnnBDCNR

            'Abre conexión con la base de datos
            cnnBDCNR.Open()

            'Obtiene información de la base de datos
            strCdx = "SELECT * FROM CnrCdx ORDER BY CnrCdx_Clavefecha"
            dapCdx = New SqlDataAdapter(strCdx, cnnBDCNR)
            dasCdx = New DataSet()
            dapCdx.Fill(dasCdx, "CnrCdx")
            If Not dasCdx Is Nothing Then
                'Agrega filtro de columnas
                If Not grdCdx.TableStyles.Contains(DataGridTableStyle1) Then grdCdx.TableStyles.Add(DataGridTableStyle1)

                'Asigna origen de información al datagrid
                grdCdx.DataSource = dasCdx.Tables("CnrCdx")

                'Define indice de la tabla
                davCdx = dasCdx.Tables("CnrCdx").DefaultView

                'Selecciona renglón del datagrid
                If grdCdx.CurrentRowIndex <> -1 Then
                    grdCdx.Select(0)
                End If
            End If
        Catch ex As Exception
            ' The message is built from the legacy Err object's number and description instead of
            ' ex.
            MessageBox.Show("Error al exhibir grid:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Libera recursos
            dapCdx.Dispose()
            dasCdx.Dispose()
            cnnBDCNR.Close()
            cnnBDCNR.Dispose()
        End Try
    End Sub
    Private Sub Inicializar_campos()
        txtLoc.Text = ""
        'Asigna fechas máxima y mínima
        Limite_Fechas()
    End Sub
    Private Sub Inicializa_tot()
        ' Only slots 1 to 9 are reset, matching the slots Calcula_totales fills.
        For intI = 1 To 9
            dblTot(intI) = 0
        Next
    End Sub
    ''' <summary>
    ''' Reads the earliest and latest CnrCdx_Fec values and uses them as both the selectable range
    ''' and the current values of the two date pickers. It uses its own connection, opened and
    ''' released within the call.
    ''' </summary>
    Private Sub Limite_Fechas()
        Try
            'Abre conexión
            cnnBDCNRfec.ConnectionString = modstrCnnBDCNR
            cnnBDCNRfec.Open()

            'Lee fecha máxima y mínima actual
            strCnr = "SELECT MIN(CnrCdx_Fec) FROM CnrCdx"
            cmdCnr = New SqlCommand(strCnr, cnnBDCNRfec)
            Try
                ' On an empty table MIN returns DBNull, which cannot be assigned to a Date. The
                ' assignment then throws and today's date is used instead.
                datFecha1 = cmdCnr.ExecuteScalar
            Catch ex As Exception
                datFecha1 = Today
            End Try

            strCnr = "SELECT MAX(CnrCdx_Fec) FROM CnrCdx"
            cmdCnr = New SqlCommand(strCnr, cnnBDCNRfec)
            Try
                datFecha2 = cmdCnr.ExecuteScalar
            Catch ex As Exception
                datFecha2 = Today
            Finally
                ' Sits in Finally, so the end picker is set even when the MAX query fails and
                ' falls back to today.
                dtpFechaFin.Text = datFecha2.ToShortDateString
            End Try

            'Asigna valores en datepicker
            dtpFechaIni.MinDate = datFecha1
            dtpFechaIni.MaxDate = datFecha2
            dtpFechaFin.MinDate = datFecha1
            dtpFechaFin.MaxDate = datFecha2

            'Asigna valores al campo fecha de lote actual
            dtpFechaIni.Text = datFecha1.ToShortDateString
            dtpFechaFin.Text = datFecha2.ToShortDateString

        Catch ex As Exception
        Finally
            'Libera recursos
            If cmdCnr IsNot Nothing Then
                cmdCnr.Dispose()
            End If
            cnnBDCNRfec.Close()
            cnnBDCNRfec.Dispose()
        End Try
    End Sub
End Class
