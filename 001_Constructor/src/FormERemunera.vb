' Declares the controls of a Windows Forms window as WithEvents fields, so event handlers in the
' other part of this partial class can attach to them with Handles clauses. Most of the fields are
' DataGridView text columns. They hold a detail row's identifiers and several parallel sets of
' quantity, price and subtotal values. Alongside them sit buttons and a panel of labels, pictures
' and text boxes. Public fields at the end carry state that outside code can set before or while
' the form is used, such as the current action, the origin, search keys and a detail-modified
' flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERemunera
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns ending in 1 share names with columns declared further down (Unidad,
    ''' SubTotalPpto and so on) but are separate objects, so editing one set leaves the other
    ''' unchanged.
    ''' </summary>
    Friend WithEvents Unidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcentaje1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalPpto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalAnterior1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalProy1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalReal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonLlssBorrar As System.Windows.Forms.Button
    Friend WithEvents botonimportar As System.Windows.Forms.Button
    Friend WithEvents ButtomImportar2 As System.Windows.Forms.Button
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtParidad As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents BotonAceptarParidadDoc As System.Windows.Forms.Button
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaMoneda As System.Windows.Forms.Button
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents IdRemunDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRemun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEmpleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Labor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaTrabajo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroFichaObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Quantity, price and subtotal columns each come in four variants with the same suffixes,
    ''' Ppto, Anterior, Proy and Real, matching the SubTotal1 group above.
    ''' </summary>
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalReal As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These public fields have no validation, and any caller can overwrite them; the form only
    ''' sees a new value when its own code next reads the field.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_desde As String
    ''' <summary>
    ''' With no As clause this field is typed Object, so it accepts a key of any type, and
    ''' operations on it are resolved at run time.
    ''' </summary>
    Public MOD_LlaveActual ' llave
    ''' <summary>
    ''' Both search keys are 64-bit Long values and stay 0 until assigned.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public wtdoc As String

    'Paridad monedaFecha
    Dim parEmpresa
    ''' <summary>
    ''' Dim at class level makes parEmpresa and parDoc Private, and with no As clause they are
    ''' Object and start as Nothing.
    ''' </summary>
    Dim parDoc
    '************************

End Class
