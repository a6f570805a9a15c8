' A dialog for editing one supplier's price on a quotation detail line. Load copies shared keys
' and quantity into the text boxes, zeroes the amount fields, reads stored price, discount and
' subtotal when the supplier header id is non-zero, and then runs calcula. Leaving a price or
' discount field runs calcula again to keep the paired price and the totals in step. Saving
' recomputes the subtotal, sends the ids and amounts to a stored procedure, reads back an output
' id and closes the form.
Imports Newtonsoft.Json
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Public Class FormECompraSCProvPreciosEdit

    Public MOD_AccionActual As String

    Public MOD_LlaveActual
    Public MOD_LlaveActual2

    Private Sub FormECompraSCProvPreciosEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraSCProvPreciosEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraSCProvPreciosEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared VELTEVIK_ keys are copied into the form at load; later changes to them do not
        ' affect this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdSCotDetalleProv.Text = VELTEVIK_LlaveActual
        TxtIdSCotCabeza.Text = VELTEVIK_LlaveActual2
        TxtIdSCotCabezaProv.Text = VELTEVIK_LlaveActual3
        TxtIdSCotDetalle.Text = VELTEVIK_LlaveActual4
        ' The quantity is shown with two decimals; calcula and the save handler read it back with
        ' CDbl under the current culture.
        TxtCantidad.Text = VELTEVIK_varnum1.ToString("N2")

        Inicia_campos()

        Llena_Campos()

    End Sub

    Private Sub Inicia_campos()
        TxtPrecio.Text = 0
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0

        LblImp2.Text = VELTEVIK_Alias_IVA
        LblImp3.Text = VELTEVIK_Alias_IVA
        TxtPrecioImp.Text = 0
        TxtTotalImp.Text = 0

    End Sub


    Private Sub Llena_Campos()

        Dim C_Sql As New Data.SqlClient.SqlCommand
        Dim Dr As SqlDataReader

        Dim DsExportarExcel As New DataSet

        ' Val yields 0 for an empty or non-numeric id, so nothing is read and the zeros from
        ' Inicia_campos stay.
        If Val(TxtIdSCotCabezaProv.Text) <> 0 Then

            Abre_Coneccion(False)
            Try

            C_Sql = New Data.SqlClient.SqlCommand
            C_Sql.CommandText = String.Format("exec TORVEREX_compscdetalleprov_editar @IdSCotDetalleProv")
            C_Sql.Parameters.AddWithValue("@IdSCotDetalleProv", TxtIdSCotDetalleProv.Text)
            C_Sql.Connection = Conn
            ' If ExecuteReader throws, Dr is still Nothing, which is why the Finally block checks
            ' it before closing.
            Dr = C_Sql.ExecuteReader

            If Dr.Read Then
                ' DBNull columns become 0, so the CDbl reformatting below always has a number to
                ' parse.
                TxtPrecio.Text = IIf((System.DBNull.Value.Equals(Dr("Precio"))), 0, (Dr("Precio")))
                TxtDescDet.Text = IIf((System.DBNull.Value.Equals(Dr("DescDet"))), 0, (Dr("DescDet")))
                TxtSubTot.Text = IIf((System.DBNull.Value.Equals(Dr("SubTot"))), 0, (Dr("SubTot")))

                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
                TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N2")
                TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N2")

            End If
            Finally
                If Dr IsNot Nothing Then Dr.Close()
                Cierra_Coneccion()
            End Try
        End If

        ' calcula runs whether or not a row was found, so the derived fields are filled in either
        ' case.
        calcula()

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click


        Try
            ' The subtotal is recomputed here because a LostFocus handler may not have run for the
            ' last edit. For example, price 10, quantity 3 and discount 5 give 30 − 1.5 = 28.50.
            TxtSubTot.Text = ((CDbl(TxtPrecio.Text) * CDbl(TxtCantidad.Text)) - (CDbl(TxtPrecio.Text) * CDbl(TxtCantidad.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")

            Abre_Coneccion(False)

            Dim cmd As New Data.SqlClient.SqlCommand("TORVEREX_compscdetalleprov_Grabar", Conn)
            cmd.CommandType = Data.CommandType.StoredProcedure

            Dim C_idscotdetalleprov As New SqlParameter("@IdSCotDetalleProv", SqlDbType.BigInt)
            C_idscotdetalleprov.Value = Val(TxtIdSCotDetalleProv.Text)
            cmd.Parameters.Add(C_idscotdetalleprov)

            Dim C_idscotdetalle As New SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            C_idscotdetalle.Value = Val(TxtIdSCotDetalle.Text)
            cmd.Parameters.Add(C_idscotdetalle)

            Dim C_idscotcabeza As New SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            C_idscotcabeza.Value = Val(TxtIdSCotCabeza.Text)
            cmd.Parameters.Add(C_idscotcabeza)

            Dim C_idscotcabezaprov As New SqlParameter("@IdSCotCabezaProv", SqlDbType.BigInt)
            C_idscotcabezaprov.Value = Val(TxtIdSCotCabezaProv.Text)
            cmd.Parameters.Add(C_idscotcabezaprov)

            Dim C_precioDet As New SqlParameter("@precio", SqlDbType.Money)
            C_precioDet.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(C_precioDet)

            Dim C_descdetDet As New SqlParameter("@descdet", SqlDbType.Money)
            C_descdetDet.Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add(C_descdetDet)

            Dim C_subtotDet As New SqlParameter("@subtot", SqlDbType.Money)
            C_subtotDet.Value = CDbl(TxtSubTot.Text)
            cmd.Parameters.Add(C_subtotDet)

            Dim C_idscotdetalleprovact As New SqlParameter("@IdSCotDetalleProvAct", SqlDbType.BigInt)
            C_idscotdetalleprovact.Direction = ParameterDirection.Output
            cmd.Parameters.Add(C_idscotdetalleprovact)

            ' The output id is read only after the call completes. The connection is closed before
            ' the value is read.
            cmd.ExecuteNonQuery()

            Cierra_Coneccion()

            TxtIdSCotDetalleProv.Text = C_idscotdetalleprovact.Value

            ' Closing raises FormClosing, which runs ClearMemory.
            Me.Close()

        Catch ex As Exception
            ' Any failure, whether a bad number in CDbl or an SQL error, lands here. The form
            ' stays open and shows the exception text.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub TxtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio.LostFocus
        ' Zeroing this field makes calcula derive it from the new price instead of overwriting the
        ' price from the old value.
        TxtPrecioImp.Text = 0
        calcula()
    End Sub
    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        calcula()

    End Sub

    Private Sub TxtPrecioImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioImp.LostFocus
        calcula()

    End Sub

    Private Sub calcula()
        Try

            ' A zero here means calcula fills this field from TxtPrecio (mode 1). Otherwise it
            ' derives TxtPrecio back from this field (mode 2).
            If CDbl(TxtPrecioImp.Text) = 0 Then
                TxtPrecioImp.Text = MontoConIGV(TxtPrecio.Text, 0, 1, 0)
            Else
                TxtPrecio.Text = MontoConIGV(TxtPrecioImp.Text, 0, 2, 0)
            End If

            TxtSubTot.Text = ((CDbl(TxtPrecio.Text) * CDbl(TxtCantidad.Text)) - (CDbl(TxtPrecio.Text) * CDbl(TxtCantidad.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")
            ' The total is taken from the discounted subtotal, not from the unit price.
            TxtTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N2")

        Catch ex As Exception

            ' When a field holds non-numeric text, CDbl throws and the message is shown. Fields
            ' already updated before the failure keep their new values.
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim NewVeltevik_Forms_Ayuda As New FormAAyuda
        ' This overwrites the shared key with this form's identifier before the help form opens.
        ' This form copied its own keys at load, so it is unaffected.
        VELTEVIK_LlaveActual = "FormEComprasSCProcPreciosEdit"
        NewVeltevik_Forms_Ayuda.Show()
    End Sub

End Class
