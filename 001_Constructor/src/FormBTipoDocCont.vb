' Lists the accounting document types of the current client and company in a grid, lets the user
' save or delete one through stored procedures, and in "Seleccionar" mode hands the picked type
' back to the caller. Load copies the shared action and key globals, fills the grid and applies
' the user's rights. Llena_Campos reloads the grid after every search, save and delete. A grid
' click copies the row's TipoDoc and Clase into the edit boxes, and save and delete send those box
' values. Option Compare Text makes the "Generico" and "Seleccionar" checks case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBTipoDocCont

    ''' <summary>
    ''' Taken from VELTEVIK_AccionActual on load; only "Seleccionar" shows the select button.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Untyped, so it holds whatever the global held; 0 leaves the grid empty and 1 sets the title,
    ''' length limit and rights code.
    ''' </summary>
    Public MOD_LlaveActual

    Private Sub FormBTipoDocCont_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    Private Sub FormBTipoDocCont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Kept locally because the help button later overwrites VELTEVIK_LlaveActual with this
        ' form's name.
        MOD_LlaveActual = VELTEVIK_LlaveActual

        ' The first fill runs with an empty @tipodoc filter.
        TxtTipoDocB.Text = ""
        Call Llena_Campos()

        'Tipos de Documentos
        If MOD_LlaveActual = 1 Then
            LblTitulo.Text = "Tipos de Documento"
            TxtTipoDoc.MaxLength = 20
        End If

        Text = LblTitulo.Text
        ' The key is passed where an Integer is expected, so it must convert to a number.
        Call Inicia_Usuario(MOD_LlaveActual)

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
        DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVGlosa.MultiSelect = False
    End Sub

    Private Sub Llena_Campos()
        Dim MyDS As New DataSet

        ' With key 0 no query runs and the grid is cleared instead.
        If MOD_LlaveActual <> 0 Then
            Call Abre_Coneccion(False)
            'Consulto los Item correspondiente
            Dim MyCommand As New SqlCommand("exec TORVEREX_mtipodoccont_buscar @cliente, @empresa, @tipodoc", Conn)
            ' Concatenating with "" turns a Nothing global into an empty string, so the parameter
            ' always gets a value.
            MyCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
            MyCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
            MyCommand.Parameters.AddWithValue("@tipodoc", TxtTipoDocB.Text)
            Dim MyAdapter As New SqlDataAdapter(MyCommand)
            Try
                MyAdapter.Fill(MyDS, "Glosas")
                DGVGlosa.DataSource = MyDS.Tables("Glosas")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Call Cierra_Coneccion()
        Else
            DGVGlosa.DataSource = Nothing
        End If

        DGVGlosa.Refresh()

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Generic types are refused before any connection is opened.
        If TxtClase.Text = "Generico" Then
            MsgBox("Tipo de Documento generico, no se puede modificar")
            Exit Sub
        End If

        Call Abre_Coneccion(False)
        Dim MyCommand As New SqlCommand("TORVEREX_mtipodoccont_Grabar", Conn)
        MyCommand.CommandType = CommandType.StoredProcedure

        Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        Prm1.Value = VELTEVIK_Cliente
        MyCommand.Parameters.Add(Prm1)

        Dim Prm2 As New SqlParameter("@accion", SqlDbType.VarChar, 10)
        ' Old and new keys both come from TxtTipoDoc, so this call saves under the same code and
        ' never renames.
        Prm2.Value = "[NEW]"
        MyCommand.Parameters.Add(Prm2)

        Dim Prm4 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        Prm4.Value = VELTEVIK_Empresa
        MyCommand.Parameters.Add(Prm4)

        Dim Prm10 As New SqlParameter("@TipoDoc_OLD", SqlDbType.VarChar, 20)
        Prm10.Value = TxtTipoDoc.Text
        MyCommand.Parameters.Add(Prm10)

        Dim Prm11 As New SqlParameter("@TipoDoc_NEW", SqlDbType.VarChar, 20)
        Prm11.Value = TxtTipoDoc.Text
        MyCommand.Parameters.Add(Prm11)

        Dim Prm12 As New SqlParameter("@Clase", SqlDbType.VarChar, 10)
        Prm12.Value = TxtClase.Text
        MyCommand.Parameters.Add(Prm12)

        Try
            MyCommand.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Closed here because Llena_Campos opens its own connection.
        Call Cierra_Coneccion()

        Call Llena_Campos()
    End Sub
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim Resp As String
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The in-use check runs on the text box value before the grid selection is checked; a
        ' reply of "No" stops the delete.
        Resp = Control_Eliminacion("TipoDocCont", TxtTipoDoc.Text)
        If Resp = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If

        ' A selected cell is required, yet the code deleted is TxtTipoDoc, which a grid click
        ' keeps in step with the row.
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then
                If TxtClase.Text = "Generico" Then
                    MsgBox("Tipo de Documento generico, no se puede eliminar")
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Dim MyCommand As New SqlCommand("TORVEREX_mtipodoccont_Eliminar", Conn)
                MyCommand.CommandType = CommandType.StoredProcedure

                Dim Prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Prm1.Value = VELTEVIK_Cliente
                MyCommand.Parameters.Add(Prm1)

                Dim Prm4 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Prm4.Value = VELTEVIK_Empresa
                MyCommand.Parameters.Add(Prm4)

                Dim Prm10 As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                Prm10.Value = TxtTipoDoc.Text
                MyCommand.Parameters.Add(Prm10)

                Try
                    MyCommand.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Call Cierra_Coneccion()

                Call Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    Private Sub DGVGlosa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVGlosa.Click
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then
                ' The result set must contain columns named TipoDoc and Clase.
                TxtTipoDoc.Text = DGVGlosa.Item("TipoDoc", DGVGlosa.CurrentCell.RowIndex).Value
                TxtClase.Text = DGVGlosa.Item("Clase", DGVGlosa.CurrentCell.RowIndex).Value

            End If
        End If
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected Then
                ' The chosen type goes back to the caller through VELTEVIK_varstr1, which it reads
                ' after this form closes.
                VELTEVIK_varstr1 = DGVGlosa.Item("TipoDoc", DGVGlosa.CurrentCell.RowIndex).Value
                ' Closing without selecting leaves VELTEVIK_varstr1 unchanged.
                Me.Close()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Inicia_Usuario(ByVal n As Integer)
        Dim CodOpc As String = ""

        ' Only key 1 maps to an option code; any other value checks an empty code.
        If n = 1 Then
            ' Accesos al modulo de estructura
            ' --------------------------------
            CodOpc = "B37"

        End If

        Dim OpcionValida As Boolean
        ' If the user lacks this option, save and delete are disabled, but searching and selecting
        ' still work.
        OpcionValida = Valida_Usuario(CodOpc, 3)

        If OpcionValida = False Then
            ButtonGrabar.Enabled = False
            ButtonEliminar.Enabled = False
        End If

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Llena_Campos()
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MFA As New FormAAyuda
        ' The shared key is set to this form's name before the help form opens, which is why Load
        ' keeps its own copy.
        VELTEVIK_LlaveActual = "FormBTipoDocCont"
        MFA.Show()
    End Sub

End Class
