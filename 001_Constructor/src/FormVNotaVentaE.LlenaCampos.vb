' Controls which parts of a sales order form can be used in each of three modes, and loads one
' order header and its detail lines from stored procedures. Llena_Campos reads the header row
' selected by TxtIdOCabeza into the form's fields and then always calls Llena_Detalle, which binds
' the lines grid. Activa_Campos reads form state such as xcomprafp, MOD_AccionActual and
' TxtEstadoAprobado, so it reflects a loaded record only when it runs after Llena_Campos. Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each mode is a separate If, so an n other than 1, 2 or 3 changes no panel or button, but
    ''' ButtonAprobado and ButtonRecNueva are still set at the end.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Formo según el estado en el que me encuentre
        If n = 1 Then  ' Estado SELECCION
            ' Because comparison is case-insensitive, "si" or "SI" also locks ComboModoOC.
            If xcomprafp = "Si" Then
                ComboModoOC.Enabled = False
            Else
                ComboModoOC.Enabled = True
            End If

            ComboTipoOC.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False

            LblAccion.Text = "Creando..."
        End If

        If n = 2 Then ' Estado EDICION
            ComboModoOC.Enabled = False
            ComboTipoOC.Enabled = False
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True

            ButtonGrabar.Enabled = True
            ' Valida_Usuario is called with "V1" and a code. In modes 2 and 3, code 2 gates
            ' ButtonNuevo, code 3 gates ButtonEditar and ButtonDuplicar, and code 4 gates
            ' ButtonEliminar.
            ButtonNuevo.Enabled = ModuloConstructor.Valida_Usuario("V1", 2)
            ButtonEditar.Enabled = False
            ButtonDuplicar.Enabled = False
            ButtonEliminar.Enabled = ModuloConstructor.Valida_Usuario("V1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True

            LblAccion.Text = "Editando..."
        End If

        If n = 3 Then ' Estado INICIAL
            ComboModoOC.Enabled = False
            ComboTipoOC.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' The resources panel stays usable in view mode only while the current action is
            ' "Nuevo", in any letter case.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = ModuloConstructor.Valida_Usuario("V1", 2)
            ButtonEditar.Enabled = ModuloConstructor.Valida_Usuario("V1", 3)
            ButtonDuplicar.Enabled = ModuloConstructor.Valida_Usuario("V1", 3)
            ButtonEliminar.Enabled = ModuloConstructor.Valida_Usuario("V1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True

            LblAccion.Text = "Vista"
        End If

        ' This runs for every n, comparing the loaded approval state with the first entry of
        ' aEstadoAprobado. On a match, ButtonAprobado is disabled.
        If TxtEstadoAprobado.Text = ModuloConstructor.aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If
        ButtonRecNueva.Enabled = True
    End Sub

    ''' <summary>
    ''' When the procedure returns no row, every field keeps its previous value, yet the detail grid
    ''' is still reloaded.
    ''' </summary>
    Private Sub Llena_Campos()
        ModuloConstructor.Abre_Coneccion(False)
        Dim Comm As New SqlClient.SqlCommand
        ' String.Format with no placeholders returns the text unchanged, and all three values
        ' reach the procedure as SqlParameters.
        Comm.CommandText = String.Format("exec TORVEREX_Ventaoccabeza_editar @Cliente, @Empresa, @IdOCabeza")
        Comm.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente)
        Comm.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa)
        Comm.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)
        Comm.Connection = ModuloConstructor.Conn

        Dim Reader As SqlClient.SqlDataReader
        Reader = Comm.ExecuteReader
        ' Only the first returned row is used.
        If Reader.Read Then

            ' IIf evaluates both branches, so each column is read even when it is null. Numeric
            ' defaults such as 0 become the text "0" when assigned to Text.
            TxtNroOCObra.Text = IIf(System.DBNull.Value.Equals(Reader("NroOCObra")), "0", Reader("NroOCObra"))
            ' The fallback is a string that VB converts to a Date using the current culture. Day
            ' and month are both 1, so either order gives 1 January 1900.
            DTPFEmision.Value = IIf(System.DBNull.Value.Equals(Reader("FEmision")), "01/01/1900", Reader("FEmision"))
            DTPFechaVence.Value = IIf(System.DBNull.Value.Equals(Reader("FechaVence")), "01/01/1900", Reader("FechaVence"))
            TxtSolicita.Text = IIf(System.DBNull.Value.Equals(Reader("Solicita")), "", Reader("Solicita"))
            TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(Reader("Descripcion")), "", Reader("Descripcion"))

            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(Reader("IdPer")), 0, Reader("IdPer"))
            TxtRut.Text = IIf(System.DBNull.Value.Equals(Reader("Rut")), "", Reader("Rut"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(Reader("Nombre")), "", Reader("Nombre"))
            TxtIdAtencion.Text = IIf(System.DBNull.Value.Equals(Reader("IdAtencion")), 0, Reader("IdAtencion"))
            TxtAtencion.Text = IIf(System.DBNull.Value.Equals(Reader("Atencion")), "", Reader("Atencion"))

            TxtSucursal.Text = IIf(System.DBNull.Value.Equals(Reader("Sucursal")), 0, Reader("Sucursal"))
            TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(Reader("Direccion")), "", Reader("Direccion"))

            txtNumDD.Text = IIf(System.DBNull.Value.Equals(Reader("DireDespacho")), 0, Reader("DireDespacho"))
            txtNombreDD.Text = IIf(System.DBNull.Value.Equals(Reader("NombreDD")), "", Reader("NombreDD"))
            txtProvidenciaDD.Text = IIf(System.DBNull.Value.Equals(Reader("ProvinciaDD")), "", Reader("ProvinciaDD"))
            txtComunaDD.Text = IIf(System.DBNull.Value.Equals(Reader("ComunaDD")), "", Reader("ComunaDD"))
            TxtFormaPago.Text = IIf(System.DBNull.Value.Equals(Reader("FormaPago")), "", Reader("FormaPago"))

            TxtMoneda.Text = IIf(System.DBNull.Value.Equals(Reader("Moneda")), "", Reader("Moneda"))
            ' The raw rate stored here is reformatted further down, once all columns have been
            ' read.
            TxtCambio.Text = IIf(System.DBNull.Value.Equals(Reader("Cambio")), 0, Reader("Cambio"))
            TxtEstadoOC.Text = IIf(System.DBNull.Value.Equals(Reader("EstadoOC")), "", Reader("EstadoOC"))
            TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(Reader("EstadoAprobado")), "", Reader("EstadoAprobado"))
            TxtSuma.Text = IIf(System.DBNull.Value.Equals(Reader("Suma")), 0, Reader("Suma"))
            TxtNeto.Text = IIf(System.DBNull.Value.Equals(Reader("Neto")), 0, Reader("Neto"))
            TxtExento.Text = IIf(System.DBNull.Value.Equals(Reader("Exento")), 0, Reader("Exento"))
            TxtIva.Text = IIf(System.DBNull.Value.Equals(Reader("Iva")), 0, Reader("Iva"))
            TxtTotal.Text = IIf(System.DBNull.Value.Equals(Reader("Total")), 0, Reader("Total"))

            ComboTipoOC.Text = IIf(System.DBNull.Value.Equals(Reader("TipoOC")), "", Reader("TipoOC"))
            TxtNotasOC.Text = IIf(System.DBNull.Value.Equals(Reader("NotasOC")), "", Reader("NotasOC"))
            TxtTituloIva.Text = IIf(System.DBNull.Value.Equals(Reader("TituloIva")), "", Reader("TituloIva"))
            TxtMedioInf.Text = IIf(System.DBNull.Value.Equals(Reader("MedioInf")), "", Reader("MedioInf"))
            txtcorreocontacto.Text = IIf(System.DBNull.Value.Equals(Reader("correocontacto")), "", Reader("correocontacto"))
            txtNroOC.Text = IIf(System.DBNull.Value.Equals(Reader("NroOCompra")), "", Reader("NroOCompra"))

            txtcabfleteunit.Text = IIf(System.DBNull.Value.Equals(Reader("flete")), 0, Reader("flete"))

            ComboTipoNV.Text = IIf(System.DBNull.Value.Equals(Reader("TipoNV")), "", Reader("TipoNV"))
            txtCentroCosto.Text = IIf(System.DBNull.Value.Equals(Reader("CCostos")), "", Reader("CCostos"))
            txtCostoEsperado.Text = IIf(System.DBNull.Value.Equals(Reader("CostoEsperado")), 0, Reader("CostoEsperado"))
            ' CDbl parses the text with the current culture, the same culture that produced it, so
            ' the value survives the round trip. For example, a rate of 850.5 shows as "850.50"
            ' under en-US.
            TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
            ' The decimal count comes from VELTEVIK_DecimalesMoneda. With 2, a Suma of 1234.5 shows as
            ' 1,234.50 under an en-US culture. Cambio is always shown with two decimals.
            TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N" + ModuloConstructor.VELTEVIK_DecimalesMoneda)
            TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N" + ModuloConstructor.VELTEVIK_DecimalesMoneda)
            TxtExento.Text = CDbl(TxtExento.Text).ToString("N" + ModuloConstructor.VELTEVIK_DecimalesMoneda)
            TxtIva.Text = CDbl(TxtIva.Text).ToString("N" + ModuloConstructor.VELTEVIK_DecimalesMoneda)
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N" + ModuloConstructor.VELTEVIK_DecimalesMoneda)

        End If
        ' The reader is closed before the shared connection is released, because Llena_Detalle
        ' opens that connection again straight after.
        Reader.Close()
        ModuloConstructor.Cierra_Coneccion()
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Fills the lines grid for the same TxtIdOCabeza and, when possible, restores the focused line
    ''' and hides the freight columns.
    ''' </summary>
    Private Sub Llena_Detalle()
        ModuloConstructor.Abre_Coneccion(False)
        Dim Da As New SqlDataAdapter("exec TORVEREX_Ventaocdetalle_buscar @Cliente, @Empresa, @IdOCabeza", ModuloConstructor.Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)
        Dim BS As New BindingSource
        Dim Dt As New DataTable
        ' SqlDataAdapter.Fill runs the procedure on the shared connection and loads every returned
        ' row into Dt.
        Da.Fill(Dt)
        BS.DataSource = Dt
        ' At first the grid is bound straight to the DataTable. It is rebound to the BindingSource
        ' only when a line must be located, so that Position sets the current row.
        DGVRecursos.DataSource = BS.DataSource
        ModuloConstructor.Cierra_Coneccion()
        ' Si hay un registro enfocado en el detalle... me posiciono
        If KeyBuscar <> 0 Then
            ' Find returns -1 when no line has that IdODetalle. For example, if KeyBuscar matches
            ' the third row, i is 2, and that row becomes current and the first one shown.
            Dim i As Integer = BS.Find("IdODetalle", KeyBuscar)
            BS.Position = i
            DGVRecursos.DataSource = BS
            ' The grid is scrolled only when the line was found, because -1 is not a valid row
            ' index.
            If i >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        Try
            ' Only the first row's VFU decides this for the whole grid. An empty table, a null VFU
            ' or a missing column throws, and the empty Catch then leaves both columns visible.
            If Dt.Rows(0).Item("VFU") = True Then
                DGVRecursos.Columns("FleteUnitario").Visible = False
                DGVRecursos.Columns("VFU").Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
