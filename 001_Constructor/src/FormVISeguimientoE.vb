' Edits a follow-up, meaning a header with a client's contact data, together with its grid of
' dated activities. Load fills the state combos and clears the activity panel. It then loads the
' header through Llena_Campos and the activities through Llena_Actividades, which reselects the
' activity named in VELTEVIK_LlaveActual2. Clicking a row copies it into the panel through
' Muestra_Actividad. Grabar_Actividad saves the panel, saving the header first when it has no id
' yet, and then reloads the grid. Header and activity each save through a procedure with an
' InputOutput id, so 0 means insert and the returned id turns later saves into updates.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVISeguimientoE
    ''' <summary>
    ''' Holds the mode given by the caller. Grabar switches it to "Editar" after a save; inside this
    ''' form it is only written.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVISeguimientoE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVISeguimientoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The follow-up comes in VELTEVIK_LlaveActual (0 for a new one); the activity lists give also the
        ' activity to show in VELTEVIK_LlaveActual2.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The & "" turns Nothing into an empty string, so a missing key gives 0 and the form
        ' starts as a new follow-up.
        TxtIdSeg.Text = Val(VELTEVIK_LlaveActual & "")
        ' The current project is the default code; Llena_Campos replaces it for a saved follow-up.
        TxtCodProy.Text = VELTEVIK_Proyecto & ""
        ' Only aEstadoDoc(1) and aEstadoDoc(2) are offered, with the first preselected for a new
        ' follow-up.
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        ComboEstadoLin.Items.Add(aEstadoDoc(1))
        ComboEstadoLin.Items.Add(aEstadoDoc(2))
        ComboEstadoLin.SelectedIndex = 0
        ' The grid shows only its designer columns, and Muestra_Actividad and Llena_Actividades
        ' read cells by name, so those columns must exist.
        DGVActividades.AutoGenerateColumns = False
        DGVActividades.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVActividades.MultiSelect = False
        Limpia_Actividad()
        ' This must come after Limpia_Actividad, which sets TxtIdSegDet to 0 and would otherwise
        ' wipe the requested activity.
        TxtIdSegDet.Text = Val(VELTEVIK_LlaveActual2 & "")
        Llena_Campos()
        ' The activities load last, so the requested one is copied into the panel after everything
        ' else is set.
        Llena_Actividades()
    End Sub

    Private Sub Llena_Campos()
        ' A new follow-up has no header to read.
        If Val(TxtIdSeg.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VISeguimiento_Editar @Cliente,@Empresa,@IdSeg", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdSeg", Val(TxtIdSeg.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            ' If no row comes back, the defaults stay and TxtIdSeg keeps the requested id.
            If Rd.Read() Then
                ' IIf evaluates both branches, which works here because reading a column does not
                ' fail. DBNull becomes "" in every field.
                TxtCodProy.Text = IIf(DBNull.Value.Equals(Rd("CodProy")), "", Rd("CodProy"))
                ComboEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(Rd("Nombre")), "", Rd("Nombre"))
                TxtContacto.Text = IIf(DBNull.Value.Equals(Rd("Contacto")), "", Rd("Contacto"))
                TxtDireccion.Text = IIf(DBNull.Value.Equals(Rd("Direccion")), "", Rd("Direccion"))
                TxtTelefono1.Text = IIf(DBNull.Value.Equals(Rd("Telefono1")), "", Rd("Telefono1"))
                TxtTelefono2.Text = IIf(DBNull.Value.Equals(Rd("Telefono2")), "", Rd("Telefono2"))
                TxtCelular.Text = IIf(DBNull.Value.Equals(Rd("Celular")), "", Rd("Celular"))
                TxtEMail.Text = IIf(DBNull.Value.Equals(Rd("EMail")), "", Rd("EMail"))
                TxtMedioInf.Text = IIf(DBNull.Value.Equals(Rd("MedioInf")), "", Rd("MedioInf"))
                TxtInterezadoEn.Text = IIf(DBNull.Value.Equals(Rd("InterezadoEn")), "", Rd("InterezadoEn"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Actividades()
        ' The table is created before the id check, so a follow-up with no id binds an empty table
        ' and the grid clears.
        Dim dt As New DataTable
        If Val(TxtIdSeg.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim da As New SqlDataAdapter("exec TORVEREX_VISeguimientoDet_Buscar @Cliente,@Empresa,@IdSeg", Conn)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            da.SelectCommand.Parameters.AddWithValue("@IdSeg", Val(TxtIdSeg.Text))
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
        End If
        DGVActividades.DataSource = dt
        ' The activity being edited is shown again after each reload.
        For Each Fila As DataGridViewRow In DGVActividades.Rows
            ' The <> 0 test keeps a blank panel from matching any row. For example, with
            ' TxtIdSegDet at 34 the row whose IdSegDet is 34 is selected and its values are copied
            ' into the panel.
            If Val(Fila.Cells("IdSegDet").Value & "") = Val(TxtIdSegDet.Text) And Val(TxtIdSegDet.Text) <> 0 Then
                Fila.Selected = True
                Muestra_Actividad(Fila.Index)
            End If
        Next
    End Sub

    Private Sub Muestra_Actividad(ByVal Fila As Integer)
        ' Taking the row's id makes the next Grabar_Actividad update this activity instead of
        ' inserting a new one.
        TxtIdSegDet.Text = Val(DGVActividades.Item("IdSegDet", Fila).Value & "")
        ' IsDate skips DBNull, so a missing date leaves the picker at its previous value.
        If IsDate(DGVActividades.Item("Fecha", Fila).Value) Then DTPFecha.Value = DGVActividades.Item("Fecha", Fila).Value
        If IsDate(DGVActividades.Item("FAgendada", Fila).Value) Then DTPFAgendada.Value = DGVActividades.Item("FAgendada", Fila).Value
        TxtHora.Text = DGVActividades.Item("Hora", Fila).Value & ""
        TxtResponsable.Text = DGVActividades.Item("Responsable", Fila).Value & ""
        TxtActividad.Text = DGVActividades.Item("Actividad", Fila).Value & ""
        TxtCompromiso.Text = DGVActividades.Item("Compromiso", Fila).Value & ""
        ' An empty state leaves the combo's current choice unchanged.
        If DGVActividades.Item("EstadoLin", Fila).Value & "" <> "" Then ComboEstadoLin.Text = DGVActividades.Item("EstadoLin", Fila).Value
    End Sub

    Private Sub Limpia_Actividad()
        ' An id of 0 makes the next Grabar_Actividad insert a new activity.
        TxtIdSegDet.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        DTPFAgendada.Value = VELTEVIK_Fecha
        ' The time is shown on a 24-hour clock; for example, 2:05 pm becomes "14:05".
        TxtHora.Text = Format(Now, "HH:mm")
        TxtResponsable.Text = VELTEVIK_Usuario & ""
        TxtActividad.Text = ""
        TxtCompromiso.Text = ""
        ComboEstadoLin.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns a Boolean so that Grabar_Actividad can stop when the header fails to save. The
    ''' "Grabado." message lives in ButtonGrabar_Click, so a header save started by an activity
    ''' makes no message.
    ''' </summary>
    Private Function Grabar() As Boolean
        ' The client name is the only field this form requires.
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe ingresar el cliente.")
            Return False
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VISeguimiento_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' In the InputOutput id, 0 goes in for a new follow-up and the procedure hands back
            ' the id.
            Dim pId As New SqlParameter("@IdSeg", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdSeg.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@CodProy", TxtCodProy.Text)
            Cmd.Parameters.AddWithValue("@Estado", ComboEstado.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Contacto", TxtContacto.Text)
            Cmd.Parameters.AddWithValue("@Direccion", TxtDireccion.Text)
            Cmd.Parameters.AddWithValue("@Telefono1", TxtTelefono1.Text)
            Cmd.Parameters.AddWithValue("@Telefono2", TxtTelefono2.Text)
            Cmd.Parameters.AddWithValue("@Celular", TxtCelular.Text)
            Cmd.Parameters.AddWithValue("@EMail", TxtEMail.Text)
            Cmd.Parameters.AddWithValue("@MedioInf", TxtMedioInf.Text)
            Cmd.Parameters.AddWithValue("@InterezadoEn", TxtInterezadoEn.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            ' Keeping the returned id makes later saves update this header, and gives the
            ' activities their IdSeg.
            TxtIdSeg.Text = pId.Value
            ' The search screen repositions on the saved follow-up through VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(TxtIdSeg.Text)
            MOD_AccionActual = "Editar"
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' The connection is closed here because the Return skips the Cierra_Coneccion below.
            Cierra_Coneccion()
            Return False
        End Try
        Cierra_Coneccion()
        Return True
    End Function

    Private Sub Grabar_Actividad()
        If Trim(TxtActividad.Text) = "" Then
            MsgBox("Debe ingresar la actividad.")
            Exit Sub
        End If
        ' A new follow-up is saved first, so the activity has its IdSeg.
        If Val(TxtIdSeg.Text) = 0 Then
            ' If the header fails to save, no activity is written without its IdSeg.
            If Not Grabar() Then Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VISeguimientoDet_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' In the InputOutput id, 0 from Limpia_Actividad inserts, and an id copied by
            ' Muestra_Actividad updates that activity.
            Dim pId As New SqlParameter("@IdSegDet", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdSegDet.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@IdSeg", Val(TxtIdSeg.Text))
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Fecha", DTPFecha.Value.Date)
            Cmd.Parameters.AddWithValue("@Hora", TxtHora.Text)
            Cmd.Parameters.AddWithValue("@FAgendada", DTPFAgendada.Value.Date)
            Cmd.Parameters.AddWithValue("@Responsable", TxtResponsable.Text)
            Cmd.Parameters.AddWithValue("@Actividad", TxtActividad.Text)
            Cmd.Parameters.AddWithValue("@Compromiso", TxtCompromiso.Text)
            Cmd.Parameters.AddWithValue("@EstadoLin", ComboEstadoLin.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            ' Keeping the returned id lets Llena_Actividades select the saved activity again.
            ' After an error, TxtIdSegDet keeps its old value.
            TxtIdSegDet.Text = pId.Value
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Reloads the grid after both success and error, so it shows what the database holds.
        Llena_Actividades()
    End Sub

    Private Sub Eliminar_Actividad()
        ' An activity that was never saved has nothing to delete.
        If Val(TxtIdSegDet.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina la actividad?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VISeguimientoDet_Eliminar @Cliente,@Empresa,@IdSegDet", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdSegDet", Val(TxtIdSegDet.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Clearing the panel first sets TxtIdSegDet to 0, so the reload selects no row.
        Limpia_Actividad()
        Llena_Actividades()
    End Sub

    Private Sub Eliminar()
        ' A follow-up that was never saved has nothing to delete.
        If Val(TxtIdSeg.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina el seguimiento?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VISeguimiento_Eliminar @Cliente,@Empresa,@IdSeg", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdSeg", Val(TxtIdSeg.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Set to 0 so that the search screen has no deleted follow-up to reposition on.
        VELTEVIK_varnum1 = 0
        ' The form closes after the attempt, whether or not the delete raised an error.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Grabar() Then MsgBox("Grabado.")
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub ButtonNuevaAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaAct.Click
        Limpia_Actividad()
    End Sub

    Private Sub ButtonGrabarAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarAct.Click
        Grabar_Actividad()
    End Sub

    Private Sub ButtonEliminarAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarAct.Click
        Eliminar_Actividad()
    End Sub

    Private Sub DGVActividades_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVActividades.CellClick
        ' A click on the header row has RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then Muestra_Actividad(e.RowIndex)
    End Sub
End Class
