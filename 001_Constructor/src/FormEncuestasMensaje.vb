' Shows pending survey records from the support database one at a time, lets the user rate the
' current one with five clickable star images, and writes the rating, comment and current time
' back through stored procedures. Load builds a one-row grid that holds the stars, clears the
' fields and fetches the first record with Llena_Campos. Siguiente and Anterior then page through
' records using the key held in lblID. The field calificacion is the shared state: each star click
' sets it, navigation and the button handlers reset it to 0, and btnGrabar is enabled only while
' it is nonzero. Both save paths end in Llena_Campos, which closes the form when the query returns
' no row.
Imports System.Data.SqlClient

Public Class FormEncuestasMensaje
    Private calificacion As Integer

    Private Sub FormMensaje_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()

    End Sub

    ''' <summary>
    ''' The grid is built before the fields are filled because Inicia_campos and every later star
    ''' update write through DgvValoracion.CurrentRow, which needs the single data row added here.
    ''' </summary>
    Private Sub FormMensaje_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Ocultar Barra de Desplazamiento del DataGridView
        DgvValoracion.ScrollBars = ScrollBars.None
        ' Quitar fila adicional al final del DataGridView
        DgvValoracion.AllowUserToAddRows = False
        calificacion = 0

        'Crear el DataTable 
        Dim dt As DataTable = New DataTable()
        'Crear las columnas para el DataTable
        dt.Columns.Add("Estrella1")
        dt.Columns.Add("Estrella2")
        dt.Columns.Add("Estrella3")
        dt.Columns.Add("Estrella4")
        dt.Columns.Add("Estrella5")

        ' Only this one row is ever added, so CurrentRow always refers to it; the two values land
        ' in Estrella1 and Estrella2, and the other three columns stay empty until Inicia_campos
        ' sets the grey images.
        dt.Rows.Add("1", "Estrella1")

        ' Asignar como origen de datos del DataGridView.
        DgvValoracion.DataSource = dt

        ' Order matters: Inicia_campos leaves calificacion at 0, so Llena_Campos ends with
        ' btnGrabar disabled until a star is clicked.
        Call Inicia_campos()
        Call Llena_Campos()
    End Sub


    ''' <summary>
    ''' Blanks the text fields and labels and greys all five stars, returning the form to the
    ''' unrated state with calificacion at 0.
    ''' </summary>
    Private Sub Inicia_campos()
        txtObservaciones.Text = ""
        txtTexto.Text = ""
        lblFecha.Text = ""
        lblID.Text = ""
        lblTipo.Text = ""

        '' REINICIANDO LAS ESTRELLAS PARA CALIFICAR
        DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
        calificacion = 0

    End Sub

    ''' <summary>
    ''' Loads the first survey row returned for the current client, company and user into the
    ''' fields; when the procedure returns no row the form closes, which ends the form once nothing
    ''' is left to answer. It runs on load and after each save, and it sets btnGrabar from
    ''' calificacion but leaves the star images as they are.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim cn As New FormEncuestasMensaje

        Call Abre_Coneccion_Soporte()
        Dim cm1 As New SqlCommand
        cm1.CommandText = String.Format("exec TORVEREX_Llenar_SoporteEncuesta @Cliente, @Empresa, @Usuario")
        ' If(x, "") sends an empty string instead of Nothing when the global value is unset, so
        ' each parameter always carries a value.
        cm1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm1.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        cm1.Connection = Conn
        Dim dr1 As SqlDataReader
        dr1 = cm1.ExecuteReader
        ' Only the first row is read; any further rows the procedure returns are ignored.
        If dr1.Read Then
            ' Each column is tested for DBNull and shown as an empty string instead, so a null
            ' column never reaches a Text property.
            TxtIdEncuesta.Text = IIf(DBNull.Value.Equals(dr1("IdEncuesta")) = True, "", dr1("IdEncuesta"))
            txtID.Text = IIf(DBNull.Value.Equals(dr1("ID")) = True, "", dr1("ID"))
            lblTipo.Text = IIf(DBNull.Value.Equals(dr1("TipoEncuesta")) = True, "", dr1("TipoEncuesta"))
            ' lblID keeps the key that Siguiente and Anterior send as @ID to find the neighbouring
            ' record.
            lblID.Text = IIf(DBNull.Value.Equals(dr1("id")) = True, "", dr1("id"))
            ' The date label shows the time of loading, not a date stored with the record;
            ' GrabarEncuesta sends its own Date.Now at save time rather than this text.
            lblFecha.Text = Date.Now
            txtTexto.Text = IIf(DBNull.Value.Equals(dr1("texto")) = True, "", dr1("texto"))
            txtObservaciones.Text = IIf(DBNull.Value.Equals(dr1("Comentario")) = True, "", dr1("Comentario"))
        Else
            Me.Close()
        End If
        ' On load calificacion is 0 here; after a save it still holds the submitted rating, so the
        ' button handlers reset it and disable btnGrabar themselves.
        If calificacion = 0 Then
            btnGrabar.Enabled = False
        Else
            btnGrabar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving, so the chosen rating and any edited comment are dropped.
    ''' </summary>
    Private Sub btnAplazar_Click(sender As Object, e As EventArgs) Handles btnAplazar.Click
        Me.Close()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Call GrabarEncuesta()
        ' GrabarEncuesta has already reloaded through Llena_Campos, so only the stars are greyed
        ' here with calificacion at 0, unless the form closed because none was left.
        If Me.IsDisposed Then Return
        DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
        calificacion = 0
        btnGrabar.Enabled = False
    End Sub

    ''' <summary>
    ''' Sends the current record's keys, the comment, the save time and calificacion to
    ''' Torverex_Graba_Encuesta. Any failure, including text in txtID or TxtIdEncuesta that cannot
    ''' become a BigInt, is shown in a message box. Llena_Campos runs after the Try in both cases,
    ''' so the form reloads even when nothing was saved.
    ''' </summary>
    Private Sub GrabarEncuesta()
        Try
            Call Abre_Coneccion_Soporte()
            Dim cm As New SqlCommand("Torverex_Graba_Encuesta", Conn)
            cm.CommandType = CommandType.StoredProcedure

            Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar)
            _Cliente.Value = VELTEVIK_Cliente
            cm.Parameters.Add(_Cliente)

            Dim _Empresa As New SqlParameter("@Empresa", SqlDbType.VarChar)
            _Empresa.Value = VELTEVIK_Empresa
            cm.Parameters.Add(_Empresa)

            Dim _ID As New SqlParameter("@ID", SqlDbType.BigInt)
            ' The text is assigned as is; its conversion to BigInt happens only when the command
            ' runs, so an empty or non-numeric value fails at execution and lands in the Catch.
            _ID.Value = txtID.Text
            cm.Parameters.Add(_ID)

            Dim _idEncuesta As New SqlParameter("@idEncuesta", SqlDbType.BigInt)
            _idEncuesta.Value = TxtIdEncuesta.Text
            cm.Parameters.Add(_idEncuesta)

            Dim _Comentario As New SqlParameter("@Comentario", SqlDbType.VarChar, 2000)
            _Comentario.Value = txtObservaciones.Text
            cm.Parameters.Add(_Comentario)

            Dim _FechaEncuesta As New SqlParameter("@FechaEncuesta", SqlDbType.DateTime)
            _FechaEncuesta.Value = Date.Now
            cm.Parameters.Add(_FechaEncuesta)

            Dim _Calificacion As New SqlParameter("@Calificacion", SqlDbType.BigInt)
            _Calificacion.Value = calificacion
            cm.Parameters.Add(_Calificacion)

            ' El ExecuteReader ejecuta el procedimiento
            cm.ExecuteReader()

            ' Reached only when the command succeeded; on an exception the Catch runs instead and
            ' this call is skipped.
            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Llena_Campos()

    End Sub

    ''' <summary>
    ''' Maps the clicked column to a rating. Clicking star N turns stars 1 to N yellow and the rest
    ''' grey and sets calificacion to N. For example, clicking Estrella3 after Estrella5 lowers the
    ''' rating to 3 and greys stars 4 and 5.
    ''' </summary>
    Private Sub DgvValoracion_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvValoracion.CellContentClick
        Dim colName As String
        colName = DgvValoracion.Columns.Item(e.ColumnIndex).Name

        Try
            ' The five checks are independent, and a column name matches at most one of them.
            If colName = "Estrella1" Then

                DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
                calificacion = 1
            End If

            If colName = "Estrella2" Then

                DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
                calificacion = 2
            End If

            If colName = "Estrella3" Then

                DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
                DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
                calificacion = 3
            End If

            If colName = "Estrella4" Then

                DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
                calificacion = 4
            End If

            If colName = "Estrella5" Then

                DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaAmarilla
                DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaAmarilla
                calificacion = 5
            End If

        Catch ex As Exception

        End Try
        ' Exceptions while setting images are swallowed and this check still runs, so btnGrabar
        ' follows whatever calificacion holds, which is unchanged from before the click if the
        ' failure came before its assignment.
        If calificacion = 0 Then
            btnGrabar.Enabled = False
        Else
            btnGrabar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Moving forward means a previous record exists again, so btnAnterior is re-enabled before the
    ''' fetch.
    ''' </summary>
    Private Sub btnSiguiente_Click(sender As Object, e As EventArgs) Handles btnSiguiente.Click
        btnAnterior.Enabled = True
        Call Siguiente()

    End Sub

    ''' <summary>
    ''' Fetches the record after the one in lblID. When none exists, the fields keep the current
    ''' record and only btnSiguiente is disabled. In both cases the stars are greyed and
    ''' calificacion reset, so a rating is not carried from one record to another.
    ''' </summary>
    Private Sub Siguiente()

        Call Abre_Coneccion_Soporte()
        Dim cm1 As New SqlCommand
        cm1.CommandText = String.Format("exec TORVEREX_Llenar_SoporteEncuesta_Siguiente @Cliente, @Empresa, @ID")
        cm1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm1.Parameters.AddWithValue("@ID", If(lblID.Text, ""))
        cm1.Connection = Conn
        Dim dr1 As SqlDataReader
        dr1 = cm1.ExecuteReader
        If dr1.Read Then
            txtID.Text = IIf(DBNull.Value.Equals(dr1("ID")) = True, "", dr1("ID"))
            TxtIdEncuesta.Text = IIf(DBNull.Value.Equals(dr1("IdEncuesta")) = True, "", dr1("IdEncuesta"))
            lblTipo.Text = IIf(DBNull.Value.Equals(dr1("TipoEncuesta")) = True, "", dr1("TipoEncuesta"))
            lblID.Text = IIf(DBNull.Value.Equals(dr1("id")) = True, "", dr1("id"))
            lblFecha.Text = Date.Now
            txtTexto.Text = IIf(DBNull.Value.Equals(dr1("texto")) = True, "", dr1("texto"))
            txtObservaciones.Text = IIf(DBNull.Value.Equals(dr1("Comentario")) = True, "", dr1("Comentario"))
        Else
            ' Focus moves to btnAnterior, which btnSiguiente_Click has just enabled, because
            ' btnSiguiente is now disabled.
            btnSiguiente.Enabled = False
            btnAnterior.Focus()
        End If

        ''VOLVIENDO A DESACTIVAR LAS ESTRELLAS PARA BORRAR CALIFICACION
        DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
        ' The reset runs even when no new record was loaded, so a rating already chosen on the
        ' record still shown is cleared too.
        calificacion = 0
        btnGrabar.Enabled = False

    End Sub

    ''' <summary>
    ''' Mirrors btnSiguiente_Click: stepping back means a next record exists, so btnSiguiente is
    ''' re-enabled first.
    ''' </summary>
    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        btnSiguiente.Enabled = True
        Call Anterior()

    End Sub

    ''' <summary>
    ''' Works like Siguiente but fetches the record before lblID through the _Anterior procedure,
    ''' disabling btnAnterior and focusing btnSiguiente when there is none.
    ''' </summary>
    Private Sub Anterior()

        Call Abre_Coneccion_Soporte()
        Dim cm1 As New SqlCommand
        cm1.CommandText = String.Format("exec TORVEREX_Llenar_SoporteEncuesta_Anterior @Cliente, @Empresa, @ID")
        cm1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm1.Parameters.AddWithValue("@ID", If(lblID.Text, ""))
        cm1.Connection = Conn
        Dim dr1 As SqlDataReader
        dr1 = cm1.ExecuteReader
        If dr1.Read Then
            txtID.Text = IIf(DBNull.Value.Equals(dr1("ID")) = True, "", dr1("ID"))
            TxtIdEncuesta.Text = IIf(DBNull.Value.Equals(dr1("IdEncuesta")) = True, "", dr1("IdEncuesta"))
            lblTipo.Text = IIf(DBNull.Value.Equals(dr1("TipoEncuesta")) = True, "", dr1("TipoEncuesta"))
            lblID.Text = IIf(DBNull.Value.Equals(dr1("id")) = True, "", dr1("id"))
            lblFecha.Text = Date.Now
            txtTexto.Text = IIf(DBNull.Value.Equals(dr1("texto")) = True, "", dr1("texto"))
            txtObservaciones.Text = IIf(DBNull.Value.Equals(dr1("Comentario")) = True, "", dr1("Comentario"))
        Else
            ' The stars and calificacion below are still reset in this branch, clearing a rating
            ' chosen on the record that stays on screen.
            btnAnterior.Enabled = False
            btnSiguiente.Focus()
        End If

        'VOLVIENDO A DESACTIVAR LAS ESTRELLAS PARA INICIAR CALIFICACION EN BLANCO
        DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
        calificacion = 0
        btnGrabar.Enabled = False

    End Sub

    ''' <summary>
    ''' Handles btnNoCalifica: submits the current record as not rated, then greys the stars and
    ''' disables btnGrabar after SinCalificar has already reloaded through Llena_Campos.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnNoCalifica.Click
        Call SinCalificar()

        '' REINICIANDO LAS ESTRELLAS PARA Dar calificacion Negativa
        DgvValoracion.CurrentRow.Cells.Item("Estrella1").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella2").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella3").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella4").Value = My.Resources.EstrellaGris
        DgvValoracion.CurrentRow.Cells.Item("Estrella5").Value = My.Resources.EstrellaGris
        calificacion = 0
        btnGrabar.Enabled = False

    End Sub


    ''' <summary>
    ''' Takes the same parameters as GrabarEncuesta but sends them to
    ''' Torverex_Graba_Encuesta_sinCalificar; errors are shown in a message box, and Llena_Campos
    ''' reloads the form either way.
    ''' </summary>
    Private Sub SinCalificar()
        Try
            Call Abre_Coneccion_Soporte()
            Dim cm As New SqlCommand("Torverex_Graba_Encuesta_sinCalificar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            Dim _Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar)
            _Cliente.Value = VELTEVIK_Cliente
            cm.Parameters.Add(_Cliente)

            Dim _Empresa As New SqlParameter("@Empresa", SqlDbType.VarChar)
            _Empresa.Value = VELTEVIK_Empresa
            cm.Parameters.Add(_Empresa)

            Dim _ID As New SqlParameter("@ID", SqlDbType.BigInt)
            _ID.Value = txtID.Text
            cm.Parameters.Add(_ID)

            Dim _idEncuesta As New SqlParameter("@idEncuesta", SqlDbType.BigInt)
            _idEncuesta.Value = TxtIdEncuesta.Text
            cm.Parameters.Add(_idEncuesta)

            Dim _Comentario As New SqlParameter("@Comentario", SqlDbType.VarChar, 2000)
            _Comentario.Value = txtObservaciones.Text
            cm.Parameters.Add(_Comentario)

            Dim _FechaEncuesta As New SqlParameter("@FechaEncuesta", SqlDbType.DateTime)
            _FechaEncuesta.Value = Date.Now
            cm.Parameters.Add(_FechaEncuesta)

            Dim _Calificacion As New SqlParameter("@Calificacion", SqlDbType.BigInt)
            ' calificacion is passed as it stands, so if stars were clicked before btnNoCalifica
            ' it carries that value, not 0.
            _Calificacion.Value = calificacion
            cm.Parameters.Add(_Calificacion)

            ' El ExecuteReader ejecuta el procedimiento
            cm.ExecuteReader()

            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Llena_Campos()

    End Sub

    ''' <summary>
    ''' Passes the current record key to FormESoporte through the shared VELTEVIK_LlaveActual
    ''' globals, with "Soporte" as the second key, before showing that form modally.
    ''' </summary>
    Private Sub btnSoporte_Click(sender As Object, e As EventArgs) Handles btnSoporte.Click
        Dim f As New FormESoporte

        VELTEVIK_LlaveActual = txtID.Text
        VELTEVIK_LlaveActual2 = "Soporte"
        f.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        f.Dispose()


    End Sub

End Class
