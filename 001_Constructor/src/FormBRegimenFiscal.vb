' Shows the tax regimes read from MMX_RegimenFiscal in a grid and hands the chosen one back to the
' caller through shared variables. On load, llenar picks the natural-person or legal-entity filter
' from VELTEVIK_CFDI_FISICA and binds the query result to DGVBuscar. The Select button and a
' double-click on the grid both copy the current row's code, description and person-type flags
' into the VELTEVIK_REGFIS_* variables and close the form.
Option Compare Text

''' <summary>
''' Lookup of tax regimes, filtered by VELTEVIK_CFDI_FISICA.
''' </summary>
Public Class FormBRegimenFiscal

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Dim Tabla As New DataTable("tabla")
    Dim Vista As New DataView

    Private Sub FormBTablasAux_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBTablasAux_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblTitulo.Text = "Regimen Fiscal"
        Me.Text = LblTitulo.Text

        ' Full-row, single selection makes the current cell's row the one chosen row, which both
        ' pickup handlers read.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        llenar()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click

        ' An empty grid has no current cell, and a current cell that is not selected is ignored,
        ' so in both cases nothing is returned and the form stays open.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then


                ' The choice leaves this form only through the shared VELTEVIK_REGFIS_* variables.
                ' Closing without a selection leaves their earlier values untouched.
                VELTEVIK_REGFIS_COD = DGVBuscar("c_RegimenFiscal", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_DESC = DGVBuscar("Descripcion", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_FISICA = DGVBuscar("Fisica", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_Moral = DGVBuscar("Moral", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()
            End If

        End If

    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then


                ' Reads the same four columns as the Select button; the column names come from the
                ' names in llenar's query.
                VELTEVIK_REGFIS_COD = DGVBuscar("c_RegimenFiscal", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_DESC = DGVBuscar("Descripcion", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_FISICA = DGVBuscar("Fisica", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_REGFIS_Moral = DGVBuscar("Moral", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()
            End If

        End If
    End Sub

    Private Sub llenar()
        Abre_Coneccion_ADM()

        Dim Consulta As String

        ' Under Option Compare Text this match ignores case, so "si" also picks the Fisica filter;
        ' any other value, empty included, falls to the Moral filter.
        If VELTEVIK_CFDI_FISICA = "SI" Then
            Consulta = "SELECT c_RegimenFiscal ,Descripcion, Fisica, Moral, Fec_ini_vigencia AS [FechaVigencia] FROM Administracion.dbo.MMX_RegimenFiscal WHERE Fisica = 'SI'"
        Else
            Consulta = "SELECT c_RegimenFiscal ,Descripcion, Fisica, Moral, Fec_ini_vigencia AS [FechaVigencia] FROM Administracion.dbo.MMX_RegimenFiscal WHERE Moral = 'SI'"

        End If

        Dim Da As New SqlClient.SqlDataAdapter(Consulta, Conn)
        Dim Bs As BindingSource

        Bs = New BindingSource
        Dim TablaAux As New DataTable

        Da.Fill(TablaAux)

        Bs.DataSource = TablaAux

        ' The grid binds directly to the filled table, so its columns carry the query's names,
        ' e.g. FechaVigencia for Fec_ini_vigencia.
        DGVBuscar.DataSource = Bs.DataSource

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Forma As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBRegimenFiscal"
        ' Show is non-modal, so this lookup stays open while help is displayed.
        Forma.Show()
    End Sub
End Class
