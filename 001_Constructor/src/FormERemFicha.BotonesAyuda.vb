' Handles the payroll record form's buttons: new, delete and help, a RUT check against the person
' table, and a set of lookup dialogs. Lookup forms are fed and read through shared VELTEVIK_
' globals. Each lookup handler clears the result globals, sets VELTEVIK_AccionActual and usually
' VELTEVIK_LlaveActual, opens the dialog modally, then copies the globals into text boxes.
' Xidficha holds the current record id and is shared with the delete handler. Under Option Compare
' Text, every "=" string test here ignores case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Xidficha is set to zero before the field routines run, so the form holds no current
        ' record id for the delete handler to pass on.
        Xidficha = 0
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Control_Eliminacion returns "No" when the record can't be removed; any other value lets
        ' deletion go ahead.
        Dim Ideliminar As String = Control_Eliminacion("FICHAREM", Xidficha)
        If Ideliminar = "No" Then
            MsgBox("El registro esta en uso o El periodo se encuentra Cerrado. No se puede eliminar.")
            Exit Sub
        End If

        Try

            ' The connection opens inside the Try, so the Catch can close it on any failure.
            Abre_Coneccion(False)
            Dim Comando_eliminar_remficha As New Data.SqlClient.SqlCommand("TORVEREX_remficha_Eliminar", Conn)
            Comando_eliminar_remficha.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@IdFicha", SqlDbType.BigInt)
            Param1.Value = Xidficha
            Comando_eliminar_remficha.Parameters.Add(Param1)

            Dim Param8 As New SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            Param8.Value = TxtNficha.Text
            Comando_eliminar_remficha.Parameters.Add(Param8)

            ' The stored procedure runs when the reader is executed. The reader is closed at once
            ' since no rows are read, and the form closes only after the delete succeeded.
            Dim Lectura_eliminar_remficha As SqlDataReader
            Lectura_eliminar_remficha = Comando_eliminar_remficha.ExecuteReader()
            Lectura_eliminar_remficha.Close()
            Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The key is set before Show, which is modeless, so this form stays usable while the help
        ' form is open.
        VELTEVIK_LlaveActual = "FormERemFicha"
        f.Show()
    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        ' An empty RUT is skipped. Otherwise the RUT passes through ChequeaRut and the result is
        ' written back before the lookup uses it.
        If TxtRut.Text = "" Then Exit Sub
        TxtRut.Text = ChequeaRut(TxtRut.Text)
        Chequea_existerut()
    End Sub

    Private Function Chequea_existerut() As Boolean
        ' The connection opens before the Try, but on every path the Finally closes the reader
        ' before the connection, including when a read throws.
        Abre_Coneccion(False)
        Chequea_existerut = False
        Dim Lectura_persona As SqlDataReader = Nothing
        Try
        Dim cmddatos8 As New SqlCommand()
        ' The third argument is passed as an empty literal. Client, company and RUT get ""
        ' appended, so a Nothing value goes in as an empty string.
        cmddatos8.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
        cmddatos8.Parameters.AddWithValue("@Cliente", veltevik_cliente & "")
        cmddatos8.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmddatos8.Parameters.AddWithValue("@Rut", TxtRut.Text & "")
        cmddatos8.Connection = Conn
        Lectura_persona = cmddatos8.ExecuteReader()
        If Lectura_persona.Read Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(Lectura_persona("IdPer")), "", Lectura_persona("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(Lectura_persona("Nombre")), "", Lectura_persona("Nombre"))
            TxtApellido1.Text = IIf(DBNull.Value.Equals(Lectura_persona("Apellido1")), "", Lectura_persona("Apellido1"))
            TxtApellido2.Text = IIf(DBNull.Value.Equals(Lectura_persona("Apellido2")), "", Lectura_persona("Apellido2"))
            TxtNombres.Text = IIf(DBNull.Value.Equals(Lectura_persona("Nombres")), "", Lectura_persona("Nombres"))
            ' The display name is rebuilt from its parts, replacing the Nombre column. With
            ' Nombres "Ana", Apellido1 "Soto" and an empty Apellido2 it becomes "Ana Soto " with a
            ' trailing space.
            TxtNombre.Text = TxtNombres.Text + " " + TxtApellido1.Text + " " + TxtApellido2.Text
            ' Only a Vigente of "Si", in any case because of Option Compare Text, accepts the
            ' person. A null or other value sets the id to "0" and clears the name, but leaves the
            ' name parts filled.
            If IIf(DBNull.Value.Equals(Lectura_persona("Vigente")), "", Lectura_persona("Vigente")) = "Si" Then
                Chequea_existerut = True
            Else
                MsgBox("Persona Inhabilitada. No se puede continuar.")
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
                Chequea_existerut = False
            End If
        Else
            MsgBox("Persona No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
            Chequea_existerut = False
        End If
        Finally
            If Lectura_persona IsNot Nothing Then Lectura_persona.Close()
            Cierra_Coneccion()
        End Try
    End Function

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        ' Results are cleared first, so a dialog closed without a choice leaves TxtIdPer at "0",
        ' TxtRut empty and TxtNombre as two spaces.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_varstr6 = ""
        VELTEVIK_varstr7 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The current RUT is handed to the lookup form through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr7 + " " + VELTEVIK_varstr5 + " " + VELTEVIK_varstr6
        TxtApellido1.Text = VELTEVIK_varstr5
        TxtApellido2.Text = VELTEVIK_varstr6
        TxtNombres.Text = VELTEVIK_varstr7
        ' This runs after the chosen person is copied in, so it sees the new RUT and id.
        verificaExistenciaFichas()
    End Sub

    Private Sub ButtonAyudaEstudios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' VELTEVIK_LlaveActual is set before ShowDialog, and the lookup form runs with that key.
        VELTEVIK_LlaveActual = 24
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtEstudios.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaValeVista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaTipoCta.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' ToUpper gives "CHILE", and the test still matches "Chile" because Option Compare Text
        ' compares without regard to case.
        If VELTEVIK_Pais.ToUpper() = "Chile" Then
            VELTEVIK_LlaveActual = 42
        Else
            VELTEVIK_LlaveActual = 53
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtTipoCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBanco.Click
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        ' Same case-insensitive match as the account-type lookup; it decides which VELTEVIK_LlaveActual
        ' the lookup form sees.
        If VELTEVIK_Pais.ToUpper() = "Chile" Then
            VELTEVIK_LlaveActual = 1
        Else
            VELTEVIK_LlaveActual = 16
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtBanco.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaSucursal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSucursal.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' If nothing is picked, varstr1 stays empty and the branch box is cleared.
        VELTEVIK_LlaveActual = 19
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtSucursal.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaAFP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAFP.Click
        Dim f As New FormBAFP
        ' VELTEVIK_varnum1 ends up in the fund percentage and VELTEVIK_varnum2 in the additional percentage.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        ' Both values are zeroed, so a cancelled dialog puts "0" in both percentage boxes instead
        ' of the last lookup's values.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtAFP.Text = VELTEVIK_varstr1
        TxtCodAfp.Text = VELTEVIK_varstr2
        TxtCodAfpPrevired.Text = VELTEVIK_varstr3
        TxtPorcAdicAFP.Text = VELTEVIK_varnum2
        TxtPorcFondoAFP.Text = VELTEVIK_varnum1
    End Sub

    Private Sub ButtonAyudaIsapre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaIsapre.Click
        Dim f As New FormBIsapre
        ' Three strings come back: varstr1 goes to TxtIsapre, varstr2 to TxtCodIsapre and varstr3
        ' to TxtCodIsaprePrev.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtIsapre.Text = VELTEVIK_varstr1
        TxtCodIsapre.Text = VELTEVIK_varstr2
        TxtCodIsaprePrev.Text = VELTEVIK_varstr3
    End Sub

    Private Sub ButtonAyudaCajaComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCajaComp.Click
        Dim f As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' This lookup uses FormBGlosasRut and returns two values: varstr1 goes to TxtCajaComp and
        ' varstr2 to TxtCodCajaPrev, both empty if nothing is chosen.
        VELTEVIK_LlaveActual = 3
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtCajaComp.Text = VELTEVIK_varstr1
        TxtCodCajaPrev.Text = VELTEVIK_varstr2
    End Sub

End Class
