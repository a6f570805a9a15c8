' Declares a partial, designer-generated Windows Forms form that holds a few label and text box
' controls plus public fields for the current action, keys and document values. These fields are
' plain public variables, so any code with a reference to the form can read or overwrite them at
' any time.
Imports System.Windows.Forms
Imports System.IO.File
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared as Object, so these keys accept a value of any type, and users must cast it to the
    ''' actual type.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public xclasedoc As String
    Public widper As Long
    Public widlibrocabeza As Long

    Public wclasedoc As String
    Public wtipodoc As String
    Public wmoneda As String
    Public westadoaprobado As String
    Public westadodoc As String
    ''' <summary>
    ''' Double holds rates as binary floating point, so products of amounts may show small rounding
    ''' differences.
    ''' </summary>
    Public wcambio As Double
    Public wcambioamonedaemp As Double

    Public KeyBuscar As Long

    ' VARIABLES RESPECTO AL DOCUMENTO ACTUAL QUE SON DE VITAL INTERES EN EL ARCHIVO LIBROHISTO (SUICCIONADAS DEL ARCHIVO LIBROCOMPRASDET)
    Public xtipodoc As String
    Public xmoneda As String
    ''' <summary>
    ''' These numeric fields default to zero until they are assigned.
    ''' </summary>
    Public xvalor_ini As Double
    Public xcant_ini As Double
End Class
