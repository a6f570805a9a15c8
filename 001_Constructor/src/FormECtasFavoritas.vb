' A Windows form for managing favourite accounts, with one list of chart accounts and one list of
' current favourites, both filled on load by stored procedures scoped to the shared client,
' company and date. Grabar sends the selected account's IdCtaCont to a save procedure, and Quitar
' sends the selected favourite's IdFavorita to a delete procedure. After either action both lists
' are reloaded, so the screen shows the database's new state. Every database step opens the shared
' Conn through Abre_Coneccion and closes it through Cierra_Coneccion, so no step relies on a
' connection left open by another.
Imports System.Data.SqlClient
Public Class FormECtasFavoritas
    Public MOD_AccionActual As String
    Public wniv As Integer
    Public wn1 As Integer
    Public wn2 As Integer
    Public wn3 As Integer
    Public wn4 As Integer
    Public wn5 As Integer
    Dim accionodo As String
    Dim KEYBUSCAR As Long

    Private Sub FormEPlanCtaIFRS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPlanCtaIFRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The action is copied from the shared VELTEVIK_AccionActual before either list loads.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Each loader opens and closes its own connection, so the two calls run one after the
        ' other and do not share an open connection.
        Llena_Favoritos()
        Llenar_Cuentas()
    End Sub

    ''' <summary>
    ''' The Finally closes the connection even if Fill throws, but the exception is not caught here
    ''' and still reaches the caller.
    ''' </summary>
    Private Sub Llena_Favoritos()
        Call Abre_Coneccion(False)
        Try

        Dim ds As New DataSet
        Dim comando As String

        comando = "exec TORVEREX_ContCtaFavorita_BuscarParaFavoritas @Cliente, @Empresa, @Anio"
        Dim da As New SqlDataAdapter(comando, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Only the year of VELTEVIK_Fecha is passed, so results are scoped by client, company and
        ' fiscal year.
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        da.Fill(ds, "Favoritas")
        ' Quitar reads the bound IdFavorita through SelectedValue, so ValueMember must stay in
        ' step with that column name.
        Me.ListBoxFavoritos.DataSource = ds.Tables("Favoritas")
        Me.ListBoxFavoritos.DisplayMember = "Nombre"
        Me.ListBoxFavoritos.ValueMember = "IdFavorita"
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors Llena_Favoritos for the account list, and Grabar reads the IdCtaCont column set
    ''' as its ValueMember.
    ''' </summary>
    Private Sub Llenar_Cuentas()
        Dim ds As New DataSet
        Dim comando As String
        comando = "exec TORVEREX_mplancuenta_BuscarParaFavoritas @Cliente, @Empresa, @Anio"
        Call Abre_Coneccion(False)
        Try
        Dim da As New SqlDataAdapter(comando, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        da.Fill(ds, "Cuenta")
        Me.ListBoxCuenta.DataSource = ds.Tables("Cuenta")
        Me.ListBoxCuenta.DisplayMember = "Nombre"
        Me.ListBoxCuenta.ValueMember = "IdCtaCont"
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub Grabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grabar.Click
        Dim Cta As String
        Cta = ""
        Try
            ' With items but no selection, SelectedValue is Nothing and ToString throws. The Catch
            ' shows the message and leaves Cta as "", so the Len check below stops with a second
            ' message.
            If Not ListBoxCuenta.Items.Count > 0 Then
                MsgBox("No se ha encontrado cuenta para mover, intentalo nuevamente.")
                Exit Sub
            Else
                Cta = ListBoxCuenta.SelectedValue.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        If Len(Cta) = 0 Then
            MsgBox("Seleccione tipo de informe para continuar.")
            Exit Sub
        Else
            Try
                Call Abre_Coneccion(False)

                Dim cm As SqlCommand
                cm = New SqlCommand("TORVEREX_CtasFavoritas_Grabar", Conn)

                cm.CommandType = CommandType.StoredProcedure

                Dim prm As SqlParameter
                ' The string Cta is assigned to a BigInt parameter, so it must hold a numeric id
                ' such as "1234" for the call to succeed.
                prm = New SqlParameter("@IdCtaCont", SqlDbType.BigInt)
                prm.Value = Cta

                cm.Parameters.Add(prm)

                cm.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
            ' This runs outside the Try, so the connection is closed after both a successful call
            ' and a caught failure, before the lists reload.
            Cierra_Coneccion()
            Llena_Favoritos()
            Llenar_Cuentas()
        End If
    End Sub

    ''' <summary>
    ''' Quitar follows the same steps as Grabar on the favourites list, but its error box shows
    ''' ex.ToString, the full exception text, instead of only the message.
    ''' </summary>
    Private Sub Quitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quitar.Click
        Dim Cta As String
        Cta = ""
        Try
            If Not ListBoxFavoritos.Items.Count > 0 Then
                MsgBox("No se ha encontrado cuenta para mover, intentalo nuevamente.")
                Exit Sub
            Else
                Cta = ListBoxFavoritos.SelectedValue.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        If Len(Cta) = 0 Then
            MsgBox("Seleccione una cuenta para continuar.")
            Exit Sub
        Else
            Try
                Call Abre_Coneccion(False)

                Dim cm As SqlCommand
                cm = New SqlCommand("TORVEREX_CtasFavoritas_Eliminar", Conn)

                cm.CommandType = CommandType.StoredProcedure

                Dim prm As SqlParameter
                prm = New SqlParameter("@IdFavorita", SqlDbType.BigInt)
                prm.Value = Cta

                cm.Parameters.Add(prm)

                cm.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            Llena_Favoritos()
            Llenar_Cuentas()
        End If
    End Sub
End Class
