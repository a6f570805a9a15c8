' Declares a designer-generated Windows Forms form: a combo box and text-box grid columns held in
' WithEvents fields, plus public fields for state. The constructor builds the controls through
' InitializeComponent. The Dispose override releases the components container before the base form
' cleans up.
Imports System.Drawing.Color
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Excel = Microsoft.Office.Interop.Excel
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraSC
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events; the field is
    ''' reassigned when the control is created.
    ''' </summary>
    Friend WithEvents cboSolicita As System.Windows.Forms.ComboBox
    Friend WithEvents IdSCotDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnBuscarProveedorPriririx As System.Windows.Forms.Button
    Friend WithEvents IdSCotCabezaProv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FPlazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Atiende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fono_Atiende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cel_Atiende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email_Atiende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdContacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FPPlazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Retiro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas1 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public, with no logic here; the Object type lets the key hold any value.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean
    Public FlagInvitacion As Boolean
    ''' <summary>
    ''' Dim at class level makes these Private. With no As clause, a field is typed Object, because
    ''' local type inference does not apply to fields. Each one starts out holding an empty String.
    ''' </summary>
    Dim parDoc = ""
    Dim CambioAMonedaEmp = ""
    ''' <summary>
    ''' Stays Nothing until something assigns it.
    ''' </summary>
    Public Token As String

    ''' <summary>
    ''' InitializeComponent has to run before other code touches the WithEvents fields, which are
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing check limits this to an explicit Dispose call, not finalization. The
        ' Nothing check covers a form that never created a components container.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' Runs in both cases, so the base form always releases its handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
