Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Math
Imports System.Net.Mail

Imports Newtonsoft.Json
Imports System.Data.Common


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineaExenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoRecupera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelISRAPagar As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtApagar As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This is Nothing until something assigns it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' No As clause is given, so this is Object, which only compiles with Option Strict Off. Any
    ''' value fits, and member access on it is late-bound and checked only at run time.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' This holds 0 until it is set.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' This is False until it is set.
    ''' </summary>
    Public WModif_Detalle As Boolean

    Public wtdoc As String
    Public wDesde As String
    ''' <summary>
    ''' In VB.NET, As Long applies to every name in the list, so xano and xmes are both Long and
    ''' both start at 0.
    ''' </summary>
    Public xano, xmes As Long
    ''' <summary>
    ''' No type is given, so this is Object. It is Public, so any code holding the form can store a
    ''' value of any type here.
    ''' </summary>
    Public xRangoTolerancia
    ''' <summary>
    ''' This is Nothing until it is assigned.
    ''' </summary>
    Public xEMail As String
    Public vardtearm As String
    ''' <summary>
    ''' This is a String, not a Boolean, so any test on it compares text. It is Nothing until it is
    ''' assigned.
    ''' </summary>
    Public xEsFElect As String

    'Datos Originales del Registro
    Public ZOpBodega As String
    ''' <summary>
    ''' VB identifiers are not case-sensitive. The capital Z in ZOpBodega and the lowercase z here
    ''' make no difference to the compiler.
    ''' </summary>
    Public zOpGasto As String
    ''' <summary>
    ''' This field is Private and is Nothing until it is assigned.
    ''' </summary>
    Dim objTipoDoc As TipoDoc

    ''' <summary>
    ''' The z-prefixed fields are Public Strings, so any code holding the form can set them. Each is
    ''' Nothing until it is assigned.
    ''' </summary>
    Public zCReferencia As String
    Public zCDTE As String
    Public zEsGuia As String
    Public zConRetencion As String
    Public zOperacion As String
    Public zLibro As String
    Public zEsPidenumero As String
    Public zCodDoc As String

End Class
