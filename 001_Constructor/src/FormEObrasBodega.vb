' Creates or edits one warehouse entry belonging to a work (obra) for the current client and
' company. On load it copies the action and keys from shared variables, resets the controls,
' disables saving if the permission check fails, and fills the fields from the edit procedure when
' a warehouse key is present. Saving checks the code, sends client, company, obra, warehouse and
' active flag to the save procedure, and then closes the form.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEObrasBodega
    Public MOD_AccionActual As String
    ''' <summary>
    ''' MOD_LlaveActual carries the warehouse code and MOD_LlaveActual2 the obra code, as their use
    ''' in the query parameters shows.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2
    Private Sub FormEObrasBodega_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEObrasBodega_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEObrasBodega_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Copies the shared keys into this form at load, because the help button later overwrites
        ' VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ' Inicia_campos runs before Llena_Campos, so a new record with no key keeps an empty code
        ' and "Si" selected.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
        ' Option Compare Text makes this match case-insensitive; locking the code during an edit
        ' keeps the warehouse sent on save equal to the one loaded.
        If MOD_AccionActual = "Editar" Then
            TxtBodega.ReadOnly = True
        End If
    End Sub
    Private Sub Inicia_campos()
        TxtBodega.Text = ""

        ComboActiva.Items.Clear()
        ComboActiva.Items.Add("Si")
        ComboActiva.Items.Add("No")
        ComboActiva.SelectedIndex = 0

        Label2.Text = VELTEVIK_AliasBodega
        Label12.Text = VELTEVIK_AliasBodega & " Edición"
        Me.Text = VELTEVIK_AliasBodega & " de " & VELTEVIK_NombreCR.Trim
    End Sub
    Private Sub Llena_Campos()
        Dim DS_temp As New DataSet
        Dim CMD_temp As SqlCommand
        Dim RD_temp As SqlDataReader

        ' An empty warehouse key means a new entry, so nothing is read.
        If MOD_LlaveActual <> "" Then
            Abre_Coneccion(False)
            CMD_temp = New SqlCommand
            CMD_temp.CommandText = "exec TORVEREX_mobrasbodega_editar @cliente,@empresa,@obra,@bodega"
            ' Appending "" turns Nothing into an empty string before it is passed as a parameter
            ' value.
            CMD_temp.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            CMD_temp.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            CMD_temp.Parameters.AddWithValue("@obra", MOD_LlaveActual2 & "")
            CMD_temp.Parameters.AddWithValue("@bodega", MOD_LlaveActual & "")
            CMD_temp.Connection = Conn
            RD_temp = CMD_temp.ExecuteReader
            ' Only the first returned row is used; with no row the defaults stay.
            If RD_temp.Read = True Then
                ' Database nulls become empty text.
                TxtBodega.Text = IIf(DBNull.Value.Equals(RD_temp.Item("Bodega")) = True, "", RD_temp.Item("Bodega"))
                ComboActiva.Text = IIf(DBNull.Value.Equals(RD_temp.Item("Activa")) = True, "", RD_temp.Item("Activa"))
            End If
            RD_temp.Close()
            Cierra_Coneccion()
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim CMD_temp As SqlCommand

        If TxtBodega.Text = "" Then
            MsgBox("Debe especificar codigo de bodega valido.")
            Exit Sub
        End If

        Try

            Abre_Coneccion(False)

            CMD_temp = New SqlCommand("TORVEREX_mobrasbodega_Grabar", Conn)
            CMD_temp.CommandType = CommandType.StoredProcedure

            Dim par_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par_cliente.Value = VELTEVIK_Cliente
            CMD_temp.Parameters.Add(par_cliente)

            Dim par_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par_empresa.Value = VELTEVIK_Empresa
            CMD_temp.Parameters.Add(par_empresa)

            Dim par_obra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            par_obra.Value = MOD_LlaveActual2
            CMD_temp.Parameters.Add(par_obra)

            ' The code may be up to 20 characters; the active flag size of 2 fits "Si" and "No".
            Dim par_bodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            par_bodega.Value = TxtBodega.Text
            CMD_temp.Parameters.Add(par_bodega)

            Dim par_activa As New SqlParameter("@activa", SqlDbType.VarChar, 2)
            par_activa.Value = ComboActiva.Text
            CMD_temp.Parameters.Add(par_activa)

            ' Ejecuta Comando Temporal
            CMD_temp.ExecuteReader()
            Cierra_Coneccion()
            ' The form closes only after the procedure runs without error; otherwise the full
            ' exception text is shown and the form stays open.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Inicia_Usuario()
        If Valida_Usuario("I1", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim fAyuda As New FormAAyuda
        ' The shared key is overwritten with this form's name, which is why the load event keeps
        ' its own copies.
        VELTEVIK_LlaveActual = "FormEObrasBodega"

        fAyuda.Show()
    End Sub
End Class
