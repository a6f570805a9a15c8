Option Strict Off

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormInfPresupuesto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets Handles clauses attach to them. Assigning a different
    ''' control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents TPGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboInforme As System.Windows.Forms.ComboBox
    Friend WithEvents PanelClase As System.Windows.Forms.Panel
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPpto As System.Windows.Forms.Button
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelArea As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaArea As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents PanelPartida As System.Windows.Forms.Panel
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelNivelClase As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboNivelClase As System.Windows.Forms.ComboBox
    Friend WithEvents PanelOpcPpto As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboMoneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboOpcPartida As System.Windows.Forms.ComboBox
    Friend WithEvents PanelTipo As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInf As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PnlTituloPresMop As System.Windows.Forms.Panel
    Friend WithEvents TxtTituloSuperior As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRepresentante As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ButtonImprimir1 As Button

    Public ninf As Integer
    Public wreparteneto As String

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because every field below
    ''' stays Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from the finalizer, because other managed objects may already be
        ' gone during finalization. The Nothing check covers a form whose designer added no
        ' components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form always releases its window handle and its
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
