' Sets up a report-options form for one budget. The designer part builds a flat grid of controls.
' The load handler copies the budget id, number and name from VELTEVIK_LlaveActual,
' VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual3, clears the area, item and class fields, and
' fills the report, format, item-option and class-level lists. Lee_Presupuesto then reads that
' budget's row to set wreparteneto and the currency list, so it depends on TxtIdPpto being filled
' first. Each activation enables both print buttons only for a non-zero id. Option Strict Off lets
' an Integer go into a Text property and lets the Object results of IIf convert implicitly.
Option Strict Off
Imports System.Data.SqlClient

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
    ''' <summary>
    ''' Holds only "Si" or "No": Lee_Presupuesto resets it to "No" before each read, so a zero id or
    ''' a missing row leaves "No".
    ''' </summary>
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControlOpc = New System.Windows.Forms.TabControl
        Me.TPGeneral = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboInforme = New System.Windows.Forms.ComboBox
        Me.PanelClase = New System.Windows.Forms.Panel
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPpto = New System.Windows.Forms.Button
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelArea = New System.Windows.Forms.Panel
        Me.ButtonAyudaArea = New System.Windows.Forms.Button
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonAyudaClase = New System.Windows.Forms.Button
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.PanelPartida = New System.Windows.Forms.Panel
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelNivelClase = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboNivelClase = New System.Windows.Forms.ComboBox
        Me.PanelOpcPpto = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboMoneda = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboOpcPartida = New System.Windows.Forms.ComboBox
        Me.PanelTipo = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboTipoInf = New System.Windows.Forms.ComboBox
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PnlTituloPresMop = New System.Windows.Forms.Panel
        Me.TxtTituloSuperior = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtRepresentante = New System.Windows.Forms.TextBox
        Me.Label11 = New Label
        Me.ButtonImprimir1 = New Button
        Me.SuspendLayout()
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Location = New System.Drawing.Point(8, 8)
        Me.ButtonImprimir.Size = New System.Drawing.Size(150, 20)
        Me.ButtonImprimir.Text = "ButtonImprimir"
        Me.Controls.Add(Me.ButtonImprimir)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Location = New System.Drawing.Point(168, 8)
        Me.LblAccion.Size = New System.Drawing.Size(150, 20)
        Me.LblAccion.Text = "LblAccion"
        Me.Controls.Add(Me.LblAccion)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Location = New System.Drawing.Point(328, 8)
        Me.PictureBox3.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PictureBox3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(488, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PictureBox1)
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(648, 8)
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Text = "Label12"
        Me.Controls.Add(Me.Label12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Location = New System.Drawing.Point(808, 8)
        Me.PictureBox2.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PictureBox2)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.Location = New System.Drawing.Point(968, 8)
        Me.TabControlOpc.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TabControlOpc)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Location = New System.Drawing.Point(8, 34)
        Me.TPGeneral.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TPGeneral)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(168, 34)
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "Label6"
        Me.Controls.Add(Me.Label6)
        Me.ComboInforme.Name = "ComboInforme"
        Me.ComboInforme.Location = New System.Drawing.Point(328, 34)
        Me.ComboInforme.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.ComboInforme)
        Me.PanelClase.Name = "PanelClase"
        Me.PanelClase.Location = New System.Drawing.Point(488, 34)
        Me.PanelClase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelClase)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Location = New System.Drawing.Point(648, 34)
        Me.TxtClase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtClase)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(808, 34)
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.Location = New System.Drawing.Point(968, 34)
        Me.TxtNombrePpto.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNombrePpto)
        Me.ButtonAyudaPpto.Name = "ButtonAyudaPpto"
        Me.ButtonAyudaPpto.Location = New System.Drawing.Point(8, 60)
        Me.ButtonAyudaPpto.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaPpto.Text = "ButtonAyudaPpto"
        Me.Controls.Add(Me.ButtonAyudaPpto)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.Location = New System.Drawing.Point(168, 60)
        Me.TxtNroPpto.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNroPpto)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(328, 60)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        Me.PanelArea.Name = "PanelArea"
        Me.PanelArea.Location = New System.Drawing.Point(488, 60)
        Me.PanelArea.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelArea)
        Me.ButtonAyudaArea.Name = "ButtonAyudaArea"
        Me.ButtonAyudaArea.Location = New System.Drawing.Point(648, 60)
        Me.ButtonAyudaArea.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaArea.Text = "ButtonAyudaArea"
        Me.Controls.Add(Me.ButtonAyudaArea)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(808, 60)
        Me.TxtCodigoArea.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(968, 60)
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(8, 86)
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaClase.Text = "ButtonAyudaClase"
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Location = New System.Drawing.Point(168, 86)
        Me.TxtIdPpto.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtIdPpto)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Location = New System.Drawing.Point(328, 86)
        Me.TxtNombreClase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.Location = New System.Drawing.Point(488, 86)
        Me.TxtNombreArea.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNombreArea)
        Me.PanelPartida.Name = "PanelPartida"
        Me.PanelPartida.Location = New System.Drawing.Point(648, 86)
        Me.PanelPartida.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelPartida)
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.Location = New System.Drawing.Point(808, 86)
        Me.TxtNombrePartida.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtNombrePartida)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Location = New System.Drawing.Point(968, 86)
        Me.TxtPartida.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtPartida)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        Me.PanelNivelClase.Name = "PanelNivelClase"
        Me.PanelNivelClase.Location = New System.Drawing.Point(168, 112)
        Me.PanelNivelClase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelNivelClase)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(328, 112)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        Me.ComboNivelClase.Name = "ComboNivelClase"
        Me.ComboNivelClase.Location = New System.Drawing.Point(488, 112)
        Me.ComboNivelClase.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.ComboNivelClase)
        Me.PanelOpcPpto.Name = "PanelOpcPpto"
        Me.PanelOpcPpto.Location = New System.Drawing.Point(648, 112)
        Me.PanelOpcPpto.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelOpcPpto)
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(808, 112)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "Label8"
        Me.Controls.Add(Me.Label8)
        Me.ComboMoneda.Name = "ComboMoneda"
        Me.ComboMoneda.Location = New System.Drawing.Point(968, 112)
        Me.ComboMoneda.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.ComboMoneda)
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(8, 138)
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Text = "Label7"
        Me.Controls.Add(Me.Label7)
        Me.ComboOpcPartida.Name = "ComboOpcPartida"
        Me.ComboOpcPartida.Location = New System.Drawing.Point(168, 138)
        Me.ComboOpcPartida.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.ComboOpcPartida)
        Me.PanelTipo.Name = "PanelTipo"
        Me.PanelTipo.Location = New System.Drawing.Point(328, 138)
        Me.PanelTipo.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PanelTipo)
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(488, 138)
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "Label9"
        Me.Controls.Add(Me.Label9)
        Me.ComboTipoInf.Name = "ComboTipoInf"
        Me.ComboTipoInf.Location = New System.Drawing.Point(648, 138)
        Me.ComboTipoInf.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.ComboTipoInf)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.Location = New System.Drawing.Point(808, 138)
        Me.TxtIdDet.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtIdDet)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Location = New System.Drawing.Point(968, 138)
        Me.ButtonAyuda.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyuda.Text = "ButtonAyuda"
        Me.Controls.Add(Me.ButtonAyuda)
        Me.PnlTituloPresMop.Name = "PnlTituloPresMop"
        Me.PnlTituloPresMop.Location = New System.Drawing.Point(8, 164)
        Me.PnlTituloPresMop.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PnlTituloPresMop)
        Me.TxtTituloSuperior.Name = "TxtTituloSuperior"
        Me.TxtTituloSuperior.Location = New System.Drawing.Point(168, 164)
        Me.TxtTituloSuperior.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtTituloSuperior)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(328, 164)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Text = "Label10"
        Me.Controls.Add(Me.Label10)
        Me.TxtRepresentante.Name = "TxtRepresentante"
        Me.TxtRepresentante.Location = New System.Drawing.Point(488, 164)
        Me.TxtRepresentante.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.TxtRepresentante)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(648, 164)
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Text = "Label11"
        Me.Controls.Add(Me.Label11)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Location = New System.Drawing.Point(808, 164)
        Me.ButtonImprimir1.Size = New System.Drawing.Size(150, 20)
        Me.ButtonImprimir1.Text = "ButtonImprimir1"
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.ClientSize = New System.Drawing.Size(1020, 204)
        Me.Name = "FormInfPresupuesto"
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


    ''' <summary>
    ''' Opens on the budget the caller passes (id, number and name) and fills the report choices.
    ''' </summary>
    Private Sub FormInfPresupuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtIdPpto.Text = VELTEVIK_LlaveActual
        TxtNroPpto.Text = VELTEVIK_LlaveActual2
        TxtNombrePpto.Text = VELTEVIK_LlaveActual3
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtNombrePartida.Text = ""
        ' Assigning the Integer 0 compiles only because Option Strict is Off, and the text becomes
        ' "0".
        TxtIdDet.Text = 0
        TxtClase.Text = ""
        TxtNombreClase.Text = ""

        ' Clearing first keeps the lists from doubling if Load runs again on the same instance.
        ComboInforme.Items.Clear()
        ComboInforme.Items.Add("Presupuesto Resumido (Nivel Areas)")
        ComboInforme.Items.Add("Presupuesto Detallado (Nivel Partidas)")
        ComboInforme.Items.Add("Presupuesto Detallado (Nivel Partidas MOP)")
        ComboInforme.Items.Add("Presupuesto Desglosado")
        ComboInforme.Items.Add("Presupuesto Clasificado")
        ComboInforme.Items.Add("Precios Unitarios")
        ComboInforme.Items.Add("Recursos del Presupuesto por Clases")
        ComboInforme.Items.Add("Recursos del Presupuesto y sus Actividades")
        ComboInforme.Items.Add("Recursos por Actividad. Total Obra")
        ComboInforme.Items.Add("Recursos por Actividad. Precios")
        ComboInforme.Items.Add("Comparacion de Presupuestos (Original-Trabajo)")
        ' The list has eleven fixed entries, so index 0 always exists and the first report is
        ' preselected.
        ComboInforme.SelectedIndex = 0

        ComboTipoInf.Items.Clear()
        For Each xTipo As String In New String() {"Formato clasico", "Formato MOP", "Formato MOP Global", "Formato MOP Global2", "Formato MOP2", "Formato MOP3", "Formato MOP4", "Formato Prop.Mun.", "Nivel Area", "Nivel Partida", "Nivel Recurso"}
            ComboTipoInf.Items.Add(xTipo)
        Next
        ComboTipoInf.SelectedIndex = 0

        ComboOpcPartida.Items.Clear()
        ComboOpcPartida.Items.Add("Codigo")
        ComboOpcPartida.Items.Add("Item")
        ComboOpcPartida.SelectedIndex = 0

        ComboNivelClase.Items.Clear()
        ' The items are the Integers 1 to 5, not strings, so SelectedIndex 0 selects the value 1.
        For xNivel As Integer = 1 To 5
            ComboNivelClase.Items.Add(xNivel)
        Next
        ComboNivelClase.SelectedIndex = 0

        ' Runs last because Lee_Presupuesto reads TxtIdPpto, which is set above.
        Lee_Presupuesto()
    End Sub

    ''' <summary>
    ''' The currencies and the net split of the budget in TxtIdPpto.
    ''' </summary>
    Private Sub Lee_Presupuesto()
        ' The base currency VELTEVIK_Moneda is always added first, so index 0 selects it even when
        ' no budget row is read.
        ComboMoneda.Items.Clear()
        ComboMoneda.Items.Add(VELTEVIK_Moneda)
        wreparteneto = "No"
        ' Val reads only the leading number, so "" or "abc" gives 0 and skips the query, while
        ' "12abc" gives 12.
        If Val(TxtIdPpto.Text) <> 0 Then
            ' The connection must be open before the command runs on Conn, which this form does
            ' not declare.
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_obrapresup_editar @IdPpto", Conn)
            ' The id is sent as a parameter, typed from the Double that Val returns, rather than
            ' spliced into the SQL text.
            Cmd.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
            Dim Dr As SqlDataReader = Cmd.ExecuteReader
            ' Only the first row is used. With no row, wreparteneto stays "No" and the list keeps
            ' one currency.
            If Dr.Read Then
                ' A DBNull becomes "" and therefore "No". Only the exact value "Si" yields "Si",
                ' and any other text yields "No".
                wreparteneto = IIf(IIf(DBNull.Value.Equals(Dr("ReparteNeto")), "", Dr("ReparteNeto")) = "Si", "Si", "No")
                Dim xMoneda2 As String = IIf(DBNull.Value.Equals(Dr("Moneda2")), "", Dr("Moneda2"))
                ' A second currency is added only when it is non-empty and differs from the base
                ' one, so the list never holds the same name twice.
                If xMoneda2 <> "" And xMoneda2 <> VELTEVIK_Moneda Then ComboMoneda.Items.Add(xMoneda2)
            End If
            ' The reader is closed before Cierra_Coneccion, so Conn is not left with an open
            ' reader.
            Dr.Close()
            Cierra_Coneccion()
        End If
        ComboMoneda.SelectedIndex = 0
    End Sub

    Private Sub FormInfPresupuesto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, not when the text changes, so an id edited while the form has
        ' focus updates the buttons only the next time it is activated. For example, an empty id
        ' gives Val 0 and disables both buttons.
        ButtonImprimir.Enabled = (Val(TxtIdPpto.Text) <> 0)
        ButtonImprimir1.Enabled = (Val(TxtIdPpto.Text) <> 0)
    End Sub

    Private Sub FormInfPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on each close request, whatever triggered it.
        ClearMemory()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Each button calls its own routine, Imprimir here and Imprimir1 below, and both are gated
        ' by the same id check in the Activated handler.
        Imprimir()
    End Sub

    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
        Imprimir1()
    End Sub

End Class
