' Edits one resource request: loading its header and lines from stored procedures, saving the
' header, and opening child dialogs that add, edit, delete or close lines. Data moves between this
' form and its dialogs through shared VELTEVIK_* globals, so each dialog's inputs are set just
' before ShowDialog and results are read right after it. After any line change, a request whose
' approval is pending has its approval state reset and its approvers cleared before the header is
' saved again. Activa_Campos sets which controls are enabled in three modes, and Llena_Campos
' reloads the header and lines after nearly every action. Option Compare Text makes every string
' "=" here case-insensitive, so "fp" matches "FP" and "si" matches "Si".
Option Compare Text
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
''' <summary>
''' Edits one resource request: its header plus its lines. The caller sets VELTEVIK_AccionActual and
''' VELTEVIK_LlaveActual before showing the form, and child dialogs get their inputs through the
''' VELTEVIK_Llave* globals.
''' </summary>
Public Class FormECompraSR
    ''' <summary>
    ''' Holds the current action. The code sets it to "Nuevo", "Editar" or the caller's value, and
    ''' "DesdeStockCritico" starts the automatic creation path in Load.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdSDetalle of the line to select after a reload; 0 means no line is selected, and
    ''' Llena_Detalle then skips the search.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' When True, the next line change writes one "Modif.Rec." note and sets it to False. Only Load
    ''' sets it back to True in this class, so it writes at most one such note per opening.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Value of the "ComprasFP" option. "Si" locks the mode combo while creating and always enables
    ''' the new-line button.
    ''' </summary>
    Public xcomprafp As String

    ''' <summary>
    ''' Lines to add when the action is "DesdeStockCritico". Load reads it only on that path and
    ''' clears it afterwards, so its rows must be filled before the form loads.
    ''' </summary>
    Public TablaRecurso2 As New DataTable()

    Private Sub FormECompraSR_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

    End Sub
    Private Sub FormECompraSR_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Load reads the shared action and key first, because Inicia_campos and Llena_Campos depend on
    ''' TxtIdSCabeza holding the key.
    ''' </summary>
    Private Sub FormECompraSR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdSCabeza.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0

        WModif_Detalle = True

        ' Inicia_campos runs before the stock-critical branch so that Grabar on that path saves
        ' default values (work, dates, requester) as well as the forced mode and description.
        Inicia_campos()
        If MOD_AccionActual = "DesdeStockCritico" Then

            ' Index 1 is "FP-Fuera de Ppto.", as listed in Inicia_campos. The request created from
            ' critical stock is therefore saved as out of budget.
            ComboModoSR.SelectedIndex = 1
            TxtDescripcion.Text = "Solicitud de Recurso desde Stock Crítico"
            Grabar()
            ' Lines are written only when Grabar returned a nonzero Id. If saving the header
            ' failed, Grabar shows the error and the Id stays 0.
            If Val(TxtIdSCabeza.Text) <> 0 Then GrabarDetalleDestoSC()
            TablaRecurso2.Clear()
        End If
        Llena_Campos()

        ' A saved request opens in view mode (3) and an unsaved one in creation mode (1). Val
        ' gives 0 for an empty or non-numeric key.
        If Val(TxtIdSCabeza.Text) <> 0 Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)

        End If

    End Sub
    ''' <summary>
    ''' Resets the header to defaults. Its call to Llena_Solicita also loads the grid for whatever
    ''' key is in TxtIdSCabeza at that point.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNroSRObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtEstadoSR.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ' The list is cleared before the two modes are added, so calling this again from
        ' ButtonNuevo does not add duplicates. Code elsewhere reads only the first two letters,
        ' "SP" or "FP".
        ComboModoSR.Items.Clear()

        ComboModoSR.Items.Add("SP-Según Ppto.")
        ComboModoSR.Items.Add("FP-Fuera de Ppto.")

        ComboModoSR.SelectedIndex = 0
        xcomprafp = Lee_Opciones("ComprasFP")
        Llena_Solicita()

        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False


        ' The charge controls show only for the one client code tested here. For other clients,
        ' the charge fields still go to Grabar with their empty or 0 values.
        If VELTEVIK_Cliente <> "JALSARIX" Then
            PictureRef.Visible = False
            Label9.Visible = False
            Label10.Visible = False
            ComboTipoCargo.Visible = False
            TxtNroCargo.Visible = False
            ButtonAyudaCargo.Visible = False
        Else
            PictureRef.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            ComboTipoCargo.Visible = True
            TxtNroCargo.Visible = True
            ButtonAyudaCargo.Visible = True

        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' Sets enabled states for mode 1 (creating: only the header and Grabar), mode 2 (editing the
    ''' saved header and lines) or mode 3 (viewing). The delete, new, edit, terminate and send
    ''' buttons follow Valida_Usuario permissions 2, 3 and 4. With any other n, only the button
    ''' updates at the end run.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then   'por grabar
            If xcomprafp = "Si" Then
                ComboModoSR.Enabled = False
            Else
                ComboModoSR.Enabled = True
            End If
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonCuadro.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonTerminarSR.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then  'grabado puede modificar
            ComboModoSR.Enabled = False
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("D1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("D1", 4)
            ButtonTerminarSR.Enabled = False
            ButtonImprimir.Enabled = True
            ButtonCuadro.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then  'se puede modificar
            ComboModoSR.Enabled = False
            PanelCabeza.Enabled = False
            ' In view mode the lines stay editable only while the action is "Nuevo".
            ' ButtonGrabar_Click calls Grabar, which enters mode 3, before it switches the action
            ' to "Editar", so a newly created request keeps its lines editable.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False) 'si es una solicitud nueva deja editar las lineas
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("D1", 2)
            ButtonEditar.Enabled = Valida_Usuario("D1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("D1", 4)
            ButtonTerminarSR.Enabled = Valida_Usuario("D1", 3)
            ButtonImprimir.Enabled = True
            ButtonCuadro.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("D1", 3)
            LblAccion.Text = "Vista"

        End If

        'Activa Botones
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If
        ' The same terminate button reads "Pendiente" when the request is already terminated, and
        ' the click handler runs the same procedure in both cases.
        If TxtEstadoSR.Text = aEstadoDoc(2) Then
            ButtonTerminarSR.Text = "Pendiente"
        Else
            ButtonTerminarSR.Text = "Terminar"
        End If
        ' Example: with option "No" and mode "SP-Según Ppto.", the new-line button is disabled;
        ' with "FP-Fuera de Ppto." it is enabled whatever the option holds.
        If xcomprafp = "Si" Or Mid(ComboModoSR.Text, 1, 2) = "FP" Then
            ButtonRecNueva.Enabled = True
        Else
            ButtonRecNueva.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reloads the header and then the lines, but only for a nonzero key; with key 0 the form keeps
    ''' its current values.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim Dr As SqlDataReader

        If Val(TxtIdSCabeza.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim dtcmd As New SqlCommand

            dtcmd.CommandText = String.Format("exec TORVEREX_compsrcabeza_editar @cliente,@empresa,@idscabeza")
            dtcmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            dtcmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            dtcmd.Parameters.AddWithValue("@idscabeza", TxtIdSCabeza.Text)
            dtcmd.Connection = Conn
            Dr = dtcmd.ExecuteReader
            If Dr.Read Then
                TxtObra.Text = IIf(DBNull.Value.Equals(Dr("Obra")) = True, "", Dr("Obra"))
                TxtNroSRObra.Text = IIf(DBNull.Value.Equals(Dr("NroSRObra")) = True, "0", Dr("NroSRObra"))
                ' A null date becomes "01/01/1900". Day and month are equal, so CDate gives 1
                ' January 1900 whichever order the culture uses.
                DTPFEmision.Value = CDate(IIf(DBNull.Value.Equals(Dr("FEmision")) = True, "01/01/1900", Dr("FEmision")))
                DTPFechaVence.Value = CDate(IIf(DBNull.Value.Equals(Dr("FechaVence")) = True, "01/01/1900", Dr("FechaVence")))
                TxtSolicita.Text = IIf(DBNull.Value.Equals(Dr("Solicita")) = True, "", Dr("Solicita"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(Dr("Descripcion")) = True, "", Dr("Descripcion"))
                TxtEstadoSR.Text = IIf(DBNull.Value.Equals(Dr("EstadoSR")) = True, "", Dr("EstadoSR"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Dr("EstadoAprobado")) = True, "", Dr("EstadoAprobado"))
                ' Only a stored "FP" selects out of budget. Null, empty or any other value shows
                ' the in-budget entry.
                If IIf(DBNull.Value.Equals(Dr("ModoSR")) = True, "", Dr("ModoSR")) = "FP" Then
                    ComboModoSR.Text = "FP-Fuera de Ppto."
                Else
                    ComboModoSR.Text = "SP-Según Ppto."
                End If
                ComboTipoCargo.Text = IIf(DBNull.Value.Equals(Dr("TipoCargo")) = True, "", Dr("TipoCargo"))
                ' Null charge number and Id show as 0, so Val in Grabar sends 0 back for them.
                TxtNroCargo.Text = IIf(DBNull.Value.Equals(Dr("NroCargo")) = True, 0, Dr("NroCargo"))
                TxtIdCargo.Text = IIf(DBNull.Value.Equals(Dr("IdCargo")) = True, 0, Dr("IdCargo"))
            End If
            Dr.Close()

            Cierra_Coneccion()

            Llena_Detalle()
        End If
    End Sub
    ''' <summary>
    ''' Binds the grid to a fresh DataTable on each call, replacing the earlier rows, and scrolls
    ''' back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        Dim Dl As New SqlDataAdapter("exec TORVEREX_compsrdetalle_buscar @cliente,@empresa,@idscabeza", Conn)
        Dl.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Dl.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dl.SelectCommand.Parameters.AddWithValue("@idscabeza", TxtIdSCabeza.Text)
        Dim Bs As New BindingSource
        Dim Rs As New DataTable()

        Dl.Fill(Rs)
        Bs.DataSource = Rs
        DGVRecursos.DataSource = Bs.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the line is gone, for example after it was deleted. The scroll
            ' is then skipped so an invalid row index is never set.
            Dim i As Integer = Bs.Find("IdSDetalle", KeyBuscar)
            Bs.Position = i
            DGVRecursos.DataSource = Bs
            If i >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub
    ''' <summary>
    ''' Saves the header through TORVEREX_compsrcabeza_Grabar and reads back the Id and the per-work
    ''' number from two output parameters. Every caller depends on TxtIdSCabeza holding the stored
    ''' Id afterwards. Any error is shown in a message box instead of being thrown, and it leaves
    ''' the text boxes unchanged.
    ''' </summary>
    Private Sub Grabar()

        Dim Cmd As SqlCommand
        Dim Prm As SqlParameter
        Dim xidscabeza As SqlParameter
        Dim xnrosrobra As SqlParameter
        Try

            Abre_Coneccion(False)
            Cmd = New SqlCommand("TORVEREX_compsrcabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Prm = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@idscabeza", SqlDbType.BigInt)
            ' Val turns the text key into a number. A new request sends 0, and the Id to keep
            ' comes back in @IdSCabezaAct.
            Prm.Value = Val(TxtIdSCabeza.Text)
            Cmd.Parameters.Add(Prm)


            Prm = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            Prm.Value = TxtObra.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@nrosrobra", SqlDbType.BigInt)
            Prm.Value = Val(TxtNroSRObra.Text)
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            Prm.Value = DTPFEmision.Value
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            Prm.Value = DTPFechaVence.Value
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            Prm.Value = TxtSolicita.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Prm.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@EstadoSR", SqlDbType.VarChar, 20)
            Prm.Value = TxtEstadoSR.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Prm.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@ModoSR", SqlDbType.VarChar, 2)
            ' Example: "FP-Fuera de Ppto." sends "FP", which fits the two-character parameter.
            Prm.Value = Mid(ComboModoSR.Text, 1, 2)  'Recupera las dos primeras letras SP o FP
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@TipoCargo", SqlDbType.VarChar, 20)
            Prm.Value = ComboTipoCargo.Text
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@NroCargo", SqlDbType.BigInt)
            Prm.Value = Val(TxtNroCargo.Text)
            Cmd.Parameters.Add(Prm)

            Prm = New SqlParameter("@IdCargo", SqlDbType.BigInt)
            Prm.Value = Val(TxtIdCargo.Text)
            Cmd.Parameters.Add(Prm)


            xidscabeza = New SqlParameter("@IdSCabezaAct", SqlDbType.BigInt)
            xidscabeza.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(xidscabeza)

            xnrosrobra = New SqlParameter("@NroSRObraAct", SqlDbType.BigInt)
            xnrosrobra.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(xnrosrobra)

            ' The inner Finally closes the connection even when the procedure fails, and the outer
            ' Catch then reports the error.
            Try
                Cmd.ExecuteReader()
            Finally
                Cierra_Coneccion()
            End Try

            'coloca el Id 
            TxtIdSCabeza.Text = xidscabeza.Value
            TxtNroSRObra.Text = xnrosrobra.Value
            ' Each successful save puts the form in view mode; on failure the mode stays as it
            ' was.
            Call Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Terminated or approved requests cannot be saved. A pending approval is cancelled before
    ''' saving, so a changed request has to be sent again for approval.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtEstadoSR.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Dim atendido As Boolean = True

        If atendido Then
            'si cambiaba de ppto fp a sp
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then 'pendiente
                If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text))
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores("S.Recursos", Val(TxtIdSCabeza.Text))
                End If
            End If
            Grabar()
            ' Stops when the save did not produce an Id, so no note or state is logged for a
            ' request that does not exist.
            If Val(TxtIdSCabeza.Text) = 0 Then Exit Sub

            ' The first save of a new request logs its initial state and a "Crea" note and then
            ' switches to "Editar", so later saves log "Modifica" instead.
            If MOD_AccionActual = "Nuevo" Then
                'graba nota del estado 
                Graba_Estados("S.Recursos", Val(TxtIdSCabeza.Text), "Estado", TxtEstadoSR.Text)
                Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Crea", "Crea Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                'graba nota del detalle
                Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Modifica", "Modifica Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Needs a selected work. Setting the key to 0 before Inicia_campos makes the grid load for key
    ''' 0, and Llena_Campos then leaves the defaults alone.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If

        TxtIdSCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Call Inicia_campos()

        Call Llena_Campos()
        Call Activa_Campos(1)
    End Sub
    ''' <summary>
    ''' Only changes the enabled controls to mode 2; nothing is saved until ButtonGrabar is clicked.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoSR.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)


    End Sub
    ''' <summary>
    ''' The checks run in this order: terminated, approved, any line with purchases, then
    ''' confirmation. Only then is the header deleted.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoSR.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If Chequea_Lineas() = False Then
            MsgBox("Documento con compras. Debe eliminarlas para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compsrcabeza_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim P1 As New SqlParameter("@idscabeza", SqlDbType.BigInt)
            P1.Value = Val(TxtIdSCabeza.Text)
            Cmd.Parameters.Add(P1)
            Cmd.ExecuteReader()
            Cierra_Coneccion()

            ' The note uses the Id still shown in the form, so it is written after the delete
            ' succeeds and before the form closes.
            Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Elimina", "Elimina Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when no line of this request has a nonzero CantCompra, including when it has no
    ''' lines at all; False means at least one line has purchases.
    ''' </summary>
    Private Function Chequea_Lineas() As Boolean
        Dim Dr As SqlDataReader

        Abre_Coneccion(False)
        Dim dtcmd As New SqlCommand
        dtcmd.CommandText = String.Format("select IdSDetalle from compsrdetalle where IdSCabeza=@idscabeza and CantCompra<>0")
        dtcmd.Parameters.AddWithValue("@idscabeza", TxtIdSCabeza.Text)
        dtcmd.Connection = Conn
        Dr = dtcmd.ExecuteReader

        If Dr.Read Then
            Chequea_Lineas = False
        Else
            Chequea_Lineas = True
        End If
        Dr.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Opens the multi-line dialog with the header Id and the full mode text. When it closes, it
    ''' logs the change, resets a pending approval and reloads.
    ''' </summary>
    Private Sub Nueva_Linea()

        Dim OForm As New FormECompraSREditMult

        VELTEVIK_AccionActual = "Seleccionar"
        ' Key 0 and action "Seleccionar" tell the dialog it is adding lines; LlaveActual2 links
        ' them to this header.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdSCabeza.Text

        VELTEVIK_LlaveActual3 = ComboModoSR.Text

        OForm.ShowDialog()


        If WModif_Detalle Then
            Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
            WModif_Detalle = False
        End If

        ' A change to the lines invalidates a pending approval. The state goes back to the first
        ' aEstadoAprobado entry, the approvers for the current mode are deleted, and Grabar saves
        ' the new state.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores(aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text))
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("S.Recursos", Val(TxtIdSCabeza.Text))
            End If

            Grabar()


        End If

        ' The reload runs whether or not anything changed, so the grid always shows what the
        ' dialog saved.
        Call Llena_Campos()


    End Sub
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub
    ''' <summary>
    ''' Edits the selected line in a single-line dialog. KeyBuscar is set first so that the final
    ''' reload scrolls back to that line.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click

        Dim OForm As New FormECompraSREdit

        ' With FullRowSelect and MultiSelect off, a selected current cell means exactly one whole
        ' row is selected.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdSCabeza.Text

                VELTEVIK_LlaveActual3 = ComboModoSR.Text

                OForm.ShowDialog()

                If WModif_Detalle Then
                    Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                        TxtEstadoAprobado.Text = aEstadoAprobado(0)
                        ButtonAprobado.Enabled = False
                        Borra_Aprobadores(aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text))
                    Else
                        TxtEstadoAprobado.Text = aEstadoAprobado(0)
                        ButtonAprobado.Enabled = False
                        Borra_Aprobadores("S.Recursos", Val(TxtIdSCabeza.Text))
                    End If

                    Grabar()
                End If

                Call Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub
    ''' <summary>
    ''' A line with purchases (CantCompra not 0) cannot be deleted. Otherwise the delete procedure
    ''' runs, the change is logged and the grid reloads before a pending approval is reset.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                If DGVRecursos("CantCompra", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Then
                    MsgBox("Registro con Compras. Debe eliminarlas para continuar.")
                    Exit Sub
                Else
                    KeyBuscar = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    Dim Cmd = New SqlCommand("TORVEREX_compsrdetalle_Eliminar", Conn)

                    Cmd.CommandType = CommandType.StoredProcedure

                    Dim Prm As New SqlParameter("@idsdetalle", SqlDbType.BigInt)
                    Prm.Value = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(Prm)

                    ' On error the connection is closed and the handler leaves before the note,
                    ' the reload and the approval reset.
                    Try
                        Cmd.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                        Cierra_Coneccion()
                        Exit Sub
                    End Try

                    Cierra_Coneccion()
                    If WModif_Detalle Then
                        Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
                        WModif_Detalle = False
                    End If

                    ' Here the reload runs before the approval check, so the check sees the state
                    ' just read from the database rather than the state on screen.
                    Call Llena_Campos()

                    If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then 'pendiente
                        If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                            TxtEstadoAprobado.Text = aEstadoAprobado(0)
                            ButtonAprobado.Enabled = False
                            Borra_Aprobadores(aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text))
                        Else
                            TxtEstadoAprobado.Text = aEstadoAprobado(0)
                            ButtonAprobado.Enabled = False
                            Borra_Aprobadores("S.Recursos", Val(TxtIdSCabeza.Text))
                        End If
                        Grabar()
                    End If
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Opens the notes log for this request, keyed by "S.Recursos" and the numeric Id. The two
    ''' unused keys are cleared so the dialog does not see values left from earlier dialogs.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click

        Dim OForm As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Recursos"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        OForm.ShowDialog()

    End Sub
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim OForm As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Recursos"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCabeza.Text)
        ' The attachments dialog gets "Si" or "No" flags from permission 3 (edit) and permission 4
        ' (delete).
        OForm.MOD_EDITA = IIf(Valida_Usuario("D1", 3) = True, "Si", "No")
        OForm.MOD_ELIMINA = IIf(Valida_Usuario("D1", 4) = True, "Si", "No")
        OForm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Registers approvers for the current mode, emails them and marks approval pending. If
    ''' Llena_EstadoAprobado already reports approved, the state is approved at once. A request
    ''' still in its first document state moves to the second, and the header is saved with a note.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoSR.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        ' An approved request cannot be sent again; it must be unapproved first.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then  'Si el Documento no esta aprobado
            If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                Graba_Aprobadores(TxtObra.Text, aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text), 0)
                Envia_Email_Aprobadores(TxtObra.Text, aTipoDocAprobadores(17), "Solicitud de Recurso", TxtNroSRObra.Text, Val(TxtIdSCabeza.Text))
                TxtEstadoAprobado.Text = aEstadoAprobado(1) 'pendiente
                'si cambio el estado de aprobado de todas las obras que aporta 
                If Llena_EstadoAprobado(VELTEVIK_Obra, aTipoDocAprobadores(17)) = aEstadoAprobado(2) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ButtonAprobado.Enabled = True
            Else
                Graba_Aprobadores(TxtObra.Text, "S.Recursos", Val(TxtIdSCabeza.Text), 0)
                Envia_Email_Aprobadores(TxtObra.Text, "S.Recursos", "Solicitud de Recurso", TxtNroSRObra.Text, Val(TxtIdSCabeza.Text))
                TxtEstadoAprobado.Text = aEstadoAprobado(1) 'pendiente
                'si cambio el estado de aprobado de todas las obras que aporta 
                If Llena_EstadoAprobado(VELTEVIK_Obra, "Solicitud de Recurso") = aEstadoAprobado(2) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ButtonAprobado.Enabled = True
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        ' Only the first document state moves forward, and that change is logged. Requests that
        ' are already further along keep their state.
        If TxtEstadoSR.Text = aEstadoDoc(0) Then
            TxtEstadoSR.Text = aEstadoDoc(1)
            Graba_Estados("S.Recursos", Val(TxtIdSCabeza.Text), "Estado", TxtEstadoSR.Text)
        End If

        ' Grabar stores the new approval and document states; without it they would exist only on
        ' screen.
        Grabar()
        Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Envia", "Envia mail Aprobadores Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")

    End Sub
    ''' <summary>
    ''' Picks the approved or unapproved report layout, falls back to the file without the suffix
    ''' when the localized file is missing, points every report table at the configured database and
    ''' passes the header keys as parameters.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim crReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Oform = New FormInformes

        Dim Objeto As String
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            ' The suffix comes from VELTEVIK_SiglaInternet: ".CL" (any case) gives none, and any other
            ' value has its dots turned into underscores. Example: ".pe" gives
            ' "\Imp_SRecursoCF_pe.rpt" when approved and "\Imp_SRecurso_pe.rpt" otherwise.
            Objeto = VELTEVIK_RutaInformes & "\Imp_SRecursoCF" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        Else
            Objeto = VELTEVIK_RutaInformes & "\Imp_SRecurso" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        End If
        ' Example: with ".pe", a missing "\Imp_SRecurso_pe.rpt" becomes "\Imp_SRecurso.rpt". With
        ' ".CL" the name has no suffix, the text searched for is not found, and the path stays the
        ' same.
        If File.Exists(Objeto) = False Then
            Objeto = Replace(Objeto, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        'Carga Reporte
        crReportDocument.Load(Objeto)
        crReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' The logon is set on each table, not only on the document, and each Location is rewritten
        ' to database.dbo.table so that every table reads from the configured database.
        For Each table In crReportDocument.Database.Tables
            Dim tableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            tableLogonInfo.ConnectionInfo = myConnectionInfo
            table.ApplyLogOnInfo(tableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos + ".dbo." + table.Name
        Next

        crReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        crReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        crReportDocument.SetParameterValue("@IdSCabeza", TxtIdSCabeza.Text)

        Oform.CrystalReportViewer1.ReportSource = crReportDocument
        Oform.ShowDialog()


    End Sub
    ''' <summary>
    ''' Opens the document state history, passing the request Id and its per-work number.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim OForm As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Recursos"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroSRObra.Text)
        OForm.ShowDialog()


    End Sub
    ''' <summary>
    ''' Opens the approval dialog under the approver type for the current mode. LlaveActual4 is "No"
    ''' when the document text is "Terminado" and "Si" otherwise.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click

        Dim OForm As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
            VELTEVIK_LlaveActual = aTipoDocAprobadores(17)
        Else
            VELTEVIK_LlaveActual = "S.Recursos"
        End If
        VELTEVIK_LlaveActual2 = Val(TxtIdSCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroSRObra.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoSR.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        OForm.ShowDialog()
        ' The dialog returns the new approval state in VELTEVIK_varstr1. An empty value means nothing
        ' was chosen, so the state is re-read from the database under "S.Recursos".
        If VELTEVIK_varstr1 = "" Then
            TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, "S.Recursos", CLng(TxtIdSCabeza.Text))
        Else
            ' The header is saved and a note written only when the returned state differs from the
            ' shown one, so choosing the same state writes nothing.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads the work budget of VELTEVIK_Obra and passes its Id, the header Id and the two-letter mode
    ''' to the multi-select dialog.
    ''' </summary>
    Private Sub ButtonLlenarPptoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarPptoMult.Click

        ' Reads the budget Id before opening the dialog; without a matching work row the dialog
        ' does not open.
        Dim Oform As New FormBRecursosPresupuestoSRMult
        Dim Dr As SqlDataReader
        Dim IdPptoTrabajo As Long


        'lee el presupuesto de trabajo
        Abre_Coneccion(False)
        Dim dtcmd As New SqlCommand
        dtcmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        dtcmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        dtcmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        dtcmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
        dtcmd.Connection = Conn
        Dr = dtcmd.ExecuteReader


        If Dr.Read Then
            ' A work without a budget gives 0, and the dialog still opens with that value.
            IdPptoTrabajo = IIf(DBNull.Value.Equals(Dr("IdPptoTrabajo")) = True, 0, Dr("IdPptoTrabajo"))
            Dr.Close()
            Cierra_Coneccion()
        Else
            Dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro " & VELTEVIK_NombreCR.Trim & ".", MsgBoxStyle.OkOnly)
            Exit Sub

        End If


        'IdPptoTrabajo = PPTO TRABAJO
        VELTEVIK_LlaveActual = IdPptoTrabajo  'cabeza del ppto de trabajo
        VELTEVIK_LlaveActual2 = TxtIdSCabeza.Text
        ' This dialog gets only the two letters, while the line dialogs get the full mode text.
        VELTEVIK_LlaveActual3 = Mid(ComboModoSR.Text, 1, 2)  '2 LETRAS FP/SP
        VELTEVIK_AccionActual = "Seleccionar"

        Oform.ShowDialog()

        ' The same pending-approval reset as after the line dialogs, because lines may have been
        ' added from the budget.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            If Mid(ComboModoSR.Text, 1, 2) = "FP" Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores(aTipoDocAprobadores(17), Val(TxtIdSCabeza.Text))
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("S.Recursos", Val(TxtIdSCabeza.Text))
            End If


            Grabar()

        End If

        Llena_Campos()

    End Sub
    ''' <summary>
    ''' Sets the requester to the name of the current user. Because it is called from Inicia_campos,
    ''' it is also where the grid is first filled.
    ''' </summary>
    Private Sub Llena_Solicita()
        Dim Dr2 As SqlDataReader

        Abre_Coneccion(False)
        Dim dtcmd1 As New SqlCommand
        dtcmd1.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @cliente,@usuario")
        dtcmd1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        dtcmd1.Parameters.AddWithValue("@usuario", VELTEVIK_Usuario)
        dtcmd1.Connection = Conn
        Dr2 = dtcmd1.ExecuteReader

        If Dr2.Read() Then
            TxtSolicita.Text = IIf(DBNull.Value.Equals(Dr2("Nombre")) = True, "", Dr2("Nombre"))
        End If
        Dr2.Close()
        Cierra_Coneccion()
        Call Llena_Detalle()
    End Sub
    ''' <summary>
    ''' Marks the selected line as terminated. Errors are only shown, and the state update and
    ''' reload still run afterwards.
    ''' </summary>
    Private Sub ButtonRecTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecTerminar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                KeyBuscar = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de dar por Terminada la linea ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Abre_Coneccion(False)
                Dim Cmd = New SqlCommand("TORVEREX_compsrdetalle_Terminar", Conn)

                Cmd.CommandType = CommandType.StoredProcedure

                Dim Prm As New SqlParameter("@idsdetalle", SqlDbType.BigInt)
                Prm.Value = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(Prm)

                Try
                    Cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try

                Cierra_Coneccion()

                ' The detail Id is read from the grid before Llena_Campos rebinds it, so it still
                ' belongs to the row that was terminated.
                Actualiza_Estados("S.Recursos", DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the purchase totals of the selected line with reactualizar under "S.Recurso", then
    ''' opens its purchase documents for the line's resource with "OC" as the second key.
    ''' </summary>
    Private Sub ButtonVerComprado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerComprado.Click
        Dim OForm As New FormGRecursosDoc

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                reactualizar("S.Recurso", DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "OC"
                KeyBuscar = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                OForm.ShowDialog()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub
    ''' <summary>
    ''' The stronger warning appears only in the second document state. Every state needs the
    ''' generic confirmation, and the resulting state is read back by Llena_Campos before the
    ''' buttons are refreshed.
    ''' </summary>
    Private Sub ButtonTerminarSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminarSR.Click
        If TxtEstadoSR.Text = aEstadoDoc(1) Then
            If MsgBox("ATENCION. Esta opción dará por terminada la solicitud inhabilitandola para cualquier otro proceso. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        If MsgBox("¿ Esta seguro de cambiar estado ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The connection is closed on both the error path and the normal path; after an error the
        ' handler leaves before writing a note.
        Abre_Coneccion(False)
        Dim Cmd = New SqlCommand("TORVEREX_compsrcabeza_terminar", Conn)

        Cmd.CommandType = CommandType.StoredProcedure

        Dim Prm As New SqlParameter("@idscabeza", SqlDbType.BigInt)
        Prm.Value = Val(TxtIdSCabeza.Text)
        Cmd.Parameters.Add(Prm)

        Try
            Cmd.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()

        Graba_Notas("S.Recursos", Val(TxtIdSCabeza.Text), "Tewrmina", "Termina Solicitud de Recursos Nº" & TxtNroSRObra.Text & " " & VELTEVIK_NombreCR.Trim & ":" & TxtObra.Text)


        Call Llena_Campos()
        Call Activa_Campos(3)

    End Sub
    ''' <summary>
    ''' Opens the purchase summary in search mode, passing only the header Id.
    ''' </summary>
    Private Sub ButtonCuadro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadro.Click
        Dim OForm As New FormBComprasSRAyu

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = TxtIdSCabeza.Text

        OForm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Recalculates the stored totals for the selected line through
    ''' TORVEREX_Documentos_ActualizaAcumulados with type "S.Recurso". The reload runs even if the
    ''' procedure failed.
    ''' </summary>
    Private Sub ButtonActCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActCompra.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                Abre_Coneccion(False)
                Dim Cmd = New SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                Dim Prm1 As New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
                Prm1.Value = "S.Recurso"
                Cmd.Parameters.Add(Prm1)

                Dim Prm2 As New SqlParameter("@id", SqlDbType.BigInt)
                Prm2.Value = DGVRecursos("IdSDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(Prm2)


                Try
                    Cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try
                Cierra_Coneccion()

                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If


    End Sub

    ''' <summary>
    ''' Opens the purchase history of the selected line's resource, keyed by IdRec.
    ''' </summary>
    Private Sub ButtonVer_His_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVer_His.Click
        Dim OForm As New FormBCompraOCVerHist

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                OForm.ShowDialog()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    ''' <summary>
    ''' Opens help non-modally, keyed by this form's name, so the user can keep working while it is
    ''' open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click


        Dim OForm As New FormAAyuda

        VELTEVIK_LlaveActual = "FormECompraSR"
        OForm.Show()
        Dim OManual As New FormAAyuda


    End Sub
    ''' <summary>
    ''' Both shared numbers are set to 0 first, so closing the selector without a choice writes 0
    ''' into the charge Id and number.
    ''' </summary>
    Private Sub ButtonAyudaCargo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCargo.Click
        Dim OForm As New FormBEPAdmin

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = ""

        OForm.ShowDialog()

        TxtIdCargo.Text = VELTEVIK_varnum1
        TxtNroCargo.Text = VELTEVIK_varnum2


    End Sub
    ''' <summary>
    ''' Writes one line for each row of TablaRecurso2 under the header just created, using the row's
    ''' IdRec, IdRecurso and APedir as quantity. Each row opens and closes its own connection. An
    ''' error stops the loop, and rows already written stay saved.
    ''' </summary>
    Private Sub GrabarDetalleDestoSC()
        Dim Cmd As SqlCommand
        Dim Prm As SqlParameter
        Try
            Dim idRec As String
            Dim idRecurso As Long
            Dim Apedir As Double
            For Each row2 As DataRow In TablaRecurso2.Rows
                idRec = row2("idRec")
                ' Values go through CStr first, so a null field raises an error here and stops the
                ' remaining rows.
                idRecurso = CLng(CStr(row2("idRecurso")))
                Apedir = CDbl(CStr(row2("APedir")))
                Abre_Coneccion(False)

                Cmd = New SqlCommand("TORVEREX_compsrdetalleDesdeStockCritico_Grabar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                Prm = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Prm.Value = VELTEVIK_Cliente
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Prm.Value = VELTEVIK_Empresa
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@obra", SqlDbType.VarChar, 10)
                Prm.Value = TxtObra.Text
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@idscabeza", SqlDbType.BigInt)
                Prm.Value = TxtIdSCabeza.Text
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
                Prm.Value = idRec
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@idrecurso", SqlDbType.BigInt)
                Prm.Value = idRecurso
                Cmd.Parameters.Add(Prm)

                Prm = New SqlParameter("@cantidad", SqlDbType.Money)
                Prm.Value = Apedir
                Cmd.Parameters.Add(Prm)

                Try
                    Cmd.ExecuteReader()
                Finally
                    Cierra_Coneccion()
                End Try
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
