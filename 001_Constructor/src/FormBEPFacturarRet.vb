' Lists the document headers tied to one administration key by running a stored procedure and
' binding its rows to a grid, and opens dialogs to add or edit entries. On load the form copies
' the shared action and key values into its own fields, disables editing, sets single full-row
' selection, then searches. The search runs again on every activation, so changes made in a dialog
' appear when focus returns. Before opening a dialog, the form writes the action and keys back
' into the shared values.
Imports System.Data.SqlClient

Public Class FormBEPFacturarRet
    Public MOD_AccionActual As String
    Public KeyBuscar As Long

    Private Sub FormBEPFacturarRet_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBEPFacturarRet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBEPFacturarRet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdEPAdmin.Text = VELTEVIK_LlaveActual
        TxtMoneda.Text= VELTEVIK_LlaveActual2

        ' While this is zero, Buscar does not look for a row to select and scroll to.
        KeyBuscar = 0

        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

#Region "Edit. datos"

    Private Sub Nuevo()
        Dim Tabla_Nueva As New FormEEPFacturarRet
        VELTEVIK_AccionActual = "Nuevo"
        ' Val yields 0 for non-numeric text rather than raising an error.
        VELTEVIK_LlaveActual = Val(TxtIdEPAdmin.text)
        VELTEVIK_LlaveActual2=TxtMoneda.Text

        Tabla_Nueva.ShowDialog()
    End Sub


    Private Sub Editar()
        Dim Tabla_Edita As New FormEPerfiles

        ' A dialog opens only when a current cell exists and is selected, so a double-click on an
        ' empty grid does nothing.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim Edita As New FormECompraDoc
                VELTEVIK_AccionActual = "Editar"
                ' The keys are read from the IdCabeza and TipoDoc columns, so the procedure's
                ' result must contain both.
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value


                Edita.ShowDialog()

            End If
        End If

    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sql As String = "exec TORVEREX_compdoccabeza_BuscarepRet @IdEPAdmin"

        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Dim bs As BindingSource = New BindingSource
        Dim Dt1 As DataTable = New DataTable
        Dim Linea As Integer

        Try
            da.Fill(Dt1)
            bs.DataSource = Dt1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' If Fill fails, the binding source never gets a data source, so the grid is cleared
        ' below.
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row matches, which skips the scroll; if IdCabeza 15 is at
            ' row 3, row 3 becomes current and is scrolled to the top.
            Linea = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = Linea
            DGVBuscar.DataSource = bs
            If Linea >= 0 Then
                If Linea >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = Linea
                End If
            End If
        End If
        ' Edit is enabled after every search, even a failed or empty one.
        ButtonEditar.Enabled = True
    End Sub

#End Region

    Private Sub Inicia_campos()
        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBEPFacturarRet" 'nombre del formulario
        formulario.Show()
    End Sub

End Class
