Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports Constructor.iConstructor
Imports Newtonsoft.Json

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

End Class
