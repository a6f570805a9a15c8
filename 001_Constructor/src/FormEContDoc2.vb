Imports System.Data.SqlClient
Imports System.String
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtIvaCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtExentoCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoCom As System.Windows.Forms.TextBox
    Friend WithEvents ButtonVerCompra As System.Windows.Forms.Button

    ''' <summary>
    ''' These public fields can be set from outside the form with no checks. Code that reads them
    ''' must cope with values that were never assigned.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so any value, including Nothing, can be stored here. Code that reads it must
    ''' cast it to the type it expects.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Starts at 0 until a caller assigns it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Starts as False for every new instance of the form.
    ''' </summary>
    Public WModif_Detalle As Boolean

    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until something assigns them.
    ''' </summary>
    Public wtipolibro As String
    Public wcalendario As String
    Public wtipoVence As String

    ''' <summary>
    ''' Held as a String rather than a Boolean, so its meaning depends on the text it is compared
    ''' against. It stays Nothing until a caller assigns it.
    ''' </summary>
    Public xEsFElect As String

    ''' <summary>
    ''' Starts as False and changes only when this form's code sets it.
    ''' </summary>
    Dim booPeriodoLAuxiliar As Boolean


End Class
