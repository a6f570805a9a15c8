' Collects a variable code, a date range and two Si/No choices for importing tratos from cost, and
' hands them to FormEVariablesValor through its shared fields before closing itself. On load it
' takes the action, year and month from the VELTEVIK_ globals, locks the month and fills the Si/No
' combos. The variable is picked in FormBRemVariables, opened modally after this form sets the
' VELTEVIK_ globals, and its choice comes back in VELTEVIK_varstr1 and VELTEVIK_varstr2. Values
' are handed over only when a variable is chosen and the start date is not after the end date.
Imports System.Windows.forms
Imports Newtonsoft.Json
Imports System.Data.OleDb
Imports System.Net.Mime.MediaTypeNames
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Newtonsoft
Imports System.Drawing.Printing

Public Class FormERemTratoImportar
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormERemTratoImportar_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormERemTratoImportar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Year and month come from the caller's globals, and the month is then disabled so the
        ' import stays on that period.
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtCodVar.Text = ""
        TxtNombre.Text = ""
        Txtano.Text = VELTEVIK_LlaveActual2
        ComboMes.Text = VELTEVIK_LlaveActual3
        ComboMes.Enabled = False
        Activa_Campos()
    End Sub
    Private Sub Inicia_campos()
        Dim dt As New DataTable
        dt.Columns.Add("mes")
        For i As Integer = 1 To 12
            dt.Rows.Add(i)
        Next i
        ComboMes.DataSource = dt
        ComboMes.DisplayMember = "Mes"
        ComboMes.ValueMember = "Mes"
    End Sub
    Private Sub Activa_Campos()
        ' Only for client GPR are both pickers preset to VELTEVIK_Fecha; otherwise they keep their
        ' existing values.
        If VELTEVIK_Cliente = "GPR" Then
            DTPFecha.Value = VELTEVIK_Fecha
            DTPFechaHasta.Value = VELTEVIK_Fecha
        End If

        ComboIncFiniq.Items.Clear()
        ComboIncFiniq.Items.Add("Si")
        ComboIncFiniq.Items.Add("No")
        ' Both combos default to Si, and their text is passed on unchanged.
        ComboIncFiniq.Text = "Si"

        ComboSobreEsc.Items.Clear()
        ComboSobreEsc.Items.Add("Si")
        ComboSobreEsc.Items.Add("No")
        ComboSobreEsc.Text = "Si"
    End Sub
    Private Sub Llena_Centroresultado()
        Dim Sql As String
        Dim dt As New DataTable
        dt.Columns.Add("cresultado", GetType(String))
        dt.Rows.Add("Todos")
        Sql = "exec TORVEREX_mcresultados_buscar @cliente, @empresa"
        Dim sda As New SqlClient.SqlDataAdapter(Sql, Conn)
        sda.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        sda.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        sda.Fill(dt)
    End Sub
    Private Sub ButtonAyudaCodVar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCodVar.Click
        Dim Form As New FormBRemVariables

        ' The return strings are cleared before ShowDialog, so both text boxes end empty unless
        ' the picker sets them.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = ComboMes.Text
        VELTEVIK_LlaveActual2 = Txtano.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        Form.ShowDialog()

        TxtNombre.Text = VELTEVIK_varstr1
        TxtCodVar.Text = VELTEVIK_varstr2
    End Sub
    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        ' A missing variable is reported before the dates are checked. A range of 10/03 to 05/03
        ' is rejected, while equal dates pass.
        If TxtCodVar.Text.Trim = "" Then
            MsgBox("Debe Seleccionar una Variable para Importar")
        ElseIf DTPFecha.Value > DTPFechaHasta.Value Then
            MessageBox.Show("La Fecha de inicio no puede ser superior a la de fin", "Importar Tratos desde Costo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The code is trimmed, and the name is trimmed and upper-cased.
            FormEVariablesValor.s_TratoCostoCod = TxtCodVar.Text.Trim
            FormEVariablesValor.s_TratoCosto = TxtNombre.Text.Trim.ToUpper
            ' Formats the date alone as exactly 10 characters, as in "dd/MM/yyyy", with the
            ' culture's date separator.
            FormEVariablesValor.s_DesdeFec = DTPFecha.Value.ToString("dd/MM/yyyy")
            FormEVariablesValor.s_HastaFec = DTPFechaHasta.Value.ToString("dd/MM/yyyy")
            FormEVariablesValor.s_ConFiniq = ComboIncFiniq.Text
            FormEVariablesValor.s_sobreesc = ComboSobreEsc.Text
            Me.Close()
        End If
    End Sub
    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Form As New FormAAyuda
        ' The help form is keyed by this form's name through the global.
        VELTEVIK_LlaveActual = "FormERemTratoImportar"
        Form.Show()
    End Sub
End Class
