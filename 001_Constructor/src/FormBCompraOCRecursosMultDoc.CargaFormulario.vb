' Lists purchase-order detail lines for the current client, company and site in a grid, filtered
' by search boxes. Load copies the caller's shared keys into the form, prepares the fields and the
' document type, then calls Buscar. Activated and the search button also call Buscar, which picks
' one of two stored procedures, fills a DataTable and can reselect a row.
Option Compare Text
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form

    Private Sub FormBCompraOCRecursosMultDoc_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated also fires right after Load on first display, so the grid is queried twice on
        ' opening and again whenever the form regains focus.
        Buscar()
    End Sub


    Private Sub FormBCompraOCRecursosMultDoc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dtParDoc = ParamObtenerDocumentos()

        MOD_AccionActual = VELTEVIK_AccionActual

        ' The VELTEVIK_ keys are copied once at load, so later changes to them do not reach this screen
        ' until it is opened again.
        TxtIdCabeza.Text = VELTEVIK_LlaveActual
        TxtIdPer.Text = VELTEVIK_LlaveActual2
        TxtCambio.Text = VELTEVIK_LlaveActual3
        ztipo = VELTEVIK_LlaveActual4
        zmoneda = VELTEVIK_LlaveActual5

        ziva = Lee_Opciones("IVA")

        ' Zero means there is no row to reselect after a search.
        KeyBuscar = 0

        Inicia_campos()
        activa_panel()
        Llena_Cabeza()

        ' Runs after ParamObtenerDocumentos so that dtParDoc is already filled.
        ModuloConstructor.SetATipoDoc(dtParDoc, zTipoDoc, objTipoDoc)

        Buscar()

    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub Buscar()


        Abre_Coneccion(False)


        Dim query As String


        If ztipo = "Todos" Then

            query = "exec TORVEREX_compocdetalle_seleccionar1 @Cliente,@Empresa,@Obra,@IdPer"

        Else

            query = "exec TORVEREX_compocdetalle_seleccionar @Cliente,@Empresa,@Obra,@IdPer"

        End If

        ' exec passes arguments by position, so these appends must follow the procedure's
        ' parameter order.
        query = query + ",@IdRec"
        query = query + ",@Nombre"
        query = query + ",@Clase"
        query = query + ",@NombreClase"
        query = query + ",@NroOCObra"


        Dim da As New SqlDataAdapter(query, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        ' Val turns a blank or non-numeric box into 0.
        da.SelectCommand.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRecB.Text <> "", TxtIdRecB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombreB.Text <> "", TxtNombreB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClaseB.Text <> "", TxtClaseB.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClaseB.Text <> "", TxtNombreClaseB.Text, ""))
        ' A blank box or "0" sends 0, while "45" sends the text "45".
        da.SelectCommand.Parameters.AddWithValue("@NroOCObra", IIf(Val(TxtNroOCObraB.Text) <> 0, TxtNroOCObraB.Text, 0))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        da.Fill(dt)
        bs.DataSource = dt
        DGVBuscar.DataSource = bs.DataSource

        Cierra_Coneccion()


        Dim i As Integer
        If KeyBuscar <> 0 Then
            ' Find returns the index of the row whose IdODetalle matches, or -1 when there is
            ' none; binding the grid to bs rather than to the table lets Position select that row.
            i = bs.Find("IdODetalle", KeyBuscar)
            bs.Position = i
            DGVBuscar.DataSource = bs
            If i >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = i
        End If

    End Sub


End Class
