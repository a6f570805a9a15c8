' Edits one detail line tying a person to a header record, with quantity, price, total and factor.
' Load copies the caller's keys, price and factor from shared VELTEVIK_ variables, resets the
' fields, disables saving if access is denied, then reads the saved line when its key is non-zero.
' The user picks the person through a modal selection form or by typing a Rut, and the total is
' recomputed as quantity times price. Saving checks the person against the current obra, writes
' the line through a stored procedure and closes the form. Text comparison mode makes the obra
' comparison in Chequea_Tratero case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Public Class FormETratoPerEdit

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object

#Region "Activate"
    '
    Private Sub FormETratoPerEdit_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub
    '
    Private Sub FormETratoPerEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    '
    Private Sub FormETratoPerEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        'LLena los parametros
        MOD_AccionActual = VELTEVIK_AccionActual
        ' These are copied at load because ButtonAyudaTratero_Click and ButtonAyuda_Click later
        ' reassign VELTEVIK_AccionActual and VELTEVIK_LlaveActual.
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        ' The price always comes from the caller through VELTEVIK_LlaveActual4. It is never read from
        ' the saved line, so the total depends on the price the caller supplies.
        TxtPrecio.Text = VELTEVIK_LlaveActual4

        TxtIdTDetallePer.Text = VELTEVIK_LlaveActual
        ' The factor is not recalculated here and is saved as received.
        TxtFactor.Text = VELTEVIK_LlaveActual5

        Inicia_campos()
        'Inicializa variables
        Inicia_Usuario()
        'LLena los datos
        Llena_Campos()
    End Sub
    '
