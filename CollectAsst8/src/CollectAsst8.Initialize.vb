Imports System.Drawing.Imaging
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinExplorerBar
Imports Microsoft.Win32

Partial Public Class CollectAsst8
    Inherits System.Windows.Forms.Form

#Region "Initalize Forms and Controls"
#End Region

End Class
