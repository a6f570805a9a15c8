' Lists the routes (Codigo, Desde, Hasta, Distancia) for the current VELTEVIK_Cliente,
' VELTEVIK_Empresa and VELTEVIK_Obra, lets the user save or delete them, and in "Seleccionar" mode
' passes the chosen route back through shared VELTEVIK_ variables. Load reads the action and key
' from shared variables, prepares the fields, then calls llenar to bind the grid from a stored
' procedure. Clicking a row copies it into the text boxes, and ButtonGrabar validates those boxes
' before grabar sends them, including the row's IdMaqTray, and reloads the grid. Every database
' step is wrapped in Abre_Coneccion and Cierra_Coneccion on the shared Conn. Option Compare Text
' makes string tests such as MOD_AccionActual = "Seleccionar" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEMaqTrayectos

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; only the value "Seleccionar" changes behavior, by
    ''' showing ButtonSeleccionar and enabling double-click selection.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared without a type, so it is an Object; its only use here is as the argument to
    ''' Inicia_Usuario.
    ''' </summary>
    Public MOD_LlaveActual
    Dim Tabla As New DataTable("tabla")
    Dim Vista As New DataView
    ''' <summary>
    ''' When nonzero, llenar scrolls the grid to the row whose IdMaqTray equals this value; zero
    ''' skips that positioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormEMaqTrayectos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormEMaqTrayectos1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that Editar triggers after a selection.
        ClearMemory()
    End Sub

    Private Sub FormEMaqTrayectos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdMaq.Text = VELTEVIK_LlaveActual
        ' TxtDistancia starts at 0, which ButtonGrabar rejects, so a distance must be entered
        ' before any save succeeds.
        TxtIdMaqDet.Text = 0
        TxtDistancia.Text = 0

        LblTitulo.Text = "Trayectos"
        Me.Text = LblTitulo.Text
        Inicia_Usuario(MOD_LlaveActual)

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' Inicia_campos sets full-row, single selection before llenar binds the data.
        Inicia_campos()
        llenar()

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim command As SqlCommand
        Dim rp1 As SqlParameter


        ' Answering No leaves before the grid or the database is touched.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' A current cell must exist and also be selected; failing either check shows the same
        ' message.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then

                Abre_Coneccion()
                command = New SqlCommand("TORVEREX_maqcontratrayectos_Eliminar", Conn)
                command.CommandType = CommandType.StoredProcedure

                rp1 = New SqlParameter("@IdMaqTray", SqlDbType.BigInt)
                ' The id comes from the current grid row, so the deleted route is the selected one.
                rp1.Value = DGVBuscar.Item("IdMaqTray", DGVBuscar.CurrentCell.RowIndex).Value
                command.Parameters.Add(rp1)

                Try
                    command.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ' The connection is closed whether or not the procedure threw, and llenar then
                ' reopens it to reload the grid.
                Cierra_Coneccion()
                llenar()

            Else : MsgBox("Debe seleccionar un registro.")
            End If
        Else : MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Every check runs and shows its own message before the single decision at the end. For
        ' example, an empty Codigo shows both "Codigo ya existe" (VERIF_CODIGO returns True for
        ' empty text) and "Debe agregar Codigo Valido."
        Dim validar As Boolean = True

        'CODIGO EXISTE
        If VERIF_CODIGO() Then
            MsgBox("Codigo ya existe")
            validar = False
        End If

        'GRABAR UN CODIGO VALIDO
        If TxtCodigo.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            validar = False
        End If

        'GRABAR UN DESDE VALIDO
        If TxtDesde.Text = "" Then
            MsgBox("Debe agregar Desde Valido.")
            validar = False
        End If

        'GRABAR UNA HASTA VALIDO
        If TxtHasta.Text = "" Then
            MsgBox("Debe agregar Hasta Valida.")
            validar = False
        End If

        'GRABAR UNA DISTANCIA VALIDA
        If Not IsNumeric(TxtDistancia.Text) OrElse CDbl(TxtDistancia.Text) = 0 Then
            MsgBox("Debe agregar Distancia Valida.")
            validar = False
        End If

        If validar Then grabar()

    End Sub

    ''' <summary>
    ''' Returns True when the code counts as taken. A read-only code box returns False with no
    ''' query, an empty code returns True, and otherwise the result is True if another
    ''' MaqContraTrayectos row has the same Codigo.
    ''' </summary>
    Private Function VERIF_CODIGO() As Boolean

        Dim ds As New DataSet()

        If TxtCodigo.ReadOnly Then
            Return False
        End If

        If TxtCodigo.Text <> "" Then

            Abre_Coneccion()

            Dim CMD As New SqlCommand()
            Dim dr As SqlDataReader
            ' Val turns an empty or non-numeric id into 0, so for a route that has no id yet the
            ' code is compared against all rows.
            CMD.CommandText = String.Format(" Select Codigo from MaqContraTrayectos where IdMaqTray <>" & Val(TxtIdMaqTray.Text) & " and Codigo=@Codigo")
            CMD.Parameters.AddWithValue("@Codigo", TxtCodigo.Text)
            CMD.Connection = Conn
            dr = CMD.ExecuteReader()
            If dr.Read() Then
                VERIF_CODIGO = True
            Else
                VERIF_CODIGO = False
            End If
            dr.Close()
            Cierra_Coneccion()
        Else
            VERIF_CODIGO = True
        End If

    End Function

    ''' <summary>
    ''' Sends the text boxes plus the shared cliente, empresa and obra to the save procedure.
    ''' IdMaqTray is Val(TxtIdMaqTray.Text), so it is the id of the last clicked row, or 0 if the
    ''' box is empty.
    ''' </summary>
    Private Sub grabar()

        Abre_Coneccion()
        Dim command As SqlCommand
        Dim rp1, rp2, rp3, rp4, rp5, rp6, rp7, rp8 As SqlParameter

        command = New SqlCommand("TORVEREX_maqcontratrayectos_Grabar", Conn)
        command.CommandType = CommandType.StoredProcedure

        rp1 = New SqlParameter("@IdMaqTray", SqlDbType.BigInt)
        rp1.Value = Val(TxtIdMaqTray.Text)
        command.Parameters.Add(rp1)

        rp2 = New SqlParameter("@cliente", SqlDbType.NChar, 10)
        rp2.Value = VELTEVIK_Cliente
        command.Parameters.Add(rp2)

        rp3 = New SqlParameter("@empresa", SqlDbType.NChar, 10)
        rp3.Value = VELTEVIK_Empresa
        command.Parameters.Add(rp3)

        rp4 = New SqlParameter("@obra", SqlDbType.NChar, 10)
        rp4.Value = VELTEVIK_Obra
        command.Parameters.Add(rp4)

        rp5 = New SqlParameter("@Desde", SqlDbType.VarChar, 40)
        rp5.Value = TxtDesde.Text
        command.Parameters.Add(rp5)

        rp6 = New SqlParameter("@Hasta", SqlDbType.VarChar, 40)
        rp6.Value = TxtHasta.Text
        command.Parameters.Add(rp6)

        rp7 = New SqlParameter("@Distancia", SqlDbType.Money)
        ' CDbl relies on ButtonGrabar having already confirmed the text is numeric and nonzero.
        rp7.Value = CDbl(TxtDistancia.Text)
        command.Parameters.Add(rp7)

        rp8 = New SqlParameter("@codigo", SqlDbType.VarChar, 10)
        rp8.Value = TxtCodigo.Text
        command.Parameters.Add(rp8)

        Try
            command.ExecuteReader()

            ' The grid is reloaded only when the procedure did not throw; an error from llenar
            ' itself is also reported by the Catch below.
            llenar()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then
                ' Copying IdMaqTray along with the fields makes a later save target this row's id.
                TxtCodigo.Text = DGVBuscar.Item("Codigo", DGVBuscar.CurrentCell.RowIndex).Value
                TxtDesde.Text = DGVBuscar.Item("Desde", DGVBuscar.CurrentCell.RowIndex).Value
                TxtHasta.Text = DGVBuscar.Item("Hasta", DGVBuscar.CurrentCell.RowIndex).Value
                TxtDistancia.Text = DGVBuscar.Item("Distancia", DGVBuscar.CurrentCell.RowIndex).Value
                TxtIdMaq.Text = DGVBuscar.Item("IdMaq", DGVBuscar.CurrentCell.RowIndex).Value
                TxtIdMaqDet.Text = DGVBuscar.Item("IdMaqDet", DGVBuscar.CurrentCell.RowIndex).Value
                TxtIdMaqTray.Text = DGVBuscar.Item("IdMaqTray", DGVBuscar.CurrentCell.RowIndex).Value
            End If
        End If

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Double-click selects only in "Seleccionar" mode; otherwise it does nothing beyond the
        ' Click handler.
        If MOD_AccionActual = "Seleccionar" Then Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Param is not read. The shared values are reset only when a current cell exists, and are
    ''' filled only when that cell is selected; with no current cell, they keep their earlier
    ''' contents.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        '=================================================================
        'VARIABLE PARA CARGAR FORMULARIO
        '=================================================================
        Dim f As New FormEImpEspecifico

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            VELTEVIK_varnum1 = 0
            VELTEVIK_varnum2 = 0
            VELTEVIK_varstr1 = ""
            VELTEVIK_varstr2 = ""
            VELTEVIK_varstr6 = ""

            If (DGVBuscar.CurrentCell.Selected) Then
                VELTEVIK_varstr6 = DGVBuscar.Item("Codigo", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr1 = DGVBuscar.Item("Desde", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar.Item("Hasta", DGVBuscar.CurrentCell.RowIndex).Value
                ' Distancia goes to VELTEVIK_varnum2, while VELTEVIK_varnum1 stays at the 0 set
                ' above.
                VELTEVIK_varnum2 = DGVBuscar.Item("Distancia", DGVBuscar.CurrentCell.RowIndex).Value

            End If
        End If

        ' The form closes even when nothing was selected, leaving the reset or old shared values
        ' in place.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Binds the grid straight to the DataTable first; only when KeyBuscar is nonzero is it rebound
    ''' through the BindingSource, so that Position and scrolling can apply.
    ''' </summary>
    Private Sub llenar()

        Abre_Coneccion()
        '=================================================================
        Dim datos As New SqlDataAdapter("TORVEREX_maqcontratrayectos_buscar  @cliente,@empresa,@obra", Conn)
        ' If(x, "") passes an empty string when the shared value is Nothing, so the parameter
        ' always has a value.
        datos.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        datos.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        datos.SelectCommand.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        Dim bs As New BindingSource(), dt As New DataTable
        datos.Fill(dt)
        bs.DataSource = dt
        DGVBuscar.DataSource = bs.DataSource
        '=================================================================
        Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            Dim pos As Integer
            ' Find returns -1 when no row matches, which is why scrolling is guarded by pos >= 0.
            pos = bs.Find("IdMaqTray", KeyBuscar)
            bs.Position = pos
            DGVBuscar.DataSource = bs
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only Desde and Codigo are cleared; Hasta and Distancia keep what Load set. Full-row single
    ''' selection means a selected current cell stands for one whole row.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtDesde.Text = ""
        TxtCodigo.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect() = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub Inicia_Usuario(ByVal n As Integer)
    End Sub

    Private Sub DGVBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGVBuscar.KeyPress
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        '=================================================================
        'VARIABLE PARA CARGAR FORMULARIO
        '=================================================================
        Dim f As New FormAAyuda

        ' Overwrites the shared key that Load read, then shows the help form non-modally.
        VELTEVIK_LlaveActual = "FormEMaqTrayectos"

        ' Display the new form.
        f.Show()

    End Sub

End Class
