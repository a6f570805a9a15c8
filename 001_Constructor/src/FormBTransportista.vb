' Searches transport records through a stored procedure, filtered by status, plate and model, and
' shows them in a grid from which the caller picks a driver. Context arrives and leaves through
' shared globals: Load copies the current key, TxtRazonsocial and txtRut values into the form, and
' picking a row writes the driver's RutChofer, NombreChofer and Patente back before closing. New
' and Edit open FormETrasportista modally after setting the globals it is given, and Delete checks
' use before calling the delete procedure. Each activation reruns the search, except the one right
' after a failed search.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBTransportista
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As String
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Set only when Fill fails. The error box takes focus, and without this flag the activation
    ''' that follows its dismissal would search again and could show the same error again.
    ''' </summary>
    Private OmitirActivated As Boolean

    Private Sub FormBTransportista_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' One-shot skip: the flag is cleared here so the next activation searches normally.
        If OmitirActivated Then
            OmitirActivated = False
            Exit Sub
        End If
        Call Buscar()

    End Sub
    Private Sub FormBTransportista_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub
    Private Sub FormBTransportista_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbEstado.Items.Add("")
        cmbEstado.Items.Add("SI")
        cmbEstado.Items.Add("No")
        ' Index 1 is "SI", so the grid opens filtered to status '1'.
        cmbEstado.SelectedIndex = 1

        ' Load copies the globals before Buscar runs, so they must be set before this form is
        ' shown.
        MOD_AccionActual = VELTEVIK_AccionActual
        txtidper.Text = VELTEVIK_LlaveActual
        TxtRazonsocial.Text = VELTEVIK_LlaveActual3
        txtRut.Text = VELTEVIK_varstr2
        KeyBuscar = 0

        Call Inicia_campos()
        Call Buscar()

    End Sub
    Private Sub Buscar()

        Dim Consulta_sql As String
        Dim DsContactos As New DataSet
        Dim Cmd As String

        Abre_Coneccion(False)

        ' Option Compare Text makes this comparison case-insensitive, so the "SI" item matches
        ' "Si" and yields '1'.
        If cmbEstado.Text = "Si" Then
            Cmd = "1"
        ElseIf cmbEstado.Text = "No" Then
            Cmd = "0"
        Else 'todos
            Cmd = ""
        End If

        ' In DTE mode (type 1 or 2), the third argument is 0 instead of the current key.
        ' VELTEVIK_varstr7 is global, so other screens see this value too.
        If VELTEVIK_EmisionDTETipoGuia = 1 Or VELTEVIK_EmisionDTETipoGuia = 2 Then
            VELTEVIK_varstr7 = "DTE" 'dte o guia
        Else
            VELTEVIK_varstr7 = ""
        End If

        If VELTEVIK_varstr7 = "DTE" Then
            Consulta_sql = "exec TORVEREX_mpercontactosTransportista_Buscar '" & VELTEVIK_Cliente & "','" & VELTEVIK_Empresa & "'" & "," & 0
        Else
            Consulta_sql = "exec TORVEREX_mpercontactosTransportista_Buscar '" & VELTEVIK_Cliente & "','" & VELTEVIK_Empresa & "'"
            ' Outside DTE mode the key is sent only when numeric and nonzero. For example, "15"
            ' gives '15', while "" or "abc" gives '0'. AndAlso keeps the <> 0 comparison from
            ' running on non-numeric text.
            Consulta_sql = Consulta_sql & ",'" & IIf(IsNumeric(VELTEVIK_LlaveActual) AndAlso VELTEVIK_LlaveActual <> 0, VELTEVIK_LlaveActual, 0) & "'"
        End If

        ' Arguments are positional: client, company, key, plate, model, status. Plate and model go
        ' as bound parameters, so typed text reaches the procedure as a value rather than as SQL
        ' text.
        Consulta_sql = Consulta_sql & ",@Patente"
        Consulta_sql = Consulta_sql & ",@Modelo"
        Consulta_sql = Consulta_sql & ",'" & IIf(Len(Cmd) <> 0, Cmd, 0) & "'"

        Dim DaConsulta As New SqlDataAdapter(Consulta_sql, Conn)
        DaConsulta.SelectCommand.Parameters.AddWithValue("@Patente", IIf(txtPatente.Text <> "", txtPatente.Text, ""))
        DaConsulta.SelectCommand.Parameters.AddWithValue("@Modelo", IIf(txtModelo.Text <> "", txtModelo.Text, ""))
        Try

            ' If Fill throws, the Contactos table is never created, so Tables("Contactos") below
            ' returns Nothing and the grid is emptied.
            DaConsulta.Fill(DsContactos, "Contactos")

        Catch ex As Exception

            ' Set before MsgBox because showing the box deactivates the form and closing it
            ' reactivates it.
            OmitirActivated = True
            MsgBox(ex.ToString)

        End Try

        ' The exception is caught, so the connection is closed after both success and failure.
        Cierra_Coneccion()

        DGVBuscar.DataSource = DsContactos.Tables("Contactos")
        DGVBuscar.Refresh()

    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click

        Call Editar("Seleccionar")

    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        Call Editar("Seleccionar")

    End Sub
    ''' <summary>
    ''' Results go back through VELTEVIK_varstr3 (ID number), VELTEVIK_varstr4 (name) and VELTEVIK_varstr6 (plate).
    ''' The caller reads them after this form closes. DBNull becomes "".
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        ' Picking needs a current cell that is also selected. With the full-row selection set in
        ' Inicia_campos, this means one highlighted row.
        If IsNothing(DGVBuscar.CurrentCell) Then
            Exit Sub
        Else
            If DGVBuscar.CurrentCell.Selected = False Then
                Exit Sub
            End If
        End If

        ' Only "Seleccionar" does anything, and both callers pass it.
        If Param = "Seleccionar" Then
            VELTEVIK_varstr3 = CStr(IIf(System.DBNull.Value.Equals(DGVBuscar.Item("RutChofer", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("RutChofer", DGVBuscar.CurrentCell.RowIndex).Value))
            VELTEVIK_varstr4 = CStr(IIf(System.DBNull.Value.Equals(DGVBuscar.Item("NombreChofer", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("NombreChofer", DGVBuscar.CurrentCell.RowIndex).Value))
            VELTEVIK_varstr6 = CStr(IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Patente", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("Patente", DGVBuscar.CurrentCell.RowIndex).Value))

            Me.Close()
        End If

    End Sub
    Private Sub Inicia_campos()

        ' Allowing only one selected row keeps the current cell's row the same as the row the user
        ' sees highlighted.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub
    Private Sub ButtonConNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConNueva.Click

        Dim Fcontactos As New FormETrasportista

        ' These globals carry the header values into FormETrasportista. VELTEVIK_AccionActual is
        ' not set here, so it keeps whatever value it already had. When the dialog closes and this
        ' form reactivates, Buscar refreshes the grid.
        VELTEVIK_LlaveActual = txtidper.Text
        VELTEVIK_varstr2 = txtRut.Text
        VELTEVIK_LlaveActual3 = TxtRazonsocial.Text


        Fcontactos.ShowDialog()

    End Sub
    Private Sub ButtonConEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConEditar.Click

        Dim Fcontactos As New FormETrasportista
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        Else
            If Not DGVBuscar.CurrentCell.Selected Then
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        End If

        ' The action, the row's IdTransportista, IdPer and NombreChofer are all placed in globals
        ' before ShowDialog.
        VELTEVIK_AccionActual = "Editar"

        VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdTransportista", DGVBuscar.CurrentCell.RowIndex).Value
        ' VELTEVIK_LlaveActual is also the key Buscar filters on outside DTE mode, so this changes
        ' later searches.
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual3 = DGVBuscar.Item("NombreChofer", DGVBuscar.CurrentCell.RowIndex).Value
        KeyBuscar1 = DGVBuscar.Item("IdTransportista", DGVBuscar.CurrentCell.RowIndex).Value

        Fcontactos.ShowDialog()
        ' Unlike the New button, this handler disposes the dialog once it returns.
        Fcontactos.Dispose()

    End Sub
    Private Sub ButtonConBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConBorrar.Click
        Dim Metodo As New FormBTransportista
        Dim cmb As New SqlCommand
        Dim rs As SqlDataReader

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        Else
            If Not DGVBuscar.CurrentCell.Selected Then
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        End If

        ' The ID is captured before confirmation, so answering No still leaves KeyBuscar1 changed
        ' but deletes nothing.
        KeyBuscar1 = DGVBuscar.Item("IdTransportista", DGVBuscar.CurrentCell.RowIndex).Value
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Str turns a positive number into text with a leading space, so 42 becomes " 42". The
        ' delete runs only when Control_Eliminacion returns something other than "No".
        If Control_Eliminacion("Contacto", Str(DGVBuscar.Item("IdTransportista", DGVBuscar.CurrentCell.RowIndex).Value)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
        Else
            Try

                Abre_Coneccion(False)

                ' Client, company and KeyBuscar1 are concatenated into the text, while IdPer comes
                ' from txtidper as a bound parameter.
                cmb.CommandText = String.Format("exec TORVEREX_mTransportista_Eliminar '" & VELTEVIK_Cliente & "','" & VELTEVIK_Empresa & "',@IdPer," & KeyBuscar1)
                cmb.Parameters.AddWithValue("@IdPer", txtidper.Text)

                cmb.Connection = Conn
                rs = cmb.ExecuteReader

                ' The connection is closed before Buscar reopens it to reload the grid without the
                ' deleted row.
                Cierra_Coneccion()

                Buscar()

            Catch ex As Exception
                ' On failure the connection is still closed and the grid is not reloaded.
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try

        End If

    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim Mayuda As New FormAAyuda

        ' This overwrites VELTEVIK_LlaveActual, which Buscar reads outside DTE mode when this form is
        ' activated again.
        VELTEVIK_LlaveActual = "FormBContactos"
        ' Show is non-modal, so this form stays usable while help is open.
        Mayuda.Show()

    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' A manual search rereads the status, plate and model boxes.
        Buscar()
    End Sub
End Class
