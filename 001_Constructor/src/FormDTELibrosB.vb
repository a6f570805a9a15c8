' Lists DTE book headers for the session's client, company and year in DGVBuscar, filtered by book
' type, month and state. Load keeps the opening mode, fills the filter lists, checks the user's
' right to create books and runs the first search. Opening a row for edit shows FormDTELibrosEdit
' as a dialog, then searches again and moves back to that row through KeyBuscar. In select mode
' the row's id goes to VELTEVIK_varnum1 and the form closes instead. The new-book panel collects
' book, type, year, month and authorization code, and Chequea_libro must report no existing book
' before grabar saves one and refreshes the list. Option Compare Text makes every string "=" and
' "<>" here case-insensitive, so "seleccionar" also matches "Seleccionar".
Option Compare Text
Public Class FormDTELibrosB
    ''' <summary>
    ''' Mode the screen was opened with; when it equals "Seleccionar", a double click returns the
    ''' row id instead of opening the editor.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the last row opened for edit; a nonzero value makes Buscar bring that row back into
    ''' view, and 0 skips that step.
    ''' </summary>
    Public KeyBuscar As Int64
    Public widper As Long
    ''' <summary>
    ''' Read only by Inicia_campos during Load, so it must be set before the form is shown to
    ''' preselect the book filter.
    ''' </summary>
    Public xlibro As String
    Public xmes As String
    ''' <summary>
    ''' Like xlibro, it preselects the state filter only if it is assigned before Load runs.
    ''' </summary>
    Public xestado As String

    Private Sub FormBCompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    Private Sub FormBCompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode is captured once at load, because Editar later overwrites VELTEVIK_AccionActual with
        ' "Editar"; double click keeps using the mode the screen was opened with.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        ' Inicia_campos must run before Buscar, because Buscar reads the filter combos' text and
        ' Inicia_campos sets that text.
        Call Inicia_campos()
        Call Inicia_Usuario()
        Call Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Uses the mode kept at Load, not the shared value, which Editar may have changed to
        ' "Editar".
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If
    End Sub
    
    ''' <summary>
    ''' The blank first entry in the book and month lists leaves the choice empty, and
    ''' ButtonAgregarLbr_Click rejects an empty choice, so the user must pick a value.
    ''' </summary>
    Private Sub Nuevo()
        ' Rutina permite Nuevo buscador
        '------------------------------------------------------------------------------------------------------ 
        txtautoriza.Clear()
        txtnewano.Clear()
        ' The year defaults to the year of the session date; the user may overwrite it, and Val
        ' later turns the text into a number.
        txtnewano.Text = Year(VELTEVIK_Fecha)
        combonewoperacion.Items.Clear()
        combonewoperacion.Items.Add("")
        combonewoperacion.Items.Add(aTipoLibrosDTE(0))
        combonewoperacion.Items.Add(aTipoLibrosDTE(1))
        combonewoperacion.Items.Add(aTipoLibrosDTE(2))

        combotipolibro.Items.Clear()
        combotipolibro.Items.Add("MENSUAL")
        combotipolibro.Items.Add("RECTIFICA")

        combonewmes.Items.Clear()
        combonewmes.Items.Add("")
        combonewmes.Items.Add("1")
        combonewmes.Items.Add("2")
        combonewmes.Items.Add("3")
        combonewmes.Items.Add("4")
        combonewmes.Items.Add("5")
        combonewmes.Items.Add("6")
        combonewmes.Items.Add("7")
        combonewmes.Items.Add("8")
        combonewmes.Items.Add("9")
        combonewmes.Items.Add("10")
        combonewmes.Items.Add("11")
        combonewmes.Items.Add("12")
        PanelLibroNew.Visible = True
      
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim frm As New FormDTELibrosEdit
        ' Without a current, selected cell there is no row to read, so nothing happens.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

        If Param = "Editar" Then
            VELTEVIK_AccionActual = "Editar"
            frm.xidcabezalbr = DGVBuscar.Item("IdLBRCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            ' Kept so the Buscar call after the dialog can find this id again and scroll to it.
            KeyBuscar = DGVBuscar.Item("IdLBRCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            frm.ShowDialog()
            ' This runs only after ShowDialog returns, so the list shows what the edit dialog
            ' saved.
            Call Buscar()
        ElseIf Param = "Seleccionar" Then
            'Acción solo cuando nace de afuera.
            VELTEVIK_varnum1 = DGVBuscar.Item("IdLBRCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            Me.Close()
        End If
    End Sub

    Private Sub Buscar()
        ' Rutina que filtra la busqueda y la muestra
        '---------------------------------------------------------------------
        Dim xconsulta As String
        Abre_Coneccion(False)
        ' The procedure's arguments are positional, so they must stay in the order cliente,
        ' empresa, libro, ano, mes, estado.
        xconsulta = "exec [TORVEREX_FE_librocabeza_buscar] @cliente,@empresa"
        'Filtro libro
        xconsulta = xconsulta & ",@libro"
        'Filtro year
        xconsulta = xconsulta & ",@ano"
        xconsulta = xconsulta & ",@mes"
        'Filtro Estado
        xconsulta = xconsulta & ",@estado"
        Dim DA As New SqlClient.SqlDataAdapter(xconsulta, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@libro", IIf(ComboLibro.Text <> "", ComboLibro.Text, ""))
        ' The year comes from the session date, the same value that LblAno shows, not from any
        ' combo.
        DA.SelectCommand.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        ' Val gives 0 for a blank or non-numeric month, so 0 means every month; for example "7"
        ' sends 7 and "" sends 0.
        DA.SelectCommand.Parameters.AddWithValue("@mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), 0))
        DA.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstadoDoc.Text <> "", ComboEstadoDoc.Text, ""))

        ' Data adapter
        Dim myBindingSource As New BindingSource()
        Dim DT As New DataTable
        '----------------------------------------
        ' BASE DE DATOS
        '----------------------------------------

        Try
            ' On failure the message is shown and DT stays empty, so the grid is cleared; the
            ' connection is still closed below.
            DA.Fill(DT)
            myBindingSource.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        '*****************************************************************


        DGVBuscar.DataSource = myBindingSource.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Posiciona el puntero en el último documento buscado al retornar 
            Dim Pos As Integer
            ' Find returns -1 when the saved id is not in the new result, for example when the
            ' filters now leave it out; the scroll below runs only for a real position.
            Pos = myBindingSource.Find("IdLBRCabeza", KeyBuscar)
            myBindingSource.Position = Pos
            DGVBuscar.DataSource = myBindingSource
            If Pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
        ' Enabled after every search, even an empty one, because Editar checks for a selected row
        ' itself.
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()

    End Sub

    Private Sub Inicia_campos()
        LblAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        ComboMes.Items.Add("")
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")

        ComboLibro.Items.Clear()
        ComboLibro.Items.Add("")
        ComboLibro.Items.Add(aTipoLibrosDTE(0))
        ComboLibro.Items.Add(aTipoLibrosDTE(1))
        ComboLibro.Items.Add(aTipoLibrosDTE(2))
        ComboLibro.Text = IIf(xlibro <> "", xlibro, "")

        ComboEstadoDoc.Items.Clear()
        ComboEstadoDoc.Items.Add("")
        ComboEstadoDoc.Items.Add(aEstadoLibrosDTE(0))
        ComboEstadoDoc.Items.Add(aEstadoLibrosDTE(1))
        ComboEstadoDoc.Items.Add(aEstadoLibrosDTE(2))
        ComboEstadoDoc.Items.Add(aEstadoLibrosDTE(3))
        ComboEstadoDoc.Text = IIf(xestado <> "", xestado, "")

        ' Stays disabled until Buscar, run after this at Load, turns it on.
        ButtonEditar.Enabled = False
        ' Full-row, single selection means CurrentCell.RowIndex always points at the one chosen
        ' row that Editar reads.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
        Else
        End If

    End Sub
    Private Sub Inicia_Usuario()
        ' Chequea si validado a Nuevo 
        If Not Valida_Usuario("N3", 2) Then ButtonNuevo.Enabled = False
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PanelLibroNew.Visible = False
    End Sub

    Private Sub ButtonAgregarLbr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregarLbr.Click

        ' Checks run in this order and stop at the first failure, so only one message is shown
        ' each time.
        If combonewoperacion.Text = "" Then
            MsgBox("Debe Seleccionar Operación")
            Exit Sub
        End If
        If combotipolibro.Text = "" Then
            MsgBox("Debe Seleccionar Operación")
            Exit Sub
        End If
        If txtnewano.Text = "" Then
            MsgBox("No existe Periodo")
            Exit Sub
        End If
        If combonewmes.Text = "" Then
            MsgBox("Debe Seleccionar Periodo")
            Exit Sub
        End If
        ' A correcting (RECTIFICA) book needs an authorization code; the Trim means an entry made
        ' only of spaces counts as empty.
        If combotipolibro.Text = "RECTIFICA" And txtautoriza.Text.Trim = "" Then
            MsgBox("Debe Ingresar Codigo de Autorizacion")
            Exit Sub
        End If

        ' Chequea que No exista libro historico
        If Chequea_libro() Then
            MsgBox("El libro ya existe ")
        Else
            Call grabar()
        End If
    End Sub

    Private Sub grabar()
        Try
            Abre_Coneccion(False)
            Dim Micmd As New SqlClient.SqlCommand("TORVEREX_FE_librocabeza_grabar", Conn)
            Micmd.CommandType = CommandType.StoredProcedure
            Micmd.CommandTimeout = 50000
            '            
            Dim param1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLBRCabeza", SqlDbType.BigInt)
            ' Id 0 is sent for a new header; the procedure's parameters are bound by name here,
            ' unlike the positional exec text in Buscar.
            param1.Value = 0
            Micmd.Parameters.Add(param1)

            Dim param2 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Cliente
            Micmd.Parameters.Add(param2)

            Dim param25 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param25.Value = VELTEVIK_Empresa
            Micmd.Parameters.Add(param25)

            Dim param4 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@libro", SqlDbType.VarChar, 20)
            param4.Value = combonewoperacion.Text
            Micmd.Parameters.Add(param4)

            Dim param13 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@tipo", SqlDbType.VarChar, 20)
            param13.Value = combotipolibro.Text
            Micmd.Parameters.Add(param13)

            Dim param5 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Ano", SqlDbType.BigInt)
            param5.Value = Val(txtnewano.Text)
            Micmd.Parameters.Add(param5)

            Dim param51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@mes", SqlDbType.BigInt)
            param51.Value = Val(combonewmes.Text)
            Micmd.Parameters.Add(param51)

            Dim param6 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 30)
            param6.Value = VELTEVIK_Usuario
            Micmd.Parameters.Add(param6)

            Dim param7 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@tipoenvio", SqlDbType.VarChar, 10)
            ' Fixed at "TOTAL", the same literal that Chequea_libro passes, so the duplicate check
            ' looks for the kind of book being saved.
            param7.Value = "TOTAL"
            Micmd.Parameters.Add(param7)

            Dim param8 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@FolioNot", SqlDbType.VarChar, 10)
            param8.Value = ""
            Micmd.Parameters.Add(param8)

            Dim param13A As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodAutRec", SqlDbType.VarChar, 10)
            ' Blank for MENSUAL books; for RECTIFICA books the validation has already made sure a
            ' code was entered.
            param13A.Value = IIf(txtautoriza.Text <> "", txtautoriza.Text, "")
            Micmd.Parameters.Add(param13A)

            Micmd.ExecuteReader()
            ' Reached only if the procedure call did not throw; on an error the message is shown
            ' and the panel stays open with the user's input.
            Call Buscar()
            PanelLibroNew.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        ' Outside the Try, so the connection is closed after both success and failure.
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Returns True when the check procedure returns at least one row; only the first Read is
    ''' tested, and the row's contents are never read.
    ''' </summary>
    Private Function Chequea_libro() As Boolean
        Dim dsResult2 As New DataSet
        Dim cmdchequea As SqlClient.SqlCommand
        Dim Drr As SqlClient.SqlDataReader
        Abre_Coneccion(False)
        cmdchequea = New SqlClient.SqlCommand
        ' Positional arguments; the literal 'TOTAL' fills the slot that matches @tipoenvio in
        ' grabar.
        cmdchequea.CommandText = String.Format("exec TORVEREX_FE_librocabeza_chequea @cliente,@empresa,@ano,@mes,@libro,@tipo,'TOTAL',@autoriza")
        cmdchequea.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmdchequea.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Val turns the year and month text into numbers, for example "3" becomes 3, the same way
        ' grabar does, so the check and the save see the same period.
        cmdchequea.Parameters.AddWithValue("@ano", Val(txtnewano.Text))
        cmdchequea.Parameters.AddWithValue("@mes", Val(combonewmes.Text))
        cmdchequea.Parameters.AddWithValue("@libro", combonewoperacion.Text)
        cmdchequea.Parameters.AddWithValue("@tipo", combotipolibro.Text)
        cmdchequea.Parameters.AddWithValue("@autoriza", txtautoriza.Text)
        cmdchequea.Connection = Conn
        Drr = cmdchequea.ExecuteReader
        If Drr.Read Then
            Chequea_libro = True

        Else
            Chequea_libro = False
        End If
        Drr.Close()
        Cierra_Coneccion()
    End Function
End Class
