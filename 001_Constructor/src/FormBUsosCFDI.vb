' Lets the user pick a CFDI use code from a grid and passes the choice back through the shared
' VELTEVIK_CFDI variables. On load the grid is set to single full-row selection and filled by
' llenar. llenar reads VELTEVIK_CFDI_FISICA as its filter, so a caller must set it before the form
' loads. The selection button and a double-click both copy the current row's code, description and
' both flag columns, then close the form. Option Compare Text makes the string comparisons here
' ignore case.
Option Compare Text

Public Class FormBUsosCFDI

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Private Tabla As DataTable = New DataTable("tabla")
    Dim Vista As DataView = New DataView()

    Private Sub FormBTablasAux_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBTablasAux_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        LblTitulo.Text = "Usos CFDI"

        'Titulo de la forma
        Me.Text = LblTitulo.Text

        'Configuracion del Grid
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        'Llenamos el grid
        llenar()

    End Sub
    
    Private Sub ButtonSeleccionar_Click(sender As Object, e As System.EventArgs) Handles ButtonSeleccionar.Click


        ' A copy happens only when a current cell exists and is selected. With FullRowSelect on
        ' and MultiSelect off, that cell's row is the row the user chose.
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected = True Then

                ' Columns are looked up by the names the query returns, so renaming a column in
                ' either SELECT breaks these reads.
                VELTEVIK_CFDI_COD = DGVBuscar.Item("UsoCFDI", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_DESC = DGVBuscar.Item("Descripcion", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_FISICA = DGVBuscar.Item("Fisica", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_Moral = DGVBuscar.Item("Moral", DGVBuscar.CurrentCell.RowIndex).Value

                ' Closing without choosing a row leaves the VELTEVIK_CFDI values as they were.
                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does the same work as ButtonSeleccionar_Click, so any change to the copied fields must be
    ''' made in both handlers.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected = True Then

                VELTEVIK_CFDI_COD = DGVBuscar.Item("UsoCFDI", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_DESC = DGVBuscar.Item("Descripcion", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_FISICA = DGVBuscar.Item("Fisica", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_CFDI_Moral = DGVBuscar.Item("Moral", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()


            End If
        End If


    End Sub


    Private Sub llenar()
        Dim strSQL As String
        Abre_Coneccion_ADM()

        ' VELTEVIK_CFDI_FISICA is read here as the filter and overwritten when a row is chosen. "SI"
        ' lists codes for individuals, and any other value lists company codes. Option Compare
        ' Text makes "si" match too.
        If VELTEVIK_CFDI_FISICA = "SI" Then
            strSQL = "SELECT UsoCFDI ,Descripcion, Fisica, Moral, Fec_ini_vigencia AS [FechaVigencia] FROM Administracion.dbo.MMX_CFDI_UsoCFDI WHERE Fisica = 'SI'"
        Else
            strSQL = "SELECT UsoCFDI ,Descripcion, Fisica, Moral, Fec_ini_vigencia AS [FechaVigencia] FROM Administracion.dbo.MMX_CFDI_UsoCFDI WHERE Moral = 'SI'"
        End If

        Dim da As New SqlClient.SqlDataAdapter(strSQL, Conn)
        Dim bs As New BindingSource()
        Dim dt As New DataTable
        ' Finally closes the connection even when Fill throws, and the exception still reaches
        ' Load.
        Try
            da.Fill(dt)
            bs.DataSource = dt
            ' The grid binds to the DataTable itself, not to the BindingSource.
            DGVBuscar.DataSource = bs.DataSource
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click

        Dim FormA As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBUsosCFDI"
        ' Show is modeless, so this form stays usable while the help window is open.
        FormA.Show()

    End Sub

End Class
