' Shows the state records of one document in a grid. On load it copies the shared action and key
' values into its own field and text boxes, sets the grid to single full-row selection, then fills
' it from a stored procedure filtered by client, company, document type and document number. The
' help button opens a help form.
Imports System.Data.SqlClient

Public Class FormEEstados
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Private Sub FormEEstados_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormEEstados_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEEstados_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        ' VELTEVIK_LlaveActual, VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual3 must be set before this form
        ' loads; they are read only once, here.
        TxtTipoDoc.Text = VELTEVIK_LlaveActual
        TxtNroDoc.Text = VELTEVIK_LlaveActual2
        TxtNroDocObra.Text = VELTEVIK_LlaveActual3

        Inicia_campos()
        Llena_Campos()

    End Sub

    Private Sub Inicia_campos()
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub

    Private Sub Llena_Campos()
        'Carga datagridview la informacion de la base de datos

        Dim DtAdap As SqlDataAdapter = Nothing
        Dim DtSourc As BindingSource
        Dim DtTabl As DataTable

        ' The connection is opened outside the Try, so if opening fails, the Finally block does
        ' not run.
        Abre_Coneccion(False)
        Try

        ' Only the document type and number text boxes feed the query; the fifth argument is
        ' always the literal 'Estado'.
        DtAdap = New SqlDataAdapter("exec TORVEREX_mestados_buscar @Cliente, @Empresa, @TipoDoc, @NroDoc, 'Estado'", Conn)
        DtAdap.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DtAdap.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DtAdap.SelectCommand.Parameters.AddWithValue("@TipoDoc", TxtTipoDoc.Text)
        DtAdap.SelectCommand.Parameters.AddWithValue("@NroDoc", TxtNroDoc.Text)

        DtSourc = New BindingSource
        DtTabl = New DataTable
        DtAdap.Fill(DtTabl)
        DtSourc.DataSource = DtTabl
        ' The grid is bound to the DataTable itself, because DataSource is read back out of the
        ' BindingSource.
        DGVRecursos.DataSource = DtSourc.DataSource

        Finally
            ' DtAdap starts as Nothing, so Dispose is skipped if building the adapter threw.
            If DtAdap IsNot Nothing Then DtAdap.Dispose()
            Cierra_Coneccion()
        End Try
        DGVRecursos.Refresh()

    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FE As New FormAAyuda
        ' This overwrites the document type read in Load, so VELTEVIK_LlaveActual no longer holds it
        ' afterwards.
        VELTEVIK_LlaveActual = "FormEEstados"
        FE.Show()

    End Sub
End Class
