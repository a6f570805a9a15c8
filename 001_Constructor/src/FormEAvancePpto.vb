' Records the progress of a budget advance, identified by TxtIdAvance, against a whole area, a
' line item (partida) within an area, or a single resource row of DGVRecursos. It also opens
' related screens and prints result reports. Every progress entry takes the same path:
' Pide_Cantidad asks for a number, Grabar_Avance saves it through a stored procedure, and then
' Llena_Campos(0) and Suma() reload the grid and totals. Other forms get their arguments through
' the shared VELTEVIK_ globals, which must be set before ShowDialog, and some return values in
' those globals after the dialog closes. Crystal reports take their logon and filters from the
' same globals and from this form's controls.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Grid columns that come in pairs, a name and the same name with an O suffix, hold two figures
    ''' per concept, matching the W and O text boxes filled in DGVRecursos_SelectionChanged.
    ''' </summary>
    Friend WithEvents SubTArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValorO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEsperado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonVerPptoW As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoO As System.Windows.Forms.Button
    Friend WithEvents ButtonCargarAvance As System.Windows.Forms.Button
    Friend WithEvents ButtonDuplicar As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents DTPFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckGastoGen As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

#Region "Declaraciones generales"
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Public so other code can read it; it is set to "0" by ButtonBuscar and to a row's
    ''' IdAvanceDet before a resource save or before the expense screen opens.
    ''' </summary>
    Public KeyBuscar As String
    Public nnivel As String
