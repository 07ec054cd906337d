''' <summary>
''' Reportes impresos. El que llama elige el reporte en modRep y deja sus datos en las variables
''' compartidas: 1 análisis de la venta del día (modAnalisis), 2 sucursales (modDataView o CnrLoc),
''' 3 catálogo de PLUs (modDataView filtrado), 4 ventas por PLU (CnrPlu), 5 resumen de ventas de
''' las sucursales (CnrLoc), 6 historial de ventas (CnrCdx con modStrFiltro), 7 gráficas de vwVta
''' por día del mes (modGra "1") o por fecha (modGra "2").
''' </summary>
Public Class frmCnr_ImpReportes
    Inherits Form

    Private crvReporte As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Me.Text = "Sistema de comunicación remota - Reportes"
        Me.ClientSize = New Size(800, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        crvReporte.Dock = DockStyle.Fill
        Me.Controls.Add(crvReporte)
    End Sub

    ''' <summary>Cada vez que se muestra arma el reporte que pide modRep.</summary>
    Private Sub frmCnr_ImpReportes_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim rpt As New ReportDocument
        Dim vista As DataView = Nothing
        Dim strTitulo As String = ""
        Try
            Select Case modRep
                Case 1
                    strTitulo = "Análisis de la venta " & modClaveRpt & " " & modNombreRpt
                    vista = New DataView(modAnalisis, "Importe <> ''", "", DataViewRowState.CurrentRows)
                Case 2
                    strTitulo = "Sucursales"
                    vista = If(modDataView, Consulta("SELECT * FROM CnrLoc ORDER BY CnrLoc_Clave"))
                Case 3
                    strTitulo = "Catálogo de PLUs: " & mSup & " supercategorías, " & mCat & " categorías, " & mSub & " subcategorías, " & mPlu & " PLUs"
                    vista = modDataView
                Case 4
                    strTitulo = "Ventas por PLU " & modClaveRpt & " " & modNombreRpt
                    vista = Consulta("SELECT * FROM CnrPlu ORDER BY CnrPlu_Plu")
                Case 5
                    strTitulo = "Resumen de ventas de las sucursales"
                    vista = Consulta("SELECT CnrLoc_Clave, CnrLoc_Nom, CnrLoc_Fec, CnrLoc_Ven, CnrLoc_Iva, CnrLoc_Abi, CnrLoc_Cor, CnrLoc_Can, CnrLoc_Pro, CnrLoc_Cue, CnrLoc_Cli, CnrLoc_Plu FROM CnrLoc ORDER BY CnrLoc_Clave")
                Case 6
                    strTitulo = "Historial de ventas " & modClave & " del " & modFec1 & " al " & modFec2
                    vista = Consulta("SELECT * FROM CnrCdx ORDER BY CnrCdx_ClaveFecha")
                    vista.RowFilter = modStrFiltro
                Case 7
                    Dim strGrupo As String = IIf(modGra = "1", "aDia", "Afec")
                    strTitulo = "Ventas por " & IIf(modGra = "1", "día del mes", "fecha") & " " & modLoc & " del " & modFec1 & " al " & modFec2
                    vista = Consulta("SELECT " & strGrupo & ", SUM(aVen) AS aVen FROM vwVta WHERE Afec >= @Ini AND Afec <= @Fin" & _
                                     IIf(modLoc = "", "", " AND Aloc = @Loc") & " GROUP BY " & strGrupo & " ORDER BY " & strGrupo, _
                                     "@Ini", Fecha_sql(modFechaIni), "@Fin", Fecha_sql(modFechaFin), "@Loc", modLoc)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Reportes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        rpt.SetDataSource(vista)
        rpt.SummaryInfo.ReportTitle = strTitulo
        crvReporte.ReportSource = rpt
        ' La vista se entrega para un solo reporte.
        modDataView = Nothing
    End Sub

    ''' <summary>
    ''' modFechaIni y modFechaFin llegan como aaaaMMdd (Ejecuta_Proceso) o como fecha (la impresión
    ''' del historial); la consulta las toma como aaaaMMdd.
    ''' </summary>
    Private Function Fecha_sql(ByVal strFecha As String) As String
        Return IIf(IsDate(strFecha), Format(CDate(strFecha), "yyyyMMdd"), strFecha)
    End Function

    ''' <summary>Renglones de BDCnr de una consulta con sus parámetros (nombre, valor, ...).</summary>
    Private Function Consulta(ByVal strSql As String, ParamArray parametros() As Object) As DataView
        Dim datos As New DataTable("Reporte")
        Using cnnBDCnr As New SqlConnection(modstrCnnBDCNR)
            Dim dapReporte As New SqlDataAdapter(strSql, cnnBDCnr)
            For intI As Integer = 0 To parametros.Length - 1 Step 2
                If strSql.Contains(parametros(intI)) Then dapReporte.SelectCommand.Parameters.AddWithValue(parametros(intI), parametros(intI + 1))
            Next
            dapReporte.Fill(datos)
        End Using
        Return datos.DefaultView
    End Function

End Class
