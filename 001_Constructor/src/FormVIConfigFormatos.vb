' Lists, adds, edits and deletes the document templates of one Uso for the current client and
' company. Load takes the Uso from VELTEVIK_LlaveActual2 into MOD_Uso, and every query and the
' upload screen use it. Editar hands an id to the upload screen, where 0 means a new template.
' Editar and Eliminar both finish by calling Buscar, so the grid always shows the table as it is
' after the change.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIConfigFormatos
    ' The document the templates are for ("Reserva", "Promesa", "Escritura", "Cotizacion", "EPago"...),
    ' given by the caller in VELTEVIK_LlaveActual2; it is the templates' Uso.
    Public MOD_Uso As String

    Private Sub FormVIConfigFormatos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIConfigFormatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appending "" turns a Nothing key into an empty Uso instead of failing.
        MOD_Uso = VELTEVIK_LlaveActual2 & ""
        LabelUso.Text = "Formatos de " & MOD_Uso
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("Select Id, NombreArchivo, Uso from RemContratoArchivos where Cliente=@Cliente and Empresa=@Empresa and Uso=@Uso", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Uso", MOD_Uso)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    ''' <summary>
    ''' Id 0 comes from ButtonNuevo. The reload runs after Desplegar returns.
    ''' </summary>
    Private Sub Editar(ByVal Id As Integer)
        ' The upload screen saves the template and copies the Word file into the templates folder.
        Dim f As New FormVISubirFormatosEdit
        f.Desplegar(Id, MOD_Uso, MOD_Uso)
        Buscar()
    End Sub

    Private Sub Eliminar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Only a Yes answer deletes; any other answer leaves the row.
        If MsgBox("¿Elimina el formato " & DGVBuscar.Item("NombreArchivo", Fila).Value & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            ' Client and company are also matched, so only a row that belongs to the current
            ' company can be deleted by Id.
            Dim Cmd As New SqlCommand("Delete from RemContratoArchivos where Id=@Id and Cliente=@Cliente and Empresa=@Empresa", Conn)
            Cmd.Parameters.AddWithValue("@Id", Val(DGVBuscar.Item("Id", Fila).Value & ""))
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This is reached after success or after the error message, so the connection is always
        ' closed before the reload.
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Editar(0)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' An empty Id cell gives Val 0, which opens the upload screen the same way as a new
        ' template.
        Editar(Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value & ""))
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Editar(Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value & ""))
    End Sub
End Class
