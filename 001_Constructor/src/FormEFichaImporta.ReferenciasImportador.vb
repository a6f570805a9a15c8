Imports Constructor.ClaseImportadorSigess
Imports Constructor.MyClassImportador
Imports Constructor.ucListaCodigo
Imports Constructor.UpgradeHelpers.DB
Imports Constructor.UpgradeHelpers.DB.Events
Imports Constructor.ExtensionMethodesVb6
Imports System.Data.SqlClient
Imports Constructor.ClaseCalculador
Imports Constructor.FormEImportadorCalculador
Partial Public Class FormEFichaImporta
    Inherits System.Windows.Forms.Form


End Class
