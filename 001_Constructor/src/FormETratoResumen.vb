' Shows, creates, edits, deletes and prints one tratos summary record for an obra, with every read
' and write going through stored procedures on the shared connection Conn, which Abre_Coneccion
' and Cierra_Coneccion open and close around each call. Load takes the record key from the global
' VELTEVIK_LlaveActual, fills defaults, then overwrites them from the database when the key is
' non-zero. Calcula_MontoTrato brings the period's base amount from the server, and Calcula_Total
' adds the five extra values to it and derives the factor. Grabar sends everything back and stores
' the returned key, and Activa_Campos switches controls between create, edit and view modes.
' Option Compare Text makes string comparisons such as VELTEVIK_Obra = "" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormETratoResumen

    Public MOD_AccionActual As String
    Public MOD_LlaveActual 'llave del objeto activo (ejemplo= presupuesto)

    Private Sub FormETratoResumen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormETratoResumen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Me.Close that follows a deletion.
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Defaults must be set before Llena_Campos, because Llena_Campos only overwrites them when the
    ''' key is non-zero. Val of empty or non-numeric key text gives 0, so such a key opens the form
    ''' in create mode (1) rather than view mode (3).
    ''' </summary>
    Private Sub FormETratoResumen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdRTratos.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Llena_Campos()
        If Val(TxtIdRTratos.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

    End Sub

    Private Sub Inicia_campos()
        TxtObra.Text = VELTEVIK_Obra
        ' Builds the first day of the month as the text 01/M/year and converts it implicitly to a
        ' Date using the current culture. For a Fecha in month 3 the text is 01/3/<year>, which is
        ' the first of that month only under a day-first culture.
        DTPDesde.Value = "01/" & Month(VELTEVIK_Fecha) & "/" & Year(VELTEVIK_Fecha)
        DTPHasta.Value = VELTEVIK_Fecha
        ' Numeric fields start at 0 so that CDbl in Grabar and Calcula_Total can parse them.
        ' Descriptions start empty.
        TxtMontoTratos.Text = 0
        TxtValor1.Text = 0
        TxtValor2.Text = 0
        TxtValor3.Text = 0
        TxtValor4.Text = 0
        TxtValor5.Text = 0
        TxtDescripcion1.Text = ""
        TxtDescripcion2.Text = ""
        TxtDescripcion3.Text = ""
        TxtDescripcion4.Text = ""
        TxtDescripcion5.Text = ""
        TxtTotal.Text = 0
        TxtFactor.Text = 0
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub


    ''' <summary>
    ''' Mode 1 is a new record, 2 is editing and 3 is read-only view. In every mode, Nuevo, Editar
    ''' and Eliminar are enabled only as far as Valida_Usuario("F12", 3) allows. Any other n leaves
    ''' all controls as they were.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Select Case n
            Case 1 'Nuevo
                PanelCabeza.Enabled = True
                ButtonGrabar.Enabled = True
                ButtonNuevo.Enabled = False
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = False
                LblAccion.Text = "Creando..."
            Case 2 'Editar
                PanelCabeza.Enabled = True
                ButtonGrabar.Enabled = True
                ' While editing, Editar is turned off because the panel is already open. New and
                ' delete still depend on the permission check.
                ButtonNuevo.Enabled = Valida_Usuario("F12", 3)
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = Valida_Usuario("F12", 3)
                LblAccion.Text = "Editando..."
            Case 3
                PanelCabeza.Enabled = False 'Vista
                ButtonGrabar.Enabled = False
                ButtonNuevo.Enabled = Valida_Usuario("F12", 3)
                ButtonEditar.Enabled = Valida_Usuario("F12", 3)
                ButtonEliminar.Enabled = Valida_Usuario("F12", 3)
                LblAccion.Text = "Vista"
        End Select
    End Sub

    ''' <summary>
    ''' Loads the saved record only when the key is non-zero and reads only the first row returned.
    ''' If no row comes back, the defaults from Inicia_campos stay in place.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim myconsulta2 As SqlCommand
        Dim myreader2 As SqlDataReader
        Dim ds2 As New DataSet
        If Val(TxtIdRTratos.Text) <> 0 Then

            Abre_Coneccion(False)
            'carga cabecera
            myconsulta2 = New SqlCommand
            myconsulta2.CommandText = String.Format("exec TORVEREX_tratoresumen_Editar @IdRTratos")
            myconsulta2.Parameters.AddWithValue("@IdRTratos", TxtIdRTratos.Text)
            myconsulta2.Connection = Conn
            myreader2 = myconsulta2.ExecuteReader()

            If myreader2.Read Then
                ' A null date becomes the text 01/01/1900, which is converted to a Date for the
                ' picker. Null amounts become empty text, which IsNumeric rejects below, so they
                ' stay empty.
                DTPDesde.Value = IIf(System.DBNull.Value.Equals(myreader2("Desde")), "01/01/1900", myreader2("Desde"))
                DTPHasta.Value = IIf(System.DBNull.Value.Equals(myreader2("Hasta")), "01/01/1900", myreader2("Hasta"))
                TxtMontoTratos.Text = IIf(System.DBNull.Value.Equals(myreader2("MontoTratos")), "", myreader2("MontoTratos"))
                TxtValor1.Text = IIf(System.DBNull.Value.Equals(myreader2("Valor1")), "", myreader2("Valor1"))
                TxtValor2.Text = IIf(System.DBNull.Value.Equals(myreader2("Valor2")), "", myreader2("Valor2"))
                TxtValor3.Text = IIf(System.DBNull.Value.Equals(myreader2("Valor3")), "", myreader2("Valor3"))
                TxtValor4.Text = IIf(System.DBNull.Value.Equals(myreader2("Valor4")), "", myreader2("Valor4"))
                TxtValor5.Text = IIf(System.DBNull.Value.Equals(myreader2("Valor5")), "", myreader2("Valor5"))
                TxtDescripcion1.Text = IIf(System.DBNull.Value.Equals(myreader2("Descripcion1")), "", myreader2("Descripcion1"))
                TxtDescripcion2.Text = IIf(System.DBNull.Value.Equals(myreader2("Descripcion2")), "", myreader2("Descripcion2"))
                TxtDescripcion3.Text = IIf(System.DBNull.Value.Equals(myreader2("Descripcion3")), "", myreader2("Descripcion3"))
                TxtDescripcion4.Text = IIf(System.DBNull.Value.Equals(myreader2("Descripcion4")), "", myreader2("Descripcion4"))
                TxtDescripcion5.Text = IIf(System.DBNull.Value.Equals(myreader2("Descripcion5")), "", myreader2("Descripcion5"))
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(myreader2("Total")), "", myreader2("Total"))
                TxtFactor.Text = IIf(System.DBNull.Value.Equals(myreader2("Factor")), "", myreader2("Factor"))
            End If
            ' N2 adds culture group separators, so 1234.5 shows as 1,234.50. Calcula_Total later
            ' parses this back with CDbl under the same culture. The factor keeps four decimals
            ' (N4).
            If IsNumeric(TxtMontoTratos.Text) Then TxtMontoTratos.Text = CDbl(TxtMontoTratos.Text).ToString("N2")
            If IsNumeric(TxtValor1.Text) Then TxtValor1.Text = CDbl(TxtValor1.Text).ToString("N2")
            If IsNumeric(TxtValor2.Text) Then TxtValor2.Text = CDbl(TxtValor2.Text).ToString("N2")
            If IsNumeric(TxtValor3.Text) Then TxtValor3.Text = CDbl(TxtValor3.Text).ToString("N2")
            If IsNumeric(TxtValor4.Text) Then TxtValor4.Text = CDbl(TxtValor4.Text).ToString("N2")
            If IsNumeric(TxtValor5.Text) Then TxtValor5.Text = CDbl(TxtValor5.Text).ToString("N2")
            If IsNumeric(TxtTotal.Text) Then TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
            If IsNumeric(TxtFactor.Text) Then TxtFactor.Text = CDbl(TxtFactor.Text).ToString("N4")

            ' The reader must be closed before the shared connection is closed or reused.
            myreader2.Close()

            Cierra_Coneccion()
        End If

    End Sub

    Private Sub Grabar()

        Try
            Abre_Coneccion(False)

            'graba cabecera
            Dim sp1 As New SqlCommand("TORVEREX_tratoresumen_Grabar", Conn)
            sp1.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so the call may wait over an hour before failing.
            sp1.CommandTimeout = 5000
            Dim par1 As New SqlParameter("@IdRTratos", SqlDbType.BigInt)
            par1.Value = Val(TxtIdRTratos.Text)
            sp1.Parameters.Add(par1)
            Dim par2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par2.Value = VELTEVIK_Cliente
            sp1.Parameters.Add(par2)
            Dim par3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par3.Value = VELTEVIK_Empresa
            sp1.Parameters.Add(par3)
            Dim par31 As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            par31.Value = TxtObra.Text
            sp1.Parameters.Add(par31)
            Dim par4 As New SqlParameter("@Desde", SqlDbType.VarChar, 10)
            ' Dates go as ten-character day-month-year text. The "/" in the format becomes the
            ' culture's date separator.
            par4.Value = DTPDesde.Value.ToString("dd/MM/yyyy")
            sp1.Parameters.Add(par4)
            Dim par5 As New SqlParameter("@Hasta", SqlDbType.VarChar, 10)
            par5.Value = DTPHasta.Value.ToString("dd/MM/yyyy")
            sp1.Parameters.Add(par5)
            Dim par6 As New SqlParameter("@MontoTratos", SqlDbType.Money)
            par6.Value = CDbl(TxtMontoTratos.Text)
            sp1.Parameters.Add(par6)
            Dim par7 As New SqlParameter("@Valor1", SqlDbType.Money)
            par7.Value = CDbl(TxtValor1.Text)
            sp1.Parameters.Add(par7)
            Dim par8 As New SqlParameter("@Valor2", SqlDbType.Money)
            par8.Value = CDbl(TxtValor2.Text)
            sp1.Parameters.Add(par8)
            Dim par9 As New SqlParameter("@Valor3", SqlDbType.Money)
            par9.Value = CDbl(TxtValor3.Text)
            sp1.Parameters.Add(par9)
            Dim par10 As New SqlParameter("@Valor4", SqlDbType.Money)
            par10.Value = CDbl(TxtValor4.Text)
            sp1.Parameters.Add(par10)
            Dim par11 As New SqlParameter("@Valor5", SqlDbType.Money)
            par11.Value = CDbl(TxtValor5.Text)
            sp1.Parameters.Add(par11)
            Dim par12 As New SqlParameter("@Descripcion1", SqlDbType.VarChar, 30)
            par12.Value = TxtDescripcion1.Text
            sp1.Parameters.Add(par12)
            Dim par13 As New SqlParameter("@Descripcion2", SqlDbType.VarChar, 30)
            par13.Value = TxtDescripcion2.Text
            sp1.Parameters.Add(par13)
            Dim par14 As New SqlParameter("@Descripcion3", SqlDbType.VarChar, 30)
            par14.Value = TxtDescripcion3.Text
            sp1.Parameters.Add(par14)
            Dim par15 As New SqlParameter("@Descripcion4", SqlDbType.VarChar, 30)
            par15.Value = TxtDescripcion4.Text
            sp1.Parameters.Add(par15)
            Dim par16 As New SqlParameter("@Descripcion5", SqlDbType.VarChar, 30)
            par16.Value = TxtDescripcion5.Text
            sp1.Parameters.Add(par16)
            Dim par17 As New SqlParameter("@Total", SqlDbType.Money)
            par17.Value = CDbl(TxtTotal.Text)
            sp1.Parameters.Add(par17)
            Dim par18 As New SqlParameter("@Factor", SqlDbType.Money)
            ' The factor is sent as Money, which keeps four decimal places, the same precision as
            ' its N4 display.
            par18.Value = CDbl(TxtFactor.Text)
            sp1.Parameters.Add(par18)
            Dim par20 As New SqlParameter("@IdRTratosAct", SqlDbType.BigInt)
            par20.Direction = ParameterDirection.Output
            sp1.Parameters.Add(par20)
            sp1.ExecuteNonQuery()
            Cierra_Coneccion()

            ' The output parameter keeps its value after the connection closes. Writing it to
            ' TxtIdRTratos makes later saves, deletes and prints target the stored record instead
            ' of creating another.
            Activa_Campos(3)
            TxtIdRTratos.Text = par20.Value

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates first so the saved total and factor match the values now on screen. When the
    ''' tratos amount is 0, Calcula_Total sets the factor to 0, and the check below then blocks
    ''' saving.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim continua As Boolean
        continua = True

        Calcula_Total()

        ' Val reads only leading numeric characters, so a formatted factor like 1.1500 gives 1.15
        ' and passes. Only a factor that reads as 0 stops the save.
        If Val(TxtFactor.Text) = 0 Then
            MsgBox("Factor Incorrecto, No es posible Grabar Resumen")
            Exit Sub
        End If

        If continua Then Grabar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        ' A new summary needs the work site already chosen, because TxtObra is filled from
        ' VELTEVIK_Obra.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' A zero key makes Llena_Campos skip the database, so the form shows only the defaults
        ' from Inicia_campos.
        TxtIdRTratos.Text = 0
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Only unlocks the controls; the values on screen are kept as they are.
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, runs the delete procedure with the current key and closes the form.
    ''' The reader the call returns is never read.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim resp As MsgBoxResult
        resp = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        If resp = vbNo Then
            Exit Sub
        End If
        Try
            'elimina detalle
            Abre_Coneccion(False)
            Dim sp3 As New SqlCommand("TORVEREX_tratoresumen_Eliminar", Conn)
            sp3.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlParameter("@IdRTratos", SqlDbType.BigInt)
            par1.Value = Val(TxtIdRTratos.Text)
            sp3.Parameters.Add(par1)
            sp3.ExecuteReader()
            Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changing either date refreshes only the tratos amount. Total and factor are recalculated
    ''' later, when a value field loses focus or on save.
    ''' </summary>
    Private Sub DTPDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPDesde.LostFocus
        Calcula_MontoTrato()
    End Sub

    Private Sub DTPHasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPHasta.LostFocus
        Calcula_MontoTrato()
    End Sub

    ''' <summary>
    ''' Asks the server for the tratos amount of the obra between the two dates and passes the
    ''' current key too. If no row comes back, or the value is null, the amount becomes 0. The
    ''' result is shown with N2.
    ''' </summary>
    Private Sub Calcula_MontoTrato()
        Dim myconsulta As SqlCommand
        Dim myreader As SqlDataReader


        Abre_Coneccion(False)
        myconsulta = New SqlCommand
        myconsulta.CommandText = String.Format("exec TORVEREX_tratoresumen_Calcular @Cliente,@Empresa,@Obra,@Desde,@Hasta,@IdRTratos")
        myconsulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        myconsulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        myconsulta.Parameters.AddWithValue("@Obra", TxtObra.Text)
        ' Unlike Grabar, the dates go as CStr text in the current culture's default date format,
        ' not as a fixed pattern.
        myconsulta.Parameters.AddWithValue("@Desde", CStr(DTPDesde.Value))
        myconsulta.Parameters.AddWithValue("@Hasta", CStr(DTPHasta.Value))
        myconsulta.Parameters.AddWithValue("@IdRTratos", Val(TxtIdRTratos.Text))
        myconsulta.Connection = Conn
        myreader = myconsulta.ExecuteReader()

        If myreader.Read Then
            TxtMontoTratos.Text = IIf(System.DBNull.Value.Equals(myreader("MontoTratos")), 0, myreader("MontoTratos"))
        Else
            TxtMontoTratos.Text = 0
        End If
        If IsNumeric(TxtMontoTratos.Text) Then TxtMontoTratos.Text = CDbl(TxtMontoTratos.Text).ToString("N2")
        myreader.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Example: a tratos amount of 3000 and values summing to 100 give a total of 3100 and a factor
    ''' of 1.033333, shown as 1.0333. The total is then recomputed as 3000 × 1.0333 = 3099.90, so
    ''' the total shown and saved always matches the four-decimal factor.
    ''' </summary>
    Private Sub Calcula_Total()
        If IsNumeric(TxtMontoTratos.Text) Then
            ' Reassigning the parsed number drops the group separators, so 1,234.50 becomes 1234.5
            ' before the sums below. Non-numeric text becomes 0.
            TxtMontoTratos.Text = CDbl(TxtMontoTratos.Text)
        Else
            TxtMontoTratos.Text = 0
        End If
        ' With no tratos amount the method stops here, and the total and factor are set to 0
        ' so no earlier values remain.
        If CDbl(TxtMontoTratos.Text) = 0 Then
            MsgBox("Suma de tratos del periodo igual a 0. No se puede calcular.")
            TxtTotal.Text = 0
            TxtFactor.Text = 0
            Exit Sub
        End If
        If IsNumeric(TxtValor1.Text) Then
            TxtValor1.Text = CDbl(TxtValor1.Text)
        Else
            TxtValor1.Text = 0
        End If
        If IsNumeric(TxtValor2.Text) Then
            TxtValor2.Text = CDbl(TxtValor2.Text)
        Else
            TxtValor2.Text = 0
        End If
        If IsNumeric(TxtValor3.Text) Then
            TxtValor3.Text = CDbl(TxtValor3.Text)
        Else
            TxtValor3.Text = 0
        End If
        If IsNumeric(TxtValor4.Text) Then
            TxtValor4.Text = CDbl(TxtValor4.Text)
        Else
            TxtValor4.Text = 0
        End If
        If IsNumeric(TxtValor5.Text) Then
            TxtValor5.Text = CDbl(TxtValor5.Text)
        Else
            TxtValor5.Text = 0
        End If

        TxtTotal.Text = CDbl(TxtMontoTratos.Text) + CDbl(TxtValor1.Text) + CDbl(TxtValor2.Text) + CDbl(TxtValor3.Text) + CDbl(TxtValor4.Text) + CDbl(TxtValor5.Text)
        If CDbl(TxtMontoTratos.Text) <> 0 Then
            TxtFactor.Text = CDbl(TxtTotal.Text) / CDbl(TxtMontoTratos.Text)
        Else
            TxtFactor.Text = 1
        End If

        ' The factor is rounded to four decimals before the total is rebuilt from it, so this
        ' order decides the final total.
        If IsNumeric(TxtFactor.Text) Then TxtFactor.Text = CDbl(TxtFactor.Text).ToString("N4")

        TxtTotal.Text = CDbl(TxtMontoTratos.Text) * CDbl(TxtFactor.Text)
        If IsNumeric(TxtTotal.Text) Then TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")

        ' Re-applies N2 display formatting to the inputs, because the parsing above had stripped
        ' it.
        If IsNumeric(TxtMontoTratos.Text) Then TxtMontoTratos.Text = CDbl(TxtMontoTratos.Text).ToString("N2")
        If IsNumeric(TxtValor1.Text) Then TxtValor1.Text = CDbl(TxtValor1.Text).ToString("N2")
        If IsNumeric(TxtValor2.Text) Then TxtValor2.Text = CDbl(TxtValor2.Text).ToString("N2")
        If IsNumeric(TxtValor3.Text) Then TxtValor3.Text = CDbl(TxtValor3.Text).ToString("N2")
        If IsNumeric(TxtValor4.Text) Then TxtValor4.Text = CDbl(TxtValor4.Text).ToString("N2")
        If IsNumeric(TxtValor5.Text) Then TxtValor5.Text = CDbl(TxtValor5.Text).ToString("N2")


    End Sub

    ''' <summary>
    ''' Leaving any of the five value fields recalculates totals, so the zero-amount message appears
    ''' each time focus leaves one while the tratos amount is 0.
    ''' </summary>
    Private Sub TxtValor1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor1.LostFocus
        Calcula_Total()
    End Sub

    Private Sub TxtValor2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor2.LostFocus
        Calcula_Total()
    End Sub

    Private Sub TxtValor3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor3.LostFocus
        Calcula_Total()
    End Sub

    Private Sub TxtValor4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor4.LostFocus
        Calcula_Total()
    End Sub

    Private Sub TxtValor5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValor5.LostFocus
        Calcula_Total()
    End Sub

    ''' <summary>
    ''' Loads the report file from the folder in VELTEVIK_RutaInformes and passes cliente, empresa
    ''' and the current key. For an unsaved record the key text is 0. The viewer is modal, so this
    ''' method returns only after it closes.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim myreporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim Informes As New FormInformes
        Dim mitable As CrystalDecisions.CrystalReports.Engine.Table
        myreporte.Load(VELTEVIK_RutaInformes & "\Imp_TratoResumen.rpt")

        myreporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Each table in the report gets the configured server, database and login, so the report
        ' does not use the connection stored in the file.
        For Each mitable In myreporte.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp 'Servidor sql
                .DatabaseName = VELTEVIK_Conn_bdatos 'nombre BDatos para informes
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
            crTableLogonInfo = mitable.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            mitable.ApplyLogOnInfo(crTableLogonInfo)
            mitable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Points each table at the configured database's dbo schema under the table's own
            ' name.
            mitable.Location = VELTEVIK_Conn_bdatos & ".dbo." & mitable.Name
        Next

        myreporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myreporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myreporte.SetParameterValue("@IdRTratos", TxtIdRTratos.Text)

        Informes.CrystalReportViewer1.ReportSource = myreporte
        Informes.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fetches the company cost for the year and month of VELTEVIK_Fecha and VELTEVIK_CResultado,
    ''' then writes into item 1 its difference from the current tratos amount. Errors show only the
    ''' message. The connection is closed after the Try whether or not an error occurred.
    ''' </summary>
    Private Sub calculacostoempresa()
        Try
            Dim myconsulta1 As SqlCommand
            Dim myreader1 As SqlDataReader

            Abre_Coneccion(False)
            myconsulta1 = New SqlCommand
            myconsulta1.CommandText = String.Format("exec TORVEREX_tratoresumen_CalculaCostoEmpresa @Cliente,@Empresa,@Anio,@Mes,@CResultado")
            myconsulta1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            myconsulta1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            myconsulta1.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            myconsulta1.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
            myconsulta1.Parameters.AddWithValue("@CResultado", VELTEVIK_CResultado)
            myconsulta1.Connection = Conn
            myreader1 = myconsulta1.ExecuteReader()
            If myreader1.Read Then
                ' A null value or no row gives 0, so item 1 then becomes the negative of the
                ' tratos amount.
                TxtValor1.Text = IIf(System.DBNull.Value.Equals(myreader1("valor")), 0, myreader1("valor"))
            Else
                TxtValor1.Text = 0
            End If
            If IsNumeric(TxtValor1.Text) Then
                ' Item 1 becomes the company cost for the month of VELTEVIK_Fecha minus the period's
                ' tratos amount. Example: cost 1500.00 and tratos 1200.00 give 300.00. The month
                ' comes from VELTEVIK_Fecha, not from the Desde/Hasta pickers.
                TxtValor1.Text = CDbl(TxtValor1.Text) - CDbl(TxtMontoTratos.Text)
                TxtDescripcion1.Text = "Diferencia Costo Empresa"
                TxtValor1.Text = CDbl(TxtValor1.Text).ToString("N2")
            End If
            myreader1.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cierra_Coneccion()


    End Sub

    ''' <summary>
    ''' Item 1 is cleared first, so if the cost query fails it stays empty and Calcula_Total turns
    ''' it into 0. Totals are recalculated right after it is filled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TxtDescripcion1.Clear()
        TxtValor1.Clear()

        calculacostoempresa()
        Calcula_Total()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim AyudaContexto As New FormAAyuda
        ' Overwrites the global key that this form's Load reads, putting the form's name in it for
        ' the help form to use.
        VELTEVIK_LlaveActual = "FormETratoResumen"
        AyudaContexto.Show()
    End Sub

End Class
