' Moves the selected detail row of the grid up or down in its ordering. Each button handler writes
' a new Orden for the active row through one stored procedure. It then runs a second procedure
' over all details of the header whose id is in TxtIdEPAdmin, using the connection Conn, which is
' opened and closed through ModuloConstructor. Afterwards it stores the row's id in KeyBuscar and
' calls Llena_Campos. The two handlers differ only in the sign of the order offset.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEEPAsignacion
    Inherits System.Windows.Forms.Form

    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        ' Without an active row nothing is sent to the database and the user is only asked to
        ' select one.
        If Not IsNothing(Grilla.ActiveRow) Then
            Try
                ModuloConstructor.Abre_Coneccion(False)


                'subimos el registro
                Dim ComandoUp As New SqlCommand("TORVEREX_EPAdminDetalle_GrabarOrden", Conn)
                ComandoUp.CommandType = CommandType.StoredProcedure
                Dim rpidcl = New SqlParameter("@IdEPAdminDet", SqlDbType.BigInt)
                rpidcl.Value = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                IdDetAntiguo = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                ComandoUp.Parameters.Add(rpidcl)

                Dim rporden = New SqlParameter("@orden", SqlDbType.BigInt)
                ' Val turns a non-numeric Orden into 0. For example, Orden 10 is saved as 7, and
                ' the reorder call that follows then runs over all of the header's details.
                rporden.Value = Val(Grilla.ActiveRow.Cells("Orden").Value.ToString) - 3
                ComandoUp.Parameters.Add(rporden)

                ComandoUp.ExecuteNonQuery()

                'reordenamos
                ComandoUp = New SqlCommand()
                ComandoUp.CommandText = String.Format("exec TORVEREX_epadmindetalle_Reordena @IdEPAdmin")
                ComandoUp.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
                ComandoUp.Connection = Conn
                ComandoUp.ExecuteNonQuery()

                ModuloConstructor.Cierra_Coneccion()


                ' The moved row's id is saved in KeyBuscar before Llena_Campos runs.
                KeyBuscar = Grilla.ActiveRow.Cells("IdEPAdminDet").Value


                Llena_Campos()

            Catch ex As Exception
                ' Closing here keeps a failed call from leaving the connection open; the full
                ' exception text is then shown.
                ModuloConstructor.Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        If Not IsNothing(Grilla.ActiveRow) Then
            Try
                ModuloConstructor.Abre_Coneccion(False)


                'bajamos el registro
                Dim ComandoUp As New SqlCommand("TORVEREX_EPAdminDetalle_GrabarOrden", ModuloConstructor.Conn)
                ComandoUp.CommandType = CommandType.StoredProcedure
                Dim rpidcl = New SqlParameter("@IdEPAdminDet", SqlDbType.BigInt)
                rpidcl.Value = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                IdDetAntiguo = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                ComandoUp.Parameters.Add(rpidcl)

                Dim rporden = New SqlParameter("@orden", SqlDbType.BigInt)
                ' Same as the up handler but adds 3, so for example Orden 10 is saved as 13 before
                ' the reorder.
                rporden.Value = Val(Grilla.ActiveRow.Cells("Orden").Value.ToString) + 3
                ComandoUp.Parameters.Add(rporden)

                ComandoUp.ExecuteNonQuery()

                'reordenamos
                ComandoUp = New SqlCommand()
                ComandoUp.CommandText = String.Format("exec TORVEREX_epadmindetalle_Reordena @IdEPAdmin")
                ComandoUp.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
                ComandoUp.Connection = Conn
                ComandoUp.ExecuteNonQuery()

                ModuloConstructor.Cierra_Coneccion()


                KeyBuscar = Grilla.ActiveRow.Cells("IdEPAdminDet").Value


                Llena_Campos()

            Catch ex As Exception
                ModuloConstructor.Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

End Class
