' Manages a purchase plan: its header is read and saved through stored procedures, and its
' resource lines are loaded into a DataView bound to the DGVRecursos grid. The three class lists
' cascade (level 1 fills level 2, level 2 fills level 3), and their selected values go both to the
' line query and to the printed reports. Buscar_Campos narrows the loaded view in memory, and Suma
' totals whatever rows the grid shows, so the totals follow the current filter. Other screens open
' as modal dialogs and exchange keys through shared VELTEVIK_ globals, which are set before
' ShowDialog and read after it. Each database step opens the shared Conn with Abre_Coneccion and
' closes it with Cierra_Coneccion.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEComprasgestion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The DesignerGenerated attribute marks this class as owned by the Windows Forms designer,
    ''' which rewrites these declarations when the form is edited there, so hand changes to these
    ''' fields can be lost.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid columns are also WithEvents fields, so code can reach them by name and handle their
    ''' events directly. Renaming one breaks every Handles clause or reference to it at compile
    ''' time.
    ''' </summary>
    Friend WithEvents EditClase As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvanceDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proyectado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonInfRecxActiv As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoO As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoW As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaComprado As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaTotPorComprar As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaCostoEsperadoE As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaDiferenciaEx As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckOtros As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These public String fields start as Nothing and nothing here checks them, so code that reads
    ''' them must allow for Nothing until they are assigned.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' This is typed Object so the key can be of any type. Readers must convert it to the key's
    ''' real type, and it is Nothing until set.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Holds the IdAvanceDet of a line to scroll back to after a reload. Llena_Campos ignores it
    ''' when it is "0" or empty, and the grid click and expense buttons set it before opening
    ''' another screen.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' In VB.NET one As clause applies to every name in the list, so both nnivel and xclase are
    ''' String, not Object.
    ''' </summary>
    Public nnivel, xclase As String

    ''' <summary>
    ''' This view is Nothing until it is assigned, so filtering or reading through it before then
    ''' raises NullReferenceException.
    ''' </summary>
    Private miVista As DataView

    ''' <summary>
    ''' Loads the header of the purchase plan (TORVEREX_obraavance_Editar) and, with n = 0, its
    ''' lines for the classes chosen in the three lists (TORVEREX_ComprasGestionDet_buscar) into
    ''' miVista, the view that Buscar_Campos filters.
    ''' </summary>
    Private Sub Llena_Campos(ByVal n As Integer)
        ' Conn stays open for both the header read and the line fill, so the reader is closed
        ' before the adapter uses the same connection.
        Abre_Coneccion(False)
        ' Val returns 0 for empty or non-numeric text, so a new plan with id 0 skips the header
        ' read and keeps whatever the header boxes already hold.
        If Val(TxtIdAvance.Text) <> 0 Then
            Dim Cmd As New SqlCommand("exec TORVEREX_obraavance_Editar @IdAvance", Conn)
            Cmd.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
            Cmd.CommandTimeout = 15000
            Dim Dr As SqlDataReader = Cmd.ExecuteReader()
            If Dr.Read Then
                ' A null column becomes an empty box. For the two dates a null becomes 1 January
                ' 1900, converted from the string when it is assigned to Value.
                TxtNroAvance.Text = IIf(IsDBNull(Dr("NroAvance")) = True, "", Dr("NroAvance"))
                TxtDescripcion.Text = IIf(IsDBNull(Dr("Descripcion")) = True, "", Dr("Descripcion"))
                ComboTipoAct.Text = IIf(IsDBNull(Dr("TipoAct")) = True, "", Dr("TipoAct"))
                DTPFecha.Value = IIf(IsDBNull(Dr("Fecha")) = True, "01/01/1900", Dr("Fecha"))
                DTPFActualiza.Value = IIf(IsDBNull(Dr("FActualiza")) = True, "01/01/1900", Dr("FActualiza"))
            End If
            Dr.Close()
        End If

        ' Any other n refreshes only the header and leaves miVista and the grid unchanged. Every
        ' call in this code passes 0.
        If n = 0 Then
            Dim Adaptador As New SqlDataAdapter("exec TORVEREX_ComprasGestionDet_buscar @IdAvance,@Clase1,@Clase2,@Clase3,@TipoPto", Conn)
            Adaptador.SelectCommand.CommandTimeout = 15000
            Adaptador.SelectCommand.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
            ' With no selection, SelectedValue is Nothing, which VB's string comparison treats as
            ' equal to "". In that case an empty string is sent for that class level.
            Adaptador.SelectCommand.Parameters.AddWithValue("@Clase1", Convert.ToString(IIf(ListBClaseN1.SelectedValue <> "", ListBClaseN1.SelectedValue, "")))
            Adaptador.SelectCommand.Parameters.AddWithValue("@Clase2", Convert.ToString(IIf(ListBClaseN2.SelectedValue <> "", ListBClaseN2.SelectedValue, "")))
            Adaptador.SelectCommand.Parameters.AddWithValue("@Clase3", Convert.ToString(IIf(ListBClaseN3.SelectedValue <> "", ListBClaseN3.SelectedValue, "")))
            ' @TipoPto takes the combo's displayed text, not a bound value.
            Adaptador.SelectCommand.Parameters.AddWithValue("@TipoPto", ComboTipoPto.Text)
            Dim Datos As New DataTable
            Adaptador.Fill(Datos)
            ' Each load replaces the table and view. Any RowFilter set by Buscar_Campos is
            ' dropped, and the grid shows every returned line until the filter is applied again.
            miVista = New DataView(Datos)
            DGVRecursos.DataSource = miVista
        End If
        Cierra_Coneccion()

        ' KeyBuscar being Nothing compares equal to "" here, so an unset key also skips the
        ' scroll.
        If n = 0 And KeyBuscar <> "0" And KeyBuscar <> "" Then
            ' Find only works on the column the view is sorted by, so Sort must be set first. If
            ' KeyBuscar matches the row at index 12 of the sorted view, grid row 12 becomes the
            ' first displayed row, since the grid is bound to this view.
            miVista.Sort = "IdAvanceDet"
            If miVista.Find(KeyBuscar) >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar)
        End If
    End Sub

    ''' <summary>
    ''' Filters the loaded lines by the resource code and name typed and by the cost types checked.
    ''' </summary>
    Private Sub Buscar_Campos()
        ' miVista is Nothing only before the first load. Loading here keeps the RowFilter
        ' assignment below from failing.
        If miVista Is Nothing Then Llena_Campos(0)
        ' The filter always starts with the current plan id. For id 12 and a code of O'R it
        ' becomes "IdAvance=12 and IdRec like '%O''R%'", because quotes are doubled to keep the
        ' filter expression valid.
        Dim sFiltro As String = "IdAvance=" & Val(TxtIdAvance.Text)
        If TxtBIdRec.Text <> "" Then sFiltro = sFiltro & " and IdRec like '%" & Replace(TxtBIdRec.Text, "'", "''") & "%'"
        If TxtBNombreRec.Text <> "" Then sFiltro = sFiltro & " and Nombre like '%" & Replace(TxtBNombreRec.Text, "'", "''") & "%'"
        ' Each checked box appends another "and" clause. Entries 0 to 4 of aTipoCosto supply the
        ' compared values.
        If CheckMaterial.Checked = True Then sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(0) & "'"
        If CheckManoObra.Checked = True Then sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(1) & "'"
        If CheckSubcontrato.Checked = True Then sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(2) & "'"
        If CheckMaquinaria.Checked = True Then sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(3) & "'"
        If CheckHerramienta.Checked = True Then sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(4) & "'"
        ' These two boxes test the sign of the still-to-buy quantity rather than a cost type.
        If CheckConsumoMas.Checked = True Then sFiltro = sFiltro & " and PorComprarCant > 0"
        If CheckConsumoMenos.Checked = True Then sFiltro = sFiltro & " and PorComprarCant < 0"
        ' The filter runs only on rows already in memory; no query is sent, so new database rows
        ' appear only after Llena_Campos.
        miVista.RowFilter = sFiltro
        DGVRecursos.DataSource = miVista
        DGVRecursos.Refresh()
    End Sub

    ''' <summary>
    ''' Adds up the lines shown in the grid: budget, bought, still to buy, projected cost and
    ''' difference.
    ''' </summary>
    Private Sub Suma()
        ' Each total starts at 0.
        Dim xPpto, xComprado, xPorComprar, xProyectado, xDiferencia As Double
        ' Only rows the grid shows are visited, so lines hidden by the current RowFilter are left
        ' out of every total.
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            ' Appending "" turns a null or empty cell into "", which Val reads as 0, so blank
            ' cells add nothing instead of failing.
            xPpto = xPpto + Val(Fila.Cells("PptoValor").Value & "")
            xComprado = xComprado + Val(Fila.Cells("CompradoValor").Value & "")
            xPorComprar = xPorComprar + Val(Fila.Cells("PorComprarValor").Value & "")
            xProyectado = xProyectado + Val(Fila.Cells("Proyectado").Value & "")
            xDiferencia = xDiferencia + Val(Fila.Cells("Diferencia").Value & "")
        Next
        ' "N2" uses the current culture's grouping and two decimals; in en-US, for example, 1234.5
        ' shows as "1,234.50".
        TxtSumaPpto.Text = xPpto.ToString("N2")
        TxtSumaComprado.Text = xComprado.ToString("N2")
        TxtSumaTotPorComprar.Text = xPorComprar.ToString("N2")
        TxtSumaCostoEsperadoE.Text = xProyectado.ToString("N2")
        TxtSumaDiferenciaEx.Text = xDiferencia.ToString("N2")
    End Sub

    ''' <summary>
    ''' Fills the first-level class list for the current VELTEVIK_Cliente and VELTEVIK_Empresa. The
    ''' name is shown and the Clase code is kept as the value.
    ''' </summary>
    Private Sub Llena_ClaseN1()
        Dim da As New SqlDataAdapter("exec TORVEREX_MRecclases_LlenaClaseN1 @Cliente,@Empresa", Conn)
        Dim ds As New DataSet
        Abre_Coneccion(False)
        da.SelectCommand.Connection = Conn
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(ds, "Clase")
        ListBClaseN1.DataSource = ds.Tables("Clase")
        ListBClaseN1.DisplayMember = "Nombre"
        ListBClaseN1.ValueMember = "Clase"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Choosing a first-level class fills the second level, as the resource search does.
    ''' </summary>
    Private Sub ListBClaseN1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBClaseN1.SelectedIndexChanged
        ' Binding a DataSource raises this event before ValueMember is set, while SelectedValue is
        ' still the whole DataRowView. The guard skips that call and calls with no selection, so
        ' the query only runs for a real class code.
        If ListBClaseN1.SelectedValue Is Nothing OrElse TypeOf ListBClaseN1.SelectedValue Is DataRowView Then Exit Sub
        Dim da As New SqlDataAdapter("exec TORVEREX_Mrecclases_LlenaClaseN2 @Clase,@Cliente,@Empresa", Conn)
        Dim ds As New DataSet
        Abre_Coneccion(False)
        da.SelectCommand.Connection = Conn
        ' The code of the chosen first-level class is sent as text to find its second-level
        ' classes.
        da.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN1.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(ds, "Clase")
        ListBClaseN2.DataSource = ds.Tables("Clase")
        ListBClaseN2.DisplayMember = "Nombre"
        ListBClaseN2.ValueMember = "Clase"
        Cierra_Coneccion()
        ' Shows the chosen class's display name (Nombre), not its code.
        TxtClaseN1.Text = ListBClaseN1.Text
    End Sub

    ''' <summary>
    ''' Same steps one level down: a second-level choice fills ListBClaseN3, under the same
    ''' DataRowView guard.
    ''' </summary>
    Private Sub ListBClaseN2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBClaseN2.SelectedIndexChanged
        If ListBClaseN2.SelectedValue Is Nothing OrElse TypeOf ListBClaseN2.SelectedValue Is DataRowView Then Exit Sub
        Dim da As New SqlDataAdapter("exec TORVEREX_MRecclases_LlenaClaseN3 @Clase,@Cliente,@Empresa", Conn)
        Dim ds As New DataSet
        Abre_Coneccion(False)
        da.SelectCommand.Connection = Conn
        da.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN2.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(ds, "Clase")
        ListBClaseN3.DataSource = ds.Tables("Clase")
        ListBClaseN3.DisplayMember = "Nombre"
        ListBClaseN3.ValueMember = "Clase"
        Cierra_Coneccion()
        ' Shows the second-level class's display name.
        TxtClaseN2.Text = ListBClaseN2.Text
    End Sub

    ''' <summary>
    ''' A still-to-buy quantity or price edited in the grid is saved and the totals redone.
    ''' </summary>
    Private Sub DGVRecursos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellValueChanged
        ' Header-row changes come with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim xColumna As String = DGVRecursos.Columns(e.ColumnIndex).Name
        ' Only the two still-to-buy columns trigger a save. Edits to any other column are left
        ' unsaved here.
        If xColumna = "PorComprarCant" Or xColumna = "PorComprarPrecio" Then Grabar_PorComprar()
    End Sub

    Private Sub ButtonActulizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonActulizar.Click
        ' Reloads the lines from the database before totalling, which also clears any RowFilter
        ' set by Buscar_Campos.
        Llena_Campos(0)
        Suma()
    End Sub


    ''' <summary>
    ''' Saves the purchase plan header (TORVEREX_obraavance_Grabar, as the advance screen does);
    ''' a new plan gets its id and number back and loads its lines.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A description is required before anything is sent to the database.
        If TxtDescripcion.Text = "" Then
            MsgBox("Debe ingresar Descripcion.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_obraavance_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 15000
            ' An id of 0 asks the procedure for a new plan; the output parameters below carry back
            ' the id and number it assigns.
            Cmd.Parameters.Add("@IdAvance", SqlDbType.BigInt).Value = Val(TxtIdAvance.Text)
            Cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = TxtObra.Text
            Cmd.Parameters.Add("@NroAvance", SqlDbType.BigInt).Value = Val(TxtNroAvance.Text)
            Cmd.Parameters.Add("@Fecha", SqlDbType.VarChar, 10).Value = DTPFecha.Value
            Cmd.Parameters.Add("@FDesde", SqlDbType.VarChar, 10).Value = DTPFecha.Value
            Cmd.Parameters.Add("@FActualiza", SqlDbType.VarChar, 10).Value = DTPFActualiza.Value
            Cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 50).Value = TxtDescripcion.Text
            Cmd.Parameters.Add("@TipoAct", SqlDbType.VarChar, 50).Value = ComboTipoAct.Text
            Dim PAR11 As SqlParameter = Cmd.Parameters.Add("@IdAvanceAct", SqlDbType.BigInt)
            PAR11.Direction = ParameterDirection.Output
            Dim PAR12 As SqlParameter = Cmd.Parameters.Add("@NroAvanceAct", SqlDbType.BigInt)
            PAR12.Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Output values are copied only when the procedure returns them, so a save that
            ' returns null keeps the id and number on screen.
            If Not IsDBNull(PAR11.Value) AndAlso PAR11.Value IsNot Nothing Then TxtIdAvance.Text = PAR11.Value
            If Not IsDBNull(PAR12.Value) AndAlso PAR12.Value IsNot Nothing Then TxtNroAvance.Text = PAR12.Value
            ' Only the first successful save of a new plan switches to "Editar" and loads the
            ' first-level class list.
            If MOD_AccionActual = "Nuevo" And Val(TxtIdAvance.Text) <> 0 Then
                MOD_AccionActual = "Editar"
                Llena_ClaseN1()
            End If
            Llena_Campos(0)
            Suma()
            ' Activa_Campos gets 3 after a save, 1 for a new plan and 2 for editing.
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Setting the id to 0 before Llena_Campos makes it skip the header read and request lines
        ' for id 0.
        TxtIdAvance.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos(0)
        Suma()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Only an explicit No cancels; Yes deletes the plan with the id currently shown.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_obraavance_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandTimeout = 15000
            Cmd.Parameters.Add("@idavance", SqlDbType.BigInt).Value = Val(TxtIdAvance.Text)
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes after a delete, so the removed plan does not stay on screen.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the plan grouped as ComboInformes says (detailed or summed by class level 1 to 3);
    ''' the "(Export)" choice writes the grid to an Excel file instead.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If ComboInformes.Text = "" Then MsgBox("Debe seleccionar Informe.") : Exit Sub
        ' The level is the last character of the choice once " (Export)" is removed. A choice
        ' ending in "3 (Export)" gives "3".
        Dim xNivel As String = Microsoft.VisualBasic.Right(ComboInformes.Text.Replace(" (Export)", ""), 1)
        If InStr(ComboInformes.Text, "(Export)") > 0 Then
            Dim xArchivo As New SaveFileDialog
            xArchivo.Filter = "Excel|*.xlsx"
            If xArchivo.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The new Grilla is bound to the grid's own DataSource, which is miVista, so the
            ' exported file holds the rows the current filter leaves.
            Dim xGrilla As New Grilla
            xGrilla.DataSource = DGVRecursos.DataSource
            Dim xExportador As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(New System.ComponentModel.Container)
            xExportador.Export(xGrilla, xArchivo.FileName)
            MsgBox("Finalizo Generacion de Archivo.")
            Exit Sub
        End If
        Dim crinforme As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formulario As New FormInformes
        ' The report file name is built from the choice: a choice starting with "Detallado" and
        ' ending in 2 loads Inf_ComprasGestionDet2.rpt from VELTEVIK_RutaInformes, and any other
        ' choice loads the Res variant.
        crinforme.Load(VELTEVIK_RutaInformes & "\Inf_ComprasGestion" & IIf(ComboInformes.Text.StartsWith("Detallado"), "Det", "Res") & xNivel & ".rpt")
        crinforme.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim conexion As New CrystalDecisions.Shared.ConnectionInfo
        ' Each table in the report gets the application's server, database and credentials.
        ' Location is rewritten to database.dbo.table, so the report reads from the configured
        ' database rather than the one saved in the .rpt file.
        For Each tabla As CrystalDecisions.CrystalReports.Engine.Table In crinforme.Database.Tables
            conexion.ServerName = VELTEVIK_Conn_ftp
            conexion.DatabaseName = VELTEVIK_Conn_bdatos
            conexion.UserID = VELTEVIK_Conn_usuario
            conexion.Password = VELTEVIK_Conn_clave
            Dim infoconexion As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
            infoconexion.ConnectionInfo = conexion
            tabla.ApplyLogOnInfo(infoconexion)
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next
        ' These parameters match the line query's id and three class levels. @TipoPto is not
        ' passed to the report.
        crinforme.SetParameterValue("@IdAvance", Val(TxtIdAvance.Text))
        crinforme.SetParameterValue("@Clase1", Convert.ToString(IIf(ListBClaseN1.SelectedValue <> "", ListBClaseN1.SelectedValue, "")))
        crinforme.SetParameterValue("@Clase2", Convert.ToString(IIf(ListBClaseN2.SelectedValue <> "", ListBClaseN2.SelectedValue, "")))
        crinforme.SetParameterValue("@Clase3", Convert.ToString(IIf(ListBClaseN3.SelectedValue <> "", ListBClaseN3.SelectedValue, "")))
        formulario.CrystalReportViewer1.ReportSource = crinforme
        formulario.ShowDialog()
    End Sub

    ''' <summary>
    ''' A click on the class button of a row opens the resource's class screen for it.
    ''' </summary>
    Private Sub DGVRecursos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellClick
        ' Clicks on headers or the row-header column give a negative index and are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If DGVRecursos.Columns(e.ColumnIndex).Name <> "EditClase" Then Exit Sub
        Dim formpre As New FormERecursos
        VELTEVIK_AccionActual = "Editar"
        ' The resource key for FormERecursos is passed in the shared globals, which are set before
        ' the dialog is shown.
        VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", e.RowIndex).Value
        ' Remembering the clicked line lets the reload after the dialog scroll back to it.
        KeyBuscar = DGVRecursos.Item("IdAvanceDet", e.RowIndex).Value & ""
        formpre.ShowDialog()
        ' Reloads and re-totals after the dialog closes, so changes made there appear in the grid.
        Llena_Campos(0)
        Suma()
    End Sub

    Private Sub TxtBIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBIdRec.LostFocus
        ' The lookup runs only when a code was typed. If no resource matches, the name box keeps
        ' its previous text.
        If TxtBIdRec.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_mrecursos_editar @Cliente,@Empresa,@IdRec", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdRec", TxtBIdRec.Text)
        Dim Dr As SqlDataReader = Cmd.ExecuteReader
        ' Only the first returned row is read; a null name clears the box.
        If Dr.Read Then TxtBNombreRec.Text = IIf(IsDBNull(Dr("Nombre")), "", Dr("Nombre"))
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonKardex_Click(sender As Object, e As EventArgs) Handles ButtonKardex.Click
        Dim formulario As FormGRecursosKardex
        formulario = New FormGRecursosKardex

        ' Both a current cell and its selection are required. IdRec is taken from the current row.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' The resource of the current row is passed to the kardex screen. The second key
                ' is cleared so a value left by another screen is not reused.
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

    Private Sub ButtonDocGasto_Click(sender As Object, e As EventArgs) Handles ButtonDocGasto.Click
        Dim formulario As FormEAvancePptoVerGastos

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' The same IdAvanceDet goes into KeyBuscar and VELTEVIK_LlaveActual2 for the expense
                ' screen.
                KeyBuscar = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                formulario = New FormEAvancePptoVerGastos
                VELTEVIK_AccionActual = "Editar"
                ' The expense screen gets the plan id, the line id and the fixed mode text
                ' "AvancePorGastar" in three separate globals.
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
        ' The return slots are cleared first so a previous selection is not copied back if nothing
        ' is chosen.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' Passes the first entry of aComboTipoUsoRec to the search screen.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' The chosen resource is read back from the globals only after the dialog closes.
        TxtBIdRec.Text = VELTEVIK_varstr1
        TxtBNombreRec.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonStockRecursos_Click(sender As Object, e As EventArgs) Handles ButtonStockRecursos.Click
        Dim formulario As FormGRecursosStock
        formulario = New FormGRecursosStock
        ' The stock screen opens in "Buscar" mode; this form neither sets a key for it nor reads
        ' anything back from it.
        VELTEVIK_AccionActual = "Buscar"
        formulario.ShowDialog()
    End Sub
End Class
