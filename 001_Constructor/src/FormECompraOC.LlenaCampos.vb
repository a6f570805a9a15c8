' Loads one order header, chosen by TxtIdOCabeza, and its detail rows from the database into the
' form, and switches controls on or off for creating, editing or viewing. Llena_Campos reads the
' header through a stored procedure, formats the numeric fields, then calls Llena_Detalle to bind
' the grid and jump to the row in KeyBuscar. Activa_Campos sets control state for the chosen mode
' and then calls Activa_OCdesdeNV, whose activaNV result decides whether ButtonDesdeNV is shown.
' Each query opens and closes the shared Conn through Abre_Coneccion and Cierra_Coneccion, so the
' queries run one after another. Option Compare Text makes comparisons such as = "Si"
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop


Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' n picks the mode: 1 creating, 2 editing, 3 viewing a finished order. Any other value skips
    ''' the mode block and runs only the checks after it. In modes 2 and 3, the action buttons
    ''' follow Valida_Usuario("D4", k), with k = 2 for Nuevo, 3 for edit-type actions and 4 for
    ''' Eliminar.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then 'Nuevo

            ' When xcomprafp is "Si", the mode combo is locked, so a new order cannot change
            ' ComboModoOC.
            If xcomprafp = "Si" Then
                ComboModoOC.Enabled = False
            Else
                ComboModoOC.Enabled = True
            End If

            ComboTipoOC.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            ' Detail resources stay disabled while creating. Mode 2 enables them.
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonTerminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Editar

            ComboModoOC.Enabled = False
            ComboTipoOC.Enabled = False
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("D4", 2)
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("D4", 4)
            ButtonTerminar.Enabled = False
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then 'Terminada

            ComboModoOC.Enabled = False
            ComboTipoOC.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In view mode, the resources panel stays usable only while MOD_AccionActual is
            ' "Nuevo".
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("D4", 2)
            ButtonEditar.Enabled = Valida_Usuario("D4", 3)
            ButtonDuplicar.Enabled = Valida_Usuario("D4", 3)
            ButtonEliminar.Enabled = Valida_Usuario("D4", 4)
            ButtonTerminar.Enabled = Valida_Usuario("D4", 3)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("D4", 3)
            LblAccion.Text = "Vista"

            ' Only mode 3 turns this button on. Modes 1 and 2 leave it in whatever state it
            ' already had.
            btnBuscarProveedorPriririx.Enabled = True

        End If

        ' Runs for every n. Approval is disabled once the status text equals the first entry of
        ' aEstadoAprobado.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

        ' True when the combo text starts with "FP", for example "FP-Fuera de Ppto." as set by
        ' Llena_Campos. With Option Compare Text, "fp" also matches.
        If xcomprafp = "Si" Or Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            ButtonRecNueva.Enabled = True
        Else
            ButtonRecNueva.Enabled = False
        End If

        ' Must run before the check below, because it refreshes activaNV from the options table.
        Activa_OCdesdeNV()

        If activaNV = "Si" Then
            ButtonDesdeNV.Visible = True
        Else
            ButtonDesdeNV.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Reads the OCdesdeNV option for the current Cliente and Empresa into activaNV. No row gives
    ''' "No", and a NULL value gives "". Neither equals "Si", so the button stays hidden in both
    ''' cases. On an exception, the reader and connection are closed and activaNV keeps its previous
    ''' value.
    ''' </summary>
    Private Sub Activa_OCdesdeNV()

        Dim dr As SqlDataReader = Nothing

        Try

            Abre_Coneccion(False)

            Dim cmd As New SqlCommand()

            cmd.CommandText = "SELECT OCdesdeNV FROM dbo.opciones WHERE Cliente = @Cliente AND Empresa = @Empresa"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Connection = Conn

            dr = cmd.ExecuteReader

            If dr.Read Then
                activaNV = IIf(System.DBNull.Value.Equals(dr.Item("OCdesdeNV")) = True, "", dr.Item("OCdesdeNV"))
            Else
                activaNV = "No"
            End If

            dr.Close()
            dr = Nothing

            Cierra_Coneccion()

        Catch ex As Exception

            If dr IsNot Nothing Then dr.Close()
            Cierra_Coneccion()

        End Try

    End Sub

    ''' <summary>
    ''' If the header query returns no row, the fields keep their previous contents, but the detail
    ''' grid is still reloaded. The connection is closed before Llena_Detalle because that method
    ''' opens it again itself.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand()

        cmd.CommandText = "exec TORVEREX_compoccabeza_editar @Cliente, @Empresa, @IdOCabeza"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then

            TxtObra.Text = IIf(System.DBNull.Value.Equals(dr.Item("Obra")) = True, "", dr.Item("Obra"))
            TxtNroOCObra.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroOCObra")) = True, "0", dr.Item("NroOCObra"))
            ' A NULL date becomes the string "01/01/1900", which is converted to a Date using the
            ' current culture.
            DTPFEmision.Value = IIf(System.DBNull.Value.Equals(dr.Item("FEmision")) = True, "01/01/1900", dr.Item("FEmision"))
            DTPFechaVence.Value = IIf(System.DBNull.Value.Equals(dr.Item("FechaVence")) = True, "01/01/1900", dr.Item("FechaVence"))
            TxtSolicita.Text = IIf(System.DBNull.Value.Equals(dr.Item("Solicita")) = True, "", dr.Item("Solicita"))
            TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(dr.Item("Descripcion")) = True, "", dr.Item("Descripcion"))

            ' Numeric NULLs default to 0, which becomes the text "0". This keeps the CDbl
            ' reformatting below from seeing an empty string in the amount and rate fields.
            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPer")) = True, 0, dr.Item("IdPer"))
            TxtRut.Text = IIf(System.DBNull.Value.Equals(dr.Item("Rut")) = True, "", dr.Item("Rut"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            TxtIdAtencion.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdAtencion")) = True, 0, dr.Item("IdAtencion"))
            TxtAtencion.Text = IIf(System.DBNull.Value.Equals(dr.Item("Atencion")) = True, "", dr.Item("Atencion"))
            TxtSucursal.Text = IIf(System.DBNull.Value.Equals(dr.Item("Sucursal")) = True, 0, dr.Item("Sucursal"))
            TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombreSucursal")) = True, "", dr.Item("NombreSucursal"))

            TxtFormaPago.Text = IIf(System.DBNull.Value.Equals(dr.Item("FormaPago")) = True, "", dr.Item("FormaPago"))
            TxtMoneda.Text = IIf(System.DBNull.Value.Equals(dr.Item("Moneda")) = True, "", dr.Item("Moneda"))
            TxtCambio.Text = IIf(System.DBNull.Value.Equals(dr.Item("Cambio")) = True, 0, dr.Item("Cambio"))
            TxtCambioAMonedaEmp.Text = IIf(System.DBNull.Value.Equals(dr.Item("CambioAMonedaEmp")) = True, 0, dr.Item("CambioAMonedaEmp"))
            TxtEstadoOC.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoOC")) = True, "", dr.Item("EstadoOC"))
            TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoAprobado")) = True, "", dr.Item("EstadoAprobado"))

            TxtSuma.Text = IIf(System.DBNull.Value.Equals(dr.Item("Suma")) = True, 0, dr.Item("Suma"))
            TxtNeto.Text = IIf(System.DBNull.Value.Equals(dr.Item("Neto")) = True, 0, dr.Item("Neto"))
            TxtExento.Text = IIf(System.DBNull.Value.Equals(dr.Item("Exento")) = True, 0, dr.Item("Exento"))
            TxtIva.Text = IIf(System.DBNull.Value.Equals(dr.Item("Iva")) = True, 0, dr.Item("Iva"))
            TxtTotal.Text = IIf(System.DBNull.Value.Equals(dr.Item("Total")) = True, 0, dr.Item("Total"))


            ComboTipoOC.Text = IIf(System.DBNull.Value.Equals(dr.Item("TipoOC")) = True, "", dr.Item("TipoOC"))
            TxtNotasOC.Text = IIf(System.DBNull.Value.Equals(dr.Item("NotasOC")) = True, "", dr.Item("NotasOC"))
            TxtTituloIva.Text = IIf(System.DBNull.Value.Equals(dr.Item("TituloIva")) = True, "", dr.Item("TituloIva"))

            txtIdNV.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdNVenta")) = True, 0, dr.Item("IdNVenta"))
            TxtNumNV.Text = IIf(System.DBNull.Value.Equals(dr.Item("nroNotaVenta")) = True, 0, dr.Item("nroNotaVenta"))
            TxtDescripcionOC.Text = IIf(System.DBNull.Value.Equals(dr.Item("DescNotaVenta")) = True, "", dr.Item("DescNotaVenta"))

            ' A NULL DetallarRecurso counts as "No". Only "Si", in any case, checks the box.
            If IIf(System.DBNull.Value.Equals(dr.Item("DetallarRecurso")) = True, "No", dr.Item("DetallarRecurso")) = "Si" Then
                chkDetalleRecurso.Checked = True
            Else
                chkDetalleRecurso.Checked = False
            End If

            ' Any ModoOC other than "FP", including NULL, is shown as the SP entry.
            If IIf(System.DBNull.Value.Equals(dr.Item("ModoOC")) = True, "", dr.Item("ModoOC")) = "FP" Then
                ComboModoOC.Text = "FP-Fuera de Ppto."
            Else
                ComboModoOC.Text = "SP-Según Ppto."
            End If

            XMAILPROVEE = IIf(System.DBNull.Value.Equals(dr.Item("email")) = True, "", dr.Item("email"))

            ' Exchange rates are reformatted to 10 decimals and amounts to 2, with group
            ' separators from the current culture. For example, 1234.5 becomes "1,234.50" under
            ' en-US.
            TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N10")
            TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N2")
            TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
            TxtExento.Text = CDbl(TxtExento.Text).ToString("N2")
            TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

            ' When EnviadoProv is "Si", chkDetalleRecurso is forced on, overriding the
            ' DetallarRecurso value set above.
            If IIf(System.DBNull.Value.Equals(dr.Item("EnviadoProv")) = True, "", dr.Item("EnviadoProv")) = "Si" Then
                chkDetalleRecurso.Checked = True
                cboProveedor.Text = "Si"
            Else
                cboProveedor.Text = "No"
            End If

        End If

        dr.Close()
        dr = Nothing

        Cierra_Coneccion()

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Shows the cost and detail panels when the order's Obra has ControlCostosNV = "Si". It never
    ''' hides them, so a panel made visible earlier stays visible for an Obra with "No" or no row.
    ''' </summary>
    Private Sub activa_panel()
        Abre_Coneccion(False)

        Dim cmd As New SqlCommand()

        cmd.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", TxtObra.Text)
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            If IIf(System.DBNull.Value.Equals(dr.Item("ControlCostosNV")) = True, "No", dr.Item("ControlCostosNV")) = "Si" Then
                PnCCostos.Visible = True
                PnDetalleRec.Visible = True
            End If

        End If

        dr.Close()
        dr = Nothing

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Fills a DataTable with the detail rows of TxtIdOCabeza and binds it to DGVRecursos. The
    ''' query runs fresh on each call, so earlier grid contents are replaced.
    ''' </summary>
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)

        Dim Da As New SqlDataAdapter("exec TORVEREX_compocdetalle_buscar @Cliente, @Empresa, @IdOCabeza", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)

        Dim Bd As New BindingSource
        Dim Dt As New DataTable
        Da.Fill(Dt)

        Bd.DataSource = Dt
        ' The grid is first bound straight to the DataTable. It is rebound to the BindingSource
        ' only when a row must be located, so that Position applies.
        DGVRecursos.DataSource = Bd.DataSource

        Cierra_Coneccion()

        If KeyBuscar <> 0 Then

            ' Find returns -1 when no row has that IdODetalle, and then the scroll is skipped. For
            ' example, if KeyBuscar = 57 sits in the third row, Ip = 2 and the grid scrolls so row
            ' index 2 is on top.
            Dim Ip As Integer = Bd.Find("IdODetalle", KeyBuscar)

            Bd.Position = Ip
            DGVRecursos.DataSource = Bd
            If Ip >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = Ip

        End If

    End Sub

End Class
