' Edits one company record. On load it reads the current action and key from shared globals: with
' a key it fills the fields from a stored-procedure read, and without one it leaves the code box
' editable and disables delete. Saving checks the code and business name, runs Verif_CantEmpresas
' only for new records, writes every field in one call and closes the form. Each database step
' opens the shared connection with Abre_Coneccion and releases it with Cierra_Coneccion.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEEmpresas

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load. The save handler compares it with "Nuevo" to
    ''' decide whether the company-count check runs.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEEmpresas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEmpresas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing key into an empty string, so the test below catches both
        ' cases.
        TxtEmpresa.Text = VELTEVIK_LlaveActual & ""
        If TxtEmpresa.Text <> "" Then
            ' An existing company's code is locked because it is the key that the save and delete
            ' procedures use.
            TxtEmpresa.ReadOnly = True
            Llena_Campos()
        Else
            TxtEmpresa.ReadOnly = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Cmd.CommandText = "exec TORVEREX_mempresas_Editar @Cliente, @Empresa, ''"
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", TxtEmpresa.Text)
        Cmd.Connection = Conn
        dr = Cmd.ExecuteReader()
        ' When no row comes back, every field keeps what it showed before.
        If dr.Read() Then
            TxtRut.Text = IIf(DBNull.Value.Equals(dr.Item("Rut")), "", dr.Item("Rut"))
            TxtRazonSocial.Text = IIf(DBNull.Value.Equals(dr.Item("RazonSocial")), "", dr.Item("RazonSocial"))
            TxtGiro.Text = IIf(DBNull.Value.Equals(dr.Item("Giro")), "", dr.Item("Giro"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(dr.Item("Direccion")), "", dr.Item("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(dr.Item("Comuna")), "", dr.Item("Comuna"))
            TxtCiudad.Text = IIf(DBNull.Value.Equals(dr.Item("Ciudad")), "", dr.Item("Ciudad"))
            TxtFonos.Text = IIf(DBNull.Value.Equals(dr.Item("Fonos")), "", dr.Item("Fonos"))
            TxtEMail.Text = IIf(DBNull.Value.Equals(dr.Item("EMail")), "", dr.Item("EMail"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Both fields are trimmed first, so text made only of spaces counts as missing.
        If Trim(TxtEmpresa.Text) = "" Or Trim(TxtRazonSocial.Text) = "" Then
            MsgBox("Debe especificar código y razón social.")
            Exit Sub
        End If
        ' A new company must fit in the licensed number of companies.
        If MOD_AccionActual = "Nuevo" Then
            If Verif_CantEmpresas(Trim(TxtEmpresa.Text)) = False Then
                MsgBox("Ha superado la cantidad de empresas permitida.")
                Exit Sub
            End If
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            ' The same procedure is called for new and existing companies. Every text value is
            ' trimmed before it is sent.
            Cmd.CommandText = "exec TORVEREX_mempresas_Grabar @Cliente,@Empresa,@Rut,@RazonSocial,@Giro,@Direccion,@Comuna,@Ciudad,@Fonos,@EMail"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", Trim(TxtEmpresa.Text))
            Cmd.Parameters.AddWithValue("@Rut", Trim(TxtRut.Text))
            Cmd.Parameters.AddWithValue("@RazonSocial", Trim(TxtRazonSocial.Text))
            Cmd.Parameters.AddWithValue("@Giro", Trim(TxtGiro.Text))
            Cmd.Parameters.AddWithValue("@Direccion", Trim(TxtDireccion.Text))
            Cmd.Parameters.AddWithValue("@Comuna", Trim(TxtComuna.Text))
            Cmd.Parameters.AddWithValue("@Ciudad", Trim(TxtCiudad.Text))
            Cmd.Parameters.AddWithValue("@Fonos", Trim(TxtFonos.Text))
            Cmd.Parameters.AddWithValue("@EMail", Trim(TxtEMail.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the connection is closed and the form stays open with the typed values,
            ' so the user can retry. Only a save that succeeds closes the form.
            MsgBox(ex.Message)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Any answer other than Yes cancels before the connection is opened.
        If MsgBox("¿Elimina la empresa " & TxtEmpresa.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mempresas_Eliminar @Cliente,@Empresa"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", Trim(TxtEmpresa.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Unlike a save, a failed delete still goes on to close the connection and the form
            ' after the message.
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub
End Class
