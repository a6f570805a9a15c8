' Event handlers for a form that works on received DTE documents listed in DGVBuscar and on SII
' records listed in DGVBuscar1. Most actions first check that the relevant grid has a current cell
' that is selected. They then read values by column name from that row and pass them to
' ClaseFacturador methods, stored procedures or modal dialogs. Database work opens the shared Conn
' with Abre_Coneccion, runs the command and closes it with Cierra_Coneccion. Bulk discard checks
' each pending row against two lookups and logs every discard to a text file, and export adds an
' Obra column before writing Grilla1 to a file. With Option Compare Text, = and <> on strings and
' Select Case ignore case, so a state of "PENDIENTE" matches "Pendiente"; String.Equals is not
' affected.
Option Compare Text
Imports System.Windows.Forms.Form
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json


Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

#Region "Usuario"

    ''' <summary>
    ''' Uses the same two-level guard as the other row actions: the outer test avoids reading
    ''' Selected on a missing cell, and both failures show the same message. The Rut of the current
    ''' row is turned into a code by Buscar_nombrexrut, and that code goes into
    ''' VELTEVIK_LlaveActual3.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim cod As String = Buscar_nombrexrut(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString)
                Dim pau As New FormBEPAdmin
                ' The globals and xdesde must be set before ShowDialog, because ShowDialog blocks
                ' until the dialog closes.
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual3 = cod
                pau.xdesde = "RecepcionDTE"
                pau.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button4_Click, with the same globals and xdesde value, but it opens FormBMaq
    ''' instead of FormBEPAdmin.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim cod As String = Buscar_nombrexrut(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString)
                Dim maqui As New FormBMaq
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual3 = cod
                maqui.xdesde = "RecepcionDTE"
                maqui.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Answering No ends the handler before anything is read, so the row is left as it
                ' was.
                If MsgBox("El Documento se Dara por aceptado sin enviar Aprobacion Comercial. ¿ Esta seguro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' The hidden "id" column of the current row is the key that Descartar_DTERECIBIDO
                ' receives.
                Dim id As String = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ClaseFacturador.Descartar_DTERECIBIDO(id)
                MsgBox("Documento Descartado")
                Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub generaacuse(ByVal recinto As String, ByVal idxmloc As String)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click


    End Sub

#Region "Descarte masivo de recepciones"

    ''' <summary>
    ''' Does nothing, with no message, when the grid has no rows. Each row whose EstadoCont is
    ''' "Pendiente" is discarded if either lookup finds the document. The number of discards is
    ''' counted and each one gets a log line.
    ''' </summary>
    Private Sub btn_desm_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_desm.Click
        Dim count As Integer
        Dim lineaslog As List(Of String)
        If DGVBuscar.RowCount > 0 Then
            If MsgBox("Advertencia: Esta accion Descartara todos los documentos Pendientes que ya se encuentren ingresados en el sistema. Este proceso no enviara Aprobacion Comercial. ¿ Esta seguro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                Me.Cursor = Cursors.WaitCursor
                count = 0
                lineaslog = New List(Of String)
                Dim ro As DataGridViewRow
                ' Goes through every grid row, not only the selected ones, so the whole current
                ' result set is processed.
                For Each ro In DGVBuscar.Rows
                    Dim estado As String = ro.Cells("EstadoCont").Value.ToString
                    If estado = "Pendiente" Then
                        Dim td As String = ro.Cells("TipoDte").Value.ToString
                        Dim fo As String = ro.Cells("NroDoc").Value.ToString
                        Dim rutEmi As String = ro.Cells("Rut").Value.ToString
                        Dim idrecep As String = ro.Cells("id").Value.ToString

                        ' Val turns the grid text into a number, for example "33" into 33, before
                        ' it is mapped to a document code.
                        Dim cdoc As String = ClaseFacturador.AURAobtener_TipoDocTORVEREX(Val(td))
                        ' Left-pads the trimmed RUT with zeros to 10 characters, so "1234567-8"
                        ' becomes "01234567-8". A RUT that already has 10 or more characters is
                        ' left unchanged.
                        Dim REmi As String = rutEmi.Trim.PadLeft(10, "0"c)
                        ' Any result other than "No" counts as found. Busca_NroDocConta is only
                        ' tried when this first lookup returns "No".
                        If Busca_NroDoc(cdoc, Val(fo), REmi, "") <> "No" Then
                            ClaseFacturador.Descartar_DTERECIBIDO(idrecep)
                            count = count + 1
                            ' Log line with the type padded to 5 digits and the folio padded to
                            ' 10, for example type "33" and folio "1520" give "DTE: 00033 Folio :
                            ' 0000001520".
                            lineaslog.Add("DTE: " & td.PadLeft(5, "0"c) & " Folio : " & fo.PadLeft(10, "0"c) & " Emisor : " & REmi)
                        Else
                            If Busca_NroDocConta(cdoc, Val(fo), REmi) <> "No" Then
                                ClaseFacturador.Descartar_DTERECIBIDO(idrecep)
                                count = count + 1
                                lineaslog.Add("DTE: " & td.PadLeft(5, "0"c) & " Folio : " & fo.PadLeft(10, "0"c) & " Emisor : " & REmi)
                            End If
                        End If

                    End If
                Next
                ' The count is shown even when it is zero, but the log file is only written when
                ' at least one document was discarded.
                MsgBox("Proceso Completado. Se descartaron " & count.ToString & " Documentos.")
                If count > 0 Then
                    lineaslog.Add("Cantidad de Documentos :" & count.ToString)
                    GENERALOG(lineaslog)
                End If
                Buscar()
            Catch ex As Exception

                ' An exception stops the loop. Rows discarded before it stay discarded, and their
                ' log lines are lost because the log is written only after the loop ends.
                MsgBox("Error al procesar documentos." & ex.Message.ToString)
            Finally
                Me.Cursor = Cursors.Default

            End Try
        End If
    End Sub
#End Region
#End Region

#Region "Pago"

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub
    ''' <summary>
    ''' The file name is cleared first, so a cancelled dialog leaves it empty and no export happens.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Passes a copy because unirobraexportar adds the Obra column to the table it is
                ' given. Using the copy leaves dtexp without that column, and the next export can
                ' add it again without a duplicate-name error.
                Grilla1.DataSource = unirobraexportar(dtexp.Copy)
                Exportador.Export(Grilla1, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                ' The exception text is not shown, only a fixed message.
                MsgBox("No es posible exportar registros , contacte Soporte.")
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Writes the given lines to a new text file under VELTEVIK_RutaAuxiliares and opens it with
    ''' the program associated with .txt files.
    ''' </summary>
    Private Sub GENERALOG(ByVal Lineas As List(Of String))

        Try
            ' Appending "\" makes GetDirectoryName return the folder itself, so "C:\Aux" gives
            ' "C:\Aux" and not its parent.
            Dim popath As String = System.IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
            'crear la carpeta si no existe
            If System.IO.Directory.Exists(popath) = False Then System.IO.Directory.CreateDirectory(popath)
            ' The name carries a yyyyMMddHHmmss stamp. Two logs created in the same second get the
            ' same name, and the second one overwrites the first because the writer opens with
            ' append set to False.
            Dim arch As String = VELTEVIK_RutaAuxiliares & "\" & "Log" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".txt"
            Using sw As New StreamWriter(arch, False)
                sw.WriteLine("LOG DE DESCARTE MASIVO DE DOCUMENTOS ELECTRONICOS :" & DateTime.Now.ToShortDateString)
                For Each xlinea As String In Lineas
                    ' Empty strings are skipped, so they never show up as blank lines in the log.
                    If xlinea.Length > 0 Then sw.WriteLine(xlinea)
                Next
            End Using
            Process.Start(arch)
        Catch ex As Exception
            ' Errors are reported, not rethrown, so the caller's bulk discard still finishes and
            ' runs Buscar.
            MsgBox("No es posible Generar archivo de Log:" & ex.Message)
        End Try
    End Sub

    Private Sub btn_descarteMasivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_descarteMasivo.Click
    End Sub

#End Region

#Region "Contabilidad"

    ''' <summary>
    ''' Fills DGNotasCredito from the stored procedure, filtered by client, company, provider RUT
    ''' and total. If the fill fails, the error is shown and the grid is bound to the empty table.
    ''' </summary>
    Private Sub Busca_NCR_Pendientes(ByVal rutProv As String, ByVal total As Double)
        Dim comando As String
        Abre_Coneccion(False)
        comando = ""
        comando = "exec TORVEREX_CompDocCabeza_buscaNCRporRecibir @cliente, @empresa, @rut, @total"
        Dim da2 As New SqlDataAdapter(comando, Conn)
        da2.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da2.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da2.SelectCommand.Parameters.AddWithValue("@rut", rutProv)
        da2.SelectCommand.Parameters.AddWithValue("@total", total)
        Dim bs2 As New BindingSource()
        Dim dt2 As New DataTable()
        Try
            da2.Fill(dt2)
            bs2.DataSource = dt2
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This runs outside the Try, so the connection is closed whether or not the fill
        ' succeeded.
        Cierra_Coneccion()
        DGNotasCredito.DataSource = bs2.DataSource
        DGNotasCredito.Refresh()

    End Sub

    Private Sub ButtonCancelNCred_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelNCred.Click
        PanelNCred.Visible = False
    End Sub

    ''' <summary>
    ''' Links the document selected in DGVBuscar to the credit note selected in DGNotasCredito, then
    ''' passes the document id to Descartar_DTERECIBIDO. Nothing happens when no credit note is
    ''' selected.
    ''' </summary>
    Private Sub ButtonAceptNCred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAceptNCred.Click
        If IsNothing(DGNotasCredito.CurrentCell) = False Then
            If DGNotasCredito.CurrentCell.Selected = True Then
                'asociar y borrar
                Dim folio2 As Double = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim id As String = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim idCab As String = DGNotasCredito.Item("IdCabeza", DGNotasCredito.CurrentCell.RowIndex).Value.ToString
                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_CompDocCabeza_GrabarNCrxRec_a_NCrElect", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim p2 As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
                p2.Value = idCab
                cmd.Parameters.Add(p2)
                Dim p3 As New SqlParameter("@NroDoc", SqlDbType.BigInt)
                p3.Value = folio2
                cmd.Parameters.Add(p3)
                ' No result rows are read. The call is made only for its effect in the stored
                ' procedure, and only after that is the recepcion id discarded.
                cmd.ExecuteReader()
                Cierra_Coneccion()
                ClaseFacturador.Descartar_DTERECIBIDO(id)
                MsgBox("Documento Importado a Obra como Nota de crédito electrónica")
                ' Both panels are hidden before Buscar runs again.
                PanelNCred.Visible = False
                PanelAcepta.Visible = False
                Buscar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the FormaPago column of the first row returned for the given idper. It returns ""
    ''' when no row comes back or when the value is DBNull.
    ''' </summary>
    Private Function Lee_FormaPago(ByVal sIdPer As String) As String
        Abre_Coneccion(False)
        Dim FPago As String
        Dim Hcmd As New SqlCommand
        Dim Hlector As SqlDataReader
        ' String.Format has no arguments here, so the text passes through unchanged. All values go
        ' in as SQL parameters.
        Hcmd.CommandText = String.Format("exec TORVEREX_mperproveedores_Editar @cliente, @empresa, @idper")
        Hcmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Hcmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Hcmd.Parameters.AddWithValue("@idper", sIdPer)
        Hcmd.Connection = Conn
        Hlector = Hcmd.ExecuteReader()
        If Hlector.Read Then
            FPago = IIf(DBNull.Value.Equals(Hlector.Item("FormaPago")), "", Hlector.Item("FormaPago"))
        Else
            FPago = ""
        End If
        ' The reader is closed before the connection is closed.
        Hlector.Close()
        Cierra_Coneccion()

        Return FPago
    End Function
#End Region

    ''' <summary>
    ''' After confirmation, passes the row id to SubEstado_DTERECIBIDO with state "Pendiente" and
    ''' sub-state "-1", then runs Buscar again.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        'DEVOLVER
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If MsgBox("El Documento continuara Pendiente con el Sub Estado Análisis. ¿Desea Continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub

                End If
                Dim id As String = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim clientest As String = "Pendiente"
                Dim subest As String = "-1"
                ClaseFacturador.SubEstado_DTERECIBIDO(id, clientest, subest)
                Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ComboEstadoCont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEstadoCont.SelectedIndexChanged
        ComboSubEstado.Items.Clear()
        Select Case ComboEstadoCont.Text
            Case "Pendiente"
                ComboSubEstado.Items.Add("Todos")
                ComboSubEstado.Items.Add("Normal")
                ComboSubEstado.Items.Add("Analisis")
                ComboSubEstado.SelectedIndex = 0
            Case "Aceptado"
                ComboSubEstado.Items.Add("Todos")
                ComboSubEstado.Items.Add("Descartado")
                ComboSubEstado.SelectedIndex = 0
            Case Else
                ComboSubEstado.Items.Add("Todos")
                ComboSubEstado.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Fills an Obra column for accepted, non-discarded rows and returns a 16-column table in a
    ''' fixed order for export.
    ''' </summary>
    Private Function unirobraexportar(ByVal dtaura As DataTable) As DataTable
        '1. Crear Consulta que obtiene las obras del folio y tipodte con su numdoc
        '2. Cruzar con el resultado y adjuntarl a la consulta torverex
        Dim dtcruce As New DataTable
        ' This assignment makes dtcruce the same table as the argument, so the new DataTable
        ' created above is dropped and the caller's table is changed.
        dtcruce = dtaura

        dtcruce.Columns.Add("Obra", Type.GetType("System.String"))

        For Each compra As System.Data.DataRow In dtcruce.Rows
            ' Equals compares case-sensitively while <> follows Option Compare Text, so "aceptado"
            ' does not pass the first test. Rows that fail the test keep Obra as DBNull.
            If compra("estadocliente").ToString.Equals("Aceptado") And compra("subestado").ToString <> "Descartado" Then
                Dim td As String = compra("TipoDTE").ToString
                Dim fo As String = compra("Folio").ToString
                Dim rutEmi As String = compra("RUTEmisor").ToString
                Dim cdoc As String = ClaseFacturador.AURAobtener_TipoDocTORVEREX(Val(td))
                ' Takes the last 10 characters after prefixing zeros, so "1234567-8" becomes
                ' "01234567-8". Unlike PadLeft in the bulk discard, a longer value loses its
                ' leftmost characters here.
                Dim REmi As String = Strings.Right("00000000" & rutEmi, 10)
                Dim oba As String = Busca_DocTributario(cdoc, Val(fo), REmi, "")
                compra("Obra") = oba
            End If
        Next

        Dim dv2 As DataView = New DataView(dtcruce)


        ' ToTable with distinct set to False keeps every row and projects only these columns, in
        ' this order. The call throws if any of the named columns is missing.
        Return dv2.ToTable(False, "TipoDTE", "tipodteglosa", "Folio", "FchEmis", "RUTEmisor", "RznSoc", _
                           "MntNeto", "MntExe", "IVA", "MntTotal", "estadocliente", _
                           "fechagestion", "fecha_hora_recep_sii", "usuariogestion", "subestado", "Obra")

    End Function

    Private Sub DGVBuscar_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVBuscar.DataBindingComplete
    End Sub

    Private Sub BuscarSII()
        Dim wano As Integer
        Dim wmes As Integer
        ' The year always comes from VELTEVIK_Fecha, while the month may come from ComboMes.
        wano = Year(VELTEVIK_Fecha)
        ' An empty month falls back to the month of VELTEVIK_Fecha. Any text is converted to Integer
        ' implicitly, so non-numeric text throws. The year always comes from VELTEVIK_Fecha.
        wmes = IIf(ComboMes.Text = "", Month(VELTEVIK_Fecha), ComboMes.Text)
        Try
            Dim p3 As String
            'rutemisor, ano, mes'ano, mes, digito1, digito2,nombre, inclusion
            p3 = "exec TORVEREX_DTE_RECIBIDOSSII_CONSULTA @cliente, @empresa, @ano, @mes, 0 ,'','', @pais,'NO RECIBIDO'"
            Dim da2 As New SqlDataAdapter(p3, Conn)
            da2.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            da2.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            da2.SelectCommand.Parameters.AddWithValue("@ano", Val(wano))
            da2.SelectCommand.Parameters.AddWithValue("@mes", Val(wmes))
            da2.SelectCommand.Parameters.AddWithValue("@pais", VELTEVIK_Pais)
            Dim bs2 As New BindingSource()
            Dim dt2 As New DataTable()
            ' CommandTimeout is in seconds, so the query may run for up to 500 seconds before the
            ' fill fails.
            da2.SelectCommand.CommandTimeout = 500
            ' A fill error is shown and then swallowed, so the grid is still bound to the empty
            ' table and aplicarcolor2 still runs.
            Try
                da2.Fill(dt2)
                bs2.DataSource = dt2
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            DGVBuscar1.DataSource = bs2.DataSource
            DGVBuscar1.Refresh()
            aplicarcolor2()
        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, so the cursor is reset in both places.
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Each of the three buttons passes its own fixed code to rechazar. The code is forwarded
    ''' unchanged as the last argument of DTE_ACEPTACIONRECLAMODTE.
    ''' </summary>
    Private Sub btnrsiiRCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrsiiRCD.Click
        rechazar("RCD")
    End Sub

    Private Sub btnrsiiRFP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrsiiRFP.Click
        rechazar("RFP")
    End Sub

    Private Sub btnrsiiRFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrsiiRFT.Click
        rechazar("RFT")
    End Sub

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        BuscarSII()
    End Sub
    ''' <summary>
    ''' Acts only on DGVBuscar1 rows of type 33, 34 or 43 and only after a Yes answer. Other types,
    ''' or no selection, return silently with no message.
    ''' </summary>
    Private Sub rechazar(accionrechazo As String)
        If IsNothing(DGVBuscar1.CurrentCell) = False Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                Dim rutEmi As String = DGVBuscar1.Item("RutEmisor", DGVBuscar1.CurrentCell.RowIndex).Value.ToString
                ' Implicit conversions from the cell text. A folio of 1520 becomes the Double
                ' 1520, and CStr then gives "1520" without decimals.
                Dim codTipoDte As Integer = DGVBuscar1.Item("tipodte2", DGVBuscar1.CurrentCell.RowIndex).Value.ToString
                Dim folio As Double = DGVBuscar1.Item("foliodte2", DGVBuscar1.CurrentCell.RowIndex).Value.ToString
                If Val(codTipoDte) = 33 Or Val(codTipoDte) = 34 Or Val(codTipoDte) = 43 Then
                    If MsgBox("Desea. ¿Desea Continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ClaseFacturador.DTE_ACEPTACIONRECLAMODTE(rutEmi, CStr(codTipoDte), CStr(folio), accionrechazo)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the SII history dialog for the current DGVBuscar row, but only for types 33, 34 and
    ''' 43. RUT and description are upper-cased, and all properties are set before ShowDialog.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim codTipoDte As String = DGVBuscar.Item("TipoDte", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                If Val(codTipoDte) = 33 Or Val(codTipoDte) = 34 Or Val(codTipoDte) = 43 Then
                    Dim historial As New FormDTEHistorialSII
                    historial.rut = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString.ToUpper
                    historial.tipodte = codTipoDte
                    historial.folio = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    historial.glosadoc = DGVBuscar.Item("TipoDTEglosa", DGVBuscar.CurrentCell.RowIndex).Value.ToString.ToUpper
                    historial.ShowDialog()
                Else
                    MsgBox("Tipo de documento consultado no corresponde")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as Button11_Click but reads DGVBuscar1, where the columns are named RutEmisor,
    ''' tipodte2, foliodte2 and tipodoc2.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Historial DTE Recibidos SII
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                Dim codTipoDte As String = DGVBuscar1.Item("tipodte2", DGVBuscar1.CurrentCell.RowIndex).Value.ToString
                If Val(codTipoDte) = 33 Or Val(codTipoDte) = 34 Or Val(codTipoDte) = 43 Then
                    Dim historial As New FormDTEHistorialSII
                    historial.rut = DGVBuscar1.Item("RutEmisor", DGVBuscar1.CurrentCell.RowIndex).Value.ToString.ToUpper
                    historial.tipodte = codTipoDte
                    historial.folio = DGVBuscar1.Item("foliodte2", DGVBuscar1.CurrentCell.RowIndex).Value.ToString
                    historial.glosadoc = DGVBuscar1.Item("tipodoc2", DGVBuscar1.CurrentCell.RowIndex).Value.ToString.ToUpper
                    historial.ShowDialog()
                Else
                    MsgBox("Tipo de documento consultado no corresponde")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the three claim buttons only when DIAST is 8 or less, so 8 enables them and 9
    ''' disables them. Text that is not numeric gives Val 0 and enables them. With no selected cell,
    ''' the buttons keep their previous state.
    ''' </summary>
    Private Sub DGVBuscar1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar1.SelectionChanged
        If IsNothing(DGVBuscar1.CurrentCell) = False Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                If Val(DGVBuscar1.Item("DIAST", DGVBuscar1.CurrentCell.RowIndex).Value.ToString) > 8 Then
                    btnrsiiRCD.Enabled = False
                    btnrsiiRFP.Enabled = False
                    btnrsiiRFT.Enabled = False
                Else
                    btnrsiiRCD.Enabled = True
                    btnrsiiRFP.Enabled = True
                    btnrsiiRFT.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the change-of-obra panel from the current DGVBuscar row and looks up the obra
    ''' currently assigned to the document.
    ''' </summary>
    Private Sub ButtonVerObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerObra.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Switching to False and then True raises VisibleChanged even when the panel was
                ' already visible.
                PanelCambioObra.Visible = False
                PanelCambioObra.Visible = True
                LbLTipoDoc.Text = ClaseFacturador.AURAobtener_TipoDocTORVEREX(Val(DGVBuscar.Item("TipoDte", DGVBuscar.CurrentCell.RowIndex).Value.ToString))
                LblRut.Text = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString.ToUpper
                ' Val drops leading zeros, so a folio of "0001520" is shown as 1520.
                LblNroDoc.Text = Val(DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString)
                ' The lookup takes its inputs from the labels set just above, so those labels must
                ' be filled first.
                LblObraActual.Text = Busca_DocTributario(LbLTipoDoc.Text, Val(LblNroDoc.Text), LblRut.Text, "")
                ' When the current obra is "Contabilidad" (compared without case under Option
                ' Compare Text), saving is disabled. Any other result enables it.
                If LblObraActual.Text = "Contabilidad" Then
                    BtnGrabar.Enabled = False
                Else
                    BtnGrabar.Enabled = True
                End If
            Else
                MsgBox("Debe Seleccionar un Registro")
            End If
        Else
            MsgBox("Debe Seleccionar un Registro")
        End If
    End Sub
End Class
