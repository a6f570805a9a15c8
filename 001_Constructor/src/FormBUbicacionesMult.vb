' Lets the user pick one location row of a budgeted resource and record a quantity against it,
' either as a warehouse issue detail (when the type equals aTipoBod(1)) or as a "Trato" detail.
' Load copies the caller's context from shared VELTEVIK_ globals into text boxes. It then reads
' the area and item names, fills the location list, loads header values into the x-fields and
' queries the grid. Every later query reads those text boxes, so that order matters. Selecting a
' row copies its figures into the edit panel, and saving validates the quantity, the stock or
' approval state, writes through a stored procedure and requeries the grid. Option Compare Text
' makes every string = and <> in this class case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBUbicacionesMult

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Warehouse code from the caller, used only for the stock check before a warehouse save.
    ''' </summary>
    Public wbodega As String
    Public wfactor As Double
    ''' <summary>
    ''' Price from the caller, sent only to the Trato grid query.
    ''' </summary>
    Public wprecio As Double

    ''' <summary>
    ''' Header values filled by Llena_Cabeza from the record keyed by TxtId; Chequea_EstadoPartida
    ''' reads these rather than the text boxes. Null columns become "" (or 0 for xidanalisis), and
    ''' if no row is found they keep their earlier values.
    ''' </summary>
    Public xobra As String
    Public xcodigoarea As String
    Public xpartida As String
    Public xidrec As String
    ''' <summary>
    ''' Approval state of the item, set by Chequea_EstadoPartida; a missing item record is treated
    ''' as "Por Aprobar".
    ''' </summary>
    Public xestado As String
    Public xidanalisis As Long

    Public wcantitadUbicaciones As Long

    ''' <summary>
    ''' Set on first activation and never reset, so the guard in the Activated handler holds for the
    ''' form's lifetime.
    ''' </summary>
    Private wActivado As Boolean

    ''' <summary>
    ''' Activated also fires right after Load on first show, so the grid is queried twice on opening;
    ''' later activations do not query it again.
    ''' </summary>
    Private Sub FormBUbicacionesMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If wActivado Then Exit Sub
        wActivado = True
        Buscar()
    End Sub

    Private Sub FormBUbicacionesMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub


    ''' <summary>
    ''' All key values must be copied into the text boxes before any query runs, because every query
    ''' reads its parameters from those boxes.
    ''' </summary>
    Private Sub FormBUbicacionesMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtCodigoArea.Text = VELTEVIK_LlaveActual
        TxtPartida.Text = VELTEVIK_LlaveActual2
        TxtIdDet.Text = VELTEVIK_LlaveActual4
        TxtIdRec.Text = VELTEVIK_LlaveActual3
        TxtTipo.Text = VELTEVIK_varstr1
        TxtNumero.Text = VELTEVIK_varnum1
        TxtId.Text = VELTEVIK_varnum2
        TxtIdAnalisis.Text = VELTEVIK_varnum3
        wfactor = VELTEVIK_varnum4
        wprecio = VELTEVIK_varnum5
        wbodega = VELTEVIK_varstr2
        ' Inicia_campos fills ListBoxUbic, which Buscar reads as its location filter, so it has to
        ' run before Buscar.
        Inicia_campos()
        Llena_Cabeza()
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Copies the figures of the selected grid row into the edit panel and unlocks saving.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' With FullRowSelect and MultiSelect off (set in Inicia_campos), the current cell is
            ' selected exactly when its single row is selected; a current cell that is not
            ' selected leaves the panel untouched.
            If DGVBuscar.CurrentCell.Selected Then
                TxtUbicacion.Text = DGVBuscar.Item("Ubicacion", DGVBuscar.CurrentCell.RowIndex).Value
                TxtGrupoUbic.Text = DGVBuscar.Item("GrupoUbic", DGVBuscar.CurrentCell.RowIndex).Value
                TxtCantPpto.Text = CDbl(DGVBuscar.Item("Cantidad", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N4")
                TxtCantEntregado.Text = CDbl(DGVBuscar.Item("CantConsumo", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N4")
                TxtCantSaldo.Text = CDbl(DGVBuscar.Item("CantSaldo", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N4")
                ' The quantity to record defaults to the whole remaining balance of the row.
                TxtCantidad.Text = CDbl(DGVBuscar.Item("CantSaldo", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N4")
                TxtPrecio.Text = CDbl(DGVBuscar.Item("precio", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N2")
                TxtTotal.Text = CDbl(DGVBuscar.Item("TotalSaldo", DGVBuscar.CurrentCell.RowIndex).Value).ToString("N2")
                ' Saving becomes possible only after a row has been copied into the panel.
                PanelGrabar.Enabled = True
            End If
        End If
    End Sub

    Private Sub AgregaParametros(ByVal Comando As SqlCommand, ByVal ParamArray Valores() As Object)
        For i As Integer = 0 To Valores.Length - 1
            Comando.Parameters.AddWithValue("@p" & (i + 1).ToString, If(Valores(i), ""))
        Next
    End Sub

    ''' <summary>
    ''' Reloads the grid of locations for the current resource, filtered by the text shown in
    ''' ListBoxUbic, and picks the procedure by the type in TxtTipo.
    ''' </summary>
    Private Sub Buscar()
        Dim Query As String
        Dim DASalidasDet As SqlDataAdapter
        Dim DSSalidasDet As BindingSource
        Dim DTSalidas As DataTable
        Dim Valores As Object() = New Object() {}

        Abre_Coneccion()

        Query = 0
        If TxtTipo.Text = aTipoBod(1) Then
            ' The warehouse variant takes ten values ending with the factor; the Trato variant
            ' below takes eleven, with the price before the factor.
            Query = "exec TORVEREX_obrapresupubic_LlenarBodega @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10"
            Valores = New Object() {VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, TxtIdDet.Text, TxtIdRec.Text, TxtIdAnalisis.Text, ListBoxUbic.Text, wfactor}
        ElseIf TxtTipo.Text = "Trato" Then
            Query = "exec TORVEREX_obrapresupubic_LlenarTrato @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11"
            Valores = New Object() {VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, TxtIdDet.Text, TxtIdRec.Text, TxtIdAnalisis.Text, ListBoxUbic.Text, wprecio, wfactor}
        End If
        DASalidasDet = New SqlDataAdapter(Query, Conn)
        AgregaParametros(DASalidasDet.SelectCommand, Valores)
        DSSalidasDet = New BindingSource
        DTSalidas = New DataTable
        ' The timeout is in seconds, so the query may run for up to 500 s.
        DASalidasDet.SelectCommand.CommandTimeout = 500
        Try
            DASalidasDet.Fill(DTSalidas)
            DSSalidasDet.DataSource = DTSalidas
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        ' The grid binds to the DataTable itself, not to the BindingSource.
        DGVBuscar.DataSource = DSSalidasDet.DataSource
        DGVBuscar.Refresh()

    End Sub

    ''' <summary>
    ''' Loads the area, item and resource names, fills the location list and sets up the grid for
    ''' single-row selection with saving locked.
    ''' </summary>
    Private Sub Inicia_campos()
        Dim rs As SqlDataReader
        Abre_Coneccion()
        Dim opauriga As New SqlCommand
        opauriga.CommandText = String.Format("exec TORVEREX_obrapresupareapartidarec_Editar @p1,@p2,@p3,@p4,@p5,@p6,@p7")
        AgregaParametros(opauriga, VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, TxtIdDet.Text, TxtIdRec.Text)
        opauriga.Connection = Conn
        rs = opauriga.ExecuteReader
        ' Only the first row is read; if none comes back, the name boxes keep their previous text.
        If rs.Read Then
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(rs!NombreArea) = True, "", rs!NombreArea)
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(rs!Descripcion) = True, "", rs!Descripcion)
            TxtNombre.Text = IIf(DBNull.Value.Equals(rs!Nombre) = True, "", rs!Nombre)
        End If
        rs.Close()
        Cierra_Coneccion()
        Llena_ListBoxUbic()
        PanelGrabar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    ''' <summary>
    ''' Lists the location values for the current area, item, detail and resource. Display and value
    ''' are both the Ubic column, so ListBoxUbic.Text is that value for the selected entry.
    ''' </summary>
    Private Sub Llena_ListBoxUbic()
        Dim cmd As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim sSql As String
        sSql = "exec TORVEREX_obrapresupubic_llenarsector @p1,@p2,@p3,@p4,@p5,@p6,@p7"
        Abre_Coneccion()
        cmd = New SqlDataAdapter(sSql, Conn)
        AgregaParametros(cmd.SelectCommand, VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, TxtIdDet.Text, TxtIdRec.Text)
        cmd.Fill(ds, "personal")
        ListBoxUbic.DataSource = ds.Tables("personal")
        ListBoxUbic.DisplayMember = "Ubic"
        ListBoxUbic.ValueMember = "Ubic"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Double-clicking a location requeries the grid with it as the filter.
    ''' </summary>
    Private Sub ListBoxUbic_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxUbic.DoubleClick
        Buscar()
    End Sub

    ''' <summary>
    ''' Validates the entered quantity, runs the type-specific check, then saves and refreshes.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Only non-numeric text and exactly zero are rejected here.
        If Not IsNumeric(TxtCantidad.Text) OrElse CDbl(TxtCantidad.Text) = 0 Then
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If

        ' Example: with a balance of 10 and a quantity of 12, a warehouse issue is refused
        ' outright, while a Trato asks for confirmation and goes on if the user answers Yes.
        If CDbl(TxtCantidad.Text) > CDbl(TxtCantSaldo.Text) Then
            If TxtTipo.Text <> "Trato" Then
                MsgBox("Cantidad supera el saldo pendiente a entrega.")
                Exit Sub
            Else
                If MsgBox("Cantidad excede a la presupuestada. ¿ Continua ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
            End If
        End If

        ' Warehouse issues must pass the stock check. Other types check approval only when an
        ' analysis id is present, with the text compared numerically with 0.
        If TxtTipo.Text = aTipoBod(1) Then
            If Not Chequea_Stock(TxtTipo.Text, 0, VELTEVIK_Obra, wbodega, TxtIdRec.Text, TxtCantidad.Text) Then
                Exit Sub
            End If
        Else
            If TxtIdAnalisis.Text <> 0 Then
                If Not Chequea_EstadoPartida() Then
                    Exit Sub
                End If
            End If
        End If
        ' The total is recomputed here because LostFocus may not have fired after the last edit of
        ' the quantity.
        calcular_total()
        Grabar()
        PanelGrabar.Enabled = False
        ' The grid is requeried after the save, and the panel stays locked until another row is
        ' chosen.
        Buscar()

    End Sub

    ''' <summary>
    ''' Writes one detail line through the stored procedure for the current type, and a type
    ''' matching neither branch saves nothing. Both branches send a detail id of 0, the header id
    ''' from TxtId, the location, the budgeted, delivered and new quantities, the price and the
    ''' total. The warehouse branch adds the type and the Trato branch adds the factor.
    ''' </summary>
    Private Sub Grabar()
        If TxtTipo.Text = aTipoBod(1) Then
            Try
                Abre_Coneccion()
                Dim Grab1 As New SqlCommand("TORVEREX_bodsalidavubicdetalle_Grabar", Conn)
                Grab1.CommandType = CommandType.StoredProcedure
                Dim campo4 As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
                campo4.Value = 0
                Grab1.Parameters.Add(campo4)
                Dim campo5 As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
                ' Val gives 0 for non-numeric text.
                campo5.Value = Val(TxtId.Text)
                Grab1.Parameters.Add(campo5)
                Dim campo6 As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
                campo6.Value = TxtGrupoUbic.Text
                Grab1.Parameters.Add(campo6)
                Dim campo19 As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
                campo19.Value = TxtUbicacion.Text
                Grab1.Parameters.Add(campo19)
                Dim campo25 As New SqlParameter("@cantppto", SqlDbType.Float)
                ' CDbl reads the N4 and N2 formatted text, group separators included, back into
                ' numbers using the current culture.
                campo25.Value = CDbl(TxtCantPpto.Text)
                Grab1.Parameters.Add(campo25)
                Dim campo7 As New SqlParameter("@cantentregado", SqlDbType.Float)
                campo7.Value = CDbl(TxtCantEntregado.Text)
                Grab1.Parameters.Add(campo7)
                Dim campo8 As New SqlParameter("@cantidad", SqlDbType.Float)
                campo8.Value = CDbl(TxtCantidad.Text)
                Grab1.Parameters.Add(campo8)
                Dim campo20 As New SqlParameter("@precio", SqlDbType.Money)
                campo20.Value = CDbl(TxtPrecio.Text)
                Grab1.Parameters.Add(campo20)
                Dim campo21 As New SqlParameter("@total", SqlDbType.Money)
                campo21.Value = CDbl(TxtTotal.Text)
                Grab1.Parameters.Add(campo21)
                Dim campo22 As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
                campo22.Value = TxtTipo.Text
                Grab1.Parameters.Add(campo22)

                ' The output id is declared for the procedure, but its value is not read here.
                Dim campo2 As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
                campo2.Direction = ParameterDirection.Output
                Grab1.Parameters.Add(campo2)

                ' Errors are shown in a message box and not rethrown, so the caller requeries the
                ' grid either way.
                Grab1.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        ElseIf TxtTipo.Text = "Trato" Then
            Try
                Abre_Coneccion()
                Dim Grab1 As New SqlCommand("TORVEREX_tratodetalle_Grabar", Conn)
                Grab1.CommandType = CommandType.StoredProcedure
                Dim campo4 As New SqlParameter("@IdTDetalle", SqlDbType.BigInt)
                campo4.Value = 0
                Grab1.Parameters.Add(campo4)
                Dim campo5 As New SqlParameter("@idtcabeza", SqlDbType.BigInt)
                campo5.Value = Val(TxtId.Text)
                Grab1.Parameters.Add(campo5)
                Dim campo6 As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
                campo6.Value = TxtGrupoUbic.Text
                Grab1.Parameters.Add(campo6)
                Dim campo19 As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
                campo19.Value = TxtUbicacion.Text
                Grab1.Parameters.Add(campo19)
                Dim campo25 As New SqlParameter("@cantppto", SqlDbType.Float)
                campo25.Value = CDbl(TxtCantPpto.Text)
                Grab1.Parameters.Add(campo25)
                Dim campo7 As New SqlParameter("@cantentregado", SqlDbType.Float)
                campo7.Value = CDbl(TxtCantEntregado.Text)
                Grab1.Parameters.Add(campo7)
                Dim campo8 As New SqlParameter("@cantidad", SqlDbType.Float)
                campo8.Value = CDbl(TxtCantidad.Text)
                Grab1.Parameters.Add(campo8)
                Dim campo20 As New SqlParameter("@precio", SqlDbType.Money)
                campo20.Value = CDbl(TxtPrecio.Text)
                Grab1.Parameters.Add(campo20)
                Dim campo21 As New SqlParameter("@total", SqlDbType.Money)
                campo21.Value = CDbl(TxtTotal.Text)
                Grab1.Parameters.Add(campo21)
                Dim campo22 As New SqlParameter("@Factor", SqlDbType.Money)
                campo22.Value = wfactor
                Grab1.Parameters.Add(campo22)

                Dim campo2 As New SqlParameter("@IdTDetalleAct", SqlDbType.BigInt)
                campo2.Direction = ParameterDirection.Output
                Grab1.Parameters.Add(campo2)

                Grab1.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Multiplies the two texts through late-bound string-to-Double conversion; for example, a
    ''' price of "1,500.00" and a quantity of "2.0000" give 3000. The result is written unformatted,
    ''' and nothing changes when the quantity is not numeric.
    ''' </summary>
    Private Sub calcular_total()
        If IsNumeric(TxtCantidad.Text) Then TxtTotal.Text = TxtPrecio.Text * TxtCantidad.Text
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        calcular_total()
    End Sub

    ''' <summary>
    ''' Reads the header record for the id in TxtId into the x-fields. The id goes through Val and
    ''' back to a string, so non-numeric text is sent as "0".
    ''' </summary>
    Private Sub Llena_Cabeza()
        Dim rs As SqlDataReader
        Abre_Coneccion()
        Dim opauriga As New SqlCommand

        opauriga.CommandText = String.Format("exec TORVEREX_tratocabeza_editar @p1,@p2,@p3")
        AgregaParametros(opauriga, VELTEVIK_Cliente, VELTEVIK_Empresa, CStr(Val(TxtId.Text)))
        opauriga.Connection = Conn
        rs = opauriga.ExecuteReader

        If rs.Read Then
            xobra = IIf(DBNull.Value.Equals(rs!Obra) = True, "", rs!Obra)
            xcodigoarea = IIf(DBNull.Value.Equals(rs!CodigoArea) = True, "", rs!CodigoArea)
            xpartida = IIf(DBNull.Value.Equals(rs!Partida) = True, "", rs!Partida)
            xidrec = IIf(DBNull.Value.Equals(rs!IdRec) = True, "", rs!IdRec)
            xidanalisis = IIf(DBNull.Value.Equals(rs!IdAnalisis) = True, 0, rs!IdAnalisis)
        End If
        rs.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Returns True only when the work budget exists, the item is approved (fully or at first-item
    ''' stage) and the resource analysis is approved. The checks run in that order and stop at the
    ''' first failure, each with its own message.
    ''' </summary>
    Private Function Chequea_EstadoPartida() As Boolean
        Dim rs As SqlDataReader
        Dim rs2 As SqlDataReader
        Dim opauriga As SqlCommand

        Abre_Coneccion()

        Dim oppp As New SqlCommand
        oppp.CommandText = String.Format("exec TORVEREX_mobras_Editar @p1,@p2,@p3")
        AgregaParametros(oppp, VELTEVIK_Cliente, VELTEVIK_Empresa, xobra)
        oppp.Connection = Conn
        rs = oppp.ExecuteReader
        Dim IdPptoTrab As Long
        If rs.Read Then
            IdPptoTrab = IIf(DBNull.Value.Equals(rs!IdPptoTrabajo) = True, 0, rs!IdPptoTrabajo)
        Else
            IdPptoTrab = 0
        End If
        rs.Close()

        ' A missing obra row and a null budget id are both treated as 0 and rejected.
        If IdPptoTrab = 0 Then
            MsgBox("No encontro presupuesto de trabajo en Obra.")
            Return False
        Else
            Abre_Coneccion()
            oppp = New SqlCommand
            oppp.CommandText = String.Format("exec TORVEREX_obrapresuppar_Editar @p1,@p2,@p3,@p4")
            AgregaParametros(oppp, VELTEVIK_Cliente, VELTEVIK_Empresa, IdPptoTrab, xpartida)
            oppp.Connection = Conn
            rs2 = oppp.ExecuteReader
            If rs2.Read Then
                xestado = IIf(DBNull.Value.Equals(rs2!EstadoAprobado) = True, "", rs2!EstadoAprobado)
            Else
                xestado = "Por Aprobar"
            End If
            rs2.Close()
            Cierra_Coneccion()
            ' Only these two states pass, compared case-insensitively under Option Compare Text.
            If xestado <> "Aprobado" And xestado <> "Aprob.1ºPartida" Then
                MsgBox("Partida se encuentra pendiente de aprobacion.")
                Return False
            Else
                ' At first-item stage, the option CantUbic1Part is compared with the Cantidad
                ' reported by the check procedure. For example, with an option value of 3, a
                ' reported 3 or more is refused and 2 passes; with no row returned, the check is
                ' skipped.
                If xestado = "Aprob.1ºPartida" Then
                    If xidanalisis <> 0 Then
                        Dim wcantinicio As Long
                        wcantinicio = Val(Lee_Opciones("CantUbic1Part"))
                        Abre_Coneccion()
                        opauriga = New SqlCommand
                        opauriga.CommandText = String.Format("exec TORVEREX_obraconsumos_ChequeaUbic1 @p1,@p2,@p3,@p4,@p5,@p6,@p7")
                        AgregaParametros(opauriga, VELTEVIK_Cliente, VELTEVIK_Empresa, xobra, xcodigoarea, xpartida, xidrec, xidanalisis)
                        opauriga.Connection = Conn
                        rs2 = opauriga.ExecuteReader
                        If rs2.Read Then
                            If wcantinicio <= IIf(DBNull.Value.Equals(rs2!Cantidad) = True, 0, rs2!Cantidad) Then
                                MsgBox("Consumo sobrepasa cantidad permitida en Inicio de 1ºPartida.")
                                rs2.Close()
                                Cierra_Coneccion()
                                Return False
                            End If
                        End If
                        rs2.Close()
                        Cierra_Coneccion()
                    End If
                End If
                Abre_Coneccion()
                opauriga = New SqlCommand

                opauriga.CommandText = String.Format("exec TORVEREX_obrapresupanalisis_Editar1 @p1,@p2,@p3,@p4,@p5")
                AgregaParametros(opauriga, VELTEVIK_Cliente, VELTEVIK_Empresa, IdPptoTrab, xpartida, xidanalisis)
                opauriga.Connection = Conn
                rs = opauriga.ExecuteReader
                If rs.Read Then
                    If IIf(DBNull.Value.Equals(rs!EstadoAprobado) = True, "", rs!EstadoAprobado) = "Aprobado" Then
                        ' The result is set by assigning to the function name, so execution goes
                        ' on to close the reader and the connection before returning.
                        Chequea_EstadoPartida = True
                    Else
                        MsgBox("Recurso se encuentra pendiente de aprobacion.")
                        Chequea_EstadoPartida = False
                    End If
                Else
                    MsgBox("Recurso NO Encontrado en Partida.")
                    Chequea_EstadoPartida = False
                End If
                rs.Close()
                Cierra_Coneccion()
            End If
        End If
    End Function

    ''' <summary>
    ''' The shared key that Load read as the area code is overwritten before the help form is shown.
    ''' This form already copied it into TxtCodigoArea, so its later queries are unaffected.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim AyudaFormulario As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBUbicacionesMult"
        AyudaFormulario.Show()
    End Sub
End Class
