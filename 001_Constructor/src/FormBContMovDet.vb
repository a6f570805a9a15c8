' Lookup dialog that lists account movement detail rows for an account, classifier and Rut. Load
' copies those keys from shared VELTEVIK_ variables into text boxes, and Buscar queries a stored
' procedure with them to fill the grid. Choosing a row also calls Busca_Fecha, which fetches the
' document's dates. The results go back to the caller through shared variables, and the dialog
' then closes. Each query opens and closes the shared Conn connection around its own work.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBContMovDet
    ''' <summary>
    ''' Set from VELTEVIK_AccionActual at load; it decides whether a grid double-click returns the
    ''' row as "Seleccionar" or passes "Editar" instead.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Runs every time the form regains focus, so the grid is re-queried with the current keys and
    ''' options.
    ''' </summary>
    Private Sub FormBContMovDet_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBContMovDet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContMovDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The keys must reach the text boxes before Buscar, because Buscar reads its filters from
        ' those controls.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtCuenta.Text = VELTEVIK_LlaveActual
        TxtTipoDoc.Text = VELTEVIK_LlaveActual2
        TxtRut.Text = VELTEVIK_LlaveActual3
        TxtClasificador.Text = VELTEVIK_LlaveActual4
        ' Inicia_campos disables ButtonSeleccionar; Buscar enables it again when it finishes,
        ' whether or not the fill succeeded.
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Seleccionar returns the row through shared VELTEVIK_ variables and closes the dialog; the caller
    ''' reads them after the dialog closes.
    ''' </summary>
    Private Sub Editar(Param As String)
        ' An empty grid has no current cell, so selection is ignored.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.CurrentCell.Selected Then
            If Param = "Editar" Then
            Else
                If Param = "Seleccionar" Then
                    ' Debe minus Haber gives the row's balance; for example, Debe 1500 and Haber
                    ' 400 return 1100.
                    VELTEVIK_varnum1 = DGVBuscar.Item("Debe", DGVBuscar.CurrentCell.RowIndex).Value - _
                                  DGVBuscar.Item("Haber", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum3 = DGVBuscar.Item("IdLibroRef", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum4 = DGVBuscar.Item("NroRef", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar.Item("TipoRef", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Must run after VELTEVIK_varnum2 is set, because it is passed as @NroDoc.
                    Busca_Fecha()
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Dim ValidaVouchers As String
        Dim Sql As String
        Dim Da As SqlDataAdapter
        Dim Dt As DataTable
        Dim Bs As BindingSource
        Abre_Coneccion(False)
        ' The ValidaVouchers option is read again on each search, so a change takes effect on the
        ' next activation.
        ValidaVouchers = Lee_Opciones("ValidaVouchers")
        Sql = "exec TORVEREX_contmovtodetalle_buscardoc1 @Cliente,@Empresa,@Anio,@Cuenta,@Clasificador,@Rut,@ValidaVouchers"

        Da = New SqlDataAdapter(Sql, Conn)
        ' If(x, "") turns Nothing into an empty string so the parameter always has a value.
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' Only the year of the working date is sent, so the search covers that whole year.
        Da.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        Da.SelectCommand.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Clasificador", TxtClasificador.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Da.SelectCommand.Parameters.AddWithValue("@ValidaVouchers", If(ValidaVouchers, ""))
        Bs = New BindingSource
        Dt = New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            ' After the message, the connection is still closed and the grid is bound to an empty
            ' table.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()
        ButtonSeleccionar.Enabled = True
    End Sub

    Private Sub Inicia_campos()
        ButtonSeleccionar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Busca_Fecha()
        Dim MiComando As SqlCommand
        Dim rd As SqlDataReader
        Abre_Coneccion(False)

        MiComando = New SqlCommand
        ' The last procedure argument is a fixed 0 and is not taken from any field.
        MiComando.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeanrodoc @Cliente,@Empresa,@Rut,@TipoDoc,@NroDoc,0")
        MiComando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        MiComando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        MiComando.Parameters.AddWithValue("@Rut", TxtRut.Text)
        MiComando.Parameters.AddWithValue("@TipoDoc", VELTEVIK_varstr4)
        MiComando.Parameters.AddWithValue("@NroDoc", VELTEVIK_varnum2)
        MiComando.Connection = Conn

        ' The reader holds the shared connection, so it has to be closed before Cierra_Coneccion
        ' runs.
        rd = MiComando.ExecuteReader

        ' With no matching header, VELTEVIK_varstr1 and VELTEVIK_varstr2 become empty strings; null
        ' dates become empty strings.
        If rd.Read() Then

            VELTEVIK_varstr1 = IIf(DBNull.Value.Equals(rd("FechaDoc")) = True, "", rd("FechaDoc"))
            VELTEVIK_varstr2 = IIf(DBNull.Value.Equals(rd("FechaVence")) = True, "", rd("FechaVence"))

        Else
            VELTEVIK_varstr1 = ""
            VELTEVIK_varstr2 = ""
        End If
        ' The reader is closed before the connection it uses is closed.
        rd.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Frm_Ayuda As New FormAAyuda
        ' This overwrites the shared key with the form's name. The account was already copied into
        ' TxtCuenta at load, so later searches are not affected.
        VELTEVIK_LlaveActual = "FormBContMovDet"
        Frm_Ayuda.Show()
    End Sub
End Class
