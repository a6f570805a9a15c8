' A form for assigning an original budget and a working budget to the job whose key is in
' VELTEVIK_LlaveActual. On load, one stored procedure fills the job's text boxes, and the job's
' other columns are kept in public string fields so the save can send them back. The save button
' first rejects a budget that the lookup procedure reports as already used, then checks
' consumption data when a previously loaded budget has changed. If that check fails, the area
' panel and its grids are shown instead of saving. Each database step opens and closes the shared
' Conn through Abre_Coneccion and Cierra_Coneccion around its own query.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEObraAsignaPpto
    ''' <summary>
    ''' These fields hold job columns that have no box on this form. Llena_CamposPpto fills them and
    ''' Grabar passes them to the save procedure unchanged, so a save keeps their stored values.
    ''' DBNull columns come back as empty strings.
    ''' </summary>
    Public zDireccion, zCiudad, zComuna, zFonos, zFax, zEMail, zDespacho, zActivo, zCResultado, zCuenta As String
    Public zUnidadTrato, zUnidadEPago As String
    Private Sub FormEObraAsignaPpto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEObraAsignaPpto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The job key comes from the shared VELTEVIK_LlaveActual; if it is empty, Llena_CamposPpto
        ' loads nothing.
        TxtObra.Text = VELTEVIK_LlaveActual
        ' Showing the budget panel before the data loads means the form always opens in budget
        ' mode, whatever panel was visible in the designer.
        Activa_Campos(1)
        Llena_CamposPpto()
    End Sub
    ''' <summary>
    ''' Switches between the two panels: 1 shows the budget panel, 2 shows the area panel, and 3 and
    ''' 4 hide both. Any other value changes nothing. Grabar uses 3 after a successful save, and
    ''' ButtonGrabar_Click uses 2 when the consumption check fails.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then ' Presupuesto 
            PanelPpto.Visible = True
            PanelArea.Visible = False
        ElseIf n = 2 Then ' Area
            PanelPpto.Visible = False
            PanelArea.Visible = True
        ElseIf n = 3 Then ' HH Resource
            PanelPpto.Visible = False
            PanelArea.Visible = False
        ElseIf n = 4 Then ' Mat Resource
            PanelPpto.Visible = False
            PanelArea.Visible = False
        End If
    End Sub
    Private Sub Llena_CamposPpto()
        ' With an empty job key no query runs, so every box and field keeps its initial value.
        If TxtObra.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As SqlCommand = New SqlCommand
            cmd.CommandText = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
            cmd.Connection = Conn
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                ' IIf evaluates both branches before choosing. Reading the column twice is
                ' harmless here, and a DBNull becomes "" before it reaches the Text property.
                TxtNombreObra.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombreObra")), "", dr.Item("NombreObra"))
                ' The "Ant" boxes keep the budget ids exactly as loaded. ButtonGrabar_Click
                ' compares them with the editable boxes to see whether the user changed a budget.
                TxtIdPptoAnt.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPpto")), "", dr.Item("IdPpto"))
                ' Val("") and Val("0") are both 0, so a null or zero id leaves the editable
                ' original-budget boxes untouched. Only a real id copies its id, number and name.
                If Val(TxtIdPptoAnt.Text) <> 0 Then
                    TxtIdPpto.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPpto")), "", dr.Item("IdPpto"))
                    TxtNroPpto.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroPpto")), "", dr.Item("NroPpto"))
                    TxtNombrePpto.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombrePpto")), "", dr.Item("NombrePpto"))
                End If
                TxtIdPptoTrabajoAnt.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), "", dr.Item("IdPptoTrabajo"))
                ' The same rule applies to the working budget: the editable working-budget boxes
                ' are filled only when the loaded id is nonzero.
                If Val(TxtIdPptoTrabajoAnt.Text) <> 0 Then
                    TxtIdPptoTrabajo.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), "", dr.Item("IdPptoTrabajo"))
                    TxtNroPptoTrabajo.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroPptoTrabajo")), "", dr.Item("NroPptoTrabajo"))
                    TxtNombrePptoTrabajo.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombrePptoTrabajo")), "", dr.Item("NombrePptoTrabajo"))
                End If
                ' Every remaining column goes into a field rather than a control, mapping DBNull
                ' to "" so Grabar never sends a null for these parameters.
                zDireccion = IIf(System.DBNull.Value.Equals(dr.Item("Direccion")), "", dr.Item("Direccion"))
                zCiudad = IIf(System.DBNull.Value.Equals(dr.Item("Ciudad")), "", dr.Item("Ciudad"))
                zComuna = IIf(System.DBNull.Value.Equals(dr.Item("Comuna")), "", dr.Item("Comuna"))
                zFonos = IIf(System.DBNull.Value.Equals(dr.Item("Fonos")), "", dr.Item("Fonos"))
                zFax = IIf(System.DBNull.Value.Equals(dr.Item("Fax")), "", dr.Item("Fax"))
                zEMail = IIf(System.DBNull.Value.Equals(dr.Item("EMail")), "", dr.Item("EMail"))
                zDespacho = IIf(System.DBNull.Value.Equals(dr.Item("Despacho")), "", dr.Item("Despacho"))
                zActivo = IIf(System.DBNull.Value.Equals(dr.Item("Activo")), "", dr.Item("Activo"))
                zCResultado = IIf(System.DBNull.Value.Equals(dr.Item("CResultado")), "", dr.Item("CResultado"))
                zCuenta = IIf(System.DBNull.Value.Equals(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                zUnidadTrato = IIf(System.DBNull.Value.Equals(dr.Item("UnidadTrato")), "", dr.Item("UnidadTrato"))
                zUnidadEPago = IIf(System.DBNull.Value.Equals(dr.Item("UnidadEPago")), "", dr.Item("UnidadEPago"))
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Fills two grids for the working budget in TxtIdPptoTrabajo: the job's consumption by area,
    ''' and the areas defined in the budget itself. Val turns an empty box into 0, which is what
    ''' both procedures then receive.
    ''' </summary>
    Private Sub Llena_CamposArea()
        Abre_Coneccion(False)
        Dim da1 As New SqlDataAdapter("exec TORVEREX_mobras_BuscarConsumoArea @cliente, @empresa, @obra, @idppto", Conn)
        da1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da1.SelectCommand.Parameters.AddWithValue("@obra", TxtObra.Text)
        da1.SelectCommand.Parameters.AddWithValue("@idppto", Val(TxtIdPptoTrabajo.Text))
        Dim bs1 As New BindingSource()
        Dim dt1 As New DataTable()
        da1.Fill(dt1)
        bs1.DataSource = dt1
        DGVAreaConsumo.DataSource = bs1.DataSource
        Dim da3 As New SqlDataAdapter("exec TORVEREX_obraspresuparea_buscar @idppto", Conn)
        da3.SelectCommand.Parameters.AddWithValue("@idppto", Val(TxtIdPptoTrabajo.Text))
        Dim bs3 As New BindingSource()
        Dim dt3 As New DataTable()
        da3.Fill(dt3)
        bs3.DataSource = dt3
        DGVAreaPpto.DataSource = bs3.DataSource
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Saves the whole job row through TORVEREX_mobras_Grabar with typed, sized parameters. The
    ''' budget ids go through Val, so an empty box is saved as 0. The remaining values come from the
    ''' public fields loaded earlier.
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)
            Dim cmd2 As New SqlCommand("TORVEREX_mobras_Grabar", Conn)
            cmd2.CommandType = CommandType.StoredProcedure
            Dim prmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = VELTEVIK_Cliente
            cmd2.Parameters.Add(prmCliente)
            Dim prmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmpresa.Value = VELTEVIK_Empresa
            cmd2.Parameters.Add(prmEmpresa)
            Dim prmObra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            prmObra.Value = TxtObra.Text
            cmd2.Parameters.Add(prmObra)
            Dim prmNombre As New SqlParameter("@nombreobra", SqlDbType.VarChar, 30)
            prmNombre.Value = TxtNombreObra.Text
            cmd2.Parameters.Add(prmNombre)
            Dim prmIdPpto As New SqlParameter("@idppto", SqlDbType.Int)
            prmIdPpto.Value = Val(TxtIdPpto.Text)
            cmd2.Parameters.Add(prmIdPpto)
            Dim prmIdPptoTrabajo As New SqlParameter("@idpptotrabajo", SqlDbType.Int)
            prmIdPptoTrabajo.Value = Val(TxtIdPptoTrabajo.Text)
            cmd2.Parameters.Add(prmIdPptoTrabajo)
            Dim prmActivo As New SqlParameter("@activo", SqlDbType.Char, 2)
            prmActivo.Value = zActivo
            cmd2.Parameters.Add(prmActivo)
            Dim prmDespacho As New SqlParameter("@despacho", SqlDbType.VarChar, 50)
            prmDespacho.Value = zDespacho
            cmd2.Parameters.Add(prmDespacho)
            Dim prmDireccion As New SqlParameter("@direccion", SqlDbType.VarChar, 50)
            prmDireccion.Value = zDireccion
            cmd2.Parameters.Add(prmDireccion)
            Dim prmCiudad As New SqlParameter("@ciudad", SqlDbType.VarChar, 20)
            prmCiudad.Value = zCiudad
            cmd2.Parameters.Add(prmCiudad)
            Dim prmComuna As New SqlParameter("@comuna", SqlDbType.VarChar, 20)
            prmComuna.Value = zComuna
            cmd2.Parameters.Add(prmComuna)
            Dim prmFonos As New SqlParameter("@fonos", SqlDbType.VarChar, 30)
            prmFonos.Value = zFonos
            cmd2.Parameters.Add(prmFonos)
            Dim prmFax As New SqlParameter("@fax", SqlDbType.VarChar, 20)
            prmFax.Value = zFax
            cmd2.Parameters.Add(prmFax)
            Dim prmEMail As New SqlParameter("@email", SqlDbType.VarChar, 50)
            prmEMail.Value = zEMail
            cmd2.Parameters.Add(prmEMail)
            Dim prmCResultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            prmCResultado.Value = zCResultado
            cmd2.Parameters.Add(prmCResultado)
            Dim prmCuenta As New SqlParameter("@cuenta", SqlDbType.VarChar, 20)
            prmCuenta.Value = zCuenta
            cmd2.Parameters.Add(prmCuenta)
            Dim prmUnidadT As New SqlParameter("@UnidadTrato", SqlDbType.VarChar, 20)
            prmUnidadT.Value = zUnidadTrato
            cmd2.Parameters.Add(prmUnidadT)
            Dim prmUnidadE As New SqlParameter("@UnidadEPago", SqlDbType.VarChar, 20)
            prmUnidadE.Value = zUnidadEPago
            cmd2.Parameters.Add(prmUnidadE)
            ' Execute Procedure 
            Dim dr2 As SqlDataReader = cmd2.ExecuteReader()
            Cierra_Coneccion()
            ' Reaching this line means the procedure ran without an exception, and the form then
            ' hides both panels.
            Activa_Campos(3)
        Catch ex As Exception
            ' Any failure, including opening the connection, shows the full exception text.
            ' Because the Catch skips Activa_Campos(3), the panels stay as they were.
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' The checks run in a fixed order: each nonzero budget is checked for prior assignment, then
    ''' the consumption check runs, and only then the save. Any failed step stops before Grabar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' An id of 0 means no budget is chosen, so there is nothing to check.
        If Val(TxtIdPpto.Text) <> 0 Then
            If Chequea_Ppto(Val(TxtIdPpto.Text)) = True Then
                MsgBox("Presupuesto Original ya fue asignado a otra Obra.")
                Exit Sub
            End If
        End If
        If Val(TxtIdPptoTrabajo.Text) <> 0 Then
            If Chequea_Ppto(Val(TxtIdPptoTrabajo.Text)) = True Then
                MsgBox("Presupuesto de Trabajo ya fue asignado a otra Obra.")
                Exit Sub
            End If
        End If

        '  *************** revisar areas, partidas y recursos homologados
        Dim xok As Boolean = True
        ' Example: loaded ids are 10 and 20 and the user picks 25 as the working budget. Then 10
        ' <> 0 and 20 <> 25, so the consumption check runs on 25. When both loaded ids were 0,
        ' nothing was assigned before and the check is skipped. Or is not short-circuiting, so
        ' every comparison is evaluated.
        If Val(TxtIdPptoAnt.Text) <> 0 Or Val(TxtIdPptoTrabajoAnt.Text) <> 0 Then
            If (Val(TxtIdPptoAnt.Text) <> Val(TxtIdPpto.Text)) Or (Val(TxtIdPptoTrabajoAnt.Text) <> Val(TxtIdPptoTrabajo.Text)) Then
                If Chequea_Ppto_Consumos(Val(TxtIdPptoTrabajo.Text)) = True Then
                    xok = False
                End If
            End If
        End If
        If xok = True Then
            Grabar()
        Else
            ' On a failed check the area panel and its grids are shown instead of saving, with the
            ' data for the current working budget.
            Activa_Campos(2)
            Llena_CamposArea()
        End If

    End Sub
    ''' <summary>
    ''' Runs TORVEREX_mobras_BuscarPptoObra for this client, company, job and budget id. It returns
    ''' True as soon as the procedure yields any row, and the caller treats that as the budget being
    ''' assigned elsewhere.
    ''' </summary>
    Private Function Chequea_Ppto(ByVal wppto As Int64) As Boolean
        Abre_Coneccion(False)
        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_mobras_BuscarPptoObra @cliente, @empresa, @obra, @ppto"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
        cmd.Parameters.AddWithValue("@ppto", wppto)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            Chequea_Ppto = True
        Else
            Chequea_Ppto = False
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Returns True when the save must be blocked. It starts False and reads only the first row.
    ''' Each flag equal to "Si" shows its own message and sets True, so one call can show up to
    ''' three messages.
    ''' </summary>
    Private Function Chequea_Ppto_Consumos(ByVal wppto As Int64) As Boolean
        Chequea_Ppto_Consumos = False
        Abre_Coneccion(False)
        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_mobras_BuscarConsumoObra @cliente, @empresa, @obra, @ppto"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@obra", TxtObra.Text)
        cmd.Parameters.AddWithValue("@ppto", Val(TxtIdPptoTrabajo.Text))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        If dr.Read() Then
            ' existen area, partidas o recursos no homologados
            If IIf(System.DBNull.Value.Equals(dr.Item("Area")), "No", dr.Item("Area")) = "Si" Then
                MsgBox("Existen Areas sin homologar.")
                Chequea_Ppto_Consumos = True
            End If
            If IIf(System.DBNull.Value.Equals(dr.Item("Partida")), "No", dr.Item("Partida")) = "Si" Then
                MsgBox("Existen Partidas sin homologar.")
                Chequea_Ppto_Consumos = True
            End If
            If IIf(System.DBNull.Value.Equals(dr.Item("Recurso")), "No", dr.Item("Recurso")) = "Si" Then
                MsgBox("Existen Recursos sin homologar.")
                Chequea_Ppto_Consumos = True
            End If
        Else
            ' An empty result also blocks the save, without any message.
            Chequea_Ppto_Consumos = True
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Opens the budget picker as a modal dialog and copies its id, number and name into the
    ''' original-budget boxes. If the picker leaves the shared values as reset, the boxes receive
    ''' "0", "0" and an empty name, and the save then treats the original budget as unassigned.
    ''' </summary>
    Private Sub ButtonAyudaPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto.Click
        ' para recuperar presupuesto
        Dim FormB As New FormBPresupuesto
        ' The picker returns its choice through the shared VELTEVIK variables, so they are reset first
        ' to keep an earlier pick from being read back.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        TxtIdPpto.Text = VELTEVIK_varnum1
        TxtNroPpto.Text = VELTEVIK_varnum2
        TxtNombrePpto.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonAyudaPptoTrabajo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoTrabajo.Click
        ' para recuperar presupuesto
        Dim FormB As New FormBPresupuesto
        ' These shared variables are reset for the same reason as in the original-budget picker,
        ' here feeding the working-budget boxes.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        ' These boxes are what ButtonGrabar_Click compares with TxtIdPptoTrabajoAnt, so changing
        ' them here is what can trigger the consumption check.
        TxtIdPptoTrabajo.Text = VELTEVIK_varnum1
        TxtNroPptoTrabajo.Text = VELTEVIK_varnum2
        TxtNombrePptoTrabajo.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonAreaLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAreaLink.Click
    End Sub
End Class
