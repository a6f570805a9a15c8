Imports System.Data.SqlClient
Imports System.data
Imports Excel = Microsoft.Office.Interop.Excel
Imports Constructor.Tools
Imports System.Web.Script.Serialization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERemListadoPago
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields. Renaming a field breaks every handler
    ''' that names it, and assigning a new instance moves the handlers to that instance.
    ''' </summary>
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Txtano As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCodVar As System.Windows.Forms.Button
    Friend WithEvents TxtCodVar As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboFormapagorem As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCResultado As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBanco As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoX As System.Windows.Forms.ComboBox
    Friend WithEvents DTPFechaPago As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboFormatoBanco As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoNomina As System.Windows.Forms.ComboBox
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCtaCargo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents txtidNomina As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodConvenio As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNomina As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFiniquitados As System.Windows.Forms.CheckBox
    Friend WithEvents lblendoso As System.Windows.Forms.Label
    Friend WithEvents CboTipoEndoso As System.Windows.Forms.ComboBox
    Friend WithEvents cboVirtual As System.Windows.Forms.ComboBox
    Friend WithEvents lblVirtual As System.Windows.Forms.Label
    Friend WithEvents cboValeVista As System.Windows.Forms.ComboBox
    Friend WithEvents lblValeVista As System.Windows.Forms.Label
    Friend WithEvents cboMedioPago As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedioPago As System.Windows.Forms.Label
    Friend WithEvents ListBoxNominaGenerar As System.Windows.Forms.ListBox

    Public KeyBuscar As String
    Public vtipo As Integer

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control declared above. Until it runs they are
    ''' all Nothing, so any code that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its window handle and child controls even if
        ' disposing the container throws.
        Try
            ' disposing is False when the call comes from the finalizer. By then other managed
            ' objects may already be finalized, so the container is only disposed on an explicit
            ' Dispose. The Nothing check covers a container that was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
