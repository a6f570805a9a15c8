' Declares part of a Windows Form: two grid text columns, help buttons, labels and combo boxes for
' status and category, plus public fields other code can read or set to track the current action,
' key and parent form.
Imports ConstInfo
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports Infragistics.Win.UltraWinGrid
Imports System.Media
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyudaEstado As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCategoria As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets methods of this class attach to these combo boxes' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCategoria As System.Windows.Forms.ComboBox

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so any key value fits, but reading it back needs a cast under Option Strict.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Stays Nothing until some code assigns a FormEPresupuestoArea instance.
    ''' </summary>
    Public frmPresupuestoAreaPADRE As FormEPresupuestoArea
    Public KeyBuscar As Long 'Almacena el Key de la busqueda para regresar a el 
    ''' <summary>
    ''' Dim at class level makes this private, and it stays Nothing until assigned.
    ''' </summary>
    Dim Config As CultureInfo

    '19-JUNIO-2015
    Dim flagValGastoGral As Boolean
End Class
