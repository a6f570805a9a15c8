' Shows the contacts of the person whose IdPer arrives in VELTEVIK_LlaveActual and, depending on
' VELTEVIK_AccionActual, either returns one chosen contact or maintains the list. In Seleccionar
' mode only the select button shows, and it or a double click copies the row into the shared
' VELTEVIK_ variables and closes the form. In Editar mode the new, edit and delete buttons show,
' and each one calls Grabar_Contacto or Eliminar_Contacto and then reloads through Llena_Datos.
' Any other action shows none of these buttons and leaves a plain list. Load fills the person's
' name before the contacts.
Option Compare Text

''' <summary>
''' Lists the contacts (table PerContactos) of the person whose IdPer arrives in VELTEVIK_LlaveActual.
''' The chosen row goes back through VELTEVIK_varnum1 (IdContacto), VELTEVIK_varnum2 (Sucursal) and
''' VELTEVIK_varstr1 to VELTEVIK_varstr5 (Contacto, Telefono, Telefono2, EMail, Celular). Opened to edit
''' ("Editar", the Chile person screen's Contactos), it adds, edits and deletes them, as FormEPersonasM does.
''' </summary>
Public Class FormBContactos
    Public MOD_AccionActual As String

    Private Sub FormBContactos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContactos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val keeps the box numeric. A missing key shows 0, which Llena_Persona treats as no
        ' person.
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual & "")
        TxtRazonSocial.Text = ""
        TxtIdPer.Enabled = False
        TxtRazonSocial.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        For Each Boton As Button In {ButtonNuevo, ButtonEditar, ButtonEliminar}
            Boton.Visible = (MOD_AccionActual = "Editar")
        Next
        Llena_Persona()
        Llena_Datos()
    End Sub

    ''' <summary>
    ''' Shows whose contacts these are; not every caller passes the name.
    ''' </summary>
    Private Sub Llena_Persona()
        ' An IdPer of 0 skips the lookup, so the name box stays blank.
        If Val(TxtIdPer.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        ' The fourth procedure argument is always passed as a literal empty string.
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_editar @cliente,@empresa,@idper,''", Conn)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        ' Only the first row returned is read, and a null RazonSocial leaves the box empty.
        If dr.Read AndAlso Not DBNull.Value.Equals(dr.Item("RazonSocial")) Then TxtRazonSocial.Text = dr.Item("RazonSocial").ToString
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Datos()
        Dim rs As New DataSet
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mpercontactos_buscar @cliente, @empresa, @idper", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        Try
            ' The table is filled under the name Contactos so that it can be taken back out of the
            ' DataSet by that name below.
            da.Fill(rs, "Contactos")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = rs.Tables("Contactos")
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    Private Sub Editar(ByVal Param As String)
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        ' Both conditions must hold, so in Editar mode a double click leaves the shared values
        ' untouched and the form open.
        If Param = "Seleccionar" And MOD_AccionActual = "Seleccionar" Then
            Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
            VELTEVIK_varnum1 = Val(DGVBuscar("IdContacto", Fila).Value.ToString)
            VELTEVIK_varnum2 = Val(DGVBuscar("Sucursal", Fila).Value.ToString)
            ' A DBNull cell gives "" through ToString.
            VELTEVIK_varstr1 = DGVBuscar("Contacto", Fila).Value.ToString
            VELTEVIK_varstr2 = DGVBuscar("Telefono", Fila).Value.ToString
            VELTEVIK_varstr3 = DGVBuscar("Telefono2", Fila).Value.ToString
            VELTEVIK_varstr4 = DGVBuscar("EMail", Fila).Value.ToString
            VELTEVIK_varstr5 = DGVBuscar("Celular", Fila).Value.ToString
            Me.Close()
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new contact is written at once, with 0 as the id, the person's first branch, empty
        ' text fields and Vigente set to "Si". ButtonEditar later saves whatever that grid row
        ' holds.
        Grabar_Contacto(TxtIdPer.Text, 0, Primera_Sucursal(), "", "", "", "", "", "", "", "Si", "")
        Llena_Datos()
    End Sub

    ' A new contact goes to the person's first branch, as FormEPersonasM gives one when no branch is chosen (none: 0).
    Private Function Primera_Sucursal() As Object
        Dim Tabla As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mpersucursales_buscar @cliente, @empresa, @idper", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        da.Fill(Tabla)
        Cierra_Coneccion()
        ' The Object return passes the first row's Sucursal value to Grabar_Contacto as it is,
        ' DBNull included.
        Return If(Tabla.Rows.Count > 0, Tabla.Rows(0)("Sucursal"), 0)
    End Function

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' The edit saves the current row's cell values, so whatever was typed into the grid is
        ' what gets written. IdContacto and Sucursal go as raw cell values, and every other column
        ' goes through Celda.
        Dim F As DataGridViewRow = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex)
        Grabar_Contacto(TxtIdPer.Text, F.Cells("IdContacto").Value, F.Cells("Sucursal").Value, Celda(F, "Contacto"), Celda(F, "Cargo"), Celda(F, "Telefono"),
                        Celda(F, "Telefono2"), Celda(F, "Fax"), Celda(F, "Celular"), Celda(F, "EMail"), Celda(F, "Vigente"), Celda(F, "Notas"))
        Llena_Datos()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' Eliminar_Contacto receives the person and the current row's IdContacto, and the list is
        ' then reloaded from the database.
        Eliminar_Contacto(TxtIdPer.Text, DGVBuscar("IdContacto", DGVBuscar.CurrentCell.RowIndex).Value)
        Llena_Datos()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
