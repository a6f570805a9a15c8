' Main-menu form logic: each menu click opens a modal search or maintenance dialog after setting
' shared VELTEVIK_ globals, which are the only values the dialog is given. Load runs once: it
' fetches the country's support details, may show a support message, records the access, sets the
' culture, prepares the news table and starts a timer. Activated runs whenever the form regains
' focus, including after each modal dialog closes. It refreshes the header labels, the welcome
' texts, the company signature image and the support notification panel. All database work shares
' Conn, which helper calls open and close around each block. Option Compare Text makes every
' string comparison in the file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports Newtonsoft.Json

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In-memory table that has no columns until crearTable adds Orden and Glosa to it during Load.
    ''' </summary>
    Dim TablaNoved As New DataTable
    ''' <summary>
    ''' Web text from the country support row, kept between activations. SoporteF overwrites it only
    ''' when a row is found, so after a lookup with no row lnkWeb still shows the previous value.
    ''' </summary>
    Dim sWeb As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PersonasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonasToolStripMenuItem1.Click
        Dim FBP As New FormBPersonas
        ' The dialog gets its mode and keys only through these shared VELTEVIK_ values. Keys left over
        ' from an earlier dialog are cleared here before it opens.
        VELTEVIK_AccionActual = "Buscar"
        ' VELTEVIK_varstr1 tells FormBPersonas which kind of record to search for.
        VELTEVIK_varstr1 = "Persona"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = ""
        FBP.ShowDialog()
    End Sub

    Private Sub EmpresasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpresasToolStripMenuItem.Click
        Dim FBEmp As New FormBEmpresas
        VELTEVIK_AccionActual = "Buscar"
        ' Only the action mode is set here, so VELTEVIK_LlaveActual and the other keys keep
        ' whatever an earlier dialog left in them.
        FBEmp.ShowDialog()
    End Sub

    Private Sub OpcionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpcionesToolStripMenuItem.Click
        Dim FCO As New FormOpciones
        VELTEVIK_AccionActual = "Buscar"
        FCO.ShowDialog()
    End Sub
    Private Sub UsuariosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuariosToolStripMenuItem1.Click
        Dim FBU As New FormBUsuarios
        VELTEVIK_AccionActual = "Buscar"
        FBU.ShowDialog()
        ' ShowDialog is modal, so Activa_Menu runs only after the users dialog closes, repeating
        ' the menu setup that Load also performs.
        Activa_Menu()
    End Sub
    Private Sub CambioDeClaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioDeClaveToolStripMenuItem1.Click
        Dim FEC As New FormECambioClave
        VELTEVIK_AccionActual = "Buscar"
        FEC.ShowDialog()
    End Sub

    '****************************************************************************************************
    '*******************************************Recursos*************************************************
    '****************************************************************************************************
    '
    Private Sub ClasesDeRecursoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClasesDeRecursoToolStripMenuItem.Click
        Dim FER As New FormERecursosClase
        VELTEVIK_AccionActual = "Buscar"
        FER.ShowDialog()
    End Sub
    Private Sub TiposDeCostoRecursoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TiposDeCostoRecursoToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' FormBGlosas is one shared form. The list it edits is chosen only by the number placed in
        ' VELTEVIK_LlaveActual before it opens.
        VELTEVIK_LlaveActual = 8
        FBG.ShowDialog()
    End Sub
    Private Sub UnidadDeAreaPresupuestoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnidadDeAreaPresupuestoToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' The Glosas items differ only in this number: packaging units use 2 and area units use 1,
        ' so reusing a number would open the same list under two menu entries.
        VELTEVIK_LlaveActual = 1
        FBG.ShowDialog()
    End Sub
    Private Sub UnidadesDeEmbalajeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnidadesDeEmbalajeToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 2
        FBG.ShowDialog()
    End Sub
    Private Sub UToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UrgenciaToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 9
        FBG.ShowDialog()
    End Sub
    Private Sub PorcentajesDePartidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorcentajesDePartidaToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 10
        FBG.ShowDialog()
    End Sub
    Private Sub UnidadesDePartidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnidadesDePartidaToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 11
        FBG.ShowDialog()
    End Sub
    '
    '****************************************************************************************************
    '*******************************************Glosas***************************************************
    '****************************************************************************************************
    '
    Private Sub PartidasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruposPartidasToolStripMenuItem1.Click
        Dim FEP As New FormEPartidasGrupo
        '
        VELTEVIK_AccionActual = "Buscar"
        FEP.ShowDialog()
    End Sub
    Private Sub MonedasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonedasToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 12
        FBG.ShowDialog()
    End Sub
    Private Sub FormasDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormasDePagoToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 13
        FBG.ShowDialog()
    End Sub
    Private Sub OpcionesDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpcionesDePagoToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 14
        FBG.ShowDialog()
    End Sub
    Private Sub MutualesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MutualesToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 15
        FBG.ShowDialog()
    End Sub
    Private Sub BancosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BancosToolStripMenuItem.Click
        ' FormBGlosas1 is a separate form that reads VELTEVIK_LlaveActual itself, so 16 here need
        ' not mean the same list as 16 sent to FormBGlosas for document locations.
        Dim FBG As New FormBGlosas1
        VELTEVIK_AccionActual = "Buscar"
        ' Option Compare Text makes this match case-insensitive. Countries not listed have no Case
        ' Else, so VELTEVIK_LlaveActual keeps whatever value an earlier dialog left in it.
        Select Case VELTEVIK_Pais
            Case "Peru"
                VELTEVIK_LlaveActual = 16
            Case "Chile"
                VELTEVIK_LlaveActual = 1
            Case "Mexico"
                VELTEVIK_LlaveActual = 16
            Case "Panama"
                VELTEVIK_LlaveActual = 1
            Case "Panamá"
                VELTEVIK_LlaveActual = 1
        End Select
        FBG.ShowDialog()
    End Sub

    Private Sub TargetasDeCreditoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TargetasDeCreditoToolStripMenuItem.Click
        Dim FBG As New FormBGlosas1
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 2
        FBG.ShowDialog()
    End Sub
    Private Sub UbicacionDocumentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicacionDocumentosToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 16
        FBG.ShowDialog()
    End Sub
    Private Sub TipoDeSucursalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoDeSucursalToolStripMenuItem.Click
        Dim FBG As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 19
        FBG.ShowDialog()
    End Sub
    Private Sub CentrosDeResultadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentrosDeResultadoToolStripMenuItem.Click
        ' FormBGlosas2 gets only the action mode and no list number.
        Dim FBG As New FormBGlosas2

        VELTEVIK_AccionActual = "Buscar"
        FBG.ShowDialog()
    End Sub
    Private Sub RecursosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecursosToolStripMenuItem1.Click
        Dim FBG As New FormBRecursos

        VELTEVIK_LlaveActual2 = "todos"
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        FBG.ShowDialog()
    End Sub
    '****************************************************************************************************

    Private Sub PerfilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerfilesToolStripMenuItem.Click
        Dim FBPERF As New FormBPerfiles

        VELTEVIK_AccionActual = "Buscar"
        FBPERF.ShowDialog()
    End Sub
    Private Sub ImpuestosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpuestosToolStripMenuItem.Click
        Dim FBP As New FormBImpEspecifico

        VELTEVIK_AccionActual = "Buscar"
        FBP.ShowDialog()
    End Sub


    Private Sub PlanDeCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanDeCuentasToolStripMenuItem.Click
        Dim FPC As New FormEPlanCuenta

        VELTEVIK_AccionActual = "Buscar"
        FPC.ShowDialog()
    End Sub


    ''' <summary>
    ''' Evento para llenar el formulario principal que se activa 
    ''' </summary>
    ''' <param name="sender">objeto que envío el proceso</param>
    ''' <param name="e">evento del cargador de datos</param>
    ''' <remarks></remarks>
    Private Sub FormMenuPpal_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires on the first show and again after every modal dialog above closes, so
        ' every query below reruns then and picks up any globals a dialog changed.
        LblCliente.Text = VELTEVIK_Cliente
        ' With UseMnemonic off, an ampersand in the company name is shown as it is instead of
        ' underlining the next letter.
        LblEmpresa.UseMnemonic = False
        LblEmpresa.Text = VELTEVIK_Empresa
        LblObra.Text = VELTEVIK_Obra
        LblProyecto.Text = VELTEVIK_Proyecto
        LblUsuario.Text = VELTEVIK_Usuario
        LblPeriodo.Text = VELTEVIK_Periodo
        LblFecha.Text = VELTEVIK_Fecha
        LblCr.Text = VELTEVIK_CResultado
        LblBDatos.Text = VELTEVIK_Conn_bdatos

        ' SoporteF opens and closes its own connection before the main connection is opened below,
        ' so the two uses of Conn do not overlap.
        SoporteF()

        ' The server label shows one of two fixed codes, chosen by whether the FTP setting equals
        ' one fixed value; any other value, empty included, gives the second code.
        If VELTEVIK_Conn_ftp = "203.0.113.161" Then
            LblServidor.Text = "200"
        Else
            LblServidor.Text = "190"
        End If

        Abre_Coneccion(True)
        Dim COMMA As New SqlCommand
        ' Only the first row returned is read; when no row comes back, both boxes keep the text
        ' from the previous activation.
        COMMA.CommandText = String.Format("exec TORVEREX_admin_torverex_Editar 'Constructor'")
        COMMA.Connection = Conn
        Dim loco As SqlDataReader = COMMA.ExecuteReader
        If loco.Read Then
            ' IIf evaluates both branches, and each only reads the column here; a DBNull value
            ' becomes an empty string.
            TxtTituloTorverex.Text = IIf(IsDBNull(loco("TituloMenuPpal")), "", loco("TituloMenuPpal"))
            RTxtTextoTorverex.Text = IIf(IsDBNull(loco("TextoMenuPpal")), "", loco("TextoMenuPpal"))
        End If
        ' The reader is closed before ComE runs on the same Conn, because by default a
        ' SqlConnection allows only one open reader at a time.
        loco.Close()

        Dim ComE As New SqlCommand
        ComE.CommandText = String.Format("exec TORVEREX_mempresas_Editar @Cliente, @Empresa, ''")
        ' Appending "" turns a Nothing global into an empty string, so the parameter is never
        ' null.
        ComE.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "").SqlDbType = SqlDbType.VarChar
        ' This reads the label, not VELTEVIK_Empresa directly, so the label must be filled before this
        ' query runs.
        ComE.Parameters.AddWithValue("@Empresa", LblEmpresa.Text & "").SqlDbType = SqlDbType.VarChar
        ComE.Connection = Conn
        loco = ComE.ExecuteReader
        If loco.Read Then
            TxtTituloEmpresa.Text = IIf(IsDBNull(loco("TituloMenuPpal")), "", loco("TituloMenuPpal"))
            Rtxttextoempresa.Text = IIf(IsDBNull(loco("TextoMenuPpal")), "", loco("TextoMenuPpal"))
            ' A non-null FirmaDigital is read as a byte array and decoded into a Bitmap; bytes
            ' that do not form a valid image make the Bitmap constructor throw.
            If DBNull.Value.Equals(loco("FirmaDigital")) = False Then
                Dim img() As Byte
                img = IIf(IsDBNull(loco("FirmaDigital")) = True, loco("FirmaDigital"), loco("FirmaDigital"))
                ' The stream stays open because a Bitmap built from a stream needs that stream for
                ' as long as the image is used.
                Dim ms As New MemoryStream(img)
                Dim bmp As New Bitmap(ms)
                ' The old image is disposed before it is replaced, so repeated activations do not
                ' hold on to every earlier bitmap; the null branch below clears the box the same
                ' way.
                If PictureEmpresa.Image IsNot Nothing Then PictureEmpresa.Image.Dispose()
                PictureEmpresa.Image = bmp
            Else
                If PictureEmpresa.Image IsNot Nothing Then PictureEmpresa.Image.Dispose()
                PictureEmpresa.Image = Nothing
            End If

        End If
        ' If no company row is found, the titles, text and picture stay as they were after the
        ' last activation.
        loco.Close()

        ' This flag is cleared on every activation, after both queries have run.
        VelteVik_DesdeParametros = ""
        Cierra_Coneccion()

        ' BuscarSoporte runs after Cierra_Coneccion because it opens its own support connection on
        ' Conn.
        BuscarSoporte()

        ' These two client codes hide the news grid, and the comparison ignores case.
        If VELTEVIK_Cliente = "INCA" Or VELTEVIK_Cliente = "TELLAVEX" Then
            DGVRecursos.Visible = False
        End If

        ' The option is read again on every activation, so a change to it shows up the next time
        ' the form regains focus.
        VELTEVIK_NombreCR = Lee_Opciones("NombreCR")

        ' An empty option falls back to "Obra", so VELTEVIK_NombreCR is never left empty.
        If VELTEVIK_NombreCR = "" Then VELTEVIK_NombreCR = "Obra"

    End Sub

    Private Sub FormMenuPpal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Answering No cancels the close; answering Yes lets it proceed.
        If MsgBox("¿ Salir de E.R.P. Priririx ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub FormMenuPpal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Dim ofrm As New FormMensaje
        Dim telefonoSoporte As String = ""
        Dim horario As String = ""
        Dim ConMPais As New SqlCommand
        Dim loco2 As SqlDataReader
        ' This is the same country lookup as SoporteF, but here the phone and hours go into locals
        ' for the support message, not into labels.
        Abre_Coneccion_ADM()
        '
        ConMPais.CommandText = String.Format("exec " + "TORVEREX_MPais_BuscarSoporte " & "@Pais")
        ConMPais.Parameters.AddWithValue("@Pais", VELTEVIK_Pais & "").SqlDbType = SqlDbType.VarChar
        ConMPais.Connection = Conn
        loco2 = ConMPais.ExecuteReader()

        If loco2.Read Then
            ' When the country has no row, both values stay empty, so the placeholders in the
            ' message below are replaced with empty text.
            telefonoSoporte = IIf(DBNull.Value.Equals(loco2("Telefono")) = True, "", loco2("Telefono"))
            horario = IIf(DBNull.Value.Equals(loco2("Horario")) = True, "", loco2("Horario"))
        End If
        loco2.Close()
        Cierra_Coneccion()

        ' Activa_Menu runs before any dialog is opened from Load.
        Activa_Menu()
        LKLBLVERSION.Text = VELTEVIK_Version

        ' LinkData is the value a LinkClicked handler receives through e.Link.LinkData.
        Dim l As New LinkLabel.Link()
        l.LinkData = "http://www.priririx.example"
        LinkLabel1.Links.Add(l)

        'Lee y muestra el mensaje de soporte
        Dim tex As String = Lee_MensajeSoporte("MensajeSoporte")
        ' An empty support message skips the dialog. Otherwise the fixed phone and hours text
        ' inside it is replaced with the country's values, and a message that contains neither
        ' passes through unchanged.
        If tex <> "" Then
            tex = tex.Replace("+56 2 5550 0100", telefonoSoporte)
            tex = tex.Replace("9 a 13 hrs. y de 14 a 18", horario)
            ' The message reaches the dialog only through VELTEVIK_varstr10, since ofrm is given
            ' nothing else, so this assignment has to come before ShowDialog.
            VELTEVIK_varstr10 = tex

            ofrm.ShowDialog()
        End If

        ' The access is recorded on each Load, whether or not the message was shown.
        GrabaAccesoUsuarioSoporte(VELTEVIK_Cliente, VELTEVIK_Usuario)

        'turnoe culture 
        cultureInfoPais()
        '
        crearTable()
        '
        FlagNov2 = 0
        ' Both news flags start at zero before the timer is enabled.
        FlagNov = 0
        '
        TimerNovedades.Enabled = True
        ' The interval is in milliseconds, so the timer ticks every 10 seconds.
        TimerNovedades.Interval = 10000
        '
        BuscarSoporte()
        '

    End Sub

    ''' <summary>
    ''' Calling this twice on the same TablaNoved would throw, because a DataTable rejects a
    ''' duplicate column name, so it runs only from Load.
    ''' </summary>
    Private Sub crearTable()
        '
        TablaNoved.Columns.Add("Orden", GetType(Integer))
        TablaNoved.Columns.Add("Glosa", GetType(String))
        '
    End Sub

    Private Sub BuscarSoporte()
        ' Any failure in opening, querying or filling is shown as an information message and the
        ' connection is still closed, so the form keeps working with the panel unchanged.
        Try
            Dim DTBusq As New DataTable
            Dim DA As SqlDataAdapter
            Abre_Coneccion_Soporte()
            Dim COMM As New SqlCommand
            With COMM
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_SoporteNotificacion_Buscar"
                ' Notifications are filtered by the client, company and user globals as they stand
                ' at the moment of the call.
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario).SqlDbType = SqlDbType.VarChar
            End With
            DA = New SqlDataAdapter(COMM)
            DA.Fill(DTBusq)

            ' The panel is shown only when at least one row comes back. With zero rows it is
            ' hidden, and the grid keeps its previous data source.
            If DTBusq.Rows.Count > 0 Then
                DGVNotSoporte.DataSource = DTBusq
                PanelNotSoporte.Visible = True
            Else
                PanelNotSoporte.Visible = False
            End If
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the support labels from the country row on every activation; with no row they show
    ''' only their prefixes, for example "Horario: " with nothing after it.
    ''' </summary>
    Private Sub SoporteF()
        Dim Telefono As String = ""
        Dim Horario As String = ""
        '
        Abre_Coneccion_ADM()
        '
        Dim ConMPais As New SqlCommand
        Dim loco2 As SqlDataReader
        ConMPais.CommandText = String.Format("exec " + "TORVEREX_MPais_BuscarSoporte " & "@Pais")
        ConMPais.Parameters.AddWithValue("@Pais", VELTEVIK_Pais & "").SqlDbType = SqlDbType.VarChar
        ConMPais.Connection = Conn
        loco2 = ConMPais.ExecuteReader()

        If loco2.Read Then
            Telefono = IIf(DBNull.Value.Equals(loco2("Telefono")) = True, "", loco2("Telefono"))
            Horario = IIf(DBNull.Value.Equals(loco2("Horario")) = True, "", loco2("Horario"))
            sWeb = IIf(DBNull.Value.Equals(loco2("Web")) = True, "", loco2("Web"))
        End If
        lblTelefono.Text = "Soporte Telefónico: " + Telefono
        lblHorario.Text = "Horario: " + Horario
        lnkWeb.Text = sWeb

        loco2.Close()
        '
        Cierra_Coneccion()
    End Sub


    Private Sub NOVEDADES()
        ' For this client the news lookup is skipped and the grid is left untouched.
        If VELTEVIK_Cliente = "INCA" Then Exit Sub
        'seleccionar novedades desde la tabla Novedades
        Abre_Coneccion_Soporte()
        Dim _Select As String = "TORVEREX_AANovedades_Buscar "
        ' The columns are declared first so that Rows.Add below can take the four reader values by
        ' position, in this order.
        Dim _Tabla As DataTable = New DataTable("tabla") ' Crear tabla en Memoria
        _Tabla.Columns.Add("id", GetType(System.Int64))
        _Tabla.Columns.Add("Descripcion", GetType(System.String))
        _Tabla.Columns.Add("Menu", GetType(System.String))
        _Tabla.Columns.Add("Version", GetType(System.String))

        Dim _Com As SqlCommand = New SqlCommand(_Select, Conn)
        Try
            ' A read error is reported in two message boxes, and the grid is then still bound to
            ' whatever rows were loaded before the error.
            Dim _DR As SqlDataReader = _Com.ExecuteReader
            While _DR.Read()
                _Tabla.Rows.Add(_DR("id"), _DR("Descripcion"), _DR("Menu"), _DR("Version"))
            End While
            _DR.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
            MsgBox(ex.Message)
        End Try
        '

        miVista = New DataView(_Tabla)
        ' The grid is bound through the miVista view rather than to the table directly.
        DGVRecursos.DataSource = miVista
        '
        Cierra_Coneccion()
        '
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Full-row, single selection lets only one news row be selected at a time.
        DGVRecursos.MultiSelect = False


    End Sub
    '
    '******************************************************************
    '
    Public Sub recorremenu()
        ' Walks the top-level menu items, showing each one's text in a message box and then
        ' descending into its submenus.
        For Each m As ToolStripMenuItem In MenuStrip1.Items
            MsgBox(m.Text)
            recorresubmenu(m)
        Next
    End Sub
    Public Sub recorresubmenu(ByVal m As ToolStripMenuItem)
        ' formando submenus de punto
        For Each n As ToolStripMenuItem In m.DropDownItems
            ' The walk is depth-first: each item's text is shown, then all of its nested submenu
            ' items, before its next sibling.
            MsgBox(n.Text)
            recorresubmenu(n)
        Next

    End Sub
    '
End Class
