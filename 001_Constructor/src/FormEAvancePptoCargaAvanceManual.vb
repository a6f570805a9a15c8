' Lists the distinct dates recorded for one manual progress entry and runs a stored procedure for
' the date the user picks. On load, the entry id comes from VELTEVIK_LlaveActual into TxtIdAvance,
' and both the list query and the procedure read the id back from that box. Both open the shared
' Conn with Abre_Coneccion and close it with Cierra_Coneccion.
Imports System.Data
Imports System.Data.SqlClient

Public Class FormEAvancePptoCargaAvanceManual

    Private Sub FormEAvancePptoCargaAvanceManual_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEAvancePptoCargaAvanceManual_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAvancePptoCargaAvanceManual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The id must be in the text box before Llena_Avance runs, because the query reads it from
        ' there.
        TxtIdAvance.Text = VELTEVIK_LlaveActual
        Llena_Avance()
    End Sub

    Private Sub Llena_Avance()

        Dim dses As New DataSet
        Dim Sel As String
        Dim DataE As SqlDataAdapter
        Sel = "select fecha " & _
              "from ObraAvanceManual1	" & _
              "where IdAvance=@IdAvance group by fecha order by fecha"
        Abre_Coneccion(False)
        DataE = New SqlDataAdapter(Sel, Conn)
        ' Val turns non-numeric text into 0 instead of raising an error.
        DataE.SelectCommand.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
        DataE.Fill(dses, "Avance")
        ListBArea.DataSource = dses.Tables("Avance")
        ListBArea.DisplayMember = "Fecha"
        ListBArea.ValueMember = "Fecha"
        Cierra_Coneccion()

    End Sub
    
    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        
        Dim NFec As String
        Dim NHora As String

        'Controla informacion de la fecha
        If ListBArea.SelectedValue Is Nothing OrElse IsDBNull(ListBArea.SelectedValue) Then Exit Sub
        ' The single selected timestamp is split into separate date and time strings, formatted by
        ' the current culture.
        NFec = FormatDateTime(ListBArea.SelectedValue, DateFormat.ShortDate)
        NHora = FormatDateTime(ListBArea.SelectedValue, DateFormat.ShortTime)

        Abre_Coneccion(False)

        Dim SqlQuery As String

        SqlQuery = String.Format("exec TORVEREX_obraavancedet_CargarAvanceManual1 @IdAvance,@Fecha,@Hora")

        Dim command As New SqlCommand

        'Hacemos que el comando, se ejecute en la conexión abierta
        command.CommandText = SqlQuery
        command.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
        command.Parameters.AddWithValue("@Fecha", NFec)
        command.Parameters.AddWithValue("@Hora", NHora)
        command.Connection = Conn


        ' Finally closes the connection even if the procedure throws, but the exception still
        ' propagates, so the form stays open.
        Try
            command.ExecuteNonQuery()
        Finally
            Cierra_Coneccion()
        End Try

        Close()

    End Sub
End Class
