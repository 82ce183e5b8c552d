#Region "Imports"
Imports System.Threading
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraEditors
#End Region

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


#Region "Controls"

#Region "ToolStrip"
#End Region

#Region "Tray"
#End Region

#Region "Toolbar"
#End Region

#Region "Menubar"

#End Region

#Region "TrayIcon"

#End Region

#Region "Other"
#End Region

#End Region

End Class
