Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.ReportingServices
Imports Microsoft.ReportingServices.Interfaces
Imports System.Math
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBRemReparteCosto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents BtnImportar As System.Windows.Forms.Button
    Friend WithEvents TxtIddet As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcRepartido As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtValorRepartido As System.Windows.Forms.TextBox
    Friend WithEvents LblNombre As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtCantRepartido As System.Windows.Forms.TextBox
    Friend WithEvents LblDescuadre As System.Windows.Forms.Label
    Friend WithEvents ComboBoxObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButtonImportaRem As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column is a field, so code can reach a column by name rather than by index.
    ''' Reordering the columns in the grid does not change which column a field points to.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nficha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Labor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cresultado As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewButtonColumn has no Click event of its own. Presses on it arrive through the
    ''' grid's CellContentClick or CellClick event.
    ''' </summary>
    Friend WithEvents Asignar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents estratero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iddet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Area As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreAreaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartidaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idrec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEmpresaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iddetpar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idanalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cresultado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonElimCentr As System.Windows.Forms.Button

    ''' <summary>
    ''' Public fields can be set by any caller, before or after the form is shown, with nothing here
    ''' checking them. Code that reads them must cope with Nothing in the strings and zero in the
    ''' Long keys.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_Desde As String
    Public KeyBuscar As Long
    Public KeyBuscarAntiguo As Long
    Public MOD_AccionActualZ1 As String

    ''' <summary>
    ''' These are class-level and private, and both stay Nothing until they are assigned. Using them
    ''' before that throws a NullReferenceException.
    ''' </summary>
    Dim Tabla As DataTable
    Dim Vista As DataView
    Dim wppto As Long

    ''' <summary>
    ''' These strings start as Nothing until assigned. Calling a String method on them before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Public xpartida As String
    Public xIdRec As String

    ''' <summary>
    ''' A Long field defaults to zero, so this reads as zero until something sets it.
    ''' </summary>
    Public XIdAnalisis As Long

    Public KeyBuscarDetalle As Long
    Dim xunidadAntes As String
    ''' <summary>
    ''' These Double fields keep their values between events. Double stores fractions in binary, so
    ''' a value like 0.1 is held inexactly. Split amounts that are summed and compared for equality
    ''' can differ by a tiny amount even when the split is right.
    ''' </summary>
    Dim xfactor As Double
    Dim xunidadNueva As String
    Dim xcantidadOriginal As Double
    Dim xCostoEmpresaOriginal As Double

End Class
