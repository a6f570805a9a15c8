' Edits one detail line of a warehouse outgoing document against its pending balance, then saves
' it through a stored procedure. On load, the shared VELTEVIK_ keys are copied into form fields.
' The text boxes are then reset, save rights are checked for the warehouse type, and the row is
' read. The save button checks the quantity, the warehouse and the stock before Grabar. Grabar
' sends every box and writes the returned detail id back before closing. Option Compare Text makes
' every string comparison below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.Sql
Public Class FormEBodSalidaPCompEdit

    Public MOD_AccionActual As String
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipoBod As String

    Private Sub FormEBodSalidaPCompEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEBodSalidaPCompEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, including the Close at the end of a successful Grabar.
        ClearMemory()

    End Sub


    Private Sub FormEBodSalidaPCompEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The VELTEVIK_ values are copied into form fields here because the bodega and help dialogs
        ' overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual later, and Grabar still needs
        ' MOD_LlaveActual2 as @idbcabeza.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipoBod = VELTEVIK_LlaveActual3

        ' A detail id of zero or non-numeric text makes Llena_Campos skip the query, so the boxes
        ' keep the defaults from Inicia_campos.
        TxtIdBDetalle.Text = VELTEVIK_LlaveActual


        ' Defaults must be set before Llena_Campos overwrites them, and Inicia_Usuario relies on
        ' wtipoBod assigned above.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()


    End Sub

    Private Sub Inicia_campos()

        TxtIdRec.Text = ""
        TxtIdAnalisis.Text = 0
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtCantPpto.Text = 0
        TxtCantEntregado.Text = 0
        TxtCantSaldo.Text = 0
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtTotal.Text = 0
        TxtComentario.Text = ""
        TxtBodega.Text = ""

        ' Because of Option Compare Text, "si" or "SI" also unlocks the price box.
        If Lee_Opciones("EditaPrecBod") = "Si" Then
            TxtPrecio.ReadOnly = False
        Else
            TxtPrecio.ReadOnly = True
        End If

    End Sub

    Private Sub Llena_Campos()

        Dim wreaderl As SqlDataReader = Nothing
        Dim wcommandl As SqlCommand
        Dim wDataSet As DataSet = New DataSet


        ' Val returns 0 for empty or non-numeric text, so no query runs in that case.
        If Val(TxtIdBDetalle.Text) <> 0 Then

            Call Abre_Coneccion(False)
            Try
            wcommandl = New SqlCommand()
            wcommandl.CommandText = "exec TORVEREX_bodsalidapcompdetalle_editar @IdBDetalle"
            wcommandl.Parameters.Add("@IdBDetalle", SqlDbType.BigInt).Value = CLng(Val(TxtIdBDetalle.Text))
            wcommandl.Connection = Conn
            wreaderl = wcommandl.ExecuteReader()

            If wreaderl.Read Then

                ' Null text columns become "" and null numeric columns become 0, so the CDbl calls
                ' below never see an empty string. IdAnalisis alone becomes "", which Val in
                ' Grabar later turns back into 0.
                TxtIdRec.Text = IIf(System.DBNull.Value.Equals(wreaderl("IdRec")) = True, "", wreaderl("IdRec"))
                TxtIdAnalisis.Text = IIf(System.DBNull.Value.Equals(wreaderl("IdAnalisis")) = True, "", wreaderl("IdAnalisis"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(wreaderl("Nombre")) = True, "", wreaderl("Nombre"))
                TxtUnidad.Text = IIf(System.DBNull.Value.Equals(wreaderl("Unidad")) = True, "", wreaderl("Unidad"))
                TxtCantPpto.Text = IIf(System.DBNull.Value.Equals(wreaderl("CantPpto")) = True, 0, wreaderl("CantPpto"))
                TxtCantEntregado.Text = IIf(System.DBNull.Value.Equals(wreaderl("CantEntregado")) = True, 0, wreaderl("CantEntregado"))
                TxtCantSaldo.Text = IIf(System.DBNull.Value.Equals(wreaderl("CantSaldo")) = True, 0, wreaderl("CantSaldo"))
                TxtCantidad.Text = IIf(System.DBNull.Value.Equals(wreaderl("Cantidad")) = True, 0, wreaderl("Cantidad"))
                TxtPrecio.Text = IIf(System.DBNull.Value.Equals(wreaderl("Precio")) = True, 0, wreaderl("Precio"))
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(wreaderl("Total")) = True, 0, wreaderl("Total"))
                TxtComentario.Text = IIf(System.DBNull.Value.Equals(wreaderl("Comentario")) = True, "", wreaderl("Comentario"))
                TxtBodega.Text = IIf(System.DBNull.Value.Equals(wreaderl("Bodega")) = True, "", wreaderl("Bodega"))

                ' Quantities and amounts are reformatted with group separators, for example 1200.5
                ' becomes "1,200.50" under a culture that uses commas. Cantidad keeps four
                ' decimals instead of two.
                TxtCantPpto.Text = CDbl(TxtCantPpto.Text).ToString("N2")
                TxtCantEntregado.Text = CDbl(TxtCantEntregado.Text).ToString("N2")
                TxtCantSaldo.Text = CDbl(TxtCantSaldo.Text).ToString("N2")
                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N4")
                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
                TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")


            End If

            Finally
            ' Reader and connection are released even when the query throws; with no Catch, that
            ' exception reaches the Load handler.
            If wreaderl IsNot Nothing Then wreaderl.Close()
            Call Cierra_Coneccion()
            End Try

        End If

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' CDbl parses the formatted text back, separators included. For example, Cantidad 5
        ' against Saldo 3 stops here before any database work.
        If CDbl(TxtCantidad.Text) > CDbl(TxtCantSaldo.Text) Then
            MsgBox("Cantidad supera el saldo pendiente a entrega.")
            Exit Sub
        End If

        If TxtBodega.Text = "" Then
            MsgBox("Debe agregar bodega.")
            Exit Sub
        End If


        ' Stock is checked last, only after the local checks pass. Any result other than False
        ' lets the save proceed.
        If Chequea_Stock(wtipoBod, Val(TxtIdBDetalle.Text), VELTEVIK_Obra, TxtBodega.Text, TxtIdRec.Text, TxtCantidad.Text) = False Then Exit Sub


        Grabar()

    End Sub

    Private Sub Grabar()

        Try
            Call Abre_Coneccion(False)
            Dim wcommand As SqlCommand = New SqlCommand("TORVEREX_bodsalidapcompdetalle_Grabar", Conn)
            wcommand.CommandType = CommandType.StoredProcedure

            Dim p1 As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            ' A detail id of 0 is sent when the form was opened without one.
            p1.Value = Val(TxtIdBDetalle.Text)
            wcommand.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
            ' The header id comes from the value captured at load time, not from the current
            ' VELTEVIK_LlaveActual2.
            p2.Value = MOD_LlaveActual2
            wcommand.Parameters.Add(p2)

            Dim p3 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            p3.Value = TxtIdRec.Text
            wcommand.Parameters.Add(p3)

            Dim p4 As New SqlParameter("@idanalisis", SqlDbType.BigInt)
            p4.Value = Val(TxtIdAnalisis.Text)
            wcommand.Parameters.Add(p4)

            Dim p5 As New SqlParameter("@cantppto", SqlDbType.Money)
            p5.Value = CDbl(TxtCantPpto.Text)
            wcommand.Parameters.Add(p5)

            Dim p6 As New SqlParameter("@cantentregado", SqlDbType.Money)
            p6.Value = CDbl(TxtCantEntregado.Text)
            wcommand.Parameters.Add(p6)

            Dim p7 As New SqlParameter("@cantidad", SqlDbType.Float)
            p7.Value = CDbl(TxtCantidad.Text)
            wcommand.Parameters.Add(p7)

            Dim p8 As New SqlParameter("@precio", SqlDbType.Money)
            p8.Value = CDbl(TxtPrecio.Text)
            wcommand.Parameters.Add(p8)

            Dim p9 As New SqlParameter("@total", SqlDbType.Money)
            p9.Value = CDbl(TxtTotal.Text)
            wcommand.Parameters.Add(p9)

            Dim p10 As New SqlParameter("@Comentario", SqlDbType.VarChar, 100)
            p10.Value = TxtComentario.Text
            wcommand.Parameters.Add(p10)

            Dim p11 As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            p11.Value = TxtBodega.Text
            wcommand.Parameters.Add(p11)

            Dim p13 As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            p13.Value = wtipoBod
            wcommand.Parameters.Add(p13)


            ' The procedure returns the id of the detail row it wrote through this output
            ' parameter.
            Dim p15 As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            p15.Direction = ParameterDirection.Output
            wcommand.Parameters.Add(p15)


            wcommand.ExecuteNonQuery()

            ' The returned id is put back in the box before the form closes.
            TxtIdBDetalle.Text = p15.Value

            ' Reached only when ExecuteNonQuery succeeds. On an error the message is shown, the
            ' form stays open with its entries, and Finally closes the connection in both cases.
            Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Call Cierra_Coneccion()
        End Try

    End Sub

    Private Sub Inicia_Usuario()

        Dim wmodulo As String = ""

        ' Indices 3 and 4 share F5, 5 and 6 share F4, and 7 and 8 share F6. A type matching none
        ' leaves wmodulo empty before it is passed to Valida_Usuario.
        If wtipoBod = aTipoBod(0) Then
            wmodulo = "F1"
        ElseIf wtipoBod = aTipoBod(1) Then
            wmodulo = "F2"
        ElseIf wtipoBod = aTipoBod(2) Then
            wmodulo = "F3"
        ElseIf wtipoBod = aTipoBod(3) Then
            wmodulo = "F5"
        ElseIf wtipoBod = aTipoBod(4) Then
            wmodulo = "F5"
        ElseIf wtipoBod = aTipoBod(5) Then
            wmodulo = "F4"
        ElseIf wtipoBod = aTipoBod(6) Then
            wmodulo = "F4"
        ElseIf wtipoBod = aTipoBod(7) Then
            wmodulo = "F6"
        ElseIf wtipoBod = aTipoBod(8) Then
            wmodulo = "F6"
        ElseIf wtipoBod = aTipoBod(9) Then
            wmodulo = "F7"
        ElseIf wtipoBod = aTipoBod(10) Then
            wmodulo = "F8"
        End If

        ' Only the save button is disabled; the form still opens and shows the row read-only in
        ' effect.
        If Valida_Usuario(wmodulo, 3) = False Then ButtonGrabar.Enabled = False

    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus

        ' Recomputes the total whenever the quantity box loses focus, using the price currently
        ' shown.
        Calcula()

    End Sub

    Private Sub Calcula()

        Try

            ' For example, 2.5 times 1,200.00 gives "3,000.0000". Empty or non-numeric text in
            ' either box throws, and the exception text is shown.
            TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)).ToString("N4")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click

        Dim f As New FormBObraBodegas
        ' VELTEVIK_varstr1 is cleared first, so closing the picker without a choice empties TxtBodega.
        ' The save is then refused until a bodega is picked.
        VELTEVIK_varstr1 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        ' The picker receives the current obra as its key in the shared VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = VELTEVIK_Obra

        f.ShowDialog()

        ' The picker is modal, so this line runs only after it closes.
        TxtBodega.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim forma As New FormAAyuda

        ' Help is keyed by this form's name and opened modeless, so the edit form stays usable.
        VELTEVIK_LlaveActual = "FormEBodSalidaPCompEdit"

        forma.Show()

    End Sub

    Private Sub TxtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio.LostFocus

        ' This runs only on leaving the price box, which is editable only when the EditaPrecBod
        ' option is "Si". Calcula reports non-numeric text in a message.
        Calcula()

    End Sub
End Class
