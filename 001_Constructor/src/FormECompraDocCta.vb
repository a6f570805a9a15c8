' Shows and edits the accounts linked to one purchase document header, identified by a key copied
' from the shared key at load. Load copies the key, disables updating for users without
' permission, then fills the grid. The update button runs a stored procedure with client, company
' and header id, then reloads the grid. Printing passes company and header id to a report, and
' help overwrites the shared key.
Imports System.Data.SqlClient

Public Class FormECompraDocCta

    ''' <summary>
    ''' Header id used by the grid query, the update procedure and the report, so it must be
    ''' assigned before Buscar first runs.
    ''' </summary>
    Public MOD_LlaveActual As String

    Private Sub FormECompraDocCta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraDocCta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraDocCta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keep a private copy of the key because the help button overwrites VELTEVIK_LlaveActual with
        ' this form's name; everything here must use MOD_LlaveActual.
        MOD_LlaveActual = VELTEVIK_LlaveActual

        Inicia_Usuario()
        ' Runs after MOD_LlaveActual is set, because the query reads that copy.
        Buscar()

        DGVRubros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRubros.MultiSelect = False

    End Sub

    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        Try

            ' Abre la coneccion recuperando datos . . . 
            Call Abre_Coneccion(False)
            ' The procedure's result rows are not read; the grid is refreshed afterwards by Buscar
            ' instead.
            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_compdoccabeza_GrabarCuentas", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            'Carga Clientes
            Dim clienteparam As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            clienteparam.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(clienteparam)

            Dim empresaparam As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresaparam.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(empresaparam)

            Dim CabezaParam As SqlParameter = New SqlParameter("@IdCabeza", SqlDbType.Int)
            CabezaParam.Value = Me.MOD_LlaveActual
            cmd.Parameters.Add(CabezaParam)

            Dim MyReader2 As SqlDataReader = cmd.ExecuteReader()

            Call Cierra_Coneccion()

            Call Buscar()


        Catch ex As Exception
            ' On any failure the full exception text is shown and the grid is not reloaded.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Buscar()

        ' Abre la coneccion recuperando datos . . . 
        Call Abre_Coneccion(False)
        Dim consulta As String
        consulta = "exec TORVEREX_compdocdetallecta_buscar1 @IdCabeza"

        Dim dataset As New DataSet
        Dim dataadapter As New SqlDataAdapter(consulta, Conn)
        ' A missing or empty key is sent as DBNull rather than as an empty string, so a form
        ' opened without a key asks for a NULL header.
        dataadapter.SelectCommand.Parameters.Add("@IdCabeza", SqlDbType.Int).Value = If(String.IsNullOrEmpty(MOD_LlaveActual), CObj(DBNull.Value), MOD_LlaveActual)
        dataadapter.Fill(dataset, "Cuentas")

        Call Cierra_Coneccion()
        ' The table name must match the one given to Fill above.
        DGVRubros.DataSource = dataset.Tables("Cuentas")
        DGVRubros.Refresh()

    End Sub

    Private Sub Inicia_Usuario()

        ' ---------------------------------
        ' E3: Cuentas Contables - Actualizacion
        ' ---------------------------------
        If Not Valida_Usuario("E3", 3) Then
            Me.ButtonActualizar.Enabled = False
        End If

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        ' Created outside Try so that Finally can dispose it even when loading the report fails.
        Dim FormImpresion As New Reporting(VELTEVIK_Cliente)

        Try

            FormImpresion.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraAnexo")

            Dim Listado As New ArrayList()
            Dim ParamAux As List(Of String)

            ' EMPRESA
            ParamAux = New List(Of String)
            ParamAux.Add("Empresa")
            ParamAux.Add(VELTEVIK_Empresa)
            ' Each parameter is a list of name, value and a flag; the Boolean is stored as the
            ' string "False".
            ParamAux.Add(False)
            Listado.Add(ParamAux)

            ' DOcumento
            ParamAux = New List(Of String)
            ParamAux.Add("IdCabeza")
            ParamAux.Add(MOD_LlaveActual)
            ParamAux.Add(False)
            Listado.Add(ParamAux)

            FormImpresion.CargaParametros(Listado)
            FormImpresion.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            FormImpresion.Dispose()
        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda()
        ' This overwrite is why Load keeps its own copy of the key.
        VELTEVIK_LlaveActual = "FormECompraDocCta"
        Ayuda.Show()
    End Sub


End Class
