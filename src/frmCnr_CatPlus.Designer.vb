Option Strict Off
Option Explicit On

Partial Class frmCnr_CatPlus
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumnNoActiveCell1 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumnNoActiveCell2 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumnNoActiveCell3 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumnNoActiveCell4 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents grdPlu As DataGridVistaVacia
    Friend WithEvents DataGridTextBoxColumn1 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DataGridTextBoxColumn2 As SelviRo.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents lblSup As System.Windows.Forms.Label
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents lblSub As System.Windows.Forms.Label
    Friend WithEvents lblPlu As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ctxtPluIni As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ctxtPluFin As ControlTextBoxEntero.clase_TextBoxEntero
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ExhibeTodo As System.Windows.Forms.ToolBarButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCnr_CatPlus))
        Me.Imprimir = New System.Windows.Forms.ToolBarButton
        Me.lblTot = New System.Windows.Forms.Label
        Me.lblSup = New System.Windows.Forms.Label
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.lblCat = New System.Windows.Forms.Label
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPlu = New DataGridVistaVacia
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumnNoActiveCell1 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.DataGridTextBoxColumnNoActiveCell2 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.DataGridTextBoxColumnNoActiveCell3 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.DataGridTextBoxColumnNoActiveCell4 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.DataGridTextBoxColumn1 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.DataGridTextBoxColumn2 = New SelviRo.DataGridTextBoxColumnNoActiveCell
        Me.lblSub = New System.Windows.Forms.Label
        Me.lblPlu = New System.Windows.Forms.Label
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar
        Me.ExhibeTodo = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ctxtPluIni = New ControlTextBoxEntero.clase_TextBoxEntero
        Me.ctxtPluFin = New ControlTextBoxEntero.clase_TextBoxEntero
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.grdPlu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 1
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir"
        '
        'lblTot
        '
        Me.lblTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot.Location = New System.Drawing.Point(104, 24)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(80, 16)
        Me.lblTot.TabIndex = 71
        Me.lblTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblTot, "Total de registros")
        '
        'lblSup
        '
        Me.lblSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSup.Location = New System.Drawing.Point(192, 24)
        Me.lblSup.Name = "lblSup"
        Me.lblSup.Size = New System.Drawing.Size(80, 16)
        Me.lblSup.TabIndex = 70
        Me.lblSup.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSup, "SuperCategorias")
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'lblCat
        '
        Me.lblCat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCat.Location = New System.Drawing.Point(272, 24)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(80, 16)
        Me.lblCat.TabIndex = 69
        Me.lblCat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblCat, "Categorias")
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        Me.imlToolBar.Images.SetKeyName(3, "")
        '
        'grdPlu
        '
        Me.grdPlu.CaptionForeColor = System.Drawing.Color.White
        Me.grdPlu.DataMember = ""
        Me.grdPlu.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdPlu.Location = New System.Drawing.Point(8, 16)
        Me.grdPlu.Name = "grdPlu"
        Me.grdPlu.ReadOnly = True
        Me.grdPlu.Size = New System.Drawing.Size(512, 511)
        Me.grdPlu.TabIndex = 0
        Me.grdPlu.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.ToolTip1.SetToolTip(Me.grdPlu, "Click en columna para ordenar")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdPlu
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumnNoActiveCell1, Me.DataGridTextBoxColumnNoActiveCell2, Me.DataGridTextBoxColumnNoActiveCell3, Me.DataGridTextBoxColumnNoActiveCell4, Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "TblGrid"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'DataGridTextBoxColumnNoActiveCell1
        '
        Me.DataGridTextBoxColumnNoActiveCell1.Format = ""
        Me.DataGridTextBoxColumnNoActiveCell1.FormatInfo = Nothing
        Me.DataGridTextBoxColumnNoActiveCell1.HeaderText = "Plu"
        Me.DataGridTextBoxColumnNoActiveCell1.MappingName = "CnrCat_Plu"
        Me.DataGridTextBoxColumnNoActiveCell1.Width = 40
        '
        'DataGridTextBoxColumnNoActiveCell2
        '
        Me.DataGridTextBoxColumnNoActiveCell2.Format = ""
        Me.DataGridTextBoxColumnNoActiveCell2.FormatInfo = Nothing
        Me.DataGridTextBoxColumnNoActiveCell2.HeaderText = "Nombre"
        Me.DataGridTextBoxColumnNoActiveCell2.MappingName = "CnrCat_Nom"
        Me.DataGridTextBoxColumnNoActiveCell2.Width = 150
        '
        'DataGridTextBoxColumnNoActiveCell3
        '
        Me.DataGridTextBoxColumnNoActiveCell3.Format = ""
        Me.DataGridTextBoxColumnNoActiveCell3.FormatInfo = Nothing
        Me.DataGridTextBoxColumnNoActiveCell3.HeaderText = "N corto"
        Me.DataGridTextBoxColumnNoActiveCell3.MappingName = "CnrCat_Nco"
        Me.DataGridTextBoxColumnNoActiveCell3.Width = 65
        '
        'DataGridTextBoxColumnNoActiveCell4
        '
        Me.DataGridTextBoxColumnNoActiveCell4.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumnNoActiveCell4.Format = "#,##0.00"
        Me.DataGridTextBoxColumnNoActiveCell4.FormatInfo = Nothing
        Me.DataGridTextBoxColumnNoActiveCell4.HeaderText = "Precio 1."
        Me.DataGridTextBoxColumnNoActiveCell4.MappingName = "CnrCat_Pr1"
        Me.DataGridTextBoxColumnNoActiveCell4.Width = 65
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn1.Format = "#,##0.00"
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Precio 2."
        Me.DataGridTextBoxColumn1.MappingName = "CnrCat_Pr2"
        Me.DataGridTextBoxColumn1.Width = 65
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn2.Format = "#,##0.00"
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Precio 3."
        Me.DataGridTextBoxColumn2.MappingName = "CnrCat_Pr3"
        Me.DataGridTextBoxColumn2.Width = 65
        '
        'lblSub
        '
        Me.lblSub.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSub.Location = New System.Drawing.Point(352, 24)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(80, 16)
        Me.lblSub.TabIndex = 72
        Me.lblSub.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSub, "SubCategorias")
        '
        'lblPlu
        '
        Me.lblPlu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlu.Location = New System.Drawing.Point(432, 24)
        Me.lblPlu.Name = "lblPlu"
        Me.lblPlu.Size = New System.Drawing.Size(80, 16)
        Me.lblPlu.TabIndex = 73
        Me.lblPlu.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblPlu, "Plus")
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(8, 627)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(96, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 68
        Me.PicLogo.TabStop = False
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton3, Me.ExhibeTodo, Me.ToolBarButton1, Me.Imprimir})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(544, 28)
        Me.tbaPrincipal.TabIndex = 66
        '
        'ExhibeTodo
        '
        Me.ExhibeTodo.ImageIndex = 3
        Me.ExhibeTodo.Name = "ExhibeTodo"
        Me.ExhibeTodo.ToolTipText = "Exhibe todo"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdPlu)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(528, 533)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ctxtPluIni)
        Me.GroupBox2.Controls.Add(Me.ctxtPluFin)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblTot)
        Me.GroupBox2.Controls.Add(Me.lblSup)
        Me.GroupBox2.Controls.Add(Me.lblCat)
        Me.GroupBox2.Controls.Add(Me.lblSub)
        Me.GroupBox2.Controls.Add(Me.lblPlu)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 563)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(528, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Plu final"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Plu inic"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ctxtPluIni
        '
        Me.ctxtPluIni.Location = New System.Drawing.Point(16, 24)
        Me.ctxtPluIni.MaxLength = 5
        Me.ctxtPluIni.Name = "ctxtPluIni"
        Me.ctxtPluIni.Size = New System.Drawing.Size(40, 20)
        Me.ctxtPluIni.TabIndex = 0
        '
        'ctxtPluFin
        '
        Me.ctxtPluFin.Location = New System.Drawing.Point(56, 24)
        Me.ctxtPluFin.MaxLength = 5
        Me.ctxtPluFin.Name = "ctxtPluFin"
        Me.ctxtPluFin.Size = New System.Drawing.Size(40, 20)
        Me.ctxtPluFin.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(104, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Total"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(192, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Supercategorias"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(272, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Categorias"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(352, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Subcategorias"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(432, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Plus"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCnr_CatPlus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 668)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCnr_CatPlus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema de comunicación remota - Catálogo de plus"
        CType(Me.grdPlu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
