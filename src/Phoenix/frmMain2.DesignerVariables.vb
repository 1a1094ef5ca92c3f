Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Partial Public Class frmMain2
  Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Designer Variables"

#End Region

End Class
