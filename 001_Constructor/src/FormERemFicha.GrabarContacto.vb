' Saves one contact record for the form through a stored procedure on the shared connection Conn.
' GrabarContacto opens the connection and maps onto typed parameters the form's text boxes, its
' iCont and vCont fields, and VELTEVIK_Cliente and VELTEVIK_Empresa. It then runs the procedure
' and closes the connection. Any exception is shown to the user in a message box rather than
' passed to the caller.
Imports System.Data.SqlClient


Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    Private Sub GrabarContacto()
        Try

            ' This must come before the command is built, since the command is bound to Conn,
            ' which this call opens.
            Call Abre_Coneccion(False)

            Dim comando As SqlClient.SqlCommand

            comando = New SqlClient.SqlCommand("TORVEREX_mpercontactos_Grabar", Conn)
            comando.CommandType = CommandType.StoredProcedure

            Dim cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            comando.Parameters.Add(cliente)

            Dim empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            comando.Parameters.Add(empresa)

            Dim idper As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            ' Val reads only the leading number in the text, so an empty box gives 0 and "123x"
            ' gives 123, with no conversion error.
            idper.Value = Val(TxtIdPer.Text)
            comando.Parameters.Add(idper)

            Dim sucursal As New SqlClient.SqlParameter("@sucursal", SqlDbType.BigInt)
            ' The branch and contact id also go through Val, so a blank value reaches the
            ' procedure as 0.
            sucursal.Value = Val(iContSucursal)
            comando.Parameters.Add(sucursal)

            Dim idcontacto As New SqlClient.SqlParameter("@idcontacto", SqlDbType.BigInt)
            idcontacto.Value = Val(iContIdContacto)
            comando.Parameters.Add(idcontacto)

            ' The declared size caps what SqlClient sends, so a contact name longer than 40
            ' characters is cut to 40 rather than rejected.
            Dim contacto As New SqlClient.SqlParameter("@contacto", SqlDbType.VarChar, 40)
            contacto.Value = vContContacto
            comando.Parameters.Add(contacto)

            Dim cargo As New SqlClient.SqlParameter("@cargo", SqlDbType.VarChar, 20)
            cargo.Value = vContCargo
            comando.Parameters.Add(cargo)

            Dim telefono As New SqlClient.SqlParameter("@telefono", SqlDbType.VarChar, 15)
            telefono.Value = TxtTelefono.Text
            comando.Parameters.Add(telefono)

            Dim telefono2 As New SqlClient.SqlParameter("@telefono2", SqlDbType.VarChar, 15)
            telefono2.Value = TxtTelefono2.Text
            comando.Parameters.Add(telefono2)

            Dim fax As New SqlClient.SqlParameter("@fax", SqlDbType.VarChar, 15)
            fax.Value = vContFax
            comando.Parameters.Add(fax)

            Dim celular As New SqlClient.SqlParameter("@celular", SqlDbType.VarChar, 20)
            celular.Value = TxtCelular.Text
            comando.Parameters.Add(celular)

            Dim email As New SqlClient.SqlParameter("@email", SqlDbType.VarChar, 50)
            email.Value = TxtEmail.Text
            comando.Parameters.Add(email)

            ' Char is fixed length, so a one-character value is padded to two by the server.
            Dim vigente As New SqlClient.SqlParameter("@vigente", SqlDbType.Char, 2)
            vigente.Value = vContVigente
            comando.Parameters.Add(vigente)

            Dim notas As New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 100)
            notas.Value = vContNotas
            comando.Parameters.Add(notas)

            ' Valor Retornado por el Stored

            Dim idcontactoact As New SqlClient.SqlParameter("@IdContactoAct", SqlDbType.Int)
            ' The procedure fills this output parameter, and its value can be read from the
            ' parameter only after execution.
            idcontactoact.Direction = ParameterDirection.Output
            comando.Parameters.Add(idcontactoact)

            Dim LectorSQL As SqlClient.SqlDataReader
            LectorSQL = comando.ExecuteReader()

            Call Cierra_Coneccion()

        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace as well as the message.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
