' Handles the button events of the warehouse-exit form: lookup dialogs, sending for approval,
' printing, totals, duplicating, and saving or loading a reusable "Salida Tipo" template of rows.
' Most handlers follow one pattern. They set the shared VELTEVIK_ globals, open a modal form with
' ShowDialog, then read the chosen values back from the same globals. Database calls open the
' shared Conn with Abre_Coneccion(False) and release it with Cierra_Coneccion, so each query has
' to close its reader before the next one opens the connection again. Option Compare Text makes
' every = and <> string comparison here case-insensitive, including the checks against aTipoBod,
' aEstadoAprobado and the combo items.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Constructor.ModuloConstructor

Partial Public Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form

#Region "Botones Barra de Navegacion"

    ''' <summary>
    ''' The return globals are reset before the dialog opens, so closing it without a choice leaves
    ''' TxtIdRecibe as 0 and TxtRecibe empty, not a value left over from an earlier lookup.
    ''' </summary>
    Private Sub ButtonAyudaRecibe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecibe.Click
        Dim Formulario As New FormBPersonas

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado S/Obra"           ' Lista de emnpleados de la empresa independiente de las obras 
        VELTEVIK_LlaveActual3 = ""

        ' The person list is fixed to "Si" and the combo is disabled, so the user cannot widen the
        ' list to other values.
        Formulario.ComboVigente.Text = "Si"
        Formulario.ComboVigente.Enabled = False

        Formulario.ShowDialog()
        TxtIdRecibe.Text = VELTEVIK_varnum1
        TxtRecibe.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' The notes dialog is keyed by document type and header id. Val turns non-numeric or empty id
    ''' text into 0.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Formulario As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Formulario.ShowDialog()

    End Sub

    ''' <summary>
    ''' Maps the document type to a permission code for Valida_Usuario. Several types share a code:
    ''' indexes 3 and 4 give F5, 5 and 6 give F4, 7 and 8 give F6. If no type matches, formu stays
    ''' empty and is still passed on.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Formulario As New FormEAdjuntos
        Dim formu As String
        formu = ""

        If LblTipoBod.Text = aTipoBod(0) Then
            formu = "F1"
        ElseIf LblTipoBod.Text = aTipoBod(1) Then
            formu = "F2"
        ElseIf LblTipoBod.Text = aTipoBod(2) Then
            formu = "F3"
        ElseIf LblTipoBod.Text = aTipoBod(3) Then
            formu = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(4) Then
            formu = "F5"
        ElseIf LblTipoBod.Text = aTipoBod(5) Then
            formu = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(6) Then
            formu = "F4"
        ElseIf LblTipoBod.Text = aTipoBod(7) Then
            formu = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(8) Then
            formu = "F6"
        ElseIf LblTipoBod.Text = aTipoBod(9) Then
            formu = "F7"
        ElseIf LblTipoBod.Text = aTipoBod(10) Then
            formu = "F8"
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        ' Permission levels 3 and 4 become the "Si"/"No" strings the attachments form reads as its
        ' edit and delete flags.
        Formulario.MOD_EDITA = IIf(Valida_Usuario(formu, 3) = True, "Si", "No")
        Formulario.MOD_ELIMINA = IIf(Valida_Usuario(formu, 4) = True, "Si", "No")
        Formulario.ShowDialog()

    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        ' A document already at aEstadoAprobado(2) is refused with a message. The early Exit Sub
        ' skips the state change and the save below.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text, LblTipoBod.Text, Val(TxtIdBCabeza.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(2)
            ' The displayed approval state comes from Llena_EstadoAprobado. If it returns
            ' aEstadoAprobado(2) the field keeps that value, otherwise it drops to
            ' aEstadoAprobado(1).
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

        ' Only a document still in the first state (aEstadoDoc(0)) moves to aEstadoDoc(1), and
        ' that change is recorded through Graba_Estados. Any later state is left as it is.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
        End If

        ' Grabar runs after both state fields are set, so the saved record carries the new states.
        ' The form then switches to edit mode with Activa_Campos(3).
        Grabar()
        MOD_AccionActual = "Editar"
        Activa_Campos(3)
        MsgBox("Proceso terminado.")

    End Sub

    ''' <summary>
    ''' Gets the budget id (wppto) of the current work, opens the area/partida picker for that
    ''' budget, and validates the pick with two checks. It then fills the names and looks up the
    ''' location group, which decides whether the location button is enabled.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim Formulario As New FormBAreaPartidaRec2
        Dim sSql As String
        Dim rs As SqlDataReader

        Abre_Coneccion(False)

        Dim Cmd As New SqlCommand()
        sSql = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Cmd.CommandText = String.Format(sSql)
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))

        rs = Cmd.ExecuteReader()
        If rs.Read Then
            ' A null IdPptoTrabajo becomes 0. wppto is a form-level field, so later lookups in
            ' this method and elsewhere read this value.
            wppto = IIf(IsDBNull(rs("IdPptoTrabajo")), 0, rs("IdPptoTrabajo"))
            rs.Close()
            Cierra_Coneccion()
        Else
            wppto = 0
            rs.Close()
            Cierra_Coneccion()
            ' When no row is found, the reader and connection are already closed, so leaving here
            ' opens no dialog and leaves the shared connection released.
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0
        ' The budget id goes through LlaveActual, so the picker lists only the area/partida pairs
        ' of that budget.
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"

        Formulario.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdDet.Text = VELTEVIK_varnum1

        ' The first check blocks partidas closed to consumption and shows a message. The second
        ' check runs only when the first passes, and a failure there clears the three fields
        ' without any message from this method.
        If CHEQUEA_ASIGNA_PARTIDAS(wppto, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        Else
            Dim chequear As Boolean = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            If chequear = False Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If
        End If

        ' Names are looked up even after the fields were cleared, which then uses an empty area
        ' code and "0" as the detail id.
        TxtNombreArea.Text = Nombre_de_Area(wppto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(wppto, TxtIdDet.Text)

        ' The group query runs only for a non-zero budget. Because an unknown work has already
        ' exited above, wppto can be 0 here only when the work has no budget id. In that case
        ' TxtGrupoUbic and the location button keep their previous state.
        If wppto <> 0 Then
            Abre_Coneccion(False)

            Dim Cmd2 As New SqlCommand()
            sSql = "exec TORVEREX_obrapresuparea_BuscarGrupo @IdPpto,@CodigoArea,@Partida,@IdDet"
            Cmd2.CommandText = String.Format(sSql)
            Cmd2.Connection = Conn
            Cmd2.Parameters.AddWithValue("@IdPpto", wppto)
            Cmd2.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            Cmd2.Parameters.AddWithValue("@Partida", TxtPartida.Text)
            Cmd2.Parameters.AddWithValue("@IdDet", TxtIdDet.Text)

            Dim rs2 As SqlDataReader = Cmd2.ExecuteReader()
            If rs2.Read Then
                TxtGrupoUbic.Text = IIf(IsDBNull(rs2("GrupoUbic")), "", rs2("GrupoUbic"))
                ' The location button is enabled only when a group row exists, because
                ' ButtonAyudaUbicacion_Click passes TxtGrupoUbic as its filter key.
                ButtonAyudaUbicacion.Enabled = True
            Else
                TxtGrupoUbic.Text = ""
                ButtonAyudaUbicacion.Enabled = False
            End If
            rs2.Close()
            Cierra_Coneccion()

        End If

    End Sub

    Private Sub ButtonAyudaUbicacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbicacion.Click
        Dim Formulario As New FormBUbicaciones

        ' VELTEVIK_varstr1 is cleared first, so cancelling the dialog writes an empty location.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtGrupoUbic.Text
        VELTEVIK_varstr1 = ""
        Formulario.ShowDialog()
        TxtUbicacion.Text = VELTEVIK_varstr1
    End Sub

#End Region

    ''' <summary>
    ''' The state history dialog is keyed by type, header id and document number. Val gives 0 for
    ''' empty text.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim Formulario As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        Formulario.ShowDialog()

    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Formulario As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoBod.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdBCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroBodObra.Text)
        ' The approval dialog gets "No" in LlaveActual4 when the document state is "Terminado" (in
        ' any letter case) and "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""

        Formulario.ShowDialog()
        ' VELTEVIK_varstr1 was cleared before the dialog, so empty means nothing was chosen. Saving and
        ' the note happen only when the chosen state differs from the current one.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                ' The note text takes the form "Cambio de estado de aprobacion a <state>. <type>
                ' Nº<number> Obra:<work>".
                Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Puts the current user's name into TxtDigita, then loads the detail grid. If the user has no
    ''' row, TxtDigita is left unchanged.
    ''' </summary>
    Private Sub Llena_Solicita()
        Dim rs As SqlDataReader

        Abre_Coneccion(False)

        Dim Cmd2 As New SqlCommand()
        Cmd2.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @Cliente,@Usuario")
        Cmd2.Connection = Conn
        Cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd2.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))

        rs = Cmd2.ExecuteReader()
        If rs.Read Then
            TxtDigita.Text = IIf(IsDBNull(rs("Nombre")), "", rs("Nombre"))
        End If
        rs.Close()

        Cierra_Coneccion()

        Llena_Detalle()

    End Sub

