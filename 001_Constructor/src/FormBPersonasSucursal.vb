Option Compare Text

''' <summary>
''' Lists the branches of the person whose idper arrives in VELTEVIK_LlaveActual. The chosen row is
''' handed back through the VELTEVIK_var* globals.
''' </summary>
Public Class FormBPersonasSucursal

    ' Declaracion de variables Publicas del Formulario
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As String
    Private MOD_ErrorCarga As Boolean

    ''' <summary>
    ''' Runs again whenever the form regains focus, so the grid picks up changes made in the modal
    ''' FormEPersonasDir dialogs once they close.
    ''' </summary>
    Private Sub FormBContactos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Recarga los datos de la grilla
        ' After a failed load, the activation that follows the error message does not reload.
        If MOD_ErrorCarga Then
            MOD_ErrorCarga = False
            Exit Sub
        End If
        Llena_Datos()

    End Sub

    Private Sub FormBContactos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContactos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caller must set VELTEVIK_AccionActual, VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 before
        ' showing this form. TxtIdPer then holds the idper for every query and child dialog.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdPer.Text = VELTEVIK_LlaveActual
        TxtRazonSocial.Text = VELTEVIK_LlaveActual2
        ' Carga vista de formulario
        Inicia_campos()
        Llena_Datos()

        ' Redefine encabezados de la grilla segun Configuracion del Cliente
        DGVBuscar.Columns("Comuna").HeaderText = VELTEVIK_NombreNivel3
        DGVBuscar.Columns("Provincia").HeaderText = VELTEVIK_NombreNivel2
        DGVBuscar.Columns("Region").HeaderText = VELTEVIK_NombreNivel1

    End Sub

    Private Sub Llena_Datos()

        Dim rs As DataSet

        Abre_Coneccion(False)
        Dim sp_mpersucursales_buscar As String
        sp_mpersucursales_buscar = "exec TORVEREX_mpersucursales_buscar @cliente, @empresa, @idper"

        rs = New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sp_mpersucursales_buscar, Conn)
        ' Concatenating with "" turns Nothing into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Val yields 0 for empty or non-numeric text and reads leading digits only: Val("12abc") =
        ' 12.
        da.SelectCommand.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        Try
            ' A failed fill only shows the message. Execution continues, so the connection is
            ' still closed below.
            da.Fill(rs, "Contactos")
        Catch ex As Exception
            MOD_ErrorCarga = True
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' Define DGV con Data
        DGVBuscar.DataSource = rs.Tables("Contactos")
        DGVBuscar.Refresh()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Acts only when a current cell exists and is selected. Any Param other than "Seleccionar"
    ''' does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        ' Si es un registro de detalle
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar("Sucursal", DGVBuscar.CurrentCell.RowIndex).Value
                    ' A DBNull cell gives "" through ToString, so empty fields come back as empty
                    ' strings.
                    VELTEVIK_varstr1 = DGVBuscar("TipoSucursal", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr2 = DGVBuscar("Notas", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr3 = DGVBuscar("Direccion", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr4 = DGVBuscar("Comuna", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr5 = DGVBuscar("Provincia", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr6 = DGVBuscar("Web", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr7 = DGVBuscar("Telefono", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr8 = DGVBuscar("Telefono2", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr9 = DGVBuscar("Celular", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_varstr10 = DGVBuscar("Fax", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                    ' The caller reads VELTEVIK_varnum1 and VELTEVIK_varstr1 to VELTEVIK_varstr10 after this form
                    ' closes.
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub Inicia_campos()
        ' Manejo de la grilla de daticos de Busqueda
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' With one full row selectable, CurrentCell.RowIndex is the selected row.
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Dim frm As Form
        frm = New FormEPersonas

        VELTEVIK_AccionActual = "Editar"
        ' Llave Principal del la Tabla del Formulario si corresponde.
        ' Si se selecciono algun dato de la grilla.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            VELTEVIK_LlaveActual = DGVBuscar("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
        Else
            ' With no branch listed, the person whose branches these are.
            VELTEVIK_LlaveActual = Me.TxtIdPer.Text
        End If

        ' Dato adicional como descripcion de la Llave

        VELTEVIK_LlaveActual2 = ""

        frm.ShowDialog()
    End Sub

    Private Sub ButtonDirNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirNueva.Click
        Dim frm As Form
        frm = New FormEPersonasDir

        ' A key of 0 with action "Nuevo" tells FormEPersonasDir to create a branch.
        ' VELTEVIK_LlaveActual2 carries the owner's idper.
        VELTEVIK_AccionActual = "Nuevo"
        ' Llave Principal del la Tabla del Formulario si corresponde.
        VELTEVIK_LlaveActual = 0

        ' Dato adicional como descripcion de la Llave
        ' Recuperacion de LLave2 tomada del formulario padre, toma el idper pasado
        ' desde la seleccion principal del buscador Personas

        VELTEVIK_LlaveActual2 = Me.TxtIdPer.Text

        frm.ShowDialog()
    End Sub

    Private Sub ButtonDirEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirEditar.Click
        Dim frm As Form
        frm = New FormEPersonasDir
        ' Si selecciono algun dato de la grilla.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' For edits the key is the branch number (Sucursal), not the idper.
                VELTEVIK_AccionActual = "Editar"
                ' Llave Principal del la Tabla del Formulario si corresponde.
                ' Si se selecciono algun dato de la grilla.
                VELTEVIK_LlaveActual = DGVBuscar("Sucursal", DGVBuscar.CurrentCell.RowIndex).Value
                ' Dato adicional como descripcion de la Llave
                VELTEVIK_LlaveActual2 = Me.TxtIdPer.Text
                frm.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonDirBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirBorrar.Click
        Dim frm As Form
        frm = New FormEPersonasDir
        ' Si selecciono un dato de la grilla.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Str adds a leading space for non-negative numbers: Str(5) = " 5".
                If Control_Eliminacion("Sucursal", Str(DGVBuscar("Sucursal", DGVBuscar.CurrentCell.RowIndex).Value)) = "No" Then
                    MsgBox("El registro esta en uso. No se puede eliminar.")
                Else
                    ' Option Compare Text makes this comparison case-insensitive, so "principal"
                    ' is also protected.
                    If DGVBuscar("TipoSucursal", DGVBuscar.CurrentCell.RowIndex).Value = "Principal" Then
                        MsgBox("No se puede eliminar Tipo de Sucursal Principal. Esta es el Tipo de Sucursal por defecto.")
                    Else
                        Try

                            Abre_Coneccion(False)

                            ' The branch is identified by cliente, empresa, idper and Sucursal
                            ' together.
                            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpersucursales_Eliminar", Conn)
                            cmd.CommandType = CommandType.StoredProcedure

                            Dim cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                            cliente.Value = VELTEVIK_Cliente
                            cmd.Parameters.Add(cliente)
                            Dim empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                            empresa.Value = VELTEVIK_Empresa
                            cmd.Parameters.Add(empresa)

                            Dim idper As New SqlClient.SqlParameter("@idper", SqlDbType.Int)
                            idper.Value = Me.TxtIdPer.Text
                            cmd.Parameters.Add(idper)

                            Dim sucursal As New SqlClient.SqlParameter("@Sucursal", SqlDbType.Int)
                            sucursal.Value = DGVBuscar("Sucursal", DGVBuscar.CurrentCell.RowIndex).Value
                            cmd.Parameters.Add(sucursal)

                            cmd.ExecuteReader()
                            Cierra_Coneccion()

                            Llena_Datos()

                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try
                    End If
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Frm As Form
        Frm = New FormAAyuda

        ' The help form is keyed by this form's name through VELTEVIK_LlaveActual. It opens
        ' non-modally, so this form stays usable.
        VELTEVIK_LlaveActual = "FormBPersonasSucursal"

        Frm.Show()
    End Sub

End Class
