Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtIvaValorPie As System.Windows.Forms.TextBox
    Friend WithEvents txtIvaPorcPie As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents txtapagarpie As System.Windows.Forms.TextBox
    Friend WithEvents lblapagar As System.Windows.Forms.Label

    ''' <summary>
    ''' These public fields are not set by the designer. Anything that opens the form has to assign
    ''' them before the form relies on them. Until then, strings are Nothing and numbers are 0.
    ''' </summary>
    Public MOD_AccionActual  As String
    ''' <summary>
    ''' The key is typed Object, so it can hold any key type. Comparing or converting it needs an
    ''' explicit cast, and it is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual  As Object
    ''' <summary>
    ''' A Long defaults to 0, so an unassigned search key cannot be told apart from a key of 0.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Boolean fields start as False, so detail edits are treated as unmodified until code sets
    ''' this flag.
    ''' </summary>
    Public WModif_Detalle As Boolean      'Para saber si se modifico el detalle

    ''' <summary>
    ''' These strings are Nothing until a caller sets them. In Visual Basic, the = operator treats
    ''' Nothing as equal to "", while calling a string method on Nothing throws.
    ''' </summary>
    Public wtipolibro As String
    Public wtdoc As String
    Public wcalendario As String
    Public wtipoVence As String

    ''' <summary>
    ''' This flag is a String, not a Boolean, so it is Nothing until assigned. Any test on it
    ''' compares text, with the same Nothing-equals-"" rule as above.
    ''' </summary>
    Public xEsFElect As String

    ''' <summary>
    ''' Dim at class level makes these fields Private in Visual Basic. They are visible only inside
    ''' this form class across all of its partial files.
    ''' </summary>
    Dim VELTEVIK_LLAVEPASO As String
    ''' <summary>
    ''' This flag starts as False until code in this class sets it.
    ''' </summary>
    Dim booPeriodoLAuxiliar As Boolean

    ''' <summary>
    ''' The Integer defaults to 0 and cannot hold a missing value, so 0 is the only marker for "no
    ''' header id yet". The id shown in TxtIdLibroCabeza is text, and it is a separate value from
    ''' this field.
    ''' </summary>
    Dim xIdLibroCabeza As Integer
End Class
