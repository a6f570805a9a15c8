' Lists resources that a given item (partida) uses in an origin budget and that are also used by
' other items in the current budget, where the two budgets' unit prices differ. The user can then
' store either price as the current budget's resource price. Load copies the three shared keys
' into the fields, and Buscar queries and binds the grid. ButtonNuevo and ButtonActual call
' Editar, which saves the selected row through a stored procedure and relabels that row's
' TipoPrecio. Each database step opens the shared connection and then closes it.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEPresupuestoComparaRec

    ''' <summary>
    ''' These fields are overwritten in Load from the shared VELTEVIK_LlaveActual keys, so a caller must
    ''' set those keys, not these fields, before showing the form.
    ''' </summary>
    Public wPartida As String
    Public wIdPpto, wIdPptoOrigen As Long

    ''' <summary>
    ''' Holds one row per differing resource and is rebuilt on every Buscar. Vista wraps it as the
    ''' grid's data source.
    ''' </summary>
    Private Tabla As New DataTable("tabla")
    Private Vista As New DataView

    Private Sub FormEPresupuestoComparaRec_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEPresupuestoComparaRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Each key must convert to its field's type, or Load throws before Buscar runs.
        wIdPpto = CType(VELTEVIK_LlaveActual, Long)
        wIdPptoOrigen = CType(VELTEVIK_LlaveActual2, Long)
        wPartida = CType(VELTEVIK_LlaveActual3, String)

        Call Buscar()

    End Sub

    Private Sub Editar(ByVal Param As String)

        ' Both checks make a click with no selected grid cell do nothing, so no connection is
        ' opened.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

        Call Abre_Coneccion(False)

        ' Any value other than "Nuevo" takes the second branch and saves the row's current price.
        ' "Nuevo" saves the origin price from vPptoFrom.
        If Param = "Nuevo" Then

            Try

                Dim Comando_Grabar As New SqlCommand("TORVEREX_obrapresuprec_Grabar", Conn)
                Comando_Grabar.CommandType = CommandType.StoredProcedure

                Dim Par01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Par01.Value = VELTEVIK_Cliente
                Comando_Grabar.Parameters.Add(Par01)

                Dim Par02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Par02.Value = VELTEVIK_Empresa
                Comando_Grabar.Parameters.Add(Par02)

                Dim Par03 As New SqlParameter("@IdPpto", SqlDbType.Int)
                Par03.Value = wIdPpto
                Comando_Grabar.Parameters.Add(Par03)

                Dim Par04 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                Par04.Value = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Comando_Grabar.Parameters.Add(Par04)

                Dim Par05 As New SqlParameter("@PUnitario", SqlDbType.Money)
                Par05.Value = DGVBuscar.Item("vPptoFrom", DGVBuscar.CurrentCell.RowIndex).Value
                Comando_Grabar.Parameters.Add(Par05)

                ' Runs the save procedure for the current budget's resource. Both branches send
                ' the same key parameters and differ only in which grid price goes to @PUnitario.
                Comando_Grabar.ExecuteReader()

                ' The label is changed only after the procedure call returns. A failed save keeps
                ' the old label and shows the exception text.
                DGVBuscar.Item("TipoPrecio", DGVBuscar.CurrentCell.RowIndex).Value = "Nuevo"

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else

            Try
                Dim Comando_Grabar As New SqlCommand("TORVEREX_obrapresuprec_Grabar", Conn)
                Comando_Grabar.CommandType = CommandType.StoredProcedure

                Dim Par01 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                Par01.Value = VELTEVIK_Cliente
                Comando_Grabar.Parameters.Add(Par01)

                Dim Par02 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                Par02.Value = VELTEVIK_Empresa
                Comando_Grabar.Parameters.Add(Par02)

                Dim Par03 As New SqlParameter("@IdPpto", SqlDbType.Int)
                Par03.Value = wIdPpto
                Comando_Grabar.Parameters.Add(Par03)

                Dim Par04 As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                Par04.Value = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Comando_Grabar.Parameters.Add(Par04)

                Dim Par05 As New SqlParameter("@PUnitario", SqlDbType.Money)
                Par05.Value = DGVBuscar.Item("vPpto", DGVBuscar.CurrentCell.RowIndex).Value
                Comando_Grabar.Parameters.Add(Par05)

                Comando_Grabar.ExecuteReader()

                DGVBuscar.Item("TipoPrecio", DGVBuscar.CurrentCell.RowIndex).Value = "Actual"

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If


        ' Reached on success and failure alike, because both Try blocks catch every exception.
        Call Cierra_Coneccion()


    End Sub

    Private Sub Buscar()

        Dim SQL As String

        ' Alias a holds the current budget's analysis rows outside the item, and b holds the
        ' origin budget's rows for that item, matched by resource. Alias z gives the current price
        ' and y the origin price. For example, a resource priced 10 in the current budget and 12
        ' in the origin returns one row with vPpto 10, vPptoFrom 12 and the label 'Actual'. A
        ' resource priced 10 in both is filtered out.
        SQL = "Select distinct c.Clase, a.IdRec,c.Nombre,z.PUnitario vPpto,y.PUnitario vPptoFrom,'Actual' TipoPrecio"
        SQL &= " from obrapresupanalisis a "
        SQL &= "inner join obrapresupanalisis b on a.Cliente=b.Cliente and a.Empresa=b.Empresa and b.IdPpto = @IdPptoOrigen and a.Partida <> @Partida and a.IdRec = b.IdRec "
        SQL &= "inner join obrapresuprec z on a.Cliente=z.Cliente and a.Empresa=z.Empresa and a.IdPpto = z.IdPpto and a.IdRec = z.IdRec "
        SQL &= "inner join obrapresuprec y on b.Cliente=y.Cliente and b.Empresa=y.Empresa and b.IdPpto = y.IdPpto and b.IdRec = y.IdRec "
        SQL &= "inner join mrecursos c on @Cliente = c.Cliente and @Empresa = c.Empresa and a.IdRec = c.IdRec "
        SQL &= "where b.Partida	= @Partida "
        SQL &= "and   a.IdPpto	= @IdPpto "
        SQL &= "and   z.PUnitario <> y.PUnitario"

        Call Abre_Coneccion(False)

        Dim Comando As New SqlCommand(SQL, Conn)
        ' The timeout is in seconds, as set by SqlCommand.
        Comando.CommandTimeout = 1500
        Comando.Parameters.AddWithValue("@IdPptoOrigen", wIdPptoOrigen)
        Comando.Parameters.AddWithValue("@Partida", CStr(wPartida))
        Comando.Parameters.AddWithValue("@Cliente", CStr(VELTEVIK_Cliente))
        Comando.Parameters.AddWithValue("@Empresa", CStr(VELTEVIK_Empresa))
        Comando.Parameters.AddWithValue("@IdPpto", wIdPpto)
        Dim reader As SqlDataReader
        reader = Comando.ExecuteReader

        ' Creating a new table instead of reusing the field means a second search cannot add
        ' duplicate columns or rows.
        Tabla = New DataTable("tabla")
        Tabla.Columns.Add("IdRec", GetType(String))
        Tabla.Columns.Add("Nombre", GetType(String))
        Tabla.Columns.Add("VPpto", GetType(Decimal))
        Tabla.Columns.Add("VPptoFrom", GetType(Decimal))
        Tabla.Columns.Add("TipoPrecio", GetType(String))

        Do While reader.Read
            ' Values are copied by alias, so every alias read here must match the SELECT list
            ' above.
            Tabla.Rows.Add(reader("IdRec"), reader("Nombre"), reader("VPpto"), reader("VPptoFrom"), reader("TipoPrecio"))
        Loop


        ' The connection is closed only after every reader row has been copied, since the reader
        ' needs it open.
        Call Cierra_Coneccion()

        Vista = New DataView(Tabla)
        DGVBuscar.DataSource = Vista

        DGVBuscar.Refresh()

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Editar("Nuevo")
    End Sub

    Private Sub ButtonActual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonActual.Click
        Call Editar("Actual")
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' This overwrites the shared key that Load reads the budget id from, so the key must be
        ' set again before this form is opened next.
        VELTEVIK_LlaveActual = "FormEPresupuestoComparaRec"
        f.Show()
    End Sub
End Class
