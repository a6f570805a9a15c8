' Edits one dashboard header: its description, date range, SoloObrasActivas flag and state. Load
' reads the action and the number from the session values and sets defaults. When editing with a
' non-zero number, it reads the saved row through AADash_Cabeza_Editar on top of those defaults.
' ButtonGrabar validates and sends every field to AADash_Cabeza_Grabar, and ButtonEliminar removes
' the row through AADash_Cabeza_Eliminar. MOD_IdDasch is the key shared by all three procedures.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEDash

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load. Only "Editar", in any case under Option Compare
    ''' Text, loads an existing row.
    ''' </summary>
    Public MOD_AccionActual As String
    ' Number of the dashboard being edited (idDasch); 0 while creating.
    Public MOD_IdDasch As Long

    Private Sub FormEDash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEDash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val gives 0 for an empty or non-numeric key, which leads to the new-dashboard branch
        ' below.
        MOD_IdDasch = Val(VELTEVIK_LlaveActual & "")
        ComboSoloObrasActivas.Text = "Si"
        ComboEstado.Text = "Activo"
        ' The dates default to January 1 of the current year through today. A saved row overwrites
        ' only the dates that are not null.
        DTPFechaDesde.Value = DateSerial(Year(Now), 1, 1)
        DTPFechaHasta.Value = Today
        If MOD_AccionActual = "Editar" And MOD_IdDasch <> 0 Then
            TxtNro.Text = MOD_IdDasch
            Llena_Campos()
            ButtonEliminar.Enabled = True
        Else
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Cmd.CommandText = "exec AADash_Cabeza_Editar @Cliente, @Empresa, @IdDasch"
        Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdDasch", MOD_IdDasch)
        Cmd.Connection = Conn
        dr = Cmd.ExecuteReader()
        ' Without a row the defaults stay, although TxtNro already shows the number.
        If dr.Read() Then
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(dr.Item("descripcion")), "", dr.Item("descripcion"))
            If Not DBNull.Value.Equals(dr.Item("FechaDesde")) Then DTPFechaDesde.Value = dr.Item("FechaDesde")
            If Not DBNull.Value.Equals(dr.Item("FechaHasta")) Then DTPFechaHasta.Value = dr.Item("FechaHasta")
            ' A null flag or state falls back to the same Si and Activo defaults set at load.
            ComboSoloObrasActivas.Text = IIf(DBNull.Value.Equals(dr.Item("SoloObrasActivas")), "Si", dr.Item("SoloObrasActivas"))
            ComboEstado.Text = IIf(DBNull.Value.Equals(dr.Item("Estado")), "Activo", dr.Item("Estado"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Trim(TxtDescripcion.Text) = "" Then
            MsgBox("Debe ingresar la descripción.")
            Exit Sub
        End If
        ' Equal dates pass; only a start later than the end is refused. The comparison uses the
        ' full Value, and .Date drops the time only when the values are sent.
        If DTPFechaDesde.Value > DTPFechaHasta.Value Then
            MsgBox("La fecha desde no puede ser mayor que la fecha hasta.")
            Exit Sub
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec AADash_Cabeza_Grabar @Cliente,@Empresa,@IdDasch,@Descripcion,@FechaDesde,@FechaHasta,@SoloObrasActivas,@Estado"
            Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdDasch", MOD_IdDasch)
            Cmd.Parameters.AddWithValue("@Descripcion", Trim(TxtDescripcion.Text))
            Cmd.Parameters.AddWithValue("@FechaDesde", DTPFechaDesde.Value.Date)
            Cmd.Parameters.AddWithValue("@FechaHasta", DTPFechaHasta.Value.Date)
            Cmd.Parameters.AddWithValue("@SoloObrasActivas", ComboSoloObrasActivas.Text)
            Cmd.Parameters.AddWithValue("@Estado", ComboEstado.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the connection is closed and the form stays open with the typed data.
            MsgBox(ex.Message)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec AADash_Cabeza_Eliminar @Cliente,@Empresa,@IdDasch"
            Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdDasch", MOD_IdDasch)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' The form closes after the delete attempt, including when it failed and only the message
        ' was shown.
        Me.Close()
    End Sub
End Class
