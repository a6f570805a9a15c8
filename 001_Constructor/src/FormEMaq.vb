' Partial designer-generated Windows Forms class that declares six grid text columns and five
' public fields, with no methods.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports Infragistics.Win
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEMaq
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so methods can handle these columns' events through Handles clauses.
    ''' </summary>
    Friend WithEvents CantConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoVigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMaq As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public fields, so any code holding the form can read or change them at any time;
    ''' MOD_LlaveActual is typed Object and accepts a value of any type.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public xcomprafp As String
End Class
