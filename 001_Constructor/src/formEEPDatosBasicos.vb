' Shows and edits the header of one payment-statement record and the additional parameter values
' tied to it, using stored procedures on the shared connection. Load resets the fields, fills the
' contract-type list, reads the record, loads the parameter grid, locks the form into view mode
' and fills the print-format list, in that order. Picker dialogs and the notes, attachments and
' parameter editors exchange keys and results through shared VELTEVIK_ globals that are set before
' ShowDialog and read after it returns. Saving sends the header, reads back the assigned id and
' number, then rebuilds the parameter relations and reloads the grid. With Option Compare Text,
' string comparisons such as MOD_AccionActual = "Nuevo" ignore case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO 'Rescatar el path del proyecto y agregar informes(rpt)
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.IO.StreamWriter

''' <summary>
''' Edits the header data of one payment statement, identified by VELTEVIK_LlaveActual at load. The form
''' opens in view mode; Editar switches to editing, and Grabar saves and returns to view.
''' </summary>
Public Class FormEEPDatosBasicos

    ''' <summary>
    ''' Action captured at load; ButtonGrabar compares it with "Nuevo" to choose between a "Crea"
    ''' and a "Modifica" note.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' IdContDet of the grid row last edited or cleared; BuscarGrillaDatos uses it to put the
    ''' reloaded grid back on that row, and 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long

    Private Sub FormEEPDatosBasicos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
    ''' <summary>
    ''' FormClosing runs however the form is closed, whether from a button, the close box or the
    ''' system menu.
    ''' </summary>
    Private Sub FormEEPDatosBasicos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Call ClearMemory()

    End Sub
    Private Sub FormEEPDatosBasicos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied at once because the dialogs opened from this form overwrite VELTEVIK_AccionActual and
        ' VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' TxtIdEPAdmin becomes the record key for the rest of the form; every query, save, note
        ' and report reads the id back from this box, and Val of it equal to 0 means no stored
        ' record yet.
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual

        ' Order matters: the contract-type list must be bound before Llena_Campos sets the stored
        ' type as its text, and the grid and format queries use that type, so they run after it.
        Inicia_campos()
        Llena_TipoReserva()
        Llena_Campos()
        BuscarGrillaDatos()

        ' Mode 3 leaves the form read-only until Editar is pressed.
        Call Activa_Campos(3)
        ' Called again at the end so the format list matches the final contract type; the combo's
        ' SelectedIndexChanged handler may also run it while the list is being filled.
        Llena_formato()


    End Sub
    ''' <summary>
    ''' Sets every header box to its empty state, so a record that is not found, or an id of 0,
    ''' shows zeros and blanks instead of leftover values.
    ''' </summary>
    Private Sub Inicia_campos()

        ' Id and number boxes start at 0 rather than "" so Val and the zero tests elsewhere treat
        ' them as no record.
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

        ' Full-row single selection means clicking any cell selects its row, which is what
        ' Editar_Grilla and the clear button test through CurrentCell.Selected.
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        ' For Peru the captions change and the tax-id labels read "Ruc"; the data and queries stay
        ' the same.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label1.Text = "Valorización - Datos Contrato"
            Me.Text = "Valorización - Datos Básicos"
            Label18.Text = "Ruc"
            Label25.Text = "Ruc"
        End If

    End Sub
    ''' <summary>
    ''' Mode switch: 1 creating, 2 editing, 3 viewing; any other value changes nothing. In view mode
    ''' the edit, notes and attachments buttons follow the same Valida_Usuario("F18", 3) result.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            LblAccion.Text = "Creando..."
        End If
        If n = 2 Then
            ' In edit mode the header panel opens but the contract type stays locked, since the
            ' grid parameters and formats depend on it.
            ComboTipoContrato.Enabled = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            LblAccion.Text = "Editando..."
        End If
        If n = 3 Then
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEditar.Enabled = Valida_Usuario("F18", 3)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario("F18", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("F18", 3)
            LblAccion.Text = "Vista"
        End If

    End Sub
    ''' <summary>
    ''' Fills the header from the stored record; with id 0 it only refreshes the grid and keeps the
    ''' defaults from Inicia_campos.
    ''' </summary>
    Private Sub Llena_Campos()

        If Val(TxtIdEPAdmin.Text) = 0 Then
            DGVParametros.Refresh()
            Exit Sub
        End If

        Abre_Coneccion(False)
        Dim cmd2 As New SqlCommand
        cmd2.CommandText = "exec TORVEREX_epadmincabeza_Editar @IdEPAdmin"
        cmd2.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        cmd2.Connection = Conn
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader

        ' Only the first row is read; if none comes back, the boxes keep their defaults. Each null
        ' becomes "0" for id fields and "" for text fields.
        If rd2.Read Then
            TxtNroContrato.Text = IIf(DBNull.Value.Equals(rd2.Item("NroContrato")), "0", rd2.Item("NroContrato"))
            ' A null issue date becomes the string "01/01/1900", which is converted to a date when
            ' assigned to Value.
            DTPFEmision.Value = IIf(DBNull.Value.Equals(rd2.Item("FEmision")), "01/01/1900", rd2.Item("FEmision"))
            TxtEspecialidad.Text = IIf(DBNull.Value.Equals(rd2.Item("Especialidad")), "", rd2.Item("Especialidad"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(rd2.Item("IdPer")), "0", rd2.Item("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(rd2.Item("Rut")), "", rd2.Item("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(rd2.Item("Nombre")), "", rd2.Item("Nombre"))
            TxtMutual.Text = IIf(DBNull.Value.Equals(rd2.Item("Mutual")), "", rd2.Item("Mutual"))
            TxtClinica.Text = IIf(DBNull.Value.Equals(rd2.Item("Clinica")), "", rd2.Item("Clinica"))
            TxtFonoClinica.Text = IIf(DBNull.Value.Equals(rd2.Item("FonoClinica")), "", rd2.Item("FonoClinica"))
            TxtHorarioClinica.Text = IIf(DBNull.Value.Equals(rd2.Item("HorarioClinica")), "", rd2.Item("HorarioClinica"))

            TxtIdSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("IdSupervisor")), "0", rd2.Item("IdSupervisor"))
            TxtSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("Supervisor")), "", rd2.Item("Supervisor"))
            TxtDireccionSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("DireccionSupervisor")), "", rd2.Item("DireccionSupervisor"))
            TxtRutSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("RutSupervisor")), "", rd2.Item("RutSupervisor"))
            TxtEMailSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("EMailSupervisor")), "", rd2.Item("EMailSupervisor"))
            TxtFonoSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("FonoSupervisor")), "", rd2.Item("FonoSupervisor"))
            TxtCelularSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("CelularSupervisor")), "", rd2.Item("CelularSupervisor"))

            TxtIdContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("IdContacto")), "0", rd2.Item("IdContacto"))
            TxtContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("Contacto")), "", rd2.Item("Contacto"))
            TxtEMailContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("EMailContacto")), "", rd2.Item("EMailContacto"))
            TxtFonoContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("FonoContacto")), "", rd2.Item("FonoContacto"))
            TxtCelularContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("CelularContacto")), "", rd2.Item("CelularContacto"))

            ' Assigning Text picks the matching entry in the list that Llena_TipoReserva loaded.
            ComboTipoContrato.Text = IIf(DBNull.Value.Equals(rd2.Item("TipoReserva")), "", rd2.Item("TipoReserva"))

        End If
        rd2.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Saves the header through a stored procedure with positional Val conversions: text such as
    ''' "12abc" is sent as 12, and blank or non-numeric text as 0.
    ''' </summary>
    Private Sub Grabar()

        Try
            'Actualiza en la tabla EPAdmin
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_epadmincabeza_GrabarDatos", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim parm1 As New SqlParameter("@idepadmin", SqlDbType.BigInt) : parm1.Value = Val(TxtIdEPAdmin.Text) : cmd.Parameters.Add(parm1)
            ' Client, company and work site come from the session globals, not from the form.
            Dim parm2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : parm2.Value = VELTEVIK_Cliente : cmd.Parameters.Add(parm2)
            Dim parm3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : parm3.Value = VELTEVIK_Empresa : cmd.Parameters.Add(parm3)
            Dim parm4 As New SqlParameter("@obra", SqlDbType.VarChar, 10) : parm4.Value = VELTEVIK_Obra : cmd.Parameters.Add(parm4)

            Dim parm5 As New SqlParameter("@nrocontrato", SqlDbType.BigInt) : parm5.Value = Val(TxtNroContrato.Text) : cmd.Parameters.Add(parm5)
            Dim parm6 As New SqlParameter("@idper", SqlDbType.BigInt) : parm6.Value = Val(TxtIdPer.Text) : cmd.Parameters.Add(parm6)
            Dim parm7 As New SqlParameter("@rut", SqlDbType.VarChar, 30) : parm7.Value = TxtRut.Text : cmd.Parameters.Add(parm7)
            Dim parm8 As New SqlParameter("@especialidad", SqlDbType.VarChar, 20) : parm8.Value = TxtEspecialidad.Text : cmd.Parameters.Add(parm8)
            ' The date goes as the picker's displayed text in a 10-character string, so its layout
            ' depends on the picker's format setting.
            Dim parm9 As New SqlParameter("@femision", SqlDbType.VarChar, 10) : parm9.Value = DTPFEmision.Text : cmd.Parameters.Add(parm9)
            Dim parm10 As New SqlParameter("@idcontacto", SqlDbType.BigInt) : parm10.Value = Val(TxtIdContacto.Text) : cmd.Parameters.Add(parm10)

            Dim parm11 As New SqlParameter("@mutual", SqlDbType.VarChar, 20) : parm11.Value = TxtMutual.Text : cmd.Parameters.Add(parm11)
            Dim parm12 As New SqlParameter("@clinica", SqlDbType.VarChar, 20) : parm12.Value = TxtClinica.Text : cmd.Parameters.Add(parm12)
            Dim parm13 As New SqlParameter("@fonoclinica", SqlDbType.VarChar, 20) : parm13.Value = TxtFonoClinica.Text : cmd.Parameters.Add(parm13)
            Dim parm14 As New SqlParameter("@horarioclinica", SqlDbType.VarChar, 20) : parm14.Value = TxtHorarioClinica.Text : cmd.Parameters.Add(parm14)
            Dim parm15 As New SqlParameter("@idsupervisor", SqlDbType.BigInt) : parm15.Value = Val(TxtIdSupervisor.Text) : cmd.Parameters.Add(parm15)

            ' The procedure returns the record id and contract number through these outputs;
            ' copying them back below turns a new record (id 0) into the saved one, so later
            ' saves, notes and grid loads use the real key.
            Dim parm20 As New SqlParameter("@IdEpAdminAct", SqlDbType.BigInt) : parm20.Direction = ParameterDirection.Output : cmd.Parameters.Add(parm20)
            Dim parm21 As New SqlParameter("@NroContratoAct", SqlDbType.BigInt) : parm21.Direction = ParameterDirection.Output : cmd.Parameters.Add(parm21)

            Dim parm22 As New SqlParameter("@TipoReserva", SqlDbType.VarChar, 50) : parm22.Value = ComboTipoContrato.SelectedValue : cmd.Parameters.Add(parm22)

            Dim rd2 As SqlDataReader = cmd.ExecuteReader
            Cierra_Coneccion()

            'Actualiza Id EPAdmin y NroContrato
            TxtIdEPAdmin.Text = parm20.Value
            TxtNroContrato.Text = parm21.Value

            ' Parameter relations are rebuilt only after the header exists, because they are keyed
            ' by the id just returned.
            Call actualizar()
            Call Activa_Campos(3)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Refuses to save without a contract type, then writes an audit note after Grabar using the id
    ''' and number Grabar just returned.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Resp As Boolean = True
        If ComboTipoContrato.Text = "" Then
            Resp = False
            MsgBox("Debe agregar Tipo de Contrato.")
        End If
        If Resp Then
            Grabar()
            ' Example: a record opened with action "nuevo" still matches here because the
            ' comparison ignores case.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Notas("Estado de Pago", Val(TxtIdEPAdmin.Text), "Crea", "Crea Datos Basicos de EP Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            Else
                Graba_Notas("Estado de Pago", Val(TxtIdEPAdmin.Text), "Modifica", "Modifica Datos Basicos de EP Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Activa_Campos(2)
    End Sub
    ''' <summary>
    ''' Passes the menu code and this record's id through the globals, then opens the audit dialog
    ''' modally.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim frm As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Asignacion EP"          'Codigo del menu 
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' The attachments dialog gets the record key through the globals, plus edit and delete flags
    ''' as "Si"/"No" from permission levels 3 and 4 of "F18".
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim frm As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Asignacion EP"          'Codigo del menu 
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)

        frm.MOD_EDITA = IIf(Valida_Usuario("F18", 3) = True, "Si", "No")
        frm.MOD_ELIMINA = IIf(Valida_Usuario("F18", 4) = True, "Si", "No")

        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Picks a supervisor from the person search and then loads that person's details. The result
    ''' globals are reset first, so a dialog closed without a choice leaves id 0 and exits at the
    ''' test below.
    ''' </summary>
    Private Sub ButtonAyudaSupervisor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSupervisor.Click

        Dim frm As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"       'Codigo del menu 
        VELTEVIK_LlaveActual = "Empleado"
        ' The current person's rut is handed to the search dialog in LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        frm.ShowDialog()
        TxtIdSupervisor.Text = VELTEVIK_varnum1
        TxtSupervisor.Text = VELTEVIK_varstr2

        If Val(TxtIdSupervisor.Text) = 0 Then Exit Sub  'Salir si Id=0

        Abre_Coneccion(False)
        Dim cmd2 As New SqlCommand
        cmd2.CommandText = "exec TORVEREX_mpersonas_EditarCompleto @IdPer"
        cmd2.Parameters.AddWithValue("@IdPer", TxtIdSupervisor.Text)
        cmd2.Connection = Conn
        Dim rd2 As SqlDataReader = cmd2.ExecuteReader

        If rd2.Read Then
            TxtRutSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("Rut")), "", rd2.Item("Rut"))
            TxtDireccionSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("Direccion")), "", rd2.Item("Direccion"))
            ' Address is built as Direccion, Comuna, Provincia with nulls as blanks. Example: "Av
            ' 1", null, "Lima" gives "Av 1, " then, after Trim, "Av 1,, Lima".
            TxtDireccionSupervisor.Text = Trim(TxtDireccionSupervisor.Text) & ", " & IIf(DBNull.Value.Equals(rd2.Item("Comuna")), "", rd2.Item("Comuna"))
            TxtDireccionSupervisor.Text = Trim(TxtDireccionSupervisor.Text) & ", " & IIf(DBNull.Value.Equals(rd2.Item("Provincia")), "", rd2.Item("Provincia"))
            TxtEMailSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("EMail")), "", rd2.Item("EMail"))
            TxtCelularSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("CelularSucursal")), "", rd2.Item("CelularSucursal"))
            TxtFonoSupervisor.Text = IIf(DBNull.Value.Equals(rd2.Item("FonoSucursal")), "", rd2.Item("FonoSucursal"))

            rd2.Close()
            Cierra_Coneccion()
        Else
            TxtRutSupervisor.Text = ""
            TxtDireccionSupervisor.Text = ""
            TxtEMailSupervisor.Text = ""
            TxtCelularSupervisor.Text = ""
            TxtFonoSupervisor.Text = ""
            rd2.Close()
            Cierra_Coneccion()
            MsgBox("No encontro SQLPersonas.")
        End If

    End Sub

    ''' <summary>
    ''' Picks a contact for the person in TxtIdPer and fills its mail and phones; a zero id, or a
    ''' contact that is not found, blanks those three boxes.
    ''' </summary>
    Private Sub ButtonAyudaContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaContacto.Click

        Dim frm As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"       'Codigo del menu 
        frm.ShowDialog()
        TxtIdContacto.Text = VELTEVIK_varnum1
        TxtContacto.Text = VELTEVIK_varstr1

        If Val(TxtIdContacto.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim cmd2 As New SqlCommand
            cmd2.CommandText = "exec TORVEREX_mpercontactos_editar @IdContacto"
            cmd2.Parameters.AddWithValue("@IdContacto", TxtIdContacto.Text)
            cmd2.Connection = Conn
            Dim rd2 As SqlDataReader = cmd2.ExecuteReader

            If rd2.Read Then
                TxtEMailContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("EMail")), "", rd2.Item("EMail"))
                TxtFonoContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("Telefono")), "", rd2.Item("Telefono"))
                TxtCelularContacto.Text = IIf(DBNull.Value.Equals(rd2.Item("Celular")), "", rd2.Item("Celular"))
            Else
                TxtEMailContacto.Text = ""
                TxtFonoContacto.Text = ""
                TxtCelularContacto.Text = ""
            End If
            rd2.Close()
            Cierra_Coneccion()
        Else
            TxtEMailContacto.Text = ""
            TxtFonoContacto.Text = ""
            TxtCelularContacto.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The chosen glosa replaces the mutual text; since varstr1 is reset first, closing the dialog
    ''' without a choice leaves the box empty.
    ''' </summary>
    Private Sub ButtonAyudaMutual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMutual.Click
        Dim frm As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 15
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtMutual.Text = VELTEVIK_varstr1
    End Sub
    ''' <summary>
    ''' Opens the person editor on this record's IdPer; the header boxes are not reloaded
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonVerPersonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPersonas.Click
        'IMPORTANTE ES MODIFICAR LA LLAVE IdPer
        Dim frm As New FormEPersonas
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual2 = ""
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prints the header through a Crystal report whose database logon is replaced with the
    ''' session's connection settings.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim rptdoc As New ReportDocument
        Dim form As New FormInformes
        Dim memo20 As String

        ' Uses a country-specific report when one exists. With VELTEVIK_SiglaInternet ".pe" the file is
        ' Imp_EPDatosBasicos_pe.rpt; with ".cl" no suffix is added.
        memo20 = VELTEVIK_RutaInformes & "\" & "Imp_EPDatosBasicos" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        ' Fallback to the generic report: for ".pe" a missing Imp_EPDatosBasicos_pe.rpt becomes
        ' Imp_EPDatosBasicos.rpt; for ".cl" the replace finds no "_cl.rpt" and the path stays as
        ' it is.
        If Not System.IO.File.Exists(memo20) Then
            memo20 = Replace(memo20, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If

        rptdoc.Load(memo20)

        'PARA SERVIDOR DE INTERNET
        rptdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myTables As Tables = rptdoc.Database.Tables
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New ConnectionInfo
        ' Every table in the report gets the same server, database and credentials, and its
        ' location is requalified as database.dbo.table, so the report reads from the session's
        ' database whatever it was designed against.
        For Each myTable In myTables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo

            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next


        ' The report is filtered by the record id from TxtIdEPAdmin.
        rptdoc.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))


        form.CrystalReportViewer1.ReportSource = rptdoc
        form.ShowDialog()

    End Sub

    ''' <summary>
    ''' Loads the parameter rows for this record with fixed arguments 'EPago' and 'Si', filtered by
    ''' the selected contract type, which is sent as "" when nothing is selected.
    ''' </summary>
    Private Sub BuscarGrillaDatos()
        If TxtIdEPAdmin.Text = 0 Then Exit Sub

        Abre_Coneccion(0)  'Se conecta

        Dim myCmd As String = "exec TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDesde,'EPago'"
        myCmd = myCmd & ",'Si'" 'Es cabeza
        myCmd = myCmd & ",@Uso"
        Dim da As New SqlDataAdapter(myCmd, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdEPAdmin.Text)
        da.SelectCommand.Parameters.AddWithValue("@Uso", "" & IIf(ComboTipoContrato.SelectedValue <> "", ComboTipoContrato.SelectedValue, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        DGVParametros.DataSource = bs.DataSource
        Cierra_Coneccion()

        ' After a reload, bs.Find returns -1 when the kept IdContDet is gone; the grid is bound to
        ' the BindingSource so Position selects the row, and it only scrolls when the row was
        ' found.
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdContdet", KeyBuscar)
            bs.Position = index
            DGVParametros.DataSource = bs
            If Not index < 0 Then
                DGVParametros.FirstDisplayedScrollingRowIndex = index
            End If
        End If

    End Sub
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click

        Call Editar_Grilla()

    End Sub
    ''' <summary>
    ''' Opens the parameter editor for the selected row, passing IdContDet, Nombre and TipoDato
    ''' (Nombre twice) through the globals, then reloads the grid. Nothing happens while
    ''' PanelParametros is disabled.
    ''' </summary>
    Private Sub Editar_Grilla()

        If PanelParametros.Enabled = False Then Exit Sub

        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                ' Kept before the dialog so the reload lands back on the edited row.
                KeyBuscar = DGVParametros("IdContDet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVParametros("IdContDet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVParametros("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVParametros("TipoDato", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVParametros("Nombre", DGVParametros.CurrentCell.RowIndex).Value

                Dim frm As New FormVIParametrosEdit
                frm.ShowDialog()
                BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Clears the value of the selected parameter after a Yes/No confirmation; errors are shown,
    ''' but the connection is still closed and the grid reloaded.
    ''' </summary>
    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        'Elimina valor de campo adicional

        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                KeyBuscar = DGVParametros("IdContDet", DGVParametros.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim parm2 As New SqlParameter("@idContDet", SqlDbType.BigInt) : parm2.Value = DGVParametros("IdContDet", DGVParametros.CurrentCell.RowIndex).Value : cmd.Parameters.Add(parm2)
                Try
                    Dim dr = cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()
                BuscarGrillaDatos()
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
    ''' Rebuilds the parameter relations for this id and contract type under the 'EPago' origin,
    ''' then reloads the grid; runs after each save and from its own button.
    ''' </summary>
    Private Sub actualizar()
        'Actualiza Relaciones en tablas
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim parm2 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10) : parm2.Value = VELTEVIK_Cliente : cmd.Parameters.Add(parm2)
            Dim parm3 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10) : parm3.Value = VELTEVIK_Empresa : cmd.Parameters.Add(parm3)
            Dim parm4 As New SqlParameter("@idDesde", SqlDbType.BigInt) : parm4.Value = Val(TxtIdEPAdmin.Text) : cmd.Parameters.Add(parm4)
            Dim parm5 As New SqlParameter("@uso", SqlDbType.VarChar, 50) : parm5.Value = ComboTipoContrato.SelectedValue : cmd.Parameters.Add(parm5)
            Dim parm6 As New SqlParameter("@IdTipoDesde", SqlDbType.VarChar, 50) : parm6.Value = "EPago" : cmd.Parameters.Add(parm6)
            Dim dr = cmd.ExecuteReader()
            Cierra_Coneccion()
            BuscarGrillaDatos()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Word output: requires a format, fetches the template named in the format list into the
    ''' Plantillas folder under DirectorioTrabajo, then has DocWord build the document for this id
    ''' and contract type.
    ''' </summary>
    Private Sub ButtonImprimir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click
        If ComboBoxFormato.Text = "" Then
            MsgBox("Debe seleccionar Formato impresión.")
            Exit Sub
        End If
        ' Para imprimir el documento WORD con la plantilla
        Bajar_Archivo(ComboBoxFormato.Text, DirectorioTrabajo & "/Plantillas/" & ComboBoxFormato.Text)

        Dim ob1 = New DocWord(VELTEVIK_Coneccion, VELTEVIK_Empresa, VELTEVIK_Cliente)
        ob1.GenerarDocImobiliaria(ComboTipoContrato.Text, TxtIdEPAdmin.Text, ComboBoxFormato.Text, "EPago")
    End Sub

    ''' <summary>
    ''' Lists the print formats for the current contract type. With no type it returns and leaves
    ''' the previous list; a failed query is swallowed and binds an empty table, which empties the
    ''' list.
    ''' </summary>
    Private Sub Llena_formato()

        Dim dt As New DataTable
        If ComboTipoContrato.Text = "" Then Exit Sub

        Try
            Dim miConsulta As String = "exec TORVEREX_VISubirFormatoUso_Buscar @Cliente,@Empresa,'Epago',@Uso"
            ' This adapter gets the connection string instead of the shared Conn, so Fill opens
            ' and closes its own connection.
            Dim da As New SqlDataAdapter(miConsulta, VELTEVIK_Coneccion)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            da.SelectCommand.Parameters.AddWithValue("@Uso", ComboTipoContrato.Text)
            da.Fill(dt)
        Catch ex As System.Exception
        End Try

        ComboBoxFormato.DataSource = dt
        ComboBoxFormato.DisplayMember = "NombreArchivo"
        ComboBoxFormato.ValueMember = "NombreArchivo"
    End Sub
    ''' <summary>
    ''' Fills the contract-type list and selects its first entry when there is one; Llena_Campos
    ''' later replaces that with the record's stored type. Display and value both use the Uso column
    ''' returned by the query.
    ''' </summary>
    Private Sub Llena_TipoReserva()
        Dim dt As New DataTable
        dt.Columns.Add("Nombre", GetType(String))

        Dim SqlStr As String = "exec TORVEREX_VIFormatoUso_Buscar @Cliente,@Empresa,'Epago','',''"
        Call Abre_Coneccion(False)

        Dim da As New SqlDataAdapter(SqlStr, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(dt)
        ComboTipoContrato.DataSource = dt
        ComboTipoContrato.DisplayMember = "Uso"
        ComboTipoContrato.ValueMember = "Uso"
        If ComboTipoContrato.Items.Count > 0 Then ComboTipoContrato.SelectedIndex = 0
        Call Cierra_Coneccion()


    End Sub

    ''' <summary>
    ''' Formats depend on the contract type, so the list is reloaded whenever the selection changes.
    ''' </summary>
    Private Sub ComboTipoContrato_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoContrato.SelectedIndexChanged
        Call Llena_formato()
    End Sub

    ''' <summary>
    ''' Help opens modeless, keyed by this form's name.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim frm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEEPDatosBasicos"
        frm.Show()

    End Sub
End Class