#End Region
#Region "Personalizados"
    '
    'Inicia campos en pantalla
    Private Sub Inicia_campos()
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtCantidad.Text = 0
        TxtTotal.Text = 0
    End Sub
    '
    ' llena tabla si esta en edición
    Private Sub Llena_Campos()
        Dim dt As New DataSet
        ' Val returns 0 for empty or non-numeric text, so a line that was never saved skips
        ' loading and keeps the zeros from Inicia_campos.
        If Val(TxtIdTDetallePer.Text) = 0 Then
            Exit Sub
        End If
        'Si es una antigua llena los campos
        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_tratodetalleper_editar @IdTDetallePer"
        cmd.Parameters.AddWithValue("@IdTDetallePer", TxtIdTDetallePer.Text)
        cmd.Connection = Conn

        Dim myReader As SqlDataReader
        myReader = cmd.ExecuteReader()

        If myReader.Read() Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(myReader.Item("IdPer")), "", myReader.Item("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(myReader.Item("Rut")), "", myReader.Item("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(myReader.Item("Nombre")), "", myReader.Item("Nombre"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(myReader.Item("Cantidad")), 0, myReader.Item("Cantidad"))
            TxtTotal.Text = IIf(DBNull.Value.Equals(myReader.Item("Total")), 0, myReader.Item("Total"))
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N4")
            ' Price is reformatted only when a row is found; it was never replaced from the row.
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
        End If

        ' Runs even when no row was found, giving a total of 0 times the price.
        Calcula()

        myReader.Close()
        Cierra_Coneccion()
    End Sub
    '
    ' Fin
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        'Que no queden campos en Blanco o cero
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe seleccionar Tratero.")
            Exit Sub
        End If
        'Chequeo Nro.Ficha y Obra
        If Chequea_Tratero(Val(TxtIdPer.Text)) = False Then
            Exit Sub
        End If
        'Aqui se realmente
        Try

            Abre_Coneccion(False)

            'Guarda result
            Dim cmd As New SqlCommand("TORVEREX_tratodetalleper_Grabar", Conn)
            'Tipo
            cmd.CommandType = CommandType.StoredProcedure
            '
            Dim par1 As New SqlParameter("@IdTDetallePer", SqlDbType.BigInt)
            ' 0 for a line that was never saved.
            par1.Value = Val(TxtIdTDetallePer.Text)
            cmd.Parameters.Add(par1)
            '
            Dim par6 As New SqlParameter("@idtcabeza", SqlDbType.BigInt)
            par6.Value = MOD_LlaveActual2
            cmd.Parameters.Add(par6)
            '
            Dim par20 As New SqlParameter("@idper", SqlDbType.BigInt)
            par20.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(par20)
            '
            Dim par22 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            par22.Value = TxtRut.Text
            cmd.Parameters.Add(par22)

            '
            Dim par7 As New SqlParameter("@cantidad", SqlDbType.Money)
            ' CDbl rather than Val is needed because these fields hold culture-formatted text:
            ' Val("2,500.00") gives 2, while CDbl reads 2500 under a culture that uses comma
            ' grouping.
            par7.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(par7)
            '
            Dim par8 As New SqlParameter("@precio", SqlDbType.Money)
            par8.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(par8)
            '
            Dim par9 As New SqlParameter("@total", SqlDbType.Money)
            par9.Value = CDbl(TxtTotal.Text)
            cmd.Parameters.Add(par9)
            '
            Dim par10 As New SqlParameter("@Factor", SqlDbType.Money)
            par10.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(par10)
            '
            Dim par0 As New SqlParameter("@IdTDetallePerAct", SqlDbType.BigInt)
            par0.Direction = ParameterDirection.Output
            cmd.Parameters.Add(par0)
            '

            cmd.ExecuteNonQuery()

            ' The key returned by the procedure is stored before the form closes.
            TxtIdTDetallePer.Text = par0.Value

            Me.Close()

        Catch ex As Exception
            ' On failure the form stays open with its values; Finally still closes the connection.
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub
    '
    Private Sub Inicia_Usuario()
        'Si no tiene acceso desabilita botones
        Dim acc_ok As Boolean
        '
        acc_ok = Valida_Usuario("F11", 3)

        ' Only saving is disabled; the fields stay editable.
        If acc_ok = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub
    '
    Private Sub TxtCantidad_LostFocus(sender As Object, e As EventArgs) Handles TxtCantidad.LostFocus
        ' Leaving the quantity recomputes the total from the unchanged price.
        Calcula()
    End Sub
    '
    Private Sub Calcula()
        Dim total As Double

        Try
            ' For example, quantity 2.5 and price 1000 give 2500, shown with two decimals and
            ' group separators. Empty or non-numeric text makes CDbl throw; the message is shown
            ' and the old total stays.
            total = CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)
            '
            TxtTotal.Text = total.ToString("N2")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '
    Private Sub ButtonAyudaTratero_Click(sender As Object, e As EventArgs) Handles ButtonAyudaTratero.Click
        Dim Formventana As New FormBTratoNomina

        ' Cleared first so that if the selection form leaves these values unchanged, the fields
        ' end up empty instead of holding an earlier pick.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""


        ' The selection form receives its mode and contract type through the shared variables.
        VELTEVIK_AccionActual = "Seleccionar"

        VELTEVIK_LlaveActual = aTipoContrato(0)

        Formventana.ShowDialog()
        ' Read back after the modal dialog closes.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub
    '
    Private Sub TxtRut_LostFocus(sender As Object, e As EventArgs) Handles TxtRut.LostFocus
        'Llena los datos personales con el Rut
        If TxtRut.Text <> "" Then
            '
            ' Rellena Blancos
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            '
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand
            ' Looks the person up by Rut alone, passing an empty string for the third argument;
            ' only the first row is used.
            cmd.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            cmd.Connection = Conn

            Dim myReader As SqlDataReader
            myReader = cmd.ExecuteReader()

            If myReader.Read() Then
                TxtIdPer.Text = IIf(DBNull.Value.Equals(myReader.Item("IdPer")), "", myReader.Item("IdPer"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(myReader.Item("Nombre")), "", myReader.Item("Nombre"))
            Else
                ' An unknown Rut resets the id to 0, which blocks saving.
                MsgBox("Tratero No existe.")
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
            End If

            myReader.Close()
            Cierra_Coneccion()
        End If
    End Sub
    '
    Private Function Chequea_Tratero(ByVal widper As Long) As String
        '
        Chequea_Tratero = True
        '
        Abre_Coneccion(False)
        '
        Dim cmd As New SqlCommand
        ' Fetches the person's record for the current obra in the 'Tratos' context.
        cmd.CommandText = "exec TORVEREX_mperempleados_Editar1 @Cliente, @Empresa, @IdPer, @Obra, 'Tratos'"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdPer", widper)
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmd.Connection = Conn

        Dim myReader As SqlDataReader
        myReader = cmd.ExecuteReader()

        If myReader.Read() Then
            ' A null file number counts as 0.
            If IIf(DBNull.Value.Equals(myReader.Item("NroFichaObra")), 0, myReader.Item("NroFichaObra")) = 0 Then
                MsgBox("Debe ingresar NºFicha del Tratero.")
            End If
            ' A null obra becomes empty text, which differs from any non-empty current obra and so
            ' fails the check.
            If IIf(DBNull.Value.Equals(myReader.Item("Obra")), "", myReader.Item("Obra")) <> VELTEVIK_Obra Then
                MsgBox("Debe ingresar Obra del Tratero.")
                Chequea_Tratero = False
            End If
        Else
            MsgBox("Debe ingresar NºFicha y Obra del Tratero.")
            Chequea_Tratero = False
            '
        End If


        myReader.Close()
        Cierra_Coneccion()
    End Function
    '   
    'Ayuda
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Formventana As New FormAAyuda
        ' The help form is told which form asked for help, and opens non-modally.
        VELTEVIK_LlaveActual = "FormETratoPerEdit"

        Formventana.Show()
    End Sub

#End Region

End Class
