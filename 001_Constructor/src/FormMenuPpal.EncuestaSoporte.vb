' Handles most of the main form's menu items, plus the survey panel, the password lookup button
' and two support routines that Load, in the other part of the class, calls. Most handlers create
' a dialog, put its mode and keys in the shared VELTEVIK_ values it reads, and show it modally.
' Many others open FormBuscadorUniversal with a ztipo code that picks its search. Survey answers
' in DgImportacab go out one cell at a time, from GrabaEnviar through graba_linea_encuesta. Each
' database step opens and closes the shared Conn in turn, so one block must close it before the
' next opens it.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors


Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    'Nombre del proyecto:Sistema Constructor

    Private Sub ListadoGeneralDeFichasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoGeneralDeFichasToolStripMenuItem.Click
        Dim reporte As New ReportDocument
        Dim resp As New FormInformes
        Dim ConInfo As New ConnectionInfo
        Dim table As Table
        Dim tlInfo As TableLogOnInfo

        ' The report file is VELTEVIK_RutaInformes joined to a fixed file name with a backslash,
        ' so the setting must hold a folder path without a trailing separator.
        reporte.Load(VELTEVIK_RutaInformes & "\Lis_RemFichas.rpt")
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' One ConInfo object is filled and applied to each table in the report. Each table's
        ' Location is then rewritten as database.dbo.table, so the report reads from the database
        ' named in VELTEVIK_Conn_bdatos whatever database it was designed against. The password is
        ' written once more on the table's own LogOnInfo after ApplyLogOnInfo.
        For Each table In reporte.Database.Tables
            With ConInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            tlInfo = table.LogOnInfo
            tlInfo.ConnectionInfo = ConInfo
            table.ApplyLogOnInfo(tlInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name


        Next

        ' Every filter except client, company, month and year is sent as an empty string, and rows
        ' are ordered by apellido1. Month and Year both convert VELTEVIK_Fecha, so it must hold
        ' text that converts to a date.
        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reporte.SetParameterValue("@Apellido1", "")
        reporte.SetParameterValue("@Apellido2", "")
        reporte.SetParameterValue("@Obra", "")
        reporte.SetParameterValue("@Cargo1", "")
        reporte.SetParameterValue("@Estado", "")
        reporte.SetParameterValue("@Rut", "")
        reporte.SetParameterValue("@Mes", Month(VELTEVIK_Fecha))
        reporte.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        reporte.SetParameterValue("@Labor", "")
        reporte.SetParameterValue("@orden", "apellido1")



        ' ShowDialog blocks until the viewer closes, and only then is the report closed and
        ' disposed, because the viewer needs the open document to render and page it.
        resp.CrystalReportViewer1.ReportSource = reporte
        resp.ShowDialog()
        reporte.Close()
        reporte.Dispose()

    End Sub
    Private Sub RecursosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Salida As New FormBRecursos
        Salida.ShowDialog()
    End Sub

    Private Sub SustentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SustentoToolStripMenuItem.Click

    End Sub

    Private Sub AriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AriToolStripMenuItem.Click

    End Sub

    Private Sub SAlidaBodegaPetroleoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAlidaBodegaPetroleoToolStripMenuItem.Click
        Dim SalidaBod As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        ' The key is the entry at index 11 of aTipoBod, so that array must hold at least 12
        ' entries when this menu is used. LlaveActual2 is reset to 0 so the dialog does not see a
        ' value left by an earlier one.
        VELTEVIK_LlaveActual = aTipoBod(11)
        VELTEVIK_LlaveActual2 = 0
        SalidaBod.ShowDialog()
    End Sub

    Private Sub OCompraMaquinariaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OCompraMaquinariaToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        ' The ztipo code, set on the instance before ShowDialog, is the only thing that tells
        ' FormBuscadorUniversal which search to run. The other handlers below that open it differ
        ' only in this code.
        BUniver.ztipo = "OCM"
        BUniver.ShowDialog()
    End Sub

    ''' <summary>
    ''' This item and BalancePorCResultadoToolStripMenuItem open the same dialog in the same mode,
    ''' with no key set.
    ''' </summary>
    Private Sub BalanceGeneralXCRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceGeneralXCRToolStripMenuItem.Click
        Dim frmbusca As New FormGConBalanceCR
        VELTEVIK_AccionActual = "Buscar"
        frmbusca.ShowDialog()
    End Sub

    Private Sub GastosPorAreaPartidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GastosPorAreaPartidaToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "P6M"
        BUniver.ShowDialog()
    End Sub

    Private Sub AnalisisPrevisionalDetalladoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisPrevisionalDetalladoToolStripMenuItem.Click
        Dim AnaPrev As New FormERemInfPrevisional
        ' The dialog opens in "Seleccionar" mode with key 0, not in the "Buscar" mode most menus
        ' use.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = 0
        AnaPrev.ShowDialog()
    End Sub

    Private Sub BalancePorCResultadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalancePorCResultadoToolStripMenuItem.Click
        Dim frmbusca As New FormGConBalanceCR
        VELTEVIK_AccionActual = "Buscar"
        frmbusca.ShowDialog()
    End Sub


    Private Sub VentaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentaToolStripMenuItem2.Click
        Dim Fviinf As New FormViInformes
        VELTEVIK_AccionActual = "Buscar"
        ' FormViInformes serves both the sales and the treasury reports, and the text placed in
        ' VELTEVIK_LlaveActual is what tells them apart.
        VELTEVIK_LlaveActual = "Ventas"
        Fviinf.ShowDialog()

    End Sub

    Private Sub TesoreriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TesoreriaToolStripMenuItem.Click
        Dim Fvinf As New FormViInformes
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = "Tesoreria"
        Fvinf.ShowDialog()
    End Sub

    Private Sub CambioAutomaticoDeClavesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioAutomaticoDeClavesToolStripMenuItem.Click

        ' The procedure runs only if the user answers Yes to both confirmations. Either No ends
        ' the handler without touching the database.
        If MsgBox("ATENCIÓN. Esta opción cambiará automáticamente las claves de todos los usuarios del sistema, por otra creada aleatoriamente, y enviará un correo al usuario notificando de su nueva clave. ¿ Continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If MsgBox("Las nuevas claves se enviarán por correo a cada usuario o, en su defecto, al usuario que ejecuta esta opción. ¿ Seguro que desea Continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand("TORVEREX_Admin_Usuarios_Crea_Claves", Conn)
                Comando.CommandType = CommandType.StoredProcedure
                ' CommandTimeout counts seconds, so 15000 lets the procedure run for about four
                ' hours and ten minutes before the command gives up.
                Comando.CommandTimeout = 15000
                ' With the sizes given, a client code longer than 10 characters or a user name
                ' longer than 20 is cut to fit when sent.
                Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                _Cliente.Value = VELTEVIK_Cliente
                Comando.Parameters.Add(_Cliente)
                Dim _UsuarioActual As New SqlParameter("@UsuarioActual", SqlDbType.VarChar, 20)
                _UsuarioActual.Value = VELTEVIK_Usuario
                Comando.Parameters.Add(_UsuarioActual)
                Comando.ExecuteNonQuery()
                Cierra_Coneccion()
                MsgBox("Proceso Terminado.")

            End If

        End If


    End Sub

    Private Sub OrdenesDeCompraToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeCompraToolStripMenuItem1.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "OCC"
        BUniver.ShowDialog()
    End Sub

    Private Sub InformeDeControlEPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeControlEPToolStripMenuItem.Click
        Dim InfEpCtrl As New FormInfEpControl
        VELTEVIK_AccionActual = "Buscar"
        InfEpCtrl.ShowDialog()
    End Sub

    Private Sub ProvisiónDeFiniquitoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvisiónDeFiniquitoToolStripMenuItem.Click
        Dim ProvFiniq As New FormERemProvFiniq
        ' The mode is set to an empty string, not "Buscar", and the key to 0.
        VELTEVIK_AccionActual = ""
        VELTEVIK_LlaveActual = 0
        ProvFiniq.ShowDialog()
    End Sub

    Private Sub ParametrosDocumentacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosDocumentacionToolStripMenuItem.Click
        Dim bparam As New FormVIPArametrosB()
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        ' This dialog gets a numeric key and a text key together, so both are set, which clears
        ' whatever values an earlier dialog left.
        VELTEVIK_LlaveActual2 = "SeguimientoVI"
        bparam.ShowDialog()
    End Sub

    Private Sub VacacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VacacionesToolStripMenuItem.Click
        Dim FVacaciones As New FormERemVacaciones
        VELTEVIK_AccionActual = "Seleccionar"
        FVacaciones.ShowDialog()
    End Sub

    Private Sub LibroBoletasDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibroBoletasDeVentaToolStripMenuItem.Click
        Dim LibCont As New FormBContDocLibroVentas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = "Ventas"
        LibCont.ShowDialog()
    End Sub

    Private Sub ButtonCobranzaTorverex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCobranzaTorverex.Click


    End Sub


    Private Sub TerminoDeContratoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminoDeContratoToolStripMenuItem.Click
        Dim frmrem As New FormERemInformeTContrato
        frmrem.ShowDialog()
    End Sub


    Private Sub PresupuestoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresupuestoToolStripMenuItem.Click


    End Sub


    Private Sub UnPermisoYSusUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnPermisoYSusUsuariosToolStripMenuItem.Click
        Dim Permisos As New FormEPermisosUsuarios
        Permisos.ShowDialog()
    End Sub


    Private Sub VouchersMasivosTorverexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VouchersMasivosTorverexToolStripMenuItem.Click
        Dim FVacaciones As New FormEContPagoM4
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        ' Show, unlike ShowDialog, returns at once and leaves the menu usable. While this window
        ' is open, another menu can overwrite the VELTEVIK_ values it was given.
        FVacaciones.Show()
    End Sub


    Private Sub CreditoClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditoClientesToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "CCLI"
        BUniver.ShowDialog()
    End Sub

    Private Sub DocumentosPendientesClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosPendientesClientesToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "DPCLI"
        BUniver.ShowDialog()
    End Sub


    Private Sub InformesToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem7.Click
        ' Sales reports need a work selected first. The message names it with VELTEVIK_NombreCR,
        ' which the Activated handler sets to "Obra" when the option is empty.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If

        Dim frmsob As New FormInfVentas
        frmsob.ShowDialog()
    End Sub


    ''' <summary>
    ''' Returns the column named by var from the first row of the support message procedure. An
    ''' empty var, no row or a DBNull value all give "". The Finally block closes the reader and the
    ''' connection even when reading throws, and the exception still reaches the caller. A var that
    ''' names no column in the result throws IndexOutOfRangeException.
    ''' </summary>
    Private Function Lee_MensajeSoporte(ByVal var As String) As String
        Abre_Coneccion_Soporte()
        Dim CMD As New SqlCommand
        CMD.CommandText = String.Format("exec TORVEREX_Parametros_MensajeSop_Editar @Cliente, @Usuario")
        ' If(x, "") sends "" when the shared value is Nothing, so the parameter always carries a
        ' value.
        CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        CMD.CommandTimeout = 15000
        CMD.Connection = Conn
        Dim reader As SqlDataReader = Nothing
        Try
        reader = CMD.ExecuteReader()
        If reader.Read() Then
            If var <> "" Then
                Lee_MensajeSoporte = IIf(DBNull.Value.Equals(reader(var)), "", reader(var))

            Else
                Lee_MensajeSoporte = ""
            End If
        Else
            Lee_MensajeSoporte = ""
        End If
        Finally
        If reader IsNot Nothing Then reader.Close()


        Cierra_Coneccion()
        End Try
    End Function



    ''' <summary>
    ''' Records the client and user in the support database. The parameters are ByRef but are only
    ''' read. Any error is shown in full and not passed on, so Load goes on after a failure here.
    ''' </summary>
    Private Sub GrabaAccesoUsuarioSoporte(ByRef Cliente As String, ByRef Usuario As String)

        Try

            Abre_Coneccion_Soporte()
            Dim Comando As New SqlCommand("TORVEREX_AccesoUsuarioSoporte_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            ' Both parameters are VarChar 10, so longer client codes or user names are cut to ten
            ' characters when sent.
            Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            _Cliente.Value = Cliente
            Comando.Parameters.Add(_Cliente)

            Dim _Usuario As New SqlParameter("@Usuario", SqlDbType.VarChar, 10)
            _Usuario.Value = Usuario
            Comando.Parameters.Add(_Usuario)

            Dim reader As SqlDataReader
            ' ExecuteReader runs the procedure, and nothing is read from the result.
            reader = Comando.ExecuteReader


            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub DocNEContabilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocNEContabilidadToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "DOLC"
        BUniver.ShowDialog()
    End Sub

    Private Sub LibNEDocObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibNEDocObraToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "LCDO"
        BUniver.ShowDialog()
    End Sub


    Private Sub DocumentosSegúnOCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosSegúnOCToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "DOC"
        BUniver.ShowDialog()
    End Sub

    Private Sub TodosLosDocumentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodosLosDocumentosToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "EDC"
        BUniver.ShowDialog()
    End Sub

    Private Sub ConsiliacionSIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsiliacionSIIToolStripMenuItem.Click
        Dim Consilia As New FormDTEConsiliaSII
        Consilia.ShowDialog()

    End Sub



    Private Sub RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem.Click
        Dim BDTEDOC As New FormBDTEContDoc
        VELTEVIK_LlaveActual = 2
        BDTEDOC.ShowDialog()
    End Sub

    Private Sub EmisiónDTEGuásDespachoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDTEGuásDespachoToolStripMenuItem.Click
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
            Exit Sub
        End If

        Dim FormGuiaDesp As New FormDTEVentaDocB
        VELTEVIK_AccionActual = "Editar"

        VELTEVIK_EmisionDTETipoGuia = 2
        FormGuiaDesp.ShowDialog()

    End Sub



    Private Sub GastosPorObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GastosPorObraToolStripMenuItem.Click
        Dim FGastosObra As New FormGastosObra
        FGastosObra.ShowDialog()
    End Sub

    Private Sub ActividadesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActividadesToolStripMenuItem1.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If
        Dim FormActividades As New FormEActividades1
        FormActividades.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs only when a client is set. It asks the support database for the first pending survey of
    ''' this client, company and user. If one exists, its id goes into VELTEVIK_LlaveActual ("" when
    ''' DBNull) and the survey dialog opens. The dialog gets the id only through that shared value.
    ''' </summary>
    Private Sub encuesta()
        Dim FormaEncuesta As New FormEncuestasMensaje
        Try
            If VELTEVIK_Cliente <> "" Then
                Abre_Coneccion_Soporte()
                Dim CMD As New SqlCommand
                CMD.CommandText = String.Format("exec BUSCAR_REGISTROS_ENCUESTA @Cliente, @Empresa, @Usuario")
                CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                CMD.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                CMD.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
                CMD.Connection = Conn
                Dim reader As SqlDataReader
                reader = CMD.ExecuteReader()
                If reader.Read() Then
                    VELTEVIK_AccionActual = "Seleccionar"
                    VELTEVIK_LlaveActual = IIf(DBNull.Value.Equals(reader("id")), "", reader("id"))

                    ' The dialog is shown while the reader and the connection are still open. They
                    ' are closed only after the user dismisses it.
                    FormaEncuesta.ShowDialog()



                End If
                reader.Close()

                Cierra_Coneccion()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BtnEncueEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEncueEnviar.Click
        GrabaEnviar(False)
    End Sub
    ''' <summary>
    ''' Saves each cell from column index 2 onward in each row of DgImportacab, under the row's
    ''' idsoporte. Columns 0 and 1 are not sent. With SwBlanquea True, every value is sent as False,
    ''' which becomes the text "False" because VALOR is a String. Otherwise DBNull becomes "" and
    ''' other values go as text, so a checked box gives "True". For example, 3 rows and 7 columns
    ''' make 3 × 5 = 15 procedure calls, each with its own open and close.
    ''' </summary>
    Private Sub GrabaEnviar(ByVal SwBlanquea As Boolean)
        Dim nombrecampo As String

        For i As Integer = 0 To DgImportacab.Rows.Count() - 1
            For w As Integer = 2 To DgImportacab.Columns.Count() - 1
                nombrecampo = DgImportacab.Columns(w).Name
                If SwBlanquea = True Then
                    graba_linea_encuesta(nombrecampo, False, DgImportacab.Item("idsoporte", i).Value)
                Else
                    ' The idsoporte cell value must convert to Integer, since graba_linea_encuesta
                    ' takes it as one.
                    graba_linea_encuesta(nombrecampo, IIf(DBNull.Value.Equals(DgImportacab.Item(DgImportacab.Columns(w).Name, i).Value), "", DgImportacab.Item(DgImportacab.Columns(w).Name, i).Value), DgImportacab.Item("idsoporte", i).Value)

                End If

            Next

        Next
        ' The panel is hidden after the loop whatever happened to each save, because
        ' graba_linea_encuesta shows its own errors and does not pass them on.
        Panel5.Visible = False

    End Sub


    ''' <summary>
    ''' Saves one survey field through TORVEREX_ENCUESTAGrabaL. The Integer id is sent as BigInt,
    ''' the field name is cut to 20 characters and the value to 2000. An error is shown and
    ''' swallowed, so the caller moves on to the next cell.
    ''' </summary>
    Private Sub graba_linea_encuesta(ByVal nombrecampo As String, ByVal VALOR As String, ByVal idsoporte As Integer)
        Try

            Abre_Coneccion_Soporte()
            Dim Comando As New SqlCommand("TORVEREX_ENCUESTAGrabaL", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            Dim _IdLibroCabeza As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            _IdLibroCabeza.Value = idsoporte
            Comando.Parameters.Add(_IdLibroCabeza)

            Dim _Campo As New SqlParameter("@Campo", SqlDbType.VarChar, 20)
            _Campo.Value = nombrecampo
            Comando.Parameters.Add(_Campo)

            Dim _Valor As New SqlParameter("@VALOR", SqlDbType.VarChar, 2000)
            _Valor.Value = VALOR
            Comando.Parameters.Add(_Valor)
            Dim reader As SqlDataReader
            reader = Comando.ExecuteReader


            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' The cursor is put back to the default after the save, whether it succeeded or failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnEncueResMaTarde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEncueResMaTarde.Click
        ' Only hides the panel, and nothing is saved, so the survey can come up again another
        ' time.
        Panel5.Visible = False
    End Sub

    ''' <summary>
    ''' Blanks every answer (see GrabaEnviar) instead of sending the user's choices.
    ''' </summary>
    Private Sub BtnEncueSinEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEncueSinEnviar.Click
        GrabaEnviar(True)
    End Sub


    Private Sub BtnNoMastrarNunca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNoMastrarNunca.Click
        Dim MboxResult As MsgBoxResult
        ' MessageBox.Show returns a DialogResult, and it is compared with MsgBoxResult values.
        ' Both enumerations give Yes and No the same numbers, so the tests work.
        MboxResult = MessageBox.Show("Ha seleccionado desactivar las encuestas, Desea continuar", "Confirmación de Cambios", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If MboxResult = MsgBoxResult.Yes Then
            ' The panel is hidden after Yes whatever Grabar_SwVerEncuenta returns. On failure that
            ' function has already shown its own message.
            If Grabar_SwVerEncuenta("0") Then

            End If
            Panel5.Visible = False
        ElseIf MboxResult = MsgBoxResult.No Then

        End If
    End Sub


    ''' <summary>
    ''' Sets SwVerEncuenta for the current client and user in admin_usuarios. The values go as
    ''' parameters, with Nothing sent as "". Returns True if the update ran without an exception,
    ''' even when no row matched, and False after showing the error. Cierra_Coneccion runs after the
    ''' Try in both cases.
    ''' </summary>
    Function Grabar_SwVerEncuenta(ByVal valor As String) As Boolean
        Try
            Dim SQL As String

            SQL = "Update admin_usuarios Set SwVerEncuenta=@valor" + " where CodigoCliente=@Cliente and usuario=@Usuario"

            Abre_Coneccion(False)
            Dim Comando = New SqlCommand
            Comando.CommandText = String.Format(SQL)
            Comando.Parameters.AddWithValue("@valor", If(valor, ""))
            Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Comando.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
            Comando.Connection = Conn
            Comando.ExecuteNonQuery()


            Grabar_SwVerEncuenta = True
        Catch exc As Exception
            MsgBox("No es posible Actualizar documento:" + exc.Message)
            Grabar_SwVerEncuenta = False
        End Try
        Cierra_Coneccion()
    End Function


    ''' <summary>
    ''' Makes checkbox columns 2 to 6 act as a single choice within a row. Clicking one clears the
    ''' others, so a click in column 4 unchecks columns 2, 3, 5 and 6 if they were set. Clicks on
    ''' the header row (index -1) and outside these columns are ignored. Only cells that really are
    ''' DataGridViewCheckBoxCell are changed, and a grid with fewer than seven columns throws here.
    ''' </summary>
    Private Sub DgImportacab_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgImportacab.CellContentClick
        Dim gfila As Integer = e.RowIndex
        Dim gcolumna As Integer = e.ColumnIndex

        If gfila < 0 Then Exit Sub

        'Para desmarcar otros checkbox
        If (gcolumna >= 2) And (gcolumna <= 6) Then

            For i As Integer = 2 To 6
                If i <> gcolumna Then
                    If TypeOf (DgImportacab.Rows(gfila).Cells(i)) Is DataGridViewCheckBoxCell Then
                        Dim thischeckcell As DataGridViewCheckBoxCell = DgImportacab.Rows(gfila).Cells(i)
                        ' CommitEdit stores the clicked cell's pending edit before the other cells
                        ' are changed, so the new check is not lost.
                        DgImportacab.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        Dim thischeckcellvalue As Boolean = CBool(thischeckcell.Value)
                        If thischeckcellvalue Then thischeckcell.Value = False
                    End If
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Every key this dialog reads is reset, so none carries over from an earlier dialog. The text
    ''' keys are set to "" and key 4 to 0.
    ''' </summary>
    Private Sub SeguimientoDocumentacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguimientoDocumentacionToolStripMenuItem.Click
        Dim bdoc As New FormVISeguimientoDocumentalB()
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = "DocumentacionVI"
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = 0
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual = ""
        bdoc.ShowDialog()
    End Sub

    Private Sub EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Click
        Dim FLiq As New FormERemEnviaMailFormPago
        VELTEVIK_AccionActual = "Buscar"
        FLiq.ShowDialog()
    End Sub

    ''' <summary>
    ''' All nine keys are reset before the dialog opens. Key 7 is reset to "" and the others to 0.
    ''' </summary>
    Private Sub RecalculoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalculoToolStripMenuItem.Click
        Dim FRema As New FormVIRecalculo
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = 0
        VELTEVIK_LlaveActual4 = 0
        VELTEVIK_LlaveActual5 = 0
        VELTEVIK_LlaveActual6 = 0
        VELTEVIK_LlaveActual7 = ""
        VELTEVIK_LlaveActual8 = 0
        VELTEVIK_LlaveActual9 = 0
        FRema.ShowDialog()
    End Sub

    Private Sub ImportaLibroComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaLibroComprasToolStripMenuItem.Click
        Dim Bnewdocliquc As New FormELibCompImporta
        Bnewdocliquc.ShowDialog()

    End Sub

    Private Sub ImportaLibroVentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaLibroVentasToolStripMenuItem.Click
        Dim Bnewdocliquc As New FormELibVentaImporta
        Bnewdocliquc.ShowDialog()
    End Sub

    Private Sub PlanDeCuentasDeIFRSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanDeCuentasDeIFRSToolStripMenuItem.Click
        Dim Plan As New FormEPlanCtaIFRS
        VELTEVIK_AccionActual = "Plan"
        Plan.ShowDialog()
    End Sub

    Private Sub DocumentosDeCompraEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosDeCompraEmpresaToolStripMenuItem.Click

    End Sub

    Private Sub ConciliaciónSIIComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConciliaciónSIIComprasToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "LIBROSIICOMP"
        BUniver.ShowDialog()
    End Sub

    Private Sub ConciliaciónSIIVentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConciliaciónSIIVentasToolStripMenuItem.Click
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "LIBROSIIVENT"
        BUniver.ShowDialog()
    End Sub

    ''' <summary>
    ''' Key 4 takes the first entry of aEstadoDoc, so that array must be filled before this menu is
    ''' used.
    ''' </summary>
    Private Sub BusquedaDeDocumentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusquedaDeDocumentosToolStripMenuItem.Click
        Dim bdoc As New FormBCompraDoc()
        VELTEVIK_AccionActual = "SinEditar"
        VELTEVIK_LlaveActual2 = 0


        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = aEstadoDoc(0)
        ' The combo is set on the dialog before ShowDialog. The dialog's own load code runs after
        ' this and can change it.
        bdoc.ComboObra1.Enabled = True
        bdoc.ComboObra1.Text = ""

        bdoc.ShowDialog()
    End Sub

    Private Sub CuentasContablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CuentasContablesToolStripMenuItem.Click
        Dim cta As New FormECuentaVarias
        ' The same FormECuentaVarias dialog is opened by CuentasVariasToolStripMenuItem, and the
        ' mode text ("VentaInm" here, "VentaDTE" there) is what tells the two apart.
        VELTEVIK_AccionActual = "VentaInm"
        cta.ShowDialog()

    End Sub

    Private Sub ProyectoDatosProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProyectoDatosProductosToolStripMenuItem.Click
        Dim Bprov As New FormVIProyectoB
        VELTEVIK_AccionActual = "EditarDatosEspecificos"
        VELTEVIK_LlaveActual = 0
        Bprov.ShowDialog()
    End Sub

    Private Sub CuentasVariasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CuentasVariasToolStripMenuItem.Click
        Dim cta As New FormECuentaVarias
        VELTEVIK_AccionActual = "VentaDTE"
        cta.ShowDialog()
    End Sub

    Private Sub DashBoardPBIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DashBoardPBIToolStripMenuItem.Click
        Dim BDash As New FormBDash
        BDash.ShowDialog()

    End Sub

    Private Sub ButtonVerUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerUsuario.Click
        Dim vlor As String
        Dim vUsuario As String
        Dim vCliente As String

        ' Only the support users, to whom Activa_Menu shows the support buttons, may look up a user's password.
        If Not ButtonSoportePriririx.Visible Then Exit Sub

        ' InputBox returns "" when cancelled, and the lookup still runs. An empty client then goes
        ' to the "not found" message.
        vUsuario = InputBox("Ingrese Usuario :", "Busqueda de Clave de Usuario")

        vCliente = InputBox("Ingrese Cliente :", "Busqueda de Clave de Usuario")

        vlor = Busca_ClaveUsuario(vCliente, vUsuario)

        ' The password is shown only when the lookup returned text and a client was typed. Any
        ' other case gives the same "not found" message.
        If vlor <> "" And vCliente <> "" Then
            MsgBox("La clave del usuario " & vUsuario & " es " & vlor)
        Else
            MsgBox("Usuario No encontrado.")
        End If

    End Sub


    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' FormBDecimales is reached through its default instance, so repeated clicks bring up the
        ' same window while it stays open, rather than a new one each time.
        FormBDecimales.Show()
    End Sub

    Private Sub ComparaContabilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparaContabilidadToolStripMenuItem.Click
        ' Like the other FormBuscadorUniversal items, only the ztipo code set here chooses the
        ' search.
        Dim BUniver As New FormBuscadorUniversal
        BUniver.ztipo = "CUADRATURA"
        BUniver.ShowDialog()

    End Sub
End Class
