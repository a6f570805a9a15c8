' Edits the parameter definitions for one Uso given by the caller: name, data type, length,
' whether it is required and whether it is active. Load fills the fixed combo choices, resets the
' fields to defaults and lists the existing parameters through Buscar. A row click loads the
' definition into the fields; Grabar sends it to a stored procedure, which returns the row's id
' and so lets the grid reselect it. An id of 0 in TxtIdParametro marks a new definition, and
' Eliminar does nothing while it is 0.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIPArametrosB
    ' What the parameters are for ("Recurso", "Proyecto", "SeguimientoVI"...), given by the caller in
    ' VELTEVIK_LlaveActual2; it is the parameters' Uso.
    Public MOD_Uso As String
    ''' <summary>
    ''' Id of the parameter to select after a reload; 0 means no search.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVIPArametrosB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIPArametrosB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing key becomes an empty string, so the list shown is the one for an empty Uso.
        MOD_Uso = VELTEVIK_LlaveActual2 & ""
        LabelUso.Text = "Parámetros de " & MOD_Uso
        KeyBuscar = 0
        ComboTipoDato.Items.AddRange(New Object() {"Texto", "Numerico", "Fecha", "Lista"})
        ComboObligatorio.Items.AddRange(New Object() {"Si", "No"})
        ComboActivo.Items.AddRange(New Object() {"Si", "No"})
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub Limpia_Campos()
        ' Defaults for a new definition: id 0, length 50, first data type (Texto), Obligatorio
        ' "No" and Activo "Si".
        TxtIdParametro.Text = 0
        TxtNombre.Text = ""
        TxtLargo.Text = "50"
        ComboTipoDato.SelectedIndex = 0
        ComboObligatorio.SelectedIndex = 1
        ComboActivo.SelectedIndex = 0
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The literal 0 and '' are fixed arguments passed to the procedure on every search; only
        ' Cliente, Empresa and Uso change.
        Dim da As New SqlDataAdapter("exec TORVEREX_VIParametros_Buscar @Cliente,@Empresa,0,'',@Uso", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Uso", MOD_Uso)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' A failed Fill leaves dt without columns, which skips the search.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdParametro") Then
            ' Returns -1 when the saved id is not among the listed rows, leaving the position
            ' unchanged.
            Dim Pos As Integer = bs.Find("IdParametro", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Grabar()
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe ingresar el nombre.")
            Exit Sub
        End If
        ' Checked first so that Val below reads a number; "50" passes, "abc" stops here.
        If Not IsNumeric(TxtLargo.Text) Then
            MsgBox("El largo debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIParametros_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim pId As New SqlParameter("@IdParametro", SqlDbType.BigInt)
            ' InputOutput sends 0 for a new definition or the current id for an edit, and the
            ' procedure's value comes back in pId.
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdParametro.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Parameters.AddWithValue("@TipoDato", ComboTipoDato.Text)
            Cmd.Parameters.AddWithValue("@Largo", Val(TxtLargo.Text))
            Cmd.Parameters.AddWithValue("@Obligatorio", ComboObligatorio.Text)
            Cmd.Parameters.AddWithValue("@Activo", ComboActivo.Text)
            Cmd.Parameters.AddWithValue("@Uso", MOD_Uso)
            Cmd.ExecuteNonQuery()
            ' Storing the returned id turns later saves of the same entry into edits and lets
            ' Buscar select it; on an error these lines are skipped.
            TxtIdParametro.Text = pId.Value
            KeyBuscar = Val(TxtIdParametro.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        ' Id 0 means a definition that has not been saved or was cleared, so there is nothing to
        ' delete.
        If Val(TxtIdParametro.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina " & TxtNombre.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIParametros_Eliminar @Cliente,@Empresa,@IdParametro", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdParametro", Val(TxtIdParametro.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Resetting sets the id back to 0, so the next save creates a new definition.
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Val turns a blank or null id into 0, marking the fields as new.
        TxtIdParametro.Text = Val(DGVBuscar.Item("IdParametro", e.RowIndex).Value & "")
        TxtNombre.Text = DGVBuscar.Item("Nombre", e.RowIndex).Value & ""
        TxtLargo.Text = Val(DGVBuscar.Item("Largo", e.RowIndex).Value & "")
        ' Blank cells leave the combo's current choice unchanged rather than clearing it.
        If DGVBuscar.Item("TipoDato", e.RowIndex).Value & "" <> "" Then ComboTipoDato.Text = DGVBuscar.Item("TipoDato", e.RowIndex).Value
        If DGVBuscar.Item("Obligatorio", e.RowIndex).Value & "" <> "" Then ComboObligatorio.Text = DGVBuscar.Item("Obligatorio", e.RowIndex).Value
        If DGVBuscar.Item("Activo", e.RowIndex).Value & "" <> "" Then ComboActivo.Text = DGVBuscar.Item("Activo", e.RowIndex).Value
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Resets every field, including the id, so a save after this creates a definition.
        Limpia_Campos()
        TxtNombre.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