#Region "Imprimir"

    ''' <summary>
    ''' Prints the document with a Crystal report loaded from VELTEVIK_RutaInformes. The report uses
    ''' the configured server, database and credentials, and is filtered by client, company and
    ''' header id.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim myReportDocument As New ReportDocument
        Dim FormularioImpresion As New FormInformes

        'cargar reporte
        myReportDocument.Load(VELTEVIK_RutaInformes & "\Imp_BodSalidaPComp.rpt")

        'parametros de conexion
        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' A single ConnectionInfo is reused for every table. The same four values are written on
        ' each pass, and each table gets its log-on info through ApplyLogOnInfo.
        Dim mytables As Tables = myReportDocument.Database.Tables
        'crea objeto de informacion conexion
        Dim myConnectionInfo As New ConnectionInfo
        For Each mytable As Table In mytables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            'crea objeto de informacion login para las tablas
            Dim myTableLogonInfo As TableLogOnInfo = mytable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            'aplica informacion login a la tabla
            mytable.ApplyLogOnInfo(myTableLogonInfo)
            'nombre de la tabla
            mytable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Points each table at the configured database, so a table named T in database D
            ' becomes "D.dbo.T" whatever location is stored in the report file.
            mytable.Location = VELTEVIK_Conn_bdatos & ".dbo." & mytable.Name
        Next

        'adiciona parametros del reporte 
        myReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@IdBCabeza", TxtIdBCabeza.Text)

        'carga formulario de reporte
        FormularioImpresion.CrystalReportViewer1.ReportSource = myReportDocument
        FormularioImpresion.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after the user is done with it.
        myReportDocument.Close()
        myReportDocument.Dispose()
    End Sub

