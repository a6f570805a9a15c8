''' <summary>
''' A person's contacts (mpercontactos), asked for and saved or deleted as the person screens do it: the contacts of
''' FormEPersonasM and the contact list (FormBContactos) that the Chile screen, FormEPersonas, opens.
''' </summary>
Module ModuloContactos

    ' Asks for the contact's data, starting from the values given, and saves it (IdContacto 0 = new).
    Public Sub Grabar_Contacto(ByVal xIdPer As Object, ByVal xIdContacto As Object, ByVal xSucursal As Object, ByVal xContacto As String, ByVal xCargo As String, ByVal xTelefono As String,
                                ByVal xTelefono2 As String, ByVal xFax As String, ByVal xCelular As String, ByVal xEMail As String, ByVal xVigente As String, ByVal xNotas As String)
        ' Each prompt is seeded with the value passed in, so the user edits the existing contact
        ' rather than retyping it; only name, position, phone, mobile, email and active state are
        ' asked, while the second phone, fax and notes go to the database unchanged.
        xContacto = InputBox("Contacto", "Contacto", xContacto)
        ' An empty or spaces-only name ends the save with nothing written; this includes a
        ' cancelled box, which returns empty text.
        If xContacto.Trim = "" Then Exit Sub
        xCargo = InputBox("Cargo", "Contacto", xCargo)
        xTelefono = InputBox("Telefono", "Contacto", xTelefono)
        xCelular = InputBox("Celular", "Contacto", xCelular)
        xEMail = InputBox("EMail", "Contacto", xEMail)
        ' An empty current value proposes Si; any answer other than exactly No becomes Si,
        ' including an empty or cancelled answer.
        xVigente = IIf(InputBox("Vigente (Si/No)", "Contacto", IIf(xVigente = "", "Si", xVigente)) = "No", "No", "Si")
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpercontactos_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' Appending "" turns Nothing or DBNull into empty text, which Val reads as 0; Val also
            ' keeps only a leading number, so "12abc" is sent as 12.
            cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(xIdPer & "")
            cmd.Parameters.Add("@sucursal", SqlDbType.BigInt).Value = Val(xSucursal & "")
            cmd.Parameters.Add("@idcontacto", SqlDbType.BigInt).Value = Val(xIdContacto & "")
            ' The size given on each text parameter caps what is sent, so a name longer than 40
            ' characters reaches the procedure cut to 40.
            cmd.Parameters.Add("@contacto", SqlDbType.VarChar, 40).Value = xContacto
            cmd.Parameters.Add("@cargo", SqlDbType.VarChar, 20).Value = xCargo
            cmd.Parameters.Add("@telefono", SqlDbType.VarChar, 15).Value = xTelefono
            cmd.Parameters.Add("@telefono2", SqlDbType.VarChar, 15).Value = xTelefono2
            cmd.Parameters.Add("@fax", SqlDbType.VarChar, 15).Value = xFax
            cmd.Parameters.Add("@celular", SqlDbType.VarChar, 20).Value = xCelular
            cmd.Parameters.Add("@email", SqlDbType.VarChar, 50).Value = xEMail
            cmd.Parameters.Add("@vigente", SqlDbType.Char, 2).Value = xVigente
            cmd.Parameters.Add("@notas", SqlDbType.VarChar, 100).Value = xNotas
            cmd.ExecuteNonQuery()
            ' The connection is closed on the success path and in the handler alike; on failure
            ' the full exception is shown and the caller gets no sign that nothing was saved.
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' Deletes the contact once the user confirms it.
    Public Sub Eliminar_Contacto(ByVal xIdPer As Object, ByVal xIdContacto As Object)
        ' Only an explicit No cancels.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpercontactos_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(xIdPer & "")
            cmd.Parameters.Add("@idcontacto", SqlDbType.BigInt).Value = Val(xIdContacto & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

End Module
