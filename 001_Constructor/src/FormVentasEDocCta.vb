' Shows and refreshes the account lines of one sales document, identified by the key in
' MOD_LlaveActual. Load copies the global key first, enables the update button and fills the grid
' through Buscar. The update button runs a stored procedure with client, company and key, then
' calls Buscar again so the grid shows the saved result. The print button loads a report, points
' every report table at the configured database, passes the same three values and shows it in a
' modal viewer.
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Excel
Imports System
Imports System.IO.Stream
Imports System.IO.FileStream

Public Class FormVentasEDocCta
    Public MOD_LlaveActual As String

    Private Sub FormVentasEDocCta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormVentasEDocCta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()

    End Sub



    ''' <summary>
    ''' The key is copied before Buscar because Buscar filters on it.
    ''' </summary>
    Private Sub FormVentasEDocCta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '1. Obtener la llave del sistema
        MOD_LlaveActual = CStr(VELTEVIK_LlaveActual)

        '3. Inicializa la funcion del usuario
        Inicia_Usuario()

        '5. Buscar la informacion Generadl
        Buscar()

        '18. Propiedades Generales de la grilla
        DGVRubros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRubros.MultiSelect = False

    End Sub

    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        Try

            Abre_Coneccion(0)
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_Ventadoccabeza_GrabarCuentas", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim PrmCte As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            PrmCte.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(PrmCte)
            Dim PrmEmp As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            PrmEmp.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(PrmEmp)
            Dim PrmFolio As New SqlClient.SqlParameter("@IdCabeza", SqlDbType.Int)
            ' The text key goes into an Int parameter, so a key that is not numeric makes the call
            ' fail and lands in the Catch.
            PrmFolio.Value = MOD_LlaveActual
            Cmd.Parameters.Add(PrmFolio)

            ' Runs the procedure and discards any rows; the reader is closed before the connection
            ' is.
            Cmd.ExecuteReader().Close()
            Cierra_Coneccion()
            Buscar()

        Catch ex As Exception
            ' Buscar is not rerun here, so the grid keeps its previous rows.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub
    Private Sub Buscar()
        Dim Ssql As String
        Abre_Coneccion(0)
        Ssql = "exec TORVEREX_VENTAdocdetallecta_buscar1 @IdCabeza"
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter(Ssql, Conn)
        da.SelectCommand.Parameters.Add("@IdCabeza", SqlDbType.VarChar).Value = MOD_LlaveActual
        ' The table is named "Cuentas" so the grid binding below can find it by that name.
        da.Fill(ds, "Cuentas")
        Cierra_Coneccion()
        DGVRubros.DataSource = ds.Tables("Cuentas")
        DGVRubros.Refresh()

    End Sub
    Private Sub Inicia_Usuario()

        ButtonActualizar.Enabled = True

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir.Click
        Dim rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FrmI As New FormInformes
        rp.Load(VELTEVIK_RutaInformes & "\" & "Imp_DocVentaAnexo")
        Dim Rut1 As String = VELTEVIK_Conn_usuario
        Dim Rut2 As String = VELTEVIK_Conn_clave
        Dim Rut4 As String = VELTEVIK_Conn_ftp
        Dim Rut5 As String = VELTEVIK_Conn_bdatos
        rp.SetDatabaseLogon(Rut1, Rut2, Rut4, Rut5)

        Dim tabla As CrystalDecisions.Shared.TableLogOnInfo
        Dim conecciones As New CrystalDecisions.Shared.ConnectionInfo
        ' Each table gets the same server, database and login, and its location is qualified with
        ' the configured database, e.g. database Ventas and table Anexo give Ventas.dbo.Anexo.
        For Each tablaInforme As CrystalDecisions.CrystalReports.Engine.Table In rp.Database.Tables
            With conecciones
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            tabla = tablaInforme.LogOnInfo
            tabla.ConnectionInfo = conecciones
            tablaInforme.ApplyLogOnInfo(tabla)
            tablaInforme.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tablaInforme.Location = VELTEVIK_Conn_bdatos & ".dbo." & tablaInforme.Name
        Next

        rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rp.SetParameterValue("@IdCabeza", MOD_LlaveActual)

        FrmI.CrystalReportViewer1.ReportSource = rp
        ' ShowDialog blocks until the viewer closes, so the form and report are disposed only
        ' afterwards.
        FrmI.ShowDialog()
        FrmI.Dispose()
        rp.Close()
        rp.Dispose()

    End Sub


End Class
