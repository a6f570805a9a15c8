' Splits the remaining quantity (balance) of one consumption detail line across up to six
' area/partida slots, then replaces that line in the database with one new line per filled slot.
' Load reads a pipe-delimited Tag into the text boxes, Inicia_campos blanks the entry row and the
' six slots, and Llena_Campos formats the entry quantity. The user picks an area/partida through a
' modal picker that answers through shared VELTEVIK_ globals, types a quantity, and ButtonRepartir
' copies the entry into the first free slot, lowering TxtSaldo; the ButtonElimina handlers give a
' slot's quantity back. Grabar runs only at a zero balance and does the delete and the inserts in
' one transaction on the shared Conn. Option Compare Text makes the = and <> string tests in this
' file case-insensitive.
Option Compare Text

Public Class FormEMaqRepartir
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Filled only by Llena_Cabeza from the document header row, together with widper, wclasedoc,
    ''' wtipodoc and westadoaprobado; a DBNull column becomes "" or 0 instead.
    ''' </summary>
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public westadoaprobado As String
    ''' <summary>
    ''' Counts accepted ButtonRepartir clicks. Inicia_campos resets it to 0, and the ButtonElimina
    ''' handlers leave it unchanged.
    ''' </summary>
    Public wopcion As Integer

    Private Sub FormEMaqRepartir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEMaqRepartir_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ClearMemory is called on every close, including the Me.Close at the end of a successful
        ' Grabar.
        ClearMemory()
    End Sub

    Private Sub FormEMaqRepartir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The global action is saved on load, because ButtonAyudaAreaPartida overwrites
        ' VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The Tag holds ten "|"-separated fields, indexes 0 to 9: display text, balance, header
        ' id, detail id, det id, area code, area name, partida, partida name and unit price. It is
        ' split again for each field. A Tag with fewer than ten fields throws
        ' IndexOutOfRangeException, and Load stops there.
        txtTodo.Text = Me.Tag.ToString.Split("|")(0)
        ' The balance is parsed with the current culture and redisplayed with N2. Under a culture
        ' like en-US, 1234.5 shows as "1,234.50". Later CType calls reparse it with the same
        ' culture, so the group separator survives the round trip.
        TxtSaldo.Text = CType(Me.Tag.ToString.Split("|")(1), Double).ToString("N2")


        TxtIdCabeza.Text = Me.Tag.ToString.Split("|")(2)
        TxtIdDetalle.Text = Me.Tag.ToString.Split("|")(3)
        TxtIdDet.Text = Me.Tag.ToString.Split("|")(4)
        TxtCodigoArea.Text = Me.Tag.ToString.Split("|")(5)
        TxtNombreArea.Text = Me.Tag.ToString.Split("|")(6)
        txtPartida.Text = Me.Tag.ToString.Split("|")(7)
        TxtNombrePartida.Text = Me.Tag.ToString.Split("|")(8)
        txtpu.Text = Me.Tag.ToString.Split("|")(9)


        ' The whole balance is offered as the starting quantity in TxtCantidad. TxtCantidadAct,
        ' which ButtonRepartir uses, is still blanked by Inicia_campos.
        TxtCantidad.Text = TxtSaldo.Text

        ' Order matters: Inicia_campos sets TxtCantidadAct to 0 first, and Llena_Campos then
        ' reformats that 0 as "0.00".
        Inicia_campos()
        Llena_Campos()

    End Sub

    Private Sub Inicia_campos()


        ' This overwrites the det id just read from Tag index 4.
        TxtIdDet.Text = 0

        ' The "Act" boxes are the entry row. The picker fills its codes, the user types its
        ' quantity, and ButtonRepartir copies the whole row into a slot.
        TxtCantidadAct.Text = 0

        ' An empty area code is how ButtonRepartir recognises a free slot. A quantity of 0 is how
        ' Grabar recognises a slot to skip.
        TxtCodigoAreaAct.Text = ""
        TxtNombreAreaAct.Text = ""
        TxtPartidaAct.Text = ""
        TxtIdDetAct.Text = 0
        TxtNombrePartidaAct.Text = ""


        'Datos de la segunda Area
        TxtCantidad1.Text = 0
        TxtCodigoArea1.Text = ""
        TxtNombreArea1.Text = ""
        TxtPartida1.Text = ""
        TxtIdDet1.Text = 0
        TxtNombrePartida1.Text = ""

        'Datos de la tercera Area
        TxtCantidad2.Text = 0
        TxtCodigoArea2.Text = ""
        TxtNombreArea2.Text = ""
        TxtPartida2.Text = ""
        TxtIdDet2.Text = 0
        TxtNombrePartida2.Text = ""

        'Datos de la cuarta Area
        TxtCantidad3.Text = 0
        TxtCodigoArea3.Text = ""
        TxtNombreArea3.Text = ""
        TxtPartida3.Text = ""
        TxtIdDet3.Text = 0
        TxtNombrePartida3.Text = ""

        'Datos de la quinta Area
        TxtCantidad4.Text = 0
        TxtCodigoArea4.Text = ""
        TxtNombreArea4.Text = ""
        TxtPartida4.Text = ""
        TxtIdDet4.Text = 0
        TxtNombrePartida4.Text = ""

        'Datos de la sexta Area
        TxtCantidad5.Text = 0
        TxtCodigoArea5.Text = ""
        TxtNombreArea5.Text = ""
        TxtPartida5.Text = ""
        TxtIdDet5.Text = 0
        TxtNombrePartida5.Text = ""

        'Datos de la séptima Area
        TxtCantidad6.Text = 0
        TxtCodigoArea6.Text = ""
        TxtNombreArea6.Text = ""
        TxtPartida6.Text = ""
        TxtIdDet6.Text = 0
        TxtNombrePartida6.Text = ""

        wopcion = 0

        ' Saving stays off until ButtonRepartir brings the balance to exactly 0.
        ButtonGrabar.Enabled = False

    End Sub

    Private Sub Llena_Campos()


        ' Conn is opened by Abre_Coneccion here and released by Cierra_Coneccion below. The reader
        ' has to be closed before that.
        Abre_Coneccion(False)


        Dim Cmd As New Data.SqlClient.SqlCommand
        ' The procedure gets the detail id from Tag index 3 and a literal ' ' as its second
        ' argument. AddWithValue sends the id as a string.
        Cmd.CommandText = String.Format("exec TORVEREX_compdocdetalle_editar @IdDetalle,' '")
        Cmd.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        Cmd.Connection = Conn
        Dim Dr As System.Data.SqlClient.SqlDataReader
        Dr = Cmd.ExecuteReader

        ' No column of the returned row is read. Only whether a row exists decides if the reformat
        ' runs.
        If Dr.Read Then

            ' This reformats the value already in the box. After Inicia_campos that turns 0 into
            ' "0.00". With no row, the box keeps "0".
            TxtCantidadAct.Text = CType(TxtCantidadAct.Text, Double).ToString("N2")

        End If

        Dr.Close()
        Cierra_Coneccion()

    End Sub

    Private Sub Llena_Cabeza()

        'Busca datos clase y subclase del documento original

        Abre_Coneccion(False)

        Dim cmd As New Data.SqlClient.SqlCommand

        cmd.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente,@Empresa,@IdCabeza")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        Dim dr As System.Data.SqlClient.SqlDataReader
        dr = cmd.ExecuteReader

        If dr.Read Then

            ' IIf evaluates both branches before choosing one. The string "0" given for a DBNull
            ' IdPer or Cambio is converted implicitly when stored in the Long fields.
            wtipodoc = IIf(System.DBNull.Value.Equals(dr("TipoDoc")) = True, "", dr("TipoDoc"))
            widper = IIf(System.DBNull.Value.Equals(dr("IdPer")) = True, "0", dr("IdPer"))
            wcambio = IIf(System.DBNull.Value.Equals(dr("Cambio")) = True, "0", dr("Cambio"))
            westadoaprobado = IIf(System.DBNull.Value.Equals(dr("EstadoAprobado")) = True, "", dr("EstadoAprobado"))
            wclasedoc = IIf(System.DBNull.Value.Equals(dr("ClaseDoc")) = True, "", dr("ClaseDoc"))

        Else
            ' When no header is found, the five header fields keep whatever values they held
            ' before.
            MsgBox("Error. No encontro Datos del documento.")
        End If

        dr.Close()
        Cierra_Coneccion()


    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click


        ' The ButtonElimina handlers raise the balance without disabling ButtonGrabar, so this
        ' check is what still blocks saving after a slot is removed. The balance is parsed with
        ' the current culture, as elsewhere in this form.
        If CType(TxtSaldo.Text, Double) <> 0 Then

            MsgBox("Saldo debe ser igual a 0")

        Else

            Grabar()

        End If

    End Sub
    ''' <summary>
    ''' The original line is deleted first and the replacement lines are inserted afterwards. Each
    ''' stored procedure call runs on the shared Conn inside one transaction. An exception goes
    ''' to the outer Catch, which rolls back whatever was already written.
    ''' </summary>
    Private Sub Grabar()


        ' IsNumeric("") is False, so a blank slot quantity becomes 0. That keeps the CType calls
        ' below from throwing and makes the slot be skipped.
        If Not IsNumeric(TxtCantidad1.Text) Then TxtCantidad1.Text = 0
        If Not IsNumeric(TxtCantidad2.Text) Then TxtCantidad2.Text = 0
        If Not IsNumeric(TxtCantidad3.Text) Then TxtCantidad3.Text = 0
        If Not IsNumeric(TxtCantidad4.Text) Then TxtCantidad4.Text = 0
        If Not IsNumeric(TxtCantidad5.Text) Then TxtCantidad5.Text = 0
        If Not IsNumeric(TxtCantidad6.Text) Then TxtCantidad6.Text = 0


        ' tr is declared outside the Try so that the Catch can roll it back. It stays Nothing if
        ' opening the connection or BeginTransaction throws.
        Dim tr As Data.SqlClient.SqlTransaction = Nothing
        Try
            Abre_Coneccion(False)
            ' Once Conn has a pending local transaction, SqlClient refuses to run a command on it
            ' unless the command carries that transaction. That is why every command below passes
            ' tr.
            tr = Conn.BeginTransaction()

            ' The original detail is removed first, keyed by TxtIdDetalle (Tag index 3). If that
            ' text cannot convert to bigint, the call throws and nothing is committed.
            Dim sqlcmd As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Eliminar", Conn, tr)
            sqlcmd.CommandType = CommandType.StoredProcedure
            Dim parId As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
            parId.Value = TxtIdDetalle.Text
            sqlcmd.Parameters.Add(parId)
            sqlcmd.ExecuteNonQuery()



            ' Slot 1 is inserted only when its quantity is non-zero. The test works for empty
            ' slots because they hold 0, set by Inicia_campos, the ButtonElimina handlers or the
            ' coercion above.
            If CType(TxtCantidad1.Text, Double) <> 0 Then

                Dim sqlcmd4 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd4.CommandType = CommandType.StoredProcedure


                Dim parId41 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                ' 0 in the detail id asks the procedure for a new row. The output
                ' @IdMConsumoDetAct is declared but never read after execution.
                parId41.Value = 0
                sqlcmd4.Parameters.Add(parId41)

                Dim parId43 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                ' Val reads leading digits and ignores culture, so "" gives 0 and "12abc" gives
                ' 12. The quantities, by contrast, go through CType, which throws on bad text.
                parId43.Value = Val(TxtIdCabeza.Text)
                sqlcmd4.Parameters.Add(parId43)

                Dim parId46 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId46.Value = TxtCodigoArea1.Text
                sqlcmd4.Parameters.Add(parId46)

                Dim parId47 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId47.Value = TxtNombreArea1.Text
                sqlcmd4.Parameters.Add(parId47)

                Dim parId48 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId48.Value = TxtPartida1.Text
                sqlcmd4.Parameters.Add(parId48)

                Dim parId49 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId49.Value = TxtNombrePartida1.Text
                sqlcmd4.Parameters.Add(parId49)

                Dim parId42 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                ' This is the budget det id that the picker returned into TxtIdDetAct and that
                ' ButtonRepartir copied into the slot.
                parId42.Value = Val(TxtIdDet1.Text)
                sqlcmd4.Parameters.Add(parId42)


                Dim parId44 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId44.Value = CType(TxtCantidad1.Text, Double)
                sqlcmd4.Parameters.Add(parId44)

                Dim parId441 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                ' TotalArea is the quantity times the unit price from Tag index 9, for example 2.5
                ' × 40 = 100. A non-numeric txtpu throws InvalidCastException, and the Catch then
                ' rolls back the delete.
                parId441.Value = CType(TxtCantidad1.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd4.Parameters.Add(parId441)

                Dim parId45 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId45.Direction = ParameterDirection.Output
                sqlcmd4.Parameters.Add(parId45)

                sqlcmd4.ExecuteNonQuery()


            End If

            ' Slot 2 builds the same insert as slot 1, reading its own row of boxes.
            If CType(TxtCantidad2.Text, Double) <> 0 Then

                Dim sqlcmd5 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd5.CommandType = CommandType.StoredProcedure


                Dim parId51 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                parId51.Value = 0
                sqlcmd5.Parameters.Add(parId51)

                Dim parId53 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                parId53.Value = Val(TxtIdCabeza.Text)
                sqlcmd5.Parameters.Add(parId53)

                Dim parId56 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId56.Value = TxtCodigoArea2.Text
                sqlcmd5.Parameters.Add(parId56)

                Dim parId57 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId57.Value = TxtNombreArea2.Text
                sqlcmd5.Parameters.Add(parId57)

                Dim parId58 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId58.Value = TxtPartida2.Text
                sqlcmd5.Parameters.Add(parId58)

                Dim parId59 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId59.Value = TxtNombrePartida2.Text
                sqlcmd5.Parameters.Add(parId59)


                Dim parId52 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                parId52.Value = Val(TxtIdDet2.Text)
                sqlcmd5.Parameters.Add(parId52)

                Dim parId54 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId54.Value = CType(TxtCantidad2.Text, Double)
                sqlcmd5.Parameters.Add(parId54)

                Dim parId541 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                parId541.Value = CType(TxtCantidad2.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd5.Parameters.Add(parId541)

                Dim parId55 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId55.Direction = ParameterDirection.Output
                sqlcmd5.Parameters.Add(parId55)

                sqlcmd5.ExecuteNonQuery()

            End If

            ' Slot 3 builds the same insert, from its own row of boxes.
            If CType(TxtCantidad3.Text, Double) <> 0 Then


                Dim sqlcmd6 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd6.CommandType = CommandType.StoredProcedure


                Dim parId61 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                parId61.Value = 0
                sqlcmd6.Parameters.Add(parId61)

                Dim parId63 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                parId63.Value = Val(TxtIdCabeza.Text)
                sqlcmd6.Parameters.Add(parId63)

                Dim parId66 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId66.Value = TxtCodigoArea3.Text
                sqlcmd6.Parameters.Add(parId66)

                Dim parId67 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId67.Value = TxtNombreArea3.Text
                sqlcmd6.Parameters.Add(parId67)

                Dim parId68 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId68.Value = TxtPartida3.Text
                sqlcmd6.Parameters.Add(parId68)

                Dim parId69 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId69.Value = TxtNombrePartida3.Text
                sqlcmd6.Parameters.Add(parId69)

                Dim parId62 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                parId62.Value = Val(TxtIdDet3.Text)
                sqlcmd6.Parameters.Add(parId62)


                Dim parId64 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId64.Value = CType(TxtCantidad3.Text, Double)
                sqlcmd6.Parameters.Add(parId64)

                Dim parId641 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                parId641.Value = CType(TxtCantidad3.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd6.Parameters.Add(parId641)

                Dim parId65 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId65.Direction = ParameterDirection.Output
                sqlcmd6.Parameters.Add(parId65)

                sqlcmd6.ExecuteNonQuery()

            End If

            ' Slot 4 builds the same insert, from its own row of boxes.
            If CType(TxtCantidad4.Text, Double) <> 0 Then

                Dim sqlcmd7 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd7.CommandType = CommandType.StoredProcedure


                Dim parId71 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                parId71.Value = 0
                sqlcmd7.Parameters.Add(parId71)

                Dim parId73 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                parId73.Value = Val(TxtIdCabeza.Text)
                sqlcmd7.Parameters.Add(parId73)

                Dim parId76 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId76.Value = TxtCodigoArea4.Text
                sqlcmd7.Parameters.Add(parId76)

                Dim parId77 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId77.Value = TxtNombreArea4.Text
                sqlcmd7.Parameters.Add(parId77)

                Dim parId78 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId78.Value = TxtPartida4.Text
                sqlcmd7.Parameters.Add(parId78)

                Dim parId79 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId79.Value = TxtNombrePartida4.Text
                sqlcmd7.Parameters.Add(parId79)

                Dim parId72 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                parId72.Value = Val(TxtIdDet4.Text)
                sqlcmd7.Parameters.Add(parId72)


                Dim parId74 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId74.Value = CType(TxtCantidad4.Text, Double)
                sqlcmd7.Parameters.Add(parId74)

                Dim parId741 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                parId741.Value = CType(TxtCantidad4.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd7.Parameters.Add(parId741)

                Dim parId75 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId75.Direction = ParameterDirection.Output
                sqlcmd7.Parameters.Add(parId75)

                sqlcmd7.ExecuteNonQuery()

            End If

            ' Slot 5 builds the same insert, from its own row of boxes.
            If CType(TxtCantidad5.Text, Double) <> 0 Then

                Dim sqlcmd8 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd8.CommandType = CommandType.StoredProcedure


                Dim parId81 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                parId81.Value = 0
                sqlcmd8.Parameters.Add(parId81)

                Dim parId83 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                parId83.Value = Val(TxtIdCabeza.Text)
                sqlcmd8.Parameters.Add(parId83)

                Dim parId86 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId86.Value = TxtCodigoArea5.Text
                sqlcmd8.Parameters.Add(parId86)

                Dim parId87 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId87.Value = TxtNombreArea5.Text
                sqlcmd8.Parameters.Add(parId87)

                Dim parId88 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId88.Value = TxtPartida5.Text
                sqlcmd8.Parameters.Add(parId88)

                Dim parId89 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId89.Value = TxtNombrePartida5.Text
                sqlcmd8.Parameters.Add(parId89)

                Dim parId82 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                parId82.Value = Val(TxtIdDet5.Text)
                sqlcmd8.Parameters.Add(parId82)


                Dim parId84 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId84.Value = CType(TxtCantidad5.Text, Double)
                sqlcmd8.Parameters.Add(parId84)

                Dim parId841 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                parId841.Value = CType(TxtCantidad5.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd8.Parameters.Add(parId841)

                Dim parId85 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId85.Direction = ParameterDirection.Output
                sqlcmd8.Parameters.Add(parId85)

                sqlcmd8.ExecuteNonQuery()

            End If


            ' Slot 6 builds the same insert. This slot may hold the entry plus the remaining
            ' balance that ButtonRepartir folded into it.
            If CType(TxtCantidad6.Text, Double) <> 0 Then


                Dim sqlcmd9 As New Data.SqlClient.SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn, tr)
                sqlcmd9.CommandType = CommandType.StoredProcedure


                Dim parId91 As New Data.SqlClient.SqlParameter("@IdMConsumoDet", SqlDbType.BigInt)
                parId91.Value = 0
                sqlcmd9.Parameters.Add(parId91)

                Dim parId93 As New Data.SqlClient.SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                parId93.Value = Val(TxtIdCabeza.Text)
                sqlcmd9.Parameters.Add(parId93)

                Dim parId96 As New Data.SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                parId96.Value = TxtCodigoArea6.Text
                sqlcmd9.Parameters.Add(parId96)

                Dim parId97 As New Data.SqlClient.SqlParameter("@NombreArea", SqlDbType.VarChar, 50)
                parId97.Value = TxtNombreArea6.Text
                sqlcmd9.Parameters.Add(parId97)

                Dim parId98 As New Data.SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                parId98.Value = TxtPartida6.Text
                sqlcmd9.Parameters.Add(parId98)

                Dim parId99 As New Data.SqlClient.SqlParameter("@NombrePartida", SqlDbType.VarChar, 100)
                parId99.Value = TxtNombrePartida6.Text
                sqlcmd9.Parameters.Add(parId99)

                Dim parId92 As New Data.SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                parId92.Value = Val(TxtIdDet6.Text)
                sqlcmd9.Parameters.Add(parId92)

                Dim parId94 As New Data.SqlClient.SqlParameter("@Cantidad", SqlDbType.Money)
                parId94.Value = CType(TxtCantidad6.Text, Double)
                sqlcmd9.Parameters.Add(parId94)

                Dim parId941 As New Data.SqlClient.SqlParameter("@TotalArea", SqlDbType.Money)
                parId941.Value = CType(TxtCantidad6.Text, Double) * CType(txtpu.Text, Double)
                sqlcmd9.Parameters.Add(parId941)

                Dim parId95 As New Data.SqlClient.SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
                parId95.Direction = ParameterDirection.Output
                sqlcmd9.Parameters.Add(parId95)

                sqlcmd9.ExecuteNonQuery()


            End If

            Dim sqlcmd1 As New Data.SqlClient.SqlCommand("TORVEREX_maqconsumodet_Eliminar", Conn)
            sqlcmd1.CommandType = CommandType.StoredProcedure
            Dim parId1 As New Data.SqlClient.SqlParameter("@idMConsumodet", SqlDbType.BigInt)
            parId1.Value = TxtIdDetalle.Text
            sqlcmd1.Parameters.Add(parId1)
            Try
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' Commit makes the delete and all inserts durable together. An exception anywhere
            ' before this point leaves the database as it was.
            tr.Commit()
            MsgBox("Se realizo distribución de Consumo, Debe Actualizar Avance de Obra")

            Cierra_Coneccion()

            ' The form closes only on success. After a failure it stays open with the slots
            ' unchanged, so the user can try again.
            Me.Close()

        Catch ex As Exception
            ' After Commit or Rollback, tr.Connection is Nothing. An exception thrown after
            ' Commit, for example by Cierra_Coneccion, therefore does not attempt a second
            ' rollback.
            If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click

        ' The picker is created up front but shown only after the work's budget id has been found.
        Dim vp As New FormBAreaPartidaRec2
        Dim wnumobra As Long
        Abre_Coneccion(False)

        Dim cmd As New Data.SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmd.Connection = Conn
        Dim dr As System.Data.SqlClient.SqlDataReader
        dr = cmd.ExecuteReader

        If dr.Read Then


            ' wnumobra is the work's IdPptoTrabajo, or 0 when the column is DBNull. It selects the
            ' list shown in the picker and is used for the closed-partida check and both name
            ' lookups.
            wnumobra = IIf(System.DBNull.Value.Equals(dr("IdPptoTrabajo")) = True, "0", dr("IdPptoTrabajo"))


            dr.Close()
            Cierra_Coneccion()
        Else
            dr.Close()
            Cierra_Coneccion()

            ' Without a matching work the picker is never shown, and the entry row keeps its
            ' previous values.
            MsgBox("No encontro Obra.")
            Exit Sub

        End If

        ' The shared VELTEVIK_ variables are the return channel from the picker. Clearing them first
        ' means a cancelled pick leaves empty codes and 0 rather than a value from an earlier use.
        VELTEVIK_varstr1 = "" 'para devolver codigo del area
        VELTEVIK_varstr2 = "" 'para devolver codigo de la partida
        VELTEVIK_varnum1 = 0  'para devolver el id det de la partida delpresupuesto original

        ' The picker reads VELTEVIK_LlaveActual to know which list to present.
        VELTEVIK_LlaveActual = wnumobra     'para saber que lista trabajar
        ' VELTEVIK_AccionActual is global; the value it held when this form loaded was copied to
        ' MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar"

        ' ShowDialog blocks until the picker closes. Its answers are only in the globals cleared
        ' above.
        vp.ShowDialog()

        TxtCodigoAreaAct.Text = VELTEVIK_varstr1
        TxtPartidaAct.Text = VELTEVIK_varstr2
        TxtIdDetAct.Text = VELTEVIK_varnum1


        ' When the partida check returns False, the picked codes and det id are blanked. An empty
        ' area code then makes ButtonRepartir refuse the entry.
        If CHEQUEA_ASIGNA_PARTIDAS(wnumobra, TxtPartidaAct.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoAreaAct.Text = ""
            TxtPartidaAct.Text = ""
            TxtIdDetAct.Text = 0
        End If

        ' Both names are looked up after the check, so a rejected pick is looked up with blank
        ' codes and a det id of 0.
        TxtNombreAreaAct.Text = Nombre_de_Area(wnumobra, TxtCodigoAreaAct.Text)

        TxtNombrePartidaAct.Text = Nombre_de_Partida(wnumobra, TxtIdDetAct.Text)

    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure shows a message and leaves every slot and the
    ''' balance untouched.
    ''' </summary>
    Private Sub ButtonRepartir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartir.Click

        'Verifica que se haya elegido Area/Partida
        If TxtCodigoAreaAct.Text = "" Then
            MsgBox("Debe especificar Area/Partida")
            Exit Sub
        End If

        'Verifica que haya contenido en el campo cantidad
        If Not IsNumeric(TxtCantidadAct.Text) Then
            MsgBox("Debe especificar Cantidad valida")
            Exit Sub
        End If

        'Verifica que la cantidad sea distinta de 0
        If CType(TxtCantidadAct.Text, Double) = 0 Then
            MsgBox("Debe especificar Cantidad distinta de 0")
            Exit Sub
        End If

        ' Only amounts above the current balance are rejected. A negative quantity passes this
        ' check.
        If CType(TxtCantidadAct.Text, Double) > CType(TxtSaldo.Text, Double) Then
            MsgBox("Cantidad no puede ser mayor que Saldo.")
            Exit Sub
        End If

        wopcion = wopcion + 1

        ' The first slot whose area code is empty receives the entry, so a slot freed by its
        ' ButtonElimina handler is filled again before later ones. For example, with a balance of
        ' 10, entering 4 fills slot 1 and leaves 6. Entering 6 then fills slot 2 and leaves 0.
        If TxtCodigoArea1.Text = "" Then

            TxtCantidad1.Text = CType(TxtCantidadAct.Text, Double)
            TxtCodigoArea1.Text = TxtCodigoAreaAct.Text
            TxtNombreArea1.Text = TxtNombreAreaAct.Text
            TxtPartida1.Text = TxtPartidaAct.Text
            TxtIdDet1.Text = TxtIdDetAct.Text
            TxtNombrePartida1.Text = TxtNombrePartidaAct.Text

            ' The new balance is written back as text by Double-to-String conversion, so it loses
            ' the N2 format set in Load.
            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad1.Text, Double)

        ElseIf TxtCodigoArea2.Text = "" Then

            TxtCantidad2.Text = CType(TxtCantidadAct.Text, Double)
            TxtCodigoArea2.Text = TxtCodigoAreaAct.Text
            TxtNombreArea2.Text = TxtNombreAreaAct.Text
            TxtPartida2.Text = TxtPartidaAct.Text
            TxtIdDet2.Text = TxtIdDetAct.Text
            TxtNombrePartida2.Text = TxtNombrePartidaAct.Text

            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad2.Text, Double)

        ElseIf TxtCodigoArea3.Text = "" Then

            TxtCantidad3.Text = CType(TxtCantidadAct.Text, Double)
            TxtCodigoArea3.Text = TxtCodigoAreaAct.Text
            TxtNombreArea3.Text = TxtNombreAreaAct.Text
            TxtPartida3.Text = TxtPartidaAct.Text
            TxtIdDet3.Text = TxtIdDetAct.Text
            TxtNombrePartida3.Text = TxtNombrePartidaAct.Text

            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad3.Text, Double)

        ElseIf TxtCodigoArea4.Text = "" Then

            TxtCantidad4.Text = CType(TxtCantidadAct.Text, Double)
            TxtCodigoArea4.Text = TxtCodigoAreaAct.Text
            TxtNombreArea4.Text = TxtNombreAreaAct.Text
            TxtPartida4.Text = TxtPartidaAct.Text
            TxtIdDet4.Text = TxtIdDetAct.Text
            TxtNombrePartida4.Text = TxtNombrePartidaAct.Text

            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad4.Text, Double)

        ElseIf TxtCodigoArea5.Text = "" Then

            TxtCantidad5.Text = CType(TxtCantidadAct.Text, Double)
            TxtCodigoArea5.Text = TxtCodigoAreaAct.Text
            TxtNombreArea5.Text = TxtNombreAreaAct.Text
            TxtPartida5.Text = TxtPartidaAct.Text
            TxtIdDet5.Text = TxtIdDetAct.Text
            TxtNombrePartida5.Text = TxtNombrePartidaAct.Text

            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad5.Text, Double)

        ElseIf TxtCodigoArea6.Text = "" Then

            ' Slot 6 is the last one, so it absorbs whatever balance remains besides the typed
            ' quantity.
            If CType(TxtSaldo.Text, Double) <> 0 Then
                MsgBox("A esta Area/Partida se sumara el saldo pendiente de repartir. Si necesita mas areas/partidas para repartir, repita el proceso con esta ultima que acumulara el saldo.")
            End If

            ' For example, with a balance of 5 and an entry of 2, slot 6 receives 7.
            TxtCantidad6.Text = CType(CType(TxtCantidadAct.Text, Double) + CType(TxtSaldo.Text, Double), Double)
            TxtCodigoArea6.Text = TxtCodigoAreaAct.Text
            TxtNombreArea6.Text = TxtNombreAreaAct.Text
            TxtPartida6.Text = TxtPartidaAct.Text
            TxtIdDet6.Text = TxtIdDetAct.Text
            TxtNombrePartida6.Text = TxtNombrePartidaAct.Text

            ' Once slot 6 is taken no further entries are possible. Any ButtonElimina handler
            ' re-enables the button.
            ButtonRepartir.Enabled = False

            TxtSaldo.Text = CType(TxtSaldo.Text, Double) - CType(TxtCantidad6.Text, Double)

        End If

        ' This is an exact Double comparison. A residue left by decimal fractions, such as 0.3 −
        ' 0.1 − 0.2, which is about −2.8E-17, is not 0, so saving stays disabled.
        If CType(TxtSaldo.Text, Double) = 0 Then
            ButtonGrabar.Enabled = True
        Else
            ButtonGrabar.Enabled = False
        End If

    End Sub


    Private Sub ButtonElimina1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina1.Click

        ' The slot's quantity goes back into the balance before the slot is blanked. Removing an
        ' already empty slot adds 0.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad1.Text, Double)
        ' The slot becomes free again, so ButtonRepartir can refill it even after slot 6 had
        ' disabled the button.
        ButtonRepartir.Enabled = True
        ' Setting 0 instead of blank keeps the later CType calls on this box from throwing.
        TxtCantidad1.Text = 0
        TxtCodigoArea1.Text = ""
        TxtNombreArea1.Text = ""
        TxtPartida1.Text = ""
        TxtIdDet1.Text = 0
        TxtNombrePartida1.Text = ""
    End Sub

    Private Sub ButtonElimina2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina2.Click

        ' This handler does the same for slot 2: it returns the quantity to the balance, then
        ' frees the slot.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad2.Text, Double)
        ButtonRepartir.Enabled = True
        TxtCantidad2.Text = 0
        TxtCodigoArea2.Text = ""
        TxtNombreArea2.Text = ""
        TxtPartida2.Text = ""
        TxtIdDet2.Text = 0
        TxtNombrePartida2.Text = ""
    End Sub

    Private Sub ButtonElimina3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina3.Click

        ' This handler does the same for slot 3.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad3.Text, Double)
        ButtonRepartir.Enabled = True
        TxtCantidad3.Text = 0
        TxtCodigoArea3.Text = ""
        TxtNombreArea3.Text = ""
        TxtPartida3.Text = ""
        TxtIdDet3.Text = 0
        TxtNombrePartida3.Text = ""
    End Sub

    Private Sub ButtonElimina4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina4.Click

        ' This handler does the same for slot 4.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad4.Text, Double)
        ButtonRepartir.Enabled = True
        TxtCantidad4.Text = 0
        TxtCodigoArea4.Text = ""
        TxtNombreArea4.Text = ""
        TxtPartida4.Text = ""
        TxtIdDet4.Text = 0
        TxtNombrePartida4.Text = ""
    End Sub

    Private Sub ButtonElimina5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina5.Click

        ' This handler does the same for slot 5.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad5.Text, Double)
        ButtonRepartir.Enabled = True
        TxtCantidad5.Text = 0
        TxtCodigoArea5.Text = ""
        TxtNombreArea5.Text = ""
        TxtPartida5.Text = ""
        TxtIdDet5.Text = 0
        TxtNombrePartida5.Text = ""
    End Sub

    Private Sub ButtonElimina6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina6.Click

        ' Removing slot 6 gives back its whole amount, including any balance folded into it when
        ' it was filled.
        TxtSaldo.Text = CType(TxtSaldo.Text, Double) + CType(TxtCantidad6.Text, Double)
        ButtonRepartir.Enabled = True
        TxtCantidad6.Text = 0
        TxtCodigoArea6.Text = ""
        TxtNombreArea6.Text = ""
        TxtPartida6.Text = ""
        TxtIdDet6.Text = 0
        TxtNombrePartida6.Text = ""

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim MenuF As New FormAAyuda
        ' The help form reads VELTEVIK_LlaveActual to know which form it belongs to.
        ModuloConstructor.VELTEVIK_LlaveActual = "FormEMaqRepartir"
        ' Show is modeless, so this form stays usable while help is open.
        MenuF.Show()

    End Sub

End Class
