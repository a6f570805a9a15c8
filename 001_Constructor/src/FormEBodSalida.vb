' Edits one outgoing stock document: a header row and its detail rows, read and written through
' TORVEREX_ stored procedures on the shared Conn. The header key in TxtIdBCabeza is the value that
' loading, totals, detail searches, saves, notes and approvals all use, and xTipoBod decides which
' columns, child dialogs, permission code and report apply. Child dialogs take their arguments
' from VELTEVIK_ globals and return results through them, so each caller sets those globals just
' before ShowDialog. Load runs Inicia_campos, activa_panel, Llena_Campos, Suma and then
' Activa_Campos. After any change to the detail rows, a pending approval is reset and the header
' is saved again through Grabar. Option Compare Text makes every = and <> string comparison below
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormEBodSalida

    ''' <summary>
    ''' MOD_AccionActual holds "Nuevo" until the first successful save and "Editar" after it. It
    ''' decides whether a save logs "Crea" or "Modifica", and whether view mode leaves the detail
    ''' panel enabled. xTipoBod is the unaltered document type key that is compared against aTipoBod
    ''' entries throughout the form.
    ''' </summary>
    Public MOD_AccionActual, xdesde, xTipoBod As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' IdBDetalle of the detail row that Llena_Detalle should select and scroll to after a reload;
    ''' 0 means no row is selected.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set True on load and cleared after the first detail edit or delete writes its "Modif.Rec."
    ''' note, so only one such note is logged per opening of the form.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Result flag of the last Grabar call. It is False from the start of the call and becomes True
    ''' only after the procedure runs and the new key is written back; ButtonGrabar checks it before
    ''' logging notes.
    ''' </summary>
    Private WGrabado As Boolean

    ''' <summary>
    ''' Reloads the grid each time the form is activated, including when it regains focus after a
    ''' modal child dialog closes, so rows added or changed by that dialog appear.
    ''' </summary>
    Private Sub FormEBodSalida_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Llena_Detalle()
    End Sub

    Private Sub FormEBodSalida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEBodSalida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The VELTEVIK_ globals are copied here because every child dialog opened from this form
        ' overwrites them.
        Me.Text = "Movimiento de " & VELTEVIK_AliasBodega
        ' The alias only changes the displayed labels; xTipoBod below keeps the unreplaced key so
        ' that comparisons against aTipoBod still match.
        Label1.Text = "Movimiento de " & VELTEVIK_AliasBodega & " Edición"
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdBCabeza.Text = VELTEVIK_LlaveActual
        LblTipoBod.Text = Replace(VELTEVIK_LlaveActual2, "Bodega", VELTEVIK_AliasBodega)
        xTipoBod = VELTEVIK_LlaveActual2
        xdesde = VELTEVIK_LlaveActual3
        ' No row is preselected on the first fill of the grid.
        KeyBuscar = 0
        WModif_Detalle = True

        ' Order matters: defaults first, then column visibility from the project flags, then the
        ' stored header (if any) overwrites the defaults, then the total for the loaded key.
        Call Inicia_campos()
        Call activa_panel()
        Call Llena_Campos()
        Call Suma()
        ' Val of an empty or zero key is 0, which opens the form in create mode (1); any stored
        ' key opens it in view mode (3).
        If Val(TxtIdBCabeza.Text) <> 0 Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If

    End Sub

    ''' <summary>
    ''' Resets the header fields to defaults for a new document and shapes the grid for the current
    ''' type. Receiver id and document number start at 0, meaning not yet assigned, which
    ''' ButtonGrabar and Grabar read through Val.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNroBodObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        TxtDigita.Text = ""
        TxtIdRecibe.Text = 0
        TxtRecibe.Text = ""
        TxtNotas.Text = ""
        ' New documents start in the first document state and the first approval state;
        ' Activa_Campos disables the approval button while it is in that first state.
        TxtEstado.Text = aEstadoDoc(0)
        TxtObraDestino.Text = ""
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtValorTotal.Text = 0

        ' Overwrites the blank TxtDigita with the logged-in user's name and also reloads the grid
        ' for the current key.
        Call Llena_Solicita()

        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False

        ' Only types aTipoBod(3) and aTipoBod(4) offer multiple selection; those are also the only
        ' types that keep the area and budget-item columns below.
        If xTipoBod <> aTipoBod(3) And xTipoBod <> aTipoBod(4) Then
            ButtonSelcMultiple.Visible = False
        Else
            ButtonSelcMultiple.Visible = True
        End If

        If xTipoBod <> aTipoBod(3) And xTipoBod <> aTipoBod(4) Then
            ' Columns are found by name here, so renaming a grid column breaks these lines.
            DGVRecursos.Columns("CodigoArea").Visible = False
            DGVRecursos.Columns("Partida").Visible = False
            DGVRecursos.Columns("NombrePartida").Visible = False
        End If

        ' Transfer-style types 9 and 10 need a second project: type 9 labels it as the destination
        ' and type 10 as the origin. ButtonGrabar refuses to save either type while it is empty.
        If xTipoBod = aTipoBod(9) Or xTipoBod = aTipoBod(10) Then
            LblObraDestino.Visible = True
            TxtObraDestino.Visible = True
            ButtonAyudaObraDestino.Visible = True
            If xTipoBod = aTipoBod(9) Then
                LblObraDestino.Text = VELTEVIK_NombreCR.Trim() & " Destino"
            Else
                LblObraDestino.Text = VELTEVIK_NombreCR.Trim() & " Origen"
            End If
        Else
            LblObraDestino.Visible = False
            TxtObraDestino.Visible = False
            ButtonAyudaObraDestino.Visible = False

        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        Dim Columnas As DataGridViewColumn
        ' The column bound to "Bodega" takes the session alias as its header, matching the form
        ' title.
        For Each Columnas In DGVRecursos.Columns
            If Columnas.DataPropertyName = "Bodega" Then
                Columnas.HeaderText = VELTEVIK_AliasBodega
            End If
        Next Columnas

    End Sub

    ''' <summary>
    ''' Sets controls for a mode: n = 1 creating, 2 editing, 3 viewing; any other value changes only
    ''' the approval button. The type is first mapped to a permission code for Valida_Usuario, and
    ''' some types share a code (3, 4 and 11 use F5; 5 and 6 use F4; 7 and 8 use F6). A type with no
    ''' match leaves the code empty. Across this form, Valida_Usuario level 2 gates new, 3 gates
    ''' edit and send, and 4 gates delete.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        Dim xTipoUsr As String = ""

        If xTipoBod = aTipoBod(0) Then
            xTipoUsr = "F1"
        ElseIf xTipoBod = aTipoBod(1) Then
            xTipoUsr = "F2"
        ElseIf xTipoBod = aTipoBod(2) Then
            xTipoUsr = "F3"
        ElseIf xTipoBod = aTipoBod(3) Then
            xTipoUsr = "F5"
        ElseIf xTipoBod = aTipoBod(4) Then
            xTipoUsr = "F5"
        ElseIf xTipoBod = aTipoBod(5) Then
            xTipoUsr = "F4"
        ElseIf xTipoBod = aTipoBod(6) Then
            xTipoUsr = "F4"
        ElseIf xTipoBod = aTipoBod(7) Then
            xTipoUsr = "F6"
        ElseIf xTipoBod = aTipoBod(8) Then
            xTipoUsr = "F6"
        ElseIf xTipoBod = aTipoBod(9) Then
            xTipoUsr = "F7"
        ElseIf xTipoBod = aTipoBod(10) Then
            xTipoUsr = "F8"
        ElseIf xTipoBod = aTipoBod(11) Then
            xTipoUsr = "F5"
        End If

        ' Create mode: only the header is editable. The detail panel stays disabled because there
        ' is no header key yet, and every document action is off until the first save.
        If n = 1 Then
            TxtObraDestino.ReadOnly = False
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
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

            ' Once a header exists, the other project can no longer be changed, in edit or in view
            ' mode.
            TxtObraDestino.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(xTipoUsr, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(xTipoUsr, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then

            TxtObraDestino.ReadOnly = True
            PanelCabeza.Enabled = False
            ' Grabar switches to view mode before ButtonGrabar changes MOD_AccionActual to
            ' "Editar", so right after the first save the detail panel is still enabled for adding
            ' rows. Reopening an existing document with "Editar" leaves it disabled.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(xTipoUsr, 2)
            ButtonEditar.Enabled = Valida_Usuario(xTipoUsr, 3)
            ButtonEliminar.Enabled = Valida_Usuario(xTipoUsr, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario(xTipoUsr, 3)
            LblAccion.Text = "Vista"

        End If

        'Permiso de aprobar
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the header for the current key into the form. When no row comes back, the fields keep
    ''' whatever values they had. Each DBNull is mapped to "" or "0", and a null date to 01/01/1900,
    ''' so later Val and CDbl calls see valid text.
    ''' </summary>
    Private Sub Llena_Campos()

        Call Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandText = "exec TORVEREX_bodsalidacabeza_editar @cliente, @empresa, @idbcabeza"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        cmd.Connection = Conn
        Dim rd As SqlDataReader = cmd.ExecuteReader
        If rd.Read Then
            TxtObra.Text = IIf(DBNull.Value.Equals(rd.Item("Obra")), "", rd.Item("Obra"))
            TxtNroBodObra.Text = IIf(DBNull.Value.Equals(rd.Item("NroBodObra")), "0", rd.Item("NroBodObra"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(rd.Item("FEmision")), "01/01/1900", rd.Item("FEmision"))
            TxtDigita.Text = IIf(DBNull.Value.Equals(rd.Item("Digita")), "", rd.Item("Digita"))
            TxtIdRecibe.Text = IIf(DBNull.Value.Equals(rd.Item("IdRecibe")), "0", rd.Item("IdRecibe"))
            TxtRecibe.Text = IIf(DBNull.Value.Equals(rd.Item("Recibe")), "", rd.Item("Recibe"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(rd.Item("Notas")), "", rd.Item("Notas"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(rd.Item("Estado")), "", rd.Item("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(rd.Item("EstadoAprobado")), "", rd.Item("EstadoAprobado"))
            TxtObraDestino.Text = IIf(DBNull.Value.Equals(rd.Item("ObraDestino")), "", rd.Item("ObraDestino"))
        End If
        ' The reader is closed before Cierra_Coneccion because the shared connection cannot run
        ' another command while a reader is open on it.
        rd.Close()
        Call Cierra_Coneccion()

        ' The grid is refreshed for the same key so the header and detail rows match.
        Call Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Fills the grid with the detail rows for the current key. When KeyBuscar is set, the grid is
    ''' rebound through a BindingSource so that Position selects that row. Example: KeyBuscar 57
    ''' found at index 3 selects row 3 and scrolls it to the top; if 57 is absent, Find returns -1
    ''' and nothing scrolls.
    ''' </summary>
    Private Sub Llena_Detalle()

        Dim dt As DataTable
        Dim dr As SqlDataAdapter

        Call Abre_Coneccion(False)
        dr = New SqlDataAdapter("exec TORVEREX_bodsalidadetalle_buscar @cliente, @empresa, @idbcabeza", Conn)
        dr.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        dr.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        dr.SelectCommand.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        Dim Fuente As New BindingSource
        dt = New DataTable
        dr.Fill(dt)
        Fuente.DataSource = dt
        ' With no row to find, the grid binds straight to the table and the BindingSource is not
        ' used.
        DGVRecursos.DataSource = Fuente.DataSource
        Call Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim index As Integer = Fuente.Find("IdBDetalle", KeyBuscar)
            Fuente.Position = index
            DGVRecursos.DataSource = Fuente
            If index >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the header through TORVEREX_bodsalidacabeza_Grabar, passing the current key, the type
    ''' and every header field. The procedure returns the key and document number in two output
    ''' parameters, which are written back to the form so that later saves, totals, notes and
    ''' approvals use the stored record. On any exception the connection is closed, the full
    ''' exception is shown and WGrabado stays False.
    ''' </summary>
    Private Sub Grabar()

        WGrabado = False
        Try

            Call Abre_Coneccion(False)
            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_bodsalidacabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            'Parametros de procedimiento
            Dim par1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(par1)
            Dim par2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(par2)
            Dim par3 As SqlParameter = New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric key into 0, so a document that has not been saved
            ' yet is sent with key 0.
            par3.Value = Val(TxtIdBCabeza.Text)
            cmd.Parameters.Add(par3)
            Dim par4 As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            par4.Value = TxtObra.Text
            cmd.Parameters.Add(par4)

            Dim par16 As SqlParameter = New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            par16.Value = xTipoBod
            cmd.Parameters.Add(par16)

            Dim par5 As SqlParameter = New SqlParameter("@NroBodObra", SqlDbType.BigInt)
            par5.Value = Val(TxtNroBodObra.Text)
            cmd.Parameters.Add(par5)
            Dim par6 As SqlParameter = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            par6.Value = DTPFEmision.Value
            cmd.Parameters.Add(par6)
            Dim par7 As SqlParameter = New SqlParameter("@digita", SqlDbType.VarChar, 20)
            par7.Value = TxtDigita.Text
            cmd.Parameters.Add(par7)
            Dim par17 As SqlParameter = New SqlParameter("@idrecibe", SqlDbType.BigInt)
            par17.Value = Val(TxtIdRecibe.Text)
            cmd.Parameters.Add(par17)
            Dim par8 As SqlParameter = New SqlParameter("@Notas", SqlDbType.VarChar, 100)
            par8.Value = TxtNotas.Text
            cmd.Parameters.Add(par8)
            Dim par9 As SqlParameter = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            par9.Value = TxtEstado.Text
            cmd.Parameters.Add(par9)
            Dim par11 As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            par11.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(par11)
            Dim par12 As SqlParameter = New SqlParameter("@obradestino", SqlDbType.VarChar, 10)
            par12.Value = TxtObraDestino.Text
            cmd.Parameters.Add(par12)

            ' Output parameters carry the stored key and number back; they are read only after the
            ' call and the connection close below.
            Dim par13 As SqlParameter = New SqlParameter("@IdBCabezaAct", SqlDbType.BigInt)
            par13.Direction = ParameterDirection.Output
            cmd.Parameters.Add(par13)
            Dim par14 As SqlParameter = New SqlParameter("@NroBodObraAct", SqlDbType.BigInt)
            par14.Direction = ParameterDirection.Output
            cmd.Parameters.Add(par14)
            cmd.ExecuteReader()
            Call Cierra_Coneccion()
            ' Writing the returned key into TxtIdBCabeza is what links a newly created header to
            ' later detail dialogs and queries.
            TxtIdBCabeza.Text = par13.Value
            TxtNroBodObra.Text = par14.Value
            ' A successful save always ends in view mode.
            Call Activa_Campos(3)
            WGrabado = True


        Catch ex As Exception

            Call Cierra_Coneccion()
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Validates before saving. A missing author and a missing receiver are each reported, so the
    ''' user may see both messages before the save is skipped. An approved document, or a type 9 or
    ''' 10 document with no second project, stops at the first message.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click


        Dim xValido As Boolean = True

        If TxtDigita.Text = "" Then
            MsgBox("Debe agregar Digita.")
            xValido = False
        End If
        If Val(TxtIdRecibe.Text) = 0 Then
            MsgBox("Debe agregar Recibe.")
            xValido = False
        End If

        ' aEstadoAprobado(2) locks the document: it must be moved out of that state through the
        ' approval dialog first.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If xTipoBod = aTipoBod(9) And TxtObraDestino.Text = "" Then
            MsgBox("Debe especificar Obra Destino para continuar.")
            Exit Sub
        End If

        If xTipoBod = aTipoBod(10) And TxtObraDestino.Text = "" Then
            MsgBox("Debe especificar Obra Origen para continuar.")
            Exit Sub
        End If

        If xValido Then

            'Elimina aprobacion si esta ok
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
            End If
            Call Grabar()
            ' When the save fails, no state history or note is written.
            If Not WGrabado Then
                Exit Sub
            End If

            ' The first successful save records the initial state and a "Crea" note, then switches
            ' to "Editar" so that later saves log "Modifica" instead.
            If MOD_AccionActual = "Nuevo" Then
                Call Graba_Estados(xTipoBod, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
                Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Crea", "Crea " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Modifica", "Modifica " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Clears the form for a new document of the same type. Llena_Campos runs with key 0, so the
    ''' defaults stay unless the header query returns a row for that key; Suma then shows the total
    ''' for key 0.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        TxtIdBCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
        Call Suma()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        ' Editing is refused while the document is approved, as in the save and delete paths.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)

    End Sub

    ''' <summary>
    ''' Deletes the whole document after the approval check and a confirmation. The delete procedure
    ''' takes only the key and the type. The "Elimina" note is written after the delete and uses the
    ''' key still shown in the form, then the form closes.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)
            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_bodsalidacabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim par3 As SqlParameter = New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            par3.Value = Val(TxtIdBCabeza.Text)
            cmd.Parameters.Add(par3)
            Dim par4 As SqlParameter = New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            par4.Value = xTipoBod
            cmd.Parameters.Add(par4)
            cmd.ExecuteReader()
            Call Cierra_Coneccion()
            Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Elimina", "Elimina " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            Me.Close()


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Opens the row-picker dialog that fits the type. Types 8 and 10 use FormBRecursosBodega and
    ''' also receive the receiver id and the other project; type 11 uses FormBRecursosMult3; every
    ''' other type uses FormBRecursosMult. Each dialog gets the header key through
    ''' VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click

        If xTipoBod = aTipoBod(8) Or xTipoBod = aTipoBod(10) Then
            Dim f As New FormBRecursosBodega
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = Val(TxtIdBCabeza.Text)
            VELTEVIK_LlaveActual2 = TxtIdRecibe.Text
            VELTEVIK_LlaveActual3 = xTipoBod
            VELTEVIK_LlaveActual4 = TxtObraDestino.Text
            f.ShowDialog()
        ElseIf xTipoBod = aTipoBod(11) Then
            Dim f As New FormBRecursosMult3
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = Val(TxtIdBCabeza.Text)
            VELTEVIK_LlaveActual2 = xTipoBod
            f.ShowDialog()
        Else
            Dim f As New FormBRecursosMult
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = Val(TxtIdBCabeza.Text)
            VELTEVIK_LlaveActual2 = xTipoBod
            f.ShowDialog()
        End If
        ' After the dialog the total and the grid are refreshed from the database, whatever the
        ' dialog did.
        Call Suma()
        Call Llena_Detalle()
        ' A pending approval is reset and the header saved again even if the dialog changed
        ' nothing, because the form cannot tell whether rows were added.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
            Call Grabar()
        End If

    End Sub

    ''' <summary>
    ''' Multiple-row picking: type 11 uses FormBRecursosMult3 and any other type uses
    ''' FormBRecursosMult2. The grid is not reloaded here; the Activated handler reloads it when
    ''' this form regains focus.
    ''' </summary>
    Private Sub ButtonSelcMultiple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelcMultiple.Click

        If xTipoBod = aTipoBod(11) Then
            Dim f As New FormBRecursosMult3
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = Val(TxtIdBCabeza.Text)
            VELTEVIK_LlaveActual2 = xTipoBod
            f.ShowDialog()
            Call Suma()
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
                Call Grabar()
            End If
        Else

            Dim f As New FormBRecursosMult2
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = Val(TxtIdBCabeza.Text)
            VELTEVIK_LlaveActual2 = xTipoBod
            f.ShowDialog()
            Call Suma()
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
                Call Grabar()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Edits the selected detail row in FormEBodSalidaEdit. FullRowSelect makes the current cell
    ''' selected only when its row is selected, which is what the two checks require.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click

        Dim f As New FormEBodSalidaEdit

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                ' The edited row's id is kept in KeyBuscar so the next grid reload selects and
                ' scrolls back to it.
                KeyBuscar = DGVRecursos.Item("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdBCabeza.Text
                VELTEVIK_LlaveActual3 = xTipoBod
                f.ShowDialog()
                ' Only the first detail change after load writes a "Modif.Rec." note, because the
                ' flag is cleared here.
                If WModif_Detalle Then
                    Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Call Suma()
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
                    Call Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected detail row by its IdBDetalle after a confirmation.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                KeyBuscar = DGVRecursos.Item("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Call Abre_Coneccion(False)
                Dim cmd As SqlCommand = New SqlCommand("TORVEREX_bodsalidadetalle_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim par8 As SqlParameter = New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
                par8.Value = DGVRecursos.Item("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(par8)
                ' A failed delete is reported and ends here; the note, reload and approval reset
                ' below run only after a delete.
                Try
                    cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Call Cierra_Coneccion()
                    Exit Sub
                End Try
                Call Cierra_Coneccion()
                If WModif_Detalle Then
                    Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                ' Llena_Campos reloads the header and then the grid. KeyBuscar still holds the
                ' deleted id, so Find returns -1 and no row is scrolled to.
                Call Llena_Campos()
                Call Suma()
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores("Salidas de Bodega", Val(TxtIdBCabeza.Text))
                    Call Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    ''' <summary>
    ''' Picks the receiving person from FormBPersonas, limited to current people ("Si") under the
    ''' "Empleado S/Obra" key. The return globals are cleared first, so if the dialog leaves them
    ''' untouched the receiver becomes 0 and blank, which ButtonGrabar then rejects.
    ''' </summary>
    Private Sub ButtonAyudaRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecibe.Click

        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado S/Obra"
        VELTEVIK_LlaveActual3 = ""
        f.ComboVigente.Text = "Si"
        f.ComboVigente.Enabled = False
        f.ShowDialog()
        TxtIdRecibe.Text = VELTEVIK_varnum1
        TxtRecibe.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Opens the audit-note list for this type and key in edit mode.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click

        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoBod
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the attachments for this document. The edit and delete rights are worked out from
    ''' permission levels 3 and 4 and passed as "Si" or "No".
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click

        Dim f As New FormEAdjuntos
        Dim xTipoUsr As String = ""

        ' A type with no branch here passes an empty code to Valida_Usuario.
        If xTipoBod = aTipoBod(0) Then
            xTipoUsr = "F1"
        ElseIf xTipoBod = aTipoBod(1) Then
            xTipoUsr = "F2"
        ElseIf xTipoBod = aTipoBod(2) Then
            xTipoUsr = "F3"
        ElseIf xTipoBod = aTipoBod(3) Then
            xTipoUsr = "F5"
        ElseIf xTipoBod = aTipoBod(4) Then
            xTipoUsr = "F5"
        ElseIf xTipoBod = aTipoBod(5) Then
            xTipoUsr = "F4"
        ElseIf xTipoBod = aTipoBod(6) Then
            xTipoUsr = "F4"
        ElseIf xTipoBod = aTipoBod(7) Then
            xTipoUsr = "F6"
        ElseIf xTipoBod = aTipoBod(8) Then
            xTipoUsr = "F6"
        ElseIf xTipoBod = aTipoBod(9) Then
            xTipoUsr = "F7"
        ElseIf xTipoBod = aTipoBod(10) Then
            xTipoUsr = "F8"
        ElseIf xTipoBod = aTipoBod(11) Then
            xTipoUsr = "F5"
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoBod
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        f.MOD_EDITA = IIf(Valida_Usuario(xTipoUsr, 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario(xTipoUsr, 4), "Si", "No")
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Submits the document for approval unless it is already approved.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        ' Approvers are recorded and emailed, then the state is set to pending. If
        ' Llena_EstadoAprobado for the session project VELTEVIK_Obra returns approved, the state is set
        ' to approved directly.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text, xTipoBod, Val(TxtIdBCabeza.Text), 0)
            Envia_Email_Aprobadores(TxtObra.Text, "Salidas de Bodega", "Salidas de Bodega", TxtNroBodObra.Text, Val(TxtIdBCabeza.Text))
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Salidas de Bodega") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' The first send moves the document from the initial state aEstadoDoc(0) to aEstadoDoc(1)
        ' and records that in the state history.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(xTipoBod, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
        End If
        ' The save stores the new approval and document states. The "Envia" note is written
        ' whatever the result of the save.
        Call Grabar()
        Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Envia", "Envia mail Aprobadores " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")

    End Sub

    ''' <summary>
    ''' Opens the document-state history for this type, key and document number.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click

        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoBod
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        f.ShowDialog()


    End Sub

    ''' <summary>
    ''' Lets the user change the approval state in FormEEstadosAprob. VELTEVIK_LlaveActual4 is "No"
    ''' when the document state is "Terminado" (compared case-insensitively) and "Si" otherwise. The
    ''' chosen state comes back in VELTEVIK_varstr1, which is cleared before the dialog opens.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click

        Dim f As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoBod
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        f.ShowDialog()
        ' An empty VELTEVIK_varstr1 means the dialog returned no state, so nothing is saved or logged.
        If VELTEVIK_varstr1 <> "" Then
            ' The header is saved and a note logged only when the returned state differs from the
            ' current one.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Call Grabar()
                Call Graba_Notas(xTipoBod, Val(TxtIdBCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & xTipoBod & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Looks up the logged-in user in TORVEREX_admin_usuarios_Editar and uses their name as the
    ''' author. A missing user row leaves TxtDigita as it was.
    ''' </summary>
    Private Sub Llena_Solicita()
        Call Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandText = "exec TORVEREX_admin_usuarios_Editar @cliente, @usuario"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@usuario", VELTEVIK_Usuario)
        cmd.Connection = Conn
        Dim rd As SqlDataReader = cmd.ExecuteReader
        If rd.Read Then
            TxtDigita.Text = IIf(DBNull.Value.Equals(rd.Item("Nombre")), "", rd.Item("Nombre"))
        End If
        rd.Close()
        Call Cierra_Coneccion()
        ' Llena_Solicita also reloads the detail rows, using whatever key is in TxtIdBCabeza at
        ' that moment.
        Call Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Prints the document with a Crystal report chosen by type group: 3 and 4, 5 and 6, 7 and 8, 9
    ''' and 10. Any other type disposes the report and returns without printing.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim mrpt As ReportDocument = New ReportDocument
        Dim xtabla As Table
        Dim connectionInfo As New ConnectionInfo
        Dim xForm As New FormInformes

        If xTipoBod = aTipoBod(3) Or xTipoBod = aTipoBod(4) Then
            mrpt.Load(VELTEVIK_RutaInformes + "\Imp_BodSalida.rpt")
        ElseIf xTipoBod = aTipoBod(5) Or xTipoBod = aTipoBod(6) Then
            mrpt.Load(VELTEVIK_RutaInformes + "\Imp_BodSalidaDescuento.rpt")
        ElseIf xTipoBod = aTipoBod(7) Or xTipoBod = aTipoBod(8) Then
            mrpt.Load(VELTEVIK_RutaInformes + "\Imp_BodSalidaPrestamo.rpt")
        ElseIf xTipoBod = aTipoBod(9) Or xTipoBod = aTipoBod(10) Then
            mrpt.Load(VELTEVIK_RutaInformes + "\Imp_BodSalidaTransferencia.rpt")
        Else
            mrpt.Dispose()
            Exit Sub
        End If

        ' Logon details are applied to every table, and each table location is rewritten to
        ' database.dbo.table, so the report reads from the session database instead of the one
        ' saved in the .rpt file.
        mrpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        For Each xtabla In mrpt.Database.Tables
            With connectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim tableLogonInfo As TableLogOnInfo = xtabla.LogOnInfo
            tableLogonInfo.ConnectionInfo = connectionInfo
            xtabla.ApplyLogOnInfo(tableLogonInfo)
            xtabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            xtabla.Location = VELTEVIK_Conn_bdatos + ".dbo." + xtabla.Name
        Next

        mrpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        mrpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ' The report is filtered by client, company and the current header key.
        mrpt.SetParameterValue("@IdBCabeza", TxtIdBCabeza.Text)
        xForm.CrystalReportViewer1.ReportSource = mrpt
        xForm.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after it has been viewed.
        mrpt.Close()
        mrpt.Dispose()

    End Sub

    ''' <summary>
    ''' Picks the other project for types 9 and 10 from FormBObras. VELTEVIK_varstr1 is cleared
    ''' first, so a dialog that returns nothing empties the field.
    ''' </summary>
    Private Sub ButtonAyudaObraDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObraDestino.Click

        Dim f As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtObraDestino.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Shows the total for the current key from TORVEREX_bodsalidacabeza_Suma. A missing row or a
    ''' null total both give 0.
    ''' </summary>
    Private Sub Suma()

        Call Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandText = "exec TORVEREX_bodsalidacabeza_Suma @idbcabeza"
        cmd.Parameters.AddWithValue("@idbcabeza", TxtIdBCabeza.Text)
        cmd.Connection = Conn
        Dim rd As SqlDataReader = cmd.ExecuteReader
        If rd.Read Then
            TxtValorTotal.Text = IIf(DBNull.Value.Equals(rd.Item("Total")), "0", rd.Item("Total"))
        Else
            TxtValorTotal.Text = 0
        End If
        rd.Close()
        Call Cierra_Coneccion()
        ' The total is parsed back and formatted with two decimals and group separators for the
        ' current culture; for example, 1234.5 shows as 1,234.50 under en-US.
        TxtValorTotal.Text = (CDbl(TxtValorTotal.Text)).ToString("N2")

    End Sub

    ''' <summary>
    ''' Opens the help window without blocking, passing this form's name as the topic key.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEBodSalida"
        f.Show()
    End Sub

    ''' <summary>
    ''' Reads the session project's ControlCostosNV flag. "Si" shows grid columns 8 and 9 and hides
    ''' 10, 11 and 13; any other value, or a null that becomes "No", does the reverse. If the
    ''' project row is missing, the designer's column visibility stays as it is.
    ''' </summary>
    Private Sub activa_panel()

        Call Abre_Coneccion(False)
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandText = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
        cmd.Connection = Conn
        Dim rd As SqlDataReader = cmd.ExecuteReader
        If rd.Read Then
            If IIf(DBNull.Value.Equals(rd.Item("ControlCostosNV")), "No", rd.Item("ControlCostosNV")) = "Si" Then
                ' Columns here are chosen by position, not by name, so adding or reordering grid
                ' columns changes which ones these lines show or hide.
                DGVRecursos.Columns(8).Visible = True
                DGVRecursos.Columns(9).Visible = True
                DGVRecursos.Columns(10).Visible = False
                DGVRecursos.Columns(11).Visible = False
                DGVRecursos.Columns(13).Visible = False
            Else
                DGVRecursos.Columns(8).Visible = False
                DGVRecursos.Columns(9).Visible = False
                DGVRecursos.Columns(10).Visible = True
                DGVRecursos.Columns(11).Visible = True
                DGVRecursos.Columns(13).Visible = True
            End If
        End If
        rd.Close()
        Call Cierra_Coneccion()

    End Sub


    End Class
