' Edits one detail row stored through the TORVEREX_remundetalle procedures, tying a person with a
' fixed contract to an area, partida and resource, with budgeted, previous, projected and real
' quantity, price and subtotal. Load takes the row and parent keys from shared globals, resets
' every field, applies the user permission check and then loads the existing row when the key is
' non-zero. Each picker button clears the globals its dialog writes, shows the dialog modally and
' copies the globals back, then re-checks the employee or refreshes the budget figures. Saving
' validates the required fields, recomputes the subtotals with Calcula and calls Grabar. Each
' database step opens the shared Conn with Abre_Coneccion before its command and releases it with
' Cierra_Coneccion afterwards.
Option Compare Text
''' <summary>
''' Edit form for one payroll detail line. It is driven by shared VELTEVIK_ globals: Load reads the key
''' and action from them, and each picker dialog returns its choice through them.
''' </summary>
Public Class FormERemuneraEdit
    ''' <summary>
    ''' Private copy of the caller's action, taken in Load before any picker can reuse the shared
    ''' global.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormERemuneraEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormERemuneraEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Me.Close that Grabar issues after a successful save.
        ClearMemory()
    End Sub
    Private Sub FormERemuneraEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption shows whatever VELTEVIK_NombreIdPersona held when the caller opened the
        ' form.
        lblRut.Text = VELTEVIK_NombreIdPersona
        ' The key and action are copied into the form at load because the picker buttons later
        ' overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The detail key decides between loading and starting blank: Val of an empty or zero key
        ' is 0, so Llena_Campos returns at once. TxtIdRemun is the parent key that Grabar sends
        ' back unchanged.
        TxtIdRemunDet.Text = VELTEVIK_LlaveActual
        TxtIdRemun.Text = VELTEVIK_LlaveActual2

        ' Order matters: defaults come first so a new row shows zeros, the permission check may
        ' disable saving, and Llena_Campos overwrites the defaults only when a row is found.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Puts the row fields back to neutral values so a new row starts empty and a partial load
    ''' never leaves stale text.
    ''' </summary>
    Private Sub Inicia_campos()
        ' Numeric boxes get 0 rather than "" so IsNumeric and CDbl in Calcula, ButtonGrabar_Click
        ' and Grabar always find a number.
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombrePer.Text = ""
        TxtNroFichaObra.Text = 0
        TxtAreaTrabajo.Text = ""
        TxtLabor.Text = ""

        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = ""
        TxtNombrePartida.Text = ""
        TxtIdRec.Text = ""
        TxtIdAnalisis.Text = ""
        TxtNombreRec.Text = ""
        TxtUnidad.Text = ""

        TxtCantPpto.Text = 0
        TxtPrecioPpto.Text = 0
        TxtSubTotalPpto.Text = 0

        TxtCantAnterior.Text = 0
        TxtPrecioAnterior.Text = 0
        TxtSubTotalAnterior.Text = 0

        TxtCantProy.Text = 0
        TxtPrecioProy.Text = 0
        TxtSubTotalProy.Text = 0

        TxtCantReal.Text = 0
        TxtPrecioReal.Text = 0
        TxtSubTotalReal.Text = 0


    End Sub
    ''' <summary>
    ''' Reads the stored row through TORVEREX_remundetalle_editar and copies each column into its
    ''' box. If the key is 0 or no row comes back, the defaults from Inicia_campos stay.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim Ds As New DataSet
        Dim cm As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        ' Val("") and Val("abc") both give 0, so a missing or unreadable key skips the query.
        If Val(TxtIdRemunDet.Text) = 0 Then
            Exit Sub
        End If

        Abre_Coneccion()

        cm = New SqlClient.SqlCommand()
        cm.CommandText = "exec TORVEREX_remundetalle_editar @IdRemunDet"
        ' Val returns a Double, so AddWithValue sends the key as a float parameter.
        cm.Parameters.AddWithValue("@IdRemunDet", Val(TxtIdRemunDet.Text))

        cm.Connection = Conn

        dr = cm.ExecuteReader

        ' Only the first row is used. Each DBNull becomes 0 for ids and amounts and "" for text,
        ' so no box is ever set from a null.
        If dr.Read Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(dr.Item("IdPer")), 0, dr.Item("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(dr.Item("Rut")), "", dr.Item("Rut"))
            TxtNombrePer.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePer")), "", dr.Item("NombrePer"))
            TxtIdEmpleado.Text = IIf(DBNull.Value.Equals(dr.Item("IdEmpleado")), 0, dr.Item("IdEmpleado"))
            TxtNroFichaObra.Text = IIf(DBNull.Value.Equals(dr.Item("NroFichaObra")), 0, dr.Item("NroFichaObra"))
            TxtAreaTrabajo.Text = IIf(DBNull.Value.Equals(dr.Item("AreaTrabajo")), "", dr.Item("AreaTrabajo"))
            TxtLabor.Text = IIf(DBNull.Value.Equals(dr.Item("Labor")), "", dr.Item("Labor"))

            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dr.Item("CodigoArea")), "", dr.Item("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(dr.Item("NombreArea")), "", dr.Item("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(dr.Item("Partida")), "", dr.Item("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(dr.Item("IdDet")), 0, dr.Item("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePartida")), "", dr.Item("NombrePartida"))
            ' IdRec is a text id, sent later as VarChar(20), so a null maps to "" rather than 0,
            ' unlike the numeric ids around it.
            TxtIdRec.Text = IIf(DBNull.Value.Equals(dr.Item("IdRec")), "", dr.Item("IdRec"))
            TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(dr.Item("IdAnalisis")), 0, dr.Item("IdAnalisis"))
            TxtNombreRec.Text = IIf(DBNull.Value.Equals(dr.Item("NombreRec")), "", dr.Item("NombreRec"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))

            TxtCantPpto.Text = IIf(DBNull.Value.Equals(dr.Item("CantPpto")), 0, dr.Item("CantPpto"))
            TxtPrecioPpto.Text = IIf(DBNull.Value.Equals(dr.Item("PrecioPpto")), 0, dr.Item("PrecioPpto"))
            TxtSubTotalPpto.Text = IIf(DBNull.Value.Equals(dr.Item("SubTotalPpto")), 0, dr.Item("SubTotalPpto"))

            TxtCantAnterior.Text = IIf(DBNull.Value.Equals(dr.Item("CantAnterior")), 0, dr.Item("CantAnterior"))
            TxtPrecioAnterior.Text = IIf(DBNull.Value.Equals(dr.Item("PrecioAnterior")), 0, dr.Item("PrecioAnterior"))
            TxtSubTotalAnterior.Text = IIf(DBNull.Value.Equals(dr.Item("SubTotalAnterior")), 0, dr.Item("SubTotalAnterior"))

            TxtCantProy.Text = IIf(DBNull.Value.Equals(dr.Item("CantProy")), 0, dr.Item("CantProy"))
            TxtPrecioProy.Text = IIf(DBNull.Value.Equals(dr.Item("PrecioProy")), 0, dr.Item("PrecioProy"))
            TxtSubTotalProy.Text = IIf(DBNull.Value.Equals(dr.Item("SubTotalProy")), 0, dr.Item("SubTotalProy"))

            TxtCantReal.Text = IIf(DBNull.Value.Equals(dr.Item("CantReal")), 0, dr.Item("CantReal"))
            TxtPrecioReal.Text = IIf(DBNull.Value.Equals(dr.Item("PrecioReal")), 0, dr.Item("PrecioReal"))
            TxtSubTotalReal.Text = IIf(DBNull.Value.Equals(dr.Item("SubTotalReal")), 0, dr.Item("SubTotalReal"))

            ' Amounts are reformatted with "N2", two decimals with the current culture's group
            ' separator; for example 1234.5 becomes "1,234.50" under en-US. CDbl in Grabar parses
            ' this text back under the same culture.
            If IsNumeric(TxtCantPpto.Text) Then
                TxtCantPpto.Text = (CDbl(TxtCantPpto.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecioPpto.Text) Then
                TxtPrecioPpto.Text = (CDbl(TxtPrecioPpto.Text)).ToString("N2")
            End If
            If IsNumeric(TxtSubTotalPpto.Text) Then
                TxtSubTotalPpto.Text = (CDbl(TxtSubTotalPpto.Text)).ToString("N2")
            End If
            If IsNumeric(TxtCantAnterior.Text) Then
                TxtCantAnterior.Text = (CDbl(TxtCantAnterior.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecioAnterior.Text) Then
                TxtPrecioAnterior.Text = (CDbl(TxtPrecioAnterior.Text)).ToString("N2")
            End If
            If IsNumeric(TxtSubTotalAnterior.Text) Then
                TxtSubTotalAnterior.Text = (CDbl(TxtSubTotalAnterior.Text)).ToString("N2")
            End If
            If IsNumeric(TxtCantProy.Text) Then
                TxtCantProy.Text = (CDbl(TxtCantProy.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecioProy.Text) Then
                TxtPrecioProy.Text = (CDbl(TxtPrecioProy.Text)).ToString("N2")
            End If
            If IsNumeric(TxtSubTotalProy.Text) Then
                TxtSubTotalProy.Text = (CDbl(TxtSubTotalProy.Text)).ToString("N2")
            End If
            If IsNumeric(TxtCantReal.Text) Then
                TxtCantReal.Text = (CDbl(TxtCantReal.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecioReal.Text) Then
                TxtPrecioReal.Text = (CDbl(TxtPrecioReal.Text)).ToString("N2")
            End If
            If IsNumeric(TxtSubTotalReal.Text) Then
                TxtSubTotalReal.Text = (CDbl(TxtSubTotalReal.Text)).ToString("N2")
            End If
        End If

        ' The reader is closed before Cierra_Coneccion, since the shared connection cannot run
        ' another command while a reader is still open on it.
        dr.Close()
        Cierra_Coneccion()


    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and the first failure shows its message and stops: area, partida
    ''' and resource must be non-empty, then person id and employee id non-zero, then real quantity
    ''' and real price numeric and non-zero. Only zero is rejected, so a quantity such as -3 passes.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtIdRec.Text = "" Or TxtCodigoArea.Text = "" Or TxtPartida.Text = "" Then
            MsgBox("Debe agregar Area/Partida/Recurso Valido.")
            Exit Sub
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Persona Valida.")
            Exit Sub
        End If
        If Val(TxtIdEmpleado.Text) = 0 Then
            MsgBox("Debe agregar Empleado Valido.")
            Exit Sub
        End If
        ' IsNumeric guards CDbl, so text like "abc" gets the not-a-number message instead of a
        ' cast exception, while "0.00" reaches the zero check.
        If IsNumeric(TxtCantReal.Text) Then
            If CDbl(TxtCantReal.Text) = 0 Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If
        If IsNumeric(TxtPrecioReal.Text) Then
            If CDbl(TxtPrecioReal.Text) = 0 Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If

        'Calcula
        Calcula()

        Grabar()

    End Sub
    ''' <summary>
    ''' Asks TORVEREX_remundetalle_ChequeaPresupuesto for the budgeted and already consumed quantity
    ''' of the selected area, partida, budget item, resource and analysis, and returns True when
    ''' saving may go on. If no row is read, no branch assigns the result, so it stays False.
    ''' </summary>
    Private Function Chequea_Presupuesto() As Boolean
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim CantPpto As Double
            Dim CantConsumo As Double

            Abre_Coneccion()

            Dim Cm1 As New SqlClient.SqlCommand("TORVEREX_remundetalle_ChequeaPresupuesto", Conn)
            Cm1.CommandType = CommandType.StoredProcedure

            Dim prm22 As New SqlClient.SqlParameter("@IdRemunDet", SqlDbType.BigInt)
            prm22.Value = Val(TxtIdRemunDet.Text)
            Cm1.Parameters.Add(prm22)

            Dim prm29 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            prm29.Value = VELTEVIK_Cliente
            Cm1.Parameters.Add(prm29)

            Dim prm2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            prm2.Value = VELTEVIK_Empresa
            Cm1.Parameters.Add(prm2)

            Dim prm23 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            prm23.Value = VELTEVIK_Obra
            Cm1.Parameters.Add(prm23)

            Dim prm24 As New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            prm24.Value = TxtCodigoArea.Text
            Cm1.Parameters.Add(prm24)

            Dim prm25 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            prm25.Value = TxtPartida.Text
            Cm1.Parameters.Add(prm25)

            Dim prm26 As New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
            prm26.Value = Val(TxtIdDet.Text)
            Cm1.Parameters.Add(prm26)

            Dim prm4 As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prm4.Value = TxtIdRec.Text
            Cm1.Parameters.Add(prm4)

            Dim prm5 As New SqlClient.SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            prm5.Value = Val(TxtIdAnalisis.Text)
            Cm1.Parameters.Add(prm5)


            ' The budget id is not sent here; the procedure is identified by client, company and
            ' obra globals together with the selected keys.
            dr = Cm1.ExecuteReader


            If dr.Read Then
                CantPpto = IIf(DBNull.Value.Equals(dr.Item("CantPpto")), 0, dr.Item("CantPpto"))
                CantConsumo = IIf(DBNull.Value.Equals(dr.Item("CantConsumo")), 0, dr.Item("CantConsumo"))
                ' A positive budget is compared with what remains. With CantPpto 100, CantConsumo
                ' 90 and a real quantity of 15, 100 - 90 - 15 = -5, so the user is asked; with 10
                ' the result is 0 and the check passes silently. A budget of 0 or less is treated
                ' as a resource outside the budget and always prompts.
                If CantPpto > 0 Then
                    If CantPpto - CantConsumo - Val(TxtCantReal.Text) < 0 Then
                        If MsgBox("Cantidad Real de Recurso excede Presupuesto. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Chequea_Presupuesto = True
                        Else
                            Chequea_Presupuesto = False
                        End If
                    Else
                        Chequea_Presupuesto = True
                    End If
                Else
                    If MsgBox("Recurso fuera de presupuesto. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Chequea_Presupuesto = True
                    Else
                        Chequea_Presupuesto = False
                    End If
                End If

            End If
            dr.Close()
            Cierra_Coneccion()

        Catch aw As System.Exception
            MsgBox(aw.ToString)
            ' Any exception is shown in full and the check answers False, which blocks continuing.
            Chequea_Presupuesto = False
        End Try
    End Function
    ''' <summary>
    ''' Sends the whole line to TORVEREX_remundetalle_Grabar and closes the form only when no exception
    ''' is raised. On error the form stays open with the entered values.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion()
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_remundetalle_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so the save may run for a long time before timing out.
            Cmd.CommandTimeout = 15000
            Dim prm43 As New SqlClient.SqlParameter("@IdRemunDet", SqlDbType.BigInt)
            prm43.Value = Val(TxtIdRemunDet.Text)
            Cmd.Parameters.Add(prm43)

            Dim prm1 As New SqlClient.SqlParameter("@IdRemun", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdRemun.Text)
            Cmd.Parameters.Add(prm1)

            Dim prm22 As New SqlClient.SqlParameter("@IdPer", SqlDbType.BigInt)
            prm22.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(prm22)

            Dim prm23 As New SqlClient.SqlParameter("@IdEmpleado", SqlDbType.BigInt)
            prm23.Value = Val(TxtIdEmpleado.Text)
            Cmd.Parameters.Add(prm23)

            Dim prm4 As New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            prm4.Value = TxtCodigoArea.Text
            Cmd.Parameters.Add(prm4)

            Dim prm5 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            prm5.Value = TxtPartida.Text
            Cmd.Parameters.Add(prm5)

            Dim prm6 As New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
            prm6.Value = Val(TxtIdDet.Text)
            Cmd.Parameters.Add(prm6)

            Dim prm7 As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prm7.Value = TxtIdRec.Text
            Cmd.Parameters.Add(prm7)

            Dim prm37 As New SqlClient.SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            prm37.Value = Val(TxtIdAnalisis.Text)
            Cmd.Parameters.Add(prm37)

            Dim prm8 As New SqlClient.SqlParameter("@CantPpto", SqlDbType.Money)
            ' Amounts go as Money. CDbl parses the N2 text shown in the boxes, and text it cannot
            ' parse raises an exception that the Catch below reports.
            prm8.Value = CDbl(TxtCantPpto.Text)
            Cmd.Parameters.Add(prm8)

            Dim prm60 As New SqlClient.SqlParameter("@CantAnterior", SqlDbType.Money)
            prm60.Value = CDbl(TxtCantAnterior.Text)
            Cmd.Parameters.Add(prm60)

            Dim prm9 As New SqlClient.SqlParameter("@CantProy", SqlDbType.Money)
            ' The Proy parameters are filled from the real boxes, so the stored projected
            ' quantity, price and subtotal equal the real ones; TxtCantProy, TxtPrecioProy and
            ' TxtSubTotalProy are not sent.
            prm9.Value = CDbl(TxtCantReal.Text)
            Cmd.Parameters.Add(prm9)

            Dim prm10 As New SqlClient.SqlParameter("@CantReal", SqlDbType.Money)
            prm10.Value = CDbl(TxtCantReal.Text)
            Cmd.Parameters.Add(prm10)

            Dim prm11 As New SqlClient.SqlParameter("@PrecioPpto", SqlDbType.Money)
            prm11.Value = CDbl(TxtPrecioPpto.Text)
            Cmd.Parameters.Add(prm11)

            Dim prm59 As New SqlClient.SqlParameter("@Precioanterior", SqlDbType.Money)
            prm59.Value = CDbl(TxtPrecioAnterior.Text)
            Cmd.Parameters.Add(prm59)

            Dim prm12 As New SqlClient.SqlParameter("@PrecioProy", SqlDbType.Money)
            prm12.Value = CDbl(TxtPrecioReal.Text)
            Cmd.Parameters.Add(prm12)

            Dim prm13 As New SqlClient.SqlParameter("@PrecioReal", SqlDbType.Money)
            prm13.Value = CDbl(TxtPrecioReal.Text)
            Cmd.Parameters.Add(prm13)

            Dim prm14 As New SqlClient.SqlParameter("@subtotalppto", SqlDbType.Money)
            prm14.Value = CDbl(TxtSubTotalPpto.Text)
            Cmd.Parameters.Add(prm14)

            Dim prm61 As New SqlClient.SqlParameter("@subtotalAnterior", SqlDbType.Money)
            prm61.Value = CDbl(TxtSubTotalAnterior.Text)
            Cmd.Parameters.Add(prm61)

            Dim prm15 As New SqlClient.SqlParameter("@SubTotalProy", SqlDbType.Money)
            prm15.Value = CDbl(TxtSubTotalReal.Text)
            Cmd.Parameters.Add(prm15)

            Dim prm16 As New SqlClient.SqlParameter("@SubTotalReal", SqlDbType.Money)
            prm16.Value = CDbl(TxtSubTotalReal.Text)
            Cmd.Parameters.Add(prm16)


            Dim prm18 As New SqlClient.SqlParameter("@IdRemunDetAct", SqlDbType.BigInt)
            ' The procedure returns the key of the saved row through this output parameter, which
            ' is how a new row (key 0) gets its id.
            prm18.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prm18)

            Dim dr As SqlClient.SqlDataReader
            dr = Cmd.ExecuteReader
            Cierra_Coneccion()
            ' The returned key is written into the form just before it closes.
            TxtIdRemunDet.Text = (prm18.Value)

            Me.Close()
        Catch awe As System.Exception
            MsgBox(awe.ToString)
        End Try

    End Sub
    Private Sub Inicia_Usuario()
        ' Valida_Usuario is called with "F29" and 3; when it answers False only the save button is
        ' disabled, and the pickers and fields stay editable.
        If Valida_Usuario("F29", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        ' Person picker: the three result globals are cleared first, so a cancelled dialog leaves
        ' id 0 and empty Rut and name. With id 0, Chequea_Empleado returns True without a query.
        Dim F1 As New FormBTratoNomina
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        F1.ShowDialog()
        ' Results come back through VELTEVIK_varnum1, VELTEVIK_varstr1 and VELTEVIK_varstr2; the
        ' employee check then fills or clears the employee fields for the chosen person.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombrePer.Text = VELTEVIK_varstr2
        Chequea_Empleado()
    End Sub
    ''' <summary>
    ''' Typing a Rut by hand: an empty box is ignored; otherwise ChequeaRut rewrites it and the
    ''' person is looked up by client, company and Rut. The employee check runs whether or not the
    ''' person was found.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then
            Exit Sub
        End If

        TxtRut.Text = ChequeaRut(TxtRut.Text)

        Abre_Coneccion()
        Dim cm As New SqlClient.SqlCommand
        ' The third procedure argument is passed as the literal '', so the lookup is by Rut only.
        cm.CommandText = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
        ' If(x, "") sends an empty string when a global is Nothing, because a parameter whose
        ' value is Nothing is treated as not supplied.
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm.Parameters.AddWithValue("@Rut", If(TxtRut.Text, ""))
        cm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = cm.ExecuteReader
        If dr.Read() Then
            ' A null IdPer becomes "" here; Val("") is 0, so Chequea_Empleado then treats the
            ' person as unset.
            TxtIdPer.Text = IIf(DBNull.Value.Equals(dr.Item("IdPer")), "", dr.Item("IdPer"))
            TxtNombrePer.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        Else
            MsgBox("Tratero No existe.")
            ' When the Rut is not found, the person is reset so saving fails on the person check
            ' until a valid one is chosen.
            TxtIdPer.Text = 0
            TxtNombrePer.Text = ""
        End If
        dr.Close()
        Cierra_Coneccion()

        Chequea_Empleado()
    End Sub
    ''' <summary>
    ''' For a non-zero person, fetches the employee record for this client, company and obra with
    ''' 'Fijo', and accepts it only when TipoContrato equals aTipoContrato(1). On success it fills
    ''' the employee id, file number, work area and labor; otherwise it warns and resets them so
    ''' saving is blocked. With no person chosen it returns True and changes nothing.
    ''' </summary>
    Private Function Chequea_Empleado() As Boolean
        If Val(TxtIdPer.Text) <> 0 Then
            Abre_Coneccion()
            Dim cm As New SqlClient.SqlCommand
            cm.CommandText = "exec TORVEREX_mperempleados_Editar1 @Cliente,@Empresa,@IdPer,@Obra,'Fijo'"
            cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            cm.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
            cm.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))

            cm.Connection = Conn
            Dim dr As SqlClient.SqlDataReader
            dr = cm.ExecuteReader
            If dr.Read() Then
                ' Option Compare Text makes this string comparison case-insensitive, and a null
                ' TipoContrato is compared as "". Only the first returned row is examined.
                If IIf(DBNull.Value.Equals(dr.Item("TipoContrato")), "", dr.Item("TipoContrato")) = aTipoContrato(1) Then
                    ' Null employee columns become the string "0" or "", so Val and the save
                    ' checks still see numbers.
                    TxtIdEmpleado.Text = IIf(DBNull.Value.Equals(dr.Item("IdEmpleado")), "0", dr.Item("IdEmpleado"))
                    TxtNroFichaObra.Text = IIf(DBNull.Value.Equals(dr.Item("NroFichaObra")), "0", dr.Item("NroFichaObra"))
                    TxtAreaTrabajo.Text = IIf(DBNull.Value.Equals(dr.Item("AreaTrabajo")), "", dr.Item("AreaTrabajo"))
                    TxtLabor.Text = IIf(DBNull.Value.Equals(dr.Item("Labor")), "", dr.Item("Labor"))
                    Chequea_Empleado = True
                Else
                    MsgBox("Persona sin contrato fijo. Debe corregir para continuar.")
                    TxtIdEmpleado.Text = 0
                    TxtNroFichaObra.Text = 0
                    TxtAreaTrabajo.Text = ""
                    TxtLabor.Text = ""
                    Chequea_Empleado = False
                End If
            Else
                MsgBox("Persona No es empleado. Debe corregir para continuar.")
                TxtIdEmpleado.Text = 0
                TxtNroFichaObra.Text = 0
                TxtAreaTrabajo.Text = ""
                TxtLabor.Text = ""
                Chequea_Empleado = False
            End If
            dr.Close()
            Cierra_Coneccion()
        Else
            Chequea_Empleado = True
        End If

    End Function

    ''' <summary>
    ''' Area/partida/resource picker. The obra's IdPptoTrabajo is read first and handed to the
    ''' dialog through VELTEVIK_LlaveActual; if the obra is not found, the method warns and returns
    ''' before the dialog, leaving the fields untouched.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click

        Dim F6 As New FormBAreaPartidaRec3
        Dim Dr As SqlClient.SqlDataReader
        Dim Cm1 As New SqlClient.SqlCommand

        Dim Id_PptoTrabajo As Int64

        'Obtiene Presupesto de la Obra 
        Abre_Coneccion()
        Cm1.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Cm1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cm1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cm1.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        Cm1.CommandTimeout = 15000
        Cm1.Connection = Conn
        Dr = Cm1.ExecuteReader
        If Dr.Read Then
            Id_PptoTrabajo = IIf(DBNull.Value.Equals(Dr.Item("IdPptoTrabajo")), 0, Dr.Item("IdPptoTrabajo"))
            ' Both branches close the reader before the connection, so the shared connection is
            ' free for the lookups that follow.
            Dr.Close()
            Cierra_Coneccion()
        Else
            Id_PptoTrabajo = 0
            Dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If


        ' Results are cleared first so a cancelled dialog yields empty codes and zero ids. The
        ' dialog returns area, partida and resource in VELTEVIK_varstr1 to VELTEVIK_varstr3, and
        ' IdDet and IdAnalisis in VELTEVIK_varnum1 and VELTEVIK_varnum2.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = Id_PptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        F6.ShowDialog()

        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3
        TxtIdDet.Text = VELTEVIK_varnum1
        TxtIdAnalisis.Text = VELTEVIK_varnum2

        ' Two partida checks, the second only when the first passes. If CHEQUEA_ASIGNA_PARTIDAS
        ' refuses, area, partida, budget item, resource and analysis are all cleared. If
        ' CHEQUEA_ESTADO_PARTIDAS refuses, only area, partida and budget item are cleared and the
        ' resource stays; either way the save check then stops on the empty fields.
        If CHEQUEA_ASIGNA_PARTIDAS(Id_PptoTrabajo, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
            TxtIdRec.Text = ""
            TxtIdAnalisis.Text = 0
        ElseIf CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "") = False Then
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        End If

        ' Names are looked up after the checks, so cleared selections are looked up with empty or
        ' zero keys. Llena_Presupuestado then refreshes the budget and previous figures for
        ' whatever selection remains.
        TxtNombreArea.Text = Nombre_de_Area(Id_PptoTrabajo, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(Id_PptoTrabajo, TxtIdDet.Text)

        TxtNombreRec.Text = Nombre_de_Recurso(TxtIdRec.Text)
        Llena_Presupuestado()

        Busca_Unidad(TxtIdRec.Text)
        TxtUnidad.Text = Busca_Unidad(TxtIdRec.Text)
    End Sub
    ''' <summary>
    ''' Resource-only picker: area, partida and budget item stay as they were, only the resource
    ''' changes. A cancelled dialog leaves TxtIdRec empty, which the save check rejects.
    ''' </summary>
    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim F1 As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' The resource picker is filtered by aComboTipoUsoRec(0) and returns id, name and unit
        ' through VELTEVIK_varstr1 to VELTEVIK_varstr3.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        F1.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombreRec.Text = VELTEVIK_varstr2
        ' The analysis id is reset to 0, so the budget lookup that follows runs with IdAnalisis 0
        ' for the new resource.
        TxtIdAnalisis.Text = 0
        TxtUnidad.Text = VELTEVIK_varstr3
        Llena_Presupuestado()


    End Sub
    ''' <summary>
    ''' All four quantity and price boxes recompute both subtotals when they lose focus, so the
    ''' shown subtotals follow each edit.
    ''' </summary>
    Private Sub TxtCantProy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantProy.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioProy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioProy.LostFocus
        Calcula()
    End Sub
    Private Sub TxtCantReal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantReal.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioReal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioReal.LostFocus
        Calcula()
    End Sub
    ''' <summary>
    ''' Replaces non-numeric text in the four input boxes with a visible 0, then sets each subtotal
    ''' to quantity times price in N2 format; for example a quantity of 3 and a price of 1500 give
    ''' "4,500.00" under en-US. The input boxes themselves are not reformatted.
    ''' </summary>
    Private Sub Calcula()
        If Not IsNumeric(TxtCantProy.Text) Then
            TxtCantProy.Text = 0
        End If
        If Not IsNumeric(TxtPrecioProy.Text) Then
            TxtPrecioProy.Text = 0
        End If
        If Not IsNumeric(TxtCantReal.Text) Then
            TxtCantReal.Text = 0
        End If
        If Not IsNumeric(TxtPrecioReal.Text) Then
            TxtPrecioReal.Text = 0
        End If
        Try
            TxtSubTotalProy.Text = (CDbl(TxtCantProy.Text) * CDbl(TxtPrecioProy.Text)).ToString("N2")
            TxtSubTotalReal.Text = (CDbl(TxtCantReal.Text) * CDbl(TxtPrecioReal.Text)).ToString("N2")
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the budgeted and previous columns for the current selection from
    ''' TORVEREX_remundetalle_LlenaPresupuesto: budget quantity and total, and already consumed
    ''' quantity and total. When no row comes back, all four become 0. Unit prices are derived
    ''' afterwards, and any exception is shown without changing the remaining boxes.
    ''' </summary>
    Private Sub Llena_Presupuestado()
        Try

            Abre_Coneccion()

            Dim Cm1 As New SqlClient.SqlCommand("TORVEREX_remundetalle_LlenaPresupuesto", Conn)
            Cm1.CommandType = CommandType.StoredProcedure

            Dim prm22 As New SqlClient.SqlParameter("@IdRemunDet", SqlDbType.BigInt)
            ' The current detail key is sent too, so the procedure receives it together with the
            ' selection.
            prm22.Value = Val(TxtIdRemunDet.Text)
            Cm1.Parameters.Add(prm22)

            Dim prm29 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            prm29.Value = VELTEVIK_Cliente
            Cm1.Parameters.Add(prm29)

            Dim prm2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            prm2.Value = VELTEVIK_Empresa
            Cm1.Parameters.Add(prm2)

            Dim prm23 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            prm23.Value = VELTEVIK_Obra
            Cm1.Parameters.Add(prm23)

            Dim prm24 As New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            prm24.Value = TxtCodigoArea.Text
            Cm1.Parameters.Add(prm24)

            Dim prm25 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            prm25.Value = TxtPartida.Text
            Cm1.Parameters.Add(prm25)

            Dim prm26 As New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
            prm26.Value = Val(TxtIdDet.Text)
            Cm1.Parameters.Add(prm26)

            Dim prm4 As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prm4.Value = TxtIdRec.Text
            Cm1.Parameters.Add(prm4)

            Dim prm5 As New SqlClient.SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            prm5.Value = Val(TxtIdAnalisis.Text)
            Cm1.Parameters.Add(prm5)


            Dim Dr As SqlClient.SqlDataReader
            Dr = Cm1.ExecuteReader
            If Dr.Read Then
                TxtCantPpto.Text = IIf(DBNull.Value.Equals(Dr.Item("CantPpto")), 0, Dr.Item("CantPpto"))
                TxtCantAnterior.Text = IIf(DBNull.Value.Equals(Dr.Item("CantConsumo")), 0, Dr.Item("CantConsumo"))
                TxtSubTotalPpto.Text = IIf(DBNull.Value.Equals(Dr.Item("TotalPpto")), 0, Dr.Item("TotalPpto"))
                TxtSubTotalAnterior.Text = IIf(DBNull.Value.Equals(Dr.Item("TotalConsumo")), 0, Dr.Item("TotalConsumo"))
            Else
                TxtCantPpto.Text = 0
                TxtCantAnterior.Text = 0
                TxtSubTotalPpto.Text = 0
                TxtSubTotalAnterior.Text = 0
            End If
            Dr.Close()
            Cierra_Coneccion()

            ' Each price is reset to 0 first and divided only when its quantity is non-zero, so a
            ' zero quantity never causes a division. For example, a TotalPpto of 5000 over a
            ' CantPpto of 200 gives 25, shown as "25.00".
            TxtPrecioPpto.Text = 0
            If Val(TxtCantPpto.Text) <> 0 Then
                ' CSng makes the division single precision; 5000 / 3 gives about 1666.667, shown
                ' as "1,666.67" after the N2 step below.
                TxtPrecioPpto.Text = (CSng(TxtSubTotalPpto.Text) / CSng(TxtCantPpto.Text))
            End If
            TxtPrecioAnterior.Text = 0
            If Val(TxtCantAnterior.Text) <> 0 Then
                TxtPrecioAnterior.Text = (CSng(TxtSubTotalAnterior.Text) / CSng(TxtCantAnterior.Text))
            End If

            ' All six values are reformatted last, so both the derived prices and the raw database
            ' values end up with two decimals.
            TxtCantPpto.Text = (CDbl(TxtCantPpto.Text)).ToString("N2")
            TxtPrecioPpto.Text = (CDbl(TxtPrecioPpto.Text)).ToString("N2")
            TxtSubTotalPpto.Text = (CDbl(TxtSubTotalPpto.Text)).ToString("N2")
            TxtCantAnterior.Text = (CDbl(TxtCantAnterior.Text)).ToString("N2")
            TxtPrecioAnterior.Text = (CDbl(TxtPrecioAnterior.Text)).ToString("N2")
            TxtSubTotalAnterior.Text = (CDbl(TxtSubTotalAnterior.Text)).ToString("N2")


        Catch aw As System.Exception
            MsgBox(aw.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        ' The help form is opened modelessly with Show, so this form stays usable while it is
        ' open.
        Dim f1 As New FormAAyuda
        ' The help form reads the calling form's name from VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormERemuneraEdit"
        f1.Show()
    End Sub
End Class
