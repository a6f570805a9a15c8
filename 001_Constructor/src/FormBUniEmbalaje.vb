' Lists the packaging units of one resource, lets the user pick one for the caller, and lets them
' add, edit or delete units. On load it copies the resource key from the shared globals, reads
' that resource's base unit with Llena_Unidad, sets up the grid and fills it with Buscar. Every
' query opens and closes the shared Conn through Abre_Coneccion and Cierra_Coneccion. Add and edit
' open FormERecUnidades as a modal dialog, handing it the keys through the VELTEVIK_LlaveActual
' globals, and reload the grid when it closes.
Imports System.Data.SqlClient

Public Class FormBUniEmbalaje

    Public MOD_AccionActual As String
    Public xidrec As String
    ''' <summary>
    ''' Base unit of the resource, read by Llena_Unidad; it is "" when the resource has no row or
    ''' its Unidad is DBNull.
    ''' </summary>
    Public xunidad As String

    Private Sub FormBUniEmbalaje_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormBUniEmbalaje_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBUniEmbalaje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key has to be copied first, because the New, Edit and Help buttons later overwrite
        ' VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        xidrec = VELTEVIK_LlaveActual
        ' Fills xunidad before anything else, since New and Edit pass it on as VELTEVIK_LlaveActual3.
        Llena_Unidad()
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' The chosen unit goes back through VELTEVIK_varstr1, VELTEVIK_varnum1 and VELTEVIK_varnum2. With no selected
    ''' cell the form stays open and nothing is set.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Formulario As New FormEPerfiles
        ' Both checks are needed: CurrentCell is Nothing when the grid is empty, and a cell can be
        ' current without being selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' The column names UniEmbalaje, Factor and Precio must match the columns returned
                ' by the search procedure, or these lookups fail.
                VELTEVIK_varstr1 = DGVBuscar("UniEmbalaje", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varnum1 = DGVBuscar("Factor", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varnum2 = DGVBuscar("Precio", DGVBuscar.CurrentCell.RowIndex).Value

                Me.Close()
            End If
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The If(x, "") guards below send an empty string instead of Nothing, so every parameter
        ' always has a value.
        Dim SQLQUERY As String = "exec TORVEREX_mrecunidades_buscar @cliente,@empresa,@idrec"
        Dim DS As New DataSet
        Dim DataAdapter As New SqlDataAdapter(SQLQUERY, Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@idrec", If(xidrec, ""))
        Try
            DataAdapter.Fill(DS, "Unidades")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The grid binds to the in-memory table, so the connection can be closed before binding.
        Cierra_Coneccion()

        DGVBuscar.DataSource = DS.Tables("Unidades")
        DGVBuscar.Refresh()
    End Sub

    Private Sub Inicia_campos()
        ' With whole-row selection and no multi-select, one click selects exactly one row, so
        ' CurrentCell.Selected is true for the Select, Edit and Delete checks.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub


    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim forEditar As New FormERecUnidades
        VELTEVIK_AccionActual = "Nuevo"
        ' An empty key tells the dialog there is no existing unit; the resource key and base unit
        ' still go through keys 2 and 3.
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = xidrec
        VELTEVIK_LlaveActual3 = xunidad
        forEditar.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so this reload shows whatever it saved.
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Dim forEditar As New FormERecUnidades
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                ' The unit's own key is the UniEmbalaje value of the current row.
                VELTEVIK_LlaveActual = DGVBuscar("UniEmbalaje", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = xidrec
                VELTEVIK_LlaveActual3 = xunidad
                forEditar.ShowDialog()
                Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim reply As Integer
                Try
                    reply = MsgBox("¿ Eliminar Unidad ?", MsgBoxStyle.YesNo)
                    ' Answering No leaves before the connection is opened, so nothing needs to be
                    ' closed.
                    If reply = vbNo Then
                        Exit Sub
                    End If
                    Abre_Coneccion(False)
                    Dim cmdEliminar As New SqlCommand("TORVEREX_mrecunidades_Eliminar", Conn)
                    cmdEliminar.CommandType = CommandType.StoredProcedure

                    Dim pa1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    pa1.Value = VELTEVIK_Cliente
                    cmdEliminar.Parameters.Add(pa1)

                    Dim pa2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    pa2.Value = VELTEVIK_Empresa
                    cmdEliminar.Parameters.Add(pa2)

                    Dim pa3 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
                    pa3.Value = xidrec
                    cmdEliminar.Parameters.Add(pa3)

                    Dim pa4 As New SqlParameter("@UniEmbalaje", SqlDbType.VarChar, 20)
                    pa4.Value = DGVBuscar("UniEmbalaje", DGVBuscar.CurrentCell.RowIndex).Value
                    cmdEliminar.Parameters.Add(pa4)

                    cmdEliminar.ExecuteReader()
                    Cierra_Coneccion()

                    ' Reloading removes the deleted row from the grid.
                    Buscar()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Llena_Unidad()
        Dim DS As New DataSet
        Abre_Coneccion(False)
        Dim SQLCmd As SqlCommand = New SqlCommand()
        ' Only the first row's Unidad column is read from the resource's edit procedure.
        SQLCmd.CommandText = String.Format("exec TORVEREX_mrecursos_editar @cliente,@empresa,@idrec")
        SQLCmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        SQLCmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        SQLCmd.Parameters.AddWithValue("@idrec", If(xidrec, ""))
        SQLCmd.Connection = Conn
        Dim Leer As SqlDataReader
        Leer = SQLCmd.ExecuteReader()
        If Leer.Read Then
            ' IIf evaluates both branches, but reading Leer("Unidad") is harmless when it holds
            ' DBNull.
            xunidad = IIf(DBNull.Value.Equals(Leer("Unidad")), "", Leer("Unidad"))
        Else
            xunidad = ""
        End If
        ' The reader is closed before the connection, which releases the connection for the next
        ' query.
        Leer.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim forAyuda As New FormAAyuda
        ' The help form gets this form's name as its topic key, and because it opens with Show,
        ' this form stays usable.
        VELTEVIK_LlaveActual = "FormBUniEmbalaje"
        forAyuda.Show()
    End Sub

End Class
