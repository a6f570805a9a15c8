' Shows purchasing data for one obra, on screen and as printed reports. On load the obra is fixed
' from VELTEVIK_Obra, Selec_Obra turns it into a presupuesto id, the two report combos are filled,
' and Buscar fills the grid. Buscar and the print button both send @Cliente, @Empresa, @IdPpto and
' @Clase, the grid through a stored procedure and printing through a Crystal report file picked
' from the type combo, the format combo and ninf. The class filter comes from a picker dialog
' whose answer returns through the shared VELTEVIK_varstr1 and VELTEVIK_varstr2 globals. Option
' Compare Text makes the combo text checks below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class FormInfCompraP
    ''' <summary>
    ''' Number of resource class levels read from the options, which decides both how many summary
    ''' formats are offered and which detailed report file is loaded.
    ''' </summary>
    Public ninf As Integer
    ''' <summary>
    ''' Presupuesto id of the loaded obra, used by Buscar; the print button looks the id up again
    ''' from TxtObra1 instead of reading this field.
    ''' </summary>
    Public widppto As Integer
    ''' <summary>
    ''' When not empty, Buscar moves the grid to the row whose idrec equals this key.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormInfCompras_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormInfCompras_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfCompras_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        KeyBuscar = ""
        TxtObra1.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(TxtObra1.Text)
        ButtonAyudaObra1.Enabled = False 'Para no cambiar de obra.
        ' Must run before Buscar on the last line, which sends this id as @IdPpto; it is 0 when
        ' the obra is not found or its IdPptoTrabajo is null.
        widppto = CInt(Selec_Obra(TxtObra1.Text))
        ComboTipo1.Items.Clear()
        ComboTipo1.Items.Add("Ppto-Pedido-Comprado-Recibido Cantidades")
        ComboTipo1.Items.Add("Ppto-Pedido-Comprado-Recibido Valores")
        ComboTipo1.Items.Add("Compras del Presupuesto")
        ' Index 1 makes "Valores" the default report type.
        ComboTipo1.SelectedIndex = 1

        ' Val reads the leading number of the option text, so text with no number gives 0. For
        ' example "3" adds the detailed format plus Nivel 1 to Nivel 3, while any value above 5
        ' still stops at Nivel 5.
        ninf = CInt(Val(Lee_Opciones("RecCantNiveles")))
        ComboFormato1.Items.Clear()
        ComboFormato1.Items.Add("Detallado por Recurso")
        If ninf > 0 Then ComboFormato1.Items.Add("Resumen Clase Nivel 1")
        If ninf > 1 Then ComboFormato1.Items.Add("Resumen Clase Nivel 2")
        If ninf > 2 Then ComboFormato1.Items.Add("Resumen Clase Nivel 3")
        If ninf > 3 Then ComboFormato1.Items.Add("Resumen Clase Nivel 4")
        If ninf > 4 Then ComboFormato1.Items.Add("Resumen Clase Nivel 5")
        ComboFormato1.SelectedIndex = 0

        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Buscar()
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cadena As String
        cadena = "Rpt_Informe_GestionCompraPantalla" & " @Cliente,@Empresa,@IdPpto"
        cadena = cadena & ",@Clase"

        Dim dataadapter As SqlDataAdapter
        dataadapter = New SqlDataAdapter(cadena, Conn)
        dataadapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        dataadapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        dataadapter.SelectCommand.Parameters.AddWithValue("@IdPpto", CStr(widppto))
        ' The text box value is sent as it is, so an empty class filter goes to the procedure as
        ' an empty string.
        dataadapter.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase1.Text <> "", TxtClase1.Text, ""))
        Dim bindingsource1 As New BindingSource
        Dim datatable1 As New DataTable
        Try
            dataadapter.Fill(datatable1)
            bindingsource1.DataSource = datatable1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The Catch shows the error without rethrowing, so the connection is closed on both paths
        ' and the grid is still rebound below.
        Cierra_Coneccion()
        ' Binds the DataTable itself; if Fill failed, the BindingSource has no DataSource and the
        ' grid is cleared.
        DGVBuscar.DataSource = bindingsource1.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            ' Find returns -1 when no row matches, so scrolling is done only for a real match.
            ' Binding the BindingSource on the next lines lets its Position drive the grid's
            ' current row.
            Dim lugar As Integer = bindingsource1.Find("idrec", KeyBuscar)
            bindingsource1.Position = lugar
            DGVBuscar.DataSource = bindingsource1
            If lugar >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = lugar
            End If
        End If
    End Sub


    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click

        Dim reporte As New ReportDocument
        Dim formul As New FormInformes

        ' Read again from the obra text so the printed report uses the obra shown on the form; 0
        ' means not found or no presupuesto, and the method exits after disposing both objects.
        Dim widppto As Integer = CInt(Selec_Obra(TxtObra1.Text))
        If widppto = 0 Then
            formul.Dispose()
            reporte.Dispose()
            Exit Sub
        End If
        If ComboTipo1.Text = "Ppto-Pedido-Comprado-Recibido Cantidades" Then
            ' With no class levels configured, no report file name can be built, so each report
            ' type only shows a message.
            If ninf <> 0 Then
                ' This type ignores the format combo and always loads the detailed file named by
                ' the level count, for example ninf 2 gives Inf_CompRecCant2.rpt.
                reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecCant" & ninf & ".rpt")
                reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, _
                VELTEVIK_Conn_clave, _
                VELTEVIK_Conn_ftp, _
                VELTEVIK_Conn_bdatos)
                Dim crConnectionInfo As New ConnectionInfo
                Dim table As Table
                ' Each table in the report gets the same server, database and credentials, and its
                ' Location becomes database.dbo.table so the report queries the configured
                ' database instead of the one saved in the file.
                For Each table In reporte.Database.Tables
                    With crConnectionInfo
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim crTableLogOnInfo As TableLogOnInfo = table.LogOnInfo
                    crTableLogOnInfo.ConnectionInfo = crConnectionInfo
                    table.ApplyLogOnInfo(crTableLogOnInfo)
                    ' The password is set once more on the table's live logon info after
                    ' ApplyLogOnInfo.
                    table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                Next

                reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                reporte.SetParameterValue("@IdPpto", widppto)
                reporte.SetParameterValue("@Clase", TxtClase1.Text)
                formul.CrystalReportViewer1.ReportSource = reporte
                formul.ShowDialog()
            Else
                MsgBox("Debe especificar Cantidad de niveles de clase de recursos en opciones.")
            End If
        ElseIf ComboTipo1.Text = "Ppto-Pedido-Comprado-Recibido Valores" Then
            If ninf <> 0 Then
                ' The format text picks one file: the detailed file carries the level count in its
                ' name, for example ninf 3 gives Inf_CompRecValor3.rpt, while each summary file
                ' carries its own level number.
                If ComboFormato1.Text = "Detallado por Recurso" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValor" & ninf & ".rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 1" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValorRes1.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 2" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValorRes2.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 3" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValorRes3.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 4" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValorRes4.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 5" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_CompRecValorRes5.rpt")
                End If
                ' No file is loaded when the format text matches none of the listed formats, so
                ' the method stops here instead of passing an empty report to the viewer.
                If Not reporte.IsLoaded Then
                    MsgBox("Debe especificar formato de informe.")
                    formul.Dispose()
                    reporte.Dispose()
                    Exit Sub
                End If
                reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, _
                VELTEVIK_Conn_clave, _
                VELTEVIK_Conn_ftp, _
                VELTEVIK_Conn_bdatos)
                Dim crConnectionInfo2 As New ConnectionInfo
                Dim table2 As Table
                For Each table2 In reporte.Database.Tables
                    With crConnectionInfo2
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim crTableLogOnInfo2 As TableLogOnInfo = table2.LogOnInfo
                    crTableLogOnInfo2.ConnectionInfo = crConnectionInfo2
                    table2.ApplyLogOnInfo(crTableLogOnInfo2)
                    table2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table2.Location = VELTEVIK_Conn_bdatos & ".dbo." & table2.Name
                Next

                reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                reporte.SetParameterValue("@IdPpto", widppto)
                reporte.SetParameterValue("@Clase", TxtClase1.Text)
                formul.CrystalReportViewer1.ReportSource = reporte
                formul.ShowDialog()

            Else
                MsgBox("Debe especificar Cantidad de niveles de clase de recursos en opciones.")
            End If
        ElseIf ComboTipo1.Text = "Compras del Presupuesto" Then
            If ninf <> 0 Then
                ' Same format-to-file choice as the Valores branch, using the Inf_PptovsCompra
                ' files.
                If ComboFormato1.Text = "Detallado por Recurso" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompra" & ninf & ".rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 1" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompraRes1.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 2" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompraRes2.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 3" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompraRes3.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 4" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompraRes4.rpt")
                End If
                If ComboFormato1.Text = "Resumen Clase Nivel 5" Then
                    reporte.Load(VELTEVIK_RutaInformes & "\Inf_PptovsCompraRes5.rpt")
                End If
                ' Same guard as the Valores branch: an unmatched format leaves the report
                ' unloaded.
                If Not reporte.IsLoaded Then
                    MsgBox("Debe especificar formato de informe.")
                    formul.Dispose()
                    reporte.Dispose()
                    Exit Sub
                End If
                reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, _
                VELTEVIK_Conn_clave, _
                VELTEVIK_Conn_ftp, _
                VELTEVIK_Conn_bdatos)
                Dim crConnectionInfo3 As New ConnectionInfo
                Dim table3 As Table
                For Each table3 In reporte.Database.Tables
                    With crConnectionInfo3
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim crTableLogOnInfo3 As TableLogOnInfo = table3.LogOnInfo
                    crTableLogOnInfo3.ConnectionInfo = crConnectionInfo3
                    table3.ApplyLogOnInfo(crTableLogOnInfo3)
                    table3.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table3.Location = VELTEVIK_Conn_bdatos & ".dbo." & table3.Name
                Next

                reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                reporte.SetParameterValue("@IdPpto", widppto)
                reporte.SetParameterValue("@Clase", TxtClase1.Text)
                formul.CrystalReportViewer1.ReportSource = reporte
                formul.ShowDialog()

            Else
                MsgBox("Debe especificar Cantidad de niveles de clase de recursos en opciones.")
            End If
        Else
            MsgBox("Debe especificar tipo de informe.")
        End If
        ' ShowDialog is modal, so the report is closed and disposed only after the user has left
        ' the viewer.
        reporte.Close()
        reporte.Dispose()
        formul.Dispose()

    End Sub

    ''' <summary>
    ''' Returns IdPptoTrabajo from the first row of TORVEREX_mobras_Editar, or 0 when there is no row or
    ''' the value is null. The connection is closed on both paths.
    ''' </summary>
    Private Function Selec_Obra(ByVal wobra As String) As Long
        Abre_Coneccion(False)
        Dim comando2 As New SqlCommand
        comando2.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        comando2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        comando2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        comando2.Parameters.AddWithValue("@Obra", wobra)
        comando2.Connection = Conn
        Dim Reader2 As SqlDataReader
        ' Llama al método ExecuteReader() del objeto de comando para rellenar el objeto reader
        Reader2 = comando2.ExecuteReader
        ' Muestra los datos recuperados
        ' Lee el siguiente registro.
        If Reader2.Read Then
            ' Mostrar el contenido cliente usando sus nombres
            ' de columnas.
            Selec_Obra = CLng(IIf(System.DBNull.Value.Equals(Reader2("IdPptoTrabajo")), 0, Reader2("IdPptoTrabajo")))
            ' The reader is closed before the shared connection on both paths.
            Reader2.Close()
            Cierra_Coneccion()
        Else
            Selec_Obra = 0
            Reader2.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
        End If
    End Function

    Private Sub ButtonAyudaClase1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase1.Click
        Dim forrec As New FormERecursosClase
        ' Cleared first so values left by an earlier dialog are not copied in. The picker's result
        ' comes back through VELTEVIK_varstr1 and VELTEVIK_varstr2.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        forrec.ShowDialog()
        TxtClase1.Text = VELTEVIK_varstr1
        TxtNombreClase1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' A new obra picked here changes TxtObra1 but not widppto, so Buscar keeps using the id read
    ''' at load time, while printing looks the id up again from the new text.
    ''' </summary>
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim forrec As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        forrec.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Runs the grid query again with the current class filter in TxtClase1.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
End Class
