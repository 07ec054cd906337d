' Stand-in de Crystal Reports: un documento de reporte que toma sus datos y su título, y un visor
' que lo muestra como tabla bajo el título. Sólo los miembros que llama frmCnr_ImpReportes.

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class SummaryInfo
        Public Property ReportTitle As String
    End Class

    Public Class ReportDocument
        Public ReadOnly Property SummaryInfo As New SummaryInfo
        Friend Datos As DataView

        Public Sub SetDataSource(ByVal datos As DataView)
            Me.Datos = datos
        End Sub
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblTitulo As New Label With {.Dock = DockStyle.Top, .Height = 30, .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)}
        Private ReadOnly grdDatos As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Private objReporte As CrystalReports.Engine.ReportDocument

        Public Sub New()
            Controls.Add(grdDatos)
            Controls.Add(lblTitulo)
        End Sub

        Public Property ReportSource As Object
            Get
                Return objReporte
            End Get
            Set(ByVal value As Object)
                objReporte = value
                lblTitulo.Text = objReporte.SummaryInfo.ReportTitle
                grdDatos.DataSource = objReporte.Datos
            End Set
        End Property
    End Class

End Namespace
