' Lets an administrator pick a menu group and a menu entry, then switch per-user access states for
' that entry. Picking a group sets LetraMenu and reloads DGMenu through the Buscar procedure.
' Clicking a DGMenu row puts its id in txtidMenu, and cargaOpcion then loads per-user rows into
' DGVOpciones. Switching a cell in columns 2 to 5 saves through the Grabar1 procedure, then
' cargaOpcion reloads the grid and returns to the edited user through KeyBuscar. With Option
' Compare Text, the string comparisons below ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Imports System.Drawing.Drawing2D
Imports System.Drawing.Point
Public Class FormEPermisosUsuarios
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the user of the last switched row. When empty, cargaOpcion loads without
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As String
    Public wArchivoImagen As String
    Public LetraMenu As String
    Private Sub FormEPermisosUsuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        LetraMenu = ""
        ListMenu.Items.Clear()
        ' The blank entry at index 0 maps to an empty LetraMenu. Entries 1 to 15 follow
        ' aMenuOpcion(0) to (14) in the same order used by ListMenu_SelectedIndexChanged.
        ListMenu.Items.Add("")
        ListMenu.Items.Add(aMenuOpcion(0))
        ListMenu.Items.Add(aMenuOpcion(1))
        ListMenu.Items.Add(aMenuOpcion(2))
        ListMenu.Items.Add(aMenuOpcion(3))
        ListMenu.Items.Add(aMenuOpcion(4))
        ListMenu.Items.Add(aMenuOpcion(5))
        ListMenu.Items.Add(aMenuOpcion(6))
        ListMenu.Items.Add(aMenuOpcion(7))
        ListMenu.Items.Add(aMenuOpcion(8))
        ListMenu.Items.Add(aMenuOpcion(9))
        ListMenu.Items.Add(aMenuOpcion(10))
        ListMenu.Items.Add(aMenuOpcion(11))
        ListMenu.Items.Add(aMenuOpcion(12))
        ListMenu.Items.Add(aMenuOpcion(13))
        ListMenu.Items.Add(aMenuOpcion(14))
        ' Selecting index 0 raises SelectedIndexChanged, which resets LetraMenu and runs
        ' Llena_Campos.
        ListMenu.SelectedIndex = 0

        ' Full-row, single selection ensures CurrentCell always points at one row.
        DGMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGMenu.MultiSelect = False

        DGVOpciones.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVOpciones.MultiSelect = False

    End Sub

    Private Sub Llena_Campos()


        Abre_Coneccion(False)

        ' Passes an empty action as the second argument. cargaOpcion uses 'GETUSUARIOS' there and
        ' adds @idmenu.
        Dim data As New SqlDataAdapter("exec TORVEREX_admin_usuariosopciones_Buscar @codigocliente,'',@letramenu", Conn)
        data.SelectCommand.Parameters.AddWithValue("@codigocliente", VELTEVIK_Cliente & "")
        data.SelectCommand.Parameters.AddWithValue("@letramenu", LetraMenu & "")

        Dim sourceEstados As New BindingSource()
        Dim FTable As New DataTable
        Dim setData As New DataSet

        data.Fill(FTable)
        sourceEstados.DataSource = FTable
        DGMenu.DataSource = sourceEstados.DataSource
        Cierra_Coneccion()

    End Sub
    Private Sub ButtonOpcEstado_Click(sender As Object, e As EventArgs) Handles ButtonOpcEstado.Click

        CambiaEstadoOpciones()

    End Sub

    Private Sub CambiaEstadoOpciones()

        Dim nForm As New FormEPersonasDir
        If Not IsNothing(DGVOpciones.CurrentCell) Then
            If DGVOpciones.CurrentCell.Selected = True Then
                ' Only columns 2 to 5 hold states. Column 0 is the option code and column 1 is the
                ' user. Because And does not short-circuit, the cell value is read even when the
                ' column is outside that range.
                If (DGVOpciones.CurrentCell.ColumnIndex >= 2 And DGVOpciones.CurrentCell.ColumnIndex <= 5) And DGVOpciones(DGVOpciones.CurrentCell.ColumnIndex, DGVOpciones.CurrentCell.RowIndex).Value <> "" Then
                    ' Saved before the reload so cargaOpcion can bring the same user back into
                    ' view.
                    KeyBuscar = DGVOpciones(1, DGVOpciones.CurrentCell.RowIndex).Value
                    Try
                        Abre_Coneccion(False)

                        Dim mycomand As New SqlCommand("TORVEREX_admin_usuariosopciones_Grabar1", Conn)
                        mycomand.CommandType = CommandType.StoredProcedure
                        Dim mysqlparameter1 As New SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
                        mysqlparameter1.Value = VELTEVIK_Cliente
                        mycomand.Parameters.Add(mysqlparameter1)

                        Dim mysqlparameter2 As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
                        mysqlparameter2.Value = DGVOpciones(1, DGVOpciones.CurrentCell.RowIndex).Value
                        mycomand.Parameters.Add(mysqlparameter2)

                        Dim mysqlparameter3 As New SqlParameter("@codigoopcion", SqlDbType.VarChar, 10)
                        mysqlparameter3.Value = DGVOpciones(0, DGVOpciones.CurrentCell.RowIndex).Value
                        mycomand.Parameters.Add(mysqlparameter3)

                        Dim mysqlparameter4 As New SqlParameter("@columna", SqlDbType.Int)
                        ' The grid column index itself is sent. For example, a click in column 4
                        ' sends @columna = 4.
                        mysqlparameter4.Value = DGVOpciones.CurrentCell.ColumnIndex
                        mycomand.Parameters.Add(mysqlparameter4)

                        Dim mysqlparameter5 As New SqlParameter("@estado", SqlDbType.VarChar, 10)
                        ' A value equal to aEstadoAcceso(0) becomes aEstadoAcceso(1). Any other
                        ' value, including aEstadoAcceso(1), becomes aEstadoAcceso(0).
                        If DGVOpciones(DGVOpciones.CurrentCell.ColumnIndex, DGVOpciones.CurrentCell.RowIndex).Value = aEstadoAcceso(0) Then
                            mysqlparameter5.Value = aEstadoAcceso(1)
                        Else

                            mysqlparameter5.Value = aEstadoAcceso(0)
                        End If
                        mycomand.Parameters.Add(mysqlparameter5)

                   
                        mycomand.ExecuteReader()
                        ' The connection is closed before cargaOpcion runs. Fill reopens a closed
                        ' connection for the query and closes it again afterwards.
                        Cierra_Coneccion()
                        cargaOpcion()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                Else
                    MsgBox("Esta opción no esta disponible para este menu.")
                End If
            Else
                MsgBox("Esta opción no esta disponible para este menu.")

            End If
        Else
            MsgBox("Esta opción no esta disponible para este menu.")

        End If


    End Sub

    Private Sub DGVOpciones_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVOpciones.CellDoubleClick

        ' The double-click path honours PanelOpciones.Enabled. The button path does not check it.
        If PanelOpciones.Enabled = True Then CambiaEstadoOpciones()

    End Sub

    Private Sub ListMenu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListMenu.SelectedIndexChanged
        LetraMenu = ""
        ' Every If is evaluated, so if two entries have the same text, the later letter wins. The
        ' letters used are A to I, K to O, and V.
        If ListMenu.Text = aMenuOpcion(0) Then LetraMenu = "A"
        If ListMenu.Text = aMenuOpcion(1) Then LetraMenu = "B"
        If ListMenu.Text = aMenuOpcion(2) Then LetraMenu = "C"
        If ListMenu.Text = aMenuOpcion(3) Then LetraMenu = "D"

        If ListMenu.Text = aMenuOpcion(4) Then LetraMenu = "E"
        If ListMenu.Text = aMenuOpcion(5) Then LetraMenu = "F"
        If ListMenu.Text = aMenuOpcion(6) Then LetraMenu = "G"
        If ListMenu.Text = aMenuOpcion(7) Then LetraMenu = "H"
        If ListMenu.Text = aMenuOpcion(8) Then LetraMenu = "I"
        If ListMenu.Text = aMenuOpcion(9) Then LetraMenu = "K"
        If ListMenu.Text = aMenuOpcion(10) Then LetraMenu = "L"
        If ListMenu.Text = aMenuOpcion(11) Then LetraMenu = "M"
        If ListMenu.Text = aMenuOpcion(12) Then LetraMenu = "N"
        If ListMenu.Text = aMenuOpcion(13) Then LetraMenu = "O"
        If ListMenu.Text = aMenuOpcion(14) Then LetraMenu = "V"


        Llena_Campos()
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim nForm As New FormAAyuda
        ' Set before Show, so the value is already in place when the help form loads.
        VELTEVIK_LlaveActual = "FormEPermisosUsuarios"
        nForm.Show()

    End Sub

    Private Sub DGMenu_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGMenu.CellClick
        If Not IsNothing(DGMenu.CurrentCell) Then
            ' e.RowIndex is -1 for header clicks, so those clicks are ignored.
            If DGMenu.CurrentCell.Selected = True AndAlso e.RowIndex >= 0 Then
                txtidMenu.Clear()
                ' Column 0 of the menu row is the menu id. txtidMenu keeps it so that later
                ' reloads after a switch use the same menu.
                txtidMenu.Text = DGMenu(0, e.RowIndex).Value.ToString()
                cargaOpcion()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the users of the current menu id and group letter. It does not call Abre_Coneccion and
    ''' relies on Fill opening Conn itself.
    ''' </summary>
    Private Sub cargaOpcion()
        Dim data As New SqlDataAdapter("exec TORVEREX_admin_usuariosopciones_Buscar @codigocliente," &
                                       "'GETUSUARIOS',@letramenu,@idmenu", Conn)
        data.SelectCommand.Parameters.AddWithValue("@codigocliente", VELTEVIK_Cliente & "")
        data.SelectCommand.Parameters.AddWithValue("@letramenu", LetraMenu & "")
        data.SelectCommand.Parameters.AddWithValue("@idmenu", txtidMenu.Text & "")

        Dim FTable As New DataTable
        Dim setData As New DataSet
        Dim sourceEstados As New BindingSource()
        data.Fill(FTable)
        sourceEstados.DataSource = FTable
        DGVOpciones.DataSource = sourceEstados.DataSource

        If KeyBuscar <> "" Then
            ' Find returns the index of the first row whose usuario matches KeyBuscar, or -1 if
            ' there is no match.
            Dim index As Integer = sourceEstados.Find("usuario", KeyBuscar)
            sourceEstados.Position = index
            ' Rebinding to the BindingSource, rather than the table, lets its Position select the
            ' found row.
            DGVOpciones.DataSource = sourceEstados
            'mueve la posicion del registro
            If index >= 0 Then
                ' Scrolls the found row to the top of the grid. With index -1 the grid is not
                ' scrolled.
                DGVOpciones.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub

    
End Class
