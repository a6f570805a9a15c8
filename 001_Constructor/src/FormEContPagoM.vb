Imports Newtonsoft.Json
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports System.Windows.Forms
Imports System.Windows.Forms.Clipboard
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports Utilidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtpagador As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSalirNro As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNro As System.Windows.Forms.Button
    Friend WithEvents LblConvMoneda As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents cboIFRS As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' This second column set mirrors the first apart from its extra columns, from IdLibroRef to
    ''' ArchivoImp. A column added to one set is not added to the other.
    ''' </summary>
    Friend WithEvents Sel1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cconciliacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArchivoImp As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These public fields have no initializers. Until something assigns them, the strings and the
    ''' Object are Nothing, the Int64 values are 0 and the Booleans are False. Code that reads them
    ''' must treat those defaults as "not set".
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed as Object, this field can hold any value. Comparisons or arithmetic on it are
    ''' late-bound and can fail at run time if the stored type is unexpected.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Int64 is the same type as Long. The field holds whole numbers only, so a fractional value
    ''' assigned to it is rounded.
    ''' </summary>
    Public widctacont As Int64
    Public widctacont1 As Int64
    Public KeyBuscar As String
    Public WModif_Detalle As Boolean
    Public xidmovtodet As Int64
    Public xidmovto As Int64
    Public booPeriodoLVoucher As Boolean
    ''' <summary>
    ''' Being Private, this table is reachable only from this class, unlike the public fields above
    ''' it, and it stays Nothing until this class assigns it.
    ''' </summary>
    Private dtUsuarios As DataTable

End Class
