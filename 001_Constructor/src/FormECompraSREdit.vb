' Edits or creates one line of a resource request through a Windows form that loads the line, lets
' the user pick a resource, packing unit and urgency through helper forms, and saves it with a
' stored procedure. Load copies the shared keys, resets the fields, checks the user's rights and
' then reads the existing line, in that order. On save the fields are validated and, unless the
' option or mode exempts it, the quantity is checked against the work's budget. Helper forms
' exchange values with this form only through the shared VELTEVIK_ variables, which they
' overwrite. With Option Compare Text, every string comparison here ignores case, so "no" matches
' "No" and "fp" matches "FP".
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits one line of a resource request. The caller passes the line id, the request id, the action
''' and the mode in the shared VELTEVIK_ variables before it opens the form.
''' </summary>
Public Class FormECompraSREdit
    Public MOD_AccionActual As String
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    ''' <summary>
    ''' Quantity that the line already held when it was loaded or picked from the budget;
    ''' Chequea_Cantidad credits it back against the budget.
    ''' </summary>
    Public xcantmax As Double
    ''' <summary>
    ''' xcomprafp holds the ComprasFP option value; xmodoSR holds the mode passed in
    ''' VELTEVIK_LlaveActual3, and only its first two characters are tested.
    ''' </summary>
    Public xcomprafp, xmodoSR As String

    Private Sub FormECompraSREdit_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraSREdit_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs whenever the form closes, including the close that Grabar triggers after a
        ' successful save.
        Call ClearMemory()
    End Sub

    Private Sub FormECompraSREdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Keep copies of the shared keys now, because the help buttons overwrite VELTEVIK_LlaveActual,
        ' VELTEVIK_LlaveActual2 and VELTEVIK_AccionActual before opening their pickers.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        'indica accion a tomar
        xmodoSR = VELTEVIK_LlaveActual3

        ' The line id drives Llena_Campos; an empty or zero id means a new line.
        TxtIdSDetalle.Text = VELTEVIK_LlaveActual

        ' Inicia_campos must run before Llena_Campos, because it blanks the fields and resets
        ' xcantmax to 0, which would wipe the loaded values if run afterwards.
        Call Inicia_campos()
        Call Inicia_Usuario()
        Call Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        ' In either action the resource code and its picker stay enabled.
        If MOD_AccionActual <> "Editar" Then
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        Else
            TxtIdRec.Enabled = True
            ButtonAyudaRecurso.Enabled = True
        End If
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        TxtUrgencia.Text = ""
        ' This text is set while the old item list is still in place; SelectedIndex below sets the
        ' first state again once the list is rebuilt.
        ComboEstadoLinea.Text = aEstadoLinea(0)

        xcantmax = 0
        ' Read once per opening; ButtonGrabar_Click compares it with "No" to decide whether the
        ' budget check applies.
        xcomprafp = Lee_Opciones("ComprasFP")

        ComboEstadoLinea.Items.Clear()
        ComboEstadoLinea.Items.Add(aEstadoLinea(0))
        ComboEstadoLinea.Items.Add(aEstadoLinea(1))
        ComboEstadoLinea.SelectedIndex = 0
    End Sub

    Private Sub Llena_Campos()
        Dim cmConsulta As SqlCommand
        Dim drConsulta As SqlDataReader
        Dim DsDetalle As New DataSet

        ' Val gives 0 for an empty or non-numeric id, so a new line keeps the blank fields from
        ' Inicia_campos.
        If Val(TxtIdSDetalle.Text) = 0 Then Exit Sub

        Call Abre_Coneccion(False)

        cmConsulta = New SqlCommand
        cmConsulta.CommandText = String.Format("exec TORVEREX_compsrdetalle_editar @IdSDetalle")
        cmConsulta.Parameters.AddWithValue("@IdSDetalle", TxtIdSDetalle.Text)
        cmConsulta.Connection = Conn
        drConsulta = cmConsulta.ExecuteReader()

        If drConsulta.Read Then
            ' Each column falls back to an empty string when it is NULL.
            TxtIdRec.Text = IIf(DBNull.Value.Equals(drConsulta.Item("IdRec")), "", drConsulta.Item("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Nombre")), "", drConsulta.Item("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Unidad")), "", drConsulta.Item("Unidad"))
            TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(drConsulta.Item("UniEmbalaje")), "", drConsulta.Item("UniEmbalaje"))
            TxtFactor.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Factor")), "", drConsulta.Item("Factor"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Cantidad")), "", drConsulta.Item("Cantidad"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Notas")), "", drConsulta.Item("Notas"))
            TxtUrgencia.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Urgencia")), "", drConsulta.Item("Urgencia"))
            ComboEstadoLinea.Text = IIf(DBNull.Value.Equals(drConsulta.Item("EstadoLinea")), "", drConsulta.Item("EstadoLinea"))
            ' Shows the quantity with two decimals, for example 2.5 becomes 2.50.
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            ' Records the loaded quantity, rounded to two decimals, so the budget check does not
            ' count this line's own amount twice.
            xcantmax = CDbl(CDbl(TxtCantidad.Text).ToString("N2"))
        End If
        drConsulta.Close()

        Call Cierra_Coneccion()

    End Sub

    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click
        ' Checks run in order and the first failure shows a message and stops; nothing is written
        ' until all pass.
        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If
        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If
        If IsNumeric(TxtCantidad.Text) Then
            If CDbl(TxtCantidad.Text) = 0 Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            Else
                ' The budget check is skipped when ComprasFP is anything other than "No" or when
                ' the mode starts with "FP".
                If xcomprafp = "No" And Mid(xmodoSR, 1, 2) <> "FP" Then
                    If Chequea_Cantidad() = False Then
                        MsgBox("Cantidad sobrepasa lo Presupuestado.")
                        Exit Sub
                    End If
                End If
            End If
        Else
            MsgBox("Debe agregar Cantidad valida.")
            Exit Sub
        End If

        If ComboEstadoLinea.Text = "" Then
            MsgBox("Debe agregar Estado Valido.")
            Exit Sub
        End If

        ' Grabar stores the procedure's returned id in TxtIdSDetalle, so a newly created line's id
        ' is what reaches Actualiza_Estados.
        Call Grabar()

        Call Actualiza_Estados("S.Recursos", CLng(Val(TxtIdSDetalle.Text)))

    End Sub

    Private Sub Grabar()
        Dim cmConsulta As SqlCommand
        Dim pmtro1, pmtro2, pmtro3, pmtro4, pmtro5, pmtro6, pmtro7, pmtro8, pmtro9, pmtro11 As SqlParameter

        Try
            Call Abre_Coneccion(False)

            cmConsulta = New SqlCommand("TORVEREX_compsrdetalle_Grabar", Conn)
            cmConsulta.CommandType = CommandType.StoredProcedure

            pmtro1 = New SqlParameter("@IdSDetalle", SqlDbType.BigInt)
            ' Val of an empty id gives 0, which is what goes to the procedure for a line not yet
            ' stored.
            pmtro1.Value = Val(TxtIdSDetalle.Text)
            cmConsulta.Parameters.Add(pmtro1)

            pmtro2 = New SqlParameter("@idscabeza", SqlDbType.BigInt)
            pmtro2.Value = MOD_LlaveActual2
            cmConsulta.Parameters.Add(pmtro2)

            pmtro3 = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            pmtro3.Value = TxtIdRec.Text
            cmConsulta.Parameters.Add(pmtro3)

            pmtro4 = New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            pmtro4.Value = TxtUniEmbalaje.Text
            cmConsulta.Parameters.Add(pmtro4)

            pmtro5 = New SqlParameter("@factor", SqlDbType.Money)
            ' CDbl fails on an empty or non-numeric factor or quantity; the Catch below then shows
            ' the error and the form stays open.
            pmtro5.Value = CDbl(TxtFactor.Text)
            cmConsulta.Parameters.Add(pmtro5)

            pmtro6 = New SqlParameter("@cantidad", SqlDbType.Money)
            pmtro6.Value = CDbl(TxtCantidad.Text)
            cmConsulta.Parameters.Add(pmtro6)

            pmtro7 = New SqlParameter("@notas", SqlDbType.VarChar, 60)
            pmtro7.Value = TxtNotas.Text
            cmConsulta.Parameters.Add(pmtro7)

            pmtro8 = New SqlParameter("@urgencia", SqlDbType.VarChar, 20)
            pmtro8.Value = TxtUrgencia.Text
            cmConsulta.Parameters.Add(pmtro8)

            pmtro11 = New SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            pmtro11.Value = ComboEstadoLinea.Text
            cmConsulta.Parameters.Add(pmtro11)

            ' Output parameter through which the procedure returns the line id.
            pmtro9 = New SqlParameter("@IdSDetalleAct", SqlDbType.BigInt)
            pmtro9.Direction = ParameterDirection.Output
            cmConsulta.Parameters.Add(pmtro9)

            cmConsulta.ExecuteNonQuery()
            Call Cierra_Coneccion()

            TxtIdSDetalle.Text = pmtro9.Value
            ' The form closes only after a successful save.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function Chequea_Cantidad() As Boolean
        Dim cmConsulta As SqlCommand
        Dim drConsulta As SqlDataReader

        Dim xIdPpto As Long = 0
        Dim xppto As Double = 0
        Dim xpedido As Double = 0

        Call Abre_Coneccion(False)

        cmConsulta = New SqlCommand
        ' Looks up the current work by client, company and work code to find its working budget
        ' id.
        cmConsulta.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmConsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmConsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmConsulta.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmConsulta.Connection = Conn
        drConsulta = cmConsulta.ExecuteReader()

        If drConsulta.Read Then
            ' A NULL budget id becomes 0.
            xIdPpto = IIf(DBNull.Value.Equals(drConsulta.Item("IdPptoTrabajo")), 0, drConsulta.Item("IdPptoTrabajo"))
            drConsulta.Close()
            Call Cierra_Coneccion()
        Else
            drConsulta.Close()
            Call Cierra_Coneccion()
            ' Without a matching work the check fails and the save stops.
            MsgBox("No encontro Obra.")
            Return False
        End If
        drConsulta.Close()
        Call Cierra_Coneccion()

        Call Abre_Coneccion(False)

        'Hace primero un Rehace
        cmConsulta = New SqlCommand
        ' Recalculates the budget summary row for this resource before reading it, so Ppto and
        ' Pedido reflect current data.
        cmConsulta.CommandText = String.Format("exec TORVEREX_Rehace_RecursoPresupuestoUno @Cliente,@Empresa,@IdPpto,@IdRec")
        cmConsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmConsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmConsulta.Parameters.AddWithValue("@IdPpto", xIdPpto)
        cmConsulta.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        cmConsulta.Connection = Conn
        cmConsulta.ExecuteNonQuery()

        cmConsulta = New SqlCommand
        cmConsulta.CommandText = String.Format("select * from AUX_RecursosPresupuesto where Cliente=@Cliente and Empresa=@Empresa and IdPpto=@IdPpto and IdRec=@IdRec")
        cmConsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmConsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmConsulta.Parameters.AddWithValue("@IdPpto", xIdPpto)
        cmConsulta.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        cmConsulta.Connection = Conn
        drConsulta = cmConsulta.ExecuteReader()

        ' If the resource has no summary row in the budget, the quantity is refused.
        If drConsulta.Read Then
            xppto = IIf(DBNull.Value.Equals(drConsulta.Item("Ppto")), 0, drConsulta.Item("Ppto"))
            xpedido = IIf(DBNull.Value.Equals(drConsulta.Item("Pedido")), 0, drConsulta.Item("Pedido"))
            ' The text boxes are converted to numbers implicitly. Example: Ppto 100, Pedido 90,
            ' xcantmax 5, new quantity 8, factor 2 gives 100 - 90 + (5 - 8) * 2 = 4, which passes;
            ' a new quantity of 11 gives -2, which fails.
            If xppto - xpedido + ((xcantmax - TxtCantidad.Text) * TxtFactor.Text) >= 0 Then
                Chequea_Cantidad = True
            Else
                Chequea_Cantidad = False
            End If
        Else
            Chequea_Cantidad = False
        End If
        drConsulta.Close()
        Call Cierra_Coneccion()
    End Function

    Private Sub Inicia_Usuario()
        ' Without the right checked by Valida_Usuario("D1", 3) the form can still be viewed, but
        ' nothing can be saved.
        If Valida_Usuario("D1", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyudaUniEmbalaje_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim formMant As New FormBUniEmbalaje

        ' The picker returns the chosen unit in VELTEVIK_varstr1 and its factor in
        ' VELTEVIK_varnum1; both are cleared first so a cancelled pick can be detected.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0  'factor
        VELTEVIK_varnum2 = 0
        ' The current resource code is passed so the picker can offer that resource's units.
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"

        formMant.ShowDialog()

        ' A cancelled pick or a zero factor leaves the unit, factor and quantity unchanged.
        If VELTEVIK_varstr1 = "" Or VELTEVIK_varnum1 = 0 Then Exit Sub
        Dim xfactorant As Double = If(IsNumeric(TxtFactor.Text), CDbl(TxtFactor.Text), 0)
        ' A missing or zero old factor is treated as 1, so the conversion never multiplies the
        ' quantity by zero.
        If xfactorant = 0 Then xfactorant = 1
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1
        'debe convertir Cantidades si las habia ingresado
        If TxtCantidad.Text <> 0 Then
            ' Converts the typed quantity into the new packing unit. Example: 12 with an old factor
            ' of 1 and a new factor of 4 becomes 3.00.
            TxtCantidad.Text = TxtCantidad.Text * xfactorant / TxtFactor.Text
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            MsgBox("ATENCION. Cantidad ha sido reemplazada segun nueva unidad.")
        End If

    End Sub

    Private Sub ButtonAyudaRecurso_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim formMant As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' Restricts the resource picker to the first usage type in aComboTipoUsoRec.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"

        formMant.ShowDialog()

        ' The returned values are copied even after a cancelled pick, so cancelling blanks the
        ' code, name and units.
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        ' A new resource starts with its base unit as packing unit and factor 1.
        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        TxtFactor.Text = 1

    End Sub

    Private Sub ButtonAyudaRecurso1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        Dim formMant As New FormBRecursosPresupuestoSR
        Dim cmConsulta As SqlCommand
        Dim drConsulta As SqlDataReader
        Dim xIdPpto As Long

        'Donde encuentra IdPpto

        Call Abre_Coneccion(False)

        cmConsulta = New SqlCommand
        ' Same work lookup as in Chequea_Cantidad, here to give the budget picker its budget id.
        cmConsulta.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmConsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmConsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmConsulta.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmConsulta.Connection = Conn
        drConsulta = cmConsulta.ExecuteReader()

        If drConsulta.Read Then
            xIdPpto = IIf(DBNull.Value.Equals(drConsulta.Item("IdPptoTrabajo")), 0, drConsulta.Item("IdPptoTrabajo"))
            drConsulta.Close()
            Call Cierra_Coneccion()
        Else
            drConsulta.Close()
            Call Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        ' The budget-resource picker receives the budget id and "SR" and returns code, name, unit
        ' and a quantity.
        VELTEVIK_LlaveActual = xIdPpto
        VELTEVIK_LlaveActual2 = "SR"
        VELTEVIK_AccionActual = "Seleccionar"

        formMant.ShowDialog()

        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        TxtFactor.Text = 1
        ' The quantity offered by the budget picker is shown with two decimals.
        TxtCantidad.Text = VELTEVIK_varnum1
        TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
        ' The picked quantity also becomes xcantmax, so the budget check treats it as this line's
        ' existing amount.
        xcantmax = CDbl(CDbl(TxtCantidad.Text).ToString("N2"))
    End Sub

    Private Sub ButtonAyudaUrgencia_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaUrgencia.Click
        Dim formMant As New FormBGlosas

        VELTEVIK_varstr1 = ""
        ' Opens the glossary picker with key 9 for urgency texts.
        VELTEVIK_LlaveActual = 9
        VELTEVIK_AccionActual = "Seleccionar"

        formMant.ShowDialog()

        ' A cancelled pick leaves an empty urgency.
        TxtUrgencia.Text = VELTEVIK_varstr1

    End Sub

    Private Sub TxtIdRec_LostFocus(sender As Object, e As System.EventArgs) Handles TxtIdRec.LostFocus
        Dim cmConsulta As SqlCommand
        Dim drConsulta As SqlDataReader

        ' Fills name and unit when the user leaves the resource code field.
        If TxtIdRec.Text <> "" Then
            Call Abre_Coneccion(False)

            cmConsulta = New SqlCommand
            cmConsulta.CommandText = String.Format("exec TORVEREX_mrecursos_editar @Cliente,@Empresa,@IdRec")
            cmConsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmConsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmConsulta.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
            cmConsulta.Connection = Conn
            drConsulta = cmConsulta.ExecuteReader()

            If drConsulta.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Nombre")), "", drConsulta.Item("Nombre"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(drConsulta.Item("Unidad")), "", drConsulta.Item("Unidad"))
                ' A packing unit already chosen is kept; only an empty one defaults to the base
                ' unit with factor 1.
                If TxtUniEmbalaje.Text = "" Then
                    TxtUniEmbalaje.Text = TxtUnidad.Text
                    TxtFactor.Text = 1
                End If
            Else
                ' An unknown code clears the name, so ButtonGrabar_Click refuses to save until a
                ' valid code is entered.
                TxtNombre.Text = ""
                TxtUnidad.Text = ""
            End If
            drConsulta.Close()

            Call Cierra_Coneccion()
        Else
            TxtNombre.Text = ""
            TxtUnidad.Text = ""
            TxtUniEmbalaje.Text = ""
            ' An empty code also clears the packing unit and sets the factor to 0.
            TxtFactor.Text = 0
        End If
    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        ' The help form is told which form called it through the shared key.
        VELTEVIK_LlaveActual = "FormECompraSREdit"
        formulario.Show()
    End Sub
End Class
