' A Windows Forms partial class, marked as designer-generated, that declares the form's controls:
' text boxes, labels, date pickers, combo boxes, buttons, two Grilla grids, an Excel grid exporter
' and a save-file dialog. It also declares a set of string and numeric state fields. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form disposes itself.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses, and Friend
    ''' lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents TxtNroOCObraB As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonPrefacturar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarNV As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarLineaNv As System.Windows.Forms.Button
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Grilla As Grilla
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents BtnCartaIndv As System.Windows.Forms.Button
    Friend WithEvents TxtIdOdetalle2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumCarta As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Grilla1 names its type with the Constructor namespace, while Grilla above uses the
    ''' unqualified name Grilla.
    ''' </summary>
    Friend WithEvents Grilla1 As Constructor.Grilla
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Combotipo As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBuscarC As System.Windows.Forms.Button
    Friend WithEvents txtparidad As TextBox
    Friend WithEvents cboMoneda As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents labelObra As Label

    ''' <summary>
    ''' These fields are public so code outside the form can read or assign them, and nothing here
    ''' gives them a value.
    ''' </summary>
    Public MOD_AccionActual As String
    Public iCuentaClientes As String
    Public KeyBuscar As Long
    ''' <summary>
    ''' In Visual Basic each name before "As String" takes that type, so zTipoDoc through npais are
    ''' all String and only xiva is Long.
    ''' </summary>
    Public zTipoDoc, zClaseDoc, zCResultado, ztipo, zmoneda, xdesde, idpais, npais As String, xiva As Long
    ''' <summary>
    ''' Dim at class level makes these eight String fields private to the form.
    ''' </summary>
    Dim Cab_idper, Cab_femision, Cab_fechavence, Cab_suma, Cab_descripcion, Cab_estadoaprobado, Cab_obra, Cab_rut As String
    Dim dtAnccho As DataTable

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call, not on finalization, and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form release its resources even when components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
