' Shows a form that fills its text boxes with one company's registered data and prints a Crystal
' Reports document of folios in portrait or landscape layout. On load, Inicia_Campos reads the
' company row through the shared connection Conn, sets the folio range to 0 to 0 and offers the
' two layouts. ButtonImprimir_Click then loads the chosen report file and points every report
' table at the configured database. It passes the global client and company keys and the current
' text box values as parameters, and shows the report modally. Option Compare Text makes the
' layout check case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormInfContFolios
    '//--------------------------------------------------------------------\\
    '// Declaraciones Generales                                            \\
    '//--------------------------------------------------------------------\\
    'Variable que determina el tipo de Acción a ejecutar
    Public MOD_AccionActual As String
    'Variable que almacena la llave del registro seleccionado
    Public MOD_LlaveActual
    Public widctacont As Long

    '//--------------------------------------------------------------------\\
    '// Rutinas Generales del Formulario                                   \\
    '//--------------------------------------------------------------------\\
    ' Rutina para Descargar el Formulario
    Private Sub FormInfContFolios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ' Rutina de Carga del Formulario
    Private Sub FormInfContFolios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicia_Campos()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rpt As ReportDocument = Nothing
        Dim frm As FormInformes = Nothing
        Try
            rpt = New ReportDocument
            frm = New FormInformes

            ' Any text other than "Normal", including anything typed into the combo, selects the
            ' landscape report file.
            If ComboTipoImpresion.Text = "Normal" Then
                rpt.Load(VELTEVIK_RutaInformes & "\Inf_ContFolios.rpt")
            Else
                rpt.Load(VELTEVIK_RutaInformes & "\Inf_ContFoliosApaisada.rpt")
            End If

            'Logon al Servidor ////////////////////////////////////////////////////////////////////
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            'rellenar las tablas informe Crystal
            Dim rptConnectionInfo As New ConnectionInfo
            ' Each table gets the same server, database and credentials; without this the report
            ' would use the connection saved in the .rpt file.
            For Each rptTable As Table In rpt.Database.Tables
                rptConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                rptConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                rptConnectionInfo.UserID = VELTEVIK_Conn_usuario
                rptConnectionInfo.Password = VELTEVIK_Conn_clave
                Dim rptLogonInfo As TableLogOnInfo = rptTable.LogOnInfo
                rptLogonInfo.ConnectionInfo = rptConnectionInfo
                rptTable.ApplyLogOnInfo(rptLogonInfo)
                rptTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' For example, database "Ventas" and table "Folios" give "Ventas.dbo.Folios", so
                ' each table is read from the configured database under the dbo schema.
                rptTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & rptTable.Name
            Next


            'Traspasar los parámetros al informe ////////////////////////////////////////////////////////////////////
            rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rpt.SetParameterValue("@RazonSocial", TxtRazonSocial.Text)
            rpt.SetParameterValue("@Giro", TxtGiro.Text)
            rpt.SetParameterValue("@Direccion", TxtDireccion.Text)
            rpt.SetParameterValue("@Comuna", TxtComuna.Text)
            rpt.SetParameterValue("@Ciudad", TxtCiudad.Text)
            rpt.SetParameterValue("@Rut", TxtRut.Text)
            rpt.SetParameterValue("@NombreRep", TxtNombreRep.Text)
            rpt.SetParameterValue("@RutRep", TxtRutRep.Text)
            ' Val reads only the leading number, so "120abc" gives 120, and empty or non-numeric
            ' text gives 0.
            rpt.SetParameterValue("@NDesde", Val(TxtNDesde.Text))
            rpt.SetParameterValue("@NHasta", Val(TxtNHasta.Text))
            frm.CrystalReportViewer1.ReportSource = rpt
            ' ShowDialog blocks until the viewer closes, so the Finally block disposes the report
            ' only after the user is done with it.
            frm.ShowDialog()
        Catch ex As Exception
            ' Any failure is shown in full, including the stack trace, and the form stays open.
            MsgBox(ex.ToString)
        Finally
            ' Both objects start as Nothing, so cleanup works even if creating or loading them
            ' threw.
            If frm IsNot Nothing Then frm.Dispose()
            If rpt IsNot Nothing Then
                rpt.Close()
                rpt.Dispose()
            End If
        End Try
    End Sub

    Private Sub Inicia_Campos()
        Abre_Coneccion(False)
        Dim comm As New SqlClient.SqlCommand
        ' String.Format has no placeholders here, so the text passes unchanged; the third
        ' procedure argument is always an empty string.
        comm.CommandText = String.Format("exec TORVEREX_mempresas_Editar @Cliente,@Empresa,''")
        ' Concatenating "" turns a Nothing key into an empty string, so AddWithValue never
        ' receives Nothing.
        comm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        comm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        comm.Connection = Conn
        Dim lee As SqlClient.SqlDataReader = comm.ExecuteReader

        ' Only the first returned row is used; if there is none, every field is cleared instead.
        If lee.Read Then
            ' A database NULL becomes an empty string, so the text box never receives DBNull.
            TxtRazonSocial.Text = IIf(System.DBNull.Value.Equals(lee.Item("RazonSocial")), "", lee.Item("RazonSocial"))
            TxtGiro.Text = IIf(System.DBNull.Value.Equals(lee.Item("Giro")), "", lee.Item("Giro"))
            TxtDireccion.Text = IIf(System.DBNull.Value.Equals(lee.Item("Direccion")), "", lee.Item("Direccion"))
            TxtComuna.Text = IIf(System.DBNull.Value.Equals(lee.Item("Comuna")), "", lee.Item("Comuna"))
            TxtCiudad.Text = IIf(System.DBNull.Value.Equals(lee.Item("Ciudad")), "", lee.Item("Ciudad"))
            TxtRut.Text = IIf(System.DBNull.Value.Equals(lee.Item("Rut")), "", lee.Item("Rut"))
            TxtNombreRep.Text = IIf(System.DBNull.Value.Equals(lee.Item("NombreRep")), "", lee.Item("NombreRep"))
            TxtRutRep.Text = IIf(System.DBNull.Value.Equals(lee.Item("RutRep")), "", lee.Item("RutRep"))
        Else
            TxtRazonSocial.Text = ""
            TxtGiro.Text = ""
            TxtDireccion.Text = ""
            TxtComuna.Text = ""
            TxtCiudad.Text = ""
            TxtRut.Text = ""
            TxtNombreRep.Text = ""
            TxtRutRep.Text = ""
        End If

        ' The integer 0 is converted to the text "0", so printing without edits passes a range of
        ' 0 to 0.
        TxtNDesde.Text = 0
        TxtNHasta.Text = 0

        ' The reader is closed before the connection is released.
        lee.Close()
        Cierra_Coneccion()

        ' Clearing first keeps repeated loads from duplicating items; setting Text to "Normal"
        ' makes portrait the default layout for printing.
        ComboTipoImpresion.Items.Clear()
        ComboTipoImpresion.Items.Add("Normal")
        ComboTipoImpresion.Items.Add("Apaisada")
        ComboTipoImpresion.Text = "Normal"
    End Sub

End Class
