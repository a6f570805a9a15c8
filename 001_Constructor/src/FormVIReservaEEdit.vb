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

            Dim Comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_VIProductoDet_Eliminar", Conn)

            ' The procedure gets its parameters by name, so @Modulo and @IdClave must match the
            ' procedure's own parameter names.
            Comm.CommandType = CommandType.StoredProcedure

            Dim Param_Modulo As New SqlClient.SqlParameter("@Modulo", SqlDbType.VarChar, 20)
            Param_Modulo.Value = "Reserva"
            Comm.Parameters.Add(Param_Modulo)

            Dim Param_IdClave As New SqlClient.SqlParameter("@IdClave", SqlDbType.BigInt)

            Param_IdClave.Value = Val(TxtIdReservaDet.Text)

            Comm.Parameters.Add(Param_IdClave)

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
