' Lists document headers that the TORVEREX_epCabeza_Aprobar procedure returns for approval, and
' lets the current user approve one or open it for editing. On load the filters are reset from
' shared VELTEVIK_ values, the Obra list is filled, and Buscar loads the grid. Aprobar dates the
' current user's approver slots, saves them through a stored procedure, reloads the grid and then
' calls Cambia_Estado_CabezaForm1. Editar opens FormEEPago modally and reloads afterwards, using
' KeyBuscar to return to the same row. Option Compare Text makes the string comparisons here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormAEstadoPago
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Key of the row to reselect after a reload; zero means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormAEstadoPago_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormAEstadoPago_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormAEstadoPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Copies the shared action at load time, so later changes made by Editar do not reach this
        ' field.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Reset before the first Buscar so the initial load does not try to reposition.
        KeyBuscar = 0

        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    ''' <summary>
    ''' Approves the selected row for the current user; the grid is single full-row select, so
    ''' CurrentCell.RowIndex identifies that row.
    ''' </summary>
    Private Sub Aprobar()

        Dim LlaveEPCabeza As Long
        Dim NoEP As String

        If Not (IsNothing(Me.DGVBuscar.CurrentCell)) Then
            If Me.DGVBuscar.CurrentCell.Selected = True Then

                ' Each of the four approver slots is checked separately, so a user who holds
                ' several slots gets each of them dated. The comparison ignores case because of
                ' Option Compare Text.
                If Me.DGVBuscar("Usuario1", Me.DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    Me.DGVBuscar("Fecha1", Me.DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If Me.DGVBuscar("Usuario2", Me.DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    Me.DGVBuscar("Fecha2", Me.DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If Me.DGVBuscar("Usuario3", Me.DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    Me.DGVBuscar("Fecha3", Me.DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If Me.DGVBuscar("Usuario4", Me.DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    Me.DGVBuscar("Fecha4", Me.DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If

                ' Key and number are captured before the reload below rebinds the grid. After the
                ' rebind the current cell may point at another row.
                LlaveEPCabeza = DGVBuscar("IdEpCabeza", Me.DGVBuscar.CurrentCell.RowIndex).Value
                NoEP = Me.DGVBuscar("NroEP", Me.DGVBuscar.CurrentCell.RowIndex).Value.ToString

                Try
                    Call Abre_Coneccion(False)

                    ' Sends all four users and dates, including slots untouched above, so the
                    ' procedure receives the row's full approval state.
                    Dim cm As SqlCommand = New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim p1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    p1.Value = VELTEVIK_Cliente
                    cm.Parameters.Add(p1)

                    Dim p2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    p2.Value = VELTEVIK_Empresa
                    cm.Parameters.Add(p2)

                    Dim p3 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    p3.Value = "Estado de Pago"
                    cm.Parameters.Add(p3)

                    Dim p4 As SqlParameter = New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    p4.Value = Me.DGVBuscar("IdEpCabeza", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p4)

                    Dim p5 As SqlParameter = New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    p5.Value = Me.DGVBuscar("Usuario1", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p5)

                    Dim p6 As SqlParameter = New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    p6.Value = Me.DGVBuscar("Usuario2", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p6)

                    Dim p7 As SqlParameter = New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    p7.Value = Me.DGVBuscar("Usuario3", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p7)

                    Dim p8 As SqlParameter = New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    p8.Value = Me.DGVBuscar("Usuario4", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p8)

                    Dim p9 As SqlParameter = New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    p9.Value = Me.DGVBuscar("Fecha1", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p9)

                    Dim p10 As SqlParameter = New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    p10.Value = Me.DGVBuscar("Fecha2", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p10)

                    Dim p11 As SqlParameter = New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    p11.Value = Me.DGVBuscar("Fecha3", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p11)

                    Dim p12 As SqlParameter = New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    p12.Value = Me.DGVBuscar("Fecha4", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(p12)

                    ' Only the call's side effect is used; the returned reader is never read.
                    cm.ExecuteReader()

                    Call Cierra_Coneccion()

                    ' Reloads the grid so the new dates and states show before the status change
                    ' below.
                    Call Buscar()

                Catch ex As Exception
                    ' On any error the status change below is skipped, because Exit Sub leaves
                    ' before Cambia_Estado_CabezaForm1.
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' Uses the values captured before the reload and the current Obra combo text.
                Call Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, ComboObra.Text, "Estado de Pago", LlaveEPCabeza, aEstadoAprobado(2), "Estado de Pago", NoEP)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the search procedure with the current filters and rebinds the grid. The parameter names
    ''' in the exec text must match the AddWithValue names below.
    ''' </summary>
    Private Sub Buscar()

        Dim strsql As String

        Call Abre_Coneccion(False)
        strsql = "exec TORVEREX_epCabeza_Aprobar @cliente,@empresa"
        strsql = strsql & ",@obra"
        strsql = strsql & ",@desde"
        strsql = strsql & ",@hasta"
        strsql = strsql & ",@solicita"
        strsql = strsql & ",@estado"
        strsql = strsql & ",@usuario"
        Dim da As SqlDataAdapter = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' An empty filter field is sent as an empty string, never as a database null.
        da.SelectCommand.Parameters.AddWithValue("@obra", IIf(Me.ComboObra.Text <> "", Me.ComboObra.Text, ""))
        ' Dates go as strings from CStr, so their text follows the current culture's date format.
        da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(Me.DTPDesde.Value) <> "", CStr(Me.DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(Me.DTPHasta.Value) <> "", CStr(Me.DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@solicita", IIf(Me.TxtSolicita.Text <> "", Me.TxtSolicita.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@estado", IIf(Me.ComboEstadoEP.Text <> "", Me.ComboEstadoEP.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@usuario", VELTEVIK_Usuario & "")
        Dim bs As BindingSource = New BindingSource()
        Dim dt As New DataTable
        Try
            ' If the fill fails, bs.DataSource stays Nothing and the grid is left with no rows.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        Me.DGVBuscar.DataSource = bs.DataSource
        Me.DGVBuscar.Refresh()

        ' Example: Editar sets KeyBuscar to 57. Find returns the index of the row whose IdEpcabeza
        ' is 57, say 3, and the grid scrolls to row 3. If no row matches, Find gives -1 and the
        ' scroll is skipped.
        If KeyBuscar <> 0 Then
            Dim rowindex As Integer = 0
            rowindex = bs.Find("IdEpcabeza", KeyBuscar)
            bs.Position = rowindex
            ' Binding to bs rather than the bare table lets bs.Position drive the grid's current
            ' row.
            Me.DGVBuscar.DataSource = bs
            If rowindex >= 0 Then
                Me.DGVBuscar.FirstDisplayedScrollingRowIndex = rowindex
            End If
        End If

    End Sub

    Private Sub Inicia_campos()

        Me.TxtUsuario.Text = VELTEVIK_Usuario
        Me.TxtSolicita.Text = ""
        Me.ComboObra.Text = ""
        Me.ComboEstadoEP.Text = ""
        ' Default range runs from 01/01/2000 to the shared VELTEVIK_Fecha.
        Me.DTPDesde.Value = CDate("01/01/2000")
        Me.DTPHasta.Value = VELTEVIK_Fecha

        Me.ComboEstadoEP.Items.Clear()
        ' The blank first item, selected by default, makes Buscar send an empty @estado.
        Me.ComboEstadoEP.Items.Add("")
        Me.ComboEstadoEP.Items.Add(aEstadoDoc(0))
        Me.ComboEstadoEP.Items.Add(aEstadoDoc(1))
        Me.ComboEstadoEP.Items.Add(aEstadoDoc(2))
        Me.ComboEstadoEP.SelectedIndex = 0

        Call Llena_Obras()

        ' Set after Llena_Obras, because binding the DataSource there changes the combo's text.
        Me.ComboObra.Text = VELTEVIK_Obra

        ' Single full-row selection keeps Aprobar and Editar acting on exactly one row.
        Me.DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.MultiSelect = False

        ' The project label and the hidden Obra column header take the name held in VELTEVIK_NombreCR.
        Me.LabelObra.Text = VELTEVIK_NombreCR.Trim

        Dim c As DataGridViewColumn
        For Each c In Me.DGVBuscar.Columns
            Select Case c.Name
                Case "Obra"
                    c.HeaderText = VELTEVIK_NombreCR.Trim
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Fills the Obra combo from the TORVEREX_mobras_buscar procedure. Its last three arguments are
    ''' fixed literals in the exec text.
    ''' </summary>
    Private Sub Llena_Obras()

        ' ComboBox Obras - Se carga con datos

        Dim strsql As String
        Dim da As SqlDataAdapter
        Dim DS As New DataSet

        strsql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"

        Call Abre_Coneccion(False)
        da = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Not inside a Try, so a database error here propagates to the caller.
        da.Fill(DS, "obras")

        Me.ComboObra.DataSource = DS.Tables("obras")
        ' Shows and returns the Obra column, so ComboObra.Text is what Buscar and Aprobar send.
        Me.ComboObra.DisplayMember = "Obra"
        Me.ComboObra.ValueMember = "Obra"
        Call Cierra_Coneccion()

    End Sub

    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        Aprobar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    ''' <summary>
    ''' Opens FormEEPago for the selected row and, after it closes, reloads the grid and returns to
    ''' that row.
    ''' </summary>
    Private Sub Editar()
        Dim MyFormEp As New FormEEPago
        If Not (IsNothing(Me.DGVBuscar.CurrentCell)) Then
            If Me.DGVBuscar.CurrentCell.Selected = True Then
                ' The shared action and key are set before ShowDialog, so they are already in
                ' place while the dialog runs.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Me.DGVBuscar("IdEpCabeza", Me.DGVBuscar.CurrentCell.RowIndex).Value
                ' Remembered so the Buscar call after the dialog can reselect and scroll to this
                ' row.
                KeyBuscar = Me.DGVBuscar("IdEpCabeza", Me.DGVBuscar.CurrentCell.RowIndex).Value
                MyFormEp.ShowDialog()
                Call Buscar()
            End If
        End If
    End Sub
End Class
