' Declares the fields of a designer-generated partial Windows Forms form. These are grid columns,
' a label, search and export controls, a panel holding a second grid, and some public and private
' state values. Nothing here creates or initializes an object, so each reference field stays
' Nothing and each Long stays zero until other code assigns it. The WithEvents keyword lets
' methods of this class bind to the controls' events through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormInfContCtasCorrP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents IdMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GlosaDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoCont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDigitacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Giro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Direccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ciudad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelAviso As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscarNroDoc As System.Windows.Forms.Button
    ''' <summary>
    ''' This text box is read as text. Any number typed here reaches code as a String and must be
    ''' converted before it is compared numerically.
    ''' </summary>
    Friend WithEvents TxtBuscarNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PanelCuentas As System.Windows.Forms.Panel
    Friend WithEvents DGVCuentasC As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonVerCC As System.Windows.Forms.Button
    Friend WithEvents uttonExportarCtasDeuda As System.Windows.Forms.Button
    Friend WithEvents CuentaC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebeC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HaberC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiferenciaC As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Holds a String and starts as Nothing, so comparisons against it should allow for the unset
    ''' case.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' No As clause is given, so this field and the next are typed Object and can hold any value.
    ''' Under Option Strict On this declaration would not compile.
    ''' </summary>
    Public MOD_LlaveActual
    Public MOD_LlaveActual5
    Public widctacont As Long
    Public widctacont1 As Long
    Public KeyBuscar As String
    ''' <summary>
    ''' Dim at class level makes these DataTables Private. Each is Nothing until assigned, so
    ''' reading its Rows first throws a NullReferenceException.
    ''' </summary>
    Dim dtexp As System.Data.DataTable
    Dim dtexpCtas As System.Data.DataTable
    Dim dtAnccho As System.Data.DataTable
End Class
