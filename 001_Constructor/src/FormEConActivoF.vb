' Shows fixed-asset accounting rows for the current client and company in a grid, filtered by
' year, month, account and document fields, and totals several money columns beneath it. On load
' the filter lists are filled in a cascade: years, then months of a year, then accounts of a year
' and month. Buscar then runs the search procedure, binds the grid and calls sumarTodo for the
' totals. Create and edit open FormEConActivoFEdit modally after writing the global action and key
' values, and reload afterwards. Delete, transfer, useful-life and factor buttons call stored
' procedures for the selected row or for every grid row. Each database step opens the shared Conn
' and closes it again; Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Public Class FormEConActivoF

    ''' <summary>
    ''' When nonzero, Buscar finds the row whose IdCabeza equals this value, selects it and scrolls
    ''' to it. Load resets it to 0, so repositioning happens only if a caller sets it after loading.
    ''' </summary>
    Public KeyBuscar As Long
    Public MOD_AccionActual As String


    ''' <summary>
    ''' Order matters: the filter lists must be filled before Buscar, which reads their text. Single
    ''' full-row selection makes CurrentCell.Selected reflect the one chosen row that Editar and
    ''' delete rely on.
    ''' </summary>
    Private Sub FormEConActivoF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Captured before any child form runs, since Nuevo and Editar overwrite VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual

        KeyBuscar = 0

        Inicia_Usuario()
        Inicia_campos()

        Buscar()

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False

    End Sub
    Private Sub Inicia_campos()
        ' The integer 0 becomes the text "0", which Buscar reads as numeric and sends as 0.
        TxtNroDoc1.Text = 0
        txtproveedor.Text = ""
        TxtDescripcion1.Text = ""
        ComboTipoDoc1.Items.Clear()
        ' The combo gets aTipoDoc entries 0 through 18 and then 39 through 41, 22 items in all.
        ' Clearing its text afterwards means Buscar sends an empty document type until the user
        ' picks one.
        ComboTipoDoc1.Items.Add(aTipoDoc(0))
        ComboTipoDoc1.Items.Add(aTipoDoc(1))
        ComboTipoDoc1.Items.Add(aTipoDoc(2))
        ComboTipoDoc1.Items.Add(aTipoDoc(3))
        ComboTipoDoc1.Items.Add(aTipoDoc(4))
        ComboTipoDoc1.Items.Add(aTipoDoc(5))
        ComboTipoDoc1.Items.Add(aTipoDoc(6))
        ComboTipoDoc1.Items.Add(aTipoDoc(7))
        ComboTipoDoc1.Items.Add(aTipoDoc(8))
        ComboTipoDoc1.Items.Add(aTipoDoc(9))
        ComboTipoDoc1.Items.Add(aTipoDoc(10))
        ComboTipoDoc1.Items.Add(aTipoDoc(11))
        ComboTipoDoc1.Items.Add(aTipoDoc(12))
        ComboTipoDoc1.Items.Add(aTipoDoc(13))
        ComboTipoDoc1.Items.Add(aTipoDoc(14))
        ComboTipoDoc1.Items.Add(aTipoDoc(15))
        ComboTipoDoc1.Items.Add(aTipoDoc(16))
        ComboTipoDoc1.Items.Add(aTipoDoc(17))
        ComboTipoDoc1.Items.Add(aTipoDoc(18))
        ComboTipoDoc1.Items.Add(aTipoDoc(39))
        ComboTipoDoc1.Items.Add(aTipoDoc(40))
        ComboTipoDoc1.Items.Add(aTipoDoc(41))
        ComboTipoDoc1.Text = ""

        ' Months and accounts are loaded for the clock's current year and month, not for whatever
        ' year lstAnios shows.
        cargaAnios()
        cargaMeses(Date.Now.Year.ToString)
        cargaCuentas(Date.Now.Year.ToString, Date.Now.Month.ToString)

    End Sub

    Private Sub cargaAnios()
        Dim dscta As New DataSet
        Dim sqlcta As String
        ' Grouping by Ano returns each year once; the same value feeds both the display and the
        ' value member.
        sqlcta = "select Ano as codigoAno, Ano from ContActivoFijo where cliente=@cliente and empresa=@empresa group by Ano"

        Abre_Coneccion(False)
        Dim cmdcta As SqlCommand = New SqlCommand(sqlcta, Conn)
        cmdcta.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdcta.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dim datcta As SqlDataAdapter = New SqlDataAdapter(cmdcta)
        datcta.Fill(dscta, "anio")

        lstAnios.DataSource = dscta.Tables("anio")
        lstAnios.DisplayMember = "Ano"
        lstAnios.ValueMember = "codigoAno"
        ' The rows are already in the DataSet, so the list stays filled after the connection
        ' closes.
        Cierra_Coneccion()
    End Sub

    Private Sub cargaMeses(ByVal anio As String)
        Dim dsmes As New DataSet
        Dim sqlmes As String

        sqlmes = "select mes as codigoMes, mes from ContActivoFijo where cliente=@cliente and empresa=@empresa and Ano = @anio group by mes"


        Abre_Coneccion(False)
        Dim cmdmes As SqlCommand = New SqlCommand(sqlmes, Conn)
        cmdmes.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdmes.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' The year string is passed as given; an empty year reaches the query as an empty string.
        cmdmes.Parameters.AddWithValue("@anio", IIf(anio.ToString <> "", anio, ""))
        Dim datmes As SqlDataAdapter = New SqlDataAdapter(cmdmes)
        datmes.Fill(dsmes, "mes")

        lstMeses.DataSource = dsmes.Tables("mes")
        lstMeses.DisplayMember = "mes"
        lstMeses.ValueMember = "codigoMes"
        Cierra_Coneccion()
    End Sub

    Private Sub cargaCuentas(ByVal anio As String, ByVal mes As String)

        Dim dscta As New DataSet
        Dim sqlcta As String
        sqlcta = "select cuenta as codigoCuenta, cuenta from ContActivoFijo where cliente=@cliente and empresa=@empresa and Ano = @anio and Mes = @mes group by cuenta"

        Abre_Coneccion(False)
        Dim cmdcta As SqlCommand = New SqlCommand(sqlcta, Conn)
        cmdcta.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdcta.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmdcta.Parameters.AddWithValue("@anio", IIf(anio.ToString <> "", anio, ""))
        ' A month taken from the clock arrives without padding, e.g. "3" for March, while the
        ' new-entry panel lists "03".
        cmdcta.Parameters.AddWithValue("@mes", mes)
        Dim datcta As SqlDataAdapter = New SqlDataAdapter(cmdcta)
        datcta.Fill(dscta, "cta")

        lstCuentas.DataSource = dscta.Tables("cta")
        lstCuentas.DisplayMember = "cuenta"
        lstCuentas.ValueMember = "codigoCuenta"
        Cierra_Coneccion()
    End Sub

    Private Sub Inicia_Usuario()

        Dim Permiso As Boolean

        ' Only ButtonNuevo1 depends on this check; when it returns False that button is disabled
        ' and all others stay as designed.
        Permiso = Valida_Usuario("E3", 2)

        If Permiso = False Then
            ButtonNuevo1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Opens Panel5 with year choices Y, Y+1 and Y+2 for the current year Y, months "01" to "12",
    ''' and the accounts flagged ActivoFijo for the current year, each shown by name with its code
    ''' as value.
    ''' </summary>
    Private Sub ButtonNuevo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo1.Click

        Panel5.Visible = True

        cbopanelanio.Items.Clear()
        Dim Anio As Integer
        Anio = Date.Now.Year

        Dim i As Integer

        For i = 1 To 3

            cbopanelanio.Items.Add(Anio)
            Anio = Anio + 1
        Next

        cbopanelanio.SelectedIndex = 0

        cbopanelmes.Items.Clear()

        For i = 1 To 12
            ' PadLeft gives two digits: 1 becomes "01", 12 stays "12".
            cbopanelmes.Items.Add(i.ToString.PadLeft(2, "0"))
        Next
        cbopanelmes.SelectedIndex = 0

        'traer las cuentas

        Dim dscur2 As New DataSet
        Dim strsql As String

        strsql = "select a.cuenta,b.nombre from [dbo].[mplanCuentasVarias] a inner join "
        strsql = strsql & "[dbo].[mplancuenta]  b on a.cuenta=b.cuenta and a.cliente=b.cliente and a.empresa=b.empresa and a.ano=b.ano "
        ' The year is concatenated from the clock as a number, so the account list always reflects
        ' the current year, not the year picked in cbopanelanio.
        strsql = strsql & "where a.cliente=@cliente and a.empresa=@empresa and a.ano=" & Date.Now.Year & " and a.Grabadesde='ActivoFijo' "

        Abre_Coneccion(False)
        Dim cmdpr2 As SqlCommand = New SqlCommand(strsql, Conn)
        cmdpr2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdpr2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Dim dapr2 As SqlDataAdapter = New SqlDataAdapter(cmdpr2)
        dapr2.Fill(dscur2, "cta")
        cbopanelcta.DataSource = dscur2.Tables("cta")
        cbopanelcta.DisplayMember = "nombre"
        cbopanelcta.ValueMember = "cuenta"
        Cierra_Coneccion()

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel5.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a nine-parameter exec call in which empty filters get defaults: the clock's year and
    ''' month, account "0", empty strings for text fields and 0 for the document number. A failed
    ''' Fill is reported and leaves an empty table bound to the grid. The connection is closed on
    ''' both paths before binding.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)
        Dim Sql1 As String = "exec TORVEREX_ContActivoFijo_Suma @cliente,@empresa,@ano,@mes,@cuenta,@tipodoc,@nrodoc,@proveedor,@descripcion"
        Dim cmd1 As SqlCommand = New SqlCommand(Sql1, Conn)
        cmd1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd1.Parameters.AddWithValue("@ano", IIf(lstAnios.Text <> "", lstAnios.Text, Date.Now.Year.ToString))
        cmd1.Parameters.AddWithValue("@mes", IIf(lstMeses.Text <> "", lstMeses.Text, Date.Now.Month.ToString))
        cmd1.Parameters.AddWithValue("@cuenta", IIf(lstCuentas.Text <> "", lstCuentas.Text, "0"))
        cmd1.Parameters.AddWithValue("@tipodoc", IIf(ComboTipoDoc1.Text <> "", ComboTipoDoc1.Text, ""))
        ' IIf evaluates both branches, but Val returns 0 for text such as "12a" rather than
        ' failing; "15" is sent as the Double 15.
        cmd1.Parameters.AddWithValue("@nrodoc", IIf(IsNumeric(TxtNroDoc1.Text) = True, Val(TxtNroDoc1.Text), 0))
        cmd1.Parameters.AddWithValue("@proveedor", IIf(txtproveedor.Text <> "", txtproveedor.Text, ""))
        cmd1.Parameters.AddWithValue("@descripcion", IIf(TxtDescripcion1.Text <> "", TxtDescripcion1.Text, ""))
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd1)
        Dim bs As New BindingSource()
        Dim dt As New DataTable()
        Try
            da.Fill(dt)
            bs.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The grid is bound to the table first. It is rebound to the BindingSource only when a key
        ' is sought, because setting Position on the BindingSource is what selects the matching
        ' row.
        DGVBuscar1.DataSource = bs.DataSource
        DGVBuscar1.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no IdCabeza matches, so scrolling is skipped in that case.
            Dim idx As Integer = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = idx
            DGVBuscar1.DataSource = bs
            If idx >= 0 Then DGVBuscar1.FirstDisplayedScrollingRowIndex = idx
        End If

        ' Totals are recomputed from the rows just bound, so they always follow the current
        ' filter.
        sumarTodo()
    End Sub
    Private Sub ButtonBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar1.Click
        Buscar()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Refuses to open the editor unless a work site is selected in VELTEVIK_Obra. ShowDialog
    ''' blocks until the edit form closes, so the following Buscar shows whatever it saved.
    ''' </summary>
    Private Sub Nuevo()

        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim Formu As FormEConActivoFEdit
        Formu = New FormEConActivoFEdit
        VELTEVIK_AccionActual = "Nuevo"
        ' VELTEVIK_AccionActual "Nuevo" with key 0 are set before the edit dialog opens.
        VELTEVIK_LlaveActual = 0
        Formu.ShowDialog()
        Buscar()
    End Sub
    ''' <summary>
    ''' Acts only when Param is "Editar" and the current cell is selected. It passes the row's IdAct
    ''' as the main key and its rut as the second key, then reloads after the modal editor closes.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim Formu As FormEConActivoFEdit
        Formu = New FormEConActivoFEdit

        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar1("IdAct", DGVBuscar1.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar1("rut", DGVBuscar1.CurrentCell.RowIndex).Value

                    Formu.ShowDialog()
                    Buscar()

                End If
            End If
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Nuevo()
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar1.DoubleClick
        Editar("Editar")
    End Sub
    ''' <summary>
    ''' Cual stays -1 unless a selected row supplies an IdAct, and -1 stops the delete before any
    ''' confirmation.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Eliminar
        Dim Respu As Integer
        Dim Cual As Double
        Cual = -1
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                Cual = DGVBuscar1("IdAct", DGVBuscar1.CurrentCell.RowIndex).Value
            End If
        End If

        If Cual = -1 Then
            MsgBox("Desebe seleccionar un registro para eliminar")
            Exit Sub
        End If

        ' Only an explicit No cancels; Yes goes on to the procedure call.
        Respu = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        If Respu = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim cmd4 As SqlCommand = New SqlCommand("TORVEREX_ContActivoFijo_Eliminar", Conn)
            cmd4.CommandType = CommandType.StoredProcedure
            Dim parcont2 As SqlParameter = New SqlParameter("@IdAct", SqlDbType.BigInt)
            ' Val reads the Double back through its text form, so an IdAct of 57 is sent as the
            ' BigInt 57.
            parcont2.Value = Val(Cual)
            cmd4.Parameters.Add(parcont2)
            cmd4.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' The grid is reloaded whether or not the delete succeeded.
        Buscar()
    End Sub

    ''' <summary>
    ''' The cascade runs on mouse release only, so changing the selection with the keyboard does not
    ''' reload months or accounts.
    ''' </summary>
    Private Sub lstAnios_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAnios.MouseUp
        cargaMeses(lstAnios.Text)
    End Sub

    Private Sub lstMeses_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstMeses.MouseUp
        cargaCuentas(lstAnios.Text, lstMeses.Text)
    End Sub

    ''' <summary>
    ''' Sums nine columns by position (12, 13, 16, 19 and 22 to 26), counting null cells as 0, and
    ''' shows each total with two decimals. For example, 1000.5 and a null give "1,000.50" under an
    ''' English culture. Positions depend on the column order the search procedure returns, and the
    ''' totals go to the text boxes out of numeric order (U5 to TextBox8, U6 to TextBox7).
    ''' </summary>
    Private Sub sumarTodo()
        Dim U1, U2, U3, U4, U5, U6, U7, U8, U9 As Double
        U1 = 0 : U2 = 0 : U3 = 0 : U4 = 0 : U5 = 0 : U6 = 0 : U7 = 0 : U8 = 0 : U9 = 0
        If DGVBuscar1.RowCount > 0 Then
            For Each row As DataGridViewRow In DGVBuscar1.Rows
                U1 = U1 + IIf(IsDBNull(row.Cells(12).Value), 0, row.Cells(12).Value)
                U2 = U2 + IIf(IsDBNull(row.Cells(13).Value), 0, row.Cells(13).Value)
                U3 = U3 + IIf(IsDBNull(row.Cells(16).Value), 0, row.Cells(16).Value)
                U4 = U4 + IIf(IsDBNull(row.Cells(19).Value), 0, row.Cells(19).Value)
                U5 = U5 + IIf(IsDBNull(row.Cells(22).Value), 0, row.Cells(22).Value)
                U6 = U6 + IIf(IsDBNull(row.Cells(23).Value), 0, row.Cells(23).Value)
                U7 = U7 + IIf(IsDBNull(row.Cells(24).Value), 0, row.Cells(24).Value)
                U8 = U8 + IIf(IsDBNull(row.Cells(25).Value), 0, row.Cells(25).Value)
                U9 = U9 + IIf(IsDBNull(row.Cells(26).Value), 0, row.Cells(26).Value)

            Next
        End If

        TextBox1.Text = U1.ToString("N2")
        TextBox2.Text = U2.ToString("N2")
        TextBox3.Text = U3.ToString("N2")
        TextBox4.Text = U4.ToString("N2")
        TextBox8.Text = U5.ToString("N2")
        TextBox7.Text = U6.ToString("N2")
        TextBox6.Text = U7.ToString("N2")
        TextBox12.Text = U8.ToString("N2")
        TextBox11.Text = U9.ToString("N2")

    End Sub

    ''' <summary>
    ''' Sends the year, month and account currently shown in the lists; Val turns an empty list text
    ''' into 0. On success the form closes; on error the message is shown and the form stays open.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        Try
            Abre_Coneccion(False)
            Dim cmd1 As SqlCommand = New SqlCommand("TORVEREX_ContActivoFijo_TrasladarTodo", Conn)
            cmd1.CommandType = CommandType.StoredProcedure

            Dim pardc6 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 20)
            pardc6.Value = VELTEVIK_Cliente
            cmd1.Parameters.Add(pardc6)
            Dim pardc7 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 20)
            pardc7.Value = VELTEVIK_Empresa
            cmd1.Parameters.Add(pardc7)
            Dim pardd21 As SqlParameter = New SqlParameter("@Ano", SqlDbType.BigInt)
            pardd21.Value = Val(lstAnios.Text)
            cmd1.Parameters.Add(pardd21)

            Dim pardd22 As SqlParameter = New SqlParameter("@Mes", SqlDbType.Int)
            pardd22.Value = Val(lstMeses.Text)
            cmd1.Parameters.Add(pardd22)
            Dim pardd24 As SqlParameter = New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            pardd24.Value = lstCuentas.Text
            cmd1.Parameters.Add(pardd24)

            cmd1.ExecuteReader()
            Cierra_Coneccion()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Calls the useful-life procedure once per grid row with the selected month and that row's
    ''' IdAct, opening and closing the connection each time. An error on one row is shown and the
    ''' loop carries on with the next.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If DGVBuscar1.RowCount > 0 Then

            For Each row As DataGridViewRow In DGVBuscar1.Rows
                Try
                    Abre_Coneccion(False)
                    Dim cmd1 As SqlCommand = New SqlCommand("TORVEREX_ContActivoFijo_CalculoVidaUtil", Conn)
                    cmd1.CommandType = CommandType.StoredProcedure


                    Dim pardd22 As SqlParameter = New SqlParameter("@Mes", SqlDbType.Int)
                    pardd22.Value = Val(lstMeses.Text)
                    cmd1.Parameters.Add(pardd22)

                    Dim pardd25 As SqlParameter = New SqlParameter("@IdAct", SqlDbType.VarChar, 20)
                    ' A null IdAct is sent as -1; otherwise Val turns the cell value into a
                    ' number, which fills the VarChar parameter as text.
                    pardd25.Value = Val(IIf(IsDBNull(row.Cells("IdAct").Value), -1, row.Cells("IdAct").Value))
                    cmd1.Parameters.Add(pardd25)

                    cmd1.ExecuteReader()
                    Cierra_Coneccion()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next

            ' The confirmation appears once after the loop whenever the grid had rows.
            MessageBox.Show("Vida util aplicada correctamente")
        End If
        Buscar()
    End Sub

    ''' <summary>
    ''' The import form is shown modally, so this handler returns only after it closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim archImporta As New FormEConActivoFImporta
        archImporta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks for a factor and applies it to every grid row through the calculation procedure, one
    ''' call and one connection per row.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            Dim prompt As String
            Dim title As String
            Dim defaultValue As String
            Dim value1 As Object

            prompt = "Ingrese valor de factor a aplicar"   ' Set prompt.
            title = "Valor Factor"   ' Set title.
            defaultValue = "0"   ' Set default value.

            ' Display message, title, and default value.

            value1 = InputBox(prompt, title, defaultValue)
            ' InputBox returns an empty string on Cancel, and with a late-bound comparison Nothing
            ' equals "", so Cancel or empty input skips the calculation, though Buscar still runs.
            If Not value1 = Nothing Then

                ' IsNumeric turns down text such as "abc" before any row is touched, so no partial
                ' update happens.
                If Not IsNumeric(value1) Then
                    MessageBox.Show("Ingrese valores numericos")
                    Exit Sub
                End If

                If DGVBuscar1.RowCount > 0 Then
                    For Each row As DataGridViewRow In DGVBuscar1.Rows
                        Try
                            Abre_Coneccion(False)
                            Dim cmd2 As SqlCommand = New SqlCommand("TORVEREX_ContActivoFijo_GeneraCalculo", Conn)
                            cmd2.CommandType = CommandType.StoredProcedure

                            Dim parprov5 As SqlParameter = New SqlParameter("@factor", SqlDbType.Money)
                            ' CDec reads the input with the current culture, so input such as
                            ' "1,5" is converted the same way IsNumeric accepted it.
                            parprov5.Value = CDec(value1)
                            cmd2.Parameters.Add(parprov5)

                            Dim pardd25 As SqlParameter = New SqlParameter("@IdAct", SqlDbType.VarChar, 20)
                            ' A null IdAct is sent as -1, as in the useful-life loop.
                            pardd25.Value = Val(IIf(IsDBNull(row.Cells("IdAct").Value), -1, row.Cells("IdAct").Value))
                            cmd2.Parameters.Add(pardd25)

                            cmd2.ExecuteReader()
                            Cierra_Coneccion()
                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try
                    Next
                    MessageBox.Show("Factor aplicado correctamente")
                End If
            End If
            ' The grid is reloaded after every path that gets past the numeric check, including
            ' Cancel.
            Buscar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
