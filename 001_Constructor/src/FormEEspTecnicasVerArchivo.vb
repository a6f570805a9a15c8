''' <summary>
''' Shows the name and attached files of the record whose code is held in VELTEVIK_LlaveActual, and
''' lets the user open one of those files. On load the code is copied into TxtCodigo, which then
''' keys both queries: Buscar fills the name and Llena_Grilla lists the attachments, each opening
''' and closing the shared Conn around its own call. Double-clicking a selected row downloads that
''' file into VELTEVIK_RutaTemporales and starts it with its associated program.
''' </summary>
Public Class FormEEspTecnicasVerArchivo

    Private Sub FormEEspTecnicasVerArchivo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEspTecnicas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TxtCodigo must be filled before Buscar and Llena_Grilla run, since both take their key
        ' from it.
        TxtCodigo.Text = VELTEVIK_LlaveActual
        Buscar()
        Llena_Grilla()
    End Sub

    Private Sub Buscar()
        Dim Sql As String
        Dim dr As SqlClient.SqlDataReader
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        Sql = "exec TORVEREX_mesptecnicas_editar @Cliente, @Empresa, @Codigo"
        cmd.CommandText = Sql
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@Codigo", TxtCodigo.Text)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        If dr.Read Then
            ' A NULL Nombre becomes an empty string; if no row comes back, the name box is left as
            ' it was.
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr("Nombre"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Grilla()
        Dim Ds As New DataSet
        'Conectamos con la base de datos.
        Abre_Coneccion(False)
        Dim Da As New SqlClient.SqlDataAdapter("exec TORVEREX_madjuntos_buscar @Cliente, @Empresa, @Tipo, @Codigo", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Da.SelectCommand.Parameters.AddWithValue("@Tipo", "ETecnica")
        ' Val turns the text into a number, so "12A" is sent as 12 and "A1" as 0.
        Da.SelectCommand.Parameters.AddWithValue("@Codigo", Val(TxtCodigo.Text))
        Da.Fill(Ds, "Archivos")
        DGVArchivos.DataSource = Ds.Tables("Archivos")
        Cierra_Coneccion()
        DGVArchivos.Refresh()
    End Sub

    Private Sub DGVArchivos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVArchivos.DoubleClick
        Dim Estado As Boolean
        Dim Fd As New FolderBrowserDialog
        If Not (IsNothing(DGVArchivos.CurrentCell)) Then
            If DGVArchivos.CurrentCell.Selected = True Then
                ' The stored file name joins the type, the numeric code and the grid's file name,
                ' so code 12 with "plano.pdf" gives "ETecnica12 plano.pdf".
                Dim StrOrigen As String = "ETecnica" & Val(TxtCodigo.Text) & " " & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                Dim StrDestino As String = VELTEVIK_RutaTemporales & "/" & DGVArchivos.Item("Archivo", DGVArchivos.CurrentCell.RowIndex).Value
                Estado = Bajar_Archivo(StrOrigen, StrDestino)
                'Abrimos el archivo.
                If Estado = True Then
                    Process.Start(StrDestino)
                Else
                    MsgBox("Debe seleccionar un registro.")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Frm As New FormAAyuda
        ' The help form is told which screen called it through this shared key.
        VELTEVIK_LlaveActual = "FormEEspTecnicasVerArchivo"
        Frm.Show()
    End Sub
End Class
