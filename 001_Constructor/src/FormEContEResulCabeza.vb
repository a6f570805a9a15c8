' Edits one result-header record whose key sits in TxtIdERCabeza. On load it takes the action and
' key from the shared VELTEVIK_ globals and reads the name through the _Editar procedure. Save and
' delete go through stored procedures on the shared Conn, which each step opens with
' Abre_Coneccion and closes with Cierra_Coneccion. On success the form closes; on error the
' message is shown and the form stays open. Option Compare Text makes the string comparisons here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEContEResulCabeza
    Public MOD_AccionActual As String
    Public MOD_LlaveActual  As Object

    Private Sub FormEContEResulCabeza_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEContEResulCabeza_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContEResulCabeza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The key comes through the globals set before the form opens; the help button later
        ' overwrites VELTEVIK_LlaveActual with this form's name.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdERCabeza.Text = VELTEVIK_LlaveActual
        ' Clearing first means a key of 0, which Llena_Campos skips, leaves an empty name for a
        ' new record.
        Inicia_campos()
        Llena_Campos()

    End Sub
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
    End Sub
    Private Sub Llena_Campos()
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim DtSet As New DataSet
        ' A key of 0 means a new record, so there is nothing to read.
        If TxtIdERCabeza.Text = 0 Then Exit Sub

        Abre_Coneccion(False)
        cmd = New SqlCommand
        ' Val keeps only the leading number, so the command text holds a number: "12abc" gives 12,
        ' and non-numeric text gives 0.
        cmd.CommandText = String.Format("exec TORVEREX_ContEResultadoCabeza_Editar " & Val(TxtIdERCabeza.Text))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        If dr.Read Then

            ' A NULL name shows as an empty box instead of failing the assignment.
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))

        End If
        dr.Close()

        Cierra_Coneccion()

    End Sub
    Private Sub Grabar()

        Try

            Abre_Coneccion(False)

            Dim sp As New SqlCommand("TORVEREX_ContEResultadoCabeza_Grabar", Conn)
            sp.CommandType = CommandType.StoredProcedure

            Dim par_cliente As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            sp.Parameters.Add(par_cliente)

            Dim par_empresa As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            sp.Parameters.Add(par_empresa)

            Dim parAno As SqlParameter = New SqlParameter("@Ano", SqlDbType.BigInt)
            ' Only the year part of VELTEVIK_Fecha is sent.
            parAno.Value = Year(VELTEVIK_Fecha)
            sp.Parameters.Add(parAno)

            Dim par_IdERCabeza As SqlParameter = New SqlParameter("@IdERCabeza", SqlDbType.BigInt)
            par_IdERCabeza.Value = Val(TxtIdERCabeza.Text)
            sp.Parameters.Add(par_IdERCabeza)

            Dim par_Nombre As SqlParameter = New SqlParameter("@nombre", SqlDbType.VarChar, 30)
            par_Nombre.Value = TxtNombre.Text
            sp.Parameters.Add(par_Nombre)

            ' The procedure returns the stored key here, so a new record saved with key 0 gets its
            ' assigned key.
            Dim par_IdERCabezaAct As SqlParameter = New SqlParameter("@IdERCabezaAct", SqlDbType.BigInt)
            par_IdERCabezaAct.Direction = Data.ParameterDirection.Output
            sp.Parameters.Add(par_IdERCabezaAct)

            Dim dr As SqlDataReader
            ' SqlClient fills output parameters only after the reader is closed, so the close must
            ' come before reading par_IdERCabezaAct.
            dr = sp.ExecuteReader
            dr.Close()

            TxtIdERCabeza.Text = par_IdERCabezaAct.Value

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim resp As Boolean
        resp = True

        ' Only a fully empty name is rejected; a name of spaces still passes to Grabar.
        If TxtNombre.Text = "" Then
            MsgBox("Nombre No Valido,")
            resp = False

        End If

        If resp = True Then
            Grabar()
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ventana As New FormAAyuda()
        ' Tells the help window which screen called it, through the same global the load read the
        ' key from.
        VELTEVIK_LlaveActual = "FormEContEResulCabeza"
        ventana.Show()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim vRespConsult As MsgBoxResult
        vRespConsult = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        ' Only an explicit No cancels; a YesNo box offers no other answer.
        If vRespConsult = MsgBoxResult.No Then Exit Sub

        Try

            Abre_Coneccion(False)

            Dim sp6 As New SqlCommand("TORVEREX_ContEResultadoCabeza_Eliminar", Conn)

            sp6.CommandType = CommandType.StoredProcedure

            Dim par_IdERCabeza As SqlParameter = New SqlParameter("@IdERCabeza", SqlDbType.BigInt)
            ' Val turns a blank or non-numeric key into 0.
            par_IdERCabeza.Value = Val(TxtIdERCabeza.Text)
            sp6.Parameters.Add(par_IdERCabeza)

            Dim dr As SqlDataReader
            dr = sp6.ExecuteReader
            dr.Close()

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub


End Class
