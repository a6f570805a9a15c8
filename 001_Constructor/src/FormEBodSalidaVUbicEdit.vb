' Edits one detail line identified by a numeric id. On load it copies its keys and warehouse type
' from global variables, zeroes the fields, enables or disables saving by user permission, and
' fills the fields through a stored-procedure query. Leaving the quantity or price box
' recalculates the total. Saving checks the quantity against the balance and a stock check, then
' sends every field to a save procedure, writes the returned id back and closes the form. Option
' Compare Text makes every string "=" here case-insensitive, including the option and
' warehouse-type tests.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEBodSalidaVUbicEdit
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public MOD_LlaveActual2
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipoBod As String
    ''' <summary>
    ''' Both are only passed on to Chequea_Stock before a save.
    ''' </summary>
    Public widrec As String
    Public wbodega As String

    Private Sub FormEBodSalidaVUbicEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormEBodSalidaVUbicEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also runs after a successful save, because Grabar ends with Me.Close.
        ClearMemory()
    End Sub
    Private Sub FormEBodSalidaVUbicEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The globals are copied once here, so later changes to them, such as the help button
        ' overwriting VELTEVIK_LlaveActual, do not change this form's keys.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipoBod = VELTEVIK_LlaveActual3
        widrec = VELTEVIK_LlaveActual4
        wbodega = VELTEVIK_LlaveActual5
        TxtIdBDetalle.Text = VELTEVIK_LlaveActual

        ' Order matters: fields are zeroed first, so they still show zeros when Llena_Campos loads
        ' nothing.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()


    End Sub
    Private Sub Inicia_campos()
        TxtGrupoUbic.Text = ""
        TxtUbicacion.Text = ""

        TxtCantPpto.Text = 0
        TxtCantEntregado.Text = 0
        TxtCantSaldo.Text = 0
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtTotal.Text = 0

        ' Because comparison is text-based, "si" or "SI" also unlocks the price. Any other
        ' returned value keeps it read-only.
        If Lee_Opciones("EditaPrecBod") = "Si" Then
            TxtPrecio.ReadOnly = False
        Else
            TxtPrecio.ReadOnly = True
        End If

    End Sub
    Private Sub Llena_Campos()
        Dim ds = New DataSet
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        ' An id that is zero or not numeric (Val gives 0) loads nothing, and the zeros set earlier
        ' stay.
        If Val(TxtIdBDetalle.Text) = 0 Then Exit Sub

        Abre_Coneccion(False)

        cmd = New SqlCommand()

        cmd.CommandText = "exec TORVEREX_bodsalidavubicdetalle_editar @IdBDetalle"
        cmd.Parameters.AddWithValue("@IdBDetalle", CLng(Val(TxtIdBDetalle.Text)))

        cmd.Connection = Conn


        Try
        dr = cmd.ExecuteReader


        ' Only the first row returned is used. With no row, the fields keep their zeros.
        If dr.Read = True Then

            ' Null text columns become empty strings and null numeric columns become 0.
            TxtGrupoUbic.Text = IIf(System.DBNull.Value.Equals(dr("GrupoUbic")) = True, "", dr("GrupoUbic"))
            TxtUbicacion.Text = IIf(System.DBNull.Value.Equals(dr("Ubicacion")) = True, "", dr("Ubicacion"))
            TxtCantPpto.Text = IIf(System.DBNull.Value.Equals(dr("CantPpto")) = True, 0, dr("CantPpto"))
            TxtCantEntregado.Text = IIf(System.DBNull.Value.Equals(dr("CantEntregado")) = True, 0, dr("CantEntregado"))
            TxtCantSaldo.Text = IIf(System.DBNull.Value.Equals(dr("CantSaldo")) = True, 0, dr("CantSaldo"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(dr("Cantidad")) = True, 0, dr("Cantidad"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(dr("Precio")) = True, 0, dr("Precio"))
            TxtTotal.Text = IIf(System.DBNull.Value.Equals(dr("Total")) = True, 0, dr("Total"))

            ' Null numeric fields were read as 0 above. Quantities show 4
            ' decimals, price and total show 2.
            TxtCantPpto.Text = CDbl(TxtCantPpto.Text).ToString("N4")
            TxtCantEntregado.Text = CDbl(TxtCantEntregado.Text).ToString("N4")
            TxtCantSaldo.Text = CDbl(TxtCantSaldo.Text).ToString("N4")
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N4")
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

        End If

        Finally
            ' Runs whether or not reading fails; an exception then passes on to the Load handler.
            If dr IsNot Nothing Then dr.Close()
            Cierra_Coneccion()
        End Try
    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The quantity may equal the balance but not exceed it. For example, a balance of 10.0000
        ' with a quantity of 12 shows the message and nothing is saved.
        If CDbl(TxtCantidad.Text) > CDbl(TxtCantSaldo.Text) Then
            MsgBox("Cantidad supera al saldo entregado.")
            Exit Sub
        End If

        ' A False result from the stock check cancels the save without calling Grabar.
        If Not Chequea_Stock(wtipoBod, CLng(Val(TxtIdBDetalle.Text)), VELTEVIK_Obra, wbodega, widrec, CDbl(TxtCantidad.Text)) Then Exit Sub

        Grabar()

    End Sub
    Private Sub Grabar()

        Try

            Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_bodsalidavubicdetalle_Grabar", Conn)

            cmd.CommandType = CommandType.StoredProcedure


            Dim prmIdBDetalle As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            ' Val reads the id text; non-numeric text is sent as 0.
            prmIdBDetalle.Value = Val(TxtIdBDetalle.Text)
            cmd.Parameters.Add(prmIdBDetalle)
            '--------------------
            Dim prmidbcabeza As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
            prmidbcabeza.Value = MOD_LlaveActual2
            cmd.Parameters.Add(prmidbcabeza)
            '--------------------
            Dim prmGrupoUbic As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            prmGrupoUbic.Value = TxtGrupoUbic.Text
            cmd.Parameters.Add(prmGrupoUbic)
            '--------------------
            Dim prmUbicacion As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            prmUbicacion.Value = TxtUbicacion.Text
            cmd.Parameters.Add(prmUbicacion)
            '--------------------
            Dim prmCantPpto As New SqlParameter("@cantppto", SqlDbType.Money)
            ' CDbl parses the formatted text back, such as "1,234.5000", using the current
            ' culture's separators.
            prmCantPpto.Value = CDbl(TxtCantPpto.Text)
            cmd.Parameters.Add(prmCantPpto)
            '--------------------
            Dim prmCantEntregado As New SqlParameter("@cantentregado", SqlDbType.Money)
            prmCantEntregado.Value = CDbl(TxtCantEntregado.Text)
            cmd.Parameters.Add(prmCantEntregado)
            '--------------------
            Dim prmCantidad As New SqlParameter("@cantidad", SqlDbType.Float)
            prmCantidad.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(prmCantidad)
            '--------------------
            Dim prmPrecio As New SqlParameter("@precio", SqlDbType.Money)
            prmPrecio.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(prmPrecio)
            '--------------------
            Dim prmTotal As New SqlParameter("@total", SqlDbType.Money)
            prmTotal.Value = CDbl(TxtTotal.Text)
            cmd.Parameters.Add(prmTotal)
            '--------------------
            Dim prmTipobod As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            prmTipobod.Value = wtipoBod
            cmd.Parameters.Add(prmTipobod)
            '--------------------
            Dim prmIdBDetalleAct As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            ' The procedure's output id is copied into TxtIdBDetalle before the form closes.
            prmIdBDetalleAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(prmIdBDetalleAct)
            '--------------------

            cmd.ExecuteReader()

            Cierra_Coneccion()

            TxtIdBDetalle.Text = prmIdBDetalleAct.Value
            Me.Close()


        Catch ex As Exception

            Cierra_Coneccion()
            MsgBox(ex.ToString)

        End Try

    End Sub
    Private Sub Inicia_Usuario()

        Dim vparam As String = ""


        ' Entries 3 and 4, 5 and 6, and 7 and 8 of aTipoBod share one code each. When no entry
        ' matches, vparam stays as initialised.
        If wtipoBod = aTipoBod(0) Then
            vparam = "F1"
        ElseIf wtipoBod = aTipoBod(1) Then
            vparam = "F2"
        ElseIf wtipoBod = aTipoBod(2) Then
            vparam = "F3"
        ElseIf wtipoBod = aTipoBod(3) Then
            vparam = "F5"
        ElseIf wtipoBod = aTipoBod(4) Then
            vparam = "F5"
        ElseIf wtipoBod = aTipoBod(5) Then
            vparam = "F4"
        ElseIf wtipoBod = aTipoBod(6) Then
            vparam = "F4"
        ElseIf wtipoBod = aTipoBod(7) Then
            vparam = "F6"
        ElseIf wtipoBod = aTipoBod(8) Then
            vparam = "F6"
        ElseIf wtipoBod = aTipoBod(9) Then
            vparam = "F7"
        ElseIf wtipoBod = aTipoBod(10) Then
            vparam = "F8"
        End If

        ' A False result only disables saving; the fields are still loaded and shown.
        If Not Valida_Usuario(vparam, 3) Then
            ButtonGrabar.Enabled = False
        End If

    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub
    Private Sub Calcula()
        Try

            ' Example: quantity 2.5 and price 4 give "10.0000". Here the total gets four decimals,
            ' while loading shows two. Non-numeric text makes CDbl throw; the message is shown and
            ' the total keeps its old value.
            TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)).ToString("N4")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The global is overwritten before the help form opens. The help form is shown modelessly,
        ' and this form has already copied its keys.
        VELTEVIK_LlaveActual = "FormEBodSalidaVUbicEdit"
        f.Show()
    End Sub
    Private Sub TxtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio.LostFocus
        ' Calcula writes the formatted product and reports non-numeric text in a message.
        Calcula()
    End Sub
End Class
