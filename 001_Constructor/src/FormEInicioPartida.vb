Imports System.Math
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEInicioPartida
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboAsignaCosto As System.Windows.Forms.ComboBox

  ''' <summary>
  ''' Public fields are shared state. Any code holding the form can set them before or after it is
  ''' shown, so a handler reading them cannot assume they were set on this form.
  ''' </summary>
  Public MOD_AccionActual As String
  ''' <summary>
  ''' With no As clause this field is Object, which compiles only under Option Strict Off. It keeps
  ''' whatever runtime type is assigned, value types are boxed, and operations on it bind late, so
  ''' type errors appear at run time, not at compile time.
  ''' </summary>
  Public MOD_LlaveActual
  ''' <summary>
  ''' KeyBuscar is a 64-bit Long while XIdDet is a 32-bit Integer. Copying a key above 2,147,483,647
  ''' into XIdDet raises an OverflowException. For example, 3,000,000,000 fits here but not there.
  ''' </summary>
  Public KeyBuscar As Long
  ''' <summary>
  ''' String fields start as Nothing until assigned. Calling a method on one before it is set throws
  ''' a NullReferenceException.
  ''' </summary>
  Public KeyBuscar1 As String
  Public XIdDet As Integer
  Public Idtex As String
  Public xnombre As String
  Public wcambia_abierto As String

End Class
