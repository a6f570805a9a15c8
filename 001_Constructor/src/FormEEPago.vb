' Declares the designer-side fields of a Windows Forms form: buttons, text boxes, labels, picture
' boxes, a panel, text box grid columns and a Constructor.Grilla control, followed by public and
' private state fields. No methods are declared here; the fields are only declared, and their
' creation and layout are not done in this code. The Infragistics and SqlClient imports make those
' namespaces' types, such as UltraGridRow, usable by unqualified name.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data.SqlClient
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEEPago
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these fields receive the controls'
    ''' events, and Friend makes each control reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtTotalFactRetencion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonInformes As System.Windows.Forms.Button
    Friend WithEvents TxtTituloIva As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaMoneda As System.Windows.Forms.Button
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParidad As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of these is a text box column object for a DataGridView; declaring it WithEvents lets
    ''' its events be handled like those of the other controls.
    ''' </summary>
    Friend WithEvents IdEPAdminDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEPDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEPAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FueraPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAsig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalAsig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Typed as the Grilla class of the Constructor namespace rather than a standard WinForms grid,
    ''' so its members come from that class.
    ''' </summary>
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents ButtonDown As System.Windows.Forms.Button
    Friend WithEvents ButtonUp As System.Windows.Forms.Button

#Region "Variables"
    ''' <summary>
    ''' A public String, so it is Nothing until assigned and any code holding the form can read or
    ''' set it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' With no As clause the field is typed Object, so it can hold a value of any type and is
    ''' Nothing until set.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' A 64-bit Long, holding 0 until assigned.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' A Boolean field, so it starts as False.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public xestadoaprob As String
    Public wnombre As String
    ''' <summary>
    ''' An Infragistics grid row reference that stays Nothing until code assigns a row.
    ''' </summary>
    Private miFilaActiva As UltraGridRow
    ''' <summary>
    ''' A private Integer, starting at 0 until assigned.
    ''' </summary>
    Private IdDetAntiguo As Integer

#End Region


End Class
