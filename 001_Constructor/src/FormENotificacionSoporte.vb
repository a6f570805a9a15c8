''' <summary>
''' Shows one support notification and lets the user acknowledge it, mark it resolved, or open the
''' full support record. On load, the global VELTEVIK_varnum3 decides whether the stored procedure
''' is queried by header id or by detail id (VELTEVIK_varnum1). The row found fills the text boxes
''' and sets Accion and idSoporteCab, and Accion then decides which extra control appears. Both
''' closing buttons send a state code for VELTEVIK_varnum1 and then reset that global to 0.
''' </summary>
Public Class FormENotificacionSoporte
    Dim MOD_varnum1 As Integer
    Dim MOD_varnum2 As Integer
    Dim Accion As Integer
    Dim idSoporteCab As Integer
    Private Sub FormENotificacionSoporte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_varnum1 = VELTEVIK_varnum1
        MOD_varnum2 = VELTEVIK_varnum3


        ' A value of 0 or of at least 500000 takes the header path with that same value; any value
        ' in between, e.g. 1200, takes the detail path with VELTEVIK_varnum1 instead.
        If Val(MOD_varnum2) = 0 Or Val(MOD_varnum2) >= 500000 Then

            VerSoporte(MOD_varnum2)

        Else
            VerSoporte(MOD_varnum1)
        End If
    End Sub
    Sub VerSoporte(ByVal IdSoporteDet As String)
        Try

            Dim Tabla1 As New DataTable
            Abre_Coneccion_Soporte()


            Dim Comand As New SqlClient.SqlCommand

            With Comand
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_SoporteNotificacion_Editar"


                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario).SqlDbType = SqlDbType.VarChar
                ' Same test as in the load handler, so the parameter name matches the kind of id
                ' VerSoporte was given.
                If Val(MOD_varnum2) = 0 Or Val(MOD_varnum2) >= 500000 Then
                    .Parameters.AddWithValue("@IdSoporte", IdSoporteDet).SqlDbType = SqlDbType.VarChar
                Else
                    .Parameters.AddWithValue("@IdSoporteDet", IdSoporteDet).SqlDbType = SqlDbType.VarChar
                End If


            End With

            Dim Adaptador As SqlClient.SqlDataAdapter
            Adaptador = New SqlClient.SqlDataAdapter(Comand)
            Adaptador.Fill(Tabla1)

            If Tabla1.Rows.Count > 0 Then
                TxtSoporteCab.Text = Tabla1.Rows(0).Item("texto").ToString
                TxtSoporteResp.Text = Tabla1.Rows(0).Item("Comentario").ToString
                TxtFecha.Text = Tabla1.Rows(0).Item("FechaRespueta").ToString
                ' Only the detail path reads Accion; on the header path it keeps its previous
                ' value, 0 on a fresh form, so neither the label nor the resolve button appears.
                If Val(MOD_varnum2) = 0 Or Val(MOD_varnum2) >= 500000 Then

                Else
                    Accion = Tabla1.Rows(0).Item("Accion").ToString
                End If

                idSoporteCab = Tabla1.Rows(0).Item("IdSoporte").ToString

            End If

            Cierra_Coneccion()

            ' Also runs when no row was returned, using whatever value Accion already holds.
            If Accion = 35 Then
                Label1.Text = "Recuerde que el soporte se cerrará automáticamente en 72 horas en caso de no responder y deberá generar un nuevo soporte."
                Label1.Visible = True
            ElseIf Accion = 36 Then
                ButtonDarPorResuelto.Visible = True

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ButtonExportarCtasDeuda_Click(sender As Object, e As EventArgs) Handles ButtonAceptar.Click
        ' The state change uses VELTEVIK_varnum1, so it must run before that value is reset to 0.
        CambiarEstadoSoporte(VELTEVIK_varnum1, "AC")
        VELTEVIK_varnum1 = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' Parameters are VarChar of length 10 and 2, which fits two-letter codes such as "AC" and
    ''' "RE"; any error is shown in a message box and the connection is closed either way.
    ''' </summary>
    Sub CambiarEstadoSoporte(ByVal IdSoporteDet As String, ByVal Estado As String)
        Try

            Abre_Coneccion_Soporte()

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_SoporteNotificacion_CambiarEstadoMensaje", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim parm As New SqlClient.SqlParameter("@Id", SqlDbType.VarChar, 10)
            parm.Value = IdSoporteDet
            cmd.Parameters.Add(parm)

            Dim parm2 As New SqlClient.SqlParameter("@EstadoMensaje", SqlDbType.VarChar, 2)
            parm2.Value = Estado
            cmd.Parameters.Add(parm2)

            cmd.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
            Cierra_Coneccion()
        End Try


    End Sub

    Private Sub ButtonDarPorResuelto_Click(sender As Object, e As EventArgs) Handles ButtonDarPorResuelto.Click
        CambiarEstadoSoporte(VELTEVIK_varnum1, "RE")
        VELTEVIK_varnum1 = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets edit mode, the key kind and the header id in globals before showing FormESoporte
    ''' modally; idSoporteCab stays 0 if no row was loaded.
    ''' </summary>
    Private Sub ButtonVerSoporte_Click(sender As Object, e As EventArgs) Handles ButtonVerSoporte.Click
        Dim NuevoSoporte As New FormESoporte
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "Usuario"
        VELTEVIK_LlaveActual = idSoporteCab
        NuevoSoporte.ShowDialog()
    End Sub
End Class
