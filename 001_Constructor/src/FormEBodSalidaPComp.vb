' Declares a Windows Forms form's controls, detail-grid columns and public state fields, and
' handles its construction and disposal. The constructor calls InitializeComponent before anything
' else, and Dispose releases the components container before letting the base form clean up.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnGrabarSalidaTipo As System.Windows.Forms.Button
    Friend WithEvents ComboTipoSalida As System.Windows.Forms.ComboBox
    Friend WithEvents BtnTiposalidaSelecc As System.Windows.Forms.Button
    Friend WithEvents ComboTipoSalidaDesc As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoSalidaId As System.Windows.Forms.ComboBox
    Friend WithEvents txtExisteSalidaTipo As System.Windows.Forms.TextBox
    Friend WithEvents txtIdTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtllenaCampos As System.Windows.Forms.Button
    Friend WithEvents txtLimpiarCampos As System.Windows.Forms.Button
    Friend WithEvents rbTipoPartida As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Text columns for a DataGridView, also declared WithEvents so column events can be handled by
    ''' name.
    ''' </summary>
    Friend WithEvents IdBDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEntregado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public fields with no checks, so any code holding the form can read or overwrite them.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so it accepts any key type and uses of it bind late.
    ''' </summary>
    Public MOD_LlaveActual As Object

    Public KeyBuscar As Int64

    Public WModif_Detalle As Boolean 'Indica que se modifico un item en el detalle

    ''' <summary>
    ''' Class-level Dim is Private, and Long is the same 64-bit type as Int64.
    ''' </summary>
    Dim wppto As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips components.Dispose when the container is Nothing.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' Runs on both the disposing and finalizer paths so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
