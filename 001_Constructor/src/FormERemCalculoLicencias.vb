' Computes the leave-day total for one record, month and year and shows it. On load the form
' copies the selection out of the shared globals into private fields, so those fields must be
' filled before either button is used. The variable button opens a modal picker, passing month and
' year through the same globals and reading the chosen name and code back from VELTEVIK_varstr1
' and VELTEVIK_varstr2. The calculate button checks the record and the code, then calls a stored
' procedure whose output parameter fills txtval3.
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color
''' <summary>
''' Shows the leave-day total for one record, month and year. The selection arrives through the
''' shared VELTEVIK_ globals before the form opens.
''' </summary>
Public Class FormERemCalculoLicencias
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Filled only on load. Later buttons read these fields, not the globals, so changes the picker
    ''' makes to the globals do not reach them.
    ''' </summary>
    Dim xidficha As String
    Dim xnficha As String
    Dim xnomficha As String
    Dim xmes As String
    Dim xano As String
    Dim xresultado As String
    Private Sub FormERemTratoImportar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The keys are copied into fields on load because the variable lookup later overwrites
    ''' VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual3.
    ''' </summary>
    Private Sub FormERemTratoImportar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        xidficha = VELTEVIK_LlaveActual2
        xnficha = VELTEVIK_LlaveActual3
        xnomficha = VELTEVIK_LlaveActual4
        xano = VELTEVIK_LlaveActual6
        xmes = VELTEVIK_LlaveActual7
        ' Both variable boxes start empty, so Calculate refuses to run until a variable has been
        ' picked.
        txtnficha.Clear()
        txtnomficha.Clear()

        TxtCodVar.Text = ""
        TxtNombre.Text = ""
        Activa_Campos()
    End Sub
    Private Sub Inicia_campos()


    End Sub
    Private Sub Activa_Campos()
        txtnficha.Text = xnficha
        txtnomficha.Text = xnomficha
    End Sub
    Private Sub ButtonAyudaCodVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar.Click
        Dim ventana As New FormBRemVariables()
        ' The lookup receives month in VELTEVIK_LlaveActual3 and year in VELTEVIK_LlaveActual2, the reverse
        ' of how this form received year and month.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = xmes
        VELTEVIK_LlaveActual2 = xano
        ' Both are cleared before the picker opens. If it closes without writing them, the boxes
        ' get empty strings instead of a selection from an earlier lookup.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' ShowDialog blocks until the picker closes, so the next two lines read its result.
        ventana.ShowDialog()
        TxtNombre.Text = VELTEVIK_varstr1
        TxtCodVar.Text = VELTEVIK_varstr2
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ventana = New FormAAyuda()
        ' The help window gets its topic key through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormERemTratoImportar"
        ventana.Show()
    End Sub
    Private Sub getliquidopredeterminado()
        Try
            Abre_Coneccion(False)

            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_RemObligadas_Editar 7,@mes,@ano,@cliente,@empresa"
            cmd.Parameters.AddWithValue("@mes", xmes)
            cmd.Parameters.AddWithValue("@ano", xano)
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Connection = Conn
            Dim dr1 As SqlClient.SqlDataReader
            dr1 = cmd.ExecuteReader
            If dr1.Read Then
                TxtCodVar.Text = IIf(System.DBNull.Value.Equals(dr1.Item("CodVar")) = True, "", dr1.Item("CodVar"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr1.Item("Nombre")) = True, "", dr1.Item("Nombre"))
            End If
            dr1.Close()
        Catch ex As Exception

        Finally
            Cierra_Coneccion()
        End Try

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Val returns 0 for an empty or non-numeric string. For example, "" or "abc" blocks the
        ' calculation, while "57" passes.
        If Val(xidficha) = 0 Then
            MsgBox("Debe Seleccionar una Ficha")
            Exit Sub
        End If
        ' Trim makes a code of only spaces count as missing.
        If TxtCodVar.Text.Trim = "" Then
            MsgBox("Debe Seleccionar Variables a Calcular")
            Exit Sub
        End If
        grabar()
    End Sub
    Private Sub grabar()
        xresultado = ""
        Try
            Cursor.Current = Cursors.WaitCursor

            Abre_Coneccion(False)

            Dim cm As New SqlCommand("TORVEREX_RemVariablesValor_CalculaLicencias", Conn)
            cm.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, which allows a very long calculation.
            cm.CommandTimeout = 5000

            Dim prmcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmcliente.Value = VELTEVIK_Cliente
            cm.Parameters.Add(prmcliente)
            Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmempresa.Value = VELTEVIK_Empresa
            cm.Parameters.Add(prmempresa)
            Dim prmano As New SqlParameter("@ano", SqlDbType.Int)
            ' Year, month and record id are strings placed in typed parameters. They are converted
            ' when the command executes, so a non-numeric value fails there and its error is shown
            ' by the Catch.
            prmano.Value = xano
            cm.Parameters.Add(prmano)
            Dim prmmes As New SqlParameter("@mes", SqlDbType.Int)
            prmmes.Value = xmes
            cm.Parameters.Add(prmmes)
            Dim prmficha As New SqlParameter("@idficha", SqlDbType.BigInt)
            prmficha.Value = xidficha
            cm.Parameters.Add(prmficha)
            Dim prmcodvar As New SqlParameter("@CodVar", SqlDbType.VarChar, 10)
            prmcodvar.Value = TxtCodVar.Text
            cm.Parameters.Add(prmcodvar)
            '----------
            Dim prmtotaldias As New SqlParameter("@totalDias", SqlDbType.Money)
            ' ADO.NET fills an output parameter only after the data reader is closed, so the Close
            ' below must come before its value is read.
            prmtotaldias.Direction = ParameterDirection.Output
            cm.Parameters.Add(prmtotaldias)
            '----------

            Dim reader1 As SqlDataReader = cm.ExecuteReader()

            reader1.Close()
            ' A Money value such as 12.5 converts with the invariant culture to "12.5000", which
            ' Val reads as 12.5. A DBNull converts to "", which gives 0.
            txtval3.Text = Val(Convert.ToString(prmtotaldias.Value, System.Globalization.CultureInfo.InvariantCulture))

            MsgBox("Proceso Terminado")
        Catch ex As Exception
            ' Errors show the full exception text, and the Finally restores the cursor and closes
            ' the connection on success or failure.
            MsgBox(ex.ToString)
        Finally
            Cursor.Current = Cursors.Default
            Cierra_Coneccion()
        End Try

    End Sub
    Private Sub ButtonAyudaCodVar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ventana As New FormBRemVariables()
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = xmes
        VELTEVIK_LlaveActual2 = xano
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ventana.ShowDialog()

    End Sub

End Class
