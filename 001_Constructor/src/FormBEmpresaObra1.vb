' Lists the company, work and project rows a stored procedure returns for the current client and
' user. The user can either pick one row or link checked rows to that user. Input arrives through
' module-level globals before the form loads. A picked row leaves through VELTEVIK_varstr1 to
' VELTEVIK_varstr3, and then the form closes itself. Linking runs a second stored procedure once
' per checked row and then reloads the grid, so the checkbox marks are cleared. Option Compare
' Text makes every string comparison here case-insensitive, including column names, the action
' parameter and the empty-user test.
Option Compare Text
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor

Public Class FormBEmpresaObra1
    ''' <summary>
    ''' Copy of VELTEVIK_AccionActual taken at load, so later changes to the global are not seen
    ''' through this field.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' User whose rows are listed and to whom checked rows are linked. Under VB string comparison,
    ''' Nothing equals "", so both values skip linking.
    ''' </summary>
    Public MOD_Usuarios As String

    Private Sub FormBEmpresaObra1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBEmpresaObra1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller passes the user in VELTEVIK_varstr1, so it must be set before the form opens;
        ' picking a row later overwrites it.
        MOD_Usuarios = VELTEVIK_varstr1
        ' Selection mode is set before the data binds, so a click selects one whole row, which is
        ' what Editar reads through CurrentCell.RowIndex.
        Inicia_campos()
        Llena_Detalle()
    End Sub
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        ' Both parameters fall back to an empty string when the globals are Nothing, so no null is
        ' sent to the procedure.
        Dim sQuery As String = "exec TORVEREX_mempresasobras_buscar @cliente, @usuario"
        Dim EmpresasObrasDataSet As New DataSet
        Dim EmpresasObrasDataAdapter As New SqlDataAdapter(sQuery, Conn)
        EmpresasObrasDataAdapter.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        EmpresasObrasDataAdapter.SelectCommand.Parameters.AddWithValue("@usuario", If(MOD_Usuarios, ""))
        Try
            EmpresasObrasDataAdapter.Fill(EmpresasObrasDataSet, "EmpresasObras")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' Each call builds a new DataSet, so rebinding replaces every row and resets the Sel
        ' checkboxes.
        DGVBuscar.DataSource = EmpresasObrasDataSet.Tables("EmpresasObras")
        DGVBuscar.Refresh()
        For Each columncc As DataGridViewColumn In DGVBuscar.Columns
            ' VELTEVIK_NombreCR must not be Nothing here, or Trim throws.
            If columncc.Name = "Obra" Then columncc.HeaderText = VELTEVIK_NombreCR.Trim
        Next
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub
    ''' <summary>
    ''' Acts only when a current cell exists and is selected. The lookups by column name need the
    ''' result set to contain Empresa, Obra and Proyecto.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim formD As New FormEEmpresas
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' The Editar path stores the row's Empresa as the shared key and opens
                ' FormEEmpresas modally. The form object is created on every call either way.
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Empresa", DGVBuscar.CurrentCell.RowIndex).Value()
                    formD.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' Results go back through VELTEVIK_varstr1 to VELTEVIK_varstr3; if no row is selected
                    ' they keep their previous values.
                    VELTEVIK_varstr1 = CType(DGVBuscar.Item("Empresa", DGVBuscar.CurrentCell.RowIndex).Value(), String)
                    VELTEVIK_varstr2 = CType(DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value(), String)
                    VELTEVIK_varstr3 = CType(DGVBuscar.Item("Proyecto", DGVBuscar.CurrentCell.RowIndex).Value(), String)
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub Inicia_campos()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formD As New FormAAyuda
        ' Sets the shared key to this form's name before opening the help form non-modally.
        VELTEVIK_LlaveActual = "FormBEmpresaObra1"
        formD.Show()
    End Sub
    'CODIGO PARA ACTIVAR/DESACTIVAR OBRAS Y PROYECTOS PARA DIARIO DE OBRA-----------------------------
    Private Sub BtnObrActivar_Click(sender As System.Object, e As System.EventArgs) Handles BtnObrActivar.Click
        If DGVBuscar.Rows.Count > 0 Then
            For Each row As DataGridViewRow In DGVBuscar.Rows
                ' Rows whose Sel box is not checked are skipped.
                Dim selected As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
                If Not (row Is Nothing) Then
                    If selected Then
                        ' With no user, nothing is saved, but the grid is still reloaded
                        ' afterward.
                        If MOD_Usuarios <> "" Then
                            Try
                                ' AGREGAR USUARIO  ASOCIACION EMPRESAOBRAPROYECTO-------------------------------------
                                Abre_Coneccion(False)
                                Dim cmd As New SqlCommand("TORVEREX_admin_usuariosempobras_Grabar", Conn)
                                cmd.CommandType = CommandType.StoredProcedure
                                Dim parm1 As New SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
                                parm1.Value = VELTEVIK_Cliente
                                cmd.Parameters.Add(parm1)
                                Dim parm2 As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
                                parm2.Value = MOD_Usuarios
                                cmd.Parameters.Add(parm2)
                                Dim parm3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                                parm3.Value = row.Cells("Empresa").Value
                                cmd.Parameters.Add(parm3)
                                Dim parm4 As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
                                parm4.Value = row.Cells("Obra").Value
                                cmd.Parameters.Add(parm4)
                                Dim parm5 As New SqlParameter("@Proyecto", SqlDbType.VarChar, 10)
                                parm5.Value = row.Cells("Proyecto").Value
                                cmd.Parameters.Add(parm5)
                                cmd.ExecuteReader()
                                Cierra_Coneccion()
                            Catch ex As Exception
                                MsgBox(ex.ToString)
                            End Try
                        End If
                    End If
                End If
            Next
        End If

        ' The reload runs even if every save failed, and it clears all checkboxes.
        Llena_Detalle()
    End Sub
    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        ' Only a click on the first column's header (row index -1) acts. It flips each row's Sel
        ' value on its own, so the values True, Nothing and False become False, True and True
        ' rather than one shared value.
        If e.RowIndex = -1 Then
            If e.ColumnIndex = 0 Then
                For Each row As DataGridViewRow In DGVBuscar.Rows

                    Dim CkBxCel As New DataGridViewCheckBoxCell
                    CkBxCel = row.Cells("Sel")
                    If CkBxCel.Value = Nothing Or CkBxCel.Value = False Then
                        CkBxCel.Value = True
                    Else
                        CkBxCel.Value = False
                    End If
                Next
                DGVBuscar.Refresh()
            End If
        End If
    End Sub
End Class
