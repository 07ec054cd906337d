Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports dllActualizaSsKey
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Componentes"


#End Region

End Class
