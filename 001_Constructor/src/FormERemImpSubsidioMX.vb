Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Edits one record keyed by tramo, year and month. Load takes the starting key and action from the
''' shared VELTEVIK_ values, and save and delete go through stored procedures on the shared Conn
''' opened by Abre_Coneccion.
''' </summary>
Public Class FormERemImpSubsidioMX
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Private Sub FormERemImpUnico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormERemImpUnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The order matters. The key fields are filled first, and Inicia_campos clears only the amount
    ''' boxes, so the key survives. The month is set after the list exists, and then Llena_Campos
    ''' queries with all three key fields.
    ''' </summary>
    Private Sub FormERemImpUnico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtTramo.Text = VELTEVIK_LlaveActual
        Txtano.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        ComboMes.Text = VELTEVIK_LlaveActual3
        Llena_Campos()
        ' Val returns 0 for empty or non-numeric text such as "" or "abc". Such a key opens the
        ' form in create mode; any other tramo opens in view mode.
        If Val(TxtTramo.Text) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If

    End Sub

    ''' <summary>
    ''' Clears the amount fields and adds months 1 to 12 to ComboMes on the first call.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtTopeMin.Text = ""
        TxtTopeMax.Text = ""
        TxtRebaja.Text = ""

        If ComboMes.Items.Count = 0 Then
            For i As Integer = 1 To 12 Step 1
                ComboMes.Items.Add(i)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 is create: keys and panel editable, only Grabar enabled. Mode 2 is edit: keys locked,
    ''' panel editable. Mode 3 is view: panel locked, Grabar off. Mode 3 leaves ComboMes and Txtano
    ''' as the previous mode set them. Any other value changes nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboMes.Enabled = True
            Txtano.Enabled = True
            TxtTramo.Enabled = True
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            ComboMes.Enabled = False
            Txtano.Enabled = False
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ' Nuevo and Eliminar follow the Valida_Usuario result for "L16" with codes 2 and 4.
            ' Editar stays off because editing is already active.
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = Valida_Usuario("L16", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)
            LblAccion.Text = "Vista"
        End If

    End Sub

    ''' <summary>
    ''' Fills the amount boxes for the current key. If no row matches, the boxes keep whatever
    ''' Inicia_campos or earlier code left in them.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim Data_Set As New DataSet

        ' Val("") is 0, so after ButtonNuevo clears the tramo, no query runs.
        If Val(TxtTramo.Text) = 0 Then
            Exit Sub
        End If

        Abre_Coneccion(False)

        Dim sComm As New SqlCommand
        Dim drProductos As SqlDataReader

        With sComm
            ' The key values are passed as the controls' raw text, not converted to numbers as
            ' Grabar does.
            .CommandText = "exec TORVEREX_RemImpSubsidio_EditarMX @Cliente, @Empresa, @Tramo, @Ano, @Mes"
            .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            .Parameters.AddWithValue("@Tramo", TxtTramo.Text)
            .Parameters.AddWithValue("@Ano", Txtano.Text)
            .Parameters.AddWithValue("@Mes", ComboMes.Text)

            .Connection = Conn
            drProductos = .ExecuteReader
        End With
        ' Only the first returned row is read. Each DBNull column is shown as 0 rather than left
        ' blank.
        If drProductos.Read() Then
            Txtano.Text = IIf(DBNull.Value.Equals(drProductos("Ano")), 0, drProductos("Ano"))
            ComboMes.Text = IIf(DBNull.Value.Equals(drProductos("Mes")), 0, drProductos("Mes"))
            TxtTramo.Text = IIf(DBNull.Value.Equals(drProductos("Tramo")), 0, drProductos("Tramo"))
            TxtTopeMin.Text = IIf(DBNull.Value.Equals(drProductos("Desde")), 0, drProductos("Desde"))
            TxtTopeMax.Text = IIf(DBNull.Value.Equals(drProductos("Hasta")), 0, drProductos("Hasta"))
            TxtRebaja.Text = IIf(DBNull.Value.Equals(drProductos("Subsidio")), 0, drProductos("Subsidio"))
        End If
        ' The reader is closed before the connection. There is no Try here, so a query error
        ' leaves both of them open.
        drProductos.Close()
        Cierra_Coneccion()

    End Sub

	''' <summary>
	''' Key fields go through Val, so non-numeric text becomes 0. Amounts go through CDbl, which
	''' throws on text like "abc"; the Catch then closes the connection, shows the full exception
	''' and leaves the mode unchanged. On success the form switches to view mode.
	''' </summary>
	Private Sub Grabar()

		Try

			Abre_Coneccion(False)

			Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemImpSubsidio_GrabarMX", Conn)
			cmd.CommandType = CommandType.StoredProcedure

			Dim param1 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
			param1.Value = VELTEVIK_Cliente
			cmd.Parameters.Add(param1)

			Dim param2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 50)
			param2.Value = VELTEVIK_Empresa
			cmd.Parameters.Add(param2)

			Dim param3 As New SqlClient.SqlParameter("@Ano", SqlDbType.Int)
			param3.Value = Val(Txtano.Text)
			cmd.Parameters.Add(param3)

			Dim param4 As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
			param4.Value = Val(ComboMes.Text)
			cmd.Parameters.Add(param4)

			Dim param5 As New SqlClient.SqlParameter("@Tramo", SqlDbType.Int)
			param5.Value = Val(TxtTramo.Text)
			cmd.Parameters.Add(param5)

			Dim param6 As New SqlClient.SqlParameter("@TopeMIN", SqlDbType.Money)
			' CDbl reads the text with the current culture's number format, so the decimal
			' separator a user types must match it.
			param6.Value = CDbl(TxtTopeMin.Text)
			cmd.Parameters.Add(param6)

			Dim param7 As New SqlClient.SqlParameter("@TopeMax", SqlDbType.Money)
			param7.Value = CDbl(TxtTopeMax.Text)
			cmd.Parameters.Add(param7)

			Dim param8 As New SqlClient.SqlParameter("@Subsidio", SqlDbType.Money)
			param8.Value = CDbl(TxtRebaja.Text)
			cmd.Parameters.Add(param8)

			cmd.ExecuteReader()

			Cierra_Coneccion()
			Activa_Campos(3)

		Catch ex As Exception
			Cierra_Coneccion()
			MsgBox(ex.ToString)
		End Try

	End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' IsNumeric runs first so the CInt calls below cannot fail on text. CInt rounds decimals,
        ' so "3.5" becomes 4.
        If Not IsNumeric(Txtano.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Periodo No Valido")
            Exit Sub
        End If

        ' Saving stops when the period state equals aEstadoPeriodo(1), which the message reports
        ' as closed.
        If Estado_PeriodoR(CInt(Txtano.Text), CInt(ComboMes.Text)) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If

        Dim valida As Boolean = True

        ' Every check runs, so several messages can appear. For example, empty Tope Min and Tope
        ' Max give two messages and no save.
        If TxtTramo.Text = "" Then MsgBox("Tramo No Valido") : valida = False
        If TxtTopeMin.Text = "" Then MsgBox("Tope Mínimo No Valido") : valida = False
        If TxtTopeMax.Text = "" Then MsgBox("Tope Máximo No Valido") : valida = False
        If TxtRebaja.Text = "" Then MsgBox("Subsidio No Valido") : valida = False


        If valida = True Then
            Grabar()
        End If

    End Sub

    ''' <summary>
    ''' Clearing the tramo makes Llena_Campos skip its query. Year and month keep their current
    ''' values as the start of the new key.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtTramo.Text = ""
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Only the amounts are unlocked, so a save rewrites the same tramo, year and month.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Unlike ButtonGrabar_Click, year and month reach CInt here without an IsNumeric check,
        ' and this call sits outside the Try.
        If Estado_PeriodoR(CInt(Txtano.Text), CInt(ComboMes.Text)) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Eliminar")
            Exit Sub
        End If

        ' Deletion continues only on Yes, the one other answer a YesNo box returns.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try

            Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemImpSubsidio_EliminarMX", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param1)

            Dim param2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param2)

            ' The key is sent as NChar text, while Grabar sends the same fields as Int.
            Dim param3 As New SqlClient.SqlParameter("@ano", SqlDbType.NChar, 10)
            param3.Value = Txtano.Text
            cmd.Parameters.Add(param3)

            Dim param4 As New SqlClient.SqlParameter("@mes", SqlDbType.NChar, 10)
            param4.Value = ComboMes.Text
            cmd.Parameters.Add(param4)

            Dim param5 As New SqlClient.SqlParameter("@Tramo", SqlDbType.NChar, 10)
            param5.Value = TxtTramo.Text
            cmd.Parameters.Add(param5)


            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' After a successful delete the form closes instead of reloading the now missing
            ' record.
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda()
        ' This overwrites the shared VELTEVIK_LlaveActual that Load reads its tramo from, so any
        ' form loaded later sees this value. The help form opens modeless.
        VELTEVIK_LlaveActual = "FormERemImpSubsidio"
        formulario.Show()
    End Sub
End Class
