' Loads the financing key from VELTEVIK_LlaveActual when the form opens, fetches that financing's
' detail rows through TORVEREX_VIFinanciamientoDet_Buscar and shows them in DGVParametros. A
' caller that sets KeyBuscar before showing the form gets that detail row selected and scrolled
' into view.
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class FormVIFinanciamientoDetalle
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XIdTipodesde As String
    Private Sub FormVIFinanciamientoDetalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtIdFinanciamiento.Text = VELTEVIK_LlaveActual
        Llena_Detalle()
    End Sub
    Private Sub Llena_Detalle()
        Dim DtbGenerico As System.Data.DataTable
        Dim BSGenerico As BindingSource
        Dim DtaGenerico As SqlDataAdapter
        Dim Pos As Integer
        Call Abre_Coneccion(False)

        DtaGenerico = New SqlDataAdapter("exec TORVEREX_VIFinanciamientoDet_Buscar @IdFinanciamiento", Conn)
        ' Val turns non-numeric or empty text into 0, so the procedure then receives "0".
        DtaGenerico.SelectCommand.Parameters.AddWithValue("@IdFinanciamiento", CStr(Val(TxtIdFinanciamiento.Text)))
        BSGenerico = New BindingSource
        DtbGenerico = New DataTable

        Call DtaGenerico.Fill(DtbGenerico)
        BSGenerico.DataSource = DtbGenerico
        DGVParametros.DataSource = BSGenerico.DataSource
        DGVParametros.Refresh()
        Call Cierra_Coneccion()

        ' KeyBuscar is a Long, so this tests for non-zero, and a key of 0 never searches.
        If KeyBuscar <> Nothing Then
            Pos = BSGenerico.Find("idDetFinanciamiento", KeyBuscar)
            BSGenerico.Position = Pos
            DGVParametros.DataSource = BSGenerico
            ' Find returns -1 when no row matches, and a negative scroll index would be out of
            ' range.
            If Pos >= 0 Then
                DGVParametros.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If

    End Sub
End Class
