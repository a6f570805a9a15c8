' Edits one support request: it loads a request by number, lets the user create, change, save or
' delete it, and keeps its comment and message lines. Load copies the caller's globals,
' Inicia_campos resets every field, Llena_Campos reads the header and then Llena_Notas fills the
' comment grid, and Activa_Campos switches between modes 1 (new), 2 (edit) and 3 (view).
' TxtIdSoporte is the key shared by every database call, and a value of 0 there means the request
' is not saved yet. keybuscar holds the Id of a comment taken from the grid to be changed. Each
' database step opens the shared Conn through an Abre_Coneccion_ helper and releases it with
' Cierra_Coneccion before the next step opens it again.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.Odbc
Imports ConstructorConsultas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormESoporte
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Code below finds grid cells by column Name ("Id", "Accion", "Comentario"), so the Name given
    ''' to a column in the designer must keep matching those strings.
    ''' </summary>
    Friend WithEvents Fecha_Cierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoMensaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEstadoMensaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents De As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Para As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEsperada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaCierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Interno_Externo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoLectura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These members are plain Public fields, so any code holding the form can set them at any time
    ''' with no validation or change notification. Until assigned, the String fields and
    ''' MOD_LlaveActual hold Nothing, so reading them before they are set needs a Nothing check.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object, so member access on it is resolved at run time when Option Strict is
    ''' off, and a wrong runtime type shows up as an exception there rather than as a compile error.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public xTipoDoc As String
    Public Xdesde As String
    ''' <summary>
    ''' A Long defaults to 0 until assigned, so code using it as a lookup value cannot tell "not
    ''' set" apart from a real 0 by this field alone.
    ''' </summary>
    Public keybuscar As Long
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new instance moves any Handles-bound handlers
    ''' from the old object to the new one, and setting it to Nothing stops them firing. While it is
    ''' Nothing, no ClassServidor events reach the form.
    ''' </summary>
    Friend WithEvents WinSockServer As ClassServidor
    ''' <summary>
    ''' Runs for every close, including the Me.Close that follows a successful delete.
    ''' </summary>
    Private Sub FormESoporte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The caller sets VELTEVIK_AccionActual ("Nuevo"/"Editar") and the IdSoporte in VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub FormESoporte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copying the globals here means that later changes to them, such as the ones
        ' ButtonAdjuntos makes before opening the attachments dialog, do not change this form's
        ' mode or key.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing global into an empty string, and Val reads the leading
        ' number: "" gives 0 and "125abc" gives 125.
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        DGVRecursos.AutoGenerateColumns = False
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        ' The reset runs before the branch, so a loaded request starts from default values and
        ' Llena_Campos then overwrites only what the record supplies.
        Inicia_campos()
        If Val(MOD_LlaveActual) <> 0 Then
            TxtIdSoporte.Text = MOD_LlaveActual
            Llena_Campos()
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        ' The integer 0 becomes the text "0". Every other method reads it through Val as "not
        ' saved yet".
        TxtIdSoporte.Text = 0
        TxtIdSoporte.ReadOnly = True
        DTPFechaCrea.Value = Now
        ' 24-hour format, so 2:05 PM is stored as "14:05". It is kept as text apart from the date
        ' picker.
        TxtHoraCrea.Text = Now.ToString("HH:mm")
        TxtUsuario.Text = VELTEVIK_Usuario & ""
        TxtNombre.Text = ""
        txttelefono.Text = ""
        txtemail.Text = ""
        TxtTexto.Text = ""
        TextComentario.Text = ""
        ' The client list holds only the global client. Going from index -1 to 0 raises
        ' SelectedIndexChanged, which queries the companies, and SelectedValueChanged, so every
        ' reset runs that query.
        ComboCliente.Items.Clear()
        ComboCliente.Items.Add(VELTEVIK_Cliente & "")
        ComboCliente.SelectedIndex = 0
        ' Selecting index 0 ("Abierto") also raises ComboEstado_SelectedIndexChanged, which copies
        ' the state into txtEstado.
        ComboEstado.Items.Clear()
        ComboEstado.Items.AddRange(New Object() {"Abierto", "Cerrado"})
        ComboEstado.SelectedIndex = 0
        ' The list is filled only while empty, so repeated resets from ButtonNuevo do not add
        ' duplicates. Index 1 selects "Media".
        If ComboPrioridad.Items.Count = 0 Then ComboPrioridad.Items.AddRange(New Object() {"Alta", "Media", "Baja"})
        ComboPrioridad.SelectedIndex = 1
        ' Unbinds the comment grid, so a new request does not show the previous request's lines.
        DGVRecursos.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' 1 new request, 2 editing it, 3 viewing it (comments may still be added).
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Modes 1 and 2 unlock the header and Grabar and turn off Editar, Eliminar and Nuevo. Mode
        ' 3 does the reverse. Any other n acts like 1 or 2 here.
        PanelCabeza.Enabled = (n <> 3)
        ButtonGrabar.Enabled = (n <> 3)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n = 3)
        ButtonNuevo.Enabled = (n = 3)
        ' Comments are added to a saved request: their panel shows once it has a number.
        PanelDetalle.Enabled = (Val(TxtIdSoporte.Text) <> 0)
        PanelDetalle.Visible = PanelDetalle.Enabled
        ' The attachments dialog receives the request number through VELTEVIK_LlaveActual2, so it
        ' is offered only once a number exists.
        ButtonAdjuntos.Enabled = (Val(TxtIdSoporte.Text) <> 0)
        ' Only n = 1 and n = 2 have their own label; every other value shows "Vista".
        LblAccion.Text = IIf(n = 1, "Creando...", IIf(n = 2, "Editando...", "Vista"))
    End Sub

    ''' <summary>
    ''' Scans the reader's columns by name, ignoring case, so "fechacrea" matches "FechaCrea". A
    ''' missing column and a database null both give "", so callers cannot tell the two apart.
    ''' </summary>
    Private Function Campo(ByVal dr As SqlClient.SqlDataReader, ByVal Nombre As String) As String
        For i As Integer = 0 To dr.FieldCount - 1
            If String.Equals(dr.GetName(i), Nombre, StringComparison.OrdinalIgnoreCase) Then Return IIf(DBNull.Value.Equals(dr(i)), "", dr(i).ToString)
        Next
        Return ""
    End Function

    Private Sub Llena_Campos()
        Abre_Coneccion_Soporte()
        ' The statement runs as exec text with a parameter. AddWithValue takes its SQL type from
        ' the Double that Val returns.
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_Soporte_Editar @IdSoporte", Conn)
        cmd.Parameters.AddWithValue("@IdSoporte", Val(TxtIdSoporte.Text))
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        ' Only the first row is read. If none comes back, the fields keep the values Inicia_campos
        ' set, and the comment grid is still loaded below.
        If dr.Read Then
            ' Cliente replaces the global client only when the record has one, while every other
            ' field is overwritten even with "".
            If Campo(dr, "Cliente") <> "" Then ComboCliente.Text = Campo(dr, "Cliente")
            ComboEmpresa.Text = Campo(dr, "Empresa")
            ' A null or unparsable date leaves the picker at the current time set by
            ' Inicia_campos.
            If IsDate(Campo(dr, "FechaCrea")) Then DTPFechaCrea.Value = CDate(Campo(dr, "FechaCrea"))
            TxtHoraCrea.Text = Campo(dr, "HoraCrea")
            TxtUsuario.Text = Campo(dr, "Usuario")
            TxtNombre.Text = Campo(dr, "Nombre")
            txttelefono.Text = Campo(dr, "Telefono")
            txtemail.Text = Campo(dr, "Email")
            TxtTexto.Text = Campo(dr, "Texto")
            ComboCategoria.Text = Campo(dr, "Categoria")
            ComboResponsable.Text = Campo(dr, "Responsable")
            ComboPrioridad.Text = Campo(dr, "Prioridad")
            ComboEstado.Text = Campo(dr, "Estado")
        End If
        ' The reader is closed and the connection released before Llena_Notas opens Conn again for
        ' its own query.
        dr.Close()
        Cierra_Coneccion()
        Llena_Notas()
    End Sub

    ''' <summary>
    ''' The comments (actions) recorded on the request.
    ''' </summary>
    Private Sub Llena_Notas()
        ' A load error is shown in a message box, and the grid is still rebound to whatever the
        ' table holds, possibly no rows.
        Dim dt As New DataTable
        Abre_Coneccion_Soporte()
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_SoporteDetalle_Buscar @IdSoporte", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdSoporte", Val(TxtIdSoporte.Text))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVRecursos.DataSource = dt
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' The mode is set before the reset, so the SelectedValueChanged raised inside
        ' Inicia_campos sees "Nuevo" with number 0 and clears the contact fields.
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' A request with no saved number has nothing to edit.
        If Val(TxtIdSoporte.Text) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Both save buttons run this method. The description is the only field checked before sending.
    ''' </summary>
    Private Sub Grabar()
        If TxtTexto.Text.Trim = "" Then
            MsgBox("Debe ingresar la Descripción del Problema.")
            Exit Sub
        End If
        Try
            Abre_Coneccion_Soporte()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Soporte_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Sent as the current number (0 when unsaved) and read back after execution, so
            ' whatever value the procedure leaves in it becomes the form's key.
            Dim Id As SqlClient.SqlParameter = cmd.Parameters.Add("@IdSoporte", SqlDbType.BigInt)
            Id.Value = Val(TxtIdSoporte.Text)
            Id.Direction = ParameterDirection.InputOutput
            ' A sized VarChar parameter makes SqlClient cut longer text to the declared length,
            ' here 10 characters.
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = ComboCliente.Text
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = ComboEmpresa.Text
            ' The picker's full DateTime is sent, time of day included, alongside the separate
            ' HoraCrea text.
            cmd.Parameters.Add("@FechaCrea", SqlDbType.DateTime).Value = DTPFechaCrea.Value
            cmd.Parameters.Add("@HoraCrea", SqlDbType.VarChar, 10).Value = TxtHoraCrea.Text
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 30).Value = TxtUsuario.Text
            cmd.Parameters.Add("@Nombre", SqlDbType.VarChar, 100).Value = TxtNombre.Text
            cmd.Parameters.Add("@Telefono", SqlDbType.VarChar, 30).Value = txttelefono.Text
            cmd.Parameters.Add("@Email", SqlDbType.VarChar, 100).Value = txtemail.Text
            cmd.Parameters.Add("@Texto", SqlDbType.Text).Value = TxtTexto.Text
            cmd.Parameters.Add("@Categoria", SqlDbType.VarChar, 50).Value = ComboCategoria.Text
            cmd.Parameters.Add("@Responsable", SqlDbType.VarChar, 50).Value = ComboResponsable.Text
            cmd.Parameters.Add("@Prioridad", SqlDbType.VarChar, 20).Value = ComboPrioridad.Text
            cmd.Parameters.Add("@Estado", SqlDbType.VarChar, 20).Value = ComboEstado.Text
            ' Cierra_Coneccion runs in the success path and again in the Catch, so the connection
            ' is released either way.
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The number is written back before Activa_Campos(3), so the comment panel and
            ' attachments button see a nonzero key and appear.
            TxtIdSoporte.Text = Id.Value
            MOD_AccionActual = "Editar"
            Activa_Campos(3)
        Catch ex As Exception
            ' On failure the form keeps its mode and everything typed, so the user can correct the
            ' data and save again.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Shares Grabar with ButtonGrabar2, so both save the same fields.
        Grabar()
    End Sub

    ''' <summary>
    ''' Category, person in charge and priority are saved with the request.
    ''' </summary>
    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdSoporte.Text) = 0 Then Exit Sub
        ' Only a Yes answer goes on to the delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion_Soporte()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Soporte_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdSoporte", SqlDbType.BigInt).Value = Val(TxtIdSoporte.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes only after the delete succeeds; on error it stays open with the
            ' request shown.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim formulario As New FormEAdjuntos
        ' Context goes to the dialog through globals: mode "Editar", the literal "Soporte" and the
        ' request number. The dialog is modal, so this form waits until it closes.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Soporte"
        VELTEVIK_LlaveActual2 = Val(TxtIdSoporte.Text)
        formulario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds the comment typed, with its action, to the request (or changes the one taken from the
    ''' grid).
    ''' </summary>
    Private Sub ButtonGrabarNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNotas.Click
        ' Needs a saved request and a non-blank comment. keybuscar 0 sends @Id 0, while a value
        ' set by a double-click sends that line's Id.
        If Val(TxtIdSoporte.Text) = 0 Or TextComentario.Text.Trim = "" Then Exit Sub
        Try
            Abre_Coneccion_Soporte()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_SoporteDetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' The Long keybuscar passes through Val, which returns the same number as a Double.
            cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = Val(keybuscar)
            cmd.Parameters.Add("@IdSoporte", SqlDbType.BigInt).Value = Val(TxtIdSoporte.Text)
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 30).Value = VELTEVIK_Usuario & ""
            cmd.Parameters.Add("@Accion", SqlDbType.VarChar, 50).Value = ComboAccion.Text
            ' The date and time come from this PC's clock at the moment of saving.
            cmd.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = Now.Date
            cmd.Parameters.Add("@Hora", SqlDbType.VarChar, 10).Value = Now.ToString("HH:mm")
            cmd.Parameters.Add("@Comentario", SqlDbType.Text).Value = TextComentario.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' These run after the Try whether or not the save worked, so the picked line is dropped
        ' and the box is emptied even after an error.
        keybuscar = 0
        TextComentario.Text = ""
        Llena_Notas()
    End Sub

    Private Sub ButtonEliminarNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarNotas.Click
        ' CurrentCell is Nothing when the grid has no rows, so there is nothing to delete.
        If IsNothing(DGVRecursos.CurrentCell) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion_Soporte()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_SoporteDetalle_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' The Id comes from the current row's "Id" cell. A Nothing value becomes "" and then 0
            ' through Val.
            cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = Val(DGVRecursos.Item("Id", DGVRecursos.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Clearing keybuscar stops a line picked earlier for change from being sent as the target
        ' of the next comment save.
        keybuscar = 0
        Llena_Notas()
    End Sub

    ''' <summary>
    ''' A comment of the grid is taken back into the comment box to be changed.
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick
        If IsNothing(DGVRecursos.CurrentCell) Then Exit Sub
        ' A row with Id 42 puts 42 in keybuscar, and the next ButtonGrabarNotas then sends @Id 42,
        ' so that line is updated.
        Dim F As DataGridViewRow = DGVRecursos.Rows(DGVRecursos.CurrentCell.RowIndex)
        keybuscar = Val(F.Cells("Id").Value & "")
        ComboAccion.Text = F.Cells("Accion").Value & ""
        TextComentario.Text = F.Cells("Comentario").Value & ""
    End Sub

    Private Sub DGVRecursos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellContentClick
        ' A click on a comment shows it whole.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' The tooltip receives the cell's full text, so a comment cut off in the cell can be read
        ' by hovering over it.
        If DGVRecursos.Columns(e.ColumnIndex).Name = "Comentario" Then
            DGVRecursos.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = DGVRecursos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & ""
        End If
    End Sub

    ''' <summary>
    ''' The companies of the client chosen.
    ''' </summary>
    Private Sub ComboCliente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCliente.SelectedIndexChanged
        ' Runs on every client change, including the one raised by Inicia_campos, and uses the ADM
        ' connection helper instead of the support one.
        Dim dt As New DataTable
        Abre_Coneccion_ADM()
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mempresas_Buscar @Cliente", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", ComboCliente.Text)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' The typed company is kept across Items.Clear. When the box was empty, the global company
        ' is used instead.
        Dim Actual As String = ComboEmpresa.Text
        ComboEmpresa.Items.Clear()
        ' If the result has no Empresa column, the list stays empty and only the kept or global
        ' company text shows.
        If dt.Columns.Contains("Empresa") Then
            For Each Fila As DataRow In dt.Rows
                ComboEmpresa.Items.Add(Fila("Empresa").ToString)
            Next
        End If
        ComboEmpresa.Text = IIf(Actual <> "", Actual, VELTEVIK_Empresa & "")
    End Sub

    Private Sub ComboCliente_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCliente.SelectedValueChanged
        ' The client of the request is the contact's company; its contact data start empty.
        If MOD_AccionActual = "Nuevo" And Val(TxtIdSoporte.Text) = 0 Then
            ' In edit or view mode the contact details read from the record stay untouched.
            TxtNombre.Text = ""
            txttelefono.Text = ""
            txtemail.Text = ""
        End If
    End Sub

    Private Sub ComboEstado_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboEstado.SelectedIndexChanged
        ' Mirrors the chosen state into txtEstado each time the selected index changes.
        txtEstado.Text = ComboEstado.Text
    End Sub

    ''' <summary>
    ''' Time left = expected response time less the time elapsed (negative: delay).
    ''' </summary>
    Private Sub TextTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextTrans.TextChanged
        ' Recomputed only when TextTrans changes and both texts are numeric. For example,
        ' TextTDifTrans "8" and TextTrans "10.5" give "-2.50".
        If IsNumeric(TextTrans.Text) And IsNumeric(TextTDifTrans.Text) Then
            TxtRestaORetraso.Text = (CDbl(TextTDifTrans.Text) - CDbl(TextTrans.Text)).ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Sends the message typed: it is saved as a line (action "Mensaje") of the request, from the
    ''' user, and the message history is listed again.
    ''' </summary>
    Private Sub BtnEnviarMensaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnviarMensaje.Click
        ' Messages are lines of a saved request, so a number is required first. A blank message is
        ' ignored without any notice.
        If Val(TxtIdSoporte.Text) = 0 Then
            MsgBox("Debe grabar la solicitud primero.")
            Exit Sub
        End If
        If TxtMensajeria.Text.Trim = "" Then Exit Sub
        Try
            Abre_Coneccion_Soporte()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_SoporteDetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' @Id is always 0 here, so every send adds a new line. @De is the current user and
            ' @Para is the chosen responsible person.
            cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = 0
            cmd.Parameters.Add("@IdSoporte", SqlDbType.BigInt).Value = Val(TxtIdSoporte.Text)
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 30).Value = VELTEVIK_Usuario & ""
            cmd.Parameters.Add("@Accion", SqlDbType.VarChar, 50).Value = "Mensaje"
            cmd.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = Now.Date
            cmd.Parameters.Add("@Hora", SqlDbType.VarChar, 10).Value = Now.ToString("HH:mm")
            cmd.Parameters.Add("@Comentario", SqlDbType.Text).Value = TxtMensajeria.Text
            cmd.Parameters.Add("@De", SqlDbType.VarChar, 30).Value = VELTEVIK_Usuario & ""
            cmd.Parameters.Add("@Para", SqlDbType.VarChar, 50).Value = ComboResponsable.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            ' Leaving on failure keeps the typed message in its box for another try.
            Exit Sub
        End Try
        TxtMensajeria.Text = ""
        ' Refreshes the comment grid, then queries the same lines again to fill the message
        ' history.
        Llena_Notas()
        Dim dt As New DataTable
        Abre_Coneccion_Soporte()
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_SoporteDetalle_Buscar @IdSoporte", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdSoporte", Val(TxtIdSoporte.Text))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The history grid is filled only here, so it shows nothing until a message is sent in
        ' this session.
        DGVHistorialM.AutoGenerateColumns = False
        If dt.Columns.Contains("Accion") Then
            ' The DataView filter keeps only rows whose Accion is 'Mensaje'. Without an Accion
            ' column the whole table is shown unfiltered.
            DGVHistorialM.DataSource = New DataView(dt, "Accion = 'Mensaje'", "", DataViewRowState.CurrentRows)
        Else
            DGVHistorialM.DataSource = dt
        End If
    End Sub

    Private Sub ButtonAyudaMedioInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMedioInf.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub

End Class
