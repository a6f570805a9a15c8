' Handles the actions a user takes on received electronic tax documents (DTE) listed in DGVBuscar.
' It accepts a document into a project or the purchase book, rejects it with a claim, shows its
' PDF, and opens related screens. Every handler first reads the cells of the selected row, then
' checks the form's inputs. It then calls helpers that each open the shared Conn, run one stored
' procedure, and close it again, so these calls run one after another. Acceptance and rejection
' both fetch the received XML before sending their result to the SII, using state 0 for acceptance
' and 2 for rejection. Option Compare Text makes every string comparison with = in this file
' case-insensitive, including "Pendiente", "Obra" and "System.Dat".
Option Compare Text
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json
Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the acceptance panel without writing anything; the document stays as it was in the
    ''' grid.
    ''' </summary>
    Private Sub btncancelpnlacepta_Click(sender As Object, e As EventArgs) Handles btncancelpnlacepta.Click
        PanelAcepta.Visible = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' ComboObra can only be picked while the project destination is chosen; btngrabardoc reads
        ' its text only on that same branch.
        If RadioButton1.Checked Then
            ComboObra.Enabled = True
        Else
            ComboObra.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected document to GrabarCabezaDTE with either a project or an empty project
    ''' (purchase book). On the project path it first offers to link a matching pending credit note.
    ''' When the user takes that offer, nothing is saved here.
    ''' </summary>
    Private Sub btngrabardoc_Click(sender As Object, e As EventArgs) Handles btngrabardoc.Click
        Dim vTipodte As String
        Dim vNumerodoc As String
        Dim vrut As String
        Dim vid As String
        Dim fchdocumento As String
        ' Both checks are needed: CurrentCell can be set while the cell is not selected, and both
        ' cases give the same message.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                vTipodte = DGVBuscar.Item("TipoDte", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vNumerodoc = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vrut = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vid = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                fchdocumento = DGVBuscar.Item("Fchemis", DGVBuscar.CurrentCell.RowIndex).Value.ToString

                ' Val returns 0 for empty or non-numeric text, so a blank or unreadable year or
                ' month stops here before any lookup. For example, "abc" gives 0 and stops, while
                ' "3x" gives 3 and passes.
                If Val(cb_anook.Text) = 0 Or Val(cb_mesok.Text) = 0 Then
                    MsgBox("No es posible definir Periodo correspondiente al documento")
                    Exit Sub
                End If

                If RadioButton1.Checked Then
                    ' An empty text, or one that starts with a type name such as
                    ' System.Data.DataRowView, counts as no project chosen. The comparison ignores
                    ' case because of Option Compare Text.
                    If ComboObra.Text = "" Or Mid(ComboObra.Text, 1, 10) = "System.Dat" Then
                        MsgBox("Debe Seleccionar una Obra")
                    Else
                        ' DGNotasCredito's row count is read right after this lookup by rut and
                        ' document total. That count decides whether the credit-note question is
                        ' asked.
                        Busca_NCR_Pendientes(vrut, DGVBuscar.Item("Total", DGVBuscar.CurrentCell.RowIndex).Value.ToString)
                        If DGNotasCredito.Rows.Count > 0 Then
                            If MessageBox.Show("Existen notas de credito pendientes que coinciden con la que trata de ingresar, ¿Desea asociar a una de estas?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                ' Choosing Yes only shows the credit-note panel at a fixed
                                ' position; GrabarCabezaDTE is not called on this branch.
                                PanelNCred.Location = New System.Drawing.Point(670, 79)
                                PanelNCred.Visible = True
                            Else
                                ' XTipoAceptacion is a form-level value passed through unchanged.
                                ' It ends up as the acceptance type sent to
                                ' DTE_ACEPTACIONRECLAMODTE.
                                GrabarCabezaDTE(vid, vTipodte, vNumerodoc, vrut, ComboObra.Text, fchdocumento, XTipoAceptacion, Val(cb_anook.Text), Val(cb_mesok.Text))
                            End If
                        Else
                            GrabarCabezaDTE(vid, vTipodte, vNumerodoc, vrut, ComboObra.Text, fchdocumento, XTipoAceptacion, Val(cb_anook.Text), Val(cb_mesok.Text))
                        End If
                    End If
                ElseIf RadioContabilidad.Checked Then
                    ' Passing an empty project makes GrabarCabezaDTE check the accounting book for
                    ' duplicates and import into the purchase book instead of a project.
                    GrabarCabezaDTE(vid, vTipodte, vNumerodoc, vrut, "", fchdocumento, XTipoAceptacion, Val(cb_anook.Text), Val(cb_mesok.Text))
                Else
                    ' Reached when neither destination radio button is checked; nothing is saved.
                    MsgBox("Debe Seleccionar Destino de Documento")

                End If


            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns "Obra" or "Empresa" according to the first row's RESULTADO column, and "No"
    ''' otherwise. Any other value, a DBNull (read as ""), or no row at all gives "No".
    ''' GrabarCabezaDTE treats both "Obra" and "Empresa" as already entered. The comparisons ignore
    ''' case, so "obra" also matches.
    ''' </summary>
    Private Function Busca_NroDoc(ByVal vtipo As String, ByVal vnro As Long, ByVal rut As String, ByVal obra As String) As String
        Abre_Coneccion(False)
        Dim consulta As New SqlCommand
        Dim lecto As SqlDataReader
        ' Values go in as parameters, not joined into the text. The last argument is a fixed 0.
        consulta.CommandText = "exec TORVEREX_compdoccabeza_BuscarNroDoc @cliente,@empresa,@obra,@tipo,@nro,@rut,0"
        consulta.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        consulta.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        consulta.Parameters.AddWithValue("@obra", If(obra, ""))
        consulta.Parameters.AddWithValue("@tipo", If(vtipo, ""))
        ' Callers pass Val of the document number, which becomes a Long here; for example, "1234"
        ' is sent as 1234.
        consulta.Parameters.AddWithValue("@nro", vnro)
        consulta.Parameters.AddWithValue("@rut", If(rut, ""))

        consulta.Connection = Conn
        lecto = consulta.ExecuteReader
        If lecto.Read Then
            If IIf(DBNull.Value.Equals(lecto.Item("RESULTADO")), "", lecto.Item("RESULTADO")) = "Obra" Then
                Busca_NroDoc = "Obra"
            ElseIf IIf(DBNull.Value.Equals(lecto.Item("RESULTADO")), "", lecto.Item("RESULTADO")) = "Empresa" Then
                Busca_NroDoc = "Empresa"
            Else
                Busca_NroDoc = "No"
            End If
        Else
            Busca_NroDoc = "No"
        End If
        ' The reader is closed before the shared connection is released, in the same order as the
        ' other lookups below.
        lecto.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Returns "Si" when the procedure returns any row at all, whatever its content, and "No" when
    ''' it returns none. GrabarCabezaDTE uses this as the duplicate check for the purchase-book
    ''' path.
    ''' </summary>
    Private Function Busca_NroDocConta(ByVal vtipo As String, ByVal vnro As Long, ByVal rut As String) As String
        Abre_Coneccion(False)
        Dim consulta As New SqlCommand
        Dim lecto As SqlDataReader
        consulta.CommandText = "exec TORVEREX_ContLibroCabeza_BuscaNroDoc @cliente,@empresa,@rut,@tipo,@nro"
        consulta.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        consulta.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        consulta.Parameters.AddWithValue("@rut", If(rut, ""))
        consulta.Parameters.AddWithValue("@tipo", If(vtipo, ""))
        consulta.Parameters.AddWithValue("@nro", vnro)

        consulta.Connection = Conn
        lecto = consulta.ExecuteReader
        If lecto.Read Then
            Busca_NroDocConta = "Si"
        Else
            Busca_NroDocConta = "No"
        End If
        lecto.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Returns the IdPer of the first matching person, or 0 when there is no row or IdPer is
    ''' DBNull. Every caller in this file reads 0 as "supplier not registered".
    ''' </summary>
    Private Function Chequea_Rut_Repetido(ByVal rut As String) As Integer
        Abre_Coneccion(False)
        Dim consulta As New SqlCommand
        Dim lecto As SqlDataReader
        consulta.CommandText = "exec TORVEREX_mpersonas_buscarrut @cliente,@empresa,0,@rut"
        consulta.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        consulta.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        consulta.Parameters.AddWithValue("@rut", If(rut, ""))

        consulta.Connection = Conn
        lecto = consulta.ExecuteReader
        If lecto.Read Then
            Chequea_Rut_Repetido = IIf(DBNull.Value.Equals(lecto.Item("IdPer")), 0, lecto.Item("IdPer"))
        Else
            Chequea_Rut_Repetido = 0
        End If
        lecto.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Runs the same person lookup as Chequea_Rut_Repetido but returns the Nombre column, or an
    ''' empty string when there is no row or the value is DBNull.
    ''' </summary>
    Private Function Buscar_nombrexrut(ByVal rut As String) As String
        Abre_Coneccion(False)
        Dim consulta As New SqlCommand
        Dim lecto As SqlDataReader
        consulta.CommandText = "exec TORVEREX_mpersonas_buscarrut @cliente,@empresa,0,@rut"
        consulta.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        consulta.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        consulta.Parameters.AddWithValue("@rut", If(rut, ""))

        consulta.Connection = Conn
        lecto = consulta.ExecuteReader
        If lecto.Read Then
            Buscar_nombrexrut = IIf(DBNull.Value.Equals(lecto.Item("Nombre")), "", lecto.Item("Nombre"))
        Else
            Buscar_nombrexrut = ""
        End If
        lecto.Close()
        Cierra_Coneccion()
    End Function
    Private Function GrabarPersona(ByVal rut As String, ByVal razonsoc As String, ByVal giro As String) As String
        Try

            Abre_Coneccion(False)
            Dim consulta As New SqlCommand("TORVEREX_mpersonas_Grabar2", Conn)
            consulta.CommandType = CommandType.StoredProcedure

            ' @cliente1 carries the client code, while @cliente below is the Si/No customer flag.
            ' The two names must not be swapped.
            Dim param1 As New SqlParameter("@cliente1", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Cliente
            consulta.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Empresa
            consulta.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@idper", SqlDbType.BigInt)
            param3.Value = 0
            consulta.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            param4.Value = rut
            consulta.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@nombre", SqlDbType.VarChar, 100)
            param5.Value = razonsoc
            consulta.Parameters.Add(param5)

            Dim param6 As New SqlParameter("@razonsocial", SqlDbType.VarChar, 100)
            param6.Value = razonsoc
            consulta.Parameters.Add(param6)

            Dim param7 As New SqlParameter("@giro", SqlDbType.VarChar, 50)
            param7.Value = giro
            consulta.Parameters.Add(param7)

            Dim param8 As New SqlParameter("@vigente", SqlDbType.Char, 2)
            param8.Value = "Si"
            consulta.Parameters.Add(param8)

            Dim param9 As New SqlParameter("@cliente", SqlDbType.Char, 2)
            param9.Value = "No"
            consulta.Parameters.Add(param9)

            Dim param10 As New SqlParameter("@proveedor", SqlDbType.Char, 2)
            param10.Value = "Si"
            consulta.Parameters.Add(param10)

            Dim param11 As New SqlParameter("@empleado", SqlDbType.Char, 2)
            param11.Value = "No"
            consulta.Parameters.Add(param11)

            Dim param12 As New SqlParameter("@contratista", SqlDbType.Char, 2)
            param12.Value = "No"
            consulta.Parameters.Add(param12)

            Dim param13 As New SqlParameter("@notas", SqlDbType.Text)
            param13.Value = ""
            consulta.Parameters.Add(param13)

            Dim param14 As New SqlParameter("@web", SqlDbType.VarChar, 50)
            param14.Value = ""
            consulta.Parameters.Add(param14)

            Dim param15 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            param15.Value = ""
            consulta.Parameters.Add(param15)

            Dim param16 As New SqlParameter("@Apellido1", SqlDbType.VarChar, 50)
            param16.Value = ""
            consulta.Parameters.Add(param16)

            Dim param17 As New SqlParameter("@Apellido2", SqlDbType.VarChar, 50)
            param17.Value = ""
            consulta.Parameters.Add(param17)

            Dim param18 As New SqlParameter("@Nombres", SqlDbType.VarChar, 50)
            param18.Value = ""
            consulta.Parameters.Add(param18)

            Dim param101 As New SqlParameter("@IdPerAct", SqlDbType.BigInt)
            param101.Direction = ParameterDirection.Output
            consulta.Parameters.Add(param101)

            ' The output parameter is read only after the reader is closed, because SqlClient
            ' fills output values once the reader is closed.
            Dim lector1 As SqlDataReader = consulta.ExecuteReader
            lector1.Close()

            Cierra_Coneccion()
            ' If the procedure leaves @IdPerAct unset, DBNull.ToString gives an empty string.
            ' GrabarCabezaDTE ignores the returned id either way.
            GrabarPersona = param101.Value.ToString
        Catch ex As System.Exception
            ' Only the message is rethrown. In GrabarCabezaDTE it appears after "No es posible
            ' Grabar el Documento: ".
            Throw New System.Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Downloads or shows the PDF of the selected document by its id. With no selected row it does
    ''' nothing and shows no message.
    ''' </summary>
    Private Sub btnVerDTE_Click(sender As Object, e As EventArgs) Handles btnVerDTE.Click
        Dim vid As String
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                vid = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Me.Cursor = Cursors.WaitCursor
                Try
                    Try
                        ClaseFacturador.DescargarPDFGenerico(vid, "")
                    Catch ex As Exception
                        MsgBox("No es posible ver Documento : " + ex.Message)
                    End Try
                Finally
                    ' The Finally block resets the cursor whether the download succeeds or the
                    ' inner catch shows an error.
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub btncancelrchz_Click(sender As Object, e As EventArgs) Handles btncancelrchz.Click
        PanelRchz.Visible = False
    End Sub

    ''' <summary>
    ''' Rejects the selected document. It blocks cash-paid invoices and requires a claim type and a
    ''' reason, then asks for confirmation. It then reads the received XML, registers the claim, and
    ''' sends the commercial rejection with state 2. The panel closes and the grid refreshes only
    ''' when every step succeeds.
    ''' </summary>
    Private Sub btnrechzok_Click(sender As Object, e As EventArgs) Handles btnrechzok.Click
        Dim vTipodte As String
        Dim vNumerodoc As String
        Dim vrut As String
        Dim vid As String
        Dim vrazon As String
        Dim vgiro As String
        Dim vnetodoc As String
        Dim vexdoc As String
        Dim viva As String
        Dim vtiva As String
        Dim vacteco As String
        Dim MntTotal As String
        Dim XIDENTIFICADOR As String

        Dim XIdRazones As String
        Dim rsCarga As String

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                vTipodte = DGVBuscar.Item("TipoDte", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vNumerodoc = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vrut = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vid = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vrazon = DGVBuscar.Item("RazonSocial", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vgiro = DGVBuscar.Item("Giro", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vnetodoc = DGVBuscar.Item("Neto", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vexdoc = DGVBuscar.Item("Exento", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                viva = DGVBuscar.Item("Iva", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vtiva = DGVBuscar.Item("TasaIVA", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                vacteco = DGVBuscar.Item("Acteco", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                XIdRazones = cb_tiporeclamo.SelectedValue.ToString
                Dim fchdte As String = ""
                Dim rutorigen As String = ""
                XIDENTIFICADOR = ""
                MntTotal = "0"
                ' The text type code is compared with numbers through implicit conversion. Only
                ' types 33 and 34 have their payment form checked.
                If vTipodte = 33 Or vTipodte = 34 Then
                    Dim xmldoc As XmlDocument

                    Dim xmlrecepcion As XmlDocument
                    xmlrecepcion = ClaseFacturador.DTE_ObtenerXmlRecepcion(vid)
                    xmldoc = ClaseFacturador.DTE_LeerDTERecepcion(xmlrecepcion, vTipodte, vNumerodoc, vrut)
                    Dim namespaceorigen As XmlNamespaceManager = New XmlNamespaceManager(xmldoc.NameTable)
                    namespaceorigen.AddNamespace("r", "http://www.sii.cl/SiiDte")
                    ' When the XML has no FmaPago node, the check is skipped and the rejection may
                    ' go ahead.
                    If Not xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FmaPago", namespaceorigen) Is Nothing Then

                        Dim fmapago As String = xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FmaPago", namespaceorigen).InnerText
                        ' FmaPago "1" stops the rejection, matching the message about cash
                        ' payment. Any other value continues.
                        If fmapago = "1" Then
                            MsgBox("No se puede rechazar documento con forma de pago al contado.")
                            Exit Sub
                        End If
                    End If
                End If

                If cb_tiporeclamo.SelectedValue = "" Then
                    MsgBox("Debe Seleccionar Tipo de Reclamo")
                    Exit Sub
                End If
                If txtmtvrchz.Text = "" Then
                    MsgBox("Debe Indicar Motivo de Rechazo")
                    Exit Sub
                End If

                If MsgBox("El Documento sera Rechazado. ¿ Esta seguro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' The XML is fetched a second time to get the values the SII call needs.
                ' XIDENTIFICADOR is the ID attribute of the first SetDTE element. MntTotal,
                ' FchEmis and RUTRecep come from the document itself. A missing node throws, and
                ' the catch stops before anything is sent.
                Try
                    Dim xmlrecepcion As XmlDocument
                    xmlrecepcion = ClaseFacturador.DTE_ObtenerXmlRecepcion(vid)
                    XIDENTIFICADOR = xmlrecepcion.GetElementsByTagName("SetDTE")(0).Attributes("ID").InnerText.ToString

                    Dim xmldoc As XmlDocument
                    xmldoc = ClaseFacturador.DTE_LeerDTERecepcion(xmlrecepcion, vTipodte, vNumerodoc, vrut)
                    Dim namespaceorigen As XmlNamespaceManager = New XmlNamespaceManager(xmldoc.NameTable)
                    namespaceorigen.AddNamespace("r", "http://www.sii.cl/SiiDte")
                    MntTotal = xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Totales/r:MntTotal", namespaceorigen).InnerText
                    fchdte = xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:IdDoc/r:FchEmis", namespaceorigen).InnerText
                    rutorigen = xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Receptor/r:RUTRecep", namespaceorigen).InnerText
                Catch ex As Exception
                    MsgBox("No es posible obtener Datos para Rechazar Documento")
                    Exit Sub
                End Try

                ' The claim is registered only for types 33, 34 and 43. Other types go straight to
                ' the commercial rejection below.
                If Val(vTipodte) = 33 Or Val(vTipodte) = 34 Or Val(vTipodte) = 43 Then
                    Try
                        rsCarga = ClaseFacturador.DTE_ACEPTACIONRECLAMODTE(vrut, vTipodte, vNumerodoc, XIdRazones)
                    Catch ex As Exception
                        MsgBox("No es posible registrar Reclamo: " + ex.Message)
                        Exit Sub
                    End Try
                End If
                ' State 2 marks a rejection; GrabarCabezaDTE sends state 0 with an empty reason.
                ' Here the total sent is MntTotal from the XML, not the grid's Total.
                Try
                    ' A failure in this call is reported and stops before the panel closes. By
                    ' this point the claim above has already been registered for types 33, 34
                    ' and 43.
                    ClaseFacturador.DTE_Aprobacioncomercial(rutorigen, vrut, fchdte, vTipodte, vNumerodoc, 2, txtmtvrchz.Text, MntTotal, XIDENTIFICADOR, vid)
                Catch ex As Exception
                    MsgBox("No es posible Rechazar Documento: " + ex.Message)
                    Exit Sub
                End Try
                PanelRchz.Visible = False
                MsgBox("Documento Rechazado Correctamente")
                ' Buscar reloads the grid, so the rejected row shows its new state.
                Buscar()


            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only tells the user how to load received documents; nothing is read or saved.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox("Si requiere cargar Documentos Recibidos, debe reenviar XML del documento al correo de Intercambio")
    End Sub

    Private Sub ButtonBuscar_Click_1(sender As Object, e As EventArgs) Handles ButtonBuscar.Click

        ' Refreshes the local list first and then runs the SII query, in that order.
        Buscar()
        BuscarSII()
    End Sub
    ''' <summary>
    ''' Builds a PDF from the document XML, uploads it, and records it as an attachment of the row
    ''' given by id. Errors are shown here and never thrown, so GrabarCabezaDTE goes on to the SII
    ''' step even when the attachment fails.
    ''' </summary>
    Private Sub Grabar_adjunto(ByVal tipoadjunto As String, ByVal id As String, ByVal xmldocumento As XmlDocument)
        Dim ArchivoOrigen As String = ""
        Dim ArchivoEntrada As String
        Try
            ' The SII default namespace declaration is removed from the XML text before it is
            ' handed to the generator. XML without that attribute passes unchanged.
            ArchivoOrigen = ClaseFacturador.GeneraPDFGenerico(xmldocumento.OuterXml.Replace("xmlns=""http://www.sii.cl/SiiDte""", ""), False)
        Catch ex As Exception
            MsgBox("No es posible Generar el Documento: " + ex.Message)
            Exit Sub
        End Try

        ArchivoEntrada = Path.GetFileName(ArchivoOrigen)

        Try
            ' The uploaded name is the attachment type, then the id, a space, and the file name,
            ' while only the bare file name is stored. For example, "DocComp", "57" and "x.pdf"
            ' upload as "DocComp57 x.pdf", with numero 57 and archivo "x.pdf".
            Subir_Archivo(tipoadjunto + id + " " + ArchivoEntrada, ArchivoOrigen)

            Abre_Coneccion(False)
            Dim consulta As New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
            consulta.CommandType = CommandType.StoredProcedure

            Dim param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Cliente
            consulta.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Empresa
            consulta.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            param3.Value = tipoadjunto
            consulta.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@numero", SqlDbType.Int)
            ' Val turns a non-numeric or empty id into 0, so the attachment row is then recorded
            ' with numero 0.
            param4.Value = Val(id)
            consulta.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@archivo", SqlDbType.VarChar, 200)
            param5.Value = ArchivoEntrada
            consulta.Parameters.Add(param5)

            Dim lector1 As SqlDataReader = consulta.ExecuteReader

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        ' This runs after the catch as well, so the connection is released whether the upload or
        ' insert fails or not.
        Cierra_Coneccion()

    End Sub
    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    ''' <summary>
    ''' Sets which actions are allowed for the selected row. Only "Pendiente" rows can be accepted
    ''' or rejected, and rejection is also disabled when diasr is above 8: "9" disables it, "8"
    ''' keeps it. Other states leave only viewing enabled. With no selected cell, the buttons keep
    ''' their previous state.
    ''' </summary>
    Private Sub DGVBuscar_SelectionChanged(sender As Object, e As EventArgs) Handles DGVBuscar.SelectionChanged
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If DGVBuscar.Item("EstadoCont", DGVBuscar.CurrentCell.RowIndex).Value.ToString = "Pendiente" Then
                    Btnaceptar.Enabled = True
                    BtnRechazar.Enabled = True
                    btnVerDTE.Enabled = True
                    Button6.Enabled = True
                    Button8.Enabled = True
                    ButtonReciboMerca.Enabled = True
                    If Val(DGVBuscar.Item("diasr", DGVBuscar.CurrentCell.RowIndex).Value.ToString) > 8 Then
                        BtnRechazar.Enabled = False
                    End If
                Else
                    Btnaceptar.Enabled = False
                    BtnRechazar.Enabled = False
                    btnVerDTE.Enabled = True
                    Button6.Enabled = False
                    Button8.Enabled = False
                    ButtonReciboMerca.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens FormBCompraDoc in search mode for the registered supplier. It passes the person id,
    ''' aTipoDoc(17) and aEstadoDoc(1) through the shared VELTEVIK_ values. An unregistered rut
    ''' (lookup 0) only shows a message.
    ''' </summary>
    Private Sub btnverguias_Click(sender As Object, e As EventArgs) Handles btnverguias.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim razoncorrecta As Integer
                razoncorrecta = Chequea_Rut_Repetido(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString)

                If razoncorrecta = 0 Then
                    MsgBox("La Razon social no se encuentra registrado")

                Else
                    Dim O_Ventana As New FormBCompraDoc
                    ' The generic VELTEVIK_varstr1 and varnum values are reset before the dialog
                    ' opens.
                    VELTEVIK_varstr1 = ""
                    VELTEVIK_varnum1 = 0
                    VELTEVIK_varnum2 = 0
                    VELTEVIK_varnum3 = 0
                    VELTEVIK_AccionActual = "Buscar"
                    ' The shared VELTEVIK_ values are set before ShowDialog and replace whatever an
                    ' earlier screen left in them.
                    VELTEVIK_LlaveActual3 = aTipoDoc(17)
                    VELTEVIK_LlaveActual2 = razoncorrecta
                    VELTEVIK_LlaveActual4 = aEstadoDoc(1)
                    O_Ventana.xdesde = "RecepcionDTE"
                    O_Ventana.ShowDialog()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens FormBDTEEPago for a new entry for the supplier of the selected row. The person id goes
    ''' in xidper and the unpadded rut goes in VELTEVIK_LlaveActual3.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim razoncorrecta As Integer
                ' Unlike the other lookups in this file, this rut is left-padded with zeros to 10
                ' characters, so "12345-6" is looked up as "00012345-6".
                razoncorrecta = Chequea_Rut_Repetido(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString.PadLeft(10, "0"c))

                If razoncorrecta = 0 Then
                    MsgBox("La Razon social no se encuentra registrado")

                Else
                    Dim O_Ventana As New FormBDTEEPago
                    O_Ventana.xidper = razoncorrecta
                    VELTEVIK_AccionActual = "Nuevo"
                    VELTEVIK_LlaveActual = 0
                    VELTEVIK_LlaveActual2 = ""
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                    VELTEVIK_LlaveActual4 = ""
                    O_Ventana.ShowDialog()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Takes the received document into a project (as a purchase document) or, with no project,
    ''' into the purchase book for the year and month given. The supplier is registered first when
    ''' missing, the document's PDF is attached, and the acceptance (ACD or ERM) is sent to the SII.
    ''' </summary>
    Private Sub GrabarCabezaDTE(ByVal vid As String, ByVal vTipodte As String, ByVal vNumerodoc As String, ByVal vrut As String, ByVal vobra As String, ByVal fchdocumento As String, ByVal vTipoAceptacion As String, ByVal vano As Integer, ByVal vmes As Integer)
        ' Amounts are taken from the grid row, not from the XML. Val turns empty or non-numeric
        ' cells into 0.
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim vrazon As String = DGVBuscar.Item("RazonSocial", Fila).Value.ToString
        Dim vgiro As String = DGVBuscar.Item("Giro", Fila).Value.ToString
        Dim vneto As Double = Val(DGVBuscar.Item("Neto", Fila).Value.ToString)
        Dim vexento As Double = Val(DGVBuscar.Item("Exento", Fila).Value.ToString)
        Dim viva As Double = Val(DGVBuscar.Item("Iva", Fila).Value.ToString)
        Dim vtotal As Double = Val(DGVBuscar.Item("Total", Fila).Value.ToString)

        ' A document already entered in a project or in the books is not entered twice.
        If vobra <> "" Then
            ' Both "Obra" and "Empresa" results count as already entered; only "No" lets the save
            ' continue.
            If Busca_NroDoc(vTipodte, Val(vNumerodoc), vrut, vobra) <> "No" Then
                MsgBox("Documento ya se encuentra ingresado")
                Exit Sub
            End If
        ElseIf Busca_NroDocConta(vTipodte, Val(vNumerodoc), vrut) <> "No" Then
            MsgBox("Documento ya se encuentra ingresado en Contabilidad")
            Exit Sub
        End If

        If MsgBox("El Documento sera Aceptado. ¿ Esta seguro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim xmldoc As XmlDocument = Nothing
        Dim XIDENTIFICADOR As String = ""
        Dim rutorigen As String = ""
        ' The XML is read before any write, so a failure here stops the save with nothing stored.
        ' RUTRecep and the SetDTE ID are kept for the SII call at the end.
        Try
            Dim xmlrecepcion As XmlDocument = ClaseFacturador.DTE_ObtenerXmlRecepcion(vid)
            XIDENTIFICADOR = xmlrecepcion.GetElementsByTagName("SetDTE")(0).Attributes("ID").InnerText.ToString
            xmldoc = ClaseFacturador.DTE_LeerDTERecepcion(xmlrecepcion, vTipodte, vNumerodoc, vrut)
            Dim namespaceorigen As XmlNamespaceManager = New XmlNamespaceManager(xmldoc.NameTable)
            namespaceorigen.AddNamespace("r", "http://www.sii.cl/SiiDte")
            rutorigen = xmldoc.SelectSingleNode("r:DTE/r:Documento/r:Encabezado/r:Receptor/r:RUTRecep", namespaceorigen).InnerText
        Catch ex As Exception
            MsgBox("No es posible obtener Datos para Aceptar Documento")
            Exit Sub
        End Try

        Try
            ' The supplier is created only when the rut lookup returns 0. The id GrabarPersona
            ' returns is not used afterwards.
            If Chequea_Rut_Repetido(vrut) = 0 Then
                GrabarPersona(vrut, vrazon, vgiro)
            End If

            Dim xid As String
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand
            ' The two branches call different procedures. Only the project path sends @Obra and
            ' @IdDTE, and only the book path sends @Libro "LC". The parameters are named in the
            ' exec text, so the order in which they are added does not matter.
            If vobra <> "" Then
                Cmd.CommandText = "exec TORVEREX_compdoccabeza_GrabarDTE @Cliente,@Empresa,@Obra,@Ano,@Mes,@TipoDoc,@Rut,@RazonSocial,@NroDoc,@Fecha,@Exento,@Neto,@IVA,@Total,@Usuario,@IdDTE"
                Cmd.Parameters.AddWithValue("@Obra", vobra)
                Cmd.Parameters.AddWithValue("@IdDTE", Val(vid))
            Else
                Cmd.CommandText = "exec TORVEREX_contlibrocabeza_Importar @Cliente,@Empresa,@Libro,@Ano,@Mes,@TipoDoc,@Rut,@RazonSocial,@NroDoc,@Fecha,@Exento,@Neto,@IVA,@Total,@Usuario"
                Cmd.Parameters.AddWithValue("@Libro", "LC")
            End If
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Ano", vano)
            Cmd.Parameters.AddWithValue("@Mes", vmes)
            Cmd.Parameters.AddWithValue("@TipoDoc", vTipodte)
            Cmd.Parameters.AddWithValue("@Rut", vrut)
            Cmd.Parameters.AddWithValue("@RazonSocial", vrazon)
            Cmd.Parameters.AddWithValue("@NroDoc", Val(vNumerodoc))
            ' CDate parses the grid's Fchemis text with the current culture. Text that is not a
            ' date throws and is caught below before anything is inserted.
            Cmd.Parameters.AddWithValue("@Fecha", CDate(fchdocumento))
            Cmd.Parameters.AddWithValue("@Exento", vexento)
            Cmd.Parameters.AddWithValue("@Neto", vneto)
            Cmd.Parameters.AddWithValue("@IVA", viva)
            Cmd.Parameters.AddWithValue("@Total", vtotal)
            Cmd.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
            Cmd.Connection = Conn
            ' Appending "" turns a Nothing result into an empty string. The value is used as the
            ' attachment's id, which Val then makes 0.
            xid = Cmd.ExecuteScalar & ""
            Cierra_Coneccion()

            ' The attachment type is "DocComp" for a project document and "Libro Cont." for the
            ' purchase book.
            Grabar_adjunto(IIf(vobra <> "", "DocComp", "Libro Cont."), xid, xmldoc)
        Catch ex As Exception
            ' The connection is released here too, because a failure can happen between
            ' Abre_Coneccion and the normal close above.
            Cierra_Coneccion()
            MsgBox("No es posible Grabar el Documento: " & ex.Message)
            Exit Sub
        End Try

        ' The acceptance goes to the SII only for the types that admit it, as the rejection does.
        Try
            If Val(vTipodte) = 33 Or Val(vTipodte) = 34 Or Val(vTipodte) = 43 Then
                ClaseFacturador.DTE_ACEPTACIONRECLAMODTE(vrut, vTipodte, vNumerodoc, vTipoAceptacion)
            End If
            ' State 0 marks an acceptance with no reason text. The total sent is the grid's Total,
            ' and the date is the grid's Fchemis text.
            ClaseFacturador.DTE_Aprobacioncomercial(rutorigen, vrut, fchdocumento, vTipodte, vNumerodoc, 0, "", vtotal, XIDENTIFICADOR, vid)
        Catch ex As Exception
            ' A failure here is only reported; the document stays saved, and the panel still
            ' closes with the success message below.
            MsgBox("No es posible registrar Aceptacion: " + ex.Message)
        End Try

        PanelAcepta.Visible = False
        MsgBox("Documento Aceptado Correctamente")
        ' Buscar reloads the grid, so the accepted row no longer shows as pending.
        Buscar()
    End Sub

End Class
