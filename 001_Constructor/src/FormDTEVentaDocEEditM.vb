' Declares the controls and state fields of a Windows Forms form class. Every control field is
' Friend WithEvents, so any method in the class with a matching Handles clause is attached to
' whichever control is currently assigned to that field. Most state fields are Public with no
' validation, so code outside the class can read and set them directly. The imports bring SQL
' client, Infragistics grid, Crystal Reports and Json.NET types into scope for the class.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports Constructor.Sistema
Imports Newtonsoft.Json.Serialization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches Handles-bound
    ''' handlers from the old control and attaches them to the new one. Because they are Friend,
    ''' they can be reached from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents TxtPrecioMoneda As System.Windows.Forms.TextBox
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    ''' <summary>
    ''' These grid columns are fields rather than locals, so code in the class can refer to each
    ''' column by its field name.
    ''' </summary>
    Friend WithEvents IdRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TarifaNeta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboTipoUso As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PanelBienServicio As System.Windows.Forms.Panel
    Friend WithEvents ComboBienServ As System.Windows.Forms.ComboBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboAnticipoPe As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboOpeGr As System.Windows.Forms.ComboBox
    Friend WithEvents txtMotivoOpGrat As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoPrecio As System.Windows.Forms.ComboBox
    Friend WithEvents panelEspec2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbEspecifico2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTasaEspec2 As System.Windows.Forms.TextBox
    Friend WithEvents chkEspecifico As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtValEspec2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public String fields start as Nothing, so code that reads them before they are assigned gets
    ''' Nothing.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' With no As clause, this field is typed as Object, so it can hold a number or a string. Using
    ''' it as either type needs a conversion, which fails at run time if the stored value does not
    ''' fit.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' This field has the same Object typing as the one above and is a separate value.
    ''' </summary>
    Public MOD_LlaveActual2
    ''' <summary>
    ''' Long is 64-bit, so values up to 9,223,372,036,854,775,807 fit, and both Long fields start at
    ''' 0 until they are assigned.
    ''' </summary>
    Public widper As Long
    Public widlibrocabeza As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public wmoneda As String
    Public westadoaprobado As String
    Public westadodte As String
    Public wdidguia As String
    ''' <summary>
    ''' Decimal stores a base-10 value such as 0.1 exactly, where Double would only approximate it.
    ''' This field starts at 0.
    ''' </summary>
    Public wcambio As Decimal
    Public WTIPODOCREF1 As String
    Public WFOLIOREF1 As String
    Public WCODREF1 As String
    Public WRAZONREF1 As String
    Public MOD_AccionActualB As String
    Public KeyBuscarB As String
    Public XdesdeRecursos As String


    ''' <summary>
    ''' Unlike the fields above, this one is Private, so only code inside the class can set it. It
    ''' is a String rather than a number and starts as Nothing.
    ''' </summary>
    Private wDecimalesMoneda As String

End Class
