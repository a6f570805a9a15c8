Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormCotizacionVentaRECR
    Inherits System.Windows.Forms.Form

    'Glosas Ventas
    Private Sub ButtonGloArmado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloArmado.Click
        Dim Forma As New FormBGlosas
        ' VELTEVIK_varstr1 is cleared first, so if the dialog leaves no choice the combo is set empty
        ' instead of keeping an earlier pick.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 71
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        ' The list is refilled after the dialog and before the text is set, so a value chosen
        ' there is already among the items.
        Llena_Armado()
        ComboArmado.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonGloColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloColor.Click
        Dim Forma As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 72
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Llena_Color()
        ComboColor.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonGloTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloTipo.Click
        Dim Forma As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 73
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Llena_TipoSeñal()
        ComboTipoSeñal.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ListBClaseN1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN1.SelectedIndexChanged
        ' Changing the first class level clears the chosen resource before the next level is
        ' refilled.
        limpiarDatosRec()
        Llena_ClaseN2()
    End Sub
    Private Sub ListBClaseN2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN2.SelectedIndexChanged
        limpiarDatosRec()
        Llena_ClaseN3()
    End Sub
    Private Sub ComboTipo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipo.SelectedValueChanged
        ' Option Compare Text makes these matches case-insensitive. Only "Presupuesto" keeps
        ' ButtonOrigen enabled and keeps the area and partida. "Suministro 3ro" looks its cost up
        ' instead of zeroing it.
        If ComboTipo.Text = "Presupuesto" Then
            ButtonOrigen.Enabled = True
            TxtCosto.Text = 0
        ElseIf ComboTipo.Text = "Cotización" Then
            ButtonOrigen.Enabled = False
            PanelAreaPartida.Visible = False
            limpiaAreaPartida()
            TxtCosto.Text = 0
        ElseIf ComboTipo.Text = "Suministro 3ro" Then
            ButtonOrigen.Enabled = False
            PanelAreaPartida.Visible = False
            limpiaAreaPartida()
            BuscaCostoSuministro3ro()
        ElseIf ComboTipo.Text = "" Then
            ButtonOrigen.Enabled = False
            PanelAreaPartida.Visible = False
            limpiaAreaPartida()
            TxtCosto.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Margins are zeroed along with the budget references and the chain is rerun, so leaving
    ''' "Presupuesto" also resets the price.
    ''' </summary>
    Private Sub limpiaAreaPartida()
        txtIdArea.Text = 0
        txtIdPpto.Text = 0
        txtPartida.Text = 0
        txtIdArea.Text = 0
        txtNombreArea.Text = ""
        txtNombrePartida.Text = ""
        txtNombrePpto.Text = ""
        TxtCosto.Text = 0
        TxtPorcMargen1.Text = 0
        TxtPorcMargen2.Text = 0
        CalculoGatosGenerales()
        CalculoUtilidades()
        Calcula()
    End Sub
    Private Sub BuscaCostoSuministro3ro()
        Abre_Coneccion(False)
        Dim cmm As New SqlCommand
        cmm.CommandText = "exec TORVEREX_VentaCotizacionDetalle_BuscarCostoSum3ro @Cliente,@Empresa,@Obra,@IdRec"
        ' Appending "" turns a Nothing into an empty string before it is passed as a parameter
        ' value.
        cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmm.Parameters.AddWithValue("@IdRec", TxtIdRec.Text & "")
        cmm.Connection = Conn
        Dim dr As SqlDataReader = cmm.ExecuteReader

        ' With no supplier price row, the cost falls back to 0.
        If dr.Read() Then
            TxtCosto.Text = IIf(DBNull.Value.Equals(dr.Item("Precio")), "", dr.Item("Precio"))
        Else
            TxtCosto.Text = 0
        End If
        ' Area scaling runs before the currency conversion below, so TxtCostoMoneda reflects the
        ' sign's size.
        If CheckSeñalInfor.Checked = True Then
            Calculacostoseñaletica()
        End If
        ' The local-currency cost is the cost times the exchange rate, rounded to whole units. For
        ' example, 12.5 at a rate of 800 gives 10,000.
        TxtCostoMoneda.Text = (CDbl(TxtCosto.Text) * CDbl(TxtCambio.Text)).ToString("N0")
        dr.Close()
        Cierra_Coneccion()
    End Sub
    Private Sub DGVBuscarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscarS.Click
        SeleccionarS()
    End Sub
    Private Sub ButtonSeleccionarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionarS.Click
        SeleccionarS()
    End Sub

    Private Sub nombrePresupAreaPartida()
        Try
            ' Non-numeric ids are normalised to 0 first, and an area id of 0 skips the lookup
            ' entirely.
            If IsNumeric(txtIdArea.Text) = False Then
                txtIdArea.Text = 0
            End If
            If CDbl(txtIdArea.Text) <> 0 Then
                Abre_Coneccion(False)
                Dim cmm As New SqlCommand
                cmm.CommandText = "exec TORVEREX_VentaCotizacionDetalle_NomPptoArePart @Cliente,@Empresa,@IdPpto,@IdArea,@Partida"
                cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                cmm.Parameters.AddWithValue("@IdPpto", txtIdPpto.Text & "")
                cmm.Parameters.AddWithValue("@IdArea", txtIdArea.Text & "")
                cmm.Parameters.AddWithValue("@Partida", txtPartida.Text & "")
                cmm.Connection = Conn
                Dim dr As SqlDataReader = cmm.ExecuteReader

                If dr.Read() Then
                    txtNombrePpto.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePpto")), "", dr.Item("NombrePpto"))
                    txtNombreArea.Text = IIf(DBNull.Value.Equals(dr.Item("NombreArea")), "", dr.Item("NombreArea"))
                    txtNombrePartida.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePartida")), "", dr.Item("NombrePartida"))
                    ' The panel is shown only when the budget, area and partida names are found.
                    PanelAreaPartida.Visible = True
                End If
                dr.Close()
            End If
        Catch ex As Exception
            MsgBox("Error al buscar Ppto., Area, Partida" & ex.ToString)
        End Try
    End Sub

    Private Sub SeleccionarS()
        ' Picking an existing resource from the grid unchecks the create-resource option.
        chckcrearrec.Checked = False

        If Not IsNothing(DGVBuscarS.CurrentCell) Then
            If DGVBuscarS.CurrentCell.Selected = True Then
                TxtIdRec.Text = DGVBuscarS.Item("IdRecS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscarS.Item("NombreS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscarS.Item("UnidadS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtCantidad.Text = 0
                Dim Pecio As Double = DGVBuscarS.Item("TarifaNetaS", DGVBuscarS.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscarS.Item("IdRecS", DGVBuscarS.CurrentCell.RowIndex).Value
                ' Quantity, price, cost and margins are reset only when the grid's net tariff is
                ' non-zero. A zero tariff leaves the previous figures in place.
                If Pecio <> 0 Then
                    TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
                    TxtPrecio.Text = CDbl(IIf(IsNumeric(Pecio), Pecio, 0)).ToString("N0")
                    TxtCosto.Text = 0
                    TxtPorcMargen1.Text = 0
                    TxtMargen1.Text = 0
                    TxtPorcMargen2.Text = 0
                    TxtMargen2.Text = 0
                End If
                ' This runs after TxtIdRec is set, because the signage lookup is keyed on it.
                BuscarRecursoSeñalInfo()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub
    Private Sub limpiarSeñalesInformativas()
        TxtAncho.Text = 0
        TxtAlto.Text = 0
        TxtDiametro.Text = 0
        ComboTratamiento.Text = ""
        ComboEspesor.Text = ""
        ComboArmado.Text = ""
        ComboColor.Text = ""
        ComboTipoSeñal.Text = ""
    End Sub

    Private Sub TxtDiametro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiametro.LostFocus
        ' A zero diameter skips the area and price recalculation.
        If CDbl(TxtDiametro.Text) = 0 Then
        Else
            CalculaArea()
            Calcula()
        End If

    End Sub
    Private Sub TxtAlto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAlto.LostFocus
        CalculaDimension()
        Calcula()
    End Sub
    Private Sub TxtAncho_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAncho.LostFocus
        ' Width only triggers a recalculation when both width and height are non-zero, and Calcula
        ' is not run from here.
        If CDbl(TxtAncho.Text) <> 0 And CDbl(TxtAlto.Text) <> 0 Then
            CalculaDimension()
        End If

    End Sub
    Private Sub CalculaArea()
        Try
            If IsNumeric(TxtDiametro.Text) = False Then
                TxtDiametro.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ListBClaseN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN3.Click
        ' The selected class name is copied before Buscar2 runs.
        TxtNombreClaseS.Text = ListBClaseN3.Text
        Buscar2()

    End Sub
    Private Sub CalculaDimension()
        Try
            If IsNumeric(TxtAncho.Text) = False Then
                TxtAncho.Text = 0
            End If
            If IsNumeric(TxtAlto.Text) = False Then
                TxtAlto.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub TxtPorcMargen1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcMargen1.LostFocus
        CalculoGatosGenerales()
        Calcula()
    End Sub
    Private Sub CalculoGatosGenerales()
        If IsNumeric(TxtPorcMargen1.Text) = False Then
            TxtPorcMargen1.Text = 0
        End If
        If IsNumeric(TxtPorcMargen2.Text) = False Then
            TxtPorcMargen2.Text = 0
        End If
        If IsNumeric(TxtCostoMoneda.Text) = False Then
            TxtCostoMoneda.Text = 0
        End If
        'calcula los gatos generales
        TxtMargen2.Text = 0
        ' Margen1 is the converted cost plus PorcMargen1 percent of it, rounded to whole units
        ' with "N0". For example, 10,000 at 15% gives 11,500. Margen2 is set to 0 just before, so
        ' a stale second margin never survives a change to the first.
        TxtMargen1.Text = ((CDbl(TxtCostoMoneda.Text) * CDbl(TxtPorcMargen1.Text) / 100) + CDbl(TxtCostoMoneda.Text)).ToString("N0")
        If CDbl(TxtPorcMargen2.Text) = 0 Then
            ' With no second percentage, the price is Margen1 as it stands. Otherwise the second
            ' margin is recomputed straight away so TxtPrecio always holds the last stage.
            TxtPrecio.Text = TxtMargen1.Text
        Else
            CalculoUtilidades()
        End If


    End Sub
    Private Sub TxtPorcMargen2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcMargen2.LostFocus
        CalculoUtilidades()
        Calcula()
    End Sub
    Private Sub CalculoUtilidades()
        Try
            If IsNumeric(TxtPorcMargen2.Text) = False Then
                TxtPorcMargen2.Text = 0
            End If
            If IsNumeric(TxtCostoMoneda.Text) = False Then
                TxtCostoMoneda.Text = 0
            End If
            If IsNumeric(TxtMargen1.Text) = False Then
                TxtMargen1.Text = 0
            End If

            If CDbl(TxtMargen1.Text) <> 0 Then
                ' Margen2 applies PorcMargen2 on top of Margen1, not on the cost. For example,
                ' 11,500 at 10% gives 12,650, so the two percentages compound. The sale price is
                ' always taken from Margen2 here.
                TxtMargen2.Text = ((CDbl(TxtMargen1.Text) * CDbl(TxtPorcMargen2.Text) / 100) + CDbl(TxtMargen1.Text)).ToString("N0")
                TxtPrecio.Text = TxtMargen2.Text


            ElseIf CDbl(TxtCostoMoneda.Text) <> 0 And CDbl(TxtMargen1.Text) = 0 Then

                TxtMargen2.Text = ((CDbl(TxtCostoMoneda.Text) * CDbl(TxtPorcMargen1.Text) / 100) + CDbl(TxtCostoMoneda.Text)).ToString("N0")
                TxtPrecio.Text = TxtMargen2.Text

            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtCosto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCosto.LostFocus
        If IsNumeric(TxtCostoMoneda.Text) = False Then
            TxtCostoMoneda.Text = 0
        End If
        ' This recomputes the converted cost from TxtCosto and TxtCambio, then reruns both margins
        ' and Calcula so the price follows an edited cost.
        TxtCostoMoneda.Text = (CDbl(TxtCosto.Text) * CDbl(TxtCambio.Text)).ToString("N0")
        CalculoGatosGenerales()
        CalculoUtilidades()
        Calcula()
    End Sub
    Private Sub Calculacostoseñaletica()
        If CheckSeñalInfor.Checked = True Then
            Try
                If IsNumeric(TxtAncho.Text) = True And IsNumeric(TxtAlto.Text) = True And Val(TxtDiametro.Text) = 0 Then
                    ' This multiplies TxtCosto in place by Alto times Ancho. A cost of 20 on a 1.2
                    ' by 0.5 sign gives 12. Each call scales the value already in the box, so it
                    ' has to follow a fresh cost lookup. Signs with a non-zero Diametro are left
                    ' unscaled.
                    TxtCosto.Text = CDbl(TxtCosto.Text) * (CDbl(TxtAlto.Text) * CDbl(TxtAncho.Text))
                End If
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub GrabarRecursoSeñalInfo(ByVal accion As String)
        Try
            Abre_Coneccion(False)
            Dim cmm As New SqlCommand("TORVEREX_mrecursosSeñalInformativa_Grabar", Conn)
            cmm.CommandType = CommandType.StoredProcedure

            Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            _Cliente.Value = VELTEVIK_Cliente
            cmm.Parameters.Add(_Cliente)
            Dim _Empresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            _Empresa.Value = VELTEVIK_Empresa
            cmm.Parameters.Add(_Empresa)
            Dim _IdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            _IdRec.Value = TxtIdRec.Text
            cmm.Parameters.Add(_IdRec)
            Dim _SeñalInformativa As New SqlParameter("@SeñalInformativa", SqlDbType.VarChar, 2)
            ' The signage flag is stored as the text "1" or "0".
            _SeñalInformativa.Value = IIf(CheckSeñalInfor.Checked = True, "1", "0")
            cmm.Parameters.Add(_SeñalInformativa)
            Dim _Ancho As New SqlParameter("@Ancho", SqlDbType.Money)
            _Ancho.Value = TxtAncho.Text
            cmm.Parameters.Add(_Ancho)
            Dim _Alto As New SqlParameter("@Alto", SqlDbType.Money)
            _Alto.Value = TxtAlto.Text
            cmm.Parameters.Add(_Alto)
            Dim _Diametro As New SqlParameter("@Diametro", SqlDbType.Money)
            _Diametro.Value = TxtDiametro.Text
            cmm.Parameters.Add(_Diametro)
            Dim _Tratamiento As New SqlParameter("@Tratamiento", SqlDbType.VarChar, 30)
            _Tratamiento.Value = ComboTratamiento.Text
            cmm.Parameters.Add(_Tratamiento)
            Dim _Espesor As New SqlParameter("@Espesor", SqlDbType.VarChar, 30)
            _Espesor.Value = ComboEspesor.Text
            cmm.Parameters.Add(_Espesor)
            Dim _Armado As New SqlParameter("@Armado", SqlDbType.VarChar, 20)
            _Armado.Value = ComboArmado.Text
            cmm.Parameters.Add(_Armado)
            Dim _Color As New SqlParameter("@Color", SqlDbType.VarChar, 20)
            _Color.Value = ComboColor.Text
            cmm.Parameters.Add(_Color)
            Dim _TipoSeñal As New SqlParameter("@TipoSeñal", SqlDbType.VarChar, 20)
            _TipoSeñal.Value = ComboTipoSeñal.Text
            cmm.Parameters.Add(_TipoSeñal)

            Dim _Accion As New SqlParameter("@Accion", SqlDbType.VarChar, 20)
            ' "Crear" is sent only while the form is in "Nuevo". In every other case the form's
            ' current action is sent unchanged.
            If MOD_AccionActual = "Nuevo" And accion = "Crear" Then
                _Accion.Value = accion
            Else
                _Accion.Value = MOD_AccionActual
            End If
            cmm.Parameters.Add(_Accion)

            Dim _IdRecNew As New SqlParameter("@IdRecNew", SqlDbType.VarChar, 20)
            _IdRecNew.Direction = ParameterDirection.Output
            cmm.Parameters.Add(_IdRecNew)

            cmm.ExecuteReader()
            Cierra_Coneccion()
            ' TxtIdRec is replaced by the @IdRecNew output, so after saving the box holds the id
            ' the procedure returned.
            TxtIdRec.Text = _IdRecNew.Value


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BuscarRecursoSeñalInfo()
        Abre_Coneccion(False)
        Dim cmm As New SqlCommand
        cmm.CommandText = "exec TORVEREX_mrecursosSeñalInformativa_Buscar @Cliente,@Empresa,@IdRec"
        cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmm.Parameters.AddWithValue("@IdRec", TxtIdRec.Text & "")
        cmm.Connection = Conn
        Dim dr As SqlDataReader = cmm.ExecuteReader

        If dr.Read() Then
            ' When no signage row exists, every signage field keeps its current value. Null sizes
            ' become 0 and null texts become empty.
            TxtIdRec.Text = IIf(DBNull.Value.Equals(dr.Item("IdRec")), "", dr.Item("IdRec"))
            TxtAncho.Text = IIf(DBNull.Value.Equals(dr.Item("Ancho")), 0, dr.Item("Ancho"))
            TxtAlto.Text = IIf(DBNull.Value.Equals(dr.Item("Alto")), 0, dr.Item("Alto"))
            TxtDiametro.Text = IIf(DBNull.Value.Equals(dr.Item("Diametro")), 0, dr.Item("Diametro"))

            ComboTratamiento.Text = IIf(DBNull.Value.Equals(dr.Item("Tratamiento")), "", dr.Item("Tratamiento"))
            ComboEspesor.Text = IIf(DBNull.Value.Equals(dr.Item("Espesor")), "", dr.Item("Espesor"))
            ComboArmado.Text = IIf(DBNull.Value.Equals(dr.Item("Armado")), "", dr.Item("Armado"))
            ComboColor.Text = IIf(DBNull.Value.Equals(dr.Item("Color")), "", dr.Item("Color"))
            ComboTipoSeñal.Text = IIf(DBNull.Value.Equals(dr.Item("TipoSeñal")), "", dr.Item("TipoSeñal"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub
End Class
