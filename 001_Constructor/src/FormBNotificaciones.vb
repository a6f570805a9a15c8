Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Lists notification settings per document type for the project in MOD_LlaveActual2, and opens
''' FormENotificaciones to add or edit them.
''' </summary>
Public Class FormBNotificaciones

    Public MOD_AccionActual As String
    Public KeyBuscar As String  'Utilizado para Activar el Row del Valor buscado en el grid
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    Private BuscarFallo As Boolean  'Evita recargar al volver el foco tras un error de busqueda

    '..........................................................................................
    Private Sub FormBNotificaciones_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the grid every time the form regains focus, except right after a failed search,
        ' which is how the list picks up changes after FormENotificaciones closes.
        If BuscarFallo Then
            BuscarFallo = False
            Exit Sub
        End If
        Buscar()
    End Sub
    '..........................................................................................
    Private Sub FormBNotificaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Rutina para chequear si forma cerrada
        ClearMemory()
    End Sub
    '..........................................................................................
    Private Sub FormBNotificaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The VELTEVIK_ globals are copied here because Nuevo, Editar, the user pickers and help
        ' overwrite them; later queries use the MOD_ copies.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2

        KeyBuscar = ""

        Inicia_campos()

        Buscar()

    End Sub
    '..........................................................................................
    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Editar("Editar")

    End Sub
    '..........................................................................................
    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        Nuevo()

    End Sub
    '..........................................................................................
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        ' In Seleccionar mode a double-click only closes the form, and only when a row is
        ' selected.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub
    '..........................................................................................

    '..........................................................................................
    Private Sub Nuevo()

        Dim frm2 As New FormENotificaciones

        VELTEVIK_AccionActual = "Nuevo"
        ' An empty VELTEVIK_LlaveActual3 tells the edit form that no document type is set yet.
        VELTEVIK_LlaveActual = MOD_LlaveActual
        VELTEVIK_LlaveActual2 = MOD_LlaveActual2
        VELTEVIK_LlaveActual3 = ""
        frm2.ShowDialog()

    End Sub
    '..........................................................................................
    Private Sub Editar(ByVal Param As String)

        Dim frm2 As New FormENotificaciones

        ' Does nothing, with no message, when no row is selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then

                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = MOD_LlaveActual
                    VELTEVIK_LlaveActual2 = MOD_LlaveActual2
                    ' KeyBuscar is set so that the reload after the dialog closes scrolls back to
                    ' this document type.
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value

                    KeyBuscar = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value

                    frm2.ShowDialog()
                Else
                    If Param = "Seleccionar" Then
                        Me.Close()
                    End If
                End If


            End If
        End If

    End Sub
    '..........................................................................................
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim sql As String = "exec TORVEREX_mnotificaciones_buscar @cliente, @empresa, @obra, @llave"
        Dim cmd As New SqlCommand(sql, Conn)
        ' If(..., "") sends an empty string when the global is Nothing.
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@obra", If(MOD_LlaveActual2, ""))
        cmd.Parameters.AddWithValue("@llave", MOD_LlaveActual)
        Dim da As New SqlDataAdapter(cmd)
        Dim ds As New BindingSource
        Dim dt As New DataTable
        ' If the fill fails, the error is shown and the grid is bound to an empty table.
        ds.DataSource = dt
        Try
            da.Fill(dt)
        Catch ex As Exception
            KeyBuscar = ""
            BuscarFallo = True
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' The grid is bound to the table first and rebound to the BindingSource only when a row
        ' must be reselected, so that Position sets the current row.
        DGVBuscar.DataSource = ds.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when the key is gone, for example after deleting that row. Scrolling
            ' happens only when the row is found, because a negative
            ' FirstDisplayedScrollingRowIndex throws.
            Dim rowindex As Integer = ds.Find("TipoDoc", KeyBuscar)
            ds.Position = rowindex
            DGVBuscar.DataSource = ds
            If Not rowindex < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = rowindex
            End If
        End If

        ' Editar stays disabled until the first search has run.
        ButtonEditar.Enabled = True

    End Sub
    '..........................................................................................
    Private Sub Inicia_campos()
        'Rutina para cargar inicio de campos
        ButtonEditar.Enabled = False

        ' With single full-row selection, CurrentCell.Selected means the whole row is chosen, and
        ' TipoDoc is read from that row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        'Cargar Combo
        ComboTipoDoc5.DisplayMember = "Text"
        ComboTipoDoc5.ValueMember = "Value"
        ComboTipoDoc5.Items.Clear()
        ' The empty first item, selected at the end, stands for no document type chosen.
        ComboTipoDoc5.Items.Add("")
        'Recupera TipoDoc desde el Arreglo Global definido en el Modulo
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(0), .Value = aTipoDocAprobadores(0)})     'TipoDoc(0) solo es Maquinarias en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(1), .Value = aTipoDocAprobadores(1)})     'TipoDoc(1) solo es Arriendo en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(2), .Value = aTipoDocAprobadores(2)})     'TipoDoc(2) solo es Ordenes de Compra en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(3), .Value = aTipoDocAprobadores(3)})     'TipoDoc(3) solo es Finiquito en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(4), .Value = aTipoDocAprobadores(4)})     'TipoDoc(4) solo es Requisicion de Compra en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(5), .Value = aTipoDocAprobadores(5)})     'TipoDoc(5) solo es Solicitud de Traspaso en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(6), .Value = aTipoDocAprobadores(6)})     'TipoDoc(6) solo es Facturas de Compra en Aprobadores
        'Se cambia Alias en DropDown para Facturas de Venta y Notas de Credito de Compra (solo se cambia en Peru)
        If VELTEVIK_Pais = "Peru" Then
            ' In Peru only the shown text changes; Value stays the array entry, so the stored code
            ' is the same in every country.
            ComboTipoDoc5.Items.Add(New With {.Text = "Salida de " + VELTEVIK_AliasBodega, .Value = aTipoDocAprobadores(7)})   'TipoDoc(7) solo es en Facturas de Clientes en Aprobadores
            ComboTipoDoc5.Items.Add(New With {.Text = "Otros " + VELTEVIK_AliasBodega, .Value = aTipoDocAprobadores(8)})       'TipoDoc(8) solo es Notas de Credito de Clientes en Aprobadores
        Else
            ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(7), .Value = aTipoDocAprobadores(7)})     'TipoDoc(7) solo es Facturas de Clientes en Aprobadores
            ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(8), .Value = aTipoDocAprobadores(8)})     'TipoDoc(8) solo es Notas de Credito de Clientes en Aprobadores
        End If
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(9), .Value = aTipoDocAprobadores(9)})     'TipoDoc(9) solo es Liquidaciones en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(10), .Value = aTipoDocAprobadores(10)})   'TipoDoc(10) solo es Diario General en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(11), .Value = aTipoDocAprobadores(11)})   'TipoDoc(11) solo es Solicitud de Fondos en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(12), .Value = aTipoDocAprobadores(12)})   'TipoDoc(12) solo es Informe de Gasto en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(13), .Value = aTipoDocAprobadores(13)})   'TipoDoc(13) solo es Rendicion de Gasto en Aprobadores
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(14), .Value = aTipoDocAprobadores(14)})   'TipoDoc(14) solo es para Arriendo de Equipos
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(15), .Value = aTipoDocAprobadores(15)})   'TipoDoc(15) solo es para Notas de Credito de Compra
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(16), .Value = aTipoDocAprobadores(16)})   'TipoDoc(16) solo es para Modicacion de Presupuesto (Presup)
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(17), .Value = aTipoDocAprobadores(17)})   'TipoDoc(17) solo es para Modicacion de Presupuesto (Demanda)
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(18), .Value = aTipoDocAprobadores(18)})   'TipoDoc(18) solo es para Solicitud de vacaciones
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(27), .Value = aTipoDocAprobadores(27)})   'TipoDoc(27) solo acumula Presupuestos (Presup o Demanda)
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(28), .Value = aTipoDocAprobadores(28)})   'TipoDoc(28) solo acumula Vacaciones
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(29), .Value = aTipoDocAprobadores(29)})   'TipoDoc(29) solo acumula Facturas de Compra>0 y Notas de Credito de Compra<0
        ComboTipoDoc5.Items.Add(New With {.Text = aTipoDocAprobadores(30), .Value = aTipoDocAprobadores(30)})   'TipoDoc(30) solo es para Facturas de Compra con Exento
        ComboTipoDoc5.SelectedIndex = 0

        PanelCambiaAprob.Visible = False

    End Sub
    '..........................................................................................
    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim i As Integer

        'Eliminar la Notificacion
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then

                ' Set before the confirmation; the grid is reloaded only after an actual delete.
                KeyBuscar = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value

                i = MsgBox("¿ Eliminar Notificacion de Aprobacion ?", MsgBoxStyle.YesNo)
                If i = vbNo Then Exit Sub

                Abre_Coneccion(False)

                Dim cmdins As New SqlCommand("TORVEREX_mnotificaciones_eliminar", Conn)
                cmdins.CommandType = CommandType.StoredProcedure
                ' Strings longer than these sizes are cut to that length when sent.
                Dim p0 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Dim p1 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Dim p3 = New SqlParameter("@Obra", SqlDbType.VarChar, 10)
                Dim p3b = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                p0.Value = VELTEVIK_Cliente
                p1.Value = VELTEVIK_Empresa
                p3.Value = MOD_LlaveActual2
                p3b.Value = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                cmdins.Parameters.Add(p0)
                cmdins.Parameters.Add(p1)
                cmdins.Parameters.Add(p3)
                cmdins.Parameters.Add(p3b)
                Try
                    cmdins.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                ' Reloads even if the delete failed, so the grid reflects the database.
                Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    '..........................................................................................
    Private Sub ButtonAyudaUsuarioActual5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaUsuarioActual5.Click
        'Selecciona usuario actual que se quiere cambiar

        Dim frm2 As New FormBUsuarios

        ' Cleared first, so that if the picker sets nothing the box ends up empty instead of
        ' keeping an earlier pick.
        VELTEVIK_varstr1 = ""
        ' This overwrites the global mode; this form's own mode stays in MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar"
        frm2.ShowDialog()
        TxtUsuarioActual5.Text = VELTEVIK_varstr1

    End Sub
    '..........................................................................................
    Private Sub ButtonAyudaUsuarioNuevo5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaUsuarioNuevo5.Click
        'Selecciona usuario al cual se quiere cambiar

        Dim frm2 As New FormBUsuarios

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm2.ShowDialog()
        TxtUsuarioNuevo5.Text = VELTEVIK_varstr1

    End Sub
    '..........................................................................................
    Private Sub ButtonGrabarCambioUnidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabarCambioUnidad.Click

        ' Only checks that both users were chosen; nothing is written to the database.
        If TxtUsuarioActual5.Text = "" Then
            MsgBox("Debe seleccionar Usuario a modificar.")

        ElseIf TxtUsuarioNuevo5.Text = "" Then
            MsgBox("Debe seleccionar Usuario Nuevo.")

        End If

    End Sub
    '..........................................................................................
    Private Sub ButtonSalirCambiaUnidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSalirCambiaUnidad.Click
        'Salir sin cambiar aprobador actual

        PanelCambiaAprob.Visible = False

    End Sub
    '..........................................................................................
    Private Sub ButtonCambioAprob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCambioAprob.Click
        'Llama al panel para cambiar unidad

        PanelCambiaAprob.Visible = True

        ' The fields are cleared each time the panel opens, so no earlier choice carries over.
        TxtUsuarioActual5.Text = ""
        TxtUsuarioNuevo5.Text = ""
        ComboTipoDoc5.Text = ""

    End Sub
    '..........................................................................................
    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim frm2 As New FormAAyuda

        ' Overwrites the global key for the help form; the project key survives in
        ' MOD_LlaveActual.
        VELTEVIK_LlaveActual = "FormBNotificaciones"
        frm2.Show()

    End Sub

    '..........................................................................................


End Class
