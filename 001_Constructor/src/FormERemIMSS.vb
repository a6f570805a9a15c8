' Edits one record of ten monthly amounts (Invalidez, Cesantia, GastosMedicos and others) for the
' current client and company, keyed by year and month. Load copies shared VELTEVIK_ values, clears
' the fields, reads the record through a stored procedure, and opens it in view mode when
' VELTEVIK_LlaveActual4 is nonzero or in create mode when it is zero. The buttons move between
' create, edit and view through Activa_Campos. Grabar saves through a stored procedure after the
' click handler checks the period and the fields. Eliminar deletes by id and closes the form.
' Option Compare Text makes every "=" between strings here ignore case, including the period-state
' checks.
Option Compare Text

Public Class FormERemIMSS

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Private Sub FormERemImpUnico_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Runs on every close, including the Me.Close after a successful delete.
    ''' </summary>
    Private Sub FormERemImpUnico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The order matters. Inicia_campos fills the month list before the month text is set.
    ''' Llena_Campos runs after both because it sends the year and month text as search values.
    ''' </summary>
    Private Sub FormERemImpUnico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '----- La Accion actual y la llave actual

        MOD_AccionActual = VELTEVIK_AccionActual
        ' The row's type, kept for Grabar: the help button writes the screen's name into the shared key.
        MOD_LlaveActual = VELTEVIK_LlaveActual
        ' llave actual 2 Año
        Txtano.Text = VELTEVIK_LlaveActual2

        ' Clears only the amounts, so the year just set survives. Llena_Campos overwrites the
        ' amounts only when it finds a row.
        Inicia_campos()

        '  llave actual 3 mes
        ComboMes.Text = VELTEVIK_LlaveActual3

        '----- Cargar los datos de la Empresa
        Llena_Campos()


        '----- Actualiza el estado para el Precarga de Controles
        If VELTEVIK_LlaveActual4 <> 0 Then
            '----- Edita
            Activa_Campos(3)
        Else
            '----- Nuevo
            Activa_Campos(1)
        End If

    End Sub
    ''' <summary>
    ''' The month list is filled with 1 to 12 only while it is empty, so the repeated calls from
    ''' Nuevo add no duplicates. The year box is not cleared, so a new record keeps the current
    ''' year.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtInvalidez.Text = ""
        TxtCesantia.Text = ""
        TxtGastosMedicos.Text = ""
        TxtCuotaFija.Text = ""
        TxtExcedentes.Text = ""
        TxtPrestaciones.Text = ""
        TxtRetiro.Text = ""
        TxtRiesgo.Text = ""
        TxtInfonavit.Text = ""
        TxtGuarderias.Text = ""

        If ComboMes.Items.Count = 0 Then
            For i As Integer = 1 To 12
                ComboMes.Items.Add(i)
            Next
        End If

    End Sub
    ''' <summary>
    ''' n selects the mode: 1 create, 2 edit, 3 view. Any other value changes nothing. Mode 3 does
    ''' not touch ComboMes or Txtano, so their Enabled state stays as the previous mode left it.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then

            '---------- Inicio el documento
            '-----campos llave

            ComboMes.Enabled = True
            Txtano.Enabled = True
            TxtInvalidez.Enabled = True

            '--- Envio campos

            PanelCabeza.Enabled = True

            '--- Botones

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            '----- Editando

            '-----campos llave
            ComboMes.Enabled = False
            Txtano.Enabled = False
            TxtInvalidez.Enabled = True

            '--- Envio campos

            PanelCabeza.Enabled = True
            '--- Botones para modificar un cliente, 
            '--- NO deja cambiar el código

            ButtonGrabar.Enabled = True
            ' Editing never re-enables Editar, because the user is already editing. Nuevo and
            ' Eliminar follow the user's rights.
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)

            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then

            '--- Opción "Solo" Consulta
            '----- NO Editando
            '-----campos llave
            TxtInvalidez.Enabled = False

            '--- Envio campos

            PanelCabeza.Enabled = False

            ButtonGrabar.Enabled = False

            ' Each rights-controlled button takes its Enabled value from Valida_Usuario with the
            ' same first argument and an action number: 2 for Nuevo, 3 for Editar, 4 for Eliminar.
            ButtonNuevo.Enabled = Valida_Usuario("L16", 2)
            ButtonEditar.Enabled = Valida_Usuario("L16", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L16", 4)

            LblAccion.Text = "Vista"

        End If

    End Sub
    ''' <summary>
    ''' Looks up one record by client, company, the year and month as typed, and the shared key, and
    ''' reads only the first row returned. A NULL column is shown as 0. For example, a NULL Riesgo
    ''' puts "0" in TxtRiesgo rather than leaving it blank.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim Comand As SqlClient.SqlCommand
        Dim Reader As SqlClient.SqlDataReader
        Dim Ds As New DataSet

        ' When VELTEVIK_LlaveActual is -1, nothing is loaded and the fields stay blank.
        If VELTEVIK_LlaveActual <> -1 Then

            Abre_Coneccion(False)

            Comand = New SqlClient.SqlCommand
            ' The command keeps the default text type, so the procedure is called through an exec
            ' statement with named parameters.
            Comand.CommandText = "exec TORVEREX_RemIMSS_Buscar @Cliente, @Empresa, @Ano, @Mes, @Llave"
            Comand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comand.Parameters.AddWithValue("@Ano", Txtano.Text)
            Comand.Parameters.AddWithValue("@Mes", ComboMes.Text)
            Comand.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual)
            Comand.Connection = Conn
            Reader = Comand.ExecuteReader

            ' When no row comes back, the amounts stay blank from Inicia_campos and the year and
            ' month keep their values.
            If Reader.Read Then


                Txtano.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Ano"))), 0, Reader.Item("Ano"))
                ComboMes.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Mes"))), 0, Reader.Item("Mes"))

                TxtInvalidez.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Invalidez"))), 0, Reader.Item("Invalidez"))
                TxtCesantia.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Cesantia"))), 0, Reader.Item("Cesantia"))
                TxtGastosMedicos.Text = IIf((System.DBNull.Value.Equals(Reader.Item("GastosMedicos"))), 0, Reader.Item("GastosMedicos"))
                TxtCuotaFija.Text = IIf((System.DBNull.Value.Equals(Reader.Item("CuotaFija"))), 0, Reader.Item("CuotaFija"))
                TxtExcedentes.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Excedentes"))), 0, Reader.Item("Excedentes"))
                TxtPrestaciones.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Prestaciones"))), 0, Reader.Item("Prestaciones"))
                TxtRetiro.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Retiro"))), 0, Reader.Item("Retiro"))
                TxtRiesgo.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Riesgo"))), 0, Reader.Item("Riesgo"))
                TxtInfonavit.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Infonavit"))), 0, Reader.Item("Infonavit"))
                TxtGuarderias.Text = IIf((System.DBNull.Value.Equals(Reader.Item("Guarderias"))), 0, Reader.Item("Guarderias"))


            End If

            Reader.Close()
            Cierra_Coneccion()

        End If

    End Sub
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)

            '----- Traer la informacion de la Empresa
            Dim Comand As New SqlClient.SqlCommand("TORVEREX_RemIMSS_Grabar", Conn)

            Comand.CommandType = CommandType.StoredProcedure

            ' The id comes from VELTEVIK_LlaveActual4, so a record started with Nuevo is sent with
            ' id 0.
            Dim prmId As New SqlClient.SqlParameter("@Id", SqlDbType.VarChar, 10)
            prmId.Value = VELTEVIK_LlaveActual4
            Comand.Parameters.Add(prmId)

            Dim prmCl As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            prmCl.Value = VELTEVIK_Cliente
            Comand.Parameters.Add(prmCl)

            Dim prmEmp As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 50)
            prmEmp.Value = VELTEVIK_Empresa
            Comand.Parameters.Add(prmEmp)

            Dim prmAno As New SqlClient.SqlParameter("@Ano", SqlDbType.Int)
            ' ButtonGrabar_Click has already checked that the year and month are numeric before
            ' this point. For example, "2024" becomes 2024.
            prmAno.Value = Val(Txtano.Text)
            Comand.Parameters.Add(prmAno)

            Dim prmMes As New SqlClient.SqlParameter("@Mes", SqlDbType.Int)
            prmMes.Value = Val(ComboMes.Text)
            Comand.Parameters.Add(prmMes)

            Dim prmInvalidez As New SqlClient.SqlParameter("@Invalidez", SqlDbType.Decimal)
            ' CDbl throws on text that is not a number, such as "abc" or a single space. The click
            ' handler rejects only empty text, so such input ends in the Catch block and nothing
            ' is saved. The text is read with the current culture's number format.
            prmInvalidez.Value = CDbl(TxtInvalidez.Text)
            Comand.Parameters.Add(prmInvalidez)

            Dim prmCesantia As New SqlClient.SqlParameter("@Cesantia", SqlDbType.Decimal)
            prmCesantia.Value = CDbl(TxtCesantia.Text)
            Comand.Parameters.Add(prmCesantia)

            Dim prmGastosMedicos As New SqlClient.SqlParameter("@GastosMedicos", SqlDbType.Decimal)
            prmGastosMedicos.Value = CDbl(TxtGastosMedicos.Text)
            Comand.Parameters.Add(prmGastosMedicos)

            Dim prmCuotaFija As New SqlClient.SqlParameter("@CuotaFija", SqlDbType.Decimal)
            prmCuotaFija.Value = CDbl(TxtCuotaFija.Text)
            Comand.Parameters.Add(prmCuotaFija)

            Dim prmExcedentes As New SqlClient.SqlParameter("@Excedentes", SqlDbType.Decimal)
            prmExcedentes.Value = CDbl(TxtExcedentes.Text)
            Comand.Parameters.Add(prmExcedentes)

            Dim prmPrestaciones As New SqlClient.SqlParameter("@Prestaciones", SqlDbType.Money)
            prmPrestaciones.Value = CDbl(TxtPrestaciones.Text)
            Comand.Parameters.Add(prmPrestaciones)

            Dim prmRetiro As New SqlClient.SqlParameter("@Retiro", SqlDbType.Decimal)
            prmRetiro.Value = CDbl(TxtRetiro.Text)
            Comand.Parameters.Add(prmRetiro)

            Dim prmRiesgo As New SqlClient.SqlParameter("@Riesgo", SqlDbType.Decimal)
            prmRiesgo.Value = CDbl(TxtRiesgo.Text)
            Comand.Parameters.Add(prmRiesgo)

            Dim prmInfonavit As New SqlClient.SqlParameter("@Infonavit", SqlDbType.Decimal)
            prmInfonavit.Value = CDbl(TxtInfonavit.Text)
            Comand.Parameters.Add(prmInfonavit)

            Dim prmGuarderias As New SqlClient.SqlParameter("@Guarderias", SqlDbType.Decimal)
            prmGuarderias.Value = CDbl(TxtGuarderias.Text)
            Comand.Parameters.Add(prmGuarderias)


            Dim prmTipo As New SqlClient.SqlParameter("@Tipo", SqlDbType.Decimal)
            ' CBool gives True for any nonzero number and False for 0. For example, a stored key
            ' of -1 is sent as True.
            prmTipo.Value = CBool(MOD_LlaveActual)
            Comand.Parameters.Add(prmTipo)

            Comand.ExecuteReader()

            Cierra_Coneccion()

            Activa_Campos(3)


        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' First checks that the period is numeric, then that it is not closed, and only then checks
    ''' the amounts. Every empty amount shows its own message before the decision, so two blank
    ''' fields give two messages and no save.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        '----- Graba los datos
        '----- Verifico que sea posible de Grabar (Estado del Periodo)

        If Not IsNumeric(Txtano.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Periodo No Valido")
            Exit Sub
        End If

        ' A period whose state equals aEstadoPeriodo(1) is refused. The comparison ignores case
        ' because of Option Compare Text.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If
        '----- Verifica que CAMPOS sean obligatorios
        Dim Sw_Grabar As Boolean = True

        ' Only completely empty text counts as missing. A value that is not a number passes here
        ' and is caught when Grabar converts it.
        If TxtInvalidez.Text = "" Then
            MsgBox("Valor Invalidez No Valido")
            Sw_Grabar = False
        End If

        If TxtCesantia.Text = "" Then
            MsgBox("Valor Cesantía No Validaço")
            Sw_Grabar = False
        End If

        If TxtGastosMedicos.Text = "" Then
            MsgBox("Valor Gastos médicos No Valido")
            Sw_Grabar = False
        End If

        If TxtCuotaFija.Text = "" Then
            MsgBox("Valor Cuota fija No Valido")
            Sw_Grabar = False
        End If

        If TxtExcedentes.Text = "" Then
            MsgBox("Valor Excedentes No Valido")
            Sw_Grabar = False
        End If

        If TxtPrestaciones.Text = "" Then
            MsgBox("Valor Prestaciones No Valido")
            Sw_Grabar = False
        End If

        If TxtRetiro.Text = "" Then
            MsgBox("Valor Retiro No Valido")
            Sw_Grabar = False
        End If

        If TxtRiesgo.Text = "" Then
            MsgBox("Valor Riesgo No Valido")
            Sw_Grabar = False
        End If

        If TxtInfonavit.Text = "" Then
            MsgBox("Valor Infonavit No Valido")
            Sw_Grabar = False
        End If

        If TxtGuarderias.Text = "" Then
            MsgBox("Valor Guarderías No Valido")
            Sw_Grabar = False
        End If

        '---- Reviso error de la validacion
        If Sw_Grabar Then
            Grabar()
        End If
    End Sub

    ''' <summary>
    ''' Resetting the shared id to 0 marks the record as new for Grabar. The year and month are
    ''' kept, so the user can enter another record for the same period.
    ''' </summary>
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        '-----  Limpia las entradas y se activan todos los campos
        VELTEVIK_LlaveActual4 = 0
        Inicia_campos()

        '----- Indica la nueva accion, Grabar
        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Only changes the mode. Nothing is reloaded, so the fields keep what is on screen.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        '-----  Se activan los CAMPOS, menos los llaves
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        '----- Raliza proceso de Actualizar
        '----- Verifico que sea posible de Grabar (Estado del Periodo)
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Eliminar")
            Exit Sub
        End If

        ' The user must answer Yes for the delete to go ahead. A No answer leaves the record and
        ' the form unchanged.
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)

            Dim Comand As New SqlClient.SqlCommand("TORVEREX_RemIMSS_Eliminar", Conn)

            Comand.CommandType = CommandType.StoredProcedure

            Dim prmId As New SqlClient.SqlParameter("@Id", SqlDbType.BigInt)
            ' The record is removed by VELTEVIK_LlaveActual4 alone. Year, month, client and company are
            ' not sent.
            prmId.Value = VELTEVIK_LlaveActual4
            Comand.Parameters.Add(prmId)

            ' On success the form closes, which runs FormClosing and ClearMemory. On failure the
            ' form stays open and shows the exception.
            Comand.ExecuteReader()

            Cierra_Coneccion()
            '---- salgo, bote el formulario
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each click creates a new help window. Show does not block, so this form stays usable while
    ''' help is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim miAyuda As New FormAAyuda

        '----- Llamo la ayuda de este cartel, que es el nombre de la tabla
        VELTEVIK_LlaveActual = "FormERemImpUnico"
        miAyuda.Show()

    End Sub

End Class
