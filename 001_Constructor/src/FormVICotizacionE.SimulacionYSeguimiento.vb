' Backs the quotation form's financing, report and follow-up actions. MuestraSimulacion reads the
' stored simulation row for the quotation id in TxtIdCot and fills the interest, instalment,
' payment and financed-amount boxes. ButtonImprimir2_Click later sends those same box values as
' parameters to a Crystal report shown in FormInformes. The lookup buttons and
' CrearSeguimientoCliente exchange data with other forms only through shared VELTEVIK_ variables,
' which are set before ShowDialog and read right after it. Both database methods open the shared
' Conn with Abre_Coneccion and release it with Cierra_Coneccion.
Imports System.Data.SqlClient

Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies only the first returned row; if none comes back, every box keeps its current text. A
    ''' null numeric column becomes "0", and a non-null one gets thousands separators and two
    ''' decimals, so 12345.6 shows as "12,345.60".
    ''' </summary>
    Private Sub MuestraSimulacion()
        Dim Dr As SqlDataReader
        Dim cm As New SqlCommand
        Abre_Coneccion(False)
        ' The id goes through Val, so an empty or non-numeric box becomes 0 and the query runs for
        ' quotation 0.
        cm.CommandText = String.Format("exec TORVEREX_VICotizSimulacion_mostrar " & Val(TxtIdCot.Text))
        cm.Connection = Conn
        Dr = cm.ExecuteReader
        Try
        If Dr.Read Then
            ' If evaluates only the chosen branch, so the formatting conversion is skipped when the
            ' column is null.
            TxtInteres.Text = If(DBNull.Value.Equals(Dr("Interes")), "0", CDbl(Dr("Interes")).ToString("##,##0.00"))
            ' Unlike the lines around it, Cuotas is copied as stored, with no number formatting.
            TxtCuotas.Text = IIf(DBNull.Value.Equals(Dr("Cuotas")), 0, Dr("Cuotas"))
            TxtPago.Text = If(DBNull.Value.Equals(Dr("Pago")), "0", Format(CDbl(Dr("Pago")), "##,##0.00"))


            txtMonFin.Text = If(DBNull.Value.Equals(Dr("MontoFinanciar")), "0", Format(CDbl(Dr("MontoFinanciar")), "##,##0.00"))

            ' The currency radio buttons are touched only when VELTEVIK_Pais is "PERU" in any
            ' letter case; elsewhere both keep their state.
            If VELTEVIK_Pais.ToUpper = "PERU" Then
                ' Any value other than exactly "Dolares", including a null column, selects soles.
                If IIf(DBNull.Value.Equals(Dr("monedaFinanciar")), "", Dr("monedaFinanciar").ToString) = "Dolares" Then
                    RbDolares.Checked = True
                Else
                    RbSoles.Checked = True
                End If
            End If

        End If
        Finally
            ' Runs whether or not a row was read, so once the reader exists the connection is
            ' released on every path.
            Dr.Close()
            Cierra_Coneccion()
        End Try
    End Sub



    Private Sub ButtonImprimir2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click
        ' Text that IsNumeric rejects becomes 0, so each of the four values sent as report
        ' parameters below is numeric text.
        If IsNumeric(TxtInteres.Text) = False Then TxtInteres.Text = 0
        If IsNumeric(TxtCuotas.Text) = False Then TxtCuotas.Text = 0
        If IsNumeric(txtMonFin.Text) = False Then txtMonFin.Text = 0
        If IsNumeric(TxtPago.Text) = False Then TxtPago.Text = 0

        Dim NomReporte As String = ""
        NomReporte = Lee_Opciones("ImpCotizacion")
        ' The file name is the configured option plus "Simple.rpt". For example, option "Cotiz"
        ' loads "\CotizSimple.rpt" under VELTEVIK_RutaInformes.
        NomReporte = "\" & NomReporte & "Simple.rpt"

        ' The cursor is reset after the Try block, which is reached both after the viewer closes
        ' and after an error message.
        Me.Cursor = Cursors.WaitCursor

        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try


            Dim FormArgumentos As New FormInformes
            Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
            Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim myTableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

            ' The path is VELTEVIK_RutaInformes followed by the name built above, which already
            ' starts with a backslash.
            myReportDocument.Load(VELTEVIK_RutaInformes & NomReporte)

            myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' Subreports(0) requires the report to have at least one subreport; if it has none,
            ' the exception goes to Catch and is shown.
            myReportDocument.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myTables = myReportDocument.Database.Tables
            ' The same ConnectionInfo object is reused for each table. Location becomes
            ' database.dbo.table, so table "Cotizacion" in database "Ventas" is read as
            ' "Ventas.dbo.Cotizacion".
            For Each myTable In myTables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
            Next
            ' The first subreport's tables get the same server, database, logon and Location
            ' rewrite as the main report's.
            myTables = myReportDocument.Subreports(0).Database.Tables
            For Each myTable In myTables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
            Next

            ' The quotation id and the four simulation values come from the form; all other
            ' parameters are fixed strings.
            myReportDocument.SetParameterValue("@IdCot", TxtIdCot.Text)
            myReportDocument.SetParameterValue("@IdTipodesde", "Cotizacion")
            myReportDocument.SetParameterValue("@IdTipodesdeProd", "Producto")
            myReportDocument.SetParameterValue("@uso", "")
            myReportDocument.SetParameterValue("@estado", "")
            myReportDocument.SetParameterValue("@Tipo", "Grilla")
            myReportDocument.SetParameterValue("@Tasa", TxtInteres.Text)
            myReportDocument.SetParameterValue("@Cuotas", TxtCuotas.Text)
            myReportDocument.SetParameterValue("@Monto", txtMonFin.Text)
            myReportDocument.SetParameterValue("@ValCuota", TxtPago.Text)

            ' Other costs are forced to 0 only when the box reads exactly "0", as written for a
            ' null or non-numeric amount. A formatted "0.00" does not match, so txtOtrosCostos is
            ' still sent.
            If txtMonFin.Text = "0" Then
                myReportDocument.SetParameterValue("@otrosCostos", 0)
            Else
                myReportDocument.SetParameterValue("@otrosCostos", txtOtrosCostos.Text)

            End If


            FormArgumentos.CrystalReportViewer1.ReportSource = myReportDocument

            ' ShowDialog blocks until the viewer closes, so the document is closed and disposed in
            ' Finally only after the user is done with it.
            FormArgumentos.ShowDialog()


        Catch ex As Exception
            ' Any load, logon or parameter failure shows the full exception text, and the dialog
            ' is not opened.
            MsgBox(ex.ToString)
        Finally
            myReportDocument.Close()
            myReportDocument.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub ButtonAyudaComuna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaComuna.Click
        Dim CFrmBuscarE As New FormBLocalidades2

        ' Both return strings are cleared first, so values left from an earlier lookup are not
        ' copied if the dialog does not set them.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"

        CFrmBuscarE.ShowDialog()
        ' The dialog passes its selection back through the shared VELTEVIK_varstr1 and VELTEVIK_varstr2.
        TxtProvincia.Text = VELTEVIK_varstr1
        TxtComuna.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Returns False at the first row whose Obligatorio cell is "Si" and whose Valor text is empty.
    ''' With no rows, or no required empty value, it returns True.
    ''' </summary>
    Private Function DatosObligatoriosCotizacion() As Boolean
        Dim fila As DataGridViewRow

        If DGVParametros.Rows.Count > 0 Then
            For Each fila In DGVParametros.Rows
                If fila.Cells("Obligatorio").Value = "Si" Then
                    If fila.Cells("Valor").Value.ToString.Length < 1 Then
                        Return False
                    End If
                End If
            Next
        End If
        Return True
    End Function

    Private Sub CrearSeguimientoCliente()
        Try

            Abre_Coneccion(False)
            Dim cmdMax As New SqlCommand("TORVEREX_VISeguimiento_Grabar", Conn)
            cmdMax.CommandType = CommandType.StoredProcedure

            Dim pCliente As SqlParameter
            pCliente = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            pCliente.Value = VELTEVIK_Cliente
            cmdMax.Parameters.Add(pCliente)
            Dim pEmpresa As SqlParameter
            pEmpresa = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            cmdMax.Parameters.Add(pEmpresa)
            Dim pCodProy As SqlParameter
            pCodProy = New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
            pCodProy.Value = TxtCodProy.Text
            cmdMax.Parameters.Add(pCodProy)
            Dim pNombre As SqlParameter
            pNombre = New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
            pNombre.Value = TxtNombre.Text
            cmdMax.Parameters.Add(pNombre)
            Dim pContacto As SqlParameter
            pContacto = New SqlParameter("@contacto", SqlDbType.VarChar, 50)
            pContacto.Value = TxtNombreContacto.Text
            cmdMax.Parameters.Add(pContacto)
            Dim pDireccion As SqlParameter
            pDireccion = New SqlParameter("@Direccion", SqlDbType.VarChar, 50)
            pDireccion.Value = TxtDireccion.Text
            cmdMax.Parameters.Add(pDireccion)
            Dim pTelefono1 As SqlParameter
            pTelefono1 = New SqlParameter("@Telefono1", SqlDbType.VarChar, 20)
            pTelefono1.Value = TxtTelefono.Text
            cmdMax.Parameters.Add(pTelefono1)
            Dim pTelefono2 As SqlParameter
            pTelefono2 = New SqlParameter("@Telefono2", SqlDbType.VarChar, 20)
            pTelefono2.Value = TxtTelefono2.Text
            cmdMax.Parameters.Add(pTelefono2)
            Dim pCelular As SqlParameter
            pCelular = New SqlParameter("@Celular", SqlDbType.VarChar, 20)
            pCelular.Value = TxtCelular.Text
            cmdMax.Parameters.Add(pCelular)
            Dim pEmail As SqlParameter
            pEmail = New SqlParameter("@Email", SqlDbType.VarChar, 50)
            pEmail.Value = txtEmail.Text
            cmdMax.Parameters.Add(pEmail)
            Dim pNotas As SqlParameter
            pNotas = New SqlParameter("@Notas", SqlDbType.VarChar, 200)
            pNotas.Value = TxtDescripcion.Text
            cmdMax.Parameters.Add(pNotas)
            Dim pMedioInf As SqlParameter
            pMedioInf = New SqlParameter("@MedioInf", SqlDbType.VarChar, 20)
            pMedioInf.Value = ""
            cmdMax.Parameters.Add(pMedioInf)
            Dim pInterezadoEn As SqlParameter
            pInterezadoEn = New SqlParameter("@InterezadoEn", SqlDbType.VarChar, 50)
            pInterezadoEn.Value = ""
            cmdMax.Parameters.Add(pInterezadoEn)
            Dim pEstado As SqlParameter
            pEstado = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            pEstado.Value = "Pendiente"
            cmdMax.Parameters.Add(pEstado)

            Dim pUbicacion As SqlParameter
            pUbicacion = New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            pUbicacion.Value = ""
            cmdMax.Parameters.Add(pUbicacion)
            Dim pIdSeg As SqlParameter
            pIdSeg = New SqlParameter("@IdSeg", SqlDbType.Int)
            pIdSeg.Value = 0
            cmdMax.Parameters.Add(pIdSeg)

            Dim pIdSegAct As SqlParameter
            ' The procedure returns the new record's id here; it feeds the note, its text and the
            ' editor key below.
            pIdSegAct = New SqlParameter("@IdSegAct", SqlDbType.Int)
            pIdSegAct.Direction = ParameterDirection.Output
            cmdMax.Parameters.Add(pIdSegAct)
            cmdMax.ExecuteReader()

            Cierra_Coneccion()
            ' The note is written after the connection is closed, and the success message appears
            ' only if this call completes.
            Graba_Notas("Soporte", CLng(Val(pIdSegAct.Value)), "Creó", "Crea Seguimiento Nº" + pIdSegAct.Value.ToString)

            MessageBox.Show("Seguimiento creado con exito")
            Dim CFrmEditar As New FormVISeguimientoE
            ' The editor learns what to open only from VELTEVIK_AccionActual and
            ' VELTEVIK_LlaveActual, so both must be set before ShowDialog.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Val(pIdSegAct.Value)
            CFrmEditar.ShowDialog()
        Catch ex As Exception
            ' Failures from the save, the note or the editor all land here, and only the exception
            ' text is shown.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuDir.Click
        Dim CFrmBuscarE As New FormBPersonasSucursal

        ' Only these three are reset. VELTEVIK_varstr3 to VELTEVIK_varstr5 are copied below exactly as they
        ' stand after the dialog.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        ' The person's id and name are handed to the branch search as its keys; its selection then
        ' fills the branch id, type and address fields.
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"

        CFrmBuscarE.ShowDialog()
        txtIdSucursal.Text = VELTEVIK_varnum1
        TxtTipoSucursal.Text = VELTEVIK_varstr1
        TxtDireccion.Text = VELTEVIK_varstr3
        TxtComuna.Text = VELTEVIK_varstr4
        TxtProvincia.Text = VELTEVIK_varstr5
    End Sub

    Private Sub PanelCabeza_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelCabeza.Paint

    End Sub

End Class
