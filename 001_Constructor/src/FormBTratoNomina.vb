' Shows the people assigned to the current site under one contract type and keeps that list up to
' date. Every query is scoped by the client, company and site globals. The form reads the action
' and key globals once at load. It passes a person through VELTEVIK_varnum1, VELTEVIK_varstr1 and
' VELTEVIK_varstr2 in two directions: in from FormBPersonas when adding, and out to a caller when
' picking. Adding, deleting and saving each write to the database first and then call Buscar, so
' the grid always shows what was stored rather than local edits.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBTratoNomina

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdTratoNomina of the row Buscar should make current after reloading. Load empties it, so the
    ''' first search leaves the first row current.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Contract type fixed at load. It filters the search, goes into the window title, and is
    ''' stamped on every person added from here.
    ''' </summary>
    Private xTipo As String


    Private Sub FormBTratoNomina_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBTratoNomina_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This has to run before Inicia_campos, because the visibility of every button there
        ' depends on it.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Slot 1 holds the contract type (aTipoContrato); empty lists everyone of the site.
        xTipo = VELTEVIK_LlaveActual & ""
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' Only the columns defined in the designer appear. The columns read by name below (IdPer,
        ' Rut, Nombre, IdTratoNomina, TipoContrato, Obra) must exist among them.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The choice button only shows when a caller waits for a record.
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        Me.Text = "Personal en Obra " & xTipo
        DGVBuscar.ReadOnly = True
        DGVBuscar.AllowUserToAddRows = False
        ' A picker can neither add nor delete. The save button stays hidden in every mode.
        ButtonAgregar.Visible = Not (MOD_AccionActual = "Seleccionar")
        ButtonEliminar.Visible = Not (MOD_AccionActual = "Seleccionar")
        ButtonGrabar.Visible = False
    End Sub

    Private Sub Buscar()
        ' If Fill throws, SBuscar never gets a data source, so the grid is bound to an empty list
        ' and shows no rows. The connection is closed on both paths.
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_TratoNomina_Buscar @Cliente,@Empresa,@TipoContrato,@Obra", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@TipoContrato", xTipo)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdTratoNomina") Then
            ' Find returns -1 when the key is no longer in the list, for example after it was
            ' deleted. The current row then stays the first one.
            Dim i As Integer = SBuscar.Find("IdTratoNomina", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Hands the chosen row back through the shared values the caller reads after ShowDialog.
    ''' </summary>
    Private Sub Seleccionar()
        ' With no current row nothing is written, so the shared values keep whatever the caller
        ' cleared them to.
        If Not HayFila(DGVBuscar) Then Exit Sub
        ' Val turns a blank or non-numeric IdPer into 0. A caller that tests VELTEVIK_varnum1 = 0,
        ' as ButtonAgregar does here, reads that as no choice.
        VELTEVIK_varnum1 = Val(Valor(DGVBuscar, "IdPer"))
        VELTEVIK_varstr1 = Valor(DGVBuscar, "Rut")
        VELTEVIK_varstr2 = Valor(DGVBuscar, "Nombre")
        Me.Close()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    ''' <summary>
    ''' A double-click picks the row in every mode, and so it also closes the form when it was
    ''' opened only to browse.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Saves every row of the grid; a row without IdTratoNomina is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' Commits any cell still being edited, so the values read below are the ones on screen.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            ' Each row is sent as its own command on the shared connection. An exception ends the
            ' loop, so rows before the failing one stay saved and the rows after it are not sent.
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                If Not Fila.IsNewRow Then
                    Dim CMD As New SqlCommand("TORVEREX_TratoNomina_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    CMD.Parameters.AddWithValue("@IdTratoNomina", Val(Celda(Fila, "IdTratoNomina")))
                    CMD.Parameters.AddWithValue("@IdPer", Val(Celda(Fila, "IdPer")))
                    CMD.Parameters.AddWithValue("@Rut", Celda(Fila, "Rut"))
                    CMD.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre"))
                    CMD.Parameters.AddWithValue("@TipoContrato", Celda(Fila, "TipoContrato"))
                    CMD.Parameters.AddWithValue("@Obra", Celda(Fila, "Obra"))
                    CMD.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Closing the connection and reloading run whether or not a row failed, so the grid falls
        ' back to what the database holds.
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        ' The YesNo box returns only Yes or No, so any answer other than No goes on to delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_TratoNomina_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Deletes by the current row's id. Val turns a blank id into 0.
            CMD.Parameters.AddWithValue("@IdTratoNomina", Val(Valor(DGVBuscar, "IdTratoNomina")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    ''' <summary>
    ''' Adds a person chosen in the persons screen to the site's list under this contract type.
    ''' </summary>
    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        Dim f As New FormBPersonas
        ' These are cleared before the dialog, so closing the persons screen without a choice
        ' leaves VELTEVIK_varnum1 at 0 and the insert below is skipped.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_TratoNomina_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@IdTratoNomina", 0)
            CMD.Parameters.AddWithValue("@IdPer", VELTEVIK_varnum1)
            CMD.Parameters.AddWithValue("@Rut", VELTEVIK_varstr1 & "")
            CMD.Parameters.AddWithValue("@Nombre", VELTEVIK_varstr2 & "")
            ' The new row takes this screen's contract type and the current site, not values from
            ' the persons screen.
            CMD.Parameters.AddWithValue("@TipoContrato", xTipo)
            CMD.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' KeyBuscar is not set here, so after the reload the first row is current rather than the
        ' person just added.
        Buscar()
    End Sub

End Class
