' Runs two stored procedures that rebuild budget ids for the current project, one from each tab of
' the form. Load fills both tabs' project boxes with VELTEVIK_Obra and its name, and sets the
' captions from VELTEVIK_NombreCR. Each button opens the shared Conn, calls its procedure with
' client, company, its tab's project box and "Si" for @Reenumera, then shows either a completion
' message or the exception text. The @Obra value is read from the boxes at click time. ClearMemory
' is called when the form closes.
Option Strict On
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Math
Public Class FormUtilAvancePpto

    Private Sub FormUtilAvancePpto_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Called on every FormClosing event, whatever the close reason.
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Both tabs get the same project, so each button works on the current one. The labels replace
    ''' the designer's fixed "Obra" wording with VELTEVIK_NombreCR.
    ''' </summary>
    Private Sub FormUtilAvancePpto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtObra1.Text = VELTEVIK_Obra
        ' Nombre_de_Obra is called once for each tab with the same code, so both tabs show the
        ' same name.
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtObra2.Text = VELTEVIK_Obra
        TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)

        Me.Text = "Utilidades Avance de " & VELTEVIK_NombreCR.Trim
        LabelEstado.Text = Me.Text
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraRecursos.Text = VELTEVIK_NombreCR.Trim

        LabelRecursos.Text = "Vincula Recursos de las partidas desalineadas entre ambos presupuestos de " & VELTEVIK_NombreCR.Trim
        LabelPartida.Text = "Vincula Partidas desalineadas entre ambos presupuestos de " & VELTEVIK_NombreCR.Trim
    End Sub
    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click
        Try
            ' The busy cursor is set before the connection opens and is restored in Finally, so it
            ' never stays stuck after an error.
            Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)

            'Proceso que Rehace Partida Id y Resumen Presupuestario Id
            Dim Com3 As New SqlCommand("TORVEREX_Rehace_PresupuestoId1", Conn)
            Com3.CommandType = CommandType.StoredProcedure

            ' The timeout is in seconds, so 15000 s is about 4 h 10 min, far above the 30-second
            ' default, which would cut off a long rebuild.
            Com3.CommandTimeout = 15000

            Dim Par40 As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : Par40.Value = VELTEVIK_Cliente : Com3.Parameters.Add(Par40)
            Dim Par41 As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : Par41.Value = VELTEVIK_Empresa : Com3.Parameters.Add(Par41)
            ' The project code comes from a read-only box filled at load, so the job always
            ' targets VELTEVIK_Obra. Its VarChar(10) matches the box's MaxLength of 10.
            Dim Par42 As New SqlParameter("@Obra", SqlDbType.VarChar, 10) : Par42.Value = Me.TxtObra1.Text : Com3.Parameters.Add(Par42)
            ' The VarChar(2) size fits "Si" exactly.
            Dim Par43 As New SqlParameter("@Reenumera", SqlDbType.VarChar, 2) : Par43.Value = "Si" : Com3.Parameters.Add(Par43)

            ' Any rows returned are discarded. Closing the reader frees the connection before
            ' Cierra_Coneccion, and a server error surfaces here as an exception.
            Com3.ExecuteReader().Close()

            MsgBox("Proceso Terminado.", MsgBoxStyle.OkOnly)

        Catch Exc As Exception
            ' ToString shows the exception type and stack trace as well as the message.
            MsgBox(Exc.ToString, MsgBoxStyle.OkOnly)
        Finally
            Cierra_Coneccion()
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as ButtonGrabar1_Click, except it calls the ...Id2 procedure and reads the
    ''' project from TxtObra2. A parameter change in one handler needs the matching change here.
    ''' </summary>
    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click
        Try
            Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)

            Dim Com3 As New SqlCommand("TORVEREX_Rehace_PresupuestoId2", Conn)
            Com3.CommandType = CommandType.StoredProcedure

            Com3.CommandTimeout = 15000

            Dim Par40 As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : Par40.Value = VELTEVIK_Cliente : Com3.Parameters.Add(Par40)
            Dim Par41 As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : Par41.Value = VELTEVIK_Empresa : Com3.Parameters.Add(Par41)
            Dim Par42 As New SqlParameter("@Obra", SqlDbType.VarChar, 10) : Par42.Value = Me.TxtObra2.Text : Com3.Parameters.Add(Par42)
            Dim Par43 As New SqlParameter("@Reenumera", SqlDbType.VarChar, 2) : Par43.Value = "Si" : Com3.Parameters.Add(Par43)

            Com3.ExecuteReader().Close()

            MsgBox("Proceso Terminado.", MsgBoxStyle.OkOnly)

        Catch Exc As Exception
            MsgBox(Exc.ToString, MsgBoxStyle.OkOnly)
        Finally
            ' Runs after success, after a failed open and after a procedure error alike.
            Cierra_Coneccion()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
