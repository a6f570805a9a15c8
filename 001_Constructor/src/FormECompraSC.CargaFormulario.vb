' Loads one quotation request header and its two grids into this form, then sets which panels and
' buttons are usable. On Load, defaults from the VELTEVIK_ globals fill the header and the
' requester combo is loaded. Llena_Campos then overwrites those defaults with the stored header
' for the key in TxtIdSCotCabeza and binds the resource and supplier grids. Activa_Campos runs
' last because it reads the state text boxes. Option Compare Text makes the string comparisons
' here, such as the country, action and state checks, ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraSC
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraSC_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormECompraSC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub Llena_Combo_Solicitante()
        Abre_Coneccion(False)
        Dim dt As DataSet = New DataSet
        Dim da As SqlDataAdapter
        Dim sql As String

        sql = "exec TORVEREX_admin_usuarios_Buscar @Cliente"
        da = New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        ' The table is named "CodigoCliente" here so the DataSource line below can fetch it by
        ' that name.
        da.Fill(dt, "CodigoCliente")

        Dim dr As DataRow = dt.Tables("CodigoCliente").NewRow()

        ' Display and value members are set before DataSource, so the combo shows Nombre and
        ' carries Fono as its value from the moment it is bound.
        cboSolicita.DisplayMember = "Nombre"
        cboSolicita.ValueMember = "Fono"

        cboSolicita.DataSource = dt.Tables("CodigoCliente")
    End Sub
    Private Sub LlmarSolicitanteDatos()
        Dim dtContactos As DataTable

        dtContactos = BuscarSolicitante()
        ' Each matching row overwrites TxtEMail, so with several matches the last row's Email is
        ' shown. Nothing or an empty table leaves the box unchanged.
        If dtContactos IsNot Nothing AndAlso dtContactos.Rows.Count > 0 Then
            For i = 0 To dtContactos.Rows.Count - 1
                TxtEMail.Text = dtContactos.Rows(i)("Email")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Searches by the combo's visible text, not its Fono value. On any exception the message is
    ''' shown and the function returns Nothing, so callers must test for Nothing as
    ''' LlmarSolicitanteDatos does.
    ''' </summary>
    Public Function BuscarSolicitante() As DataTable
        Dim dtPersona As DataTable

        Abre_Coneccion(False)
        Try
            Dim daPer As New SqlDataAdapter("exec TORVEREX_mpersonas_buscardatos @Solicita", Conn)
            daPer.SelectCommand.Parameters.AddWithValue("@Solicita", cboSolicita.Text)
            dtPersona = New DataTable
            daPer.Fill(dtPersona)
            Return dtPersona
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Function
        End Try
        Return Nothing
    End Function

    Private Sub FormECompraSC_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        FlagInvitacion = False
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdSCotCabeza.Text = CStr(VELTEVIK_LlaveActual)

        ' Both keys start at zero, so the first Llena_Detalle binds the grids without moving to a
        ' row.
        KeyBuscar = 0
        KeyBuscar1 = 0

        WModif_Detalle = True
        WModif_Detalle1 = True

        ' Defaults go in first so that a key with no stored header keeps them. Llena_Campos only
        ' overwrites fields when a row is read.
        Inicia_campos()
        Llena_Campos()
        ' Val turns the key text into a number used as a Boolean: "0" gives 0, which selects
        ' create mode 1, while "125" is nonzero and selects view mode 3.
        If Val(TxtIdSCotCabeza.Text) Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        ' The numbers assigned to Text here and for TxtCambio become the strings "0" and "1".
        TxtNroCotObra.Text = 0

        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha

        cboSolicita.Text = ""
        TxtFono.Text = ""
        TxtEMail.Text = ""
        TxtDescripcion.Text = ""
        TxtEstadoSC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        TxtCambio.Text = 1
        Llena_Combo_Solicitante()
        Llena_Solicita()
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        DGVProveedores.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVProveedores.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' tipo de iva
        If VELTEVIK_Pais = "Peru" Then
            ' Reached only when VELTEVIK_Pais equals "Peru", in any letter case. Otherwise the Iva
            ' column keeps its designed header.
            DGVProveedores.Columns("Iva").HeaderText = VELTEVIK_Alias_IVA
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 is creating (only the header and Save are usable), 2 is editing, and 3 is viewing.
    ''' Any other value leaves enablement as it was and only updates the approve button and the
    ''' state caption below.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
            PanelProveedores.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            PanelProveedores.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("D2", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("D2", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            ' In view mode the detail panels stay usable only while MOD_AccionActual is "Nuevo",
            ' compared without case.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelProveedores.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("D2", 2)
            ButtonEditar.Enabled = Valida_Usuario("D2", 3)
            ButtonEliminar.Enabled = Valida_Usuario("D2", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("D2", 3)
            cboSolicita.Enabled = True
            TxtFono.Enabled = True
            TxtEMail.Enabled = True
            LblAccion.Text = "Vista"
            btnBuscarProveedorPriririx.Enabled = True
        End If

        ' aprobar
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ' The approve button stays disabled while the approval state equals
            ' aEstadoAprobado(0), the value Inicia_campos writes for a new request.
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

        ' estado de la OC 
        If TxtEstadoSC.Text = aEstadoDoc(2) Then
            ' The caption offers the opposite move: "Pendiente" when the state already equals
            ' aEstadoDoc(2), otherwise "Terminar".
            ButtonCambiaEstado.Text = "Pendiente"
        Else
            ButtonCambiaEstado.Text = "Terminar"
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cme As New SqlCommand
        cme.CommandText = String.Format("exec TORVEREX_compsccabeza_editar @Cliente,@Empresa,@IdSCotCabeza")
        cme.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cme.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cme.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        cme.Connection = Conn
        Dim dr As SqlDataReader = cme.ExecuteReader()

        ' Reads only the first row. When the key matches nothing, the defaults from Inicia_campos
        ' remain.
        If dr.Read() Then
            ' IIf evaluates both branches, so dr(...) is read even for null columns. Only the
            ' DBNull test decides which value is assigned.
            TxtObra.Text = IIf(DBNull.Value.Equals(dr("Obra")), "", dr("Obra"))
            TxtNroCotObra.Text = IIf(DBNull.Value.Equals(dr("NroCotObra")), "0", dr("NroCotObra"))
            ' A null date falls back to the string "01/01/1900", which is converted to a date on
            ' assignment to Value.
            DTPFEmision.Value = IIf(DBNull.Value.Equals(dr("FEmision")), "01/01/1900", dr("FEmision"))
            DTPFechaVence.Value = IIf(DBNull.Value.Equals(dr("FechaVence")), "01/01/1900", dr("FechaVence"))
            cboSolicita.Text = IIf(DBNull.Value.Equals(dr("Solicita")), "", dr("Solicita"))
            TxtFono.Text = IIf(DBNull.Value.Equals(dr("Fono")), "", dr("Fono"))
            TxtEMail.Text = IIf(DBNull.Value.Equals(dr("EMail")), "", dr("EMail"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
            TxtEstadoSC.Text = IIf(DBNull.Value.Equals(dr("EstadoSC")), "", dr("EstadoSC"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr("EstadoAprobado")), "", dr("EstadoAprobado"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(dr("Moneda")), "", dr("Moneda"))
            TxtCambio.Text = IIf(DBNull.Value.Equals(dr("cambio")), "", dr("cambio"))
        End If
        dr.Close()
        Cierra_Coneccion()

        ' The grids load after the reader is closed and the header fields are filled.
        Llena_Detalle()
    End Sub

    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_compscdetalle_buscar @Cliente,@Empresa,@IdSCotCabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        Dim big As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        big.DataSource = dt
        ' The grid is bound to the DataTable itself, not the BindingSource. It is rebound to the
        ' BindingSource below only when a key must be located.
        DGVRecursos.DataSource = big.DataSource

        Dim da1 As New SqlDataAdapter("exec TORVEREX_compsccabezaprov_buscar @Cliente,@Empresa,@IdSCotCabeza", Conn)
        da1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da1.SelectCommand.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        Dim big1 As New BindingSource
        Dim dt1 As New DataTable
        da1.Fill(dt1)
        big1.DataSource = dt1
        DGVProveedores.DataSource = big1.DataSource
        Cierra_Coneccion()

        ' With a nonzero KeyBuscar, the grid moves to the detail row whose IdSCotDetalle matches.
        ' Find returns -1 when no row matches.
        If KeyBuscar <> 0 Then
            Dim BFound As Integer
            BFound = big.Find("IdSCotDetalle", KeyBuscar)
            big.Position = BFound
            DGVRecursos.DataSource = big
            ' ver si lo encontro y desplegarlo
            If BFound >= 0 Then
                ' Scrolling happens only for a real match, because a negative index is not a valid
                ' first displayed row.
                DGVRecursos.FirstDisplayedScrollingRowIndex = BFound
            End If
        End If

        ' The same locate-and-scroll step is repeated for the supplier grid, matching KeyBuscar1
        ' against IdSCotCabezaProv.
        If KeyBuscar1 <> 0 Then
            Dim BFound As Integer
            BFound = big1.Find("IdSCotCabezaProv", KeyBuscar1)
            big1.Position = BFound
            DGVProveedores.DataSource = big1
            If BFound >= 0 Then
                DGVProveedores.FirstDisplayedScrollingRowIndex = BFound
            End If
        End If
    End Sub

End Class
