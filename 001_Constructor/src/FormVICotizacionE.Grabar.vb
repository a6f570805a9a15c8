' Holds the quotation form's save, delete, new, edit and attach logic, all run through stored
' procedures on the shared Conn, with each command wrapped between Abre_Coneccion and
' Cierra_Coneccion. Saving is a chain started by ButtonGrabar_Click. Grabar_Persona writes the
' person, then the main branch, then the contact. Each procedure's output id is written back into
' a text box that the next call reads. PersonaGrabada gates the next step: only when it is True
' does Grabar write the quotation header with those ids, after which a note is logged and the grid
' reloaded. The text boxes TxtIdCot, TxtIdPer, txtIdSucursal and TxtIdContacto are the shared
' state linking all these calls.
Imports System.Data
Imports System.Data.SqlClient
Imports System.String
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    ' Set by Grabar_Persona when the person, branch and contact were all saved.
    Private PersonaGrabada As Boolean

#Region "Grabar"
    ''' <summary>
    ''' Writes the quotation header. It must run after Grabar_Persona, because it reads TxtIdPer,
    ''' txtIdSucursal and TxtIdContacto, which that method refreshes with the ids just assigned. The
    ''' procedure returns the quotation's id and number through two output parameters.
    ''' </summary>
    Private Sub Grabar()
        Try
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("TORVEREX_VICotizCab_Grabar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@IdCot", SqlDbType.BigInt)
            ' Val turns empty or non-numeric text into 0 and stops at the first non-digit, so
            ' "12abc" sends 12 and a blank id on a new quotation sends 0.
            Prm1.Value = Val(TxtIdCot.Text)
            Cmm.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(Prm2)
            Dim Prm3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm3.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(Prm3)
            Dim Prm4 As New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
            Prm4.Value = TxtCodProy.Text
            Cmm.Parameters.Add(Prm4)
            Dim Prm5 As New SqlParameter("@NroCot", SqlDbType.BigInt)
            Prm5.Value = Val(TxtNroCot.Text)
            Cmm.Parameters.Add(Prm5)
            Dim Prm6 As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            Prm6.Value = DTPFEmision.Value
            Cmm.Parameters.Add(Prm6)
            Dim Prm7 As New SqlParameter("@FVigencia", SqlDbType.VarChar, 10)
            Prm7.Value = DTPFVigencia.Value
            Cmm.Parameters.Add(Prm7)
            Dim Prm8 As New SqlParameter("@IdPer", SqlDbType.BigInt)
            Prm8.Value = Val(TxtIdPer.Text)
            Cmm.Parameters.Add(Prm8)
            Dim Prm9 As New SqlParameter("@Rut", SqlDbType.VarChar, 30)
            Prm9.Value = TxtRut.Text
            Cmm.Parameters.Add(Prm9)
            Dim Prm10 As New SqlParameter("@IdContacto", SqlDbType.BigInt)
            Prm10.Value = Val(TxtIdContacto.Text)
            Cmm.Parameters.Add(Prm10)
            Dim Prm11 As New SqlParameter("@IdSucursal", SqlDbType.BigInt)
            Prm11.Value = Val(txtIdSucursal.Text)
            Cmm.Parameters.Add(Prm11)
            Dim Prm12 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Prm12.Value = TxtDescripcion.Text
            Cmm.Parameters.Add(Prm12)
            Dim Prm13 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            Prm13.Value = TxtEstado.Text
            Cmm.Parameters.Add(Prm13)
            Dim Prm14 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Prm14.Value = TxtEstadoAprobado.Text
            Cmm.Parameters.Add(Prm14)
            Dim Prm15 As New SqlParameter("@tipoCot", SqlDbType.VarChar, 50)
            Prm15.Value = ComboTipoCotizacion.SelectedValue
            Cmm.Parameters.Add(Prm15)
            Dim Prm16 As New SqlParameter("@IdCotAct", SqlDbType.BigInt)
            Prm16.Direction = ParameterDirection.Output
            Cmm.Parameters.Add(Prm16)
            Dim Prm17 As New SqlParameter("@NroCotAct", SqlDbType.BigInt)
            Prm17.Direction = ParameterDirection.Output
            Cmm.Parameters.Add(Prm17)
            Dim Prm18 As New SqlParameter("@Usuario", SqlDbType.VarChar, 50)
            Prm18.Value = ComboResponsable.SelectedValue
            Cmm.Parameters.Add(Prm18)
            ' The command is run only for its effect and the reader is never consumed. SqlClient
            ' fills output parameters only once the reader is closed, so Prm16 and Prm17 are read
            ' after Cierra_Coneccion.
            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            ' Writing the returned id and number back means Graba_Notas in ButtonGrabar_Click, and
            ' any later call reading TxtIdCot, gets the real id instead of 0.
            TxtIdCot.Text = Prm16.Value
            TxtNroCot.Text = Prm17.Value
            Call Llena_Campos()
            Call actualizar()
            ' Mode 3 is the one used after a save, as opposed to 1 for a new record and 2 for
            ' editing in the buttons below.
            Call Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the financing inputs for the current quotation to the dividend procedure, then reloads
    ''' the simulation grid with BuscarGrillaSimulacion. The text values go in raw, without Val. A
    ''' blank or non-numeric amount or rate therefore fails conversion when the command runs, and
    ''' the Catch shows the message.
    ''' </summary>
    Private Sub Grabar_Simulacion()
        Try
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("TORVEREX_VICotizSimulacion_Dividendo", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@idCotizacion", SqlDbType.BigInt)
            Prm1.Value = TxtIdCot.Text
            Cmm.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@montoFinan", SqlDbType.Money)
            Prm2.Value = txtMonFin.Text
            Cmm.Parameters.Add(Prm2)
            Dim Prm3 As New SqlParameter("@interesAnual", SqlDbType.Decimal)
            Prm3.Value = TxtInteres.Text
            Cmm.Parameters.Add(Prm3)
            Dim Prm4 As New SqlParameter("@otrosCostos", SqlDbType.Decimal)
            Prm4.Value = txtOtrosCostos.Text
            Cmm.Parameters.Add(Prm4)
            Dim Prm5 As New SqlParameter("@monedaFinanciar", SqlDbType.VarChar)
            ' A currency is chosen only when VELTEVIK_Pais is Peru, in any letter case. Every other
            ' country sends an empty string.
            If VELTEVIK_Pais.ToUpper = "PERU" Then
                ' When neither radio button is checked, the else branch still sends "Dolares".
                If RbSoles.Checked = True Then
                    Prm5.Value = "Soles"
                Else
                    Prm5.Value = "Dolares"
                End If
            Else
                Prm5.Value = ""
            End If

            Cmm.Parameters.Add(Prm5)
            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            Call BuscarGrillaSimulacion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the person, then their main branch, then the contact. Each step has its own Try, so a
    ''' failure shows a message and the remaining steps are skipped.
    ''' </summary>
    Private Sub Grabar_Persona()
        ' Cleared first so that any step below that exits early leaves the flag False, and
        ' ButtonGrabar_Click then stops before writing the quotation.
        PersonaGrabada = False

        ' A blank contact name takes the person's name, and it is written back to the text box so
        ' the form shows what was saved.
        If TxtNombreContacto.Text = "" Then
            TxtNombreContacto.Text = TxtNombre.Text
        End If

        Try
            Call Abre_Coneccion(False)
            ' The single name box is sent as nombre, razonsocial and Apellido1 alike. The fixed
            ' Si/No flags record the person as current and as a client only, not a supplier,
            ' employee or contractor.
            Dim Cmm As New SqlCommand("TORVEREX_mpersonas_Grabar3", Conn)
            Cmm.CommandType = CommandType.StoredProcedure

            Dim Prm1 As New SqlParameter("@cliente1", SqlDbType.VarChar, 10)
            Prm1.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(Prm1)

            Dim Prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(Prm2)

            Dim Prm3 As New SqlParameter("@idper", SqlDbType.BigInt)
            ' Unlike the branch and contact steps, the raw text is passed here. An empty or
            ' non-numeric TxtIdPer makes the BigInt conversion fail when the command runs, which
            ' lands in the Catch below and stops the chain.
            Prm3.Value = TxtIdPer.Text
            Cmm.Parameters.Add(Prm3)

            Dim Prm4 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            Prm4.Value = TxtRut.Text
            Cmm.Parameters.Add(Prm4)

            Dim Prm5 As New SqlParameter("@nombre", SqlDbType.VarChar, 100)
            Prm5.Value = TxtNombre.Text
            Cmm.Parameters.Add(Prm5)

            Dim Prm6 As New SqlParameter("@razonsocial", SqlDbType.VarChar, 100)
            Prm6.Value = TxtNombre.Text
            Cmm.Parameters.Add(Prm6)

            Dim Prm7 As New SqlParameter("@giro", SqlDbType.VarChar, 50)
            Prm7.Value = ""
            Cmm.Parameters.Add(Prm7)

            Dim Prm8 As New SqlParameter("@vigente", SqlDbType.Char, 2)
            Prm8.Value = "Si"
            Cmm.Parameters.Add(Prm8)

            Dim Prm9 As New SqlParameter("@cliente", SqlDbType.Char, 2)
            Prm9.Value = "Si"
            Cmm.Parameters.Add(Prm9)

            Dim Prm10 As New SqlParameter("@proveedor", SqlDbType.Char, 2)
            Prm10.Value = "No"
            Cmm.Parameters.Add(Prm10)

            Dim Prm11 As New SqlParameter("@empleado", SqlDbType.Char, 2)
            Prm11.Value = "No"
            Cmm.Parameters.Add(Prm11)

            Dim Prm12 As New SqlParameter("@contratista", SqlDbType.Char, 2)
            Prm12.Value = "No"
            Cmm.Parameters.Add(Prm12)

            Dim Prm13 As New SqlParameter("@notas", SqlDbType.Text)
            Prm13.Value = ""
            Cmm.Parameters.Add(Prm13)

            Dim Prm14 As New SqlParameter("@web", SqlDbType.VarChar, 50)
            Prm14.Value = ""
            Cmm.Parameters.Add(Prm14)

            Dim Prm15 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Prm15.Value = TxtDescripcion.Text
            Cmm.Parameters.Add(Prm15)

            Dim Prm16 As New SqlParameter("@Apellido1", SqlDbType.VarChar, 50)
            Prm16.Value = TxtNombre.Text
            Cmm.Parameters.Add(Prm16)

            Dim Prm17 As New SqlParameter("@Apellido2", SqlDbType.VarChar, 50)
            Prm17.Value = ""
            Cmm.Parameters.Add(Prm17)

            Dim Prm18 As New SqlParameter("@Nombres", SqlDbType.VarChar, 50)
            Prm18.Value = ""
            Cmm.Parameters.Add(Prm18)

            Dim Prm19 As New SqlParameter("@IdPerAct", SqlDbType.Int)
            Prm19.Direction = ParameterDirection.Output
            Cmm.Parameters.Add(Prm19)

            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            ' The person id returned here is what the branch and contact steps send as @idper.
            TxtIdPer.Text = Prm19.Value
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Exit Sub skips the branch and contact steps and leaves PersonaGrabada False.
            Exit Sub
        End Try
        Try
            Call Abre_Coneccion(False)
            ' Every save writes the branch with type and description "Principal", so only this one
            ' branch is kept in step with the form's address fields.
            Dim Cmm As New SqlCommand("TORVEREX_mpersucursales_Grabar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm1.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(Prm1)
            Dim Prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(Prm2)
            Dim Prm3 As New SqlParameter("@idper", SqlDbType.BigInt)
            Prm3.Value = Val(TxtIdPer.Text)
            Cmm.Parameters.Add(Prm3)
            Dim Prm4 As New SqlParameter("@sucursal", SqlDbType.BigInt)
            Prm4.Value = Val(txtIdSucursal.Text)
            Cmm.Parameters.Add(Prm4)
            Dim Prm5 As New SqlParameter("@tiposucursal", SqlDbType.VarChar, 10)
            Prm5.Value = "Principal"
            Cmm.Parameters.Add(Prm5)
            Dim Prm6 As New SqlParameter("@descripcion", SqlDbType.VarChar, 30)
            Prm6.Value = "Principal"
            Cmm.Parameters.Add(Prm6)
            Dim Prm7 As New SqlParameter("@direccion", SqlDbType.VarChar, 50)
            Prm7.Value = TxtDireccion.Text
            Cmm.Parameters.Add(Prm7)
            Dim Prm8 As New SqlParameter("@comuna", SqlDbType.VarChar, 20)
            Prm8.Value = TxtComuna.Text
            Cmm.Parameters.Add(Prm8)
            Dim Prm9 As New SqlParameter("@provincia", SqlDbType.VarChar, 20)
            Prm9.Value = TxtProvincia.Text
            Cmm.Parameters.Add(Prm9)
            Dim Prm10 As New SqlParameter("@web", SqlDbType.VarChar, 50)
            Prm10.Value = ""
            Cmm.Parameters.Add(Prm10)
            Dim Prm11 As New SqlParameter("@telefono", SqlDbType.VarChar, 15)
            Prm11.Value = TxtTelefono.Text
            Cmm.Parameters.Add(Prm11)
            Dim Prm12 As New SqlParameter("@telefono2", SqlDbType.VarChar, 15)
            Prm12.Value = TxtTelefono2.Text
            Cmm.Parameters.Add(Prm12)
            Dim Prm13 As New SqlParameter("@fax", SqlDbType.VarChar, 15)
            Prm13.Value = ""
            Cmm.Parameters.Add(Prm13)
            Dim Prm14 As New SqlParameter("@celular", SqlDbType.VarChar, 15)
            Prm14.Value = TxtCelular.Text
            Cmm.Parameters.Add(Prm14)
            Dim Prm15 As New SqlParameter("@notas", SqlDbType.Text)
            Prm15.Value = ""
            Cmm.Parameters.Add(Prm15)
            Dim Prm16 As New SqlParameter("@Region", SqlDbType.VarChar, 20)
            Prm16.Value = ""
            Cmm.Parameters.Add(Prm16)
            Dim Prm17 As New SqlParameter("@SucursalAct", SqlDbType.Int)
            Prm17.Direction = ParameterDirection.Output
            Cmm.Parameters.Add(Prm17)
            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            ' The branch id returned here is passed to the contact step and later to Grabar as
            ' @IdSucursal.
            txtIdSucursal.Text = Prm17.Value
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Try
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("TORVEREX_mpercontactos_Grabar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Prm1.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(Prm1)

            Dim Prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Prm2.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(Prm2)

            Dim Prm3 As New SqlParameter("@idper", SqlDbType.BigInt)
            Prm3.Value = Val(TxtIdPer.Text)
            Cmm.Parameters.Add(Prm3)

            Dim Prm4 As New SqlParameter("@sucursal", SqlDbType.BigInt)
            Prm4.Value = Val(txtIdSucursal.Text)
            Cmm.Parameters.Add(Prm4)

            Dim Prm5 As New SqlParameter("@idcontacto", SqlDbType.BigInt)
            Prm5.Value = Val(TxtIdContacto.Text)
            Cmm.Parameters.Add(Prm5)

            Dim Prm6 As New SqlParameter("@contacto", SqlDbType.VarChar, 40)
            Prm6.Value = TxtNombreContacto.Text
            Cmm.Parameters.Add(Prm6)

            Dim Prm7 As New SqlParameter("@cargo", SqlDbType.VarChar, 20)
            Prm7.Value = ""
            Cmm.Parameters.Add(Prm7)

            Dim Prm8 As New SqlParameter("@telefono", SqlDbType.VarChar, 15)
            Prm8.Value = TxtTelefono.Text
            Cmm.Parameters.Add(Prm8)

            Dim Prm9 As New SqlParameter("@telefono2", SqlDbType.VarChar, 15)
            Prm9.Value = TxtTelefono2.Text
            Cmm.Parameters.Add(Prm9)

            Dim Prm10 As New SqlParameter("@fax", SqlDbType.VarChar, 15)
            Prm10.Value = ""
            Cmm.Parameters.Add(Prm10)

            Dim Prm11 As New SqlParameter("@celular", SqlDbType.VarChar, 20)
            Prm11.Value = TxtCelular.Text
            Cmm.Parameters.Add(Prm11)

            Dim Prm12 As New SqlParameter("@email", SqlDbType.VarChar, 50)
            Prm12.Value = txtEmail.Text
            Cmm.Parameters.Add(Prm12)

            Dim Prm13 As New SqlParameter("@vigente", SqlDbType.Char, 2)
            Prm13.Value = "Si"
            Cmm.Parameters.Add(Prm13)

            Dim Prm14 As New SqlParameter("@notas", SqlDbType.VarChar, 100)
            Prm14.Value = ""
            Cmm.Parameters.Add(Prm14)

            Dim Prm16 As New SqlParameter("@IdContactoAct", SqlDbType.Int)
            Prm16.Direction = ParameterDirection.Output
            Cmm.Parameters.Add(Prm16)

            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            ' The contact id feeds Grabar's @IdContacto.
            TxtIdContacto.Text = Prm16.Value
            ' Set only here, after all three procedures have returned, so True means person,
            ' branch and contact all exist with ids shown on the form.
            PersonaGrabada = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region
#Region "Botones"
    ''' <summary>
    ''' Validates, then saves in order: person chain, quotation header, audit note, grid reload. A
    ''' missing project only clears sw, so the date check still runs and may show its own message
    ''' before nothing is saved.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim sw As Boolean = True

        If TxtCodProy.Text = "" Then
            sw = False
            MsgBox("Debe agregar Proyecto.")
        End If

        ' Only the date parts are compared, so an emission of 5 March 18:00 with a validity of 5
        ' March 09:00 passes. An emission of 10 March with a validity of 9 March shows the message
        ' and saves nothing.
        If DTPFEmision.Value.Date > DTPFVigencia.Value.Date Then
            MsgBox("Fecha de emision no puede ser mayor a la fecha de vigencia.")
            Exit Sub
        End If

        If sw = True Then
            Grabar_Persona()
            ' If any of the three person steps failed, the header is not written, so the quotation
            ' never points at ids that were not assigned.
            If Not PersonaGrabada Then Exit Sub
            Grabar()
            ' Reads TxtIdCot and TxtNroCot after Grabar has replaced them with the values the
            ' procedure returned.
            Graba_Notas(XIdTipodesde, Val(TxtIdCot.Text), "Graba", "Graba Cotización Nº" & TxtNroCot.Text)
            Call BuscarGrillaDatos()
        End If
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Zero ids mark the form as holding a new quotation; Grabar later sends 0 for @IdCot.
        TxtIdCot.Text = 0
        TxtNroCot.Text = 0
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
        Call BuscarGrillaDatos()
        Call BuscarGrillaProductos()
        ' The responsible-user combo is reloaded last, after the fields and grids are reset.
        Call Llena_comboResponsable()
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' A quotation whose approval state equals aEstadoAprobado(2) cannot enter edit mode until
        ' that state changes.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)
    End Sub
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Answering No leaves everything untouched; only Yes continues.
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

        ' Control_Eliminacion answering "No" means the quotation is referenced elsewhere, so the
        ' delete procedure is never called.
        If Control_Eliminacion(XIdTipodesde, Val(TxtIdCot.Text)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("TORVEREX_VICotizCab_Eliminar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Dim Prm1 As New SqlParameter("@idCot", SqlDbType.BigInt)
            Prm1.Value = Val(TxtIdCot.Text)
            Cmm.Parameters.Add(Prm1)
            Cmm.ExecuteReader()
            Call Cierra_Coneccion()
            ' The note is logged with the id still in TxtIdCot before the form closes, since
            ' closing ends access to these text boxes.
            Graba_Notas(XIdTipodesde, TxtIdCot.Text, "Eliminar", "Eliminar Cotización Nº" & TxtNroCot.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Uploads a chosen file and records it as an attachment of the current quotation under
    ''' XIdTipodesde.
    ''' </summary>
    Private Sub ButtonEspNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspNueva.Click
        If ofdArchivo.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim n, largo As Integer
            Dim str As String
            largo = Len(ofdArchivo.FileName)
            ' Scans backwards for the last backslash to split off the bare file name. For
            ' "C:\docs\plan.pdf" it stops at n = 8, so str is "plan.pdf". With no backslash the
            ' loop ends with n = 0 and str is the whole name.
            For n = largo To 1 Step -1
                If Mid(ofdArchivo.FileName, n, 1) = "\" Then Exit For
            Next
            str = Mid(ofdArchivo.FileName, n + 1)
            Try
                ' The upload is named with XIdTipodesde and a space before the file name, while
                ' the attachment row stores only the bare name in @archivo.
                Call Subir_Archivo(XIdTipodesde & " " & str, ofdArchivo.FileName)
                Call Abre_Coneccion(False)
                Dim Cmm As New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                Cmm.CommandType = CommandType.StoredProcedure
                Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Prm1.Value = VELTEVIK_Cliente
                Cmm.Parameters.Add(Prm1)
                Dim Prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Prm2.Value = VELTEVIK_Empresa
                Cmm.Parameters.Add(Prm2)
                Dim Prm3 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                Prm3.Value = XIdTipodesde
                Cmm.Parameters.Add(Prm3)
                Dim Prm4 As New SqlParameter("@numero", SqlDbType.Int)
                Prm4.Value = Val(TxtIdCot.Text)
                Cmm.Parameters.Add(Prm4)
                Dim Prm5 As New SqlParameter("@archivo", SqlDbType.VarChar, 200)
                Prm5.Value = str
                Cmm.Parameters.Add(Prm5)
                Cmm.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' Runs after the Try whether the upload or the insert succeeded or failed. The
            ' attachment list is then refreshed through Llena_Campos.
            Call Cierra_Coneccion()
            Call Llena_Campos()
        End If
    End Sub
#End Region


End Class
