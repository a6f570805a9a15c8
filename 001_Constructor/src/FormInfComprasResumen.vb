' Shows one of two purchase summaries through the Reporting class rather than a local Crystal
' file. Load sets the obra and dates from VELTEVIK_ globals. Printing picks a report name, has
' Reporting find it for VELTEVIK_Empresa and passes the parameters as name and value lists.
Option Compare Text

Public Class FormInfComprasResumen

    Private Sub FormInfComprasResumen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfComprasResumen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtObra.Text = VELTEVIK_Obra
        If TxtObra.Text <> "" Then TxtNombreObra.Text = Nombre_de_Obra(TxtObra.Text)
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ' The range defaults to the first of the month of VELTEVIK_Fecha up to VELTEVIK_Fecha.
        DTPDesde.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 1)
        DTPHasta.Value = VELTEVIK_Fecha
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    Private Sub ButtonAyudaObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra.Click
        Dim F As New FormBObras
        ' Clearing both globals lets an empty VELTEVIK_varstr1 after the dialog mean that nothing
        ' was chosen.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtObra.Text = VELTEVIK_varstr1
            TxtNombreObra.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Shows the purchase summary of the report server for the dates given.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If DTPDesde.Value.Date > DTPHasta.Value.Date Then
            MsgBox("La fecha desde no puede ser mayor que la fecha hasta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        Select Case ComboTipoInforme.Text
            Case "Resumen de Compras por Obra"
                wreporte = "ResumenCompras"
            Case "Resumen de Compras por Proveedor"
                wreporte = "ResumenComprasProveedor"
        End Select
        ' Any combo text other than the two summaries stops here.
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        Try
            ' Reporting is built for VELTEVIK_Cliente, and BuscaReporte must run before
            ' CargaParametros and ShowDialog.
            Dim Informe As New Reporting(VELTEVIK_Cliente)
            Informe.BuscaReporte(VELTEVIK_Empresa, wreporte)
            Dim Parametros As New ArrayList
            ' Each parameter is a three-item list of name, value and the text False.
            Parametros.Add(New List(Of String) From {"Empresa", VELTEVIK_Empresa, "False"})
            Parametros.Add(New List(Of String) From {"Obra", TxtObra.Text, "False"})
            ' The dates go as the pickers' display text, not as Date values as in the Crystal
            ' forms.
            Parametros.Add(New List(Of String) From {"Desde", DTPDesde.Text, "False"})
            Parametros.Add(New List(Of String) From {"Hasta", DTPHasta.Text, "False"})
            Informe.CargaParametros(Parametros)
            Informe.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
