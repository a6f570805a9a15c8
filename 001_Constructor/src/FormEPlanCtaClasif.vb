' Maintains the classifier rows attached to one account, whose key arrives in a shared global when
' the form loads; it offers search, save, delete and, in "Seleccionar" mode, pick-and-return.
' Every database change goes through a stored procedure and is followed by Llena_Campos, which
' reruns the search with the filter combo and name box so the grid shows the change. A grid click
' copies the row into the edit boxes, including the row id, and that id is what Grabar sends.
' Option Compare Text makes string comparisons here, such as the mode check and the empty-box
' tests, ignore case.
Option Compare Text
Public Class FormEPlanCtaClasif
    Public MOD_AccionActual As String

    Private Sub FormEPlanCtaClasif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Load fills the combos before calling Llena_Campos because the search sends ComboFActivo's
    ''' text and TxtNombreB as filters; on first load these are "Si" and an empty name.
    ''' </summary>
    Private Sub FormEPlanCtaClasif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ajustes iniciales 
        ' Tomamos valor enviado desde formulario Referencia
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller must set VELTEVIK_LlaveActual before showing this form; it is read only once,
        ' here.
        TxtIdCtaCont.Text = VELTEVIK_LlaveActual       ' Llave ppal del formulario Padre 

        'Limpiar campos 
        TxtNombreB.Text = ""
        'Otros ALimentar Combo
        ComboActivo.Items.Clear()
        ' ComboActivo starts on "Si", which Grabar sends as @activo unless the user changes it or
        ' a grid click sets it.
        ComboActivo.Items.Add("Si")
        ComboActivo.Items.Add("No")
        ComboActivo.SelectedIndex = 0
        ComboFActivo.Items.Clear()
        ' The blank first entry lets the user send an empty @Activo filter; which rows that
        ' returns is decided by the stored procedure.
        ComboFActivo.Items.Add("")
        ComboFActivo.Items.Add("Si")
        ComboFActivo.Items.Add("No")
        ComboFActivo.SelectedIndex = 1
        Llena_Campos()

        LblTitulo.Text = "Clasificador"
        'Boton Seleccionar 
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        'Configura grilla
        DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVGlosa.MultiSelect = False ' solo una fila por ve

    End Sub
    ''' <summary>
    ''' Reruns the search for the current account and binds the result table to the grid; the grid's
    ''' columns come from the procedure's result set, and later handlers read the columns
    ''' IdCtaContClasif, Clasificador, Nombre and Activo by name.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim objdts As New DataSet
        Dim new_sqlda As SqlClient.SqlDataAdapter

        ' Val turns the key text into a number and Nothing compares as 0, so an empty or
        ' non-numeric key such as "abc" clears the grid instead of querying, while "12abc" gives
        ' 12 and does query.
        If Val(TxtIdCtaCont.Text) <> Nothing Then
            Abre_Coneccion(False)
            ' The three values are passed positionally in the exec text, in the order IdCtaCont,
            ' Activo, Nombre.
            new_sqlda = New SqlClient.SqlDataAdapter("exec TORVEREX_mplancuentaclasif_buscar @IdCtaCont,@Activo,@Nombre", Conn)
            new_sqlda.SelectCommand.Parameters.Add("@IdCtaCont", SqlDbType.BigInt).Value = Val(TxtIdCtaCont.Text)
            new_sqlda.SelectCommand.Parameters.Add("@Activo", SqlDbType.VarChar).Value = ComboFActivo.Text
            new_sqlda.SelectCommand.Parameters.Add("@Nombre", SqlDbType.VarChar).Value = TxtNombreB.Text
            Try
                new_sqlda.Fill(objdts, "Glosas")
                DGVGlosa.DataSource = objdts.Tables("Glosas")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' Reached whether or not Fill failed, so the connection is closed after an error too.
            Cierra_Coneccion()
        Else
            DGVGlosa.DataSource = Nothing
        End If
        DGVGlosa.Refresh()
    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' emp_error stays True only while both boxes hold text; each empty box shows its own
        ' message, so two messages can appear and then nothing is saved.
        Dim emp_error As Boolean = True
        If TxtClasificador.Text = "" Then
            MsgBox("Ingrese Codigo de Clasificar. No puede estar vacio")
            emp_error = False
        End If
        If TxtNombre.Text = "" Then
            MsgBox("Ingrese Nombre de Clasificar. No puede estar vacio")
            emp_error = False
        End If

        If emp_error Then
            grabar()
        End If

    End Sub
    Private Sub grabar()
        Abre_Coneccion(False)
        Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand( _
            "TORVEREX_mplancuentaclasif_Grabar", Conn)
        comm.CommandType = CommandType.StoredProcedure

        Dim prmCodigo As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "@IdCtaContClasif", SqlDbType.BigInt)
        ' An empty id box gives Val 0; otherwise the box holds the id from the last grid click or
        ' save, since Load never sets it.
        prmCodigo.Value = Val(TxtIdCtaContClasif.Text)
        comm.Parameters.Add(prmCodigo)

        Dim prmCtaCont As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "@IdCtaCont", SqlDbType.BigInt)
        prmCtaCont.Value = Val(TxtIdCtaCont.Text)
        comm.Parameters.Add(prmCtaCont)

        Dim prmcodigoact As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "@clasificador", SqlDbType.VarChar, 20)
        prmcodigoact.Value = TxtClasificador.Text
        comm.Parameters.Add(prmcodigoact)

        Dim prmNombreact As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "@Nombre", SqlDbType.VarChar, 20)
        prmNombreact.Value = TxtNombre.Text
        comm.Parameters.Add(prmNombreact)

        Dim prmactivo As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "@activo", SqlDbType.Char, 2)
        prmactivo.Value = ComboActivo.Text
        comm.Parameters.Add(prmactivo)

        Dim prmNewIdCtaCont As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
        "IdCtaContClasifAct", SqlDbType.Int)
        prmNewIdCtaCont.Direction = ParameterDirection.Output
        comm.Parameters.Add(prmNewIdCtaCont)

        Try
            ' On failure the connection is closed and the method returns before the id box and the
            ' grid are touched.
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()

        ' The id returned through the output parameter replaces the box, so pressing Grabar again
        ' right after a save sends that id.
        TxtIdCtaContClasif.Text = prmNewIdCtaCont.Value

        Llena_Campos()
    End Sub
    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Revisamos si esta seleccionado
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then

                Abre_Coneccion(False)
                Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand( _
                    "TORVEREX_mplancuentaclasif_Eliminar", Conn)
                comm.CommandType = CommandType.StoredProcedure

                Dim prmCodigo As SqlClient.SqlParameter = New SqlClient.SqlParameter( _
                                    "@IdCtaContClasif", SqlDbType.BigInt)
                ' The id comes from the grid's current row, not from TxtIdCtaContClasif, so delete
                ' and save can act on different rows.
                prmCodigo.Value = Val(DGVGlosa.Item("IdCtaContClasif", DGVGlosa.CurrentCell.RowIndex).Value)
                comm.Parameters.Add(prmCodigo)

                Try
                    comm.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                ' The connection is closed and the grid reloaded whether or not the delete raised
                ' an error.
                Cierra_Coneccion()
                Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub DGVGlosa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVGlosa.Click
        'Selecciona un registro 
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then
                ' These column names must exist in the search result; a missing one makes Item
                ' throw here.
                TxtClasificador.Text = DGVGlosa.Item("Clasificador", DGVGlosa.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVGlosa.Item("Nombre", DGVGlosa.CurrentCell.RowIndex).Value
                ComboActivo.Text = DGVGlosa.Item("Activo", DGVGlosa.CurrentCell.RowIndex).Value
                ' Grabar sends the id held here, so it acts on the row picked by the
                ' last grid click, not on whatever row is current later.
                TxtIdCtaContClasif.Text = DGVGlosa.Item("IdCtaContClasif", DGVGlosa.CurrentCell.RowIndex).Value

            End If
        End If
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        ' Es Llamado desde formulario ( formulario,AccionActual,LlaveActual)
        'Devuelve un registro 
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then
                ' The caller reads VELTEVIK_varstr1 and VELTEVIK_varstr2 after this form closes.
                VELTEVIK_varstr1 = DGVGlosa.Item("Clasificador", DGVGlosa.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVGlosa.Item("Nombre", DGVGlosa.CurrentCell.RowIndex).Value
                Me.Close()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' Reruns the search with whatever is now in the filter combo and TxtNombreB.
        Llena_Campos()
    End Sub

    Private Sub DGVGlosa_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGlosa.CellContentClick

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FPop As New FormAAyuda
        ' From here on VELTEVIK_LlaveActual holds this form's name, not the parent key.
        VELTEVIK_LlaveActual = "FormEPlanCtaClasif"
        ' Show is modeless, so this form stays usable while the help form is open.
        FPop.Show()
    End Sub
End Class
