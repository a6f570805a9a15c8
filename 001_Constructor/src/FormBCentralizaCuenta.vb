' Lets the user tie a document type from a chosen book to a concept, a ledger account and a Debe
' or Haber side, and stores each tie through stored procedures. ComboTipo, the book list, filters
' LbTipoDoc. The selected document type then drives ComboConceptos and the DGVBuscar grid of saved
' rows, and CombocuentaNombre supplies the account to add. Every database step opens and closes
' the shared Conn through Abre_Coneccion and Cierra_Coneccion. All queries are scoped by the
' global client, company, country and the year of VELTEVIK_Fecha. After each add, delete or edit,
' the code reloads the grid and then the concepts, so both show what was just saved.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class FormBCentralizaCuenta
    ''' <summary>
    ''' The first LlenaListBox runs before ComboTipo has rows, so it passes the combo's empty text.
    ''' Binding ComboTipo in LlenaComboLibro normally raises its SelectedIndexChanged, which refills
    ''' the list for the first book. Binding LbTipoDoc in turn runs Conceptos and CargaGrilla.
    ''' </summary>
    Private Sub FormBCentralizaCuenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaListBox()
        LlenaComboLibro()
        BuscarCuentas()
        Conceptos()
        CargaGrilla()
        ' The combo holds exactly two fixed entries with Debe selected by default, and its text is
        ' sent as @DebeHaber.
        ComboDebeHaber.Items.Clear()
        ComboDebeHaber.Items.Add("Debe")
        ComboDebeHaber.Items.Add("Haber")
        ComboDebeHaber.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the account list for the current client, company and year into CombocuentaNombre.
    ''' </summary>
    Private Sub BuscarCuentas()

        Abre_Coneccion(False)
        Dim Cadena_SQL As String = _
        "EXEC TORVEREX_ContBBuscarCuentas @cliente, @empresa, @anio"
        Dim da As New SqlDataAdapter(Cadena_SQL, Conn)
        ' Concatenating with "" turns a Nothing global into an empty string, so the parameter is
        ' never null.
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@anio", Year(VELTEVIK_Fecha))
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        Try
            ' If the fill fails, a message is shown and the combo is still bound to the empty
            ' table.
            da.Fill(dt)
            bs.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The Cuenta value is what btnAgregar sends as @nroCuenta, and the displayed Nombre text
        ' is parsed there for the account name.
        With CombocuentaNombre
            .DataSource = dt
            .DisplayMember = "Nombre"
            .ValueMember = "Cuenta"
        End With
    End Sub

    ''' <summary>
    ''' Fills the book combo with the books defined for the current country plus those marked for
    ''' every country.
    ''' </summary>
    Private Sub LlenaComboLibro()
        Abre_Coneccion(False)
        Dim Cadena_SQL As String = _
        "SELECT DISTINCT Libro FROM dbo.Admin_TipoDoc WHERE Pais = @pais UNION " & _
        "SELECT DISTINCT Libro FROM dbo.Admin_TipoDoc WHERE Pais = 'TODOS'"
        Dim da As New SqlDataAdapter(Cadena_SQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@pais", VELTEVIK_Pais & "")
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' DataSource is set after the members, so the combo already shows the Libro column when
        ' its selection event fires.
        With ComboTipo
            .DisplayMember = "Libro"
            .ValueMember = "Libro"
            .DataSource = dt
        End With
    End Sub

    ''' <summary>
    ''' Fills the document type list for the current country and the book shown in ComboTipo.
    ''' </summary>
    Private Sub LlenaListBox()
        Abre_Coneccion(False)
        Dim Cadena_SQL As String = _
        "TORVEREX_ParametrosCuentaBuscar @pais, @libro"
        Dim da As New SqlDataAdapter(Cadena_SQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@pais", VELTEVIK_Pais & "")
        da.SelectCommand.Parameters.AddWithValue("@libro", ComboTipo.Text & "")
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        With LbTipoDoc
            .DataSource = dt
            .DisplayMember = "TipoDoc"
            .ValueMember = "TipoDoc"
        End With
    End Sub


    ''' <summary>
    ''' Loads the concepts for the selected document type and enables or disables adding to match.
    ''' </summary>
    Private Sub Conceptos()
        Try
            Abre_Coneccion(False)
            Dim Cadena_SQL As String = _
           "EXEC TORVEREX_ParametroLLenaConceptos @pais, @tipoDoc, @cliente, @empresa, @libro, @anio"
            Dim da As New SqlDataAdapter(Cadena_SQL, Conn)
            da.SelectCommand.Parameters.AddWithValue("@pais", VELTEVIK_Pais & "")
            ' SelectedItem(0) reads the first column of the selected DataRowView. With nothing
            ' selected it throws, the outer Catch closes the connection, clears the concept combo
            ' and blocks adding.
            da.SelectCommand.Parameters.AddWithValue("@tipoDoc", LbTipoDoc.SelectedItem(0).ToString)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            da.SelectCommand.Parameters.AddWithValue("@libro", ComboTipo.Text & "")
            ' Unlike the other queries, the year goes in here as a string.
            da.SelectCommand.Parameters.AddWithValue("@anio", CStr(Year(VELTEVIK_Fecha)))
            Dim bs As New BindingSource()
            Dim dt As New DataTable
            Try
                da.Fill(dt)
                bs.DataSource = dt

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Cierra_Coneccion()

            ' With no concepts there is nothing to pair, so the Add button and the concept combo
            ' are disabled. Otherwise both are enabled and the combo is bound.
            If dt.Rows.Count = 0 Then
                btnAgregar.Enabled = False
                ComboConceptos.DataSource = Nothing
                ComboConceptos.Enabled = False
            Else
                btnAgregar.Enabled = True
                ComboConceptos.Enabled = True
                With ComboConceptos
                    .DataSource = dt
                    .DisplayMember = "Concepto"
                    ' The text shown, Concepto, is sent as @Concepto, and the hidden CampoOriginal
                    ' value is sent as @ConceptoOriginal.
                    .ValueMember = "CampoOriginal"
                End With
            End If

            Cierra_Coneccion()
        Catch ex As Exception
            btnAgregar.Enabled = False
            ComboConceptos.DataSource = Nothing
            ComboConceptos.Enabled = False
            Cierra_Coneccion()
        End Try
    End Sub
    ''' <summary>
    ''' Conceptos runs again after the grid load, so the concept combo and the Add button end up
    ''' matching the state after the grid refresh.
    ''' </summary>
    Private Sub LbTipoDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbTipoDoc.SelectedIndexChanged
        Conceptos()
        CargaGrilla()
        Conceptos()
    End Sub

    ''' <summary>
    ''' Changing the book rebinds LbTipoDoc, and that binding drives the concept and grid reloads.
    ''' </summary>
    Private Sub ComboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboTipo.SelectedIndexChanged
        LlenaListBox()
    End Sub

    ''' <summary>
    ''' Saves a new tie between the selected document type, account, concept and side for the
    ''' current year.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Try
            ' The name is whatever follows the first "-  " in the account text. For "1101 -
            ' Caja", IndexOf gives 5, the start is 8, the length is 12 - 8 = 4 and the result is
            ' "Caja". Without the separator, the start becomes -1 + 3 = 2.
            Dim pos1Nombre As Int16 = CombocuentaNombre.Text.IndexOf("-  ") + 3
            Dim pos2Nombre As Int16 = CombocuentaNombre.Text.Length - pos1Nombre

            Dim nombre As String
            nombre = CombocuentaNombre.Text.Substring(pos1Nombre, pos2Nombre)
            Dim Año As Integer = Year(VELTEVIK_Fecha)
            Dim exec As SqlCommand
            Abre_Coneccion(False)
            exec = New SqlCommand("TORVEREX_ParametrosCuentaGrabar", Conn)
            exec.CommandType = CommandType.StoredProcedure

            Dim cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            Dim sqlcliente As SqlParameter = exec.Parameters.Add(cliente)

            Dim empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            Dim sqlempresa As SqlParameter = exec.Parameters.Add(empresa)

            Dim tipDoc As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            tipDoc.Value = LbTipoDoc.SelectedItem(0).ToString
            Dim sqltipDoc As SqlParameter = exec.Parameters.Add(tipDoc)

            Dim nroCuenta As New SqlParameter("@nroCuenta", SqlDbType.VarChar, 20)
            ' SelectedValue comes from the Cuenta column bound in BuscarCuentas.
            nroCuenta.Value = CombocuentaNombre.SelectedValue.ToString
            Dim sqlNroCuenta As SqlParameter = exec.Parameters.Add(nroCuenta)

            Dim Nombrecta As New SqlParameter("@Nomcuenta", SqlDbType.VarChar, 500)
            Nombrecta.Value = nombre
            Dim sqlNombrecta As SqlParameter = exec.Parameters.Add(Nombrecta)

            Dim Concepto As New SqlParameter("@Concepto", SqlDbType.VarChar, 50)
            Concepto.Value = ComboConceptos.Text.ToString
            Dim sqlConcepto As SqlParameter = exec.Parameters.Add(Concepto)

            Dim ConceptoOriginal As New SqlParameter("@ConceptoOriginal", SqlDbType.VarChar, 50)
            ConceptoOriginal.Value = ComboConceptos.SelectedValue.ToString
            Dim sqlConceptoOriginal As SqlParameter = exec.Parameters.Add(ConceptoOriginal)


            ' "Haber" is five characters, which exactly fills this parameter's size.
            Dim DebeHaber As New SqlParameter("@DebeHaber", SqlDbType.VarChar, 5)
            DebeHaber.Value = ComboDebeHaber.Text.ToString
            Dim sqlDebeHaber As SqlParameter = exec.Parameters.Add(DebeHaber)


            Dim Anio As New SqlParameter("@Anio", SqlDbType.VarChar, 4)
            Anio.Value = Año.ToString
            Dim sqlAño As SqlParameter = exec.Parameters.Add(Anio)

            ' The procedure runs through ExecuteReader, and no rows are read back.
            exec.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Both reloads run whether the save succeeded or not.
        CargaGrilla()
        Conceptos()
    End Sub

    ''' <summary>
    ''' Deletes the grid row under the current cell by its id column, and only when that cell is
    ''' selected.
    ''' </summary>
    Private Sub btnEliminiar_Click(sender As Object, e As EventArgs) Handles btnEliminiar.Click
        ' With no current cell, nothing happens.
        If IsNothing(DGVBuscar.CurrentCell) Then
        ElseIf DGVBuscar.CurrentCell.Selected Then
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Comando.CommandText = "EXEC Torverex_ECentralizaCampos @id"
            Comando.Parameters.AddWithValue("@id", DGVBuscar.CurrentRow.Cells("id").Value)
            Comando.Connection = Conn
            Dim Dr As SqlDataReader

            With Comando
                Try
                    Dr = .ExecuteReader
                Catch ex As Exception
                    ' A failed delete shows a message, and the grid and concepts are still
                    ' reloaded below.
                    MessageBox.Show("Problemas al eliminar el concepto, intenta nuevamente")
                End Try

            End With
            Cierra_Coneccion()
            CargaGrilla()
            Conceptos()
        End If
    End Sub


    ''' <summary>
    ''' Errors are swallowed here; after a failed load the grid is cleared.
    ''' </summary>
    Private Sub CargaGrilla()
        ' With no document type selected, SelectedItem(0) throws and control falls to the Catch,
        ' which unbinds the grid.
        Try
            Abre_Coneccion(False)

            Dim SQL_Carga_Grilla As String = "EXEC TORVEREX_BuscarDatosCentraliza @tipoDoc, @cliente, @empresa, @anio"
            Dim da As New SqlClient.SqlDataAdapter(SQL_Carga_Grilla, Conn)
            da.SelectCommand.Parameters.AddWithValue("@tipoDoc", LbTipoDoc.SelectedItem(0).ToString)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            da.SelectCommand.Parameters.AddWithValue("@anio", Year(VELTEVIK_Fecha))
            Dim bs As New BindingSource()
            Dim dt As New DataTable
            da.Fill(dt)
            bs.DataSource = dt
            ' bs.DataSource is the DataTable itself, so the grid binds directly to the table.
            DGVBuscar.DataSource = bs.DataSource
            DGVBuscar.Refresh()
            Cierra_Coneccion()
        Catch ex As Exception
            DGVBuscar.DataSource = Nothing
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' When the user edits column 3 of a selected cell, the new account number is checked and the
    ''' current row is saved again with that account.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' Column 3 is the same column that CellClick opens for editing.
        If e.ColumnIndex = 3 Then
            If IsNothing(DGVBuscar.CurrentCell) Then
            ElseIf DGVBuscar.CurrentCell.Selected Then
                ' "NO" marks a missing or unknown account. A looked-up name that is literally "NO"
                ' also takes the invalid branch.
                Dim siexiste As String = "NO"
                Try
                    Abre_Coneccion(False)
                    Dim Comando As New SqlCommand
                    Comando.CommandText = "EXEC TORVEREX_VParametrosCuenta @cuenta, @cliente, @empresa, @anio"
                    Comando.Parameters.AddWithValue("@cuenta", DGVBuscar.CurrentRow.Cells("nroCuenta").Value & "")
                    Comando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
                    Comando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
                    ' Like the grid and the account list, this check uses the year of
                    ' VELTEVIK_Fecha.
                    Comando.Parameters.AddWithValue("@anio", CShort(Year(VELTEVIK_Fecha)))
                    Comando.Connection = Conn
                    Dim Dr As SqlDataReader

                    With Comando
                        Dr = .ExecuteReader
                        If Dr.Read Then
                            ' A null Nombre maps to "NO". Otherwise the account's name becomes the
                            ' value sent as @Nomcuenta.
                            siexiste = IIf(System.DBNull.Value.Equals(Dr.Item("Nombre")) = True, "NO", Dr.Item("Nombre"))
                            Dr.Close()
                            Cierra_Coneccion()
                            If siexiste <> "NO" Then
                                Try
                                    Abre_Coneccion(False)
                                    Dim exec As SqlCommand
                                    exec = New SqlCommand("TORVEREX_ParametrosCuentaGrabar", Conn)
                                    exec.CommandType = CommandType.StoredProcedure

                                    Dim cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                                    cliente.Value = VELTEVIK_Cliente
                                    Dim sqlcliente As SqlParameter = exec.Parameters.Add(cliente)

                                    Dim empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                                    empresa.Value = VELTEVIK_Empresa
                                    Dim sqlempresa As SqlParameter = exec.Parameters.Add(empresa)

                                    Dim tipDoc As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                                    tipDoc.Value = LbTipoDoc.SelectedItem(0).ToString
                                    Dim sqltipDoc As SqlParameter = exec.Parameters.Add(tipDoc)

                                    Dim nroCuenta As New SqlParameter("@nroCuenta", SqlDbType.VarChar, 20)
                                    ' Only the account number comes from the edited row. The
                                    ' concept and the side come from the current combo selections.
                                    nroCuenta.Value = DGVBuscar.CurrentRow.Cells("nroCuenta").Value
                                    Dim sqlNroCuenta As SqlParameter = exec.Parameters.Add(nroCuenta)

                                    Dim Nombrecta As New SqlParameter("@Nomcuenta", SqlDbType.VarChar, 500)
                                    Nombrecta.Value = siexiste
                                    Dim sqlNombrecta As SqlParameter = exec.Parameters.Add(Nombrecta)

                                    Dim Concepto As New SqlParameter("@Concepto", SqlDbType.VarChar, 50)
                                    Concepto.Value = ComboConceptos.Text.ToString
                                    Dim sqlConcepto As SqlParameter = exec.Parameters.Add(Concepto)

                                    Dim ConceptoOriginal As New SqlParameter("@ConceptoOriginal", SqlDbType.VarChar, 50)
                                    ConceptoOriginal.Value = ComboConceptos.SelectedValue.ToString
                                    Dim sqlConceptoOriginal As SqlParameter = exec.Parameters.Add(ConceptoOriginal)


                                    Dim DebeHaber As New SqlParameter("@DebeHaber", SqlDbType.VarChar, 5)
                                    DebeHaber.Value = ComboDebeHaber.Text.ToString
                                    Dim sqlDebeHaber As SqlParameter = exec.Parameters.Add(DebeHaber)

                                    ' This call sends the row's id where btnAgregar sends @Anio.
                                    Dim Id As New SqlParameter("@id", SqlDbType.Int)
                                    Id.Value = DGVBuscar.CurrentRow.Cells("id").Value
                                    Dim sqlid As SqlParameter = exec.Parameters.Add(Id)

                                    exec.ExecuteReader()
                                    Cierra_Coneccion()
                                Catch ex As Exception
                                    MsgBox(ex.ToString)
                                End Try
                                CargaGrilla()
                                Conceptos()
                            Else
                                ' A row with a null name counts as an invalid account. When no row
                                ' comes back at all, no message is shown.
                                MessageBox.Show("Cuenta inválida")
                            End If
                        End If
                        Dr.Close()
                    End With
                Catch ex As Exception
                    MessageBox.Show("Error al procesar")
                Finally
                    Cierra_Coneccion()
                End Try


            End If
        End If
    End Sub

    ''' <summary>
    ''' A single click on column 3 starts editing at once, and BeginEdit(True) selects the cell's
    ''' existing text.
    ''' </summary>
    Private Sub DGVBuscar_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        If e.ColumnIndex = 3 Then
            DGVBuscar.BeginEdit(True)
        End If
    End Sub
End Class
