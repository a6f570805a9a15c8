' Edits one detail line of a header record. On load it copies the shared key values into its own
' fields, resets the text boxes, fills them from the detail lookup, and reads header values that
' the save checks use later. Saving first confirms a quantity above the balance, then runs
' Chequea_EstadoPartida, which checks the work budget, the partida state, an optional
' first-partida limit and the resource state in that order and stops at the first failure. Only
' then does it recompute the total and call the save procedure, which returns the row id and
' closes the form. Option Compare Text makes string comparisons such as the state checks
' case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Public Class FormETratoEdit

    ''' <summary>
    ''' Action and the two keys are copied from the shared VELTEVIK_ values at load;
    ''' MOD_LlaveActual2 is the header id used by both the header lookup and the save.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    ''' <summary>
    ''' These header values are filled by Llena_Cabeza at load and read by Chequea_EstadoPartida;
    ''' xestado is set by that check.
    ''' </summary>
    Public xobra As String
    Public xcodigoarea As String
    Public xpartida As String
    Public xidrec As String
    Public xestado As String
    Public xidanalisis As Int64


    Private Sub FormETratoEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormETratoEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ClearMemory()

    End Sub


    Private Sub FormETratoEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ' This is a default factor that Llena_Campos replaces when a detail row is found, so for a
        ' new line it is the value saved.
        TxtFactor.Text = VELTEVIK_LlaveActual4

        ' The detail id comes from the shared key; an empty or zero value means a new line.
        TxtIdTDetalle.Text = VELTEVIK_LlaveActual

        ' Resetting must come before Llena_Campos so a new line keeps zeros, and Llena_Cabeza must
        ' run here because the save checks depend on the header fields it sets.
        Inicia_campos()

        Inicia_Usuario()

        Llena_Campos()

        Llena_Cabeza()

    End Sub

    Private Sub Inicia_campos()

        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""
        ' Numeric boxes start at 0 so CDbl in Calcula and Grabar can parse them even when no row
        ' is loaded.
        TxtCantPpto.Text = 0
        TxtCantEntregado.Text = 0
        TxtCantSaldo.Text = 0
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtTotal.Text = 0

    End Sub

    Private Sub Llena_Campos()
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        Dim dt_cons As New DataSet

        ' Val returns 0 for empty or non-numeric text, so a new line skips the lookup and keeps
        ' the defaults.
        If Val(TxtIdTDetalle.Text) = 0 Then
            Exit Sub
        End If

        Abre_Coneccion(False)

        cmd = New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_tratodetalle_editar @IdTDetalle")
        cmd.Parameters.AddWithValue("@IdTDetalle", TxtIdTDetalle.Text)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then

            ' Null columns become "" for text fields and 0 for amounts, so later CDbl calls get a
            ' number.
            TxtGrupoUbic.Text = IIf(DBNull.Value.Equals(dr("GrupoUbic")), "", dr("GrupoUbic"))
            TxtUbicacion.Text = IIf(DBNull.Value.Equals(dr("Ubicacion")), "", dr("Ubicacion"))
            TxtCantPpto.Text = IIf(DBNull.Value.Equals(dr("CantPpto")), 0, dr("CantPpto"))
            TxtCantEntregado.Text = IIf(DBNull.Value.Equals(dr("CantEntregado")), 0, dr("CantEntregado"))
            TxtCantSaldo.Text = IIf(DBNull.Value.Equals(dr("CantSaldo")), 0, dr("CantSaldo"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(dr("Precio")), 0, dr("Precio"))
            TxtTotal.Text = IIf(DBNull.Value.Equals(dr("Total")), 0, dr("Total"))
            TxtFactor.Text = IIf(DBNull.Value.Equals(dr("Factor")), "", dr("Factor"))

            ' Amounts are shown with two decimals and group separators, e.g. 1234.5 becomes
            ' "1,234.50" in a culture that uses a comma for grouping; CDbl reads the separators
            ' back in the same culture. Factor is left unformatted.
            TxtCantPpto.Text = CDbl(TxtCantPpto.Text).ToString("N2")
            TxtCantEntregado.Text = CDbl(TxtCantEntregado.Text).ToString("N2")
            TxtCantSaldo.Text = CDbl(TxtCantSaldo.Text).ToString("N2")
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

        End If
        dr.Close()


        Cierra_Coneccion()


    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Quantity is compared with the balance, not the budget. For example, with a balance of 10
        ' and a quantity of 12 the user is asked, and answering No cancels the save.
        If CDbl(TxtCantidad.Text) > CDbl(TxtCantSaldo.Text) Then
            Dim mensaje As MsgBoxResult = MsgBox("Cantidad excede a la presupuestada. ¿ Continua ?", MsgBoxStyle.YesNo)
            If mensaje = vbNo Then
                Exit Sub
            End If
        End If

        If Not Chequea_EstadoPartida() Then
            Exit Sub
        End If

        ' The total is recomputed before saving so it matches quantity times price even if the
        ' quantity box never lost focus.
        Calcula()

        Grabar()

    End Sub
    Private Sub Grabar()

        Try

            Abre_Coneccion(False)

            ' This stored procedure takes ten input values and returns the saved row id in an
            ' output parameter.
            Dim cmd As New System.Data.SqlClient.SqlCommand("TORVEREX_tratodetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param1 As SqlParameter = New SqlParameter("@IdTDetalle", SqlDbType.BigInt)
            ' A new line sends 0 here.
            param1.Value = Val(TxtIdTDetalle.Text)
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@idtcabeza", SqlDbType.BigInt)
            ' MOD_LlaveActual2 is the header id copied from VELTEVIK_LlaveActual2 at load.
            param2.Value = MOD_LlaveActual2
            cmd.Parameters.Add(param2)

            Dim param3 As SqlParameter = New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            param3.Value = TxtGrupoUbic.Text
            cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            param4.Value = TxtUbicacion.Text
            cmd.Parameters.Add(param4)

            Dim param5 As SqlParameter = New SqlParameter("@cantppto", SqlDbType.Money)
            param5.Value = CDbl(TxtCantPpto.Text)
            cmd.Parameters.Add(param5)

            Dim param6 As SqlParameter = New SqlParameter("@cantentregado", SqlDbType.Money)
            param6.Value = CDbl(TxtCantEntregado.Text)
            cmd.Parameters.Add(param6)

            Dim param7 As SqlParameter = New SqlParameter("@cantidad", SqlDbType.Money)
            param7.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(param7)

            Dim param8 As SqlParameter = New SqlParameter("@precio", SqlDbType.Money)
            param8.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(param8)

            Dim param9 As SqlParameter = New SqlParameter("@total", SqlDbType.Money)
            param9.Value = CDbl(TxtTotal.Text)
            cmd.Parameters.Add(param9)

            Dim param10 As SqlParameter = New SqlParameter("@Factor", SqlDbType.Money)
            ' Any non-numeric text, including an empty factor, makes CDbl throw. The catch below
            ' shows the error and the form stays open.
            param10.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(param10)

            Dim param11 As SqlParameter = New SqlParameter("@IdTDetalleAct", SqlDbType.BigInt)
            param11.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param11)

            cmd.ExecuteNonQuery()

            Cierra_Coneccion()

            ' The id returned by the procedure is written back just before the form closes.
            TxtIdTDetalle.Text = param11.Value

            Me.Close()

        Catch ex As Exception
            ' Any failure in building or running the save shows the full exception text and leaves
            ' the form open, so the user can correct the values and retry.
            MsgBox(ex.ToString)
        End Try


    End Sub


    Private Sub Inicia_Usuario()

        Dim Swok As Boolean

        ' When Valida_Usuario returns False, only the save button is disabled; the fields remain
        ' editable.
        Swok = Valida_Usuario("F11", 3)
        If Swok = False Then
            ButtonGrabar.Enabled = False
        End If


    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus

        ' The total is refreshed when the user leaves the quantity box.
        Calcula()

    End Sub
    Private Sub Calcula()
        Dim xtotal As Double


        Try
            ' For example, 12.5 × 4.00 gives "50.00". Non-numeric text throws, a message is shown,
            ' and the previous total stays.
            xtotal = CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)
            TxtTotal.Text = xtotal.ToString("N2")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Llena_Cabeza()
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        Abre_Coneccion(False)

        cmd = New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_tratocabeza_editar @Cliente,@Empresa,@IdTCabeza")
        ' A Nothing value for client or company is passed as an empty string.
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@IdTCabeza", MOD_LlaveActual2)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            xobra = IIf(DBNull.Value.Equals(dr("Obra")), "", dr("Obra"))
            xcodigoarea = IIf(DBNull.Value.Equals(dr("CodigoArea")), "", dr("CodigoArea"))
            xpartida = IIf(DBNull.Value.Equals(dr("Partida")), "", dr("Partida"))
            xidrec = IIf(DBNull.Value.Equals(dr("IdRec")), "", dr("IdRec"))
            ' A null analysis id becomes 0, which later skips the first-partida limit check.
            xidanalisis = IIf(DBNull.Value.Equals(dr("IdAnalisis")), 0, dr("IdAnalisis"))
        End If
        dr.Close()

        Cierra_Coneccion()

    End Sub

    Private Function Chequea_EstadoPartida() As Boolean
        Dim x_idptotrab As Int64
        Dim cmd As SqlCommand
        Dim cmd1 As SqlCommand
        Dim dr As SqlDataReader
        Dim dr1 As SqlDataReader

        Abre_Coneccion(False)

        'traer el Id del PTOTRAB
        cmd = New SqlCommand
        ' Step one gets the work budget id for the obra. If there is no row or the id is null, the
        ' result is 0 and the save is refused.
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Obra", If(xobra, ""))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            x_idptotrab = IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
        Else
            x_idptotrab = 0
        End If
        dr.Close()

        If x_idptotrab = 0 Then
            MsgBox("No encontro presupuesto de trabajo en Obra.")
            Chequea_EstadoPartida = False
            Exit Function
        End If

        Abre_Coneccion(False)

        'traer el estado de la PARTIDA
        cmd = New SqlCommand
        ' Step two reads the partida's approval state within that budget.
        cmd.CommandText = String.Format("exec TORVEREX_obrapresuppar_Editar @Cliente,@Empresa," & x_idptotrab & ",@Partida")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Partida", If(xpartida, ""))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            xestado = IIf(DBNull.Value.Equals(dr("EstadoAprobado")), "", dr("EstadoAprobado"))
        Else
            ' A missing partida row is treated as "Por Aprobar", which fails the state test that
            ' follows.
            xestado = "Por Aprobar"
        End If
        dr.Close()

        Cierra_Coneccion()

        ' Only these two states let the save continue.
        If xestado <> "Aprobado" And xestado <> "Aprob.1ºPartida" Then
            MsgBox("Partida se encuentra pendiente de aprobacion.")
            Chequea_EstadoPartida = False
            Exit Function
        End If

        'Chequear si la Cantidad Usada es > que CantUbic1 y es Una Ubicacion Nueva antes de Grabar
        If xestado = "Aprob.1ºPartida" Then
            ' Any nonzero analysis id counts as True here, so this limit check runs only for
            ' first-partida approval with a known analysis.
            If xidanalisis Then
                Dim quCantUbic1 As Int64 = Val(LEE_opciones("CantUbic1Part"))
                Abre_Coneccion(False)
                cmd1 = New SqlCommand
                cmd1.CommandText = String.Format("exec TORVEREX_obraconsumos_ChequeaUbic1 @Cliente,@Empresa,@Obra,@CodigoArea,@Partida,@IdRec," & xidanalisis)
                cmd1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                cmd1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                cmd1.Parameters.AddWithValue("@Obra", If(xobra, ""))
                cmd1.Parameters.AddWithValue("@CodigoArea", If(xcodigoarea, ""))
                cmd1.Parameters.AddWithValue("@Partida", If(xpartida, ""))
                cmd1.Parameters.AddWithValue("@IdRec", If(xidrec, ""))
                cmd1.Connection = Conn
                dr1 = cmd1.ExecuteReader()
                If dr1.Read() Then
                    ' A new line adds 1 to the consumption already recorded. For example, with a
                    ' limit of 3 and 2 existing, a new line gives 2 + 1 = 3 and 3 <= 3 blocks it.
                    ' Editing an existing line gives 2 + 0, so 3 <= 2 is false and it is allowed.
                    If quCantUbic1 <= IIf(DBNull.Value.Equals(dr1("Cantidad")), 0, dr1("Cantidad")) + IIf(Val(TxtIdTDetalle.Text) = 0, 1, 0) Then
                        MsgBox("Consumo sobrepasa cantidad permitida en Inicio de 1ºPartida.")
                        Chequea_EstadoPartida = False
                        Exit Function
                    End If
                End If
                dr1.Close()

                Cierra_Coneccion()
            End If
        End If

        Abre_Coneccion(False)

        'traer el estado del Recurso
        cmd = New SqlCommand
        ' The last step reads the resource's state within the partida for the same budget and
        ' analysis id.
        cmd.CommandText = String.Format("exec TORVEREX_obrapresupanalisis_Editar1 @Cliente,@Empresa," & x_idptotrab & ",@Partida," & xidanalisis)
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Partida", If(xpartida, ""))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            ' This is the only branch that returns True. A null state becomes "" and is refused.
            If IIf(DBNull.Value.Equals(dr("EstadoAprobado")), "", dr("EstadoAprobado")) = "Aprobado" Then
                Chequea_EstadoPartida = True
            Else
                MsgBox("Recurso se encuentra pendiente de aprobacion.")
                Chequea_EstadoPartida = False
            End If
        Else
            MsgBox("Recurso NO Encontrado en Partida.")
            Chequea_EstadoPartida = False
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda

        ' This overwrites the shared VELTEVIK_LlaveActual. This form copied its own key at load, so its
        ' own key is not affected.
        VELTEVIK_LlaveActual = "FormETratoEdit"
        ' The help form is shown without blocking, so this form stays usable while it is open.
        f.Show()
    End Sub
End Class
