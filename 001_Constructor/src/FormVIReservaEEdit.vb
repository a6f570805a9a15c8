Public Class FormVIReservaEEdit

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Private Sub FormERemCargas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormERemCargas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Load copies the shared VELTEVIK_ values once, so later changes to them are not seen here; the two
    ''' ids live in hidden text boxes.
    ''' </summary>
    Private Sub FormERemCargas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdReserva.Text = VELTEVIK_LlaveActual
        TxtIdReservaDet.Text = VELTEVIK_LlaveActual2

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Llama_Ayuda(Me.Name)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' Only a No answer stops here; Yes goes on to the delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return
        End If

        Try

            Abre_Coneccion(False)

            Dim Comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_Remcarga_Eliminar", Conn)

            ' The procedure gets its parameter by name, so @Idcarga must match the procedure's own
            ' parameter name.
            Comm.CommandType = CommandType.StoredProcedure


            Dim Param_IdCarga As New SqlClient.SqlParameter("@Idcarga", SqlDbType.Int)

            Param_IdCarga.Value = VELTEVIK_Cliente

            Comm.Parameters.Add(Param_IdCarga)

            Comm.ExecuteReader()


            Cierra_Coneccion()


            ' The form closes only when the procedure runs without an exception; on error the
            ' message shows and the form stays open.
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)

        End Try


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodProd.TextChanged

    End Sub

End Class
