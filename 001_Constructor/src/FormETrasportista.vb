' Creates or edits a vehicle and driver record that belongs to a person. On load it reads the
' person id and the action from the shared variables. In "Editar" mode it also reads the transport
' id and fetches that row. In any other mode it starts a new record prefilled from shared strings.
' Saving requires a plate, passes the driver's RUT through ChequeaRut, sends every field through
' one stored procedure with the current id, and closes the form on success.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormETrasportista

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Person key taken from VELTEVIK_LlaveActual. It is sent on both the read and the save.
    ''' </summary>
    Public MOD_IdPer As Long
    ' Id of the vehicle/driver being edited; 0 while creating.
    Public MOD_IdTransportista As Long

    Private Sub FormETrasportista_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormBTransportista opens this screen for a new record without setting the action, so
        ' the edit action is not left behind for that next call.
        If MOD_AccionActual = "Editar" Then VELTEVIK_AccionActual = ""
        ClearMemory()
    End Sub

    Private Sub FormETrasportista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_IdPer = Val(VELTEVIK_LlaveActual & "")
        TxtIdPer.Text = MOD_IdPer
        ' Defaults to active. Llena_Campos overwrites it when a row is found.
        ComboEstado.Text = "Si"
        If MOD_AccionActual = "Editar" Then
            MOD_IdTransportista = Val(VELTEVIK_LlaveActual2 & "")
            ' The shared name remains only if Llena_Campos finds no row, because a found row
            ' overwrites it.
            TxtNombreChofer.Text = VELTEVIK_LlaveActual3 & ""
            Llena_Campos()
        Else
            MOD_IdTransportista = 0
            ' In create mode the caller's shared strings prefill the RUT and the company name.
            TxtRut.Text = VELTEVIK_varstr2 & ""
            TxtRazonSocial.Text = VELTEVIK_LlaveActual3 & ""
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Cmd.CommandText = "exec TORVEREX_mTransportista_Editar @Cliente,@Empresa,@IdPer,@IdTransportista"
        ' If substitutes "" only when the shared value is Nothing.
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@IdPer", MOD_IdPer)
        Cmd.Parameters.AddWithValue("@IdTransportista", MOD_IdTransportista)
        Cmd.Connection = Conn
        dr = Cmd.ExecuteReader()
        If dr.Read() Then
            TxtPatente.Text = IIf(DBNull.Value.Equals(dr.Item("Patente")), "", dr.Item("Patente"))
            TxtModelo.Text = IIf(DBNull.Value.Equals(dr.Item("Modelo")), "", dr.Item("Modelo"))
            TxtRutChofer.Text = IIf(DBNull.Value.Equals(dr.Item("RutChofer")), "", dr.Item("RutChofer"))
            TxtNombreChofer.Text = IIf(DBNull.Value.Equals(dr.Item("NombreChofer")), "", dr.Item("NombreChofer"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(dr.Item("Descripcion")), "", dr.Item("Descripcion"))
            ' Estado 1 shows "Si". Any other value, including null through Val(""), shows "No".
            ComboEstado.Text = IIf(Val(dr.Item("Estado") & "") = 1, "Si", "No")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A plate made only of spaces is rejected like an empty one.
        If Trim(TxtPatente.Text) = "" Then
            MsgBox("Debe ingresar la patente.")
            Exit Sub
        End If
        ' An empty driver RUT is saved as is, without passing through ChequeaRut.
        If TxtRutChofer.Text <> "" Then TxtRutChofer.Text = ChequeaRut(TxtRutChofer.Text)
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mTransportista_Grabar @Cliente,@Empresa,@IdPer,@IdTransportista,@Patente,@Modelo,@RutChofer,@NombreChofer,@Descripcion,@Estado"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@IdPer", MOD_IdPer)
            Cmd.Parameters.AddWithValue("@IdTransportista", MOD_IdTransportista)
            Cmd.Parameters.AddWithValue("@Patente", Trim(TxtPatente.Text))
            Cmd.Parameters.AddWithValue("@Modelo", Trim(TxtModelo.Text))
            Cmd.Parameters.AddWithValue("@RutChofer", Trim(TxtRutChofer.Text))
            Cmd.Parameters.AddWithValue("@NombreChofer", Trim(TxtNombreChofer.Text))
            Cmd.Parameters.AddWithValue("@Descripcion", Trim(TxtDescripcion.Text))
            ' Under Option Compare Text, "si" also counts as active. Any other text saves 0.
            Cmd.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text = "Si", 1, 0))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On error the connection is closed and the form stays open, so the user can correct
            ' the data and save again.
            MsgBox(ex.Message)
            Cierra_Coneccion()
            Exit Sub
        End Try
        Cierra_Coneccion()
        Me.Close()
    End Sub
End Class
