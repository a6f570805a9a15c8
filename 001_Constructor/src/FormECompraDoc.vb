<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonVerGuia As System.Windows.Forms.Button
    Friend WithEvents RadioButtonMaq As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditarMoneda As System.Windows.Forms.Button
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelCambioMoneda As System.Windows.Forms.Panel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNuevaMoneda As System.Windows.Forms.Button
    Friend WithEvents TxtNuevaMoneda As System.Windows.Forms.TextBox
    Friend WithEvents TxtNuevoCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ButtonAnular As System.Windows.Forms.Button
    Friend WithEvents ButtonActCompra As System.Windows.Forms.Button
    Friend WithEvents LblNroRef As System.Windows.Forms.Label
    Friend WithEvents TxtNroRef As System.Windows.Forms.TextBox
    Friend WithEvents LblTipoRef As System.Windows.Forms.Label
    Friend WithEvents ComboTipoRef As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdRef As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DTPFEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents PanelFacElectronica As System.Windows.Forms.Panel
    Friend WithEvents btn_verificasii As System.Windows.Forms.Button
    Friend WithEvents TxtEstadoDTE As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btn_dtetimbrar As System.Windows.Forms.Button
    Friend WithEvents btn_dtevalidaver As System.Windows.Forms.Button
    Friend WithEvents TxtIdDTECabeza As System.Windows.Forms.TextBox
    Friend WithEvents btnenviardtemail As System.Windows.Forms.Button
    Friend WithEvents chkmailcedible As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ToolTip is a component rather than a control, so it is not in the Controls collection. It
    ''' shows tips only for controls it has been given text for.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonImprimirDTE As System.Windows.Forms.Button
    Friend WithEvents ButtonTerminarGuia As System.Windows.Forms.Button
    Friend WithEvents btnverdte As System.Windows.Forms.Button
    Friend WithEvents LabelNCr As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtParidad As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnParidadAceptar As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LblIvaCredito As System.Windows.Forms.Label
    Friend WithEvents TxtIvaCredito As System.Windows.Forms.TextBox
    Friend WithEvents btnRepartirNV As System.Windows.Forms.Button

    ''' <summary>
    ''' Public and untyped by convention only. Any caller holding the form can overwrite the current
    ''' action from outside.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without an As clause, so this is Object. It compiles only with Option Strict off,
    ''' and any member access on it is late-bound and checked only at run time.
    ''' </summary>
    Public MOD_LlaveActual

    ''' <summary>
    ''' Long is 64-bit, so keys past the Integer range fit here without overflow. The field is 0
    ''' until something assigns it.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' A Boolean field starts False, so the detail grid counts as unmodified until code sets this.
    ''' </summary>
    Public WModif_Detalle As Boolean
    '..........................................................................
    'DE LA FACTURACION
    '..........................................................................
    Public wtdoc As String
    Public wDesde As String

    ''' <summary>
    ''' Both are Long and start at 0. A zero year or month means nothing has been assigned yet, not
    ''' a real period.
    ''' </summary>
    Public xano As Long
    Public xmes As Long
    ''' <summary>
    ''' Untyped like MOD_LlaveActual, so it is Object and stays Nothing until something assigns it.
    ''' Code that reads it before then gets Nothing, not zero.
    ''' </summary>
    Public xRangoTolerancia
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string. The VB = operator treats Nothing
    ''' and "" as equal, but calling a String method such as Length or Trim on Nothing throws.
    ''' </summary>
    Public xEMail As String
    Public xEsFElect As String

    Public vardtearm As String


End Class
