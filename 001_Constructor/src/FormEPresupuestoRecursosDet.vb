' Shows one analysis line of a budget item with its resources grid, and opens dialogs to add,
' edit, delete, view or edit resources of that analysis. The keys arrive through the shared
' VELTEVIK_ variables when the form loads and are kept in text boxes. Llena_Campos fills the
' header from one stored procedure and then calls Llena_Detalle, which binds the grid to a second
' procedure. Each button sets the shared keys before opening its modal dialog, then reloads the
' form. KeyBuscar carries the Id of the row to scroll back to, and dsN supplies the decimal counts
' used to format numbers.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math

Public Class FormEPresupuestoRecursosDet

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Id of the detail row to reselect after the grid is reloaded; 0 means no row is sought.
    ''' </summary>
    Public KeyBuscar As Long
    Public wIdPptoOrigen As Long
    Public xPartida, xDescripcion, xUnidad As String
    ''' <summary>
    ''' Parameter table loaded once in Load and read by NParammBuscar to get the number of decimals
    ''' for each formatted value.
    ''' </summary>
    Public dsN As New DataTable


    Private Sub FormEPresupuestoRecursosDet_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs each time the form regains focus, including when a dialog closes, so the grid is
        ' always reloaded from the database at that point.
        Llena_Detalle()
    End Sub

    Private Sub FormEPresupuestoRecursosDet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CLEARmemory()
    End Sub

    Private Sub FormEPresupuestoRecursosDet_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Must run before Llena_Campos, because the unit price format reads from dsN.
        dsN = NParamDT()

        ' The shared VELTEVIK_ keys are copied at once, because the dialogs opened from this form
        ' overwrite them.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAnalisis.Text = VELTEVIK_LlaveActual

        TxtPartida.Text = VELTEVIK_LlaveActual2

        TxtIdPpto.Text = VELTEVIK_LlaveActual3

        TxtIdRec.Text = VELTEVIK_LlaveActual4

        ' Starting at 0 keeps the first grid load from trying to move to a row.
        KeyBuscar = 0

        Inicia_campos()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub

    Private Sub Llena_Campos()

        'DIARIO RECURSOS CABEZA
        Abre_Coneccion(False)

        Dim CommandText As String
        Dim Command As New SqlCommand
        CommandText = "exec TORVEREX_obrapresupanalisis_editar1 @Cliente,@Empresa,@IdPpto,@Partida,@IdAnalisis"

        Command.CommandText = CommandText
        Command.Connection = Conn
        Command.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Command.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val turns non-numeric or empty text into 0, so a missing key is sent as 0 rather than
        ' raising an error.
        Command.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        Command.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        Command.Parameters.AddWithValue("@IdAnalisis", Val(TxtIdAnalisis.Text))

        ' Only the first row of the result is read; if there is none, the header boxes keep their
        ' current text.
        Dim reader As SqlDataReader = Command.ExecuteReader()

        If reader.Read Then
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(reader("Nombre")), "", reader("Nombre"))
            TxtClase.Text = IIf(System.DBNull.Value.Equals(reader("Clase")), "", reader("Clase"))
            TxtNombreClase.Text = IIf(System.DBNull.Value.Equals(reader("NombreClase")), "", reader("NombreClase"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(reader("Unidad")), "", reader("Unidad"))
            TxtNroPpto.Text = IIf(System.DBNull.Value.Equals(reader("NroPpto")), "0", reader("NroPpto"))
            ' The value is made into text, dots become commas, and it is parsed back by CDbl in
            ' the current culture, then shown with "N" plus the parameter's decimal count. In a
            ' decimal-comma culture, 12.5 becomes "12,5", parses back to 12.5 and shows as "12,50"
            ' when the parameter is 2.
            TxtPUnitario.Text = CDbl(Replace(IIf(System.DBNull.Value.Equals(reader("VUnitario")), "0", reader("VUnitario")), ".", ",")).ToString("N" & NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
        End If


        reader.Close()
        Cierra_Coneccion()

        ' The grid is refilled whenever the header is, so both always show the same analysis.
        Llena_Detalle()

    End Sub
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim strsql As String = "exec TORVEREX_obrapresupanalisisDet_buscar @Cliente,@Empresa,@IdPpto,@Partida,@IdAnalisis"


        Dim da As New SqlClient.SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        da.SelectCommand.Parameters.AddWithValue("@IdAnalisis", Val(TxtIdAnalisis.Text))



        Dim Bs As New BindingSource
        Dim dtF As New DataTable



        da.Fill(dtF)


        Bs.DataSource = dtF
        ' The grid is first bound straight to the table; it is only rebound to the BindingSource
        ' below when a row has to be found.
        DGVRecursos.DataSource = Bs.DataSource


        Cierra_Coneccion()


        If KeyBuscar <> 0 Then
            Dim rowIndex As Integer
            ' Find returns -1 when no row has that Id, for example after the row has been deleted.
            rowIndex = Bs.Find("Id", KeyBuscar)
            Bs.Position = rowIndex
            ' Binding through Bs lets the Position set above become the grid's current row.
            DGVRecursos.DataSource = Bs
            ' The scroll index is only set for a found row, because the grid rejects a negative
            ' index.
            If Not rowIndex < 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If
    End Sub
    Private Sub ButtonRecNueva_Click(sender As Object, e As EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub
    Private Sub Nueva_Linea()

        Dim FormEPresupuestoRecursosDetEdit As New FormEPresupuestoRecursosDetEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' These slots do not line up with the ones this form read in Load, so the values are
        ' shifted by one position for the dialog.
        VELTEVIK_LlaveActual2 = TxtIdAnalisis.Text
        VELTEVIK_LlaveActual3 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdPpto.Text

        FormEPresupuestoRecursosDetEdit.ShowDialog()


        Suma()

        ' Reloads the header and, through it, the grid, so that changes made in the dialog appear.
        Llena_Campos()

    End Sub
    Private Sub ButtonRecEditar_Click(sender As Object, e As EventArgs) Handles ButtonRecEditar.Click


        Dim FormEPresupuestoRecursosDetEdit As New FormEPresupuestoRecursosDetEdit


        If Not IsNothing(DGVRecursos.CurrentCell) Then
            ' Editing needs the current cell to be selected too; a current cell that is not
            ' highlighted gets the same message as no cell.
            If DGVRecursos.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value
                ' Remembered so that the reload after the dialog scrolls back to the edited row.
                KeyBuscar = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value

                VELTEVIK_LlaveActual2 = TxtIdAnalisis.Text
                VELTEVIK_LlaveActual3 = TxtPartida.Text
                VELTEVIK_LlaveActual4 = TxtIdPpto.Text
                FormEPresupuestoRecursosDetEdit.ShowDialog()


                Suma()

                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    Private Sub ButtonRecBorrar_Click(sender As Object, e As EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                KeyBuscar = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value
                ' KeyBuscar has already been set at this point, so it keeps that Id even when the
                ' user answers No.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Try
                    Abre_Coneccion(False)

                    Dim CommandText As String
                    CommandText = "TORVEREX_obrapresupanalisisdet_Eliminar"
                    Dim Command As New SqlCommand(CommandText, Conn)
                    Command.CommandType = CommandType.StoredProcedure

                    Dim SqlParameterIdPpto = New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    SqlParameterIdPpto.Value = Val(TxtIdPpto.Text)
                    Command.Parameters.Add(SqlParameterIdPpto)

                    Dim SqlParameterIdAnalisis = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
                    ' The analysis Id comes from the grid row, not from TxtIdAnalisis, while the
                    ' budget Id comes from the text box.
                    SqlParameterIdAnalisis.Value = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                    Command.Parameters.Add(SqlParameterIdAnalisis)

                    Dim SqlParameterId = New SqlParameter("@Id", SqlDbType.BigInt)
                    SqlParameterId.Value = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value
                    Command.Parameters.Add(SqlParameterId)

                    Command.ExecuteNonQuery()

                    Cierra_Coneccion()

                    ' Runs only after a successful delete; the deleted Id is no longer found on
                    ' reload, so the grid does not scroll.
                    Suma()

                    Llena_Campos()
                Catch ex As Exception
                    ' Closes the connection on any failure before showing the full exception text.
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub Suma()

    End Sub
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub Imprimir()

    End Sub
    Private Sub ButtonVerRecurso_Click(sender As Object, e As EventArgs) Handles ButtonVerRecurso.Click


        Dim FormBRecursos As New FormBRecursos


        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                'VER RECURSO

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual6 = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                ' Passes the first entry of aComboTipoUsoRec to the resource form through a
                ' separate shared slot.
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
                KeyBuscar = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value
                FormBRecursos.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    Private Sub ButtonInsertarP_Click(sender As Object, e As EventArgs) Handles ButtonInsertarP.Click

    End Sub

    Private Sub DGVRecursos_DoubleClick(sender As Object, e As EventArgs) Handles DGVRecursos.DoubleClick

        ' Unlike the buttons, a double-click does not require the cell to be selected. Nothing is
        ' reloaded afterward here, but the Activated handler refreshes the grid when the dialog
        ' closes.
        If IsNothing(DGVRecursos.CurrentCell) Then Exit Sub
        Dim FormERecursos As New FormERecursos
        VELTEVIK_AccionActual = "Editar"
        ' The grid's IdRec goes in the main key slot here, whereas the view button passes it in
        ' VELTEVIK_LlaveActual6.
        VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value

        FormERecursos.ShowDialog()

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim FormAAyuda As New FormAAyuda
        ' The calling form's name is passed in VELTEVIK_LlaveActual, and the help window opens
        ' modeless, so it can stay open beside this form.
        VELTEVIK_LlaveActual = "FormEPresupuestoRecursosDet"
        FormAAyuda.Show()
    End Sub

    Private Sub DGVRecursos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVRecursos.CellFormatting

        ' Columns are matched by position, so the formatting depends on the column order returned
        ' by the search procedure; null or empty cells keep their default display.
        If e.ColumnIndex = 8 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisisDetCant_Cantidad", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 9 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                ' Columns 9 and 10 use the same decimal parameter.
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisisDet_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If


        If e.ColumnIndex = 10 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisisDet_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If


        If e.ColumnIndex = 12 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisisDet_Porcent", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If


        If e.ColumnIndex = 13 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisisDet_PorcValor", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If


        If e.ColumnIndex = 14 Then
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                ' The total column takes its decimal count from the analysis-level parameter
                ' rather than a detail-level one.
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupAnalisis_ValorTotal", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

    End Sub


End Class
