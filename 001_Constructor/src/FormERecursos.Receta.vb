' Validates a class code against the database, sets the tax-type combo from the goods or service
' choice, and opens, edits or deletes recipe lines tied to the resource in TxtIdRec. The handlers
' pass context to child forms through shared VELTEVIK_ values and KeyBuscar, set just before the
' child opens. Each database step opens the shared connection Conn with Abre_Coneccion and
' releases it with Cierra_Coneccion. Suma_Receta totals the recipe lines whose origin id is this
' resource. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormERecursos
    Inherits System.Windows.Forms.Form

    'Evento y Metodo para Verificar Codigo de Clase
    Private Sub TxtClase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClase.LostFocus
        ' Only a non-empty code is looked up. Leaving the box empty just clears the class name.
        If TxtClase.Text <> "" Then
            Abre_Coneccion(False)
            Dim SelectClase As SqlCommand
            SelectClase = New SqlCommand
            ' String.Format has no placeholders here, so the text passes through unchanged. The
            ' stored procedure receives client, company and class code.
            SelectClase.CommandText = String.Format(("exec TORVEREX_mrecclases_editar @cliente,@empresa,@clase"))
            SelectClase.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            SelectClase.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            SelectClase.Parameters.AddWithValue("@clase", TxtClase.Text)
            SelectClase.Connection = Conn
            Dim ConsultaSQL As SqlDataReader = SelectClase.ExecuteReader
            If ConsultaSQL.Read() Then
                ' A class is accepted only when Imputable is "Si", and under Option Compare Text
                ' "SI" also matches. A class that exists but is not imputable clears both boxes
                ' and warns the user. An unknown code clears them without a message.
                If ConsultaSQL.Item("Imputable") = "Si" Then
                    ' A NULL name is shown as an empty string.
                    TxtNombreClase.Text = IIf(DBNull.Value.Equals(ConsultaSQL.Item("Nombre")) = True, "", ConsultaSQL.Item("Nombre"))
                Else
                    TxtClase.Text = ""
                    TxtNombreClase.Text = ""
                    MsgBox("Clase No imputable.")
                End If
            Else
                TxtClase.Text = ""
                TxtNombreClase.Text = ""
            End If
            ' The reader must be closed before the connection is released, because it holds Conn
            ' while open.
            ConsultaSQL.Close()
            Cierra_Coneccion()
        Else
            TxtNombreClase.Text = ""
        End If
    End Sub

    'Llama al formulario de Ayuda
    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FORM_Ayuda = New FormAAyuda
        ' The help form reads this key to know which form called it.
        VELTEVIK_LlaveActual = "FormERecursos"
        FORM_Ayuda.Show()
    End Sub

    Private Sub ComboBienServ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        ' Choosing "Servicio" locks the type combo at index 2. With the list built in the Else
        ' branch, that index is "Inafecto".
        If ComboBienServ.SelectedItem.ToString = "Servicio" Then
            ComboTipo.Enabled = False
            ComboTipo.SelectedIndex = 2
        Else
            ' The list is cleared before refilling so that repeated selections don't duplicate its
            ' items.
            ComboTipo.Items.Clear()
            ComboTipo.Items.Add("Gravado")
            ComboTipo.Items.Add("Exonerador")
            ComboTipo.Items.Add("Inafecto")
            ComboTipo.SelectedIndex = 0
            ComboTipo.Enabled = True
        End If
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Dim FORM_mrecrecetas As New FormERecReceta

        ' FormERecReceta reads these shared values. An empty key means a new line, and
        ' LlaveActual2 and LlaveActual3 carry the parent resource id and name.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = TxtIdRec.Text
        VELTEVIK_LlaveActual3 = TxtNombre.Text

        ' ShowDialog blocks, so Llena_Detalle refreshes the grid only after the child form closes.
        FORM_mrecrecetas.ShowDialog()
        Llena_Detalle() 'Se actualiza la grilla Detalle


    End Sub
    Private Sub ButtonRecEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim FORM_mrecrecetas As New FormERecReceta

        ' A current cell that is also selected is required. The recipe id is read from the IdRec
        ' column of that cell's row.
        If Not IsNothing(DGVRecetas.CurrentCell) Then
            If DGVRecetas.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecetas.Item("IdRec", DGVRecetas.CurrentCell.RowIndex).Value
                KeyBuscar = CStr(DGVRecetas.Item("IdRec", DGVRecetas.CurrentCell.RowIndex).Value)
                VELTEVIK_LlaveActual2 = TxtIdRec.Text
                VELTEVIK_LlaveActual3 = TxtNombre.Text
                FORM_mrecrecetas.ShowDialog()
                Llena_Detalle() 'Se actualiza la grilla Detalle
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub ButtonRecBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click


        If Not IsNothing(DGVRecetas.CurrentCell) Then
            If DGVRecetas.CurrentCell.Selected = True Then

                KeyBuscar = CStr(DGVRecetas.Item("IdRec", DGVRecetas.CurrentCell.RowIndex).Value)


                ' Style 4 shows Yes and No buttons. Answering No exits before any database work.
                If MsgBox("¿ Esta seguro de Eliminar ?", 4) = vbNo Then 'Pregunta Si o No
                    Exit Sub
                End If


                Try
                    Dim Sp As SqlCommand

                    Abre_Coneccion(False)

                    ' The procedure receives the origin resource id and the line id, both as
                    ' VarChar(20).
                    Sp = New SqlCommand("TORVEREX_mrecrecetas_Eliminar", Conn)
                    Sp.CommandType = CommandType.StoredProcedure
                    Dim ClienteParam As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    ClienteParam.Value = VELTEVIK_Cliente
                    Sp.Parameters.Add(ClienteParam)

                    Dim EmpresaParam As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    EmpresaParam.Value = VELTEVIK_Empresa
                    Sp.Parameters.Add(EmpresaParam)

                    Dim IdRecOrigenParam As New SqlParameter("@idrecOrigen", SqlDbType.VarChar, 20)
                    IdRecOrigenParam.Value = Me.TxtIdRec.Text
                    Sp.Parameters.Add(IdRecOrigenParam)

                    Dim IdRecParam As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                    IdRecParam.Value = Me.DGVRecetas.Item("IdRec", DGVRecetas.CurrentCell.RowIndex).Value
                    Sp.Parameters.Add(IdRecParam)


                    ' ExecuteReader is used only to run the procedure, and its result is not read.
                    Sp.ExecuteReader()

                    Cierra_Coneccion()
                    ' The form is reloaded after deleting. On any exception the connection is
                    ' closed and the full exception text is shown.
                    Llena_Campos()
                Catch ex As Exception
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

    Private Sub Suma_Receta()

        Dim SelectAcc As SqlCommand
        Dim ConsultaSQL As SqlDataReader
        Dim dataSetTotal As New DataSet
        Try
            Abre_Coneccion(False)

            SelectAcc = New SqlCommand
            ' SUM returns NULL when the resource has no recipe lines. For example, lines with
            ' totals 10.5 and 4.5 give 15.
            SelectAcc.CommandText = String.Format(("Select sum(Total) SUMA from mrecreceta " + _
                                                  "where Cliente=@cliente and Empresa=@empresa and IdRecOrigen=@idrecorigen"))
            SelectAcc.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            SelectAcc.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            SelectAcc.Parameters.AddWithValue("@idrecorigen", Me.TxtIdRec.Text)
            SelectAcc.Connection = Conn

            ConsultaSQL = SelectAcc.ExecuteReader()
            If ConsultaSQL.Read() Then
                ' A NULL sum is shown as 0.
                TxtTotalReceta.Text = IIf(DBNull.Value.Equals(ConsultaSQL.Item("SUMA")) = True, 0, ConsultaSQL.Item("SUMA"))
            End If
            ConsultaSQL.Close()

            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
