' Lists the rows that TORVEREX_RemContratoArchivos_Buscar returns for one Uso value, and lets the
' user add, edit or delete them. The Uso value arrives once, in slot VELTEVIK_LlaveActual at load.
' It is kept in xUso and goes into the title, every search and every call to
' FormERemConfiguraContratosEdit.Desplegar. There is no Activated handler, so each button that
' changes data calls Buscar itself afterwards. Editar keeps the chosen Id in KeyBuscar so that the
' reload reselects it.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemInformes

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Private xUso As String


    Private Sub FormBRemInformes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemInformes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Slot 1 brings the contract type whose templates are listed.
        xUso = VELTEVIK_LlaveActual & ""
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The title shows the Uso value, so an empty slot leaves just "Informes ".
        Me.Text = "Informes " & xUso
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemContratoArchivos_Buscar @Cliente,@Empresa,@Uso", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Uso", xUso)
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
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("Id") Then
            Dim i As Integer = SBuscar.Find("Id", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim f As New FormERemConfiguraContratosEdit
        ' An Id of 0 is passed for a new row; Buscar runs as soon as Desplegar returns.
        f.Desplegar(0, xUso)
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Not HayFila(DGVBuscar) Then Exit Sub
        Dim f As New FormERemConfiguraContratosEdit
        KeyBuscar = Valor(DGVBuscar, "Id")
        ' KeyBuscar keeps the Id as text for Find, while Desplegar gets it through Val, so a blank
        ' Id is passed as 0.
        f.Desplegar(Val(Valor(DGVBuscar, "Id")), xUso)
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Not HayFila(DGVBuscar) Then Exit Sub
        ' With a Yes/No box only No cancels; Yes goes on to delete the Id of the selected row.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemContratoArchivos_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Val turns a blank Id into 0, which is what the delete procedure then receives.
            CMD.Parameters.AddWithValue("@Id", Val(Valor(DGVBuscar, "Id")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The connection is closed and the list reloaded whether the delete succeeded or its error
        ' was shown.
        Cierra_Coneccion()
        Buscar()
    End Sub

End Class
