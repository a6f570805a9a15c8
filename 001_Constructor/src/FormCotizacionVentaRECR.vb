' Declares the controls and public fields of a Windows Forms form whose class is split across
' partial files. The DesignerGenerated attribute marks the class as one the Visual Studio designer
' maintains. Controls are held as Friend WithEvents fields, so any method with a matching Handles
' clause receives their events. Public fields carry form state that other code can set or read.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCotizacionVentaRECR
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it detaches Handles-based
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ButtonOrigen As System.Windows.Forms.Button
    Friend WithEvents PanelSeñalInf As System.Windows.Forms.Panel
    Friend WithEvents ButtonGloTipo As System.Windows.Forms.Button
    Friend WithEvents TxtDiametro As System.Windows.Forms.TextBox
    Friend WithEvents CheckSeñalInfor As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboTratamiento As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAlto As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonGloTratamiento As System.Windows.Forms.Button
    Friend WithEvents TxtAncho As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ButtonGloColor As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoSeñal As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArmado As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ButtonGloEspesor As System.Windows.Forms.Button
    Friend WithEvents ButtonGloArmado As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboColor As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaRec As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ComboEspesor As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PanelAreaPartida As System.Windows.Forms.Panel
    Friend WithEvents txtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents txtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents txtIdArea As System.Windows.Forms.TextBox
    Friend WithEvents txtPartida As System.Windows.Forms.TextBox
    Friend WithEvents txtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These are grid column objects, not standalone controls. They show data only after being
    ''' added to a DataGridView's Columns collection.
    ''' </summary>
    Friend WithEvents IdrecS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TarifaNetaS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaseS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClaseS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHKReceta As System.Windows.Forms.CheckBox
    Friend WithEvents CHKVendible As System.Windows.Forms.CheckBox
    Friend WithEvents CHKComprable As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtCostoMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chckcrearrec As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These are plain public fields with no validation. Each String stays Nothing until some
    ''' caller assigns it.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_AccionActualB As String
    ''' <summary>
    ''' A single statement declares all three names as Long, and each starts at 0. Assigning a
    ''' fractional value rounds it to the nearest even integer, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public wcambio, widcotcabeza, widper As Long
    Public wmoneda As String
    Public wrut As String
    ''' <summary>
    ''' A Double field starts at 0 until it is assigned.
    ''' </summary>
    Public xcantmax As Double
    Public xcomprafp As String
    Public xmodoOC As String
    Public KeyBuscar As String
    Public KeyBuscarB As String
    Public KeyBuscarS As String
    Public Xdesde As String

    ''' <summary>
    ''' At class level, Dim makes both fields Private. The single As Object clause types both names,
    ''' so each starts as Nothing. Member calls on either field are late-bound and resolve only at
    ''' run time.
    ''' </summary>
    Dim parDoc, CambioAMonedaEmp As Object
End Class