#End Region


    ''' <summary>
    ''' Saves one manual advance through TORVEREX_obraavancedet_GrabarAvanceManual, as the
    ''' advance screen with area entry does, and reloads the lines and totals.
    ''' </summary>
    Private Sub Grabar_Avance(ByVal vArea As String, ByVal vPartida As String, ByVal vIdDet As Long, ByVal vIdRec As String, ByVal vIdAnalisis As Long, ByVal vCantidad As Double, ByVal vTipo As String)
        Try
            ' Opens the shared Conn that the command below runs on; Cierra_Coneccion is reached
            ' only when no exception is raised.
            Abre_Coneccion(False)
            Dim CMD4 As New SqlCommand("TORVEREX_obraavancedet_GrabarAvanceManual", Conn)
            CMD4.CommandType = CommandType.StoredProcedure
            ' SqlCommand.CommandTimeout is in seconds, so the procedure may run for a long time
            ' before timing out.
            CMD4.CommandTimeout = 15000
            ' Val returns 0 for an empty or non-numeric id, so the procedure then receives advance
            ' 0.
            CMD4.Parameters.Add("@IdAvance", SqlDbType.BigInt).Value = Val(TxtIdAvance.Text)
            ' Callers fill only the keys that fit vTipo: "AREA" sends blank partida and zero ids,
            ' "PARTIDA" adds the partida, and "RECURSO" sends every key of the grid row.
            CMD4.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = vArea
            CMD4.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = vPartida
            CMD4.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = vIdDet
            CMD4.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = vIdRec
            CMD4.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = vIdAnalisis
            ' Money holds four decimals, so a quantity divided by CantPartida is rounded to four
            ' places when it is stored.
            CMD4.Parameters.Add("@cantidad", SqlDbType.Money).Value = vCantidad
            CMD4.Parameters.Add("@Tipo", SqlDbType.VarChar, 15).Value = vTipo
            CMD4.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The reload runs even after a failed save, so the grid and totals always show what is
        ' stored.
        Llena_Campos(0)
        Suma()
    End Sub

    ''' <summary>
    ''' Asks for a quantity of progress; returns -1 when none (or not a number) is given.
    ''' </summary>
    Private Function Pide_Cantidad(ByVal vTitulo As String) As Double
        Dim xTexto As String = InputBox("Cantidad de Avance " & vTitulo, "Avance")
        ' -1 is the "no value" sentinel, which callers test with < 0. "0" is accepted and saved as
        ' zero progress, while an empty or cancelled box and "abc" both return -1. IsNumeric and
        ' CDbl follow the current culture's decimal separator.
        If xTexto = "" OrElse Not IsNumeric(xTexto) Then Return -1
        Return CDbl(xTexto)
    End Function

    Private Sub ButtonAvanceArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvanceArea.Click
        ' Both checks are needed: SelectedValue is Nothing with no selection, and its text can be
        ' empty.
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        Dim xCant As Double = Pide_Cantidad("del Area " & ListBArea.Text)
        If xCant < 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        ' Area-level progress is saved with no partida or resource keys.
        Grabar_Avance(ListBArea.SelectedValue.ToString, "", 0, "", 0, xCant, "AREA")
    End Sub

    Private Sub ButtonAvancePartidaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvancePartidaA.Click
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        If ListBPartida.SelectedValue Is Nothing OrElse ListBPartida.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar una Partida") : Exit Sub
        ' The quantity is already in area units, so it is saved as typed, with no conversion.
        Dim xCant As Double = Pide_Cantidad("(en unidades del Area) de " & ListBPartida.Text)
        If xCant < 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        Grabar_Avance(ListBArea.SelectedValue.ToString, ListBPartida.SelectedValue.ToString, 0, "", 0, xCant, "PARTIDA")
    End Sub

    ''' <summary>
    ''' Progress of a line item in its own units, saved in area units through the line item's
    ''' quantity per area shown in the grid.
    ''' </summary>
    Private Sub ButtonAvancePartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvancePartida.Click
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        If ListBPartida.SelectedValue Is Nothing OrElse ListBPartida.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar una Partida") : Exit Sub
        Dim xCantPartida As Double = 0
        ' Takes CantPartida from the first grid row with the selected area and partida; later rows
        ' with the same pair are not read.
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            If Fila.Cells("CodigoArea").Value & "" = ListBArea.SelectedValue.ToString And Fila.Cells("Partida").Value & "" = ListBPartida.SelectedValue.ToString Then xCantPartida = Val(Fila.Cells("CantPartida").Value & "") : Exit For
        Next
        ' Stops both when no row matched and when the quantity is zero, which keeps the division
        ' below from dividing by zero.
        If xCantPartida = 0 Then MsgBox("Partida sin cantidad en el Area.") : Exit Sub
        Dim xCant As Double = Pide_Cantidad("(en unidades de la Partida) de " & ListBPartida.Text)
        If xCant < 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        ' Converts line-item units to area units. Example: CantPartida 20 and 5 typed gives 5 / 20
        ' = 0.25 saved as area progress.
        Grabar_Avance(ListBArea.SelectedValue.ToString, ListBPartida.SelectedValue.ToString, 0, "", 0, xCant / xCantPartida, "PARTIDA")
    End Sub

    Private Sub ButtonAvanceBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvanceBorrar.Click
        If MsgBox("¿ Borrar el avance ingresado ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            ' Runs the procedure as a text "exec" statement; AddWithValue takes its SQL type from
            ' the Double that Val returns.
            Dim Cmm As New SqlCommand("exec TORVEREX_obraavancedet_BorrarAvanceManual @IdAvance", Conn)
            Cmm.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
            ' The reload below runs whether or not the delete succeeded.
            Cmm.CommandTimeout = 15000
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Llena_Campos(0)
        Suma()
    End Sub

    ''' <summary>
    ''' A resource row's progress (area or line-item units) typed in the grid is saved for it.
    ''' </summary>
    Private Sub DGVRecursos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellClick
        ' Header clicks report index -1, so they are ignored here.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim xColumna As String = DGVRecursos.Columns(e.ColumnIndex).Name
        ' Only the two progress columns open the quantity prompt; clicks on any other cell do
        ' nothing.
        If xColumna <> "CantEjecArea" And xColumna <> "CantEjecPartida" Then Exit Sub
        Dim i As Integer = e.RowIndex
        Dim xCantPartida As Double = Val(DGVRecursos.Item("CantPartida", i).Value & "")
        ' The prompt text tells the user which unit is expected, so it matches the conversion
        ' applied below.
        Dim xCant As Double = Pide_Cantidad(IIf(xColumna = "CantEjecArea", "(en unidades del Area) de ", "(en unidades de la Partida) de ") & DGVRecursos.Item("NombreRec", i).Value)
        ' A cancelled or non-numeric entry exits silently here, unlike the buttons, which show a
        ' message.
        If xCant < 0 Then Exit Sub
        If xColumna = "CantEjecPartida" Then
            If xCantPartida = 0 Then MsgBox("Partida sin cantidad en el Area.") : Exit Sub
            ' Same conversion as ButtonAvancePartida: CantPartida 4 and 2 typed saves 0.5 in area
            ' units.
            xCant = xCant / xCantPartida
        End If
        ' KeyBuscar takes the row's IdAvanceDet before the save and reload inside Grabar_Avance
        ' run.
        KeyBuscar = DGVRecursos.Item("IdAvanceDet", i).Value & ""
        ' IdDet, IdRec and IdAnalisis of the row identify the resource line, and vTipo "RECURSO"
        ' makes the procedure use them.
        Grabar_Avance(DGVRecursos.Item("CodigoArea", i).Value & "", DGVRecursos.Item("Partida", i).Value & "", Val(DGVRecursos.Item("IdDet", i).Value & ""), DGVRecursos.Item("IdRec", i).Value & "", Val(DGVRecursos.Item("IdAnalisis", i).Value & ""), xCant, "RECURSO")
    End Sub

    Private Sub DGVRecursos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.SelectionChanged
        ' CurrentCell is Nothing when the grid is empty or being refilled.
        If DGVRecursos.CurrentCell Is Nothing Then Exit Sub
        Dim i As Integer = DGVRecursos.CurrentCell.RowIndex
        TxtArea.Text = DGVRecursos.Item("NombreArea", i).Value & ""
        TxtPartida.Text = DGVRecursos.Item("NombrePartida", i).Value & ""
        TxtRecurso.Text = DGVRecursos.Item("NombreRec", i).Value & ""
        ' Val turns blank or DBNull cells (made "" by & "") into 0. "N2" gives two decimals with
        ' the current culture's separators, so 1234.5 shows as 1,234.50 under en-US.
        TxtCantAreaW.Text = Val(DGVRecursos.Item("CantArea", i).Value & "").ToString("N2")
        TxtCantAreaO.Text = Val(DGVRecursos.Item("CantAreaO", i).Value & "").ToString("N2")
        TxtCantParW.Text = Val(DGVRecursos.Item("CantPartida", i).Value & "").ToString("N2")
        TxtCantParO.Text = Val(DGVRecursos.Item("CantPartidaO", i).Value & "").ToString("N2")
        TxtCantRecW.Text = Val(DGVRecursos.Item("CantRec", i).Value & "").ToString("N2")
        TxtCantRecO.Text = Val(DGVRecursos.Item("CantRecO", i).Value & "").ToString("N2")
        TxtPrecioRecW.Text = Val(DGVRecursos.Item("PrecRec", i).Value & "").ToString("N2")
        TxtPrecioRecO.Text = Val(DGVRecursos.Item("PrecRecO", i).Value & "").ToString("N2")
        TxtValorAreaW.Text = Val(DGVRecursos.Item("SubTArea", i).Value & "").ToString("N2")
        TxtValorAreaO.Text = Val(DGVRecursos.Item("SubTAreaO", i).Value & "").ToString("N2")
        TxtCantObraW.Text = Val(DGVRecursos.Item("CantTotPpto", i).Value & "").ToString("N2")
        TxtTotalObraW.Text = Val(DGVRecursos.Item("ValTotPpto", i).Value & "").ToString("N2")
    End Sub

    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBArea.SelectedIndexChanged
        ' While the list is being bound, SelectedValue can still be the DataRowView item rather
        ' than the key, and loading partidas from it would be wrong.
        If ListBArea.SelectedValue Is Nothing OrElse TypeOf ListBArea.SelectedValue Is DataRowView Then Exit Sub
        Llena_Partidas()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' Resets the search key before reloading the grid.
        KeyBuscar = "0"
        Llena_Campos(0)
        Suma()
    End Sub

    Private Sub ButtonBuscarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarPartida.Click
        ' Unlike the save buttons, an empty-string value passes this check.
        If ListBArea.SelectedValue Is Nothing Then MsgBox("Debe Selecionar un Area") : Exit Sub
        Llena_Partidas()
    End Sub

    Private Sub ButtonUtil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUtil.Click
        Dim f As New FormUtilAvancePpto
        f.ShowDialog()
        ' The reload after the modal dialog closes picks up whatever the utility screen changed.
        Llena_Campos(0)
        Suma()
    End Sub

    Private Sub ButtonPptoWConsumo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPptoWConsumo.Click
        Dim f As New FormInfConsumos
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' A resource code typed in the search box brings its name.
    ''' </summary>
    Private Sub TxtBIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBIdRec.LostFocus
        ' An empty code leaves the name box untouched and skips the query.
        If TxtBIdRec.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_mrecursos_editar @Cliente,@Empresa,@IdRec", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdRec", TxtBIdRec.Text)
        Dim Dr As SqlDataReader = Cmd.ExecuteReader
        ' Only the first returned row is read. With no row, the previous name stays in
        ' TxtBNombreRec, and a DBNull name becomes "".
        If Dr.Read Then TxtBNombreRec.Text = IIf(IsDBNull(Dr("Nombre")), "", Dr("Nombre"))
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonSalBodega_Click(sender As Object, e As EventArgs) Handles ButtonSalBodega.Click
        Dim formulario As FormEBodSalida
        formulario = New FormEBodSalida
        ' The VELTEVIK_ globals are set before ShowDialog because the opened form reads them as its
        ' arguments.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Salida Bodega"
        VELTEVIK_LlaveActual3 = ""
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonKardex_Click(sender As Object, e As EventArgs) Handles ButtonKardex.Click
        Dim formulario As FormGRecursosKardex
        formulario = New FormGRecursosKardex

        ' Requires a current cell that is also selected; the row's IdRec is then handed to the
        ' kardex screen through VELTEVIK_LlaveActual.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = ""
                formulario.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim crinforme As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formulario As FormInformes
        formulario = New FormInformes

        ' The report file is chosen by the exact text of ComboInformes, among area, partida or
        ' resource results.
        If ComboInformes.Text = "E.Resultado Area" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoA.rpt")
        ElseIf ComboInformes.Text = "E.Resultado Partida" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoP.rpt")
        ElseIf ComboInformes.Text = "E.Resultado Recurso" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoR.rpt")
        End If

        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim conexion As New CrystalDecisions.Shared.ConnectionInfo
        Dim infoconexion As CrystalDecisions.Shared.TableLogOnInfo
        ' Every report table gets the server, database and user from the shared connection
        ' globals. Its Location is rewritten to database.dbo.table, so the report reads from the
        ' database this program is connected to.
        crinforme.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        For Each tabla In crinforme.Database.Tables
            conexion.ServerName = VELTEVIK_Conn_ftp
            conexion.DatabaseName = VELTEVIK_Conn_bdatos
            conexion.UserID = VELTEVIK_Conn_usuario
            conexion.Password = VELTEVIK_Conn_clave
            infoconexion = tabla.LogOnInfo
            infoconexion.ConnectionInfo = conexion
            tabla.ApplyLogOnInfo(infoconexion)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        ' Report filters come from the form: the advance id, the selected area and partida values,
        ' and the resource code and name in the search boxes.
        crinforme.SetParameterValue("@IdAvance", Val(TxtIdAvance.Text))
        crinforme.SetParameterValue("@CodigoArea", ListBArea.SelectedValue)
        crinforme.SetParameterValue("@Partida", ListBPartida.SelectedValue)
        crinforme.SetParameterValue("@IdRec", TxtBIdRec.Text)
        crinforme.SetParameterValue("@NombreRec", TxtBNombreRec.Text)

        ' VB converts True to -1 with CInt, so a checked box sends -1 and an unchecked one sends
        ' 0.
        crinforme.SetParameterValue("@Material", CInt(CheckMaterial.Checked))
        crinforme.SetParameterValue("@Maquinaria", CInt(CheckMaquinaria.Checked))
        crinforme.SetParameterValue("@ManoObra", CInt(CheckManoObra.Checked))
        crinforme.SetParameterValue("@Subcontrato", CInt(CheckSubcontrato.Checked))
        crinforme.SetParameterValue("@Herramienta", CInt(CheckHerramienta.Checked))
        crinforme.SetParameterValue("@ConsumoMas", CInt(CheckConsumoMas.Checked))
        crinforme.SetParameterValue("@ConsumoMenos", CInt(CheckConsumoMenos.Checked))
        crinforme.SetParameterValue("@Orden", ComboOrden.Text)
        crinforme.SetParameterValue("@GastoGeneral", CInt(CheckGastoGen.Checked))

        ' The configured report is shown in the modal viewer of FormInformes.
        formulario.CrystalReportViewer1.ReportSource = crinforme
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonDocGasto_Click(sender As Object, e As EventArgs) Handles ButtonDocGasto.Click
        Dim formulario As FormEAvancePptoVerGastos

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' The same IdAvanceDet goes into KeyBuscar and VELTEVIK_LlaveActual2 for the expense
                ' screen.
                KeyBuscar = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                formulario = New FormEAvancePptoVerGastos
                VELTEVIK_AccionActual = "Editar"
                ' The expense screen gets the advance id, the row's IdAvanceDet and the mode
                ' "AvancePorGastar" through the globals.
                VELTEVIK_LlaveActual = Val(TxtIdAvance.Text)
                VELTEVIK_LlaveActual2 = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = "AvancePorGastar"
                formulario.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonAyudaRecurso_Click(sender As Object, e As EventArgs) Handles ButtonAyudaRecurso.Click
        Dim formulario As FormBRecursos
        formulario = New FormBRecursos
        ' Clearing the return globals first means that if the picker sets nothing, the search
        ' boxes below receive empty strings rather than values left from an earlier call.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' Passes the first entry of aComboTipoUsoRec to the picker as a resource-use filter.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' After the dialog closes, the chosen code and name are read back from VELTEVIK_varstr1
        ' and VELTEVIK_varstr2.
        TxtBIdRec.Text = VELTEVIK_varstr1
        TxtBNombreRec.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonStockRecursos_Click(sender As Object, e As EventArgs) Handles ButtonStockRecursos.Click
        Dim formulario As FormGRecursosStock
        formulario = New FormGRecursosStock
        ' The stock screen opens in "Buscar" mode, given through VELTEVIK_AccionActual.
        VELTEVIK_AccionActual = "Buscar"
        formulario.ShowDialog()
    End Sub

End Class
