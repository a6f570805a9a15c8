' Windows Forms screen that lists payroll payments for a year and month and turns that selection
' into outputs. The header filters (year, month, variable code, result and payment form) are
' passed to the printed report as parameters. The grid can be exported to a file or double-clicked
' to open the row's record. Values travel to and from other forms through shared VELTEVIK_
' globals, which each handler sets before opening the other form and, for modal forms, reads after
' it closes. The entry chosen in ListBoxNominaGenerar shows or hides the bank-specific inputs and
' decides whether Button1 writes a file.
Imports System.Data.SqlClient
Imports System.data
Imports Excel = Microsoft.Office.Interop.Excel
Imports Constructor.Tools
Imports System.Web.Script.Serialization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERemListadoPago
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Txtano As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCodVar As System.Windows.Forms.Button
    Friend WithEvents TxtCodVar As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboFormapagorem As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCResultado As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBanco As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoX As System.Windows.Forms.ComboBox
    Friend WithEvents DTPFechaPago As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboFormatoBanco As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoNomina As System.Windows.Forms.ComboBox
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCtaCargo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents txtidNomina As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodConvenio As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNomina As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFiniquitados As System.Windows.Forms.CheckBox
    Friend WithEvents lblendoso As System.Windows.Forms.Label
    Friend WithEvents CboTipoEndoso As System.Windows.Forms.ComboBox
    Friend WithEvents cboVirtual As System.Windows.Forms.ComboBox
    Friend WithEvents lblVirtual As System.Windows.Forms.Label
    Friend WithEvents cboValeVista As System.Windows.Forms.ComboBox
    Friend WithEvents lblValeVista As System.Windows.Forms.Label
    Friend WithEvents cboMedioPago As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedioPago As System.Windows.Forms.Label
    Friend WithEvents ListBoxNominaGenerar As System.Windows.Forms.ListBox

    Public KeyBuscar As String
    Public vtipo As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form is disposed even if disposing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The key is set before Show, so the non-modal help form finds it in place; because Show
        ' does not wait, this handler ends while the help form stays open.
        VELTEVIK_LlaveActual = "FormERemListadoPago"
        formulario.Show()
    End Sub

    Private Sub ButtonAyudaCodVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar.Click
        Dim Seleccion As New FormBRemVariables
        ' Both result globals are emptied before the modal dialog opens, so stale values from an
        ' earlier selection cannot be mistaken for a new pick.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = Txtano.Text
        VELTEVIK_LlaveActual3 = ComboMes.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        Seleccion.ShowDialog()
        ' An empty code after the dialog closes means nothing was selected, and the current code
        ' and name are left untouched; otherwise both text boxes take the returned pair together.
        If VELTEVIK_varstr2 <> "" Then
            TxtCodVar.Text = VELTEVIK_varstr2
            TxtNombre.Text = VELTEVIK_varstr1
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        buscarNBco()
    End Sub

    ''' <summary>
    ''' Writes the payroll file in the bank format chosen.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only the exact text "Banco Chile 2" generates a file. Any other entry, including other
        ' Banco de Chile formats that still show the bank fields, only gets the message.
        If ListBoxNominaGenerar.Text = "Banco Chile 2" Then
            GeneraNominaPagoBchile2()
        Else
            MsgBox("Formato de nómina no disponible: " & ListBoxNominaGenerar.Text)
        End If
    End Sub

    ''' <summary>
    ''' The bank's own fields (charge account, agreement, payroll number and the delivery options)
    ''' are asked only for the formats of Banco de Chile, the ones that use them.
    ''' </summary>
    Private Sub ListBoxNominaGenerar_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxNominaGenerar.SelectedValueChanged
        ' Either prefix enables the fields. For example, "Banco Chile 2" matches "Banco Chile" and
        ' shows all sixteen controls, while a name starting with another bank hides them all.
        Dim BancoChile As Boolean = ListBoxNominaGenerar.Text.StartsWith("Chile") Or ListBoxNominaGenerar.Text.StartsWith("Banco Chile")
        ' Labels and their inputs are toggled together, so a hidden field never leaves its caption
        ' behind.
        For Each c As Control In New Control() {Label4, txtCtaCargo, Label7, txtDescrip, Label25, txtCodConvenio, Label8, txtidNomina, lblendoso, CboTipoEndoso, lblMedioPago, cboMedioPago, lblValeVista, cboValeVista, lblVirtual, cboVirtual}
            c.Visible = BancoChile
        Next
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ' Clearing the name first makes a cancelled dialog leave it empty, so the check below
        ' skips the export instead of reusing the previous file name.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                ' The whole grid is exported as displayed, and any failure is reported in a
                ' message box instead of escaping the handler.
                Me.Exportador.Export(Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                MsgBox("Error al Exportar : " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the payroll file (ficha) of the row.
    ''' </summary>
    Private Sub Grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grilla.DoubleClick
        ' Both guards exit quietly: one when no row is active, the other when the current grid
        ' layout has no IdFicha column, which would otherwise make the cell lookup below fail.
        If IsNothing(Grilla.ActiveRow) Then Exit Sub
        If Not Grilla.DisplayLayout.Bands(0).Columns.Exists("IdFicha") Then Exit Sub
        Dim f As New FormERemFicha
        VELTEVIK_AccionActual = "Editar"
        ' The record key reaches the editing form only through this global, so it must be assigned
        ' before ShowDialog.
        VELTEVIK_LlaveActual = Grilla.ActiveRow.Cells("IdFicha").Value
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The detail of the payments of the month by payment form, as listed on the screen.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Try
            rpt.Load(VELTEVIK_RutaInformes & "\Inf_RemListadoPago.rpt")
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim ci As New CrystalDecisions.Shared.ConnectionInfo
            ' Each table in the report gets the configured server, database and credentials, and
            ' its Location is rewritten to database.dbo.table. For example, a table Pagos in
            ' database X becomes X.dbo.Pagos, so the report reads from the configured database
            ' rather than the one it was designed against. One ConnectionInfo object is refilled
            ' with the same values and shared by every table.
            For Each tabla As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                ci.ServerName = VELTEVIK_Conn_ftp
                ci.DatabaseName = VELTEVIK_Conn_bdatos
                ci.UserID = VELTEVIK_Conn_usuario
                ci.Password = VELTEVIK_Conn_clave
                Dim tli As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                tli.ConnectionInfo = ci
                tabla.ApplyLogOnInfo(tli)
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
            Next
            rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rpt.SetParameterValue("@Ano", Txtano.Text)
            rpt.SetParameterValue("@Mes", ComboMes.Text)
            rpt.SetParameterValue("@CodVar", TxtCodVar.Text)
            rpt.SetParameterValue("@Resultado", ComboCResultado.Text.Replace("Todos", ""))
            rpt.SetParameterValue("@FormaPago", ComboFormapagorem.Text)
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
