' Lists account-movement detail rows with their balances for the account, classifier and Rut that
' the calling screen passes in through the shared VELTEVIK_ keys, and lets the user pick one row.
' Load copies those keys into the text boxes, sets up the grid and calls Buscar, which runs a
' stored procedure for the current client, company and year and binds the result to the grid. A
' pick goes through Editar. Editar copies the row's amounts and document identifiers into shared
' variables, calls Busca_Fecha to fetch the document header's references and dates, fills
' VELTEVIK_varstr5 and closes the form so the caller can read those shared values.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win

Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class FormBContMovDet1

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load. Because of Option Compare Text, the "Seleccionar"
    ''' test on double-click ignores case.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Fires every time the form regains focus, so the grid is re-queried on return from another
    ''' window. On first display it runs after Load has already queried once.
    ''' </summary>
    Private Sub FormBContMovDet1_Activated(sender As Object, e As EventArgs) Handles Me.Activated

      Buscar()

    End Sub

    Private Sub FormBContMovDet1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContMovDet1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The keys must be in the text boxes before Buscar runs, because Buscar reads its
        ' parameters from them.
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtCuenta.Text = VELTEVIK_LlaveActual
        TxtTipoDoc.Text = VELTEVIK_LlaveActual2
        TxtRut.Text = VELTEVIK_LlaveActual3
        TxtClasificador.Text = VELTEVIK_LlaveActual4

        Inicia_campos()
        Buscar()

    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else : Editar("Editar")
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)

        ' A pick needs a current, selected cell. With FullRowSelect, clicking any cell selects its
        ' whole row, and an empty grid has no current cell.
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then

                If Param = "Editar" Then

                ElseIf Param = "Seleccionar" Then

                    ' Values are read by column name, so the procedure used in Buscar must return
                    ' columns named Debe, Haber, TipoDoc and NroDoc.
                    VELTEVIK_varnum1 = DGVBuscar.Item("Debe", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("Haber", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr1 = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum3 = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value

                    ' VELTEVIK_varnum3 must already hold the chosen NroDoc, because Busca_Fecha sends
                    ' it as @NroDoc.
                    Busca_Fecha()

                    ' Relies on Busca_Fecha having just set VELTEVIK_varnum6; if that lookup returns no
                    ' row, VELTEVIK_varnum6 and the other results are reset to empty values.
                    VELTEVIK_varstr5 = Llena_CRESULTADO1(CLng(VELTEVIK_varnum6))

                    Close()

                End If

            End If

        End If

    End Sub

    Private Sub Buscar()

        Dim SQL As String
        Dim adapter As SqlDataAdapter
        Dim bsource As New BindingSource()
        Dim table As New DataTable

        ' The parameters are positional in the exec text, so their order must match the
        ' procedure's. Only the year part of VELTEVIK_Fecha is sent.
        SQL = "exec TORVEREX_contmovtodetalle_buscardocSaldo " &
              "@Cliente, @Empresa, @Anio, @Cuenta, @Clasificador, @Rut"

        adapter = New SqlDataAdapter(SQL, Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        adapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        adapter.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        adapter.SelectCommand.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
        adapter.SelectCommand.Parameters.AddWithValue("@Clasificador", TxtClasificador.Text)
        adapter.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)

        Abre_Coneccion(False)

        ' If Fill throws, the error text is shown and bsource keeps no data source, so the grid is
        ' left unbound instead of showing old rows.
        Try
            adapter.Fill(table)
            bsource.DataSource = table

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = bsource.DataSource
        DGVBuscar.Refresh()

        ' Enabled after every search, even a failed or empty one. Editar's guards cover those
        ' cases.
        ButtonSeleccionar.Enabled = True

    End Sub

    Private Sub Inicia_campos()
        ' Stays disabled until Buscar has bound the grid.
        ButtonSeleccionar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Busca_Fecha()

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand


        cmd.CommandText = "exec TORVEREX_contlibrocabeza_chequeanrodoc " & _
                          "@Cliente, @Empresa, @Rut, @TipoDoc, @NroDoc, 0"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Rut comes from the key passed in by the calling screen; TipoDoc comes from the picked
        ' row.
        cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        cmd.Parameters.AddWithValue("@TipoDoc", VELTEVIK_varstr1)
        cmd.Parameters.AddWithValue("@NroDoc", VELTEVIK_varnum3)

        cmd.Connection = Conn

        ' Cleared before the query, so values from an earlier pick never carry over.
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum4 = 0
        VELTEVIK_varnum5 = 0
        VELTEVIK_varnum6 = 0
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""

        Dim resultSet As SqlDataReader = Nothing

        Try
            resultSet = cmd.ExecuteReader()

        ' Only the first returned row is used.
        If resultSet.Read() Then

            ' Each field maps a database null to "" or 0 before it is assigned.
            VELTEVIK_varstr2 = IIf(DBNull.Value.Equals(resultSet("TipoRef")), "", resultSet("TipoRef"))
            VELTEVIK_varnum4 = IIf(DBNull.Value.Equals(resultSet("NroRef")), 0, resultSet("NroRef"))
            VELTEVIK_varnum5 = IIf(DBNull.Value.Equals(resultSet("IdLibroRef")), 0, resultSet("IdLibroRef"))
            VELTEVIK_varnum6 = IIf(DBNull.Value.Equals(resultSet("IdLibroCabeza")), 0, resultSet("IdLibroCabeza"))
            VELTEVIK_varstr3 = IIf(DBNull.Value.Equals(resultSet("FechaDoc")), "", resultSet("FechaDoc"))
            VELTEVIK_varstr4 = IIf(DBNull.Value.Equals(resultSet("FechaVence")), "", resultSet("FechaVence"))

        End If

        Finally
            ' Runs even when ExecuteReader or a read throws. There is no Catch here, so the
            ' exception still reaches Editar and the click handler after the reader and connection
            ' are closed.
            If resultSet IsNot Nothing Then resultSet.Close()

            Cierra_Coneccion()
        End Try

    End Sub


    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim f1 As New FormAAyuda
        ' Overwrites the key that Load reads, with this form's name, so the help form can tell
        ' which screen opened it.
        VELTEVIK_LlaveActual = "FormBContMovDet1"
        f1.Show()
    End Sub
End Class
