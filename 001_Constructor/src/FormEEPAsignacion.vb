' Declares a Windows Forms window whose fields hold labels, a text box, a set of grid text
' columns, a Constructor.Grilla grid and two buttons, plus public state fields that other code can
' set or read. The constructor builds the controls through InitializeComponent, and Dispose
' releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEEPAsignacion
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents IdEPAdminDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FueraPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents ButtonDown As System.Windows.Forms.Button
    Friend WithEvents ButtonUp As System.Windows.Forms.Button

    ''' <summary>
    ''' These public fields carry no logic here; MOD_LlaveActual is typed Object, so any kind of key
    ''' value can be stored in it.
    ''' </summary>
    Public MOD_AccionActual As String, MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public widper As Long, miVista As DataView
    Public wRut As String, wnombre As String
    Public FlagInvitacion As Boolean

    Dim miFilaActiva As Infragistics.Win.UltraWinGrid.UltraGridRow
    ''' <summary>
    ''' These Object fields start as an empty string rather than Nothing, so code that reads them
    ''' before they are assigned gets a string, not a null reference.
    ''' </summary>
    Dim parEmpresa As Object = ""
    Dim parDoc As Object = ""
    Dim CambioAMonedaEmp As Object = ""
    Dim IdDetAntiguo As Integer

    ''' <summary>
    ''' InitializeComponent must run before any code touches the WithEvents controls, since they are
    ''' Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, and only when a container
        ' exists; a form with no registered components leaves it Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
