' Lets the user pick one of six sales or delivery-guide reports, a date range and, for some
' reports, a person by RUT, then opens a Reporting dialog for that report. The position of each
' entry in ComboTipo is the key shared by every method: Inicia_campos adds them in a fixed order,
' ComboTipo_SelectedIndexChanged uses the index to enable or clear the person fields, and Imprimir
' uses it to pick the report name and its extra parameter. Company, work, client and default date
' come from VELTEVIK_ globals, which also carry the chosen person back from FormBPersonas.
Imports System.Data.OleDb
Imports Infragistics.Excel
Public Class FormInfVentasGuias


    Private Sub FormInfVentasGuias_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfVentasGuias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicia_campos()
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim FormBuscarPersona As New FormBPersonas
        ' The globals are reset before the modal search opens because the result is read back from
        ' them afterwards; if nothing is chosen, the ID becomes 0 and the RUT and name become
        ' empty.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        FormBuscarPersona.ShowDialog()
        txtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1 ' Codigo rut completo con guion
        TxtNombre.Text = VELTEVIK_varstr2

    End Sub


    Private Sub Inicia_campos()
        TxtRut.Enabled = False
        ButtonAyudaPersona.Enabled = False
        TxtRut.Text = ""
        ' Keep this order: indices 0 to 5 are matched by number in Imprimir and
        ' ComboTipo_SelectedIndexChanged, so inserting or moving an entry changes which report
        ' runs.
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Resumen de ventas")
        ComboTipo.Items.Add("Resumen de ventas entidad")
        ComboTipo.Items.Add("Control de guías por fecha")
        ComboTipo.Items.Add("Detalle de Notas de venta")
        ComboTipo.Items.Add("Resumen Fletes")
        ComboTipo.Items.Add("Guias Anuladas")
        DTPFechaInicio.Value = VELTEVIK_Fecha
        DTPFechaHasta.Value = VELTEVIK_Fecha

    End Sub


    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()
        '*****************************************************************************
        ' Acciones del botón imprimir del formulario
        '*****************************************************************************
        Try
            Dim objrep As New Reporting(VELTEVIK_Cliente)
            ' With no selection (index -1) no branch matches, and the code still goes on to build
            ' parameters.
            If ComboTipo.SelectedIndex = 0 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenVentas")
            End If
            If ComboTipo.SelectedIndex = 1 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenVentasEntidad")
            End If
            If ComboTipo.SelectedIndex = 2 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenVentasDiarias")
            End If
            If ComboTipo.SelectedIndex = 3 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenNegocio")
            End If
            If ComboTipo.SelectedIndex = 4 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenFletes")
            End If
            If ComboTipo.SelectedIndex = 5 Then
                objrep.BuscaReporte(VELTEVIK_Empresa, "ResumenGuiasNulas")
            End If
            ' Each parameter is a name, a value and a flag; because p is List(Of String), the
            ' Boolean False is stored as the text "False".
            Dim parametros As New ArrayList
            Dim p As List(Of String)
            p = New List(Of String)
            p.Add("Empresa")
            p.Add(VELTEVIK_Empresa)
            p.Add(False)
            parametros.Add(p)
            p = New List(Of String)
            p.Add("Obra")
            p.Add(VELTEVIK_Obra)
            p.Add(False)
            parametros.Add(p)
            p = New List(Of String)
            p.Add("Desde")
            ' The dates are passed as the pickers' displayed text, not as Date values.
            p.Add(DTPFechaInicio.Text)
            p.Add(False)
            parametros.Add(p)
            p = New List(Of String)
            p.Add("Hasta")
            p.Add(DTPFechaHasta.Text)
            p.Add(False)
            parametros.Add(p)
            ' Only some reports take a person. Index 1 or 3 adds "Rut", and index 2 or 5 adds
            ' "RUTRecep". For example, index 2 sends five parameters: Empresa, Obra, Desde, Hasta
            ' and RUTRecep. Indices 0 and 4 send only the first four.
            If ComboTipo.SelectedIndex = 1 Or ComboTipo.SelectedIndex = 3 Then
                p = New List(Of String)
                p.Add("Rut")
                p.Add(TxtRut.Text)
                p.Add(False)
                parametros.Add(p)
            End If
            If ComboTipo.SelectedIndex = 2 Or ComboTipo.SelectedIndex = 5 Then
                p = New List(Of String)
                p.Add("RUTRecep")
                p.Add(TxtRut.Text)
                p.Add(False)
                parametros.Add(p)
            End If
            objrep.CargaParametros(parametros)
            objrep.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ComboTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipo.SelectedIndexChanged

        ' Index 0 clears the person and disables the fields. Index 1 enables them but keeps any
        ' person already chosen. Indices 2, 3 and 5 clear and enable them. Index 4 disables them
        ' without clearing the text.
        If ComboTipo.SelectedIndex = 0 Then
            TxtRut.Text = ""
            txtIdPer.Text = ""
            TxtNombre.Text = ""
            TxtRut.Enabled = False
            ButtonAyudaPersona.Enabled = False
        End If

        If ComboTipo.SelectedIndex = 1 Then
            TxtRut.Enabled = True
            ButtonAyudaPersona.Enabled = True
        End If

        If ComboTipo.SelectedIndex = 2 Or ComboTipo.SelectedIndex = 3 Or ComboTipo.SelectedIndex = 5 Then
            TxtRut.Text = ""
            txtIdPer.Text = ""
            TxtNombre.Text = ""
            TxtRut.Enabled = True
            ButtonAyudaPersona.Enabled = True
        End If

        If ComboTipo.SelectedIndex = 4 Then ' Resumen Fletes
            TxtRut.Enabled = False
            ButtonAyudaPersona.Enabled = False
        End If
    End Sub

End Class
