' Shows one electronic ledger header, identified by xidcabezalbr, with its detail and summary
' grids, and runs its lifecycle: sending it to the SII, checking its status, printing it, and
' deleting it or its detail rows. Load fills the header text boxes, then Llena_Detalle fills the
' detail grid and calls Llena_Adelantos for the summary grid, and Activa_Campos decides which
' panels and buttons are usable. The state text in txtestado, compared with entries of
' aEstadoLibrosDTE, decides which actions are allowed, and sending or a successful verification
' re-runs the same load sequence. Other forms get their inputs through shared VELTEVIK_ globals
' set just before they open. Option Compare Text makes every = and Select Case string test below
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml
Public Class FormDTELibrosEdit

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Key of the ledger header, used by every query, delete, send and report in the form; Load
    ''' does not assign it, so the opener must set it before the form loads or every query runs with
    ''' 0.
    ''' </summary>
    Public xidcabezalbr As Long
    Public MOD_LlaveActual
    ''' <summary>
    ''' Value Llena_Adelantos looks for in the TipoDTE column after a refill; 0 means no search, and
    ''' the grid stays bound straight to the DataTable.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Detail key Llena_Detalle looks for in idLBRDetalle after a refill so the grid scrolls back
    ''' to that row; 0 turns the search off.
    ''' </summary>
    Public KeyBuscar1 As Long

    Private Sub FormEEPAdelanto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPAdelanto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        txtmes.Text = VELTEVIK_LlaveActual
        ' Both search keys start at 0, so the first fill binds the grids without moving the
        ' current row.
        KeyBuscar = 0
        KeyBuscar1 = 0
        ' Header fields first, then both grids (Llena_Detalle also fills the summary grid), then
        ' read-only mode 3; edit controls open only when ButtonEditar switches to mode 2.
        Inicia_campos()
        Llena_Detalle()
        Activa_Campos(3)
    End Sub

    Private Sub Inicia_campos()

        ' Full-row single selection keeps CurrentCell.RowIndex on exactly one record for the edit
        ' and delete handlers.
        DGVAdelantos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAdelantos.MultiSelect = False
        DGVDetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVDetalle.MultiSelect = False


        ' butttonverificar calls the same stored procedure again to read idMaster and trackid;
        ' here only the display columns are read.
        Abre_Coneccion(False)
        Dim mcomando As New SqlCommand
        mcomando.CommandText = String.Format( _
            "exec TORVEREX_FE_librocabeza_editar @idcabeza")
        mcomando.Parameters.AddWithValue("@idcabeza", xidcabezalbr)
        mcomando.Connection = Conn
        Dim dr As SqlDataReader = mcomando.ExecuteReader()
        Try
        ' If the header is not found, the fields keep their previous text. txtmes then still shows
        ' VELTEVIK_LlaveActual.
        If (dr.Read()) Then
            ' IIf turns a DBNull column into an empty string and otherwise shows the value as it
            ' comes.
            txtoperacion.Text = IIf(System.DBNull.Value.Equals(dr.Item("Libro")), "", dr.Item("Libro"))
            txttipolibro.Text = IIf(System.DBNull.Value.Equals(dr.Item("Tipo")), "", dr.Item("Tipo"))
            txtano.Text = IIf(System.DBNull.Value.Equals(dr.Item("ano")), "", dr.Item("ano"))
            txtmes.Text = IIf(System.DBNull.Value.Equals(dr.Item("mes")), "", dr.Item("mes"))
            If System.DBNull.Value.Equals(dr.Item("Fingreso")) Then
                txtingreso.Text = ""
            Else
                ' Dates show as day-month-year with hyphens; the 5th of March becomes "05-03-"
                ' followed by the four-digit year.
                txtingreso.Text = Convert.ToDateTime(dr.Item("Fingreso")).ToString("dd-MM-yyyy")
            End If
            ' Activa_Campos(2), the delete button and the verify button all compare this text
            ' against aEstadoLibrosDTE entries.
            txtestado.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoSII")), "", dr.Item("EstadoSII"))
        End If
        Finally
        ' The Finally closes the reader and the connection even when dr.Item throws for a missing
        ' column.
        dr.Close()
        Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Mode 1 opens the header panel and sending, mode 2 enables actions by state, and mode 3 is
    ''' read-only viewing with printing; any other n changes nothing, and controls a mode does not
    ''' touch keep their previous state.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then ' Grabar/Cancelar
            PanelCabeza.Enabled = True

            PanelRecursos.Enabled = False

            'Botonoes Barra 
            ButtonEnviarSII.Enabled = True
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False


        ElseIf n = 2 Then  ' Editando
            PanelRecursos.Enabled = True

            'Botonoes Barra 
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            ' States 0 and 3 allow deleting, editing and sending again; state 1, written after a
            ' successful send, allows only verifying; state 2 locks everything except printing. If
            ' txtestado matches none, only the settings above this If apply.
            If txtestado.Text = aEstadoLibrosDTE(0) Then
                ButtonEliminar.Enabled = True
                ButtonEditar.Enabled = True
                ButtonEnviarSII.Enabled = True
                butttonverificar.Enabled = False
                PanelRecursos.Enabled = True
            ElseIf txtestado.Text = aEstadoLibrosDTE(1) Then
                ButtonEliminar.Enabled = False
                ButtonEditar.Enabled = False
                ButtonEnviarSII.Enabled = False
                butttonverificar.Enabled = True
                PanelRecursos.Enabled = False
            ElseIf txtestado.Text = aEstadoLibrosDTE(2) Then
                ButtonEliminar.Enabled = False
                ButtonEditar.Enabled = False
                ButtonEnviarSII.Enabled = False
                butttonverificar.Enabled = False
                PanelRecursos.Enabled = False
            ElseIf txtestado.Text = aEstadoLibrosDTE(3) Then
                ButtonEliminar.Enabled = True
                ButtonEditar.Enabled = True
                ButtonEnviarSII.Enabled = True
                butttonverificar.Enabled = False
                PanelRecursos.Enabled = True
            End If


        ElseIf n = 3 Then
            ButtonEliminar.Enabled = False
            ButtonEnviarSII.Enabled = False

            ' Editing is offered only when Valida_Usuario returns True for these arguments; both
            ' panels stay disabled until mode 2.
            ButtonEditar.Enabled = Valida_Usuario("N3", 3)
            PanelCabeza.Enabled = False
            PanelRecursos.Enabled = False
            butttonverificar.Enabled = False
            ButtonImprimir.Enabled = True

        End If

    End Sub

    Private Sub Llena_Adelantos()
        Abre_Coneccion(False)
        ' Summary rows come from a stored procedure keyed by the header id.
        Dim da As New SqlDataAdapter("exec [TORVEREX_FE_librodetalle_resumen] @idcabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@idcabeza", xidcabezalbr)
        Dim DV As New BindingSource
        Dim DT As New DataTable
        Abre_Coneccion(False)
        da.Fill(DT)
        DV.DataSource = DT
        ' Without a search key the grid binds straight to the DataTable; the BindingSource is
        ' bound below only when a key is set, so that its Position moves the grid's current row.
        DGVAdelantos.DataSource = DV.DataSource
        Cierra_Coneccion()

        ' Busca la ultima fila ingresada /editada
        If KeyBuscar <> 0 Then
            ' Find returns -1 when no TipoDTE equals KeyBuscar; the check below then skips
            ' scrolling, because a negative FirstDisplayedScrollingRowIndex throws.
            Dim rowIndex As Integer = DV.Find("TipoDTE", KeyBuscar)
            DV.Position = rowIndex
            DGVAdelantos.DataSource = DV
            If Not rowIndex < 0 Then
                DGVAdelantos.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If

        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_FE_librodetalle_buscar @idcabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@idcabeza", xidcabezalbr)
        Dim DV As New BindingSource
        Dim DT As New DataTable
        da.Fill(DT)
        DV.DataSource = DT
        DGVDetalle.DataSource = DV.DataSource
        Cierra_Coneccion()

        ' Busca la ultima fila ingresada /editada
        If KeyBuscar1 <> 0 Then
            ' With key 57 and a table holding rows 55 and 57, Find gives 57's index and the grid
            ' scrolls there; after row 57 is deleted Find gives -1 and the grid is left
            ' unscrolled.
            Dim rowIndex As Integer = DV.Find("idLBRDetalle", KeyBuscar1)
            DV.Position = rowIndex
            DGVDetalle.DataSource = DV
            If Not rowIndex < 0 Then
                DGVDetalle.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If
        ' Calling it here means any refresh of the detail grid also refreshes the summary grid.
        Llena_Adelantos()
    End Sub

    Private Sub Grabar()
        Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sending runs three stages, each in its own Try that shows a message and stops: build the
    ''' ledger XML, generate the ledger and store the id it returns, then send it and record the
    ''' track id with state 1.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviarSII.Click
        If Val(xidcabezalbr = 0) <> 0 Then
            MsgBox("No es posible Validar Libro")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim strXMLDTE As String = ""
        Dim xidmaster As String = ""
        Dim strRespuesta As String
        Dim xperiodo As String

        ' Construir el XML de LIBRO
        ' encriptar el base 64
        ' generar XML envio
        ' enviar negocio letras.

        ' Recuperar Datos del DTE	
        Try
            ' The XML builder is chosen by the operation text; "Guia" stops here, and any other
            ' text leaves strXMLDTE empty with no builder called.
            If txtoperacion.Text = "Ventas" Then
                strXMLDTE = ClaseFacturador.construirlibventa(xidcabezalbr)

            ElseIf txtoperacion.Text = "Compras" Then
                strXMLDTE = ClaseFacturador.construirlibcompra(xidcabezalbr)

            ElseIf txtoperacion.Text = "Guia" Then


                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Datos del libro Incorrecto Revise sus Datos : " & ex.Message)
            Exit Sub
        End Try

        ' The period is the year text, a hyphen and a two-digit month: a month of "3" becomes
        ' "03", while "11" stays "11".
        xperiodo = Me.txtano.Text + "-" + Me.txtmes.Text.PadLeft(2, "0")

        strRespuesta = ""
        Try

            If txtoperacion.Text = "Ventas" Then
                strRespuesta = ClaseFacturador.Generarlibro(strXMLDTE, "V", xperiodo, txttipolibro.Text)
            ElseIf txtoperacion.Text = "Compras" Then
                strRespuesta = ClaseFacturador.Generarlibro(strXMLDTE, "C", xperiodo, txttipolibro.Text)
            ElseIf txtoperacion.Text = "Guia" Then
                Exit Sub
            End If
            ' Val reads leading digits, so "125" counts as a generated id while "" or a
            ' non-numeric reply gives 0 and raises the COD(10) error; an operation that matched no
            ' branch above arrives here with an empty reply.
            If Val(strRespuesta) > 0 Then
                ' The id is recorded before the send stage, and nothing below reverses that call
                ' when sending fails.
                ClaseFacturador.Actualiza_idmaestroLibro(xidcabezalbr, strRespuesta)
            Else
                Throw New System.Exception("No es posible Generar Libro - COD(10)")
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("No es posible generar Libro Revise sus datos: " & ex.Message)
            Exit Sub
        End Try

        '**************************************************
        'Enviar DTE
        '***************************************************
        Try
            Dim strResp = ""
            If txtoperacion.Text = "Ventas" Then
                strResp = ClaseFacturador.ENVIARLIBRO("V", xperiodo, txttipolibro.Text, strRespuesta)
            ElseIf txtoperacion.Text = "Compras" Then
                strResp = ClaseFacturador.ENVIARLIBRO("C", xperiodo, txttipolibro.Text, strRespuesta)
            End If
            Dim xmldoc As New XmlDocument

            ' LoadXml throws on an empty or non-XML reply, and the Catch below reports it.
            xmldoc.LoadXml(strResp)

            ' buscamos trackid

            If xmldoc.SelectSingleNode("RECEPCIONDTE/TRACKID") Is Nothing Then
                ' A reply without TRACKID under a root RECEPCIONDTE element is shown raw; this
                ' Exit Sub still runs the Finally, so the cursor is restored.
                MsgBox("Error al Recibir Respuesta: " & xmldoc.OuterXml)
                Exit Sub

            Else
                Dim strtrackId = xmldoc.SelectSingleNode("RECEPCIONDTE/TRACKID").InnerText
                Dim strEstadoLibro As String
                ' State 1 is the one mode 2 answers with only the verify button enabled.
                strEstadoLibro = aEstadoLibrosDTE(1)
                ClaseFacturador.Actualiza_EstadoLibro(strEstadoLibro, strtrackId, xidcabezalbr)

            End If
            ' Reloading from the database makes the text boxes show the state just written before
            ' the form returns to read-only mode 3.
            Inicia_campos()
            Llena_Detalle()
            Activa_Campos(3)
            MsgBox("Libro Enviado Correctamente al SII")

        Catch ex As Exception
            MsgBox("No es posible generar Libro Revise sus datos: " & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Mode 2 reads txtestado, so the enabled actions follow the state last loaded by
        ' Inicia_campos.
        Activa_Campos(2)

    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' Inputs go through globals: action "Nuevo", key 0 and the month text in
        ' VELTEVIK_LlaveActual2; the dialog is modal, and neither grid is refilled after it
        ' closes.
        Dim NuevoDetalle As New FormEEPAdelantoEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = txtmes.Text
        NuevoDetalle.ShowDialog()


    End Sub

    ''' <summary>
    ''' Needs a selected current cell in the summary grid; the key from its IdEPAdelanto column goes
    ''' both to the globals and to KeyBuscar before the summary grid is refilled.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NuevoDetalle As New FormEEPAdelantoEdit
        If Not IsNothing(DGVAdelantos.CurrentCell) Then
            If DGVAdelantos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVAdelantos.Item("IdEPAdelanto", DGVAdelantos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = txtmes.Text
                NuevoDetalle.ShowDialog()
                Llena_Adelantos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        Dim Resp As Integer
        If Not IsNothing(DGVDetalle.CurrentCell) Then
            If DGVDetalle.CurrentCell.Selected Then
                ' The key is stored before the confirmation, so it stays set even when the user
                ' answers No.
                KeyBuscar1 = DGVDetalle.Item("idLBRDetalle", DGVDetalle.CurrentCell.RowIndex).Value
                Resp = MsgBox("¿ Esta seguro de Eliminar documento ?", MsgBoxStyle.YesNo)
                If Resp = vbNo Then Exit Sub

                Abre_Coneccion(False)
                ' Deletion runs through a stored procedure with a BigInt parameter; an error is
                ' only shown, and the connection is still closed and both grids reloaded.
                Dim comando As New SqlCommand("TORVEREX_FE_librodetalle_eliminar", Conn)
                comando.CommandType = CommandType.StoredProcedure
                Dim prm1 As New SqlParameter("@idLBRDetalle", SqlDbType.BigInt)
                prm1.Value = DGVDetalle.Item("idLBRDetalle", DGVDetalle.CurrentCell.RowIndex).Value
                comando.Parameters.Add(prm1)
                'Ejecutamos la sentencia sql
                Try
                    comando.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub DGVDetalle_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDetalle.CellContentClick

    End Sub

    Private Sub DGVDetalle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.Click

    End Sub

    Private Sub DGVDetalle_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.CursorChanged

    End Sub

    Private Sub Muestra_Devolucion()


    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rDoc As New ReportDocument
        Dim FormVistaPreviaRep As New FormInformes

        Try

            ' The report file must be in the VELTEVIK_RutaInformes folder; a missing file, or a
            ' report with no subreport at Subreports(0), throws and is shown by the Catch.
            rDoc.Load(VELTEVIK_RutaInformes + "\Inf_LibrosDTECompacto.rpt")

            rDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            rDoc.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim crConnectionInfo As New ConnectionInfo
            Dim table As CrystalDecisions.CrystalReports.Engine.Table
            Dim crTableLogonInfo As TableLogOnInfo
            ' Each main-report table is pointed at the configured server and database, and its
            ' Location becomes database.dbo.table, so database "Db" and table "T" give "Db.dbo.T".
            For Each table In rDoc.Database.Tables

                'cambiar conexion  a bd

                With crConnectionInfo
                    ' One ConnectionInfo object serves every table and is refilled with the same
                    ' values on each pass.
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos

                    ' en caso de SQL : CAmbiar a true las siguientes sentencias
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave

                End With

                crTableLogonInfo = table.LogOnInfo
                crTableLogonInfo.ConnectionInfo = crConnectionInfo
                table.ApplyLogOnInfo(crTableLogonInfo)

                ' con bd Sql server
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                table.Location = VELTEVIK_Conn_bdatos + ".dbo." + table.Name
            Next

            ' The first subreport's tables get the same rewrite; no other subreport is changed.
            For Each table In rDoc.Subreports(0).Database.Tables

                'cambiar conexion  a bd

                With crConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    ' en caso de SQL : CAmbiar a true las siguientes sentencias
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave

                End With

                crTableLogonInfo = table.LogOnInfo
                crTableLogonInfo.ConnectionInfo = crConnectionInfo
                table.ApplyLogOnInfo(crTableLogonInfo)

                ' con bd Sql server
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                table.Location = VELTEVIK_Conn_bdatos + ".dbo." + table.Name
            Next



            ' These names must match parameters defined in the report file, or setting them throws
            ' into the Catch.
            rDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
            rDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
            rDoc.SetParameterValue("@idlbro", xidcabezalbr)
            rDoc.SetParameterValue("@tipo", 1) 'documento original
            FormVistaPreviaRep.CrystalReportViewer1.ReportSource = rDoc
            ' ShowDialog blocks until the preview closes, so the Finally disposes the report and
            ' preview form only after viewing.
            FormVistaPreviaRep.ShowDialog()


        Catch ex As Exception
            MsgBox("Error al Imprimir :" & ex.Message)
        Finally
            rDoc.Close()
            rDoc.Dispose()
            FormVistaPreviaRep.Dispose()
        End Try


    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim frmAyu As New FormAAyuda
        ' The help form is modeless and finds its topic through VELTEVIK_LlaveActual, replacing
        ' the value Load read from that global.
        VELTEVIK_LlaveActual = "FormEEPAdelanto"
        frmAyu.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim Resp As Integer

        '*********************************************************************************
        If txtestado.Text = aEstadoLibrosDTE(0) Or txtestado.Text = aEstadoLibrosDTE(3) Then
            ' Only states 0 and 3 reach this prompt, the same states in which mode 2 enables the
            ' delete button.
            Resp = MsgBox("El libro selecionado sera eliminado. ¿ Esta seguro ?", MsgBoxStyle.YesNo)
            If Resp = vbNo Then Exit Sub
            Abre_Coneccion(False)
            Dim comando As New SqlCommand("TORVEREX_FE_librocabeza_Eliminar", Conn)
            comando.CommandType = CommandType.StoredProcedure
            Dim prm1 As New SqlParameter("@IdLBRCabeza", SqlDbType.BigInt)
            prm1.Value = xidcabezalbr
            comando.Parameters.Add(prm1)
            'Ejecutamos la sentencia sql
            Try
                ' On failure the connection is closed and the form stays open; on success the form
                ' closes.
                comando.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Cierra_Coneccion()
                Exit Sub
            End Try
            Cierra_Coneccion()
            MsgBox("Libro Eliminado")
            Close()
        Else
            MsgBox("No es posible eliminar Libro")
            Exit Sub
        End If
    End Sub

    Private Sub butttonverificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butttonverificar.Click
        ' State 0 means nothing has been sent yet, and state 2 needs no further check.
        If txtestado.Text = aEstadoLibrosDTE(0) Then
            MsgBox("Primero Debe Enviar Libro")
        Else
            If txtestado.Text = aEstadoLibrosDTE(2) Then
                MsgBox("Libro Ya se Encuentra Aceptado")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor

            Dim xtrackid As String = ""
            Dim xidmaster As String = ""

            ' The track id is read again from the header row, not from the text boxes; if no row
            ' comes back, xtrackid stays empty and the check below stops.
            Abre_Coneccion(False)
            Dim mcomando As New SqlCommand
            mcomando.CommandText = String.Format( _
                "exec TORVEREX_FE_librocabeza_editar @idcabeza")
            mcomando.Parameters.AddWithValue("@idcabeza", xidcabezalbr)
            mcomando.Connection = Conn
            Dim dr As SqlDataReader = mcomando.ExecuteReader()
            If (dr.Read()) Then
                xidmaster = IIf(System.DBNull.Value.Equals(dr.Item("idMaster")), "0", dr.Item("idMaster"))
                xtrackid = IIf(System.DBNull.Value.Equals(dr.Item("trackid")), "", dr.Item("trackid"))
            End If
            dr.Close()
            Cierra_Coneccion()
            '*****************************************************
            If xtrackid = "" Then
                'Verificar Trackid
                Me.Cursor = Cursors.Default
                MsgBox("No se encontro Identificador de Libro")
                Exit Sub
            End If
            '*****************************************************
            Dim xstrRespuesta As String = ""
            Dim xtmpEstado As String = ""
            Try
                ' An empty reply is turned into an exception so the Catch reports it.
                xstrRespuesta = ClaseFacturador.LIBRO_VERIFICAR(xtrackid)
                If xstrRespuesta = "" Then
                    Throw New System.Exception("Error al Verificar Estado.COD(10)")
                End If

                Dim xmldoc As New XmlDocument

                xmldoc.LoadXml(xstrRespuesta)
                Dim xestadoSII As String = ""
                Dim xglosa As String = ""
                Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(xmldoc.NameTable)
                ' In the paths below only RESPUESTA and RESP_HDR are namespace-qualified; ESTADO
                ' and GLOSA are matched with no namespace.
                nsmgr.AddNamespace("SII", "http://www.sii.cl/XMLSchema")

                If xmldoc.SelectSingleNode("SII:RESPUESTA/SII:RESP_HDR/ESTADO", nsmgr) Is Nothing Then
                    MsgBox("Error al Recibir Respuesta: " & xmldoc.OuterXml)
                Else
                    xestadoSII = xmldoc.SelectSingleNode("SII:RESPUESTA/SII:RESP_HDR/ESTADO", nsmgr).InnerText
                    If Not xmldoc.SelectSingleNode("SII:RESPUESTA/SII:RESP_HDR/GLOSA", nsmgr) Is Nothing Then
                        xglosa = xmldoc.SelectSingleNode("SII:RESPUESTA/SII:RESP_HDR/GLOSA", nsmgr).InnerText
                    End If

                    ' "LOK" maps to state 2 and the listed rejection codes to state 3; "LSO" and
                    ' "-11" leave the state unchanged and stop; any other code writes nothing and
                    ' shows no message.
                    Select Case xestadoSII
                        Case "LOK"
                            xtmpEstado = aEstadoLibrosDTE(2) 'ACEPTADO
                        Case "LRH", "LRS", "LNC", "LRC", "LRF"
                            xtmpEstado = aEstadoLibrosDTE(3) ' RECHAZADO
                        Case "LSO", "-11"
                            MsgBox("Libro en Revision:" & xestadoSII & "-" & xglosa)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        Case Else
                            'Aun No la envia o no hay Track id
                            xtmpEstado = ""
                    End Select

                    ' Only a mapped code is saved; an accepted ledger returns to read-only mode 3,
                    ' a rejected one to mode 2 so it can be edited, sent or deleted again.
                    If xtmpEstado <> "" Then
                        ClaseFacturador.Actualiza_EstadoLibro(xtmpEstado, xtrackid, xidcabezalbr)
                        Inicia_campos()
                        Llena_Detalle()
                        If xtmpEstado = aEstadoLibrosDTE(2) Then
                            Activa_Campos(3)
                        Else
                            Activa_Campos(2)
                        End If

                        MsgBox("Libro Verificado:" & xestadoSII & "-" & xglosa)
                    End If
                End If

                ' The cursor is reset both here and after the Try, so the error path also restores
                ' it.
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                MsgBox("No es posible Verificar Libro : " & ex.Message)
            End Try

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim conf As New FormEAuditoria


        VELTEVIK_AccionActual = "Editar"
        ' The notes form opens modally in "Editar" mode with key "LBR.ELE" and xmodo "LBR"; DTE
        ' type and folio are left empty.
        VELTEVIK_LlaveActual = "LBR.ELE"
        conf.xmodo = "LBR"
        conf.xtipodte = ""
        conf.xfolio = ""
        ' The ledger id is passed to the notes form as text in VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual2 = xidcabezalbr.ToString
        conf.ShowDialog()

    End Sub
End Class
