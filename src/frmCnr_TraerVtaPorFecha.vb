''' <summary>
''' Trae las ventas de días anteriores de la sucursal seleccionada (modLoc, modNombre, modUrl) en
''' un rango de fechas a su archivo anual Baks\NNN-aaaa.zip, como Traer_Locs lo hace para una
''' fecha en todas las sucursales, y dice qué días no localizó.
''' </summary>
Public Class frmCnr_TraerVtaPorFecha
    Inherits Form

    Friend dtpFechaIni As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend dtpFechaFin As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents btnTraer As New Button With {.Text = "Traer"}
    Private lblSucursal As New Label
    Private ZipForge1 As New ComponentAce.Compression.ZipForge.ZipForge

    Public Sub New()
        Me.Text = "Sistema de comunicación remota - Traer ventas por fecha"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(330, 130)
        lblSucursal.SetBounds(10, 10, 310, 20)
        Me.Controls.Add(New Label With {.Text = "Del", .Left = 10, .Top = 43, .Width = 30})
        dtpFechaIni.SetBounds(40, 40, 110, 20)
        Me.Controls.Add(New Label With {.Text = "al", .Left = 165, .Top = 43, .Width = 25})
        dtpFechaFin.SetBounds(190, 40, 110, 20)
        btnTraer.SetBounds(125, 85, 80, 28)
        Me.Controls.AddRange(New Control() {lblSucursal, dtpFechaIni, dtpFechaFin, btnTraer})
    End Sub

    Private Sub frmCnr_TraerVtaPorFecha_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        lblSucursal.Text = modLoc & " " & modNombre
        ' Reset on each showing so neither picker can choose today or a later day.
        dtpFechaIni.MaxDate = Today.AddDays(-1)
        dtpFechaFin.MaxDate = Today.AddDays(-1)
    End Sub

    Private Sub btnTraer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTraer.Click
        Dim lstFaltan As New List(Of String)
        Dim intDias As Integer = 0
        Dim intTraidos As Integer = 0
        Cursor.Current = Cursors.WaitCursor
        Dim fecha As Date = dtpFechaIni.Value.Date
        ' Both ends are included: a three-day range makes three passes, and a start later than the
        ' end makes none and reports 0 de 0.
        While fecha <= dtpFechaFin.Value.Date
            intDias += 1
            ' The backup name is BK plus month, day and four-digit year: month 3, day 5 gives
            ' BK0305 followed by the year.
            Dim strBK As String = "BK" & Format(fecha, "MMddyyyy") & ".zip"
            Dim strDes As String = mstrPathTrf & "\" & strBK
            Try
                ' This shows progress UI, waits up to 500 ms to connect and overwrites an earlier
                ' copy. Any failure, including a cancel in that UI, lands in Catch and lists the
                ' day as missing.
                My.Computer.Network.DownloadFile(modUrl & modPathBakPos & strBK, strDes, "", "", True, 500, True)
                ' One archive per branch and year: modLoc 7 gives 007-year.zip, so a range
                ' spanning two years fills two archives. A non-numeric modLoc makes CInt throw and
                ' the day is listed as missing.
                ZipForge1.FileName = mstrPathBak & "\" & Format(CInt(modLoc), "000") & "-" & fecha.Year & ".zip"
                ZipForge1.OpenArchive(IIf(Dir(ZipForge1.FileName) = "", IO.FileMode.Create, IO.FileMode.Open))
                ' With BaseDir at the transfer folder, AddFiles stores the file under its bare
                ' name.
                ZipForge1.BaseDir = mstrPathTrf
                ZipForge1.AddFiles(strBK)
                ZipForge1.CloseArchive()
                ' The downloaded copy is deleted only after it is in the archive.
                Kill(strDes)
                intTraidos += 1
            Catch ex As Exception
                ZipForge1.CloseArchive()
                lstFaltan.Add(fecha.ToShortDateString())
            End Try
            fecha = fecha.AddDays(1)
        End While
        Cursor.Current = Cursors.Default
        MessageBox.Show("Fueron transferidos " & intTraidos & " de " & intDias & " días." & _
                        IIf(lstFaltan.Count = 0, "", Chr(13) & "No se localizaron: " & String.Join(", ", lstFaltan)), _
                        "Fin de transferencia...", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
