' Lets the user choose a date range, a report type and optionally a customer, then opens the
' matching invoice report through Reporting. On load, the dates run from the first of the month of
' VELTEVIK_Fecha to that date. The customer picker exchanges its values through shared globals.
' Option Compare Text makes the string tests here case-insensitive.
Option Compare Text

Public Class FormInfTiposFacturas

    Private Sub FormInfTiposFacturas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfTiposFacturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For example, a VELTEVIK_Fecha of 15 March gives 1 March as the start.
        DTPDesde.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 1)
        DTPHasta.Value = VELTEVIK_Fecha
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim F As New FormBPersonas
        VELTEVIK_varnum1 = 0
        ' These globals are cleared first, so a cancelled pick returns an empty VELTEVIK_varstr1.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        F.ShowDialog()
        ' Only a chosen customer replaces the boxes, so cancelling keeps whatever was typed.
        If VELTEVIK_varstr1 <> "" Then
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Shows the invoice reports of the report server for the dates given.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Only the date parts are compared, so two values on the same day always pass.
        If DTPDesde.Value.Date > DTPHasta.Value.Date Then
            MsgBox("La fecha desde no puede ser mayor que la fecha hasta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' Any text other than these three leaves wreporte empty, which stops the print below.
        Select Case ComboTipoInforme.Text
            Case "Facturas Emitidas"
                wreporte = "FacturasEmitidas"
            Case "Facturas por Cliente"
                wreporte = "FacturasCliente"
            Case "Facturas Anuladas"
                wreporte = "FacturasAnuladas"
        End Select
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        Try
            Dim Informe As New Reporting(VELTEVIK_Cliente)
            Informe.BuscaReporte(VELTEVIK_Empresa, wreporte)
            Dim Parametros As New ArrayList
            ' Each parameter is a list of name, value and "False". Desde and Hasta go as the
            ' pickers' display text, and Rut may be empty.
            Parametros.Add(New List(Of String) From {"Empresa", VELTEVIK_Empresa, "False"})
            Parametros.Add(New List(Of String) From {"Desde", DTPDesde.Text, "False"})
            Parametros.Add(New List(Of String) From {"Hasta", DTPHasta.Text, "False"})
            Parametros.Add(New List(Of String) From {"Rut", TxtRut.Text, "False"})
            Informe.CargaParametros(Parametros)
            Informe.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
