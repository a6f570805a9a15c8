' Applies one discount to every row of DGVContactos by calling the stored procedure
' TORVEREX_VIProyectoDet_ActualizaListaPrecio once per row, passing the row's IdProyDet and Precio
' with the discount from txtpordesc. It opens and closes the connection around each call, then
' refills the grid.
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FormVIProyectoE
    Inherits System.Windows.Forms.Form

    Private Sub btnAplicaDcto_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicaDcto.Click
        Dim I As Integer
        Dim clase, precio, desc As String

        For I = 0 To DGVContactos.Rows.Count - 1
            clase = DGVContactos.Rows(I).Cells("IdProyDet").Value
            ' A DBNull price becomes 0, so the CDbl conversion below always gets a number.
            precio = IIf(System.DBNull.Value.Equals(DGVContactos.Rows(I).Cells("Precio").Value) = True, 0, DGVContactos.Rows(I).Cells("Precio").Value)
            ' A blank discount box sends 0, and every row gets the same value.
            desc = IIf(String.IsNullOrWhiteSpace(txtpordesc.Text) = True, 0, txtpordesc.Text)
            Try
                Call Abre_Coneccion(False)
                Dim cmdProcess = New SqlCommand("TORVEREX_VIProyectoDet_ActualizaListaPrecio", Conn)
                cmdProcess.CommandType = CommandType.StoredProcedure

                Dim Clases_ As New SqlParameter("@IdProyDet", SqlDbType.Int)
                ' Val reads only the leading numeric part, so an id of "12abc" becomes 12.
                Clases_.Value = CDbl(Val(clase))
                cmdProcess.Parameters.Add(Clases_)

                Dim Precio_ As New SqlParameter("@Precio", SqlDbType.Money)
                Precio_.Value = CDbl(precio)
                cmdProcess.Parameters.Add(Precio_)

                Dim Desc_ As New SqlParameter("@Descuento", SqlDbType.Money)
                Desc_.Value = CDbl(desc)
                cmdProcess.Parameters.Add(Desc_)

                cmdProcess.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        Next

        ' Runs only after every row has been processed, so the grid shows the updated prices.
        LlenaGrillaContactos()


    End Sub

End Class
