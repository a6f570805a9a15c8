' Maintains one row, keyed by client, company, tramo, year and month, through the
' TORVEREX_RemImpUnico stored procedures. The key arrives in VELTEVIK_ globals that Load copies
' into the form before the record is read. Llena_Campos fills the boxes from the database and
' Activa_Campos sets one of three modes: new, edit or view. Save and delete each open the shared
' Conn through Abre_Coneccion and close it again afterwards. A save returns the form to view mode,
' and a delete closes the form.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormERemImpUnico


    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormERemImpUnico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' This runs on every close, including the close that ButtonEliminar_Click starts after a
    ''' delete.
    ''' </summary>
    Private Sub FormERemImpUnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormERemImpUnico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        MOD_AccionActual = VELTEVIK_AccionActual

        ' The caller passes the key through three globals: LlaveActual holds the tramo,
        ' LlaveActual2 the year and LlaveActual3 the month.
        TxtTramo.Text = VELTEVIK_LlaveActual
        ComboMes.Text = VELTEVIK_LlaveActual3
        Txtano.Text = VELTEVIK_LlaveActual2


        ' The boxes are reset before the read, so a key that finds no row leaves the value boxes
        ' blank instead of keeping older text.
        Inicia_campos()

        Llena_Campos()

        ' Val reads an empty or non-numeric tramo as 0, which opens mode 1 (new); for example, "5"
        ' gives 5 and opens mode 3 (view).
        If Val(TxtTramo.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If


    End Sub

    Private Sub Inicia_campos()

        TxtTopeMin.Text = ""
        TxtTopeMax.Text = ""
        TxtPorcentaje.Text = ""
        TxtRebaja.Text = ""

        'comboMes
        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")

    End Sub

    ''' <summary>
    ''' Mode 1 unlocks the key fields and allows only saving, mode 2 locks the key and opens the
    ''' value panel, and mode 3 is read-only. In modes 2 and 3 the buttons follow Valida_Usuario.
    ''' Any other n changes nothing, and mode 3 leaves ComboMes and Txtano as they were.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        ' Activar Campos 
        If n = 1 Then  ' Nuevo

            ComboMes.Enabled = True
            Txtano.Enabled = True
            TxtTramo.Enabled = True
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then  ' Editar

            ComboMes.Enabled = False
            Txtano.Enabled = False
            TxtTramo.Enabled = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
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

    Private Sub Llena_Campos()

        Dim rut As New DataSet
        Dim CMD As SqlCommand
        Dim Reader As SqlDataReader

        ' A new record (tramo 0 or blank) skips the read, so the boxes keep what Inicia_campos
        ' set.
        If Val(TxtTramo.Text) <> 0 Then   ' Modificar

            Abre_Coneccion(False)
            CMD = New SqlCommand
            ' The values are bound by name as the text of the boxes, so the key is sent as it
            ' appears on screen.
            CMD.CommandText = "exec TORVEREX_RemImpUnico_Editar @Cliente, @Empresa, @Tramo, @Ano, @Mes"
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CMD.Parameters.AddWithValue("@Tramo", TxtTramo.Text)
            CMD.Parameters.AddWithValue("@Ano", Txtano.Text)
            CMD.Parameters.AddWithValue("@Mes", ComboMes.Text)
            CMD.Connection = Conn
            Reader = CMD.ExecuteReader()
            ' Only the first returned row is used; when there is none, the key boxes keep their
            ' text and the value boxes stay blank.
            If Reader.Read Then
                ' Null columns are shown as 0. IIf evaluates both branches, so Reader("Ano") is
                ' read even when it is null.
                Txtano.Text = IIf(DBNull.Value.Equals(Reader("Ano")), 0, Reader("Ano"))
                ComboMes.Text = IIf(DBNull.Value.Equals(Reader("Mes")), 0, Reader("Mes"))
                TxtTramo.Text = IIf(DBNull.Value.Equals(Reader("Tramo")), 0, Reader("Tramo"))
                TxtTopeMin.Text = IIf(DBNull.Value.Equals(Reader("TopeMIN")), 0, Reader("TopeMIN"))
                TxtTopeMax.Text = IIf(DBNull.Value.Equals(Reader("TopeMax")), 0, Reader("TopeMax"))
                TxtPorcentaje.Text = IIf(DBNull.Value.Equals(Reader("Porcentaje")), 0, Reader("Porcentaje"))
                TxtRebaja.Text = IIf(DBNull.Value.Equals(Reader("Rebaja")), 0, Reader("Rebaja"))
            End If
            Reader.Close()
            Cierra_Coneccion()

        End If

    End Sub

    ''' <summary>
    ''' Each parameter is typed: the key fields become Int through Val, and the four amounts become
    ''' Money through CDbl. CDbl throws on text such as "abc", and the Catch closes the connection
    ''' and shows the exception text. After a successful call the form returns to view mode.
    ''' </summary>
    Private Sub Grabar()


        Try

            Dim CMD As SqlCommand

            Abre_Coneccion(False)

            CMD = New SqlCommand("TORVEREX_RemImpUnico_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par1)
            Dim par2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 50)
            par2.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par2)
            Dim par7 As New SqlParameter("@Ano", SqlDbType.Int)
            ' Val stops at the first character that is not part of a number, so "2024x" is sent as
            ' 2024 and "" as 0.
            par7.Value = Val(Txtano.Text)
            CMD.Parameters.Add(par7)
            Dim par8 As New SqlParameter("@Mes", SqlDbType.Int)
            par8.Value = Val(ComboMes.Text)
            CMD.Parameters.Add(par8)
            Dim par3 As New SqlParameter("@Tramo", SqlDbType.Int)
            par3.Value = Val(TxtTramo.Text)
            CMD.Parameters.Add(par3)
            Dim par9 As New SqlParameter("@TopeMIN", SqlDbType.Money)
            par9.Value = CDbl(TxtTopeMin.Text)
            CMD.Parameters.Add(par9)
            Dim par4 As New SqlParameter("@TopeMax", SqlDbType.Money)
            par4.Value = CDbl(TxtTopeMax.Text)
            CMD.Parameters.Add(par4)
            Dim par5 As New SqlParameter("@Porcentaje", SqlDbType.Money)
            par5.Value = CDbl(TxtPorcentaje.Text)
            CMD.Parameters.Add(par5)
            Dim par6 As New SqlParameter("@Rebaja", SqlDbType.Money)
            par6.Value = CDbl(TxtRebaja.Text)
            CMD.Parameters.Add(par6)

            Dim Reader As SqlDataReader
            ' The reader only runs the procedure; no rows are read from it.
            Reader = CMD.ExecuteReader()

            Cierra_Coneccion()
            Activa_Campos(3)


        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The checks run in order: the period must be numeric, then it must not be closed, and then
    ''' each required box is checked. Every empty box shows its own message before the save is
    ''' refused, and Salida collects the result. Only emptiness is checked here, so a non-numeric
    ''' amount fails inside Grabar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Dim Salida As Boolean = True

        ' IsNumeric("") is False, so an empty year or month stops here.
        If Not IsNumeric(Txtano.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Periodo No Valido")
            Exit Sub
        End If

        ' A period whose Estado_PeriodoR result equals aEstadoPeriodo(1) is treated as closed and
        ' cannot be saved.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub

        End If


        If TxtTramo.Text = "" Then
            MsgBox("Tramo No Valido")
            Salida = False
        End If

        If TxtTopeMin.Text = "" Then
            MsgBox("Tope Mínimo No Valido")
            Salida = False
        End If

        If TxtTopeMax.Text = "" Then
            MsgBox("Tope Máximo No Valido")
            Salida = False
        End If

        If TxtPorcentaje.Text = "" Then
            MsgBox("Porcentaje No Valido")
            Salida = False
        End If

        If TxtRebaja.Text = "" Then
            MsgBox("Rebaja No Valido")
            Salida = False
        End If

        If Salida = True Then
            Grabar()
        End If

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        ' Blanking the tramo makes Llena_Campos skip the database read, so this only resets the
        ' values and enters mode 1.
        TxtTramo.Text = ""
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' The values are already on screen from the last read or save, so only the control state
        ' changes.
        Call Activa_Campos(2)
    End Sub


    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' The closed-period check runs before the confirmation, so the user is not asked about a
        ' delete that would be refused.
        If Estado_PeriodoR(Txtano.Text, ComboMes.Text) = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Eliminar")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        Try
            Dim CMD As SqlCommand

            Abre_Coneccion(False)

            CMD = New SqlCommand("TORVEREX_RemImpUnico_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            CMD.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par2.Value = VELTEVIK_Empresa
            CMD.Parameters.Add(par2)

            ' The year, month and tramo are sent as NChar text taken straight from the boxes,
            ' unlike the Int values that Grabar sends.
            Dim par3 As New SqlParameter("@ano", SqlDbType.NChar, 10)
            par3.Value = Txtano.Text
            CMD.Parameters.Add(par3)

            Dim par4 As New SqlParameter("@mes", SqlDbType.NChar, 10)
            par4.Value = ComboMes.Text
            CMD.Parameters.Add(par4)

            Dim par5 As New SqlParameter("@Tramo", SqlDbType.NChar, 10)
            par5.Value = TxtTramo.Text
            CMD.Parameters.Add(par5)

            Dim Reader As SqlDataReader
            Reader = CMD.ExecuteReader()

            Cierra_Coneccion()

            ' After a successful delete the form closes, which runs FormClosing. On failure the
            ' Catch keeps the form open with its data.
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Form As FormAAyuda
        Form = New FormAAyuda
        ' This overwrites the global that Load reads as the tramo key before it shows the help
        ' form non-modally.
        VELTEVIK_LlaveActual = "FormERemImpUnico"
        Form.Show()
    End Sub


End Class
