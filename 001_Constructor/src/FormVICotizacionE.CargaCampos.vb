' Loads a quote editing form: it copies the caller's shared values (action, quote id, type and
' project) into the form, resets the fields, fills the combos, and for a saved quote reads the
' header, the seller's email and the dividend simulation before loading the grids. The mode
' follows from the quote id: a non-zero id opens the form in view mode and zero opens it in create
' mode. Each query here opens the shared connection with Abre_Coneccion, reads through one reader,
' and closes both before the next query starts, so the steps run strictly one after another.
' Country settings change the layout: Peru gets a currency choice and relabelled dividend columns,
' and Chile gets the summary panel.
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on any close of the form, so the caller can read the id back whether or not anything
    ''' was saved.
    ''' </summary>
    Private Sub FormVICotizacionE_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Leaves the quote id in VELTEVIK_varnum1 after closing. It is 0 for an unsaved quote or
        ' non-numeric text.
        VELTEVIK_varnum1 = Val(TxtIdCot.Text)
        ClearMemory()

    End Sub

    ''' <summary>
    ''' The order matters. The globals are copied first because Llena_Campos reads TxtIdCot.
    ''' Inicia_campos sets defaults that Llena_Campos then overwrites with database values.
    ''' Llena_comboResponsable fills the combo before Llena_Campos sets its SelectedValue, so the
    ''' stored user can match an item.
    ''' </summary>
    Private Sub FormVICotizacionE_Load_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdCot.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        TxtCodProy.Text = VELTEVIK_Proyecto

        KeyBuscar = 0
        KeyBuscar1 = 0

        Inicia_campos()

        Edita_Usuario()

        Llena_TipoCotizacion()
        Llena_comboResponsable()

        Llena_Campos()
        BuscarGrillaDatos()

        BuscarGrillaProductos()
        BuscarGrillaSimulacion()

        ' Val turns "125" into 125, which gives view mode, and turns "" into 0, which gives create
        ' mode.
        If Val(TxtIdCot.Text) <> 0 Then
            Activa_Campos(3) 'MODO VISTA
            ' Set after Activa_Campos(3), so delete starts off even when Valida_Usuario granted it
            ' there.
            ButtonEliminar.Enabled = False
        Else
            Activa_Campos(1) 'MODO CREA
        End If

    End Sub

    ''' <summary>
    ''' Puts the form in its blank state. Id boxes get 0 so that later Val calls read 0, and text
    ''' boxes get "".
    ''' </summary>
    Private Sub Inicia_campos()
        TxtCodProy.Text = VELTEVIK_Proyecto

        TxtNroCot.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFVigencia.Value = VELTEVIK_Fecha

        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""

        TxtIdContacto.Text = 0

        TxtNombreContacto.Text = ""
        ' Entry 0 of each status array is the starting state shown for a new quote.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtDescripcion.Text = ""
        TxtDireccion.Text = ""
        TxtComuna.Text = ""
        TxtProvincia.Text = ""
        TxtCelular.Text = ""
        TxtTelefono.Text = ""
        TxtTelefono2.Text = ""

        txtIdSucursal.Text = 0
        TxtTipoSucursal.Text = ""

        TxtCuotas.Text = ""
        TxtPago.Text = ""
        TxtInteres.Text = ""

        TxtEmailVendedor.Text = ""
        txtOtrosCostos.Text = 0
        txtMonFin.Text = ""
        TxtInteres.Text = ""

        ' Leaves no responsible user selected until Llena_Campos picks one.
        ComboResponsable.SelectedIndex = -1

        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        DGVParametros.Refresh()

        DGVProductos.Refresh()

        DGVAdjuntos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAdjuntos.MultiSelect = False

        DGVAdjuntos.Refresh()


        Label8.Text = VELTEVIK_NombreNivel3
        Label2.Text = VELTEVIK_NombreIdPersona
        ' Hidden by default. The comparison uses ToUpper, so "Peru" and "peru" both match, but
        ' "Perú" does not, because it uppercases to "PERÚ".
        GbMoneda.Visible = False

        If VELTEVIK_Pais.ToUpper = "PERU" Then
            GbMoneda.Visible = True
            RbSoles.Text = "S/."
            RbDolares.Text = "$"

            ' These renames need DGV1 to already have columns with these names.
            DGV1.Columns("dividendoUF").HeaderText = "Dividendo ($)"
            DGV1.Columns("dividendoPeso").HeaderText = "Dividendo (S/.)"
            DGV1.Columns("RentaExigida").HeaderText = "Renta Exigida (S/.)"

        End If

        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            PanelResumenCotiz.Visible = True
        Else
            PanelResumenCotiz.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' n selects the mode: 1 is create, 2 is edit and 3 is view. Any other value changes nothing.
    ''' In create mode only the header panel and Grabar are usable, and the detail panels stay off.
    ''' In modes 2 and 3 the buttons depend on Valida_Usuario with option M15 and a level: 2 for
    ''' new, send and notes, 3 for edit and 4 for delete.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then 'Activar Creando...
            ComboTipoCotizacion.Enabled = True
            ' Re-reads the Opciones setting, so ComboResponsable can be enabled in create and edit
            ' modes. View mode forces it off instead.
            Edita_Usuario()
            PanelCabeza.Enabled = True
            PanelEstados.Enabled = False
            PanelParametros.Enabled = False
            PanelAdjuntos.Enabled = False
            PanelProductos.Enabled = False
            Panel2.Enabled = False

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonNotas.Enabled = False
            LblAccion.Text = "Creando..."

            txtOtrosCostos.Enabled = False

        ElseIf n = 2 Then 'Activa para editar
            ComboTipoCotizacion.Enabled = False
            Edita_Usuario()
            PanelCabeza.Enabled = True
            PanelEstados.Enabled = False
            PanelParametros.Enabled = True
            PanelAdjuntos.Enabled = True
            PanelProductos.Enabled = True
            Panel2.Enabled = True

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = Valida_Usuario("M15", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("M15", 4)
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True
            LblAccion.Text = "Editando..."
            ButtonSimuladorDiv.Enabled = True
            TxtInteres.Enabled = True
            TxtCuotas.Enabled = True
            txtMonFin.Enabled = True


            ' Other costs stay disabled in all three modes.
            txtOtrosCostos.Enabled = False
            txtMonFin.Enabled = True
            TxtInteres.Enabled = True

        ElseIf n = 3 Then 'desacctiva para ver
            ComboTipoCotizacion.Enabled = False
            ComboResponsable.Enabled = False
            PanelCabeza.Enabled = False
            PanelEstados.Enabled = False
            PanelParametros.Enabled = False
            PanelAdjuntos.Enabled = False
            ' In view mode the header is locked but products, Panel2 and attachments stay usable.
            ' PanelAdjuntos is set to False and then to True, and the later True is the one that
            ' takes effect.
            PanelProductos.Enabled = True
            Panel2.Enabled = True
            PanelAdjuntos.Enabled = True
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("M15", 2)
            ButtonEditar.Enabled = Valida_Usuario("M15", 3)
            ButtonEliminar.Enabled = Valida_Usuario("M15", 4)
            ButtonEnviar.Enabled = Valida_Usuario("M15", 2)
            ButtonNotas.Enabled = Valida_Usuario("M15", 2)
            LblAccion.Text = "Vista"


            txtOtrosCostos.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' For a saved quote it runs three queries in turn (header, responsible user's email,
    ''' simulation) and then the other loaders. Null columns become defaults: ids become 0, text
    ''' becomes "", and dates become the string "01/01/1900", which is converted to a date through
    ''' the current culture.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim dTable As DataSet
        Dim comm1 As SqlCommand
        Dim lectorpr As SqlDataReader


        dTable = New DataSet 'Esta Lanzada

        If Val(TxtIdCot.Text) <> 0 Then

            Abre_Coneccion(False)
            comm1 = New SqlCommand()
            comm1.CommandText = String.Format("exec TORVEREX_VICotizCab_Editar @Cliente, @Empresa, @IdCot")
            comm1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comm1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The id goes through Val and then CStr, so text such as "12abc" is sent as "12".
            comm1.Parameters.AddWithValue("@IdCot", CStr(Val(TxtIdCot.Text)))
            comm1.Connection = Conn
            lectorpr = comm1.ExecuteReader()


            If lectorpr.Read Then
                TxtCodProy.Text = IIf(DBNull.Value.Equals(lectorpr("CodProy")), 0, lectorpr("CodProy"))
                TxtNroCot.Text = IIf(DBNull.Value.Equals(lectorpr("NroCot")), 0, lectorpr("NroCot"))
                DTPFEmision.Value = IIf(DBNull.Value.Equals(lectorpr("FEmision")), "01/01/1900", lectorpr("FEmision"))
                DTPFVigencia.Value = IIf(DBNull.Value.Equals(lectorpr("FVigencia")), "01/01/1900", lectorpr("FVigencia"))

                TxtIdPer.Text = IIf(DBNull.Value.Equals(lectorpr("IdPer")), 0, lectorpr("IdPer"))
                TxtRut.Text = IIf(DBNull.Value.Equals(lectorpr("Rut")), "", lectorpr("Rut"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(lectorpr("Nombre")), "", lectorpr("Nombre"))

                TxtIdContacto.Text = IIf(DBNull.Value.Equals(lectorpr("IdContacto")), 0, lectorpr("IdContacto"))

                TxtNombreContacto.Text = IIf(DBNull.Value.Equals(lectorpr("NombreContacto")), "", lectorpr("NombreContacto"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(lectorpr("Descripcion")), "", lectorpr("Descripcion"))
                TxtEstado.Text = IIf(DBNull.Value.Equals(lectorpr("Estado")), "", lectorpr("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(lectorpr("EstadoAprobado")), "", lectorpr("EstadoAprobado"))
                TxtDireccion.Text = IIf(DBNull.Value.Equals(lectorpr("Direccion")), "", lectorpr("Direccion"))
                TxtComuna.Text = IIf(DBNull.Value.Equals(lectorpr("Comuna")), "", lectorpr("Comuna"))
                TxtProvincia.Text = IIf(DBNull.Value.Equals(lectorpr("Provincia")), "", lectorpr("Provincia"))
                TxtCelular.Text = IIf(DBNull.Value.Equals(lectorpr("Celular")), "", lectorpr("Celular"))
                TxtTelefono.Text = IIf(DBNull.Value.Equals(lectorpr("Telefono")), "", lectorpr("Telefono"))
                TxtTelefono2.Text = IIf(DBNull.Value.Equals(lectorpr("Telefono2")), "", lectorpr("Telefono2"))
                ComboTipoCotizacion.Text = IIf(DBNull.Value.Equals(lectorpr("tipoCotizacion")), "", lectorpr("tipoCotizacion"))
                txtIdSucursal.Text = IIf(DBNull.Value.Equals(lectorpr("Sucursal")), "0", lectorpr("Sucursal"))
                TxtTipoSucursal.Text = IIf(DBNull.Value.Equals(lectorpr("TipoSucursal")), "", lectorpr("TipoSucursal"))
                ' A quote with no stored user falls back to the logged-in user's name.
                ComboResponsable.SelectedValue = IIf(DBNull.Value.Equals(lectorpr("Usuario")), VELTEVIK_UsuarioNombre, lectorpr("Usuario"))
                txtEmail.Text = IIf(DBNull.Value.Equals(lectorpr("EMail")), "", lectorpr("EMail"))

            End If
            lectorpr.Close()
            Cierra_Coneccion()

            ' This query uses the value chosen just above. If nothing matched, Convert.ToString of
            ' Nothing gives "", which is passed as the user.
            Abre_Coneccion(False)
            comm1 = New SqlCommand()
            comm1.CommandText = String.Format("exec TORVEREX_admin_usuarios_Buscar @Cliente,'',@Usuario")
            comm1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comm1.Parameters.AddWithValue("@Usuario", Convert.ToString(ComboResponsable.SelectedValue))
            comm1.Connection = Conn
            lectorpr = comm1.ExecuteReader()


            If lectorpr.Read Then
                TxtEmailVendedor.Text = IIf(DBNull.Value.Equals(lectorpr("Email")), "", lectorpr("Email"))
            End If
            lectorpr.Close()
            Cierra_Coneccion()

            Abre_Coneccion(False)
            comm1 = New SqlCommand()
            comm1.CommandText = String.Format("exec TORVEREX_VISimulacionDiv_Buscar @IdCot , '' ")
            ' Unlike the header query, this one passes the raw text of the id box.
            comm1.Parameters.AddWithValue("@IdCot", TxtIdCot.Text)
            comm1.Connection = Conn
            lectorpr = comm1.ExecuteReader()


            If lectorpr.Read Then
                ' A stored 1234567.5 displays as "1,234,567.50" under a culture that uses comma
                ' grouping and dot decimals. Null shows as empty.
                txtMonFin.Text = If(DBNull.Value.Equals(lectorpr("montoFinanciamiento")), "", CType(lectorpr("montoFinanciamiento"), Double).ToString("##,##0.00"))
                TxtInteres.Text = If(DBNull.Value.Equals(lectorpr("interesAnual")), "", CType(lectorpr("interesAnual"), Double).ToString("##,##0.00"))

                If VELTEVIK_Pais.ToUpper = "PERU" Then
                    ' Only the exact text "Dolares" checks the dollar option. Null, empty or any
                    ' other value checks soles.
                    If IIf(DBNull.Value.Equals(lectorpr("monedaFinanciar")), "", lectorpr("monedaFinanciar").ToString) = "Dolares" Then
                        RbDolares.Checked = True
                    Else
                        RbSoles.Checked = True
                    End If
                End If

            End If
            lectorpr.Close()
            Cierra_Coneccion()

            ' These loaders run only for a saved quote. Llena_Terraza below runs in both cases.
            Llena_OtrosCostos()
            Llena_Detalle()
            MuestraSimulacion()

        Else
            DGVAdjuntos.Refresh()
            DGVParametros.Refresh()
        End If

        Llena_Terraza()

    End Sub

    ''' <summary>
    ''' Reads EsTerreno for the global project VELTEVIK_Proyecto, not for TxtCodProy. The exact
    ''' value "SI" switches the product column and Label18 to Terreno, and any other value switches
    ''' them to Terraza. If no row is found, the labels keep their designer text.
    ''' </summary>
    Private Sub Llena_Terraza()
        Dim dTable As DataSet
        Dim comm1 As SqlCommand
        Dim lectorpr As SqlDataReader

        dTable = New DataSet 'Esta Lanzada

        Abre_Coneccion(False)
        comm1 = New SqlCommand()
        comm1.CommandText = String.Format("Select EsTerreno from VIProyectoCab where  Cliente=@Cliente and Empresa=@Empresa and CodProy=@CodProy")
        comm1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        comm1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        comm1.Parameters.AddWithValue("@CodProy", VELTEVIK_Proyecto)
        comm1.Connection = Conn
        lectorpr = comm1.ExecuteReader()


        If lectorpr.Read Then

            ZESTERRENO = IIf(DBNull.Value.Equals(lectorpr("EsTerreno")), 0, lectorpr("EsTerreno"))

            If ZESTERRENO = "SI" Then
                DGVProductos.Columns("MtTerreno").HeaderText = "Mt.Terreno"
                Label18.Text = "Terreno"
            Else
                DGVProductos.Columns("MtTerreno").HeaderText = "Mt.Terraza"
                Label18.Text = "Terraza"
            End If

        End If

        lectorpr.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Reads EditaUsuCotizacion from Opciones for the current client and company. The value "Si"
    ''' enables ComboResponsable, and null or any other value disables it. If no row exists, Enabled
    ''' keeps whatever it had before.
    ''' </summary>
    Private Sub Edita_Usuario()

        Dim dTable As DataSet
        Dim comm1 As SqlCommand
        Dim lectorpr As SqlDataReader

        dTable = New DataSet

        Abre_Coneccion(False)
        comm1 = New SqlCommand()
        comm1.CommandText = String.Format("SELECT EditaUsuCotizacion FROM Opciones WHERE  Cliente=@Cliente and Empresa=@Empresa")
        comm1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        comm1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        comm1.Connection = Conn
        lectorpr = comm1.ExecuteReader()

        If lectorpr.Read Then
            Dim Swtch As String
            Swtch = IIf(DBNull.Value.Equals(lectorpr("EditaUsuCotizacion")), 0, lectorpr("EditaUsuCotizacion"))
            If Swtch = "Si" Then
                ComboResponsable.Enabled = True
            Else
                ComboResponsable.Enabled = False
            End If

        End If
        lectorpr.Close()
        Cierra_Coneccion()

    End Sub

End Class
