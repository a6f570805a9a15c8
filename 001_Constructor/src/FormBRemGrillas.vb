' Search window that lists grid records returned by a stored procedure for the current client,
' company, use and user, and opens the picked row in a dialog chosen by the grid type, or creates,
' edits or deletes a record. Load copies the shared VELTEVIK_ globals into fields, sets which
' buttons show and which the user's permissions enable, then runs Buscar. Every dialog is modal
' and gets its inputs through VELTEVIK_ globals set just before ShowDialog. When a dialog closes
' the form is activated again, so Buscar reloads and scrolls to the Id kept in KeyBuscar. Option
' Compare Text makes string comparisons here ignore case, so Editar("Editar") reaches the "editar"
' branch.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBRemGrillas
    ''' <summary>
    ''' When "Seleccionar", Inicia_campos hides everything but the Select button.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the last row opened or deleted; Buscar uses it to put the grid back on that row after
    ''' a reload, and an empty value skips repositioning.
    ''' </summary>
    Public KeyBuscar As String
    Public xtipoGrilla As String
    ''' <summary>
    ''' Only "ControUsuarios" and "SinControUsuarios" make Buscar query; any other value leaves the
    ''' grid as it is.
    ''' </summary>
    Public xtipoAcceso As String
    Public xuso As String
    ''' <summary>
    ''' Set when a query fails. Closing the error box reactivates the form, and this flag makes that
    ''' one activation skip Buscar, so the failing query does not run again in an endless cycle.
    ''' </summary>
    Private xErrorBuscar As Boolean
    ''' <summary>
    ''' Runs on every activation, including the return from each modal dialog, so the list reflects
    ''' what the dialog changed.
    ''' </summary>
    Private Sub FormBRemGrillas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If xErrorBuscar Then
            xErrorBuscar = False
            Exit Sub
        End If
        Buscar()
    End Sub
    Private Sub FormBRemGrillas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBRemGrillas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copy the shared VELTEVIK_ keys now: the dialogs opened from here overwrite VELTEVIK_LlaveActual4
        ' and VELTEVIK_LlaveActual5, so reading them later would give the wrong grid type or access
        ' mode.
        MOD_AccionActual = VELTEVIK_AccionActual
        xtipoAcceso = VELTEVIK_LlaveActual5 'tipo si usa control de usuarios o no 
        xtipoGrilla = VELTEVIK_LlaveActual4 ' llavecondicion indica el tipo de grilla a consultar
        xuso = VELTEVIK_LlaveActual6
        ' Empty so the first load does not try to reposition.
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub
    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub
    ''' <summary>
    ''' Does nothing unless a cell is current and selected. In the "Seleccionar" branch a grid type
    ''' not matched below opens no dialog.
    ''' </summary>
    Private Sub Editar(Param As String)
        'Editar
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Seleccionar" Then
                    If xtipoGrilla = "ConfiguraVariables" Then
                        ' This branch leaves KeyBuscar unchanged, so the reload after the dialog
                        ' returns to whatever Id was stored before.
                        Dim objeto As New FormERemVariablesConfig
                        VELTEVIK_AccionActual = "Buscar"
                        ' The dialogs read the working period as year and month split from
                        ' VELTEVIK_Fecha.
                        VELTEVIK_LlaveActual2 = DateAndTime.Year(VELTEVIK_Fecha)
                        VELTEVIK_LlaveActual3 = DateAndTime.Month(VELTEVIK_Fecha)
                        VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(VELTEVIK_LlaveActual2, VELTEVIK_LlaveActual3)
                        objeto.ShowDialog()
                    ElseIf xtipoGrilla = "ValoresdelPersonal" Then
                        Dim objeto As New FormEVariablesValor
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DateAndTime.Year(VELTEVIK_Fecha)
                        VELTEVIK_LlaveActual3 = DateAndTime.Month(VELTEVIK_Fecha)
                        KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        objeto.ShowDialog()
                    ElseIf xtipoGrilla = "ConfiguraInformes" Then
                        Dim objeto As New FormERemConfiguraInformes
                        VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DateAndTime.Year(VELTEVIK_Fecha)
                        VELTEVIK_LlaveActual3 = DateAndTime.Month(VELTEVIK_Fecha)
                        KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        objeto.ShowDialog()
                    ElseIf xtipoGrilla = "VerInformes" Then
                        Dim objeto As New FormERemInformesVer
                        VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DateAndTime.Year(VELTEVIK_Fecha)
                        VELTEVIK_LlaveActual3 = DateAndTime.Month(VELTEVIK_Fecha)
                        KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                        objeto.ShowDialog()
                    End If

                ElseIf Param = "editar" Then
                    ' Reached from ButtonEditar with "Editar", because comparison ignores case.
                    Dim objeto As New FormERemGrillasEdit
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                    ' The edit dialog also gets the row's Nombre value, along with the use in
                    ' VELTEVIK_LlaveActual5.
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual5 = xuso

                    KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                    objeto.ShowDialog()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both blocks are identical except for the last stored procedure argument, 1 for
    ''' "ControUsuarios" and 0 for "SinControUsuarios".
    ''' </summary>
    Private Sub Buscar()


        If xtipoAcceso = "ControUsuarios" Then
            Abre_Coneccion(False)
            Dim sSQL As String
            sSQL = "exec TORVEREX_Remgrillausuario_buscar @Cliente,@Empresa,@Uso,@Usuario,1"
            Dim command As New SqlDataAdapter(sSQL, Conn)
            ' Concatenating "" turns a Nothing global into an empty string, so each parameter is
            ' always sent as text.
            command.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            command.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            command.SelectCommand.Parameters.AddWithValue("@Uso", xuso & "")
            command.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Dim bsource1 As New BindingSource
            Dim dt As New DataTable
            Try
                command.Fill(dt)
                ' The table is attached only when Fill succeeds. On failure bsource1 has no
                ' source, and binding it below empties the grid.
                bsource1.DataSource = dt
            Catch ex As Exception
                xErrorBuscar = True
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            DGVBuscar.DataSource = bsource1.DataSource
            DGVBuscar.Refresh()
            ' Find returns the index of the first row whose Id equals KeyBuscar, or -1. Rebinding
            ' to the BindingSource lets the grid's current row follow Position. For example, Id
            ' "15" found at index 3 makes row 3 the top visible row; a deleted Id gives -1 and no
            ' scrolling.
            If KeyBuscar <> "" Then
                Dim pos = bsource1.Find("Id", KeyBuscar)
                bsource1.Position = pos
                DGVBuscar.DataSource = bsource1
                If pos >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = pos
                End If
            End If
            ' Stops here so the second access block is not evaluated.
            Exit Sub
        End If


        If xtipoAcceso = "SinControUsuarios" Then
            Abre_Coneccion(False)
            Dim sSQL As String
            sSQL = "exec TORVEREX_Remgrillausuario_buscar @Cliente,@Empresa,@Uso,@Usuario,0"
            Dim command As New SqlDataAdapter(sSQL, Conn)
            command.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            command.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            command.SelectCommand.Parameters.AddWithValue("@Uso", xuso & "")
            command.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Dim bsource1 As New BindingSource
            Dim dt As New DataTable
            Try
                command.Fill(dt)
                bsource1.DataSource = dt
            Catch ex As Exception
                xErrorBuscar = True
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            DGVBuscar.DataSource = bsource1.DataSource
            DGVBuscar.Refresh()
            If KeyBuscar <> "" Then
                Dim pos = bsource1.Find("Id", KeyBuscar)
                bsource1.Position = pos
                DGVBuscar.DataSource = bsource1
                If pos >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = pos
                End If
            End If
        End If

    End Sub
    Private Sub Imprimir()

    End Sub
    Private Sub Inicia_campos()
        'se inicia el estado de los botones dependiendo de la necesidad 

        If xtipoGrilla = "VerInformes" Then
            ButtonNuevaCarga.Visible = False
            ButtonEditar.Visible = False
            ButtonEliminar.Visible = False
        Else
            ButtonNuevaCarga.Visible = True
            ButtonEditar.Visible = True
            ButtonEliminar.Visible = True
        End If


        ' Single full-row selection makes picking a row select its current cell, which Editar and
        ' delete require.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
            ButtonEditar.Visible = False
            ButtonNuevaCarga.Visible = False
            ButtonEliminar.Visible = False
        Else
            'MODO BUSCAR
            ButtonSeleccionar.Visible = True
            ButtonEditar.Visible = (xtipoGrilla <> "VerInformes")
            ButtonNuevaCarga.Visible = (xtipoGrilla <> "VerInformes")
            ButtonEliminar.Visible = (xtipoGrilla <> "VerInformes")
        End If
    End Sub
    Private Sub Inicia_Usuario()
        ' Permission module code per grid type; "VerInformes" and unmatched types pass an empty
        ' code.
        Dim [MOD] As String
        [MOD] = ""
        'actualmente los mod de los combo
        If xtipoGrilla = "ConfiguraVariables" Then
            [MOD] = "L5"
        End If
        If xtipoGrilla = "ConfiguraInformes" Then
            [MOD] = "L7"
        End If
        If xtipoGrilla = "ValoresdelPersonal" Then
            [MOD] = "L21"
        End If

        ' Actions 2, 3 and 4 govern new, edit and delete. This sets Enabled, independent of the
        ' Visible state from Inicia_campos.
        ButtonNuevaCarga.Enabled = Valida_Usuario([MOD], 2)
        ButtonEditar.Enabled = Valida_Usuario([MOD], 3)
        ButtonEliminar.Enabled = Valida_Usuario([MOD], 4)

    End Sub
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Dim cmd As SqlCommand
        Dim p1 As SqlParameter
        Dim p2 As SqlParameter
        Dim p3 As SqlParameter
        Dim p4 As SqlParameter

        ' Deletion needs a selected row and is refused when chequea_Grilla reports the record in
        ' use for the current period.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Not chequea_Grilla() Then
                    ' Stored before the confirmation, so it changes even when the user answers No.
                    KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    cmd = New SqlCommand("TORVEREX_remGrilla_Eliminar", Conn)
                    cmd.CommandType = Data.CommandType.StoredProcedure

                    p1 = New SqlParameter("@id", SqlDbType.BigInt)
                    ' Val turns the Id cell into a number for the BigInt parameter; text with no
                    ' leading digits becomes 0.
                    p1.Value = Val(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value)
                    cmd.Parameters.Add(p1)

                    p2 = New SqlParameter("@xtipoGrilla", SqlDbType.VarChar, 50)
                    p2.Value = xtipoGrilla
                    cmd.Parameters.Add(p2)

                    p3 = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                    p3.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(p3)

                    p4 = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                    p4.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(p4)

                    Try
                        cmd.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()
                    ' Reload; the deleted Id is no longer found, so the grid is not scrolled.
                    Buscar()
                Else
                    MsgBox("Registro esta en Uso no se puede eliminar.")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Returns True when any RemVaraibles row for the month and year of VELTEVIK_Fecha has delmes equal
    ''' to the selected Id; rows in other periods are not checked. Needs a current cell.
    ''' </summary>
    Private Function chequea_Grilla() As Boolean
        Abre_Coneccion(False)
        Dim reader As SqlDataReader = Nothing
        Dim existe As Boolean
        Dim command As SqlCommand

        command = New SqlCommand
        command.CommandText = String.Format("select * from RemVaraibles where delmes=@delmes and mes=@mes and ano=@ano")
        ' The Id is compared as text against delmes.
        command.Parameters.AddWithValue("@delmes", Me.DGVBuscar.Item("Id", Me.DGVBuscar.CurrentCell.RowIndex).Value.ToString)
        command.Parameters.AddWithValue("@mes", DateAndTime.Month(VELTEVIK_Fecha))
        command.Parameters.AddWithValue("@ano", DateAndTime.Year(VELTEVIK_Fecha))
        command.Connection = Conn
        Try
            reader = command.ExecuteReader()
            If reader.Read() Then
                existe = True
            Else
                existe = False
            End If
            reader.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
            If reader IsNot Nothing Then reader.Close()
            ' A failed check counts as in use, so the delete is refused rather than attempted.
            existe = True
        End Try
        Cierra_Coneccion()
        chequea_Grilla = existe
    End Function

    ''' <summary>
    ''' Id 0 and an empty name tell the edit dialog to create a record. Access type and grid type go
    ''' through VELTEVIK_LlaveActual3 and VELTEVIK_LlaveActual4; closing it triggers the Activated
    ''' reload.
    ''' </summary>
    Private Sub ButtonNuevaCarga_Click(sender As Object, e As EventArgs) Handles ButtonNuevaCarga.Click
        Dim objeto As New FormERemGrillasEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual3 = xtipoAcceso
        VELTEVIK_LlaveActual4 = xtipoGrilla
        objeto.ShowDialog()
    End Sub
End Class
