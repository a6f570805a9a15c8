' Declares, for a Windows Forms designer class, the form's labels, text boxes, buttons, combo
' boxes, date pickers and tab pages as Friend WithEvents fields, plus three public Long fields.
' Because the control fields are WithEvents, any method of this class whose Handles clause names
' one of them is attached to that control's events when the field is assigned. Friend access lets
' other code in the same assembly reach each control directly. Each field holds Nothing until
' something assigns it.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormInfTrato
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a different control to one of these fields detaches
    ''' Handles-clause handlers from the old control and attaches them to the new one, so handlers
    ''' follow the field rather than the original object.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAreaPartida1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdDet1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAnalisis1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Until the user picks an entry or code sets one, a ComboBox reports SelectedIndex as -1 and
    ''' SelectedItem as Nothing, so readers must handle the no-selection case.
    ''' </summary>
    Friend WithEvents ComboTipoImp1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a full DateTime that includes the time of day, not only the date
    ''' shown, which matters when it is compared against another date as a range bound.
    ''' </summary>
    Friend WithEvents DTPFHasta2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboEstado2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboEstado3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DTPFDesde3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFHasta6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents DTPFDesde6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtNombreObra6 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra6 As System.Windows.Forms.Button
    Friend WithEvents TxtObra6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraClasificados As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir6 As System.Windows.Forms.Button
    Friend WithEvents TxtRut2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabPage is only displayed once it is in a TabControl's TabPages collection; declaring the
    ''' field does not place it on the form.
    ''' </summary>
    Friend WithEvents TPTratoListaPpto As System.Windows.Forms.TabPage
    Friend WithEvents TxtNombreArea7 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaArea7 As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoArea7 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreObra7 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra7 As System.Windows.Forms.Button
    Friend WithEvents TxtObra7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraListado As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir7 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The same rule holds here: this TabPage stays hidden until it is added to a TabControl.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonAyudaPer8 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePersona8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRut8 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer8 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir8 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra8 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra8 As System.Windows.Forms.Button
    Friend WithEvents TxtObra8 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraDetalle As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two separate pickers do not keep From no later than To; each enforces only its own MinDate
    ''' and MaxDate, so an ordering check between them must be done in code.
    ''' </summary>
    Friend WithEvents DTPDesde8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPHasta8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtCuadrilla8 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' These are public fields, so any code holding a reference to the form can read and overwrite
    ''' them, and this form has no say over when that happens. Each is a 64-bit Long that starts at
    ''' 0 when the form is constructed, so a reader cannot tell an unset value from a real zero.
    ''' </summary>
    Public wppto As Long
    ''' <summary>
    ''' Long holds about ±9.2e18, and under Visual Basic's default integer overflow checking,
    ''' arithmetic past that limit raises an OverflowException instead of wrapping around.
    ''' </summary>
    Public wLCod As Long
    Public wLTot As Long

End Class
