' Lists warehouse exit headers matching the filters on screen, lets the user create or edit one in
' FormEBodSalidaPComp, prints a Crystal report with the same filters, and in selection mode hands
' the chosen header id back to the caller. Values pass between forms through shared VELTEVIK_
' globals, which each method sets just before opening a modal dialog and reads back after it
' closes. Load runs in a fixed order: copy the mode, store the type key, reset fields, apply
' permissions, set dates, then search. Buscar runs again after every edit or new record so the
' grid reflects the saved changes. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient 'libreria SQLclient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBBodSalidaPComp

    ''' <summary>
    ''' Mode the form was opened in; only the value "Seleccionar" changes behaviour, in
    ''' Inicia_campos and on double click.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the header last opened for editing; Buscar moves the cursor back to that row, and zero
    ''' means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBBodSalidaPComp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBBodSalidaPComp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Salidas de " + VELTEVIK_AliasBodega + " en Partida Completa"

        Me.LblTipoBod.Text = "Movimientos de " + VELTEVIK_AliasBodega + " Búsqueda"
        Label1.Text = "Movimientos de " + VELTEVIK_AliasBodega + " Búsqueda"

        ' The mode is copied here because Nuevo, Editar and the area help all overwrite
        ' VELTEVIK_AccionActual. It must be set before Inicia_campos, which reads it to show
        ' ButtonSeleccionar.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The label text is replaced by the warehouse type key. Buscar and Imprimir send it as
        ' @TipoBod, Inicia_Usuario compares it with aTipoBod, and Nuevo and Editar pass it on in
        ' VELTEVIK_LlaveActual2, so it must hold the key rather than a caption.
        Me.LblTipoBod.Text = VELTEVIK_LlaveActual

        ' Zero here keeps the first Buscar from trying to locate a row.
        KeyBuscar = 0

        Inicia_campos()

        Inicia_Usuario()

        ' This runs after Inicia_campos, so these dates replace the defaults of 01/01/2000 and
        ' VELTEVIK_Fecha.
        Dim DtFecha As String = Fechas_Retornar_Desde()
        DTPDesde.Text = DtFecha.ToString()

        Dim DtFecha2 As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = DtFecha2.ToString()

        ' Fills the grid at once using the default filters.
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' In selection mode a double click returns the row to the caller; otherwise it opens the
        ' row for editing.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()

        ' A work must already be chosen globally; with a blank VELTEVIK_Obra the editor is never
        ' opened.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        Dim FormE As New FormEBodSalidaPComp
        ' These globals are set before ShowDialog, so they are already in place while the modal
        ' editor runs.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Me.LblTipoBod.Text

        FormE.ShowDialog()

        ' Refreshes after the dialog closes; KeyBuscar is not changed here, so the cursor returns
        ' to the last edited row if it is still listed.
        Buscar()

    End Sub

    Private Sub Editar(ByVal Param As String)

        Dim FormE As New FormEBodSalidaPComp

        ' With an empty grid CurrentCell is Nothing and nothing happens; FullRowSelect means
        ' clicking any cell selects its row.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The id comes from the IdBCabeza column of the current row, and KeyBuscar
                    ' keeps it so the following Buscar can find that row again.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = Me.LblTipoBod.Text
                    FormE.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads the chosen id from VELTEVIK_varnum1 after this form closes.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Any Param other than "Editar" or "Seleccionar" does nothing.
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub Buscar()

        ' Opens the shared Conn that the adapter below uses; Cierra_Coneccion closes it after the
        ' fill.
        Abre_Coneccion(False)

        ' Parameters are positional, so their order must match the procedure's signature.
        Dim Comando As String = "exec TORVEREX_bodsalidapcompcabeza_buscar @Cliente,@Empresa,@TipoBod,@Obra,@Desde,@Hasta,@NroBodObra,@Digita,@Recibe,@Estado,@EstadoAprobado,@CodigoArea,@Partida"

        Dim Da As New SqlClient.SqlDataAdapter(Comando, Conn) 'Tabla del Query
        ' Concatenating with "" turns a Nothing global into an empty string.
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@TipoBod", Me.LblTipoBod.Text)

        ' Each IIf yields the field value or its empty default, so a blank filter arrives as ""
        ' and a blank or non-numeric number as 0; for example Val("12x") gives 12 and Val("x")
        ' gives 0.
        Da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        ' Dates are sent as text from CStr, so their format follows the current culture and
        ' includes the time part.
        Da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        Da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        Da.SelectCommand.Parameters.AddWithValue("@NroBodObra", IIf(Val(TxtNroBodObra.Text) <> 0, Val(TxtNroBodObra.Text), 0))  'numerico
        Da.SelectCommand.Parameters.AddWithValue("@Digita", IIf(TxtDigita.Text <> "", TxtDigita.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Recibe", IIf(TxtRecibe.Text <> "", TxtRecibe.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))

        Da.SelectCommand.Parameters.AddWithValue("@CodigoArea", IIf(TxtCodigoArea.Text <> "", TxtCodigoArea.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))

        Dim Bs As New BindingSource
        Dim dt As New DataTable

        Try
            ' If Fill throws, Bs never gets a data source, so the grid below is bound to Nothing
            ' and shows no rows.
            Da.Fill(dt) 'Lenar el DT con el Query 
            Bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Runs whether or not the fill failed, because the Catch does not rethrow.
        Cierra_Coneccion()

        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        'ubicar el cursor en la última llave
        If KeyBuscar <> 0 Then
            Dim posx As Integer
            ' Find returns -1 when the edited record no longer meets the filters, such as after a
            ' status change; the scroll is then skipped.
            posx = Bs.Find("IdBCabeza", KeyBuscar)
            Bs.Position = posx
            DGVBuscar.DataSource = Bs
            If posx >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = posx
            End If
        End If

        ' Enabled after every search, even one with no rows; Inicia_campos disables it until the
        ' first search.
        ButtonEditar.Enabled = True

    End Sub


    ''' <summary>
    ''' Uses the same filter fields as Buscar but passes them without the empty-value defaults.
    ''' </summary>
    Private Sub Imprimir()

        Dim Rpt As New ReportDocument

        Dim FormI As New FormInformes

        'abre y refresca
        Rpt.Load(VELTEVIK_RutaInformes + "\Lis_BodSalidaPComp.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim Tablas As CrystalDecisions.CrystalReports.Engine.Table
        ' Local ConnectionInfo, separate from the shared Conn used by Buscar.
        Dim Conn As New ConnectionInfo
        Dim Tabla As TableLogOnInfo

        'Cambia origenes a la B.D. 
        For Each Tablas In Rpt.Database.Tables
            Conn.ServerName = VELTEVIK_Conn_ftp
            Conn.DatabaseName = VELTEVIK_Conn_bdatos
            Conn.UserID = VELTEVIK_Conn_usuario
            Conn.Password = VELTEVIK_Conn_clave
            Tabla = Tablas.LogOnInfo
            Tabla.ConnectionInfo = Conn
            Tablas.ApplyLogOnInfo(Tabla)
            Tablas.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Qualifies each table with the configured database and dbo, so the report reads the
            ' same database as the connection settings.
            Tablas.Location = VELTEVIK_Conn_bdatos + ".dbo." + Tablas.Name
        Next

        Rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)

        Rpt.SetParameterValue("@TipoBod", Me.LblTipoBod.Text)
        Rpt.SetParameterValue("@Obra", TxtObra.Text)
        ' The date filters go in as CStr text, the same form Buscar sends.
        Rpt.SetParameterValue("@desde", CStr(DTPDesde.Value))
        Rpt.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        ' Val turns a blank or non-numeric box into 0, matching what Buscar sends.
        Rpt.SetParameterValue("@NroBodObra", Val(TxtNroBodObra.Text))
        Rpt.SetParameterValue("@Digita", TxtDigita.Text)
        Rpt.SetParameterValue("@Recibe", TxtRecibe.Text)
        Rpt.SetParameterValue("@Estado", ComboEstado.Text)
        Rpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        Rpt.SetParameterValue("@Partida", TxtPartida.Text)

        FormI.CrystalReportViewer1.ReportSource = Rpt

        FormI.ShowDialog()

        ' Runs only after the modal viewer closes, releasing the report it was showing.
        Rpt.Close()
        Rpt.Dispose()


    End Sub

    Private Sub Inicia_campos()

        TxtRecibe.Text = ""
        TxtDigita.Text = ""
        TxtObra.Text = VELTEVIK_Obra
        TxtCodigoArea.Text = ""
        TxtPartida.Text = ""

        ' Default filter shows documents still being entered.
        ComboEstado.Text = "En digitacion"
        ComboEstadoAprobado.Text = ""

        DTPDesde.Value = CDate("01/01/2000")
        ' The range starts at 01/01/2000 and ends at VELTEVIK_Fecha until Load replaces them.
        DTPHasta.Value = VELTEVIK_Fecha

        ' Zero matches what Buscar sends for a blank box.
        TxtNroBodObra.Text = 0

        ComboEstado.Items.Clear()
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))

        ComboEstadoAprobado.Items.Clear()
        ' The blank first entry, selected below, means no approval filter by default.
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ' Stays disabled until Buscar has filled the grid.
        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' The work label and the grid's Obra column header both take VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps each of the type keys aTipoBod(0) to aTipoBod(10) to a permission code checked at level
    ''' 2; keys 3 and 4 share F5, 5 and 6 share F4, and 7 and 8 share F6. A failed check disables
    ''' Nuevo, and a type key matching none of them leaves it enabled.
    ''' </summary>
    Private Sub Inicia_Usuario()
        'Inicia permisología de Usuario.

        If Me.LblTipoBod.Text = aTipoBod(0) Then
            If Valida_Usuario("F1", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(1) Then
            If Valida_Usuario("F2", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(2) Then
            If Valida_Usuario("F3", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(3) Then
            If Valida_Usuario("F5", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(4) Then
            If Valida_Usuario("F5", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(5) Then
            If Valida_Usuario("F4", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(6) Then
            If Valida_Usuario("F4", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(7) Then
            If Valida_Usuario("F6", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(8) Then
            If Valida_Usuario("F6", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(9) Then
            If Valida_Usuario("F7", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf Me.LblTipoBod.Text = aTipoBod(10) Then
            If Valida_Usuario("F8", 2) = False Then
                ButtonNuevo.Enabled = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Looks up the current work to get its IdPptoTrabajo, lets the user pick an area and partida
    ''' for it, then clears both boxes if that partida is closed.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click


        Dim FormA As New FormBAreaPartidaRec2

        'Abro y traigo obra trabajada.
        Abre_Coneccion(False)


        Dim Comando2 As New SqlClient.SqlCommand
        Comando2.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        Comando2.Connection = Conn
        Comando2.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando2.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Comando2.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)

        Dim DR2 As SqlClient.SqlDataReader = Comando2.ExecuteReader
        Dim IdPptoTrabajo As Long

        If DR2.Read = True Then
            ' A NULL IdPptoTrabajo becomes 0.
            IdPptoTrabajo = IIf(System.DBNull.Value.Equals(DR2.Item("IdPptoTrabajo")) = True, 0, DR2.Item("IdPptoTrabajo"))
            DR2.Close()
            Cierra_Coneccion()
        Else
            IdPptoTrabajo = 0
            DR2.Close()
            Cierra_Coneccion()
            ' With no matching work the boxes are left unchanged.
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' Clearing the return globals first means that if the picker closes without a choice, both
        ' boxes end up empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = IdPptoTrabajo 'necesita saber el id del trabajo
        VELTEVIK_AccionActual = "Seleccionar" 'Necesita saber la accion a la que vuelve

        FormA.ShowDialog()

        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2

        ' Checks the partida returned by the picker; if the check fails, both boxes are cleared so
        ' neither value is kept.
        If CHEQUEA_ASIGNA_PARTIDAS(IdPptoTrabajo, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            Exit Sub
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda
        ' The help form receives this form's name through VELTEVIK_LlaveActual and opens without
        ' blocking this form.
        VELTEVIK_LlaveActual = "FormBBodSalidaPComp"
        FormA.Show()
    End Sub

End Class
