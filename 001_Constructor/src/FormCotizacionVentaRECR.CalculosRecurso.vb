' Handles the resource half of a quotation line. The user picks a resource from a class tree or
' search grid, records sign dimensions and attributes, and prices it through a cost, two
' percentage margins and a discounted subtotal. Pricing runs one way: TxtCosto times TxtCambio
' gives TxtCostoMoneda, CalculoGatosGenerales adds the first margin into TxtMargen1,
' CalculoUtilidades adds the second into TxtMargen2 and TxtPrecio, and Calcula turns quantity,
' price and discount into TxtSubTot. Every value lives in a text box that each step reparses and
' rewrites, so the steps must run in that order after any input changes. Lookup dialogs and stored
' procedures share state through the VELTEVIK_ and MOD_ globals, set before a modal dialog opens
' and read after it closes. Option Compare Text makes the string tests on the type combo and
' action names case-insensitive.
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
        ' The glosa list key and the "Seleccionar" action are placed in globals before the modal
        ' dialog opens, and the chosen name comes back in VELTEVIK_varstr1 once it closes.
        VELTEVIK_LlaveActual = 71
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        ' The combo is rebound before its text is set, because Llena_Glosa restores whatever text
        ' the combo held before rebinding; setting the text afterwards makes the dialog's choice
        ' the one that stays.
        Llena_Armado()
        ComboArmado.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Same dialog round trip as the assembly button, for the colour list.
    ''' </summary>
    Private Sub ButtonGloColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloColor.Click
        Dim Forma As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 72
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Llena_Color()
        ComboColor.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Same dialog round trip, for the sign-type list.
    ''' </summary>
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
        ' A new first-level class drops the resource already chosen before the second level is
        ' refilled, so a line never keeps a resource from a class no longer shown.
        limpiarDatosRec()
        Llena_ClaseN2()
    End Sub
    Private Sub ListBClaseN2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN2.SelectedIndexChanged
        limpiarDatosRec()
        Llena_ClaseN3()
    End Sub
    ''' <summary>
    ''' Only the four listed texts are handled; thanks to Option Compare Text they match in any
    ''' letter case, and any other text leaves the form untouched. Only "Presupuesto" enables the
    ''' origin button and keeps the area/partida panel as it was; the others hide and reset it.
    ''' </summary>
    Private Sub ComboTipo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipo.SelectedValueChanged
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
            ' limpiaAreaPartida has just set the cost to 0, so the third-party cost lookup starts
            ' from a clean value.
            BuscaCostoSuministro3ro()
        ElseIf ComboTipo.Text = "" Then
            ButtonOrigen.Enabled = False
            PanelAreaPartida.Visible = False
            limpiaAreaPartida()
            TxtCosto.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Resets the budget origin and the cost and margin percentages, then reruns the whole pricing
    ''' chain. TxtCostoMoneda is not reset here, so with both percentages at 0 the chain copies it
    ''' unchanged: TxtMargen1, TxtMargen2 and TxtPrecio all end equal to it, and the subtotal is
    ''' rebuilt from that price.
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
    ''' <summary>
    ''' Looks up the third-party supply cost of the current resource for the client, company and
    ''' work in the globals. Only the first row is read. A missing row or a null Precio gives a cost
    ''' of 0.
    ''' </summary>
    Private Sub BuscaCostoSuministro3ro()
        Abre_Coneccion(False)
        Dim cmm As New SqlCommand
        cmm.CommandText = "exec TORVEREX_VentaCotizacionDetalle_BuscarCostoSum3ro @Cliente,@Empresa,@Obra,@IdRec"
        cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmm.Parameters.AddWithValue("@IdRec", TxtIdRec.Text & "")
        cmm.Connection = Conn
        Dim dr As SqlDataReader = cmm.ExecuteReader

        If dr.Read() Then
            TxtCosto.Text = IIf(DBNull.Value.Equals(dr.Item("Precio")), 0, dr.Item("Precio"))
        Else
            TxtCosto.Text = 0
        End If
        ' For a sign, the unit cost is scaled by area before the currency conversion. The
        ' conversion must come after this, or TxtCostoMoneda would hold the unscaled cost.
        If CheckSeñalInfor.Checked = True Then
            Calculacostoseñaletica()
        End If
        ' Example: cost 2.5 and exchange 1000 give 2,500 in TxtCostoMoneda. N0 rounds to whole
        ' units and adds group separators, which CDbl reads back under the same culture.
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

    ''' <summary>
    ''' Fills in the names of the budget, area and partida held in the id boxes. The query runs only
    ''' when txtIdArea holds a non-zero number; a non-numeric value is reset to 0 and skipped.
    ''' </summary>
    Private Sub nombrePresupAreaPartida()
        Try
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
                    ' The panel is shown only when a matching row is found, so an unknown
                    ' combination leaves the name boxes as they were.
                    PanelAreaPartida.Visible = True
                End If
                dr.Close()
                Cierra_Coneccion()
            End If
        Catch ex As Exception
            MsgBox("Error al buscar Ppto., Area, Partida" & ex.ToString)
            ' The connection is closed on failure as well, since the normal close is skipped when
            ' the query throws.
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the grid row under the current cell into the resource fields; the cell must both
    ''' exist and be selected. Quantity always restarts at 0.
    ''' </summary>
    Private Sub SeleccionarS()
        chckcrearrec.Checked = False

        If Not IsNothing(DGVBuscarS.CurrentCell) Then
            If DGVBuscarS.CurrentCell.Selected = True Then
                TxtIdRec.Text = DGVBuscarS.Item("IdrecS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscarS.Item("NombreS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscarS.Item("UnidadS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtCantidad.Text = 0
                Dim Pecio As Double = DGVBuscarS.Item("TarifaNetaS", DGVBuscarS.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscarS.Item("IdrecS", DGVBuscarS.CurrentCell.RowIndex).Value
                ' When the row's net tariff is 0, the price already on screen is kept and the cost
                ' and margins are left alone. A non-zero tariff becomes the price and clears cost
                ' and margins, so a later margin recalculation cannot overwrite it with stale
                ' figures.
                If Pecio <> 0 Then
                    TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
                    TxtPrecio.Text = CDbl(IIf(IsNumeric(Pecio), Pecio, 0)).ToString("N0")
                    TxtCosto.Text = 0
                    TxtPorcMargen1.Text = 0
                    TxtMargen1.Text = 0
                    TxtPorcMargen2.Text = 0
                    TxtMargen2.Text = 0
                End If
                ' The sign attributes stored for the resource are loaded last, after TxtIdRec
                ' holds the new id.
                BuscarRecursoSeñalInfo()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub
    ''' <summary>
    ''' Returns every sign dimension to 0 and every sign attribute combo to empty text.
    ''' </summary>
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
        ' A numeric diameter of 0 does nothing. Any other value, including text that is not a
        ' number, is normalised and the subtotal recalculated.
        If IsNumeric(TxtDiametro.Text) AndAlso CDbl(TxtDiametro.Text) = 0 Then
        Else
            CalculaArea()
            Calcula()
        End If

    End Sub
    Private Sub TxtAlto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAlto.LostFocus
        ' Height is normalised to a number and the subtotal recalculated. Neither step multiplies
        ' cost by area; that happens only in Calculacostoseñaletica.
        CalculaDimension()
        Calcula()
    End Sub
    Private Sub TxtAncho_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAncho.LostFocus
        ' Width only triggers a recalculation when both width and height are non-zero or either
        ' is not a number, and Calcula is not run from here.
        If Not IsNumeric(TxtAncho.Text) OrElse Not IsNumeric(TxtAlto.Text) OrElse (CDbl(TxtAncho.Text) <> 0 And CDbl(TxtAlto.Text) <> 0) Then
            CalculaDimension()
        End If

    End Sub
    ''' <summary>
    ''' Only replaces a non-numeric diameter with 0; no area value is computed or stored.
    ''' </summary>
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
        ' Picking a third-level class puts its display text into the class-name filter and reruns
        ' the resource search with it.
        TxtNombreClaseS.Text = ListBClaseN3.Text
        Buscar2()

    End Sub
    ''' <summary>
    ''' Replaces non-numeric width or height with 0 so later CDbl calls on them do not throw.
    ''' </summary>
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
    ''' <summary>
    ''' Normalises the percentages and currency cost, then computes TxtMargen1 = cost × (1 +
    ''' pct/100). Example: 10,000 at 15% gives 11,500. With no second margin, that figure is the
    ''' price. Otherwise CalculoUtilidades builds the price on top of it. TxtMargen2 is zeroed first
    ''' so it never keeps a value from an earlier percentage.
    ''' </summary>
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
        TxtMargen1.Text = ((CDbl(TxtCostoMoneda.Text) * CDbl(TxtPorcMargen1.Text) / 100) + CDbl(TxtCostoMoneda.Text)).ToString("N0")
        If CDbl(TxtPorcMargen2.Text) = 0 Then
            TxtPrecio.Text = TxtMargen1.Text
        Else
            CalculoUtilidades()
        End If


    End Sub
    Private Sub TxtPorcMargen2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcMargen2.LostFocus
        CalculoUtilidades()
        Calcula()
    End Sub
    ''' <summary>
    ''' Adds the second percentage on top of TxtMargen1, or on top of TxtCostoMoneda when the first
    ''' margin is 0. Example: 11,500 at 10% gives 12,650, which becomes the price. When both bases
    ''' are 0, TxtMargen2 and TxtPrecio keep their values. Any error is swallowed without a message.
    ''' </summary>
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
                TxtMargen2.Text = ((CDbl(TxtMargen1.Text) * CDbl(TxtPorcMargen2.Text) / 100) + CDbl(TxtMargen1.Text)).ToString("N0")
                TxtPrecio.Text = TxtMargen2.Text


            ElseIf CDbl(TxtCostoMoneda.Text) <> 0 And CDbl(TxtMargen1.Text) = 0 Then

                TxtMargen2.Text = ((CDbl(TxtCostoMoneda.Text) * CDbl(TxtPorcMargen2.Text) / 100) + CDbl(TxtCostoMoneda.Text)).ToString("N0")
                TxtPrecio.Text = TxtMargen2.Text

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Cost changes run the chain in order: currency conversion first, because both margin steps
    ''' read TxtCostoMoneda, then the margins, then the subtotal. CalculoUtilidades may run twice
    ''' here, which is harmless because it gives the same result from the same inputs.
    ''' </summary>
    Private Sub TxtCosto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCosto.LostFocus
        If IsNumeric(TxtCosto.Text) = False Then
            TxtCosto.Text = 0
        End If
        TxtCostoMoneda.Text = (CDbl(TxtCosto.Text) * CDbl(TxtCambio.Text)).ToString("N0")
        CalculoGatosGenerales()
        CalculoUtilidades()
        Calcula()
    End Sub
    ''' <summary>
    ''' Multiplies the current cost by height × width when both are numeric and the diameter is 0;
    ''' round signs are not scaled. Example: cost 3 with 2 × 1.5 gives 9. The base cost must be
    ''' freshly loaded before each call, since a second call would scale an already scaled value.
    ''' </summary>
    Private Sub Calculacostoseñaletica()
        If CheckSeñalInfor.Checked = True Then
            Try
                If IsNumeric(TxtAncho.Text) = True And IsNumeric(TxtAlto.Text) = True And Val(TxtDiametro.Text) = 0 Then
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
            ' Sign flag is sent as "1"/"0" here, unlike the "Si"/"No" Grabar sends for the
            ' quotation line.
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
            ' "Crear" is sent only when the screen is in "Nuevo" mode and the caller asked for it.
            ' Otherwise the screen's own mode is passed and the accion argument has no effect.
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
            ' The output id is read only after the command has run, because only then does it hold
            ' the returned value.
            TxtIdRec.Text = _IdRecNew.Value


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the stored sign data of the resource in TxtIdRec, reading only the first row. Null
    ''' numbers become 0 and null texts become empty. With no row, every field keeps what it held
    ''' before.
    ''' </summary>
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

    Private Sub Inicia_Usuario()
        ' Without the resources permission a new resource cannot be created from here.
        If Valida_Usuario("B9", 2) = False Then
            chckcrearrec.Enabled = False
        End If
    End Sub

    ' Fills a sign-attribute combo from its glosa list (69 treatment, 70 thickness, 71 assembly,
    ' 72 colour, 73 sign type).
    Private Sub Llena_Glosa(ByVal Combo As ComboBox, ByVal Tipo As Integer)
        Dim dt As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_MGlosas_Buscar @Cliente,@Empresa,@Tipo", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", Tipo)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Dim Texto As String = Combo.Text
        Combo.DataSource = dt
        Combo.DisplayMember = "Nombre"
        Combo.ValueMember = "Nombre"
        Combo.Text = Texto
    End Sub

    Private Sub Llena_Tratamiento()
        Llena_Glosa(ComboTratamiento, 69)
    End Sub

    Private Sub Llena_Espesor()
        Llena_Glosa(ComboEspesor, 70)
    End Sub

    Private Sub Llena_Armado()
        Llena_Glosa(ComboArmado, 71)
    End Sub

    Private Sub Llena_Color()
        Llena_Glosa(ComboColor, 72)
    End Sub

    Private Sub Llena_TipoSeñal()
        Llena_Glosa(ComboTipoSeñal, 73)
    End Sub

    ' Clears the resource chosen, as when another class is picked.
    Private Sub limpiarDatosRec()
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0
        TxtNotas.Text = ""
    End Sub

    ''' <summary>
    ''' Line subtotal: quantity times price less the discount percent.
    ''' </summary>
    Private Sub Calcula()
        Try
            If IsNumeric(TxtCantidad.Text) = False Then TxtCantidad.Text = 0
            If IsNumeric(TxtPrecio.Text) = False Then TxtPrecio.Text = 0
            If IsNumeric(TxtDescDet.Text) = False Then TxtDescDet.Text = 0
            TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the quotation line in TORVEREX_VentaCotizacionDetalle_Grabar and keeps its id, so
    ''' the screen goes on editing the saved line.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim cm As New SqlCommand("TORVEREX_VentaCotizacionDetalle_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure
            ' Val of an empty detail id gives 0, which is what a line started with ButtonNuevo
            ' sends.
            cm.Parameters.Add("@IdCotDetalle", SqlDbType.BigInt).Value = Val(txtCotDetalle.Text)
            cm.Parameters.Add("@IdCotCabeza", SqlDbType.BigInt).Value = widcotcabeza
            cm.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cm.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cm.Parameters.Add("@Tipo", SqlDbType.VarChar, 20).Value = ComboTipo.Text
            cm.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            ' The CDbl conversions expect the amount boxes to hold numbers, which the pricing
            ' steps above ensure when they have run.
            cm.Parameters.Add("@Cantidad", SqlDbType.Money).Value = CDbl(TxtCantidad.Text)
            cm.Parameters.Add("@Precio", SqlDbType.Money).Value = CDbl(TxtPrecio.Text)
            cm.Parameters.Add("@DescDet", SqlDbType.Money).Value = CDbl(TxtDescDet.Text)
            cm.Parameters.Add("@SubTot", SqlDbType.Money).Value = CDbl(TxtSubTot.Text)
            cm.Parameters.Add("@Notas", SqlDbType.VarChar, 60).Value = TxtNotas.Text
            cm.Parameters.Add("@Costo", SqlDbType.Money).Value = CDbl(TxtCosto.Text)
            cm.Parameters.Add("@PorcMargen1", SqlDbType.Money).Value = CDbl(TxtPorcMargen1.Text)
            cm.Parameters.Add("@Margen1", SqlDbType.Money).Value = CDbl(TxtMargen1.Text)
            cm.Parameters.Add("@PorcMargen2", SqlDbType.Money).Value = CDbl(TxtPorcMargen2.Text)
            cm.Parameters.Add("@Margen2", SqlDbType.Money).Value = CDbl(TxtMargen2.Text)
            cm.Parameters.Add("@SeñalInformativa", SqlDbType.VarChar, 2).Value = IIf(CheckSeñalInfor.Checked, "Si", "No")
            cm.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(txtIdPpto.Text)
            cm.Parameters.Add("@IdArea", SqlDbType.BigInt).Value = Val(txtIdArea.Text)
            cm.Parameters.Add("@Partida", SqlDbType.VarChar, 20).Value = txtPartida.Text
            Dim Act As New SqlParameter("@IdCotDetalleAct", SqlDbType.BigInt)
            Act.Direction = ParameterDirection.Output
            cm.Parameters.Add(Act)
            cm.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The returned id replaces the shown one only when it is non-null and non-zero. After
            ' that the form switches to edit mode keyed on that id, so a second save sends the
            ' same id.
            If Not IsDBNull(Act.Value) AndAlso Val(Act.Value & "") <> 0 Then txtCotDetalle.Text = Act.Value
            MOD_LlaveActual = txtCotDetalle.Text
            MOD_AccionActual = "Editar"
            MsgBox("Recurso grabado exitósamente")
            Activa_Campos(3)
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the resources of the matrix for the search boxes and use type into DGVBuscarS.
    ''' </summary>
    Private Sub Buscar2()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_mrecursos_VerRecursos @Cliente,@Empresa,@Obra,@IdRec,@Nombre,@Clase,@NombreClase,@TipoUso", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", TxtIdRecS.Text)
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombreS.Text)
        da.SelectCommand.Parameters.AddWithValue("@Clase", TxtClaseS.Text)
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", TxtNombreClaseS.Text)
        da.SelectCommand.Parameters.AddWithValue("@TipoUso", ComboTipoUso.Text)
        da.SelectCommand.CommandTimeout = 1000
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscarS.DataSource = bs.DataSource
        DGVBuscarS.Refresh()
        ' When a key is remembered, the grid is rebound through the binding source so its current
        ' row follows bs.Position. The grid is scrolled only when Find locates the id.
        If KeyBuscarS <> "" Then
            Dim indice As Integer = bs.Find("IdRecS", KeyBuscarS)
            bs.Position = indice
            DGVBuscarS.DataSource = bs
            If indice >= 0 Then DGVBuscarS.FirstDisplayedScrollingRowIndex = indice
        End If
    End Sub

    Private Sub ButtonBuscarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarS.Click
        Buscar2()
    End Sub

    ''' <summary>
    ''' The class dialog runs in "Seleccionar1" mode and returns the class code in VELTEVIK_varstr1.
    ''' Only the filter box is filled; the search is not rerun.
    ''' </summary>
    Private Sub ButtonAyudaRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRec.Click
        Dim f2 As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        f2.ShowDialog()
        TxtClaseS.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The globals the resource dialog fills are cleared first, so an empty VELTEVIK_varstr1
    ''' afterwards means nothing was chosen and the form is left unchanged.
    ''' </summary>
    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim ayuda As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayuda.ShowDialog()
        If VELTEVIK_varstr1 = "" Then Exit Sub
        chckcrearrec.Checked = False
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        ' The price comes straight from the dialog, with no margin recalculation, before the
        ' subtotal is rebuilt.
        TxtPrecio.Text = VELTEVIK_varnum1
        BuscarRecursoSeñalInfo()
        Calcula()
    End Sub

    ''' <summary>
    ''' An empty id clears name and unit without a query. An id with no match clears them too.
    ''' Either way the subtotal is rebuilt when a lookup runs.
    ''' </summary>
    Private Sub TxtIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdRec.LostFocus
        If TxtIdRec.Text = "" Then
            TxtNombre.Text = ""
            TxtUnidad.Text = ""
            Exit Sub
        End If
        Abre_Coneccion(False)
        Dim cmm As New SqlCommand
        cmm.CommandText = "exec TORVEREX_Ventamrecursos_editar @Cliente,@Empresa,@IdRec"
        cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmm.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        cmm.Connection = Conn
        Dim drr As SqlDataReader = cmm.ExecuteReader
        If drr.Read Then
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(drr("Nombre")), "", drr("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(drr("Unidad")), "", drr("Unidad"))
        Else
            TxtNombre.Text = ""
            TxtUnidad.Text = ""
        End If
        drr.Close()
        Cierra_Coneccion()
        Calcula()
    End Sub

    ' Quantity, price and discount recompute the line subtotal.
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus, TxtPrecio.LostFocus, TxtDescDet.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Same dialog round trip as the other glosa buttons, for the treatment list.
    ''' </summary>
    Private Sub ButtonGloTratamiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloTratamiento.Click
        Dim Forma As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 69
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Llena_Tratamiento()
        ComboTratamiento.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Same dialog round trip, for the thickness list.
    ''' </summary>
    Private Sub ButtonGloEspesor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGloEspesor.Click
        Dim Forma As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 70
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        Llena_Espesor()
        ComboEspesor.Text = VELTEVIK_varstr1
    End Sub

    ' A sign line shows its dimensions and attributes; unchecking clears them.
    Private Sub CheckSeñalInfor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSeñalInfor.CheckedChanged
        PanelSeñalInf.Visible = CheckSeñalInfor.Checked
        If Not CheckSeñalInfor.Checked Then
            limpiarSeñalesInformativas()
            chckcrearrec.Checked = False
        End If
    End Sub

    ' A budget line takes its origin (budget and partida) from the partida search.
    Private Sub ButtonOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOrigen.Click
        ' The dialog returns the partida code and name in the string globals and the budget id in
        ' VELTEVIK_varnum2. Cancelling leaves the current origin as it was.
        Dim formbuscar As New FormBPartidas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formbuscar.ShowDialog()
        If VELTEVIK_varstr1 = "" Then Exit Sub
        txtPartida.Text = VELTEVIK_varstr1
        txtNombrePartida.Text = VELTEVIK_varstr2
        txtIdPpto.Text = VELTEVIK_varnum2
        PanelAreaPartida.Visible = True
        ' The name lookup uses whatever area id is already in txtIdArea, since this dialog returns
        ' no area.
        nombrePresupAreaPartida()
    End Sub

    ''' <summary>
    ''' Clearing the detail id makes the next Grabar send 0; MOD_AccionActual "Nuevo" is also what
    ''' lets GrabarRecursoSeñalInfo send "Crear".
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        MOD_LlaveActual = 0
        txtCotDetalle.Text = ""
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Only the mode changes; field values stay as loaded.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Help opens non-modally, with this form's name placed in VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f2 As New FormAAyuda
        VELTEVIK_LlaveActual = "FormCotizacionVentaRECR"
        f2.Show()
    End Sub

    ' Prints the resource list for the resource and class shown.
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Report parameters come from the filter boxes and the current resource; stock and cost
        ' type are sent empty. Load, logon or parameter errors show only the exception message.
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim printf As New FormInformes
        Try
            reporte.Load(VELTEVIK_RutaInformes & "\Lis_Recursos.rpt")
            reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
            reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
            reporte.SetParameterValue("@idrec", TxtIdRec.Text)
            reporte.SetParameterValue("@nombre", TxtNombre.Text)
            reporte.SetParameterValue("@clase", TxtClaseS.Text)
            reporte.SetParameterValue("@Nombreclase", TxtNombreClaseS.Text)
            reporte.SetParameterValue("@vigente", ComboVigente.Text)
            reporte.SetParameterValue("@constock", "")
            reporte.SetParameterValue("@tipocosto", "")
            printf.CrystalReportViewer1.ReportSource = reporte
            printf.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
