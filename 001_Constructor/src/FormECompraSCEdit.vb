' Edits one detail line of a quotation request, identified by the key in TxtIdSCotDetalle, through
' stored procedures on the shared connection Conn. Load copies the shared VELTEVIK_ keys, clears
' the fields, applies the user's save permission and reads any existing line. Picker dialogs
' exchange values through VELTEVIK_ globals: each handler sets or clears them before ShowDialog
' and reads them back afterwards. Saving checks the fields, calls the save procedure, closes the
' form, and updates statuses only when the save succeeded.
Option Compare Text
Option Explicit On
Public Class FormECompraSCEdit

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Detail-line key, copied from VELTEVIK_LlaveActual at load.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    ''' <summary>
    ''' Set True only at the end of a successful Grabar; ButtonGrabar_Click reads it after Grabar
    ''' returns.
    ''' </summary>
    Private MOD_Grabado As Boolean

    Private Sub FormECompraSCEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraSCEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraSCEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copy the shared keys before anything else, because the help buttons overwrite
        ' VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 before opening their pickers.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ' A blank or zero key means a new line, and Llena_Campos then leaves the cleared fields as
        ' they are.
        TxtIdSCotDetalle.Text = VELTEVIK_LlaveActual
        ' Clearing must come before Llena_Campos, or it would wipe the loaded values.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        If MOD_AccionActual <> "Editar" Then
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        Else
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        End If
        'LIMPIA TEXTBOX
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = ""
        ' Starts at 0 rather than blank because the picker handlers call CDbl on this text, and
        ' CDbl("") throws.
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        TxtIdSDetalle.Text = 0
    End Sub

    Private Sub Llena_Campos()
        Dim dts As New DataSet
        ' Val returns 0 for empty or non-numeric text, so no query runs for a new line.
        If Val(TxtIdSCotDetalle.Text) = 0 Then Exit Sub

        Abre_Coneccion(False)
        Dim command As New SqlClient.SqlCommand
        command.CommandText = String.Format("exec TORVEREX_compscdetalle_editar @IdSCotDetalle")
        command.Parameters.AddWithValue("@IdSCotDetalle", TxtIdSCotDetalle.Text)
        command.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()
        ' Only the first row is used; with no row the cleared defaults stay.
        If reader.Read Then
            TxtIdRec.Text = IIf(System.DBNull.Value.Equals(reader("IdRec")), "", reader("IdRec"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(reader("Nombre")), "", reader("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(reader("Unidad")), "", reader("Unidad"))
            TxtUniEmbalaje.Text = IIf(System.DBNull.Value.Equals(reader("UniEmbalaje")), "", reader("UniEmbalaje"))
            ' Numeric columns fall back to 0 instead of "" so that later CDbl and Val calls still
            ' parse them.
            TxtFactor.Text = IIf(System.DBNull.Value.Equals(reader("Factor")), 0, reader("Factor"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(reader("Cantidad")), 0, reader("Cantidad"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(reader("Notas")), "", reader("Notas"))
            TxtIdSDetalle.Text = IIf(System.DBNull.Value.Equals(reader("IdSDetalle")), 0, reader("IdSDetalle"))
            ' Reformatted with two decimals, e.g. 12.5 shows as 12.50, using the current culture's
            ' separators.
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
        End If
        reader.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The name is filled only by a lookup or a picker, so a code that TxtIdRec_LostFocus could
        ' not find leaves it blank and blocks the save.
        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If
        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If
        ' OrElse keeps CDbl from running on non-numeric text.
        If Not IsNumeric(TxtCantidad.Text) OrElse CDbl(TxtCantidad.Text) = 0 Then
            MsgBox("Debe agregar Cantidad valida distinta de 0.")
            Exit Sub
        End If
        Grabar()
        ' Passes the key that Grabar copied from the procedure's output parameter, so a new line
        ' is updated under its new key.
        If MOD_Grabado Then Actualiza_Estados("S.Cotizacion", Val(TxtIdSCotDetalle.Text))
    End Sub

    Private Sub Grabar()
        ' Reset so that a success from an earlier attempt does not carry over to a failed one.
        MOD_Grabado = False
        Try
            Abre_Coneccion(False)
            Dim command As New SqlClient.SqlCommand("TORVEREX_compscdetalle_Grabar", Conn)
            command.CommandType = CommandType.StoredProcedure
            Dim Param_IdSCotDetalle As New SqlClient.SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            ' A new line sends 0 here.
            Param_IdSCotDetalle.Value = Val(TxtIdSCotDetalle.Text)
            command.Parameters.Add(Param_IdSCotDetalle)
            Dim Param_idscotcabeza As New SqlClient.SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            ' Use the header key captured at load, not VELTEVIK_LlaveActual2, which ButtonAyudaRecurso1
            ' sets to "SC".
            Param_idscotcabeza.Value = MOD_LlaveActual2
            command.Parameters.Add(Param_idscotcabeza)
            Dim Param_idrec As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            Param_idrec.Value = TxtIdRec.Text
            command.Parameters.Add(Param_idrec)
            Dim Param_uniembalaje As New SqlClient.SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            Param_uniembalaje.Value = TxtUniEmbalaje.Text
            command.Parameters.Add(Param_uniembalaje)
            Dim Param_factor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
            Param_factor.Value = TxtFactor.Text
            command.Parameters.Add(Param_factor)
            Dim Param_cantidad As New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
            Param_cantidad.Value = CDbl(TxtCantidad.Text)
            command.Parameters.Add(Param_cantidad)
            Dim Param_notas As New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 60)
            Param_notas.Value = TxtNotas.Text
            command.Parameters.Add(Param_notas)
            Dim Param_idsdetalle As New SqlClient.SqlParameter("@idsdetalle", SqlDbType.BigInt)
            ' Becomes 0 whenever a resource is picked or the code is cleared.
            Param_idsdetalle.Value = Val(TxtIdSDetalle.Text)
            command.Parameters.Add(Param_idsdetalle)
            ' ExecuteNonQuery runs the procedure to completion, so param8 holds the output key
            ' once it returns.
            Dim param8 As New SqlClient.SqlParameter("@IdSCotDetalleAct", SqlDbType.BigInt)
            param8.Direction = ParameterDirection.Output
            command.Parameters.Add(param8)
            command.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The key is copied into the text box so that ButtonGrabar_Click can read it after the
            ' form starts closing.
            TxtIdSCotDetalle.Text = param8.Value
            MOD_Grabado = True
            ' Closing raises FormClosing, which calls ClearMemory.
            Me.Close()
        Catch ex As Exception
            ' The state check covers a failure that occurs either before or after the connection
            ' was opened.
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Cierra_Coneccion()
            ' On failure the form stays open and MOD_Grabado remains False, so no status update
            ' follows.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Inicia_Usuario()
        Dim Bac As Boolean

        Bac = Valida_Usuario("D2", 3) 'grabar
        ' Only the save button depends on this check; every field stays editable.
        If Bac = False Then ButtonGrabar.Enabled = False

    End Sub

    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim miform As New FormBUniEmbalaje
        ' Clearing the return values means a cancelled picker yields an empty unit and a factor of
        ' 0.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' The packing-unit picker receives the resource code through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"
        miform.ShowDialog()
        ' A blank or zero old factor is treated as 1.
        Dim pFactorAnt As Double = 1
        If IsNumeric(TxtFactor.Text) AndAlso CDbl(TxtFactor.Text) <> 0 Then pFactorAnt = CDbl(TxtFactor.Text)
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1
        ' After a cancelled pick the factor is 0, so the conversion is skipped and the quantity
        ' stays unchanged.
        If CDbl(TxtCantidad.Text) <> 0 AndAlso CDbl(TxtFactor.Text) <> 0 Then
            ' The quantity is converted to the new unit, e.g. 100 with an old factor of 1 and a new
            ' factor of 10 becomes 10.00.
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * pFactorAnt / CDbl(TxtFactor.Text)
            ' Rounds the converted quantity to two decimals for display, e.g. 100 × 1 / 3 shows as
            ' 33.33.
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            MsgBox("ATENCION. Cantidad ha sido reemplazada segun nueva unidad.")
        End If

    End Sub

    ''' <summary>
    ''' Resource picker that receives the first entry of aComboTipoUsoRec through
    ''' VELTEVIK_LlaveActual8.
    ''' </summary>
    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim miform As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        miform.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        ' A new resource drops the link to any IdSDetalle and resets the packing unit to the
        ' resource's own unit with factor 1; the quantity is kept.
        TxtIdSDetalle.Text = 0
        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        TxtFactor.Text = 1
        ' The note is written only when Verif_RecConvenio returns nonzero; otherwise the existing
        ' notes are left as they are.
        If Verif_RecConvenio(TxtIdRec.Text) <> 0 Then
            TxtNotas.Text = "Recurso con convenio"
        End If
    End Sub


    ''' <summary>
    ''' Picks a resource from the budget of the current Cliente/Empresa/Obra, which must first be
    ''' looked up here.
    ''' </summary>
    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        Dim miform As New FormBRecursosPresupuestoSR

        'BUSCA IDPPTO TRABAJO
        Dim pIdPptoTrabajo As Long
        Abre_Coneccion(False)
        Dim command As New SqlClient.SqlCommand
        command.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        ' Appending "" turns a Nothing global into an empty string before it is sent as a
        ' parameter.
        command.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        command.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        command.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        command.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()
        If reader.Read Then
            ' A NULL IdPptoTrabajo is passed to the picker as 0.
            pIdPptoTrabajo = IIf(System.DBNull.Value.Equals(reader("IdPptoTrabajo")), 0, reader("IdPptoTrabajo"))
            reader.Close()
            Cierra_Coneccion()
        Else
            reader.Close()
            Cierra_Coneccion()
            ' When no matching Obra row is found, the picker is not opened and the fields stay
            ' unchanged.
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = pIdPptoTrabajo
        ' These overwrite the shared keys that Load copied into MOD_LlaveActual and
        ' MOD_LlaveActual2, which Grabar uses.
        VELTEVIK_LlaveActual2 = "SC"
        VELTEVIK_AccionActual = "Seleccionar"
        miform.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        TxtIdSDetalle.Text = 0

        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        TxtFactor.Text = 1
        ' Unlike the other resource picker, this one also sets the quantity, taken from
        ' VELTEVIK_varnum1.
        TxtCantidad.Text = VELTEVIK_varnum1
        TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
        If Verif_RecConvenio(TxtIdRec.Text) <> 0 Then
            TxtNotas.Text = "Recurso con convenio"
        End If

    End Sub

    Private Sub ButtonAyudaRecurso2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso2.Click

    End Sub

    Private Sub TxtIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdRec.LostFocus
        ' Runs whenever the code box loses focus, whether it was typed in or filled by a picker.
        If TxtIdRec.Text <> "" Then
            Abre_Coneccion(False)
            Dim command As New SqlClient.SqlCommand
            command.CommandText = String.Format("exec TORVEREX_mrecursos_editar @Cliente,@Empresa,@IdRec")
            command.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            command.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            command.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
            command.Connection = Conn
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()
            If reader.Read Then
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(reader("Nombre")), "", reader("Nombre"))
                TxtUnidad.Text = IIf(System.DBNull.Value.Equals(reader("Unidad")), "", reader("Unidad"))
                ' Only a blank packing unit is defaulted, so a unit the user already chose
                ' survives a fresh lookup.
                If TxtUniEmbalaje.Text = "" Then
                    TxtUniEmbalaje.Text = TxtUnidad.Text
                    TxtFactor.Text = 1
                End If
                If Verif_RecConvenio(TxtIdRec.Text) <> 0 Then
                    TxtNotas.Text = "Recurso con convenio"
                End If
            Else
                ' An unknown code blanks the name, which later makes ButtonGrabar_Click refuse to
                ' save.
                TxtNombre.Text = ""
                TxtUnidad.Text = ""
            End If
            reader.Close()
            Cierra_Coneccion()
        Else
            ' An empty code clears every field that depends on the resource, including the
            ' IdSDetalle link.
            TxtNombre.Text = ""
            TxtUnidad.Text = ""
            TxtUniEmbalaje.Text = ""
            TxtFactor.Text = 0
            TxtIdSDetalle.Text = 0
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim miform As New FormAAyuda
        ' The help form gets this form's name through VELTEVIK_LlaveActual and is shown modeless;
        ' the keys saved in Load are not affected.
        VELTEVIK_LlaveActual = "FormECompraSCEdit"
        miform.Show()
    End Sub

End Class
