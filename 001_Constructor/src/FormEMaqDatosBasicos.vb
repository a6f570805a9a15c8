' Shows one machinery record in a form: its header fields, a grid of its parameter values, and
' actions to edit, save, print and attach notes or files. The record key comes from the shared
' VELTEVIK_LlaveActual global. Child dialogs get their input from the VELTEVIK_* globals, and
' pickers hand their choice back through the same globals. Load runs a fixed sequence: reset the
' fields, fill the type list, read the record, load the grid, switch to view mode, then fill the
' format list. Saving runs Grabar first, then actualizar and an audit note. Option Compare Text
' makes every string comparison here ignore case, so "nuevo" matches "Nuevo".
Option Compare Text
Public Class FormEMaqDatosBasicos
    ''' <summary>
    ''' Copied from the shared action at load. When it equals "Nuevo", the first successful save
    ''' logs a "Crea" note and then becomes "Editar", so every later save logs "Modifica" instead.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Id (IdContDet) of the grid row last edited or cleared. BuscarGrillaDatos uses it to reselect
    ''' and scroll to that row after reloading; zero means no reselection.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Set to False when Grabar starts and to True only after the procedure returns and its output
    ''' ids have been copied back. ButtonGrabar_Click reads it so a failed save writes no audit
    ''' note.
    ''' </summary>
    Private MOD_Grabado As Boolean
    Private Sub FormEEPDatosBasicos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    ''' <summary>
    ''' The order matters: the type list must exist before Llena_Campos sets ComboTipoContrato.Text
    ''' from the record. The grid search and the format list both read that combo, so they run after
    ''' the record is loaded.
    ''' </summary>
    Private Sub FormEEPDatosBasicos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' A zero key marks an unsaved record: Llena_Campos and BuscarGrillaDatos then skip their
        ' queries, and Grabar sends 0 as @IdMaq.
        TxtIdMaq.Text = VELTEVIK_LlaveActual
        Call Inicia_campos()
        Call Llena_TipoReserva()
        Call Llena_Campos()
        Call BuscarGrillaDatos()
        ' The form always opens in view mode, even for a new record, so the header panel stays
        ' locked until Editar is pressed.
        Call Activa_Campos(3)
        Call Llena_formato()
    End Sub
    ''' <summary>
    ''' Numeric id fields start at "0" so that Val returns 0 and the load and lookup guards treat
    ''' the record as empty; the date starts at the shared VELTEVIK_Fecha.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNroContrato.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        TxtEspecialidad.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtMutual.Text = ""
        TxtClinica.Text = ""
        TxtFonoClinica.Text = ""
        TxtHorarioClinica.Text = ""
        TxtIdSupervisor.Text = 0
        TxtSupervisor.Text = ""
        TxtDireccionSupervisor.Text = ""
        TxtRutSupervisor.Text = ""
        TxtEMailSupervisor.Text = ""
        TxtFonoSupervisor.Text = ""
        TxtCelularSupervisor.Text = ""
        TxtIdContacto.Text = 0
        TxtContacto.Text = ""
        TxtEMailContacto.Text = ""
        TxtFonoContacto.Text = ""
        TxtCelularContacto.Text = ""
        ' Full-row, single selection means clicking any cell selects its row. Editar_Grilla and
        ' ButtonElim_Click depend on CurrentCell.Selected being True after such a click.
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False
    End Sub
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Activa_Campos (1= Creando, 2= Editando, 3= Desactivar
        If n = 1 Then ' Creando
            Me.PanelCabeza.Enabled = True
            Me.ButtonGrabar.Enabled = True
            Me.ButtonEditar.Enabled = False
            Me.ButtonImprimir.Enabled = False
            Me.ButtonNotas.Enabled = False
            Me.ButtonAdjuntos.Enabled = False
            Me.LblAccion.Text = "Creando..."
        End If
        If n = 2 Then ' Editando
            ' Only edit mode disables the type combo; create and view modes leave the combo's own
            ' Enabled flag as it was.
            Me.ComboTipoContrato.Enabled = False
            Me.PanelCabeza.Enabled = True
            Me.ButtonGrabar.Enabled = True
            Me.ButtonEditar.Enabled = False
            Me.ButtonImprimir.Enabled = True
            Me.ButtonNotas.Enabled = True
            Me.ButtonAdjuntos.Enabled = True
            Me.LblAccion.Text = "Editando..."
        End If
        If n = 3 Then ' Desactivar
            Me.PanelCabeza.Enabled = False
            Me.ButtonGrabar.Enabled = False
            ' In view mode Editar, Notas and Adjuntos follow the result of Valida_Usuario("F21",
            ' 3), while Imprimir is always enabled.
            Me.ButtonEditar.Enabled = Valida_Usuario("F21", 3)
            Me.ButtonImprimir.Enabled = True
            Me.ButtonNotas.Enabled = Valida_Usuario("F21", 3)
            Me.ButtonAdjuntos.Enabled = Valida_Usuario("F21", 3)
            Me.LblAccion.Text = "Vista"
        End If
    End Sub
    ''' <summary>
    ''' Reads at most one row for the current id and copies each column into its control. When no
    ''' row comes back, the controls keep the values set by Inicia_campos. The reader is closed
    ''' before the connection, as the shared Conn requires.
    ''' </summary>
    Private Sub Llena_Campos()
        If Val(TxtIdMaq.Text) <> 0 Then  ' verifica si existe registro para llenar los objetos desplegados
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlClient.SqlCommand
            Cmm.CommandText = "exec TORVEREX_MaqContrato_editar @Cliente, @Empresa, @IdMaq"
            Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmm.Parameters.AddWithValue("@IdMaq", TxtIdMaq.Text)
            Cmm.Connection = Conn
            Dim Dr As SqlClient.SqlDataReader
            Dr = Cmm.ExecuteReader()
            If Dr.Read() = True Then
                ' IIf evaluates both branches every time. That is harmless here because reading
                ' Dr.Item twice returns the same value; a DBNull NroContrato shows as "0".
                TxtNroContrato.Text = IIf(DBNull.Value.Equals(Dr.Item("NroContrato")), "0", Dr.Item("NroContrato"))
                ' The fallback is a string, which is converted to the Date that DTPFEmision.Value
                ' needs, so a null emission date shows as 1 January 1900.
                DTPFEmision.Value = IIf(DBNull.Value.Equals(Dr.Item("FEmision")), "01/01/1900", Dr.Item("FEmision"))
                TxtEspecialidad.Text = IIf(DBNull.Value.Equals(Dr.Item("Especialidad")), "", Dr.Item("Especialidad"))
                TxtIdPer.Text = IIf(DBNull.Value.Equals(Dr.Item("IdPer")), "0", Dr.Item("IdPer"))
                TxtRut.Text = IIf(DBNull.Value.Equals(Dr.Item("Rut")), "", Dr.Item("Rut"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(Dr.Item("Nombre")), "", Dr.Item("Nombre"))
                TxtMutual.Text = IIf(DBNull.Value.Equals(Dr.Item("Mutual")), "", Dr.Item("Mutual"))
                TxtClinica.Text = IIf(DBNull.Value.Equals(Dr.Item("Clinica")), "", Dr.Item("Clinica"))
                TxtFonoClinica.Text = IIf(DBNull.Value.Equals(Dr.Item("FonoClinica")), "", Dr.Item("FonoClinica"))
                TxtHorarioClinica.Text = IIf(DBNull.Value.Equals(Dr.Item("HorarioClinica")), "", Dr.Item("HorarioClinica"))
                TxtIdSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("IdSupervisor")), "0", Dr.Item("IdSupervisor"))
                TxtSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("Supervisor")), "", Dr.Item("Supervisor"))
                TxtDireccionSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("DireccionSupervisor")), "", Dr.Item("DireccionSupervisor"))
                TxtRutSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("RutSupervisor")), "", Dr.Item("RutSupervisor"))
                TxtEMailSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("EMailSupervisor")), "", Dr.Item("EMailSupervisor"))
                TxtFonoSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("FonoSupervisor")), "", Dr.Item("FonoSupervisor"))
                TxtCelularSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("CelularSupervisor")), "", Dr.Item("CelularSupervisor"))
                TxtIdContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("IdContacto")), "0", Dr.Item("IdContacto"))
                TxtContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("Contacto")), "", Dr.Item("Contacto"))
                TxtEMailContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("EMailContacto")), "", Dr.Item("EMailContacto"))
                TxtFonoContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("FonoContacto")), "", Dr.Item("FonoContacto"))
                TxtCelularContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("CelularContacto")), "", Dr.Item("CelularContacto"))
                ' Setting Text selects the item with that text among the "Uso" values
                ' Llena_TipoReserva loaded earlier. SelectedValue, which Grabar and actualizar
                ' send, therefore follows the stored type.
                ComboTipoContrato.Text = IIf(DBNull.Value.Equals(Dr.Item("TipoReserva")), "", Dr.Item("TipoReserva"))
            End If
            Dr.Close()
            Call Cierra_Coneccion()
        Else
            DGVParametros.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Sends the header fields to the save procedure and reads back the id and contract number it
    ''' assigns through two output parameters. A new record (id 0) thereby gets its real id, and
    ''' later saves send that id. Only the person, supervisor and contact ids are sent; their names
    ''' and details are filled in from lookups.
    ''' </summary>
    Private Sub Grabar()
        MOD_Grabado = False
        Try
            Call Abre_Coneccion(False)
            Dim cmm As New SqlClient.SqlCommand("TORVEREX_maqcontrato_GrabarDatos", Conn)
            Dim dr As SqlClient.SqlDataReader
            cmm.CommandType = CommandType.StoredProcedure
            Dim parm01 As New SqlClient.SqlParameter("@IdMaq", SqlDbType.BigInt)
            ' Val parses leading digits and stops at the first non-numeric character, so "12abc"
            ' sends 12 and "abc" or "" sends 0.
            parm01.Value = Val(TxtIdMaq.Text)
            cmm.Parameters.Add(parm01)
            Dim parm02 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parm02.Value = VELTEVIK_Cliente
            cmm.Parameters.Add(parm02)
            Dim parm03 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parm03.Value = VELTEVIK_Empresa
            cmm.Parameters.Add(parm03)
            Dim parm04 As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            parm04.Value = VELTEVIK_Obra
            cmm.Parameters.Add(parm04)
            Dim parm05 As New SqlClient.SqlParameter("@nrocontrato", SqlDbType.BigInt)
            parm05.Value = Val(TxtNroContrato.Text)
            cmm.Parameters.Add(parm05)
            Dim parm06 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            parm06.Value = Val(TxtIdPer.Text)
            cmm.Parameters.Add(parm06)
            Dim parm07 As New SqlClient.SqlParameter("@especialidad", SqlDbType.VarChar, 20)
            parm07.Value = TxtEspecialidad.Text
            cmm.Parameters.Add(parm07)
            Dim parm08 As New SqlClient.SqlParameter("@femision", SqlDbType.VarChar, 10)
            ' The date travels as the picker's displayed text in a varchar(10). Its format
            ' therefore follows the control's display format and the machine's culture.
            parm08.Value = DTPFEmision.Text
            cmm.Parameters.Add(parm08)
            Dim parm09 As New SqlClient.SqlParameter("@idcontacto", SqlDbType.BigInt)
            parm09.Value = Val(TxtIdContacto.Text)
            cmm.Parameters.Add(parm09)
            Dim parm10 As New SqlClient.SqlParameter("@mutual", SqlDbType.VarChar, 20)
            parm10.Value = TxtMutual.Text
            cmm.Parameters.Add(parm10)
            Dim parm11 As New SqlClient.SqlParameter("@clinica", SqlDbType.VarChar, 20)
            parm11.Value = TxtClinica.Text
            cmm.Parameters.Add(parm11)
            Dim parm12 As New SqlClient.SqlParameter("@fonoclinica", SqlDbType.VarChar, 20)
            parm12.Value = TxtFonoClinica.Text
            cmm.Parameters.Add(parm12)
            Dim parm13 As New SqlClient.SqlParameter("@horarioclinica", SqlDbType.VarChar, 20)
            parm13.Value = TxtHorarioClinica.Text
            cmm.Parameters.Add(parm13)
            Dim parm14 As New SqlClient.SqlParameter("@idsupervisor", SqlDbType.BigInt)
            parm14.Value = Val(TxtIdSupervisor.Text)
            cmm.Parameters.Add(parm14)
            Dim parm15 As New SqlClient.SqlParameter("@IdMaqAct", SqlDbType.BigInt)
            parm15.Direction = ParameterDirection.Output
            cmm.Parameters.Add(parm15)
            Dim parm16 As New SqlClient.SqlParameter("@NroContratoAct", SqlDbType.BigInt)
            parm16.Direction = ParameterDirection.Output
            cmm.Parameters.Add(parm16)
            Dim parm17 As New SqlClient.SqlParameter("@TipoReserva", SqlDbType.VarChar, 50)
            ' SelectedValue is the "Uso" column of the chosen item, or Nothing when nothing is
            ' selected.
            parm17.Value = ComboTipoContrato.SelectedValue
            cmm.Parameters.Add(parm17)

            dr = cmm.ExecuteReader()
            ' With SqlClient, output parameter values are filled in only once the reader is
            ' closed, so this Close must come before parm15 and parm16 are read.
            dr.Close()
            Call Cierra_Coneccion()
            TxtIdMaq.Text = parm15.Value
            TxtNroContrato.Text = parm16.Value
            MOD_Grabado = True
            ' After a save the parameter grid is synced to the id and type that were just written,
            ' then the form returns to view mode. On an exception the form stays in edit mode and
            ' MOD_Grabado stays False.
            Call actualizar()
            Call Activa_Campos(3)
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rejects a save with an empty type. After a successful save it writes an audit note whose
    ''' text joins the contract number and the shared obra: for contract 57 it reads "Crea Datos
    ''' Basicos de Maquinaria Nº57 Obra:" followed by VELTEVIK_Obra.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim VarControl As Boolean = True
        If ComboTipoContrato.Text = "" Then
            VarControl = False
            MsgBox("Debe agregar Tipo de Contrato.")
        End If
        If VarControl Then
            Call Grabar()
            If Not MOD_Grabado Then Exit Sub
            If (MOD_AccionActual = "Nuevo") Then
                Call Graba_Notas("Maquinaria", Val(TxtIdMaq.Text), "Crea", "Crea Datos Basicos de Maquinaria Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
                ' Switching the action here means a second save in the same session logs
                ' "Modifica" rather than another "Crea".
                MOD_AccionActual = "Editar"
            Else
                Call Graba_Notas("Maquinaria", Val(TxtIdMaq.Text), "Modifica", "Modifica Datos Basicos de Maquinaria Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If
        End If
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Only unlocks the header; nothing is written until Grabar is pressed.
        Call Activa_Campos(2)
    End Sub
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        ' The notes dialog reads its target from the shared keys "Maquinaria" plus the id. Keys 3
        ' and 4 are cleared so that values left by an earlier form are not passed on.
        Dim FormNotas As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maquinaria"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        FormNotas.ShowDialog()
    End Sub
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim FormAdjuntos As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maquinaria"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        ' The attachments dialog takes its rights as "Si"/"No" strings: edit follows
        ' Valida_Usuario("F21", 3) and delete follows Valida_Usuario("F21", 4).
        FormAdjuntos.MOD_EDITA = IIf(Valida_Usuario("F21", 3), "Si", "No")
        FormAdjuntos.MOD_ELIMINA = IIf(Valida_Usuario("F21", 4), "Si", "No")
        FormAdjuntos.ShowDialog()

    End Sub
    Private Sub ButtonAyudaSupervisor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSupervisor.Click
        Dim FormPersonas As New FormBPersonas ' Personas
        ' The picker hands back its choice in VELTEVIK_varnum1 and VELTEVIK_varstr2. These are reset first
        ' so that closing without a choice gives id 0 and skips the lookup. In that case only the
        ' id and name change; the other supervisor fields keep their old values.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        FormPersonas.ShowDialog()
        TxtIdSupervisor.Text = VELTEVIK_varnum1
        TxtSupervisor.Text = VELTEVIK_varstr2
        ' For a chosen supervisor, the full person record supplies rut, address, email and phones.
        ' The address joins Direccion, Comuna and Provincia, trimming before each join. Direccion
        ' "Calle 1 ", a null Comuna and Provincia "P" give "Calle 1, " and then "Calle 1,, P".
        If Val(TxtIdSupervisor.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlClient.SqlCommand
            Cmm.CommandText = "exec TORVEREX_mpersonas_EditarCompleto @IdPer"
            Cmm.Parameters.AddWithValue("@IdPer", TxtIdSupervisor.Text)
            Cmm.Connection = Conn
            Dim Dr As SqlClient.SqlDataReader
            Dr = Cmm.ExecuteReader()
            If Dr.Read() = True Then
                TxtRutSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("Rut")), "", Dr.Item("Rut"))
                TxtDireccionSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("Direccion")), "", Dr.Item("Direccion"))
                TxtDireccionSupervisor.Text = Trim(TxtDireccionSupervisor.Text) & ", " & IIf(DBNull.Value.Equals(Dr.Item("Comuna")), "", Dr.Item("Comuna"))
                TxtDireccionSupervisor.Text = Trim(TxtDireccionSupervisor.Text) & ", " & IIf(DBNull.Value.Equals(Dr.Item("Provincia")), "", Dr.Item("Provincia"))
                TxtEMailSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("EMail")), "", Dr.Item("EMail"))
                TxtCelularSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("CelularSucursal")), "", Dr.Item("CelularSucursal"))
                TxtFonoSupervisor.Text = IIf(DBNull.Value.Equals(Dr.Item("FonoSucursal")), "", Dr.Item("FonoSucursal"))
                Dr.Close()
                Call Cierra_Coneccion()
            Else
                TxtRutSupervisor.Text = ""
                TxtDireccionSupervisor.Text = ""
                TxtEMailSupervisor.Text = ""
                TxtCelularSupervisor.Text = ""
                TxtFonoSupervisor.Text = ""
                Dr.Close()
                Call Cierra_Coneccion()
                MsgBox("No encontro SQLPersonas.")
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' The contact picker is keyed by the person id in TxtIdPer and returns its choice in
    ''' VELTEVIK_varnum1 and VELTEVIK_varstr1. Unlike the supervisor picker, a zero id here also
    ''' clears the contact details.
    ''' </summary>
    Private Sub ButtonAyudaContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaContacto.Click
        Dim FormContactos As New FormBContactos ' Contactos    
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        FormContactos.ShowDialog()
        TxtIdContacto.Text = VELTEVIK_varnum1
        TxtContacto.Text = VELTEVIK_varstr1
        If Val(TxtIdContacto.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlClient.SqlCommand
            Cmm.CommandText = "exec TORVEREX_mpercontactos_editar @IdContacto"
            Cmm.Parameters.AddWithValue("@IdContacto", TxtIdContacto.Text)
            Cmm.Connection = Conn
            Dim Dr As SqlClient.SqlDataReader
            Dr = Cmm.ExecuteReader()
            If Dr.Read() = True Then
                TxtEMailContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("EMail")), "", Dr.Item("EMail"))
                TxtFonoContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("Telefono")), "", Dr.Item("Telefono"))
                TxtCelularContacto.Text = IIf(DBNull.Value.Equals(Dr.Item("Celular")), "", Dr.Item("Celular"))
            Else
                TxtEMailContacto.Text = ""
                TxtFonoContacto.Text = ""
                TxtCelularContacto.Text = ""
            End If
            Dr.Close()
            Call Cierra_Coneccion()
        Else
            TxtEMailContacto.Text = ""
            TxtFonoContacto.Text = ""
            TxtCelularContacto.Text = ""
        End If
    End Sub
    Private Sub ButtonAyudaMutual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMutual.Click
        Dim FormGlosas As New FormBGlosas ' Glosas
        VELTEVIK_varstr1 = ""
        ' VELTEVIK_varstr1 is reset so that a picker closed without a choice empties the Mutual field.
        VELTEVIK_LlaveActual = 15
        VELTEVIK_AccionActual = "Seleccionar"
        FormGlosas.ShowDialog()
        TxtMutual.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonVerPersonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPersonas.Click
        ' Opens the person editor on TxtIdPer. This form does not reload afterwards, so changes
        ' made there show here only after reopening.
        Dim FormPersonas As New FormEPersonas
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual2 = ""
        FormPersonas.ShowDialog()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Loads the report file from the shared report folder and points every table at the
        ' configured server and database. Each table's Location is rewritten to
        ' database.dbo.table, so database "D" and table "T" become "D.dbo.T". The report parameter
        ' @IdEPAdmin then receives the machinery id.
        Dim RDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FrmInf As New FormInformes
        RDoc.Load(VELTEVIK_RutaInformes & "\Imp_EPDatosBasicos.rpt")
        RDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' One ConnectionInfo object is filled and assigned to every table in the loop.
        Dim connection As New CrystalDecisions.Shared.ConnectionInfo
        For Each tabledefine As CrystalDecisions.CrystalReports.Engine.Table In RDoc.Database.Tables
            connection.ServerName = VELTEVIK_Conn_ftp
            connection.DatabaseName = VELTEVIK_Conn_bdatos
            connection.UserID = VELTEVIK_Conn_usuario
            connection.Password = VELTEVIK_Conn_clave
            Dim logoninfo As CrystalDecisions.Shared.TableLogOnInfo = tabledefine.LogOnInfo
            logoninfo.ConnectionInfo = connection
            tabledefine.ApplyLogOnInfo(logoninfo)
            tabledefine.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabledefine.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabledefine.Name
        Next
        RDoc.SetParameterValue("@IdEPAdmin", Val(TxtIdMaq.Text))
        FrmInf.CrystalReportViewer1.ReportSource = RDoc
        FrmInf.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads the parameter rows for this machinery id and the selected type into the grid.
    ''' 'Maquinaria' and 'Si' are fixed literals in the command text, while the other values go as
    ''' parameters. Nothing is loaded while the id is zero.
    ''' </summary>
    Private Sub BuscarGrillaDatos()
        If TxtIdMaq.Text <> 0 Then
            Call Abre_Coneccion(False)
            Dim VarBuscar As String = "TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDesde,'Maquinaria'"
            VarBuscar = VarBuscar & ",'Si'"
            VarBuscar = VarBuscar & ",@Uso"
            Dim d1 As New SqlClient.SqlDataAdapter(VarBuscar, Conn)
            d1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            d1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            d1.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdMaq.Text)
            ' A missing selection (Nothing) compares equal to "" under late binding, so the
            ' procedure then receives an empty string for @Uso.
            d1.SelectCommand.Parameters.AddWithValue("@Uso", CStr(IIf(ComboTipoContrato.SelectedValue <> "", ComboTipoContrato.SelectedValue, "")))
            Dim bs As New BindingSource
            Dim dt As New DataTable
            d1.Fill(dt)
            bs.DataSource = dt
            ' The grid is first bound straight to the table; it is rebound through the
            ' BindingSource only when a row has to be reselected.
            DGVParametros.DataSource = bs.DataSource
            Call Cierra_Coneccion()
            If KeyBuscar <> 0 Then
                Dim Index As Integer
                ' Find returns -1 when the remembered id is no longer in the results. Scrolling is
                ' then skipped.
                Index = bs.Find("IdContdet", KeyBuscar)
                bs.Position = Index
                DGVParametros.DataSource = bs
                If Index >= 0 Then
                    DGVParametros.FirstDisplayedScrollingRowIndex = Index
                End If
            End If
        End If
    End Sub
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Call Editar_Grilla()
    End Sub
    ''' <summary>
    ''' Does nothing while the parameter panel is disabled. Otherwise it passes the current row's
    ''' IdContDet, Nombre and TipoDato to the edit dialog through the shared keys; Nombre goes in
    ''' both key 2 and key 4. Setting KeyBuscar first lets the reload afterwards reselect the same
    ''' row.
    ''' </summary>
    Private Sub Editar_Grilla()
        If PanelParametros.Enabled = False Then Exit Sub
        If IsNothing(DGVParametros.CurrentCell) = False Then
            If DGVParametros.CurrentCell.Selected = True Then
                KeyBuscar = DGVParametros.Item("IdContDet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVParametros.Item("IdContDet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVParametros.Item("TipoDato", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                Dim FormVIParametrosEdit As New FormVIParametrosEdit
                FormVIParametrosEdit.ShowDialog()
                Call BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then runs the clear procedure on the current row's IdContDet. The
    ''' grid is reloaded whether or not the procedure raised an error, and KeyBuscar keeps the row
    ''' selected.
    ''' </summary>
    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        If IsNothing(DGVParametros.CurrentCell) = False Then
            If DGVParametros.CurrentCell.Selected = True Then
                KeyBuscar = DGVParametros.Item("IdContDet", DGVParametros.CurrentCell.RowIndex).Value

                If (MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                Call Abre_Coneccion(False)
                Dim cmm As New SqlClient.SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
                Dim dr As SqlClient.SqlDataReader
                cmm.CommandType = CommandType.StoredProcedure
                Dim parm01 As New SqlClient.SqlParameter("@idContDet", SqlDbType.BigInt)
                parm01.Value = DGVParametros.Item("IdContDet", DGVParametros.CurrentCell.RowIndex).Value
                cmm.Parameters.Add(parm01)
                Try
                    dr = cmm.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Call Cierra_Coneccion()
                Call BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        Call actualizar()
    End Sub
    ''' <summary>
    ''' Syncs the parameter rows for this machinery id and type through the procedure with the fixed
    ''' source "Maquinaria", then reloads the grid. It runs from its button and after every
    ''' successful save.
    ''' </summary>
    Private Sub actualizar()
        Try
            Call Abre_Coneccion(False)
            Dim cmm As New SqlClient.SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            Dim dr As SqlClient.SqlDataReader
            cmm.CommandType = CommandType.StoredProcedure
            Dim parm01 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parm01.Value = VELTEVIK_Cliente
            cmm.Parameters.Add(parm01)
            Dim parm02 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parm02.Value = VELTEVIK_Empresa
            cmm.Parameters.Add(parm02)
            Dim parm03 As New SqlClient.SqlParameter("@idDesde", SqlDbType.BigInt)
            parm03.Value = Val(TxtIdMaq.Text)
            cmm.Parameters.Add(parm03)
            Dim parm04 As New SqlClient.SqlParameter("@uso", SqlDbType.VarChar, 50)
            parm04.Value = ComboTipoContrato.SelectedValue
            cmm.Parameters.Add(parm04)
            Dim parm05 As New SqlClient.SqlParameter("@IdTipoDesde", SqlDbType.VarChar, 50)
            parm05.Value = "Maquinaria"
            cmm.Parameters.Add(parm05)

            dr = cmm.ExecuteReader()
            Call Cierra_Coneccion()
            Call BuscarGrillaDatos()
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonImprimir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click
        ' A format must be chosen. Its template is downloaded under DirectorioTrabajo/Plantillas
        ' with the same file name, and DocWord then builds the document from the type, the id and
        ' that file name.
        If ComboBoxFormato.Text = "" Then
            MsgBox("Debe seleccionar Formato impresión.")
            Exit Sub
        End If
        Call Bajar_Archivo(ComboBoxFormato.Text, DirectorioTrabajo & "/Plantillas/" & ComboBoxFormato.Text)
        Dim FrmA As New DocWord(VELTEVIK_Coneccion, VELTEVIK_Empresa, VELTEVIK_Cliente)
        FrmA.GenerarDocImobiliaria(ComboTipoContrato.Text, TxtIdMaq.Text, ComboBoxFormato.Text, "Maquinaria")
    End Sub
    ''' <summary>
    ''' Lists the template files registered for the current type. The adapter gets a connection
    ''' string rather than the shared Conn, so Fill opens and closes its own connection. A query
    ''' error is swallowed and leaves the list bound to an empty table. With an empty type the list
    ''' keeps whatever it held before.
    ''' </summary>
    Private Sub Llena_formato()
        'TORVEREX_VISubirFormatoUso_Buscar
        Dim DT As New DataTable
        If ComboTipoContrato.Text <> "" Then
            Try
                Dim sql As String = "TORVEREX_VISubirFormatoUso_Buscar @Cliente,@Empresa,'Maquinaria',@Uso"
                Dim da As New SqlClient.SqlDataAdapter(sql, VELTEVIK_Coneccion)
                da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                da.SelectCommand.Parameters.AddWithValue("@Uso", ComboTipoContrato.Text)
                da.Fill(DT)
            Catch ex As Exception

            End Try
            ComboBoxFormato.DataSource = DT
            ComboBoxFormato.DisplayMember = "NombreArchivo"
            ComboBoxFormato.ValueMember = "NombreArchivo"
        End If
    End Sub
    ''' <summary>
    ''' Loads the available types for "Maquinaria". The combo displays and returns the "Uso" column
    ''' that Fill adds; the predeclared "Nombre" column is not bound.
    ''' </summary>
    Private Sub Llena_TipoReserva()
        Dim VarConsulta As String
        Dim DT As New DataTable
        DT.Columns.Add("Nombre", GetType(String))

        VarConsulta = "exec TORVEREX_VIFormatoUso_Buscar @Cliente,@Empresa,'Maquinaria','',''"

        Call Abre_Coneccion(False)
        Dim DA As New SqlClient.SqlDataAdapter(VarConsulta, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DA.Fill(DT)
        ComboTipoContrato.DataSource = DT
        ComboTipoContrato.DisplayMember = "Uso"
        ComboTipoContrato.ValueMember = "Uso"
        ' Selecting the first type gives a new record a default type; Llena_Campos replaces it for
        ' an existing record.
        If ComboTipoContrato.Items.Count > 0 Then ComboTipoContrato.SelectedIndex = 0
        Call Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' A type change refreshes only the format list. The parameter grid follows the new type after
    ''' actualizar or a save.
    ''' </summary>
    Private Sub ComboTipoContrato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoContrato.SelectedIndexChanged
        Call Llena_formato()
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormA As New FormAAyuda
        ' The help window receives this form's name as its key and opens without blocking this
        ' form.
        VELTEVIK_LlaveActual = "FormEMaqDatosBasicos"
        FormA.Show()
    End Sub
End Class
