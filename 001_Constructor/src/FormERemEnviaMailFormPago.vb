' Loads one month's worker records for a result centre into a grid, then turns each row that has
' an e-mail into a PDF pay slip and mails it. Load fills the year, month and result-centre boxes
' and runs the first search. Buscar and Liquidacion both read those boxes, so pressing Enviar
' after editing them without searching again sends slips for the new period against the rows
' already in the grid. Each query opens and closes the shared Conn.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormERemEnviaMailFormPago

    Public MOD_AccionActual As String

    Private Sub FormERemEnviaMailFormPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemEnviaMailFormPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ComboMes.Items.Clear()
        ' The items are plain numbers as text, so the Month value set below matches one of them
        ' directly. For example, March gives "3", not "03".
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
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ' Appending "" turns a Nothing global into an empty string.
        TxtCResultado.Text = VELTEVIK_CResultado & ""
        ' The grid shows only its designer columns. Enviar reads cells by the column names Email,
        ' Rut and NFicha, so the grid must keep columns with those names.
        DGVBuscar.AutoGenerateColumns = False
        Buscar()
    End Sub

    ''' <summary>
    ''' The month's records of the result centre, with each worker's e-mail.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemFicha_Buscar @Cliente,@Empresa,@Ano,@Mes,@CResultado", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val reads only the leading number, so an empty or non-numeric box sends 0.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        Dim DTBuscar As New DataTable
        Try
            ' If Fill fails, the error is shown, the connection is still closed below, and the
            ' grid is bound to an empty table.
            DataAdapter.Fill(DTBuscar)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = DTBuscar
    End Sub

    Private Function Liquidacion(ByVal Rut As String) As DataTable
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemLiquidacion_Buscar @Cliente,@Empresa,@Ano,@Mes,@CResultado,@Rut", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Rut", Rut)
        Dim DTDatos As New DataTable("RemLiquidacion")
        Try
            ' On failure this returns the empty table after the message. Enviar then still exports
            ' and mails a slip built from no rows.
            DataAdapter.Fill(DTDatos)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Return DTDatos
    End Function

    ''' <summary>
    ''' Writes each worker's pay slip to a PDF in the temporary folder and mails it with the
    ''' company's outgoing mail options. Rows without an e-mail are skipped.
    ''' </summary>
    Private Sub Enviar()
        ' The mail options are read once and shared by every send in the loop.
        Dim Servidor As String = Lee_Opciones("CorreoSaliente")
        Dim Smtp As String = Lee_Opciones("SMTPSaliente")
        Dim Clave As String = Lee_Opciones("ClaveSaliente")
        Dim Enviados As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            ' Appending "" turns a DBNull or Nothing cell into an empty string, so Trim cannot
            ' fail and a blank e-mail skips the row.
            Dim Email As String = (Fila.Cells("Email").Value & "").ToString.Trim
            Dim Rut As String = (Fila.Cells("Rut").Value & "").ToString.Trim
            If Email <> "" Then
                ' The file name comes from NFicha, so NFicha 25 writes liquidacion_25.pdf. Rows
                ' with the same NFicha reuse one file.
                Dim Archivo As String = VELTEVIK_RutaTemporales & "\liquidacion_" & (Fila.Cells("NFicha").Value & "").ToString.Trim & ".pdf"
                Dim crdoc As New ReportDocument
                Try
                    crdoc.Load(VELTEVIK_RutaInformes & "\Inf_Liquidacion.rpt")
                    crdoc.SetDataSource(Liquidacion(Rut))
                    crdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                    crdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                    crdoc.SetParameterValue("@Ano", Val(TxtAno.Text))
                    crdoc.SetParameterValue("@Mes", Val(ComboMes.Text))
                    crdoc.SetParameterValue("@CResultado", TxtCResultado.Text)
                    crdoc.SetParameterValue("@Rut", Rut)
                    Dim Destino As New DiskFileDestinationOptions()
                    Destino.DiskFileName = Archivo
                    With crdoc.ExportOptions
                        .DestinationOptions = Destino
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .ExportDestinationType = ExportDestinationType.DiskFile
                    End With
                    crdoc.Export()
                    crdoc.Close()
                    ' The subject uses the box text, so month 3 gives "LIQUIDACION DE SUELDO 3/"
                    ' followed by the year text.
                    Envia_Correo(Servidor, Smtp, Clave, Email, "LIQUIDACION DE SUELDO " & ComboMes.Text & "/" & TxtAno.Text, "Se adjunta liquidación de sueldo.", Archivo)
                    ' Only rows whose export and send finish without throwing are counted.
                    Enviados = Enviados + 1
                Catch ex As Exception
                    ' A failure on one row shows its message, and the loop goes on to the next
                    ' row.
                    MsgBox(ex.Message.ToString)
                End Try
            End If
        Next
        Me.Cursor = Cursors.Default
        MsgBox("Liquidaciones enviadas: " & Enviados)
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' Searching again brings the grid in line with the boxes that Enviar will use.
        Buscar()
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        Enviar()
    End Sub

End Class
