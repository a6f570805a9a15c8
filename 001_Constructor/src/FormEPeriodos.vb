' Drives a form that shows, creates, edits and deletes one period record: a client, company, year,
' month, state and two close flags, keyed by a numeric id. On load it copies the shared VELTEVIK_
' values, sets defaults through Inicia_campos, overwrites them from the database through
' Llena_Campos when the id is nonzero, and picks a mode with Activa_Campos. Saving goes through
' ButtonGrabar_Click, then Chequea_Periodo, then Grabar, which writes the returned id back into
' TxtIdPeriodo. Every database step opens and closes the shared Conn through Abre_Coneccion and
' Cierra_Coneccion. Option Compare Text makes the "Abierto" and "Cerrado" checks below
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEPeriodos
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormEPeriodos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub


    Private Sub FormEPeriodos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPeriodos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdPeriodo.Text = VELTEVIK_LlaveActual

        Inicia_campos()
        Llena_Campos()

        ' Conversion.Val gives 0 for an empty or non-numeric id, so such a form opens in mode 1
        ' (new); any nonzero id opens read-only in mode 3.
        If Conversion.Val(TxtIdPeriodo.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    ''' <summary>
    ''' Resets every header field to defaults; Llena_Campos runs after this and overwrites them when
    ''' a record is found.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtCliente.Text = VELTEVIK_Cliente
        TxtEmpresa.Text = VELTEVIK_Empresa


        ComboAno.Text = ""
        ComboMes.Text = ""
        ComboEstadoPeriodo.Text = ""

        ComboAno.Items.Clear()
        ComboAno.Items.Add("2010")
        ComboAno.Items.Add("2011")
        ComboAno.Items.Add("2012")
        ComboAno.Items.Add("2013")
        ComboAno.Items.Add("2014")
        ComboAno.Items.Add("2015")
        ComboAno.Items.Add("2016")
        ComboAno.Items.Add("2017")
        ComboAno.Items.Add("2018")
        ComboAno.Items.Add("2019")
        ComboAno.Items.Add("2020")
        ComboAno.Text = Year(VELTEVIK_Fecha)

        ComboMes.Items.Clear()
        ComboMes.Items.Add("01")
        ComboMes.Items.Add("02")
        ComboMes.Items.Add("03")
        ComboMes.Items.Add("04")
        ComboMes.Items.Add("05")
        ComboMes.Items.Add("06")
        ComboMes.Items.Add("07")
        ComboMes.Items.Add("08")
        ComboMes.Items.Add("09")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' Month returns a plain number, so for March the text reads "3" rather than the list item
        ' "03"; Conversion.Val gives 3 either way when saving.
        ComboMes.Text = Month(VELTEVIK_Fecha)

        ComboEstadoPeriodo.Items.Clear()
        ComboEstadoPeriodo.Items.Add("")
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(0))
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(1))
        ' Selecting index 1 raises ComboEstadoPeriodo_SelectedIndexChanged, which hides pnEstado
        ' and checks both close boxes, so a fresh form starts with both flags set.
        ComboEstadoPeriodo.SelectedIndex = 1

    End Sub
    ''' <summary>
    ''' Mode 1 is new, 2 is edit and 3 is view. Any other value changes nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then      'Nuevo
            ComboAno.Enabled = True
            ComboMes.Enabled = True


            PanelCabeza.Enabled = True


            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."
        End If
        ' Year and month are locked while editing because they identify the period, and
        ' Chequea_Periodo skips its duplicate test once the id is nonzero.
        If n = 2 Then     ' Editar
            ComboAno.Enabled = False
            ComboMes.Enabled = False

            PanelCabeza.Enabled = True

            ButtonGrabar.Enabled = True
            ' Nuevo, Editar and Eliminar depend on the Valida_Usuario result for "H8" with 3 in
            ' modes 2 and 3.
            ButtonNuevo.Enabled = Valida_Usuario("H8", 3)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("H8", 3)
            LblAccion.Text = "Editando..."
        End If
        If n = 3 Then
            ComboAno.Enabled = False
            ComboMes.Enabled = False

            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False

            ButtonNuevo.Enabled = Valida_Usuario("H8", 3)
            ButtonEditar.Enabled = Valida_Usuario("H8", 3)
            ButtonEliminar.Enabled = Valida_Usuario("H8", 3)
            LblAccion.Text = "Vista"
        End If
    End Sub
    Private Sub Llena_Campos()
        Dim dataReader As SqlDataReader
        Dim sqlComm As SqlCommand
        Dim RegistrosDs As New DataSet
        ' With id 0 nothing is read, so the defaults from Inicia_campos stay in place.
        If Conversion.Val(TxtIdPeriodo.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)

        sqlComm = New SqlCommand()
        sqlComm.CommandText = String.Format("exec TORVEREX_mperiodos_Editar @idperiodo")
        sqlComm.Parameters.Add("@idperiodo", SqlDbType.BigInt).Value = Conversion.Val(TxtIdPeriodo.Text)
        sqlComm.Connection = Conn
        dataReader = sqlComm.ExecuteReader
        ' Only the first row returned is used. Each DBNull column becomes "" for text or False for
        ' the check boxes; if no row comes back, the fields keep their defaults.
        If dataReader.Read() = True Then
            TxtCliente.Text = IIf(DBNull.Value.Equals(dataReader("Cliente")) = True, "", dataReader("Cliente"))
            TxtEmpresa.Text = IIf(DBNull.Value.Equals(dataReader("Empresa")) = True, "", dataReader("Empresa"))

            ComboAno.Text = IIf(DBNull.Value.Equals(dataReader("Ano")) = True, "", dataReader("Ano"))
            ComboMes.Text = IIf(DBNull.Value.Equals(dataReader("Mes")) = True, "", dataReader("Mes"))
            ComboEstadoPeriodo.Text = IIf(DBNull.Value.Equals(dataReader("EstadoPeriodo")) = True, "", dataReader("EstadoPeriodo"))

            chkCerrarLAuxiliares.Checked = IIf(DBNull.Value.Equals(dataReader("LibroDiario")) = True, False, dataReader("LibroDiario"))
            chkCerrarVoucher.Checked = IIf(DBNull.Value.Equals(dataReader("Voucher")) = True, False, dataReader("Voucher"))
        End If
        dataReader.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        Dim sqlComm As SqlCommand

        Dim param1 As SqlParameter
        Dim param2 As SqlParameter
        Dim param3 As SqlParameter
        Dim param4 As SqlParameter
        Dim param5 As SqlParameter
        Dim param6 As SqlParameter
        Dim param7 As SqlParameter
        Dim param8 As SqlParameter
        Dim param9 As SqlParameter


        Try
            Abre_Coneccion(False)

            sqlComm = New SqlCommand("TORVEREX_mperiodos_Grabar", Conn)
            sqlComm.CommandType = CommandType.StoredProcedure

            'Parametros de Entrada
            param1 = New SqlParameter("@idperiodo", SqlDbType.BigInt)
            param1.Value = Conversion.Val(TxtIdPeriodo.Text)
            sqlComm.Parameters.Add(param1)

            param2 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param2.Value = TxtCliente.Text
            sqlComm.Parameters.Add(param2)

            param3 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param3.Value = TxtEmpresa.Text
            sqlComm.Parameters.Add(param3)

            param4 = New SqlParameter("@ano", SqlDbType.Int)
            param4.Value = Conversion.Val(ComboAno.Text)
            sqlComm.Parameters.Add(param4)

            param5 = New SqlParameter("@mes", SqlDbType.Int)
            param5.Value = Conversion.Val(ComboMes.Text)
            sqlComm.Parameters.Add(param5)

            param6 = New SqlParameter("@estadoperiodo", SqlDbType.VarChar, 20)
            param6.Value = ComboEstadoPeriodo.Text
            sqlComm.Parameters.Add(param6)

            param7 = New SqlParameter("@LibroDiario", SqlDbType.BigInt, 20)
            ' Saving with the text "Abierto" sends both close flags as False, whatever the check
            ' boxes show; any other state sends the check box values.
            If ComboEstadoPeriodo.Text = "Abierto" Then
                param7.Value = False
            Else
                param7.Value = IIf(chkCerrarLAuxiliares.Checked = True, True, False)
            End If
            sqlComm.Parameters.Add(param7)

            param8 = New SqlParameter("@Voucher", SqlDbType.BigInt, 20)
            If ComboEstadoPeriodo.Text = "Abierto" Then
                param8.Value = False
            Else
                param8.Value = IIf(chkCerrarVoucher.Checked = True, True, False)
            End If
            sqlComm.Parameters.Add(param8)

            ' The stored procedure returns the record's id here; it is copied into TxtIdPeriodo
            ' after the call, so a new record saved again goes out with that id.
            param9 = New SqlParameter("@IdPeriodoAct", SqlDbType.BigInt)
            param9.Direction = ParameterDirection.Output
            sqlComm.Parameters.Add(param9)

            sqlComm.ExecuteNonQuery()
            Cierra_Coneccion()
            Activa_Campos(3)
            TxtIdPeriodo.Text = param9.Value
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim mGraba As Boolean = True
        ' A state of "Cerrado" needs at least one close option. This check exits at once, while
        ' the two checks below both show their messages before the save is skipped.
        If chkCerrarLAuxiliares.Checked = False And chkCerrarVoucher.Checked = False And ComboEstadoPeriodo.Text = "Cerrado" Then
            MsgBox("Debe seleccionar opciones de Cierre Libro Auxiliares o Cierre de Voucher")
            Exit Sub
        End If
        If Chequea_Periodo() = False Then
            MsgBox("Periodo ya existe.")
            mGraba = False
        End If

        If ComboEstadoPeriodo.Text = "" Then
            MsgBox("Ingrese Estado. No puede estar vacio")
            mGraba = False
        End If
        If Not mGraba Then
            Exit Sub
        Else
            Grabar()
        End If

    End Sub
    ''' <summary>
    ''' Returns True when saving may go ahead. For example, id 0 with year 2015 and month 3 returns
    ''' False if TORVEREX_mperiodos_ChequeaPeriodo yields any row for that client, company, year and
    ''' month.
    ''' </summary>
    Private Function Chequea_Periodo() As Boolean

        Dim dataReader As SqlDataReader
        Dim sqlComm As SqlCommand
        Dim RegistrosDs As New DataSet

        ' An existing record cannot change its year or month in edit mode, so it skips the
        ' duplicate query.
        If Val(TxtIdPeriodo.Text) <> 0 Then
            Return True
        End If

        Abre_Coneccion(False)
        sqlComm = New SqlCommand()
        sqlComm.CommandText = String.Format("exec TORVEREX_mperiodos_ChequeaPeriodo @cliente,@empresa,@ano,@mes")
        sqlComm.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = TxtCliente.Text
        sqlComm.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = TxtEmpresa.Text
        sqlComm.Parameters.Add("@ano", SqlDbType.Int).Value = Conversion.Val(ComboAno.Text)
        sqlComm.Parameters.Add("@mes", SqlDbType.Int).Value = Conversion.Val(ComboMes.Text)
        sqlComm.Connection = Conn
        dataReader = sqlComm.ExecuteReader
        If dataReader.Read() = True Then
            Chequea_Periodo = False
        Else
            Chequea_Periodo = True
        End If
        dataReader.Close()
        Cierra_Coneccion()


    End Function
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' With the id at 0, Llena_Campos returns straight away, so the form shows only the
        ' defaults for a new period.
        TxtIdPeriodo.Text = 0
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)

    End Sub
    ''' <summary>
    ''' Editing unlocks the header panel but keeps year and month fixed. Grabar then sends the same
    ''' id with the changed fields.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim sqlComm As SqlCommand
        Dim param1 As SqlParameter

        ' Answering No leaves the record and the form as they are.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try

            Abre_Coneccion(False)

            sqlComm = New SqlCommand("TORVEREX_mperiodos_Eliminar", Conn)
            sqlComm.CommandType = CommandType.StoredProcedure

            'Parametros de Entrada
            param1 = New SqlParameter("@idperiodo", SqlDbType.BigInt)
            param1.Value = Conversion.Val(TxtIdPeriodo.Text)
            sqlComm.Parameters.Add(param1)

            ' The record is removed by id through the stored procedure, then the form closes,
            ' which also runs ClearMemory through FormClosing.
            sqlComm.ExecuteReader()
            Cierra_Coneccion()
            Close()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formAyuda As New FormAAyuda
        ' VELTEVIK_LlaveActual is shared. From here on it holds the form name, not the period id this
        ' form was opened with.
        VELTEVIK_LlaveActual = "FormEPeriodos"
        formAyuda.Show()
    End Sub

    Private Sub ComboEstadoPeriodo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboEstadoPeriodo.LostFocus

    End Sub


    ''' <summary>
    ''' Index 2, the second state in aEstadoPeriodo, shows the close options. Any other choice hides
    ''' them and checks both boxes, so switching away and back again resets both to checked.
    ''' </summary>
    Private Sub ComboEstadoPeriodo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEstadoPeriodo.SelectedIndexChanged
        If ComboEstadoPeriodo.SelectedIndex = 2 Then
            pnEstado.Visible = True
        Else
            pnEstado.Visible = False
            chkCerrarLAuxiliares.Checked = True
            chkCerrarVoucher.Checked = True
        End If
    End Sub
End Class
