' Shows the categories linked to one person key in a grid and lets the user add or remove them
' through stored procedures. On load the form takes the key from shared state, checks user rights,
' then calls Buscar to fill the grid. Adding reads a class code that FormERecursosClase leaves in
' VELTEVIK_varstr1. Deleting takes the class code from the Clase column of the current row. Both
' run a procedure under the same cliente, empresa and person key, close the connection, then call
' Buscar again to rebind the grid.
Option Compare Text

Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class FormEPersonasRubros

    ''' <summary>
    ''' Person key for this form instance, kept as a string. It is passed to Int parameters, so a
    ''' non-numeric value fails only when a command executes.
    ''' </summary>
    Public MOD_LlaveActual As String

    Private Sub FormEPersonasRubros_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEPersonasRubros_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPersonasRubros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Copy the shared key before Buscar runs, because every query here reads MOD_LlaveActual,
        ' and the help button later overwrites VELTEVIK_LlaveActual.
        MOD_LlaveActual = VELTEVIK_LlaveActual

        ' When Valida_Usuario returns False, the add and delete buttons are disabled but the grid
        ' still loads.
        Inicia_Usuario()

        Buscar()

        ' Whole-row, single-row selection means a selected current cell always stands for exactly
        ' one row, which is what ButtonEliminar depends on.
        DGVRubros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRubros.MultiSelect = False

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        Dim Formulario As New FormERecursosClase

        ' Clearing first stops a stale code from an earlier dialog being saved if this dialog
        ' closes without a choice.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        Formulario.ShowDialog()

        ' An empty value means nothing was chosen, so no insert runs.
        If VELTEVIK_varstr1 <> "" Then

            Try

                Abre_Coneccion(False)

                Dim Comm As New SqlClient.SqlCommand("TORVEREX_mperrubros_Grabar", Conn)

                Comm.CommandType = CommandType.StoredProcedure

                Dim Param1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Param1.Value = VELTEVIK_Cliente
                Comm.Parameters.Add(Param1)

                Dim Param2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Param2.Value = VELTEVIK_Empresa
                Comm.Parameters.Add(Param2)

                Dim Param3 As New SqlClient.SqlParameter("@IdPer", SqlDbType.Int)
                Param3.Value = MOD_LlaveActual
                Comm.Parameters.Add(Param3)

                Dim Param4 As New SqlClient.SqlParameter("@clase", SqlDbType.VarChar, 10)
                Param4.Value = VELTEVIK_varstr1
                Comm.Parameters.Add(Param4)

                Comm.ExecuteReader()

                ' Closed before Buscar, which opens its own connection.
                Cierra_Coneccion()

                Buscar()

            Catch myerror As Exception

                ' Closed on failure too, before the full exception text is shown.
                Cierra_Coneccion()

                MsgBox(myerror.ToString)

            End Try

        End If

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' Only an explicit No stops the delete; Yes continues.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' With an empty grid or no selected cell, nothing is deleted even after confirming.
        If IsNothing(DGVRubros.CurrentCell) = False Then
            If DGVRubros.CurrentCell.Selected = True Then

                Try

                    Abre_Coneccion(False)

                    Dim Comm As New SqlClient.SqlCommand("TORVEREX_mperrubros_Eliminar", Conn)

                    Comm.CommandType = CommandType.StoredProcedure

                    Dim Param1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    Param1.Value = VELTEVIK_Cliente
                    Comm.Parameters.Add(Param1)

                    Dim Param2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    Param2.Value = VELTEVIK_Empresa
                    Comm.Parameters.Add(Param2)

                    Dim Param3 As New SqlClient.SqlParameter("@IdPer", SqlDbType.Int)
                    Param3.Value = MOD_LlaveActual
                    Comm.Parameters.Add(Param3)

                    Dim Param4 As New SqlClient.SqlParameter("@clase", SqlDbType.VarChar, 10)
                    ' Reads the Clase column of the current row, so the search procedure must
                    ' return a column with that name.
                    Param4.Value = DGVRubros.Item("Clase", DGVRubros.CurrentCell.RowIndex).Value
                    Comm.Parameters.Add(Param4)

                    Comm.ExecuteReader()

                    Cierra_Coneccion()

                    Buscar()

                Catch myerror As Exception

                    Cierra_Coneccion()

                    MsgBox(myerror.ToString)

                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the search procedure for the current cliente, empresa and person key, then binds the
    ''' Rubros table to the grid. Errors are shown in a message, and the connection is closed either
    ''' way.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim Sql As String

        Sql = "exec TORVEREX_mperrubros_buscar @cliente,@empresa,@IdPer"

        Dim mydataset As New DataSet
        Dim mydataadapt As New SqlClient.SqlDataAdapter(Sql, Conn)

        mydataadapt.SelectCommand.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
        mydataadapt.SelectCommand.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
        mydataadapt.SelectCommand.Parameters.Add("@IdPer", SqlDbType.Int).Value = MOD_LlaveActual

        Try

            mydataadapt.Fill(mydataset, "Rubros")

        Catch myerror As Exception

            MsgBox(myerror.ToString)

        Finally

            Cierra_Coneccion()

        End Try

        DGVRubros.DataSource = mydataset.Tables("Rubros")

        DGVRubros.Refresh()


    End Sub

    Private Sub Inicia_Usuario()
        ' Blocks add and delete when the check for these arguments fails.
        If Valida_Usuario("B1", 3) = False Then
            ButtonNuevo.Enabled = False
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim Formulario As New FormAAyuda

        ' Assigned before Show, so the value is in place when the help form loads. The help window
        ' is non-modal and does not block this form.
        VELTEVIK_LlaveActual = "FormEPersonasRubros"

        Formulario.Show()


    End Sub

End Class