#End Region


    Private Sub ButtonAyudaBodega_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim Formulario As New FormBObraBodegas

        ' Clearing the return value first means a cancelled dialog leaves TxtBodega empty. The
        ' list is keyed by the current work.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        Formulario.ShowDialog()
        TxtBodega.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Reads the document total from the database into TxtValorTotal. A missing row or a null Total
    ''' gives 0. The text is then reformatted with two decimals in the current culture, so 1234.5
    ''' shows as "1,234.50" under en-US.
    ''' </summary>
    Private Sub Suma()
        Dim rs As SqlDataReader

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand()
        Dim sSql As String
        sSql = "exec TORVEREX_bodsalidapcompcabeza_Suma @IdBCabeza"
        cmd.CommandText = String.Format(sSql)
        cmd.Connection = Conn
        cmd.Parameters.AddWithValue("@IdBCabeza", TxtIdBCabeza.Text)

        rs = cmd.ExecuteReader()
        If rs.Read Then
            TxtValorTotal.Text = IIf(IsDBNull(rs("Total")), 0, rs("Total"))
        Else
            TxtValorTotal.Text = 0
        End If

        rs.Close()
        Cierra_Coneccion()

        TxtValorTotal.Text = CDbl(TxtValorTotal.Text).ToString("N2")

    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click

        ' Setting the id to 0 and the mode to "Nuevo" makes the next save create a new document
        ' from the fields still on screen. Location and both states are reset to their initial
        ' values, and approval is disabled until the copy is sent.
        TxtIdBCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        TxtUbicacion.Text = ""
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False

        Llena_Campos()
        Suma()
        Activa_Campos(1)

    End Sub

    '' Tipo de Salida

    Private Sub btnGrabarSalidaTipo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrabarSalidaTipo.Click
        ' Creates a new Salida Tipo or updates the selected one through a stored procedure. The
        ' choice depends on whether an existing type was loaded (txtExisteSalidaTipo visible). A
        ' @Result of 0 means success in both cases.
        Dim sSalidaTipoValor As String
        Dim iResultadoOK As Integer
        Dim Msg As String
        Dim cmd As SqlCommand

        Try
            Msg = ""
            ' The connection is opened before validation. The early Exit Sub calls below are
            ' inside the Try, so the Finally block still closes the connection.
            Abre_Coneccion(False)
            ' Saving needs at least one row in DGVRecursos. The rows themselves are not sent; the
            ' procedure receives the header id.
            If Me.DGVRecursos.RowCount = 0 Then
                MessageBox.Show("Error. La grilla no posee elementos para ingresar", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Name and description are trimmed, upper-cased and stripped of apostrophes, and the
            ' result is written back to the text box. For example " ab'c " becomes "ABC".
            Me.txtSalidaTipoNombre.Text = Me.txtSalidaTipoNombre.Text.Trim.ToUpper.Replace("'", "")
            If Me.txtSalidaTipoNombre.Text = "" Then
                MessageBox.Show("Error. Debe asignar un nombre a la Salida Tipo", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.TxtSalidaTipoDesc.Text = Me.TxtSalidaTipoDesc.Text.Trim.ToUpper.Replace("'", "")
            If Me.TxtSalidaTipoDesc.Text = "" Then
                MessageBox.Show("Error. Debe asignar una descripcion a la Salida Tipo", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' "0" asks the procedure to create a new type. When an existing type was selected, its
            ' id from ComboTipoSalidaId is sent, and the call becomes an update.
            sSalidaTipoValor = "0"
            If txtExisteSalidaTipo.Visible = True Then
                sSalidaTipoValor = Me.ComboTipoSalidaId.Text
            End If

            cmd = New SqlCommand("TORVEREX_creaSalidaTipo", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim spCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            spCliente.Direction = ParameterDirection.Input
            spCliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(spCliente)

            Dim spEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            spEmpresa.Direction = ParameterDirection.Input
            spEmpresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(spEmpresa)

            Dim spIdBCabeza As New SqlParameter("@IdBCabeza", SqlDbType.Int)
            spIdBCabeza.Direction = ParameterDirection.Input
            ' Convert.ToInt32 throws on empty or non-numeric id text. The general Exception
            ' handler below catches it and shows its message.
            spIdBCabeza.Value = Convert.ToInt32(Me.TxtIdBCabeza.Text.Trim())
            cmd.Parameters.Add(spIdBCabeza)

            Dim spSalidaNombre As New SqlParameter("@SalidaNombre", SqlDbType.VarChar, 100)
            spSalidaNombre.Direction = ParameterDirection.Input
            spSalidaNombre.Value = Me.txtSalidaTipoNombre.Text
            cmd.Parameters.Add(spSalidaNombre)

            Dim spSalidaDescripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 250)
            spSalidaDescripcion.Direction = ParameterDirection.Input
            spSalidaDescripcion.Value = Me.TxtSalidaTipoDesc.Text
            cmd.Parameters.Add(spSalidaDescripcion)

            Dim spIdSalidaTipoApp As New SqlParameter("@IdSalidaTipoApp", SqlDbType.Int)
            spIdSalidaTipoApp.Direction = ParameterDirection.Input
            spIdSalidaTipoApp.Value = Convert.ToInt32(sSalidaTipoValor)
            cmd.Parameters.Add(spIdSalidaTipoApp)

            Dim spResult As New SqlParameter("@Result", SqlDbType.Int)
            spResult.Direction = ParameterDirection.Output
            cmd.Parameters.Add(spResult)

            cmd.ExecuteNonQuery()
            ' The output parameter is read after ExecuteNonQuery, and the branches below choose
            ' the create or modify message from it.
            iResultadoOK = Integer.Parse(cmd.Parameters("@Result").Value)

            If sSalidaTipoValor = "0" Then
                If iResultadoOK = 0 Then
                    ' The combos are reloaded only after a successful creation, so the new type
                    ' can be picked straight away.
                    Llena_Salida_Tipo()
                    MessageBox.Show("El Ingreso de Tipo de Salida ha finalizado exitosamente", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Error. El Ingreso de Tipo de Salida ha fallado", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                If iResultadoOK = 0 Then
                    MessageBox.Show("La Modificacion de Tipo de Salida ha finalizado exitosamente", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Error. la Modificacion de Tipo de Salida ha fallado", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex1 As InvalidOperationException
            ' InvalidOperationException gets a fixed message. Every other exception shows its own
            ' message text.
            Msg = "Error. Operacion no valida"
            MessageBox.Show(Msg, "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Msg = ex.Message
            MessageBox.Show(Msg, "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Loads all types for the client and company into three combos in the same row order. Index i
    ''' therefore refers to the same type in all three, and BtnTiposalidaSelecc_Click depends on
    ''' that. The first name is preselected when any exist.
    ''' </summary>
    Private Sub Llena_Salida_Tipo()
        Dim rs As SqlDataReader
        Dim cmd As SqlCommand

        Abre_Coneccion(False)
        cmd = New SqlCommand()
        cmd.CommandText = String.Format("exec TORVEREX_TraeSalidaTipo @Cliente,@Empresa")
        cmd.Connection = Conn
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))

        rs = cmd.ExecuteReader()
        Me.ComboTipoSalida.Items.Clear()
        Me.ComboTipoSalidaDesc.Items.Clear()
        Me.ComboTipoSalidaId.Items.Clear()
        While rs.Read
            Me.ComboTipoSalida.Items.Add(rs("SalidaNombre").ToString())
            Me.ComboTipoSalidaDesc.Items.Add(rs("Descripcion").ToString())
            Me.ComboTipoSalidaId.Items.Add(rs("IdSalidaTipo").ToString())
        End While
        If Me.ComboTipoSalida.Items.Count > 0 Then
            Me.ComboTipoSalida.Text = Me.ComboTipoSalida.Items(0).ToString()
        End If
        rs.Close()
        Cierra_Coneccion()

    End Sub

    Private Sub BtnTiposalidaSelecc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTiposalidaSelecc.Click
        Dim I As Integer
        Dim sSalidaNombre As String
        Dim sSalidaID As String
        Dim fExiste As Boolean

        Me.txtIdTrabajo.Text = "0"
        Me.txtExisteSalidaTipo.Visible = False
        If Me.ComboTipoSalida.Items.Count = 0 Then
            Exit Sub
        End If
        If Me.ComboTipoSalida.Text.Trim() = "" Then
            Exit Sub
        End If

        sSalidaNombre = Me.ComboTipoSalida.Text.Trim
        fExiste = False
        For I = 0 To Me.ComboTipoSalida.Items.Count - 1
            If Me.ComboTipoSalida.Items(I).ToString() = sSalidaNombre Then
                fExiste = True
                Exit For
            End If
        Next
        If Not (fExiste) Then
            MessageBox.Show("Error. El Tipo de Salida seleccionado no existe", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ComboTipoSalida.Text = ""
            Exit Sub
        End If

        ' The radio button is cleared here and set again only when Llena_Detalle_Desde_Salidatipo
        ' loads the rows without an error.
        Me.rbTipoPartida.Checked = False
        ' Showing txtExisteSalidaTipo is the flag that makes btnGrabarSalidaTipo_Click send this
        ' id as an update.
        Me.txtExisteSalidaTipo.Visible = True
        Me.txtSalidaTipoNombre.Text = sSalidaNombre
        Me.TxtSalidaTipoDesc.Text = Me.ComboTipoSalidaDesc.Items(I).ToString()
        sSalidaID = Me.ComboTipoSalidaId.Items(I).ToString()
        Me.ComboTipoSalidaId.Text = sSalidaID
        Me.txtIdTrabajo.Text = sSalidaID
        Llena_Detalle_Desde_Salidatipo(sSalidaID)

    End Sub

    ''' <summary>
    ''' Replaces the DGVRecursos data with the rows of the given type. Any error is shown as the
    ''' full exception text, and the connection is closed in Finally.
    ''' </summary>
    Private Sub Llena_Detalle_Desde_Salidatipo(ByRef sIdTipoSalida As String)
        Dim bs As New BindingSource()
        Dim dt As New DataTable()

        Try
            Dim sda As New SqlDataAdapter("exec TORVEREX_TraeSalidaTipo_Especifica @IdSalidaTipo", Conn)
            sda.SelectCommand.Parameters.AddWithValue("@IdSalidaTipo", sIdTipoSalida)
            Me.DGVRecursos.Enabled = True
            ' The DataSource is cleared before filling, so the old columns and rows are dropped
            ' and do not remain beside the new ones.
            Me.DGVRecursos.DataSource = Nothing
            Me.DGVRecursos.Refresh()
            Abre_Coneccion(False)
            sda.Fill(dt)
            bs.DataSource = dt
            Me.DGVRecursos.DataSource = bs.DataSource
            ' The first two result columns are hidden by position, so this depends on the column
            ' order the procedure returns.
            Me.DGVRecursos.Columns(0).Visible = False
            Me.DGVRecursos.Columns(1).Visible = False
            Me.DGVRecursos.Refresh()
            Me.rbTipoPartida.Checked = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub TxtllenaCampos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TxtllenaCampos.Click
        ' Fills the template name from the partida name in upper case. The description adds
        ' today's short date and the current user, separated by spaces. Apostrophes are left in
        ' here and removed at save time.
        Me.txtSalidaTipoNombre.Text = Me.TxtNombrePartida.Text.Trim.ToUpper
        Me.TxtSalidaTipoDesc.Text = Me.TxtNombrePartida.Text.Trim.ToUpper & " " & Today.ToShortDateString.ToString & " " & VELTEVIK_Usuario
    End Sub

    ''' <summary>
    ''' Puts the template fields back into new-type mode: empty text, id "0", the existing-type flag
    ''' hidden and the radio button cleared, which is the same state BtnTiposalidaSelecc_Click sets
    ''' before validating.
    ''' </summary>
    Private Sub txtLimpiarCampos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtLimpiarCampos.Click
        Me.txtSalidaTipoNombre.Text = ""
        Me.TxtSalidaTipoDesc.Text = ""
        Me.txtIdTrabajo.Text = "0"
        Me.txtExisteSalidaTipo.Visible = False
        Me.rbTipoPartida.Checked = False
    End Sub

End Class
