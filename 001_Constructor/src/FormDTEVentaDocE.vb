' Declares part of a designer-generated form: some of its controls, plus fields that other code
' can read or set directly to pass state into and out of the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDTEVentaDocE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this form's methods handle these controls' events with Handles clauses.
    ''' </summary>
    Friend WithEvents btnanularg As System.Windows.Forms.Button
    Friend WithEvents lblanula As System.Windows.Forms.Label
    Friend WithEvents RdbTObra As System.Windows.Forms.RadioButton
    Friend WithEvents imprimirdte2 As System.Windows.Forms.Button
    Friend WithEvents btn_dtevalidaver2 As System.Windows.Forms.Button

    Public MOD_AccionActual As String
    ''' <summary>
    ''' This field has no As clause, so it is an Object, as is xRangoTolerancia.
    ''' </summary>
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public WModif_ref As Boolean
    Public wtdoc As String
    Public xTipodesde As String
    Public xRangoTolerancia

    Public xiva As Long
    Public dtsDetNotaVenta As DataSet
    ''' <summary>
    ''' Dim makes these fields Private, and with no As clause both are Object.
    ''' </summary>
    Dim parDoc, CambioAMonedaEmp
    Dim wNotaVenta As Boolean
End Class
