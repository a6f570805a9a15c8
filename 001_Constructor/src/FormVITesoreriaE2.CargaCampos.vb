' Prepares a treasury entry form and loads it for creating, editing or viewing. On load, values
' held in shared globals are copied into the header fields and the editing flags are reset.
' Inicia_campos then sets defaults, currency labels, grid headers and lookup lists, and
' Llena_Campos overwrites those defaults with the stored header and fills the detail grids.
' Activa_Campos runs last and picks which panels and buttons are usable. Option Compare Text makes
' string comparisons such as "Nuevo" or "Terminado" case-insensitive.
Option Compare Text

Partial Public Class FormVITesoreriaE2
    Inherits System.Windows.Forms.Form

    Private Sub FormVITesoreriaE2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormVITesoreriaE2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVITesoreriaE2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied first because Inicia_campos reads MOD_AccionActual to decide whether to reload
        ' the id.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual
        editandoDetTesoreria = False
        KeyBuscar = 0
        KeyBuscar1 = 0
        wppto = 0
        WModif_Detalle = True
        WModif_Detalle1 = True
        ' Runs before the name, RUT and admin fields below are set, and before Llena_Campos, which
        ' replaces these defaults with stored values when a record exists.
        Inicia_campos()
        TxtNombre.Text = VELTEVIK_LlaveActual5
        TxtRut.Text = VELTEVIK_LlaveActual6
        TxtIdAdmin.Text = VELTEVIK_LlaveActual8
        TxtNroAdmin.Text = VELTEVIK_LlaveActual9
        Llena_Campos()
        ' Runs after the header is loaded, so the mode choice below sees the loaded Estado
        ' together with whatever this call leaves.
        determinaEstadoTes()

        ' Or evaluates both sides. A record with a saved id, or one whose state is "Terminado",
        ' opens read-only (mode 3); only an unsaved, unfinished entry opens in creation mode.
        ' Example: id "15" gives Val 15, so mode 3; id "" gives 0, and with Estado "Pendiente" the
        ' form uses mode 1.
        If Val(TxtIdTesoreria.Text) <> 0 Or TxtEstado.Text = "Terminado" Then
            Activa_Campos(3)

        Else
            Activa_Campos(1)
        End If

    End Sub


    Private Sub Inicia_campos()
        ' For "Nuevo" the id placed by the Load handler is kept; every other action reloads it.
        If MOD_AccionActual <> "Nuevo" Then TxtIdTesoreria.Text = VELTEVIK_LlaveActual

        TxtIdFinanciamiento.Text = VELTEVIK_LlaveActual2
        TxtIdPer.Text = VELTEVIK_LlaveActual4
        TxtIdAdmin.Text = VELTEVIK_LlaveActual8
        ' A non-numeric global total becomes 0; for example, "abc" is shown as 0.
        txttotalNegocio.Text = CDbl(IIf(IsNumeric(VELTEVIK_LlaveActual3) = True, VELTEVIK_LlaveActual3, 0))
        Dim WFecha As DateTime
        Dim WMontoMax As Double
        ' The date and amount left in these two locals are shown in the last-parity group box.
        Call ObtieneMaxValorMoneda(WFecha, WMontoMax, "UF")
        lblFMaxParidad.Text = Format(WFecha, "")
        LblMontoMaxParidad.AutoSize = False
        LblMontoMaxParidad.Text = WMontoMax.ToString


        DTPFVctoPago.Value = VELTEVIK_Fecha

        ' The collection parity defaults to the UF value at the working date.
        txtparidadcobro.Text = ObtieneValorMoneda(VELTEVIK_Fecha, "UF")

        DTPFechaCobro.Value = VELTEVIK_Fecha
        ' Project currency defaults to "UF" and country currency to "$"; lines further down may
        ' replace both.
        LblMonedaProy.Text = "UF"
        LblMonedaPais.Text = "$"
        lblMonedaTotProy.Text = LblMonedaProy.Text

        LblMonedaTOTPais.Text = LblMonedaPais.Text
        LblMonTotPag.Text = LblMonedaProy.Text
        LblMonTotDocto.Text = LblMonedaProy.Text
        LblMonDif.Text = LblMonedaProy.Text

        TxtIdDetPago.Text = "0"
        DTPFecha.Value = VELTEVIK_Fecha
        txtGlosa.Text = ""
        TxtNroMovto.Text = ""
        CbTipoMov.Items.Clear()
        ' Only the first two movement types are offered, and the first is preselected.
        CbTipoMov.Items.Add(aTipoMovto(0))
        CbTipoMov.Items.Add(aTipoMovto(1))
        CbTipoMov.SelectedIndex = 0
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtTotalFin.Text = 0
        TxtPagadoFin.Text = 0
        TxtSaldoFin.Text = 0
        TxtTotal.Text = 0
        TxtTotalPagos.Text = 0
        TxtTotalPagosPesos.Text = 0
        TxtTotalDoctos.Text = 0
        TxtTotalDoctosPesos.Text = 0
        TxtTotalPagado.Text = 0
        txtDiferenciaDoctos.Text = 0
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False
        ' Headers get the currency text the labels hold at this point ("UF" or "$"), because the
        ' country sign is assigned further down.
        For Each cln As DataGridViewColumn In DGVParametros.Columns
            If cln.Name = "valorpagado" Or cln.Name = "valor" Or cln.Name = "saldo" Then
                cln.HeaderText = cln.HeaderText & " " & Trim(LblMonedaProy.Text)
            End If
        Next
        For Each cln As DataGridViewColumn In DGVPagos.Columns
            If cln.Name = "ValorCuotaMProy" Then
                cln.HeaderText = cln.HeaderText & " " & Trim(LblMonedaProy.Text)
            End If
            If cln.Name = "ValorCuotaMPais" Then
                cln.HeaderText = cln.HeaderText & " " & Trim(LblMonedaPais.Text)
            End If

        Next
        For Each cln As DataGridViewColumn In DGVDoctos.Columns
            If cln.Name = "Monto" Then
                cln.HeaderText = cln.HeaderText & " " & Trim(LblMonedaPais.Text)
            End If
        Next
        DGVPagos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVPagos.MultiSelect = False
        DGVDoctos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVDoctos.MultiSelect = False

        TxtTotal.Text = 0
        TxtTotal1.Text = 0
        Llena_TipoDocumentoBco()


        Label10.Text = VELTEVIK_NombreIdPersona & " Clte."
        LblMonedaTOTPais.Text = VELTEVIK_SignoMoneda
        LblMonedaPais.Text = VELTEVIK_SignoMoneda

        ' ToUpper makes the country match case-insensitive. For Peru the project currency labels
        ' become "$", and the grid headers are replaced outright, which drops the suffixes added
        ' above. LblMonTotDocto and LblMonDif keep "UF".
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            lblMonedaTotProy.Text = "$"

            LblMonedaProy.Text = "$"

            LblMonTotPag.Text = "$"

            Label21.Text = "Fecha Tipo de Cambio"
            Label14.Text = "Tipo de Cambio"
            GroupBox1.Text = "Ultimo Tipo de Cambio Disponible"

            DGVPagos.Columns.Item("FechaParidad").HeaderText = "Fec. tipo de cambio"
            DGVPagos.Columns.Item("Paridad").HeaderText = "Tipo de Cambio"
            DGVPagos.Columns.Item("ValorCuotaMProy").HeaderText = "Pago ($)"
            DGVPagos.Columns.Item("ValorCuotaMPais").HeaderText = "Pago (S/.)"
            DGVPagos.Columns.Item("FechaParidadInicial").HeaderText = "Fec. tipo Cambio Ini."

            DGVParametros.Columns.Item("valor").HeaderText = "Total $"
            DGVParametros.Columns.Item("Valorpagado").HeaderText = "Pagado $"
            DGVParametros.Columns.Item("Saldo").HeaderText = "Saldo $"

            DGVDoctos.Columns.Item("Monto").HeaderText = "Monto (S/.)"

        End If



    End Sub



    Private Sub Llena_TipoDocumentoBco()
        If TxtIdTesoreria.Text <> 0 Then
        End If
        Abre_Coneccion(False)
        'PERMITE CARGAR TIPOS DE DOCUMENTOS
        CmbTipoDoc.Items.Add("")
        ' A blank entry is added first, so index 0 means no type chosen. Appending "" turns a
        ' Nothing client or company into an empty string before it becomes a parameter.
        Dim sql8 As String = "exec TORVEREX_mtipodoccont_buscar @Cliente,@Empresa,''"
        Dim cmd8 As New SqlClient.SqlCommand(sql8, Conn)
        cmd8.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd8.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim drt8 As SqlClient.SqlDataReader
        drt8 = cmd8.ExecuteReader
        While drt8.Read()
            CmbTipoDoc.Items.Add(drt8.Item("TipoDoc"))
        End While
        CmbTipoDoc.SelectedIndex = 0
        Cierra_Coneccion()


        ' Each lookup opens and closes the shared connection on its own.
        Abre_Coneccion(False)
        'PERMITE CARGAR TIPOS DE Bco
        CmbBanco.Items.Add("")
        ' Bank names fill CmbBanco, again led by a blank entry.
        Dim sql9 As String = "exec TORVEREX_MGlosas1_buscar @Cliente,@Empresa,1"
        Dim cmd9 As New SqlClient.SqlCommand(sql9, Conn)
        cmd9.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd9.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim drt9 As SqlClient.SqlDataReader
        drt9 = cmd9.ExecuteReader
        While drt9.Read()
            CmbBanco.Items.Add(drt9.Item("Nombre"))
        End While
        CmbBanco.SelectedIndex = 0
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Mode 1 allows only the header to be entered for a new record. Mode 2 is editing, and
    ''' payments and documents open only once a financing id exists. Mode 3 is viewing. Any other
    ''' value changes nothing except the approval button at the end.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Menu key passed with a number to Valida_Usuario to decide each button's availability.
        Dim Menu As String = "M18"

        If n = 1 Then 'Activa/Desactiva campos para que el usuario ingrese los datos iniciales
            PanelCabeza.Enabled = True
            PanelFinanciamiento.Enabled = False
            PanelPagos.Enabled = False
            PanelDoctos.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonNotas.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False
            LblAccion.Text = "Creando..."
            ButtonAyudaPersona.Enabled = False
            CbTipoMov.Enabled = True
            ' The admin lookup is offered only when no admin id is already set.
            If Val(TxtIdAdmin.Text) > 0 Then ButtonAyudaAdmin.Enabled = False Else ButtonAyudaAdmin.Enabled = True

        ElseIf n = 2 Then 'Activa/Desactiva campos para que el usuario ingrese el detalle y sub detalle
            PanelCabeza.Enabled = True
            PanelFinanciamiento.Enabled = True
            If Val(TxtIdFinanciamiento.Text) <> 0 Then
                PanelPagos.Enabled = True
                PanelDoctos.Enabled = True
            Else
                PanelPagos.Enabled = False
                PanelDoctos.Enabled = False
            End If

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(Menu, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(Menu, 4)
            ButtonImprimir.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonEstado.Enabled = True
            ButtonAprobado.Enabled = True
            LblAccion.Text = "Editando..."
            ButtonAyudaPersona.Enabled = False
            CbTipoMov.Enabled = False
            If Val(TxtIdAdmin.Text) > 0 Then ButtonAyudaAdmin.Enabled = False Else ButtonAyudaAdmin.Enabled = True

        ElseIf n = 3 Then 'Desactiva todos los campos cuando se trata de visualizar los datos
            PanelCabeza.Enabled = False
            PanelFinanciamiento.Enabled = False
            ' In view mode the payment and document panels stay usable only while the action is
            ' "Nuevo".
            PanelPagos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelDoctos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(Menu, 2)
            ButtonEditar.Enabled = Valida_Usuario(Menu, 3)
            ButtonEliminar.Enabled = Valida_Usuario(Menu, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario(Menu, 3)
            ButtonEnviar.Enabled = Valida_Usuario(Menu, 3)
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False
            LblAccion.Text = "Vista"
        End If


        ' Overrides every mode's choice: approval is enabled only when the approval state differs
        ' from the first entry of aEstadoAprobado.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the stored header when an id exists, then fills the detail grids, each followed by its
    ''' total.
    ''' </summary>
    Private Sub Llena_Campos()
        ' New records (id 0 or blank) skip the header query and keep the defaults from
        ' Inicia_campos.
        If Val(TxtIdTesoreria.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand

            cmd.CommandText = String.Format("exec TORVEREX_VITesoreriaCab_Editar @IdTesoreria")
            cmd.Parameters.AddWithValue("@IdTesoreria", TxtIdTesoreria.Text)
            cmd.Connection = Conn
            Dim drd As SqlClient.SqlDataReader
            drd = cmd.ExecuteReader
            ' If no row matches, the defaults set earlier remain.
            If drd.Read Then
                ' A null date becomes the string "01/01/1900", which is converted to a Date under
                ' the current culture when assigned.
                DTPFecha.Value = IIf(System.DBNull.Value.Equals(drd.Item("Fecha")), "01/01/1900", drd.Item("Fecha"))
                txtGlosa.Text = IIf(System.DBNull.Value.Equals(drd.Item("Glosa")), "", drd.Item("Glosa"))
                TxtNroMovto.Text = IIf(System.DBNull.Value.Equals(drd.Item("NroMovto")), "0", drd.Item("NroMovto"))
                TxtEstado.Text = IIf(System.DBNull.Value.Equals(drd.Item("Estado")), "", drd.Item("Estado"))
                TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(drd.Item("EstadoAprobado")), "", drd.Item("EstadoAprobado"))
                CbTipoMov.Text = IIf(System.DBNull.Value.Equals(drd.Item("TipoMov")), "", drd.Item("TipoMov"))
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(drd.Item("TotalTesoreriaDetFinMP")), 0, drd.Item("TotalTesoreriaDetFinMP"))
                TxtTotal1.Text = IIf(System.DBNull.Value.Equals(drd.Item("TotalTesoreriaDetFinMPais")), 0, drd.Item("TotalTesoreriaDetFinMPais"))
                ' Reformatted with two decimals and group separators; for example, 1234.5 becomes
                ' "1,234.50" under an English culture.
                TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

                TxtTotal1.Text = CDbl(TxtTotal1.Text).ToString("N2")


            End If
            ' The reader is closed before the connection.
            drd.Close()
            Call Cierra_Coneccion()

        End If

        ' Financing detail and its total load only for "Editar"; payments and documents load for
        ' every action.
        If MOD_AccionActual = "Editar" Then
            Call Llena_DetalleFinan()

            Call totalizaFinanciamiento()

        End If

        Call Llena_DetallePagos()
        Call totalizaPagos()

        Call Llena_DetalleDoctos()
        Call totalizaDoctos()
        ' Runs last, after the payment and document grids and their totals are filled.
        Call totalPagado()
    End Sub


End Class
