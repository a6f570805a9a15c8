' Saves, duplicates and deletes the budget header shown on the form, and drives the dialogs that
' edit its areas and fill its lookup fields. Header values go from the text boxes through Grabar
' into a stored procedure. The new id and number come back as output parameters in TxtIdPpto and
' TxtNroPpto, and the handlers then reload with Llena_Campos and Llena_Detalle. Child dialogs get
' their input and hand back selections only through shared VELTEVIK_ variables and KeyBuscar, so
' each handler sets these before ShowDialog and reads them after it. Option Compare Text makes
' string comparisons such as MOD_AccionActual = "SeleccionarParaCot" case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends every header field to TORVEREX_obrapresup_Grabar and writes the id and number the
    ''' procedure returns back into the form. n = 1 also switches the fields to mode 3; Duplicar
    ''' passes 0 because it closes the form afterwards. Any failure, including a number field that
    ''' CDec cannot parse, only shows a message box, so nothing reaches the caller.
    ''' </summary>
    Private Sub Grabar(ByVal n As Integer)
        Try
            Abre_Coneccion()
            Dim Cmd As New SqlCommand("TORVEREX_obrapresup_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Par_cliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Par_cliente)

            Dim Par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Par_empresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Par_empresa)

            Dim Par_idppto As New SqlParameter("@idppto", SqlDbType.BigInt)
            ' Val gives 0 for empty or non-numeric text and reads only the leading number, so ""
            ' gives 0 and "12abc" gives 12. These id fields never throw, unlike the CDec fields
            ' below.
            Par_idppto.Value = Val(TxtIdPpto.Text)
            Cmd.Parameters.Add(Par_idppto)

            Dim Par_nroppto As New SqlParameter("@nroppto", SqlDbType.BigInt)
            Par_nroppto.Value = Val(TxtNroPpto.Text)
            Cmd.Parameters.Add(Par_nroppto)

            Dim Par_nombreppto As New SqlParameter("@nombreppto", SqlDbType.VarChar, 150)
            Par_nombreppto.Value = TxtNombrePpto.Text
            Cmd.Parameters.Add(Par_nombreppto)

            Dim Par_fecha As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            Par_fecha.Value = DTPFecha.Value
            Cmd.Parameters.Add(Par_fecha)

            Dim Par_idper As New SqlParameter("@idper", SqlDbType.BigInt)
            Par_idper.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(Par_idper)

            Dim Par_rut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            Par_rut.Value = TxtRut.Text
            Cmd.Parameters.Add(Par_rut)

            Dim Par_idcontacto As New SqlParameter("@idcontacto", SqlDbType.BigInt)
            Par_idcontacto.Value = Val(TxtIdContacto.Text)
            Cmd.Parameters.Add(Par_idcontacto)

            Dim Par_ubicacion As New SqlParameter("@ubicacion", SqlDbType.VarChar, 50)
            Par_ubicacion.Value = TxtUbicacion.Text
            Cmd.Parameters.Add(Par_ubicacion)

            Dim Par_descripcion As New SqlParameter("@descripcion", SqlDbType.VarChar, 100)
            Par_descripcion.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(Par_descripcion)

            Dim Par_suma As New SqlParameter("@suma", SqlDbType.Decimal)
            ' Precision 18 and scale 5 declare decimal(18,5). Every amount and percentage
            ' parameter in this method uses the same declaration.
            Par_suma.Precision = 18
            Par_suma.Scale = 5
            Par_suma.Value = CDec(TxtSuma.Text)
            Cmd.Parameters.Add(Par_suma)

            Dim Par_porcimprevisto As New SqlParameter("@porcimprevisto", SqlDbType.Decimal)
            Par_porcimprevisto.Precision = 18
            Par_porcimprevisto.Scale = 5
            Par_porcimprevisto.Value = CDec(TxtPorcImprevisto.Text)
            Cmd.Parameters.Add(Par_porcimprevisto)

            Dim Par_porcgastogral As New SqlParameter("@porcgastogral", SqlDbType.Decimal)
            Par_porcgastogral.Precision = 18
            Par_porcgastogral.Scale = 5
            Par_porcgastogral.Value = CDec(TxtPorcGastoGral.Text)
            Cmd.Parameters.Add(Par_porcgastogral)

            Dim Par_porcutilidad As New SqlParameter("@porcutilidad", SqlDbType.Decimal)
            Par_porcutilidad.Precision = 18
            Par_porcutilidad.Scale = 5
            Par_porcutilidad.Value = CDec(TxtPorcUtilidad.Text)
            Cmd.Parameters.Add(Par_porcutilidad)

            Dim Par_neto As New SqlParameter("@neto", SqlDbType.Decimal)
            Par_neto.Precision = 18
            Par_neto.Scale = 5
            Par_neto.Value = CDec(TxtNeto.Text)
            Cmd.Parameters.Add(Par_neto)

            Dim Par_iva As New SqlParameter("@iva", SqlDbType.Decimal)
            Par_iva.Precision = 18
            Par_iva.Scale = 5
            Par_iva.Value = CDec(TxtIva.Text)
            Cmd.Parameters.Add(Par_iva)

            Dim Par_ret65iva As New SqlParameter("@ret65iva", SqlDbType.Decimal)
            Par_ret65iva.Precision = 18
            Par_ret65iva.Scale = 5
            Par_ret65iva.Value = CDec(TxtRet65Iva.Text)
            Cmd.Parameters.Add(Par_ret65iva)

            Dim Par_total As New SqlParameter("@total", SqlDbType.Decimal)
            Par_total.Precision = 18
            Par_total.Scale = 5
            Par_total.Value = CDec(TxtTotal.Text)
            Cmd.Parameters.Add(Par_total)

            Dim Par_moneda2 As New SqlParameter("@moneda2", SqlDbType.VarChar, 20)
            Par_moneda2.Value = TxtMoneda2.Text
            Cmd.Parameters.Add(Par_moneda2)

            Dim Par_cambio As New SqlParameter("@cambio", SqlDbType.Decimal)
            Par_cambio.Precision = 18
            Par_cambio.Scale = 5
            Par_cambio.Value = CDec(TxtCambio.Text)
            Cmd.Parameters.Add(Par_cambio)

            Dim Par_idejecuta As New SqlParameter("@idejecuta", SqlDbType.BigInt)
            Par_idejecuta.Value = Val(TxtIdEjecuta.Text)
            Cmd.Parameters.Add(Par_idejecuta)

            Dim Par_estadopresup As New SqlParameter("@estadopresup", SqlDbType.VarChar, 20)
            Par_estadopresup.Value = TxtEstadoPresup.Text
            Cmd.Parameters.Add(Par_estadopresup)

            Dim Par_notas As New SqlParameter("@notas", SqlDbType.VarChar, 500)
            Par_notas.Value = TxtNotas.Text
            Cmd.Parameters.Add(Par_notas)

            Dim Par_reparteneto As New SqlParameter("@reparteneto", SqlDbType.Char, 2)
            ' IIf returns an Object. Both "Si" and "No" fill Char(2) exactly.
            Par_reparteneto.Value = IIf(RadioButtonInc.Checked, "Si", "No")
            Cmd.Parameters.Add(Par_reparteneto)

            Dim Par_porciva As New SqlParameter("@porciva", SqlDbType.Decimal)
            Par_porciva.Precision = 18
            Par_porciva.Scale = 5
            Par_porciva.Value = CDec(TxtPorcIva.Text)
            Cmd.Parameters.Add(Par_porciva)

            Dim Par_porccredito As New SqlParameter("@porccredito", SqlDbType.Decimal)
            Par_porccredito.Precision = 18
            Par_porccredito.Scale = 5
            Par_porccredito.Value = CDec(TxtPorcCredito.Text)
            Cmd.Parameters.Add(Par_porccredito)

            Dim Par_vigente As New SqlParameter("@Vigente", SqlDbType.VarChar, 2)
            Par_vigente.Value = ComboVigente.Text
            Cmd.Parameters.Add(Par_vigente)

            Dim Par_Carpeta As New SqlParameter("@Carpeta", SqlDbType.VarChar, 20)
            Par_Carpeta.Value = TxtCarpeta.Text
            Cmd.Parameters.Add(Par_Carpeta)

            Dim Par_Usuario As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            Par_Usuario.Value = TxtUsuario.Text
            Cmd.Parameters.Add(Par_Usuario)

            Dim Par_Categoria As New SqlParameter("@Categoria", SqlDbType.VarChar, 30)
            Par_Categoria.Value = ComboCategoria.Text
            Cmd.Parameters.Add(Par_Categoria)

            Dim Par_Estado As New SqlParameter("@Estado", SqlDbType.VarChar, 30)
            Par_Estado.Value = ComboEstado.Text
            Cmd.Parameters.Add(Par_Estado)

            Dim Par_idpptoact As New SqlParameter("@IdPptoAct", SqlDbType.BigInt)
            ' The two output parameters carry no input value. The procedure fills them, and they
            ' are read back after execution.
            Par_idpptoact.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(Par_idpptoact)

            Dim Par_nropptoact As New SqlParameter("@NroPptoAct", SqlDbType.BigInt)
            Par_nropptoact.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(Par_nropptoact)


            ' The reader is used only to run the procedure. SqlClient fills output parameters only
            ' once the reader's results are finished or closed, which is why they are read after
            ' Cierra_Coneccion rather than straight after this call.
            Cmd.ExecuteReader()
            Cierra_Coneccion()
            ' The BigInt outputs are assigned to Text through implicit conversion. Duplicar relies
            ' on TxtIdPpto staying 0 when the save does not get this far.
            TxtIdPpto.Text = Par_idpptoact.Value
            TxtNroPpto.Text = Par_nropptoact.Value

            ' Grabar(1) switches the fields to mode 3. ButtonNuevo uses mode 1 and ButtonEditar
            ' uses mode 2.
            If n = 1 Then
                Activa_Campos(3)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Llena_Campos runs even when the save failed, because Grabar shows its error and returns
    ''' normally.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar(1)
        Llena_Campos()
    End Sub

    Private Sub Llena_Categorias()

        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim sql As String

        ' The third argument is a fixed group literal. Llena_Estado runs the same query with a
        ' different literal.
        sql = "exec TORVEREX_mglosas_Buscar @cliente,@empresa,'65'"

        Abre_Coneccion()

        da = New SqlDataAdapter(sql, Conn)
        ' If(..., "") replaces Nothing with an empty string, so the parameter always carries a
        ' value.
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        ' The result table is named "Nombre", the same as its column, and the line after fetches
        ' it by that name.
        da.Fill(ds, "Nombre")

        ComboCategoria.DataSource = ds.Tables("Nombre")
        ComboCategoria.DisplayMember = "Nombre"
        ComboCategoria.ValueMember = "Nombre"

        Cierra_Coneccion()

    End Sub

    Private Sub Llena_Estado()

        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim sql As String

        sql = "exec TORVEREX_mglosas_Buscar @cliente,@empresa,'66'"

        Abre_Coneccion()

        da = New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da.Fill(ds, "Nombre")

        ComboEstado.DataSource = ds.Tables("Nombre")
        ComboEstado.DisplayMember = "Nombre"
        ComboEstado.ValueMember = "Nombre"

        Cierra_Coneccion()

    End Sub
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        Dim xidppto As Long = Val(TxtIdPpto.Text)
        Dim xnroppto As Long = Val(TxtNroPpto.Text)

        TxtIdPpto.Text = 0
        TxtNroPpto.Text = 0

        ' Grabar(0) leaves the field mode alone because the form closes on success.
        Grabar(0)

        ' An id still at 0 means Grabar failed and has already shown its message. The original id
        ' and number are restored, and nothing is copied.
        If Val(TxtIdPpto.Text) = 0 Then
            TxtIdPpto.Text = xidppto
            TxtNroPpto.Text = xnroppto
            Exit Sub
        End If

        Try

            Abre_Coneccion()
            Dim Cmd As New SqlCommand("TORVEREX_obrapresup_Duplicar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par_idppto As New SqlParameter("@idppto", SqlDbType.BigInt)
            Par_idppto.Value = Val(TxtIdPpto.Text)
            Cmd.Parameters.Add(Par_idppto)

            Dim Par_idpptoant As New SqlParameter("@idpptoant", SqlDbType.BigInt)
            Par_idpptoant.Value = xidppto
            Cmd.Parameters.Add(Par_idpptoant)

            Cmd.ExecuteReader()
            Cierra_Coneccion()

            ' Both reloads run before Me.Close. An exception here skips the close and only shows
            ' the message.
            Llena_Campos()
            Llena_Detalle()

            Me.Close()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtIdPpto.Text = 0
        Inicia_campos()
        Llena_Campos()
        Llena_Detalle()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)

    End Sub


    ''' <summary>
    ''' Two separate confirmations are required. On success the form closes; on failure it stays
    ''' open with the message.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Usted está a punto de eliminar Presupuesto actual. ¿ Desea Eliminar ?", vbYesNo) = vbNo Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

        Try

            Abre_Coneccion()
            Dim Cmd As New SqlCommand("TORVEREX_obrapresup_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par_idppto As New SqlParameter("@idppto", SqlDbType.BigInt)
            Par_idppto.Value = Val(TxtIdPpto.Text)
            Cmd.Parameters.Add(Par_idppto)

            Cmd.ExecuteReader()
            Cierra_Coneccion()

            Me.Close()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonRecursos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecursos.Click
        Dim ventana As New FormEPresupuestoRecursos
        ' The wait cursor stays for the whole modal dialog and is reset only after ShowDialog
        ' returns.
        Me.Cursor = Cursors.WaitCursor
        VELTEVIK_AccionActual = "Ver"
        ' Values reach the dialogs only through the shared VELTEVIK_ variables, so they must be set
        ' before ShowDialog.
        VELTEVIK_LlaveActual = TxtIdPpto.Text
        ' LlaveActual2 is reset to 0 for this dialog, while the area dialogs use it for the budget
        ' id.
        VELTEVIK_LlaveActual2 = 0
        ventana.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' LlaveActual2 is not set here, so this dialog sees whatever value an earlier handler left in
    ''' it.
    ''' </summary>
    Private Sub ButtonPartidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPartidas.Click
        Dim ventana As New FormEPresupuestoPartidas
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdPpto.Text
        ventana.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the area dialog in "Nuevo" mode with key 0, passing the budget id in LlaveActual2 and
    ''' a fixed value in VELTEVIK_varnum1.
    ''' </summary>
    Private Sub ButtonAreaNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAreaNueva.Click
        Dim ventana As New FormEPresupuestoAreaEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdPpto.Text
        VELTEVIK_varnum1 = 1000
        ventana.ShowDialog()
        ' GetLastRow looks at the grid before Llena_Campos reloads it. It returns -1 when no row
        ' is displayed, and KeyBuscar then keeps its previous value.
        Dim indice As Integer = Me.DGVAreas.Rows.GetLastRow(DataGridViewElementStates.Displayed)
        If indice < 0 Then
            indice = 0
        Else
            KeyBuscar = Me.DGVAreas("IdArea", indice).Value
        End If
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' A current cell that is missing and one that is not selected both give the same message.
    ''' After the dialog, Suma runs before Llena_Campos.
    ''' </summary>
    Private Sub ButtonAreaEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAreaEditar.Click
        Dim ventana As New FormEPresupuestoAreaEdit
        If Not IsNothing(Me.DGVAreas.CurrentCell) Then
            If Me.DGVAreas.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                KeyBuscar = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                VELTEVIK_varnum1 = 1000
                ventana.ShowDialog()
                Suma()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    ''' <summary>
    ''' Inserts an area before the selected row. VELTEVIK_varnum1 gets that row's Orden minus 1, so
    ''' Orden 5 gives 4. With no selected row it gets 0 and KeyBuscar gets 0.
    ''' </summary>
    Private Sub ButtonAreaInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAreaInsertar.Click
        Dim ventana As New FormEPresupuestoAreaEdit
        VELTEVIK_AccionActual = "Insertar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdPpto.Text
        If Not IsNothing(Me.DGVAreas.CurrentCell) Then
            If Me.DGVAreas.CurrentCell.Selected = True Then
                VELTEVIK_varnum1 = Me.DGVAreas("Orden", Me.DGVAreas.CurrentCell.RowIndex).Value - 1
                KeyBuscar = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
            Else
                VELTEVIK_varnum1 = 0
                KeyBuscar = 0
            End If
        Else
            VELTEVIK_varnum1 = 0
            KeyBuscar = 0
        End If

        ' varnum2 is cleared before the dialog and read back after it as KeyBuscar. If the dialog
        ' leaves it untouched, KeyBuscar ends as 0.
        VELTEVIK_varnum2 = 0

        ventana.ShowDialog()

        KeyBuscar = VELTEVIK_varnum2

        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Deletes the selected area by IdPpto and CodigoArea, then moves KeyBuscar to the displayed
    ''' row above it.
    ''' </summary>
    Private Sub ButtonAreaBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAreaBorrar.Click
        If Not IsNothing(Me.DGVAreas.CurrentCell) Then
            If Me.DGVAreas.CurrentCell.Selected = True Then
                KeyBuscar = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                ' Answering No leaves KeyBuscar set to the selected row's IdArea from the line
                ' above.
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

                ' GetPreviousRow returns -1 for the first displayed row, which is mapped to index
                ' 0. Deleting row 3 targets row 2, but deleting row 0 targets the deleted row
                ' itself.
                Dim indice As Integer = Me.DGVAreas.Rows.GetPreviousRow(Me.DGVAreas.CurrentCell.RowIndex, DataGridViewElementStates.Displayed)
                If indice < 0 Then
                    indice = 0
                End If
                KeyBuscar = Me.DGVAreas("IdArea", indice).Value

                Try
                    Abre_Coneccion()
                    Dim Cmd As New SqlCommand("TORVEREX_obrapresuparea_Eliminar", Conn)
                    Cmd.CommandType = CommandType.StoredProcedure

                    Dim Par_idppto As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    Par_idppto.Value = Val(TxtIdPpto.Text)
                    Cmd.Parameters.Add(Par_idppto)

                    Dim Par_codigoarea As New SqlParameter("@Codigoarea", SqlDbType.VarChar, 10)
                    ' The delete key is the current row's CodigoArea, not the IdArea used for
                    ' KeyBuscar.
                    Par_codigoarea.Value = Me.DGVAreas("CodigoArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(Par_codigoarea)

                    Cmd.ExecuteReader()
                    Cierra_Coneccion()
                    Suma()
                    Llena_Campos()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared first. A dialog that returns nothing then yields an empty code,
    ''' and the rate lookup is skipped.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim ventana As New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        ventana.ShowDialog()
        TxtMoneda2.Text = VELTEVIK_varstr1

        If TxtMoneda2.Text <> "" Then
            Abre_Coneccion()
            Dim Cmd As New SqlCommand
            ' The command is plain text that runs an exec, so CommandType stays Text. The
            ' connection is attached just before execution.
            Cmd.CommandText = "exec TORVEREX_calculacambiomoneda_seleccionar @cliente,@empresa,@moneda,@fecha"
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@moneda", TxtMoneda2.Text)
            ' The rate is looked up for VELTEVIK_Fecha, not for the budget date in DTPFecha.
            Cmd.Parameters.AddWithValue("@fecha", CStr(VELTEVIK_Fecha))
            Cmd.Connection = Conn

            Dim Rea As SqlDataReader
            Rea = Cmd.ExecuteReader
            ' A found row gives parDoc and CambioAMonedaEmp, with DBNull turned into "". With no
            ' row, TxtCambio becomes "1" and both values stay blank, so neither branch below
            ' changes it.
            If Rea.Read Then
                parDoc = IIf(DBNull.Value.Equals(Rea("parDoc")), "", Rea("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(Rea("CombioAMonedaEmp")), "", Rea("CombioAMonedaEmp"))
            Else
                TxtCambio.Text = 1
                parDoc = ""
                CambioAMonedaEmp = ""
            End If

            Rea.Close()
            Cierra_Coneccion()

            ' A negative CambioAMonedaEmp forces rate 1. Otherwise a non-empty parDoc becomes the
            ' rate, so "950.5" shows as 950.50000 under a culture that uses a point as decimal
            ' separator. If neither applies, TxtCambio keeps its previous value.
            If Val(CambioAMonedaEmp) < 0 Then
                ' Formatted with the current culture, so CDec in Grabar reads it back as 1.
                TxtCambio.Text = (1D).ToString("N5")
            ElseIf parDoc <> "" Then
                ' The first assignment stores the converted decimal, and the next line reformats
                ' it to five decimals with group separators.
                TxtCambio.Text = CDec(parDoc)
                TxtCambio.Text = CDec(TxtCambio.Text).ToString("N5")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the chosen name is kept, in TxtUsuario. TxtIdEjecuta is always set to 0, whatever the
    ''' dialog returns in varnum1.
    ''' </summary>
    Private Sub ButtonAyudaEjecuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEjecuta.Click
        Dim ventana As New FormBUsuarios

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ventana.ShowDialog()
        TxtIdEjecuta.Text = 0
        TxtUsuario.Text = VELTEVIK_varstr1


    End Sub

    ''' <summary>
    ''' The current rut is passed in LlaveActual3. Afterwards the person id, rut and name are
    ''' overwritten even when the dialog returns nothing, giving 0 and "". The contact is cleared
    ''' because it belonged to the previous person.
    ''' </summary>
    Private Sub ButtonAyudaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCliente.Click
        Dim ventana As New FormBPersonas

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        ventana.ShowDialog()

        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombrePer.Text = VELTEVIK_varstr2
        TxtIdContacto.Text = 0
        TxtNombreContacto.Text = ""

    End Sub

    ''' <summary>
    ''' Passes the current person id in LlaveActual and writes back the returned contact id and
    ''' name, which are 0 and "" when nothing is chosen.
    ''' </summary>
    Private Sub ButtonAyudaContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaContacto.Click
        Dim ventana As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        ventana.ShowDialog()

        TxtIdContacto.Text = VELTEVIK_varnum1
        TxtNombreContacto.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonVerPartidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPartidas.Click
        VerPartidas()

    End Sub

    ''' <summary>
    ''' The shared frmPresupuestoAreaPADRE is replaced with a new form before the selection check,
    ''' even when only the message is shown. In "SeleccionarParaCot" mode this form closes after the
    ''' dialog. Otherwise the dialog opens in "Editar" mode and the fields reload afterwards.
    ''' </summary>
    Private Sub VerPartidas()
        frmPresupuestoAreaPADRE = New FormEPresupuestoArea
        If Not IsNothing(Me.DGVAreas.CurrentCell) Then
            If Me.DGVAreas.CurrentCell.Selected = True Then
                If MOD_AccionActual = "SeleccionarParaCot" Then
                    VELTEVIK_LlaveActual = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                    KeyBuscar = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                    VELTEVIK_AccionActual = "SeleccionarParaCot"
                    VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                    frmPresupuestoAreaPADRE.ShowDialog()
                    Me.Close()
                Else
                    VELTEVIK_LlaveActual = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                    KeyBuscar = Me.DGVAreas("IdArea", Me.DGVAreas.CurrentCell.RowIndex).Value
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                    frmPresupuestoAreaPADRE.ShowDialog()
                    Llena_Campos()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

End Class
