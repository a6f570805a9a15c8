' Declares the state of a designer-generated main-menu Windows Forms form whose class is split
' across partial files: a data view, two public strings, a culture setting, two integer flags, the
' designer's component container, and many menu items, labels, buttons, panels, a grid and a
' timer. Every control field is Friend WithEvents, so any part of this class can attach handlers
' to it with Handles clauses. No field is given a value here, so each reference starts as Nothing
' and each integer starts at zero.
Imports Infragistics.Win.UltraWinGrid
Imports System
Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports System.Timers
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The view stays Nothing until code assigns one, so any read must come after that assignment.
    ''' </summary>
    Private miVista As DataView
    ''' <summary>
    ''' Being Public, this can be set or read by code outside this class, and it starts as Nothing
    ''' rather than an empty string.
    ''' </summary>
    Public KeyBuscar As String
    Public iCuentaClientes As String

    ''' <summary>
    ''' A class-level Dim is Private, and this culture stays Nothing until one is assigned.
    ''' </summary>
    Dim Config As CultureInfo

    ''' <summary>
    ''' The single As clause types both names as Integer, and both start at zero.
    ''' </summary>
    Dim FlagNov, FlagNov2 As Integer

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents EstadisticasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MetasDeAvanceFisicoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IngresoAvanceFisicoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MetaDeAvanceFinancieroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IngresoAvanceFinancieroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstadisticasPrevencionDeRiesgoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstadisticasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MetasDeVentaProyectadasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LibroCajaBancosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LKLBLVERSION As LinkLabel
    Friend WithEvents FacturacionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DireccionYRolesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnadmtipodoc As Button
    Friend WithEvents DashGestionComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DashGestionCostosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LblServidor As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TipoDeDesistimientoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Impuesto5taCategoríaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DocumentosCobrarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstadisticasDePresupuestosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DetraccionesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComprobanteDetraccionesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnálisisDeCuentasConCRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AprobadoresNotaDeVentaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NotificadoresNotaDeVentaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblTelefono As Label
    Friend WithEvents lblHorario As Label
    Friend WithEvents lnkWeb As LinkLabel
    Friend WithEvents ConfiguraContratoToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TablaISRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TablaISRSubsidioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TablaFactoresVacaToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents IMSSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PanelNovedades As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TxtNovedades As TextBox
    ''' <summary>
    ''' This is fully qualified because System.Timers is also imported and declares its own Timer,
    ''' which would make a bare Timer ambiguous. The Windows Forms timer raises Tick on the UI
    ''' thread, so handlers can update controls such as TxtNovedades directly.
    ''' </summary>
    Friend WithEvents TimerNovedades As System.Windows.Forms.Timer
    Friend WithEvents FacturarGuíasElectronicasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FacturacionAnticipadaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PanelNotSoporte As Panel
    Friend WithEvents ButtonOmitirTodo As Button
    Friend WithEvents DGVNotSoporte As DataGridView

End Class
