' Declares the fields of a designer-generated partial form class: a set of grid text columns, two
' combo boxes, a button, public state fields and one private DataTable. Because the controls are
' Friend WithEvents, code in the same assembly can reach them, and methods of the class can handle
' their events with Handles clauses.
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each column field from here down is WithEvents, so assigning a new column instance moves any
    ''' Handles-clause event wiring to that instance.
    ''' </summary>
    Friend WithEvents NroDoc As DataGridViewTextBoxColumn
    Friend WithEvents Fchemis As DataGridViewTextBoxColumn
    Friend WithEvents Rut As DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As DataGridViewTextBoxColumn
    Friend WithEvents EstadoCont As DataGridViewTextBoxColumn
    Friend WithEvents Neto As DataGridViewTextBoxColumn
    Friend WithEvents Exento As DataGridViewTextBoxColumn
    Friend WithEvents Iva As DataGridViewTextBoxColumn
    Friend WithEvents Total As DataGridViewTextBoxColumn
    Friend WithEvents Giro As DataGridViewTextBoxColumn
    Friend WithEvents Direccion As DataGridViewTextBoxColumn
    Friend WithEvents Comuna As DataGridViewTextBoxColumn
    Friend WithEvents Provincia As DataGridViewTextBoxColumn
    Friend WithEvents archivo As DataGridViewTextBoxColumn
    Friend WithEvents TasaIVA As DataGridViewTextBoxColumn
    Friend WithEvents Acteco As DataGridViewTextBoxColumn
    Friend WithEvents CdgSIIsucur As DataGridViewTextBoxColumn
    Friend WithEvents fechasii As DataGridViewTextBoxColumn
    Friend WithEvents fechagestion As DataGridViewTextBoxColumn
    Friend WithEvents usuariogestion As DataGridViewTextBoxColumn
    Friend WithEvents fechaingreso As DataGridViewTextBoxColumn
    Friend WithEvents acusefile As DataGridViewTextBoxColumn
    Friend WithEvents usuacuse As DataGridViewTextBoxColumn
    Friend WithEvents fechaacuse As DataGridViewTextBoxColumn
    Friend WithEvents FechaReclamo As DataGridViewTextBoxColumn
    Friend WithEvents FechaACD As DataGridViewTextBoxColumn
    Friend WithEvents FechaERM As DataGridViewTextBoxColumn
    Friend WithEvents recepcion As DataGridViewTextBoxColumn
    Friend WithEvents aprobcomercial As DataGridViewTextBoxColumn
    Friend WithEvents pdfdte As DataGridViewTextBoxColumn
    Friend WithEvents flagdescarte As DataGridViewTextBoxColumn
    Friend WithEvents subestado As DataGridViewTextBoxColumn
    Friend WithEvents diasr As DataGridViewTextBoxColumn
    Friend WithEvents track As DataGridViewTextBoxColumn
    Friend WithEvents cb_mesok As ComboBox
    Friend WithEvents cb_anook As ComboBox
    Friend WithEvents btnActualizar As Button

    ''' <summary>
    ''' These public fields have no initializers: the String fields start as Nothing and the Long
    ''' and Double fields start at zero until a caller sets them.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' When one declaration lists several names before a single As clause, every name gets that
    ''' type, so all three here are String.
    ''' </summary>
    Public wtipolibro, XTipoAceptacion, xEsFElect As String
    ''' <summary>
    ''' By the same rule, all five of these names are Long.
    ''' </summary>
    Public KeyBuscar, widper, xmes, xano, xidcabeza As Long
    Public wCambioAMonedaEmp As Double
    ''' <summary>
    ''' Dim at class level makes dtexp Private, and it stays Nothing until something assigns it.
    ''' </summary>
    Dim dtexp As DataTable

End Class
