' Lists the source documents still waiting to be invoiced for the current client, company, site
' and period, then copies the one the user picks into the line-entry fields. ButtonBuscar1 chooses
' one of the Buscar routines from xclasedoc. Each routine opens the shared Conn through
' Abre_Coneccion, fills a DataTable from a stored procedure, closes the connection, binds the
' table to DGVBuscar1 and moves the grid to the KeyBuscar row. seleccionar, run from a button or a
' grid click, checks the currency, passes the row's values through the VELTEVIK_varnum globals
' into the text boxes, and then calls Calcula. Chequea_Saldo later tests the line subtotal against
' the balance still open for that document. Because of Option Compare Text, every string "=" and
' "<>" in this file ignores case, so "si" matches "Si" and "lcx" matches "LCX".
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Char
Imports System.Object
Imports System.Math

Partial Public Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtImpuestoCuenta only when ComboConImpEspecifico is "Si". A recoverable tax takes the
    ''' account from the tax-type row chosen by TxtImpuestoTipo, and any other case takes it from
    ''' the site row. If no row is found or Cuenta is null, the box is set to empty. If the combo is
    ''' not "Si", the box keeps whatever it held.
    ''' </summary>
    Private Sub Verifica_Cuenta()
        If (ComboConImpEspecifico.Text = "Si") Then

            If (ComboImpuestoRecupera.Text = "Si") Then
                ' Each Abre_Coneccion in this file is matched by a Cierra_Coneccion, and the
                ' reader is closed before that call.
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand

                Comando.CommandText = "exec TORVEREX_mimpespecifico_Editar @Cliente,@Empresa,@Tipo"
                Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                Comando.Parameters.AddWithValue("@Tipo", TxtImpuestoTipo.Text)
                Comando.Connection = Conn
                Dim lector As SqlDataReader = Comando.ExecuteReader
                If lector.Read Then
                    ' Both IIf branches are evaluated, which is harmless here because lector.Item
                    ' only reads the current row. DBNull becomes "", so the text box never
                    ' receives a DBNull.
                    TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(lector.Item("Cuenta")), "", lector.Item("Cuenta"))
                Else
                    TxtImpuestoCuenta.Text = ""
                End If
                lector.Close()
                Cierra_Coneccion()
            Else
                ' This branch runs when the tax is not recoverable: Cuenta comes from the site
                ' record for VELTEVIK_Obra instead of the tax type.
                Abre_Coneccion(False)
                Dim Comando As New SqlCommand

                Comando.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
                Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                Comando.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
                Comando.Connection = Conn
                Dim lector As SqlDataReader = Comando.ExecuteReader
                If lector.Read Then
                    TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(lector.Item("Cuenta")), "", lector.Item("Cuenta"))
                Else
                    TxtImpuestoCuenta.Text = ""
                End If
                lector.Close()
                Cierra_Coneccion()

            End If
        End If
    End Sub

    Private Sub BuscarGuia()
        Abre_Coneccion(False)
        Dim vCmdt As String

        ' The text is a procedure name followed by its parameters with no EXEC. SQL Server accepts
        ' this because it is the first statement of the batch.
        vCmdt = "TORVEREX_CompDocCabeza_buscarGuiasPorFacturar @Cliente,@Empresa,@Obra"
        vCmdt = vCmdt & ",@IdPer"

        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(vCmdt, Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        ' When no period is set, widper's zero is sent as 0.
        dataAdapter.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))
        Dim bindingSource As BindingSource = New BindingSource()
        Dim table As DataTable = New DataTable()
        Try

            ' On a failed fill the error is shown, the grid is cleared and the edit button is
            ' disabled.
            dataAdapter.Fill(table)
            bindingSource.DataSource = table
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        Cierra_Coneccion()
        ' The grid is first bound straight to the table. It is rebound to bindingSource only when
        ' a row must be located, so that the Position set below applies to the grid.
        DGVBuscar1.DataSource = bindingSource.DataSource
        DGVBuscar1.Refresh()

        ' Find returns the index of the first row whose IdCabeza equals KeyBuscar, or -1. For
        ' example, if the matching header is the third row, position is 2 and that row is scrolled
        ' to the top. On -1 the scroll is skipped.
        If (KeyBuscar <> 0) Then
            Dim position As Integer
            position = bindingSource.Find("IdCabeza", KeyBuscar)
            bindingSource.Position = position
            DGVBuscar1.DataSource = bindingSource
            If position >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = position
            End If
        End If

        ' The edit button is enabled only on this success path; a failed fill leaves it disabled.
        ButtonEditar1.Enabled = True

    End Sub
    Private Sub BuscarMaq()
        ' objTipoDoc is passed to SetATipoDoc with dtParDoc and wtipodoc before its ZOperacion and
        ' ZLibro fields are tested.
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim vSoloNV As String
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
            vSoloNV = "Todos"
        Else
            vSoloNV = ""
        End If
        Abre_Coneccion(False)
        Dim vCmdt As String

        vCmdt = "TORVEREX_maqLiquidacion_buscarPorFacturar @Cliente,@Empresa,@Obra"
        vCmdt = vCmdt & ",@IdPer"
        vCmdt = vCmdt & ",@SoloNV"

        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(vCmdt, Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@SoloNV", vSoloNV)
        Dim bindingSource As BindingSource = New BindingSource()
        Dim table As DataTable = New DataTable()
        Try

            dataAdapter.Fill(table)
            bindingSource.DataSource = table
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        Cierra_Coneccion()
        DGVBuscar1.DataSource = bindingSource.DataSource
        DGVBuscar1.Refresh()

        If (KeyBuscar <> 0) Then
            Dim position As Integer
            position = bindingSource.Find("IdCabeza", KeyBuscar)
            bindingSource.Position = position
            DGVBuscar1.DataSource = bindingSource
            If position >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = position
            End If
        End If

        ButtonEditar1.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the sales-order search as a modal dialog and copies its pick into the order fields on
    ''' this form.
    ''' </summary>
    Private Sub ButtonAyudaNotaVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaNotaVenta.Click
        Dim FormANotaV As New FormVNotaVentaB

        ' These values are cleared first so that results from an earlier lookup do not carry over
        ' unless the dialog sets them again. If nothing is set, the boxes receive 0 and "".
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = ""
        ' Puts the search form into selection mode. Its picks come back through VELTEVIK_varnum1,
        ' VELTEVIK_varnum2 and VELTEVIK_varstr3.
        VELTEVIK_AccionActual = "Seleccionar"

        ' ShowDialog blocks until the search form closes, so the globals are read only after the
        ' pick has been made.
        FormANotaV.ShowDialog()
        ' The order number comes from varnum2, its description from varstr3 and its id from
        ' varnum1; these are assigned with implicit number-to-string conversion.
        TxtNumNV.Text = VELTEVIK_varnum2
        TxtDescripcionOC.Text = VELTEVIK_varstr3
        txtIdNV.Text = VELTEVIK_varnum1

    End Sub

    Private Sub BuscarEp()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim vSoloNV As String
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
            vSoloNV = "Todos"
        Else
            vSoloNV = ""
        End If
        Abre_Coneccion(False)
        Dim vCmdt As String

        vCmdt = "TORVEREX_EpCabeza_buscarPorFacturar @Cliente,@Empresa,@Obra"
        vCmdt = vCmdt & ",@IdPer"
        vCmdt = vCmdt & ",@SoloNV"

        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(vCmdt, Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@SoloNV", vSoloNV)
        Dim bindingSource As BindingSource = New BindingSource()
        Dim table As DataTable = New DataTable()
        Try

            dataAdapter.Fill(table)
            bindingSource.DataSource = table
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        Cierra_Coneccion()
        DGVBuscar1.DataSource = bindingSource.DataSource
        DGVBuscar1.Refresh()

        If (KeyBuscar <> 0) Then
            Dim position As Integer
            position = bindingSource.Find("IdCabeza", KeyBuscar)
            bindingSource.Position = position
            DGVBuscar1.DataSource = bindingSource
            If position >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = position
            End If
        End If


        ButtonEditar1.Enabled = True

    End Sub
    ''' <summary>
    ''' Lists the contract advances still to be invoiced; only the procedure name differs from
    ''' BuscarEp.
    ''' </summary>
    Private Sub BuscarEpAde()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim vSoloNV As String
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
            vSoloNV = "Todos"
        Else
            vSoloNV = ""
        End If
        Abre_Coneccion(False)
        Dim vCmdt As String

        vCmdt = "TORVEREX_EpAdelantos_buscarPorFacturar @Cliente,@Empresa,@Obra"
        vCmdt = vCmdt & ",@IdPer"
        vCmdt = vCmdt & ",@SoloNV"

        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(vCmdt, Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@SoloNV", vSoloNV)
        Dim bindingSource As BindingSource = New BindingSource()
        Dim table As DataTable = New DataTable()
        Try

            dataAdapter.Fill(table)
            bindingSource.DataSource = table
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        Cierra_Coneccion()
        DGVBuscar1.DataSource = bindingSource.DataSource
        DGVBuscar1.Refresh()

        If (KeyBuscar <> 0) Then
            Dim position As Integer
            position = bindingSource.Find("IdCabeza", KeyBuscar)
            bindingSource.Position = position
            DGVBuscar1.DataSource = bindingSource
            If position >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = position
            End If
        End If


        ButtonEditar1.Enabled = True

    End Sub
    ''' <summary>
    ''' Lists the contract retentions still to be invoiced; only the procedure name differs from
    ''' BuscarEp.
    ''' </summary>
    Private Sub BuscarEpRet()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim vSoloNV As String
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
            vSoloNV = "Todos"
        Else
            vSoloNV = ""
        End If
        Abre_Coneccion(False)
        Dim vCmdt As String

        vCmdt = "TORVEREX_EpRetenciones_buscarPorFacturar @Cliente,@Empresa,@Obra"
        vCmdt = vCmdt & ",@IdPer"
        vCmdt = vCmdt & ",@SoloNV"

        Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(vCmdt, Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))
        dataAdapter.SelectCommand.Parameters.AddWithValue("@SoloNV", vSoloNV)
        Dim bindingSource As BindingSource = New BindingSource()
        Dim table As DataTable = New DataTable()
        Try

            dataAdapter.Fill(table)
            bindingSource.DataSource = table
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        Cierra_Coneccion()
        DGVBuscar1.DataSource = bindingSource.DataSource
        DGVBuscar1.Refresh()

        If (KeyBuscar <> 0) Then
            Dim position As Integer
            position = bindingSource.Find("IdCabeza", KeyBuscar)
            bindingSource.Position = position
            DGVBuscar1.DataSource = bindingSource
            If position >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = position
            End If
        End If


        ButtonEditar1.Enabled = True

    End Sub

    ''' <summary>
    ''' Binds ComboObra1 to the client's and company's sites, with three fixed literal arguments.
    ''' Both the shown text and the value are the Obra column, so SelectedValue equals the site
    ''' name.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim da As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim vSql As String

        vSql = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"
        Abre_Coneccion(False)

        da = New SqlDataAdapter(vSql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "obras")
        ComboObra1.DataSource = ds.Tables("obras")
        ComboObra1.DisplayMember = "Obra"
        ComboObra1.ValueMember = "Obra"
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Copies the chosen pending document into the line. Its id, balance and number go into the
    ''' VELTEVIK_varnum globals and then into the text boxes.
    ''' </summary>
    Private Sub seleccionar()
        ' objTipoDoc is set again here because the ZLibro and ZEsGuia tests at the end of this
        ' method read it.
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim wsaldoml As Double = 0
        VELTEVIK_varnum1 = 0 ''<---- ID CABEZA DOCUMENTO
        VELTEVIK_varnum2 = 0 ''<---- SALDO
        VELTEVIK_varnum3 = 0 ''<---- NRO.DOCUMENTO
        VELTEVIK_varnum4 = 0
        VELTEVIK_varstr1 = ""
        ' Nothing is taken from the grid unless a current cell exists and is selected. Otherwise
        ' the globals stay at zero, and the fields below are still filled from those zeros before
        ' Calcula runs.
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected Then
                '''<---- Moneda 
                If DGVBuscar1.Item("Moneda", DGVBuscar1.CurrentCell.RowIndex).Value <> wmoneda Then
                    MsgBox("Moneda del documento seleccionado NO coincide con moneda del documento actual.")
                    Exit Sub
                Else
                    VELTEVIK_varnum1 = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value '''<---- ID CABEZA DOCUMENTO
                    VELTEVIK_varnum2 = DGVBuscar1.Item("SaldoFactura", DGVBuscar1.CurrentCell.RowIndex).Value ''<---- SALDO
                    VELTEVIK_varnum3 = DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value       ''<---- NRO.DOCUMENTO
                    ' The description prefix depends on which aClaseDoc entry xclasedoc matches.
                    ' Only the payment-statement label (index 2) also appends the row's
                    ' Descripcion column.
                    If xclasedoc = aClaseDoc(1) Then
                        TxtNombre.Text = "Facturacion Guía de Despacho Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                    End If

                    If xclasedoc = aClaseDoc(6) Then
                        TxtNombre.Text = "Facturacion Liquidacion Maquinaria Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                    End If
                    If xclasedoc = aClaseDoc(2) Then
                        TxtNombre.Text = "Facturacion Estado de Pago Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " " & DGVBuscar1.Item("Descripcion", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                    End If
                    If xclasedoc = aClaseDoc(4) Then
                        TxtNombre.Text = "Facturacion Anticipo a Contrato Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                    End If
                    If xclasedoc = aClaseDoc(5) Then
                        TxtNombre.Text = "Facturacion Retenciones Contrato Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                    End If

                    ' ToUpper makes the country match case-blind. For Guatemala, payment
                    ' statements, advances and retentions are forced to "Servicio".
                    If VELTEVIK_Pais.ToUpper.ToString = "GUATEMALA" Then
                        If xclasedoc = aClaseDoc(2) Or xclasedoc = aClaseDoc(4) Or xclasedoc = aClaseDoc(5) Then
                            ComboBienServ.Text = "Servicio"
                        End If
                    End If

                End If
            End If

        End If
        ' The whole open balance becomes one unit. For example, a balance of 250 at wcambio 800
        ' gives quantity 1.00000, a currency price of 250.00, and a local price and subtotal of
        ' 200,000.00; the separators follow the current culture.
        TxtIdRec.Text = ""
        TxtUnidad.Text = ""
        ' TxtIdGuia keeps the document header id; Chequea_Saldo later reads it back as @IdGuia.
        TxtIdGuia.Text = VELTEVIK_varnum1
        TxtCantidad.Text = 1.0.ToString("N5")
        TxtPrecioMoneda.Text = VELTEVIK_varnum2.ToString("N2")
        TxtPrecio.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")
        If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
            TxtSubTot.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")
        Else
            TxtSubTot.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")
        End If

        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = 1
        TxtNroGuia.Text = VELTEVIK_varnum3
        TxtPrecioMonedaImp.Text = 0
        ' Calcula runs last, after every line field has been set.
        Calcula()
    End Sub

    Private Sub ButtonSeleccionar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar1.Click
        seleccionar()
    End Sub

    ''' <summary>
    ''' Picks the search from the document class: index 1 is guides, 6 is machinery, 2 is payment
    ''' statements, 4 is advances and 5 is retentions. Any other class leaves the grid as it is.
    ''' </summary>
    Private Sub ButtonBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar1.Click

        If xclasedoc = aClaseDoc(1) Then
            BuscarGuia()
        ElseIf xclasedoc = aClaseDoc(6) Then
            BuscarMaq()
        ElseIf xclasedoc = aClaseDoc(2) Then
            BuscarEp()
        ElseIf xclasedoc = aClaseDoc(4) Then
            BuscarEpAde()
        ElseIf xclasedoc = aClaseDoc(5) Then
            BuscarEpRet()
        Else
            ' Compras Normales
        End If

    End Sub

    ''' <summary>
    ''' A content click in the grid has the same effect as ButtonSeleccionar1 and copies the current
    ''' row into the line.
    ''' </summary>
    Private Sub DGVBuscar1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar1.CellContentClick
        seleccionar()

    End Sub

    ''' <summary>
    ''' Sets VELTEVIK_LlaveActual to this form's name before the help form opens. Show is modeless,
    ''' so this form stays usable while help is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormAyuda As New FormAAyuda

        VELTEVIK_LlaveActual = "FormECompraDocEdit1"

        FormAyuda.Show()

    End Sub

    ''' <summary>
    ''' Returns whether the line subtotal fits the document's remaining balance. It is called after
    ''' seleccionar has set TxtIdGuia and TxtSubTot.
    ''' </summary>
    Private Function Chequea_Saldo() As Boolean
        ' The same precedence as in BuscarMaq applies: "R" with "LC", or any "LCX", passes at once
        ' without querying the database.
        If objTipoDoc.ZOperacion = "R" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCX" Then
            Return True
        Else

            Abre_Coneccion(False)
            Dim lector As SqlDataReader = Nothing
            ' The Finally block closes the reader and the connection on every exit, including the
            ' Return and any exception.
            Try
            Dim Comando As New SqlCommand
            Comando.CommandText = "exec TORVEREX_Documentos_PorFacturar @Cliente,@Empresa,@Obra,@IdGuia,@ClaseDoc"
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Comando.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
            ' The id comes from TxtIdGuia as text, and the class comes from wclasedoc rather than
            ' xclasedoc.
            Comando.Parameters.AddWithValue("@IdGuia", TxtIdGuia.Text)
            Comando.Parameters.AddWithValue("@ClaseDoc", wclasedoc & "")
            Comando.Connection = Conn
            lector = Comando.ExecuteReader
            Dim vResultado As Boolean
            If lector.Read Then
                ' Passes when the open balance plus xvalor_ini, the line's loaded subtotal, still
                ' covers the subtotal, both converted back to document currency, allowing a
                ' shortfall of up to 0.9. A null balance counts as 0. For example, balance 100 and
                ' xvalor_ini 200 with subtotal 3,005 at wcambio 10 gives 100 + 20 - 300.5 = -0.5,
                ' which passes. It also passes whenever the subtotal is the loaded one, whatever
                ' the balance.
                If IIf(System.DBNull.Value.Equals(lector.Item("SaldoFactura")), 0, lector.Item("SaldoFactura")) + xvalor_ini / wcambio - (TxtSubTot.Text / wcambio) >= -0.9 Or xvalor_ini / wcambio = (TxtSubTot.Text / wcambio) Then
                    vResultado = True
                Else
                    vResultado = False
                End If
            Else
                ' If no row is found for the document, the check fails.
                vResultado = False
            End If
            Return vResultado
            Finally
                If lector IsNot Nothing Then lector.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Reads the site's ControlCostosNV flag and shows PnCCostos when it is "Si" (null counts as
    ''' "No"); otherwise it shows PanelAreaPartida. Neither panel is hidden here, and if the site
    ''' row is missing neither visibility changes.
    ''' </summary>
    Private Sub activa_panel()
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        Comando.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Comando.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Comando.Connection = Conn
        Dim lector As SqlDataReader = Comando.ExecuteReader
        If lector.Read Then
            If IIf(System.DBNull.Value.Equals(lector.Item("ControlCostosNV")), "No", lector.Item("ControlCostosNV")) = "Si" Then
                PnCCostos.Visible = True
            Else
                PanelAreaPartida.Visible = True
            End If

        End If
        lector.Close()
        Cierra_Coneccion()
    End Sub

End Class
