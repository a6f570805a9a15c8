' Validates and saves the header of an accounting-book document, checks it can be created, edited
' or deleted, and adds detail lines with totals recalculated afterwards. The save path runs period
' checks, required-field checks, database uniqueness checks for the document number and
' correlative, and a date-versus-period check. Only then does Grabar persist the record, followed
' by status, approver and note records keyed by VELTEVIK_LlaveActual. Adding a line passes the
' header key to a detail form through the shared VELTEVIK_LlaveActual globals, restores it, then
' reruns Suma and Calcula_Totales. Each query helper opens the shared Conn with Abre_Coneccion and
' releases it with Cierra_Coneccion, so the helpers run one after another, never nested. Option
' Compare Text makes every string comparison here case-insensitive, so "si" matches "Si".
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closed-period checks exit at once, while the field checks only clear xOk, so every
    ''' missing-field message is shown in a single click before saving is refused.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim xOk As Boolean
        xOk = True
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If

        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe agregar Tipo Documento.")
            xOk = False
        End If
        If Val(TxtNroDoc.Text) = 0 And TxtNroDoc.Enabled Then
            MsgBox("Debe agregar Numero de Documento.")
            xOk = False
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar " & MensajeRutPais())
            xOk = False
        End If

        If Not Chequea_NroDoc() Then
            MsgBox("Documento ya fue ingresado")
            xOk = False
        End If

        ' The correlative check is skipped while xIdLibroCabeza is 0, which is the state
        ' ButtonNuevo sets.
        If Val(xIdLibroCabeza) <> 0 Then
            If Not Chequea_Correlativo() Then
                MsgBox("Numero de correlativo ya existe.")
                xOk = False
            End If
        End If

        If TextBoxSerie.Text = "" And VELTEVIK_Visible_AliasDoc_Texto1 = "SI" Then
            MsgBox("Debe ingresar un Numero de Serie")
            xOk = False
        End If

        Dim DatePeriodoFecha As Date
        Dim DateFechaDoc As Date

        ' Both dates are forced to day 1, so the comparison below is by month only. Str puts a
        ' leading space before non-negative numbers, giving text such as "01- 3- 2024" for the
        ' parser.
        DatePeriodoFecha = Date.Parse("01-" + Str(Month(VELTEVIK_Fecha)) + "-" + Str(Year(VELTEVIK_Fecha)))
        DateFechaDoc = Date.Parse("01-" + Str(Month(DTPFechaDoc.Text)) + "-" + Str(Year(DTPFechaDoc.Text)))
        ' Any month or year mismatch asks first. For example, with period March 2024, a February
        ' document may continue. An April document that is accepted here is still refused by the
        ' next check, because April 1 is later than March 1.
        If Year(DTPFechaDoc.Text) <> Year(VELTEVIK_Fecha) Or Month(DTPFechaDoc.Text) <> Month(VELTEVIK_Fecha) Then
            If MsgBox("La fecha de emision no corresponde al Periodo Actual. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If


        If DatePeriodoFecha < DateFechaDoc Then
            MsgBox("Fecha de Emision es mayor al periodo Actual")
            Exit Sub
        End If
        ' Ivas runs before xOk is tested, so it runs even when validation failed and nothing is
        ' saved.
        Ivas()
        If xOk Then
            Chequea_Total()
            Grabar()
            ' When Grabar leaves wGrabarCompletado False, no status, approver or note records are
            ' written and the form stays in its current mode.
            If Not wGrabarCompletado Then
                Exit Sub
            End If
            ' Status, approvers and the creation note are keyed by VELTEVIK_LlaveActual as it stands
            ' after Grabar, so they must stay after it.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados("Libro Cont.", Val(VELTEVIK_LlaveActual), "Estado", TxtEstadoCont.Text)
                Graba_Aprobadores("", "Libro Cont.", Val(VELTEVIK_LlaveActual), 0)
                Graba_Notas("Libro Cont.", Val(VELTEVIK_LlaveActual), "Crea", "Crea " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            Else
                Graba_Notas("Libro Cont.", Val(VELTEVIK_LlaveActual), "Modifica", "Modifica " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            End If
            ' Switching to "Editar" means a second click on Grabar takes the "Modifica" branch and
            ' does not write a second set of status and approver records.
            Activa_Campos(3)
            MOD_AccionActual = "Editar"
        End If

    End Sub

    ''' <summary>
    ''' Returns True when no matching document exists. With the series box visible, the series
    ''' procedure is used; it takes no header id, so the current header's own row is skipped here.
    ''' </summary>
    Private Function Chequea_NroDoc() As Boolean
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand

        If TextBoxSerie.Visible Then
            cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeadocumentoserie @Cliente,@Empresa,@Rut,@TipoDoc,@NroDoc,@Serie")
            cmd.Parameters.AddWithValue("@Serie", Trim(TextBoxSerie.Text))
        Else
            cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeanrodoc @Cliente,@Empresa,@Rut,@TipoDoc,@NroDoc,@IdLibroCabeza")
            cmd.Parameters.AddWithValue("@IdLibroCabeza", xIdLibroCabeza)
        End If
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        cmd.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
        cmd.Parameters.AddWithValue("@NroDoc", TxtNroDoc.Text)

        cmd.Connection = Conn

        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        ' Starts True and turns False on a qualifying row. Example: editing header 57 with a
        ' series, if the procedure returns only the row with id 57, the result stays True.
        Chequea_NroDoc = True
        Do While dr.Read()
            If Not TextBoxSerie.Visible OrElse dr("IdLibroCabeza") <> xIdLibroCabeza Then Chequea_NroDoc = False
        Loop
        dr.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Returns True when no other header for the same client, company, year, month and book type
    ''' uses the typed NroCorr. The current header is excluded by id, so re-saving its own number
    ''' passes.
    ''' </summary>
    Private Function Chequea_Correlativo() As Boolean
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand

        cmd.CommandText = String.Format("Select 1 from contlibrocabeza where Cliente=@Cliente and Empresa=@Empresa and Ano=@Ano and Mes=@Mes and TipoLibro=@TipoLibro and IdLibroCabeza<>@IdLibroCabeza and NroCorr=@NroCorr")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Ano", TxtAno.Text)
        cmd.Parameters.AddWithValue("@Mes", TxtMes.Text)
        cmd.Parameters.AddWithValue("@TipoLibro", wtipolibro)
        cmd.Parameters.AddWithValue("@IdLibroCabeza", xIdLibroCabeza)
        cmd.Parameters.AddWithValue("@NroCorr", TxtNroCorr.Text)
        cmd.Connection = Conn

        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        If dr.Read() Then
            Chequea_Correlativo = False
        Else
            Chequea_Correlativo = True
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede crear")
            Exit Sub
        End If


        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Zeroing all three keys makes the next Grabar treat the record as new and makes the
        ' checks that use xIdLibroCabeza exclude nothing.
        VELTEVIK_LlaveActual = 0
        TxtIdLibroCabeza.Text = 0
        xIdLibroCabeza = 0
        MOD_AccionActual = "Nuevo"

        DTparDoc = Nothing
        ' The document parameters are reloaded before Inicia_campos and Llena_Campos, so the
        ' fields are filled from a fresh table.
        DTparDoc = ParamObtenerDocumentos()

        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede editar")
            Exit Sub
        End If
        ' A centralized document is reported before an approved one. Neither case reaches
        ' Activa_Campos(2).
        If Me.TxtEstadoCont.Text = aEstadoCont(1) Then
            MsgBox("Documento centralizado. Debe eliminar centralizacion para modificar")
        ElseIf Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento aprobado. Debe desaprobar para modificar")
        Else
            Activa_Campos(2)
            ' ComparaCalculos runs only for this electronic document type, and only when xEsFElect
            ' matches "Si" under text comparison.
            If ComboTipoDoc.Text = "Fac.Elect.Comp.PE" And xEsFElect = "Si" Then
                ComparaCalculos(True)
            End If
        End If
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede eliminar")
            Exit Sub
        End If


        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Deletion needs the same state as editing: not centralized and not approved, checked in
        ' that order.
        If Me.TxtEstadoCont.Text = aEstadoCont(1) Then
            MsgBox("Documento centralizado. Debe eliminar centralizacion para eliminar")
            Exit Sub
        End If
        If Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Dim Comm As SqlClient.SqlCommand
            Abre_Coneccion(False)
            ' The stored procedure receives only the header id as a BigInt; client and company are
            ' not passed.
            Comm = New SqlClient.SqlCommand("TORVEREX_contlibrocabeza_EliminarM", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            Dim Par1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            Par1.Value = Val(VELTEVIK_LlaveActual)
            Comm.Parameters.Add(Par1)
            Comm.ExecuteReader()

            Cierra_Coneccion()

            ' The deletion note is written after the delete using the values still shown in the
            ' form, then the form closes. If the procedure throws, the Catch shows the full
            ' exception and no note is written.
            Graba_Notas("Libro Cont.", Val(VELTEVIK_LlaveActual), "Elimina", "Elimina " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' Eleven or more saved lines trigger the warning. The count is read with
        ' VELTEVIK_LlaveActual, so it must run before Nueva_Linea sets that key to 0.
        If Cuenta_lineas() > 10 Then
            If MsgBox("Nueva linea imprimirá nueva hoja. ¿Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Nueva_Linea()
        LlenaPieForm()
        If ComboTipoDoc.Text = "Fac.Elect.Comp.PE" And xEsFElect = "Si" Then
            ComparaCalculos(True)
        End If
        ' Nueva_Linea already runs Suma and Calcula_Totales. They run again here after
        ' LlenaPieForm and ComparaCalculos have changed the footer.
        Suma()
        Calcula_Totales()
        ISR()

    End Sub


    Private Function Cuenta_lineas() As Integer
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand

        cmd.CommandText = String.Format("Select count(idlibrodetalle) total from contlibrodetalle where IdLibroCabeza=@IdLibroCabeza")
        cmd.Parameters.AddWithValue("@IdLibroCabeza", VELTEVIK_LlaveActual)
        cmd.Connection = Conn

        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        If dr.Read() Then
            ' A Null total is turned into 0. With no row read, the result is also 0.
            Cuenta_lineas = IIf(System.DBNull.Value.Equals(dr.Item("Total")), 0, dr.Item("Total"))
        Else
            Cuenta_lineas = 0
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    Private Sub Nueva_Linea()

        ' VELTEVIK_LlaveActual is shared with the detail form and set to 0 below for the new line, so
        ' the header key is kept here and restored after the dialog.
        VELTEVIK_LLAVEPASO = VELTEVIK_LlaveActual


        Dim frm As Form
        ' Under Option Compare Text, the upper-cased "CHILE" equals "Chile", so any casing of
        ' Chile opens FormEContDocEdit and every other country opens FormEContDocEditM.
        If VELTEVIK_Pais.ToUpper = "Chile" Then
            frm = New FormEContDocEdit
        Else
            frm = New FormEContDocEditM
        End If

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' The detail form gets the header key, book type and description through VELTEVIK_LlaveActual2
        ' to VELTEVIK_LlaveActual4.
        VELTEVIK_LlaveActual2 = VELTEVIK_LLAVEPASO
        VELTEVIK_LlaveActual3 = wtipolibro
        VELTEVIK_LlaveActual4 = Me.TxtDescripcion.Text
        frm.ShowDialog()
        frm.Dispose()

        ' The note is logged against the saved header key in VELTEVIK_LLAVEPASO, because
        ' VELTEVIK_LlaveActual is still 0 at this point. The flag is cleared so the next dialog
        ' starts unset.
        If WModif_Detalle = True Then
            Graba_Notas("Libro Cont.", Val(VELTEVIK_LLAVEPASO), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            WModif_Detalle = False
        End If

        ' The header key is restored before Suma and Llena_Campos, so the totals and fields use this header.
        VELTEVIK_LlaveActual = VELTEVIK_LLAVEPASO
        Suma()
        Calcula_Totales()
        Llena_Campos()
        Ivas()
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Fills TxtTotal from the stored-procedure sums and rebuilds txtTotalPie from the footer
    ''' boxes. The formula depends on wtipolibro and on the country. Any other book type leaves both
    ''' totals unchanged.
    ''' </summary>
    Private Sub Calcula_Totales()


        ' For LVO and LCO documents whose type carries no IVA, the footer IVA is zeroed before it
        ' enters the totals below.
        If objTipoDoc.ZIva = "No" And (objTipoDoc.ZLibro = "LVO" Or objTipoDoc.ZLibro = "LCO") Then
            txtTotalIvaPie.Text = 0
        End If

        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand

        cmd.CommandText = String.Format("exec TORVEREX_SumaTotalesContLibroCabeza @IdLibroCabeza,@Cliente,@Empresa")
        cmd.Parameters.AddWithValue("@IdLibroCabeza", CStr(xIdLibroCabeza))
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Connection = Conn

        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        Try

        If dr.Read() Then
            If wtipolibro = "Compras" Or wtipolibro = "Ventas" Then
                Me.TxtTotal.Text = IIf(System.DBNull.Value.Equals(dr.Item("Total1")), "", dr.Item("Total1"))
                ' Guatemala leaves out the txtRetImpRentaPie deduction. Example: neto 100, IVA 12,
                ' retention 10 gives 112 in Guatemala and 102 elsewhere, with the other boxes at
                ' 0.
                If VELTEVIK_Pais = "Guatemala" Then
                    Me.txtTotalPie.Text = CDec(txtNetoPie.Text) + CDec(txtExentoPie.Text) + CDec(txtExento2Pie.Text) + CDec(txtTotalIvaPie.Text) + CDec(txtEspecificoPie.Text) + CDec(txtEspecifico2Pie.Text) + CDec(TxtEspecificoRecuPie.Text) - CDec(txtCredConstPie.Text) - CDec(txtAnticipoPie.Text) - CDec(txtDescuentoPie.Text) + CDec(txtOtrosTributosPie.Text) + CDec(txtOtrosTributos2Pie.Text)
                Else
                    Me.txtTotalPie.Text = CDec(txtNetoPie.Text) + CDec(txtExentoPie.Text) + CDec(txtExento2Pie.Text) + CDec(txtTotalIvaPie.Text) + CDec(txtEspecificoPie.Text) + CDec(txtEspecifico2Pie.Text) + CDec(TxtEspecificoRecuPie.Text) - CDec(txtCredConstPie.Text) - CDec(txtAnticipoPie.Text) - CDec(txtDescuentoPie.Text) - CDec(txtRetImpRentaPie.Text) + CDec(txtOtrosTributosPie.Text) + CDec(txtOtrosTributos2Pie.Text)
                End If

            ElseIf wtipolibro = "Honorarios" Then
                ' Total3 with a plain neto footer is used only when RetIVA is "NO" and the footer
                ' IVA is 0. Otherwise IVA is subtracted: neto 1000, exento 0, IVA 100 gives 900.
                ' The format "N" plus VELTEVIK_DecimalesMoneda, for example "N2", sets the decimal
                ' places.
                If VELTEVIK_Visible_AliasDoc_RetIVA = "NO" And CDec(txtTotalIvaPie.Text) = 0 Then
                    Me.TxtTotal.Text = CDec(IIf(System.DBNull.Value.Equals(dr.Item("Total3")), 0, dr.Item("Total3"))).ToString("N" + VELTEVIK_DecimalesMoneda)
                    Me.txtTotalPie.Text = CDec(txtNetoPie.Text).ToString("N" + VELTEVIK_DecimalesMoneda)
                Else
                    Me.TxtTotal.Text = CDec(IIf(System.DBNull.Value.Equals(dr.Item("Total2")), 0, dr.Item("Total2"))).ToString("N" + VELTEVIK_DecimalesMoneda)
                    Me.txtTotalPie.Text = (CDec(txtNetoPie.Text) + CDec(txtExentoPie.Text) + CDec(TxtEspecificoRecuPie.Text) - CDec(txtTotalIvaPie.Text)).ToString("N" + VELTEVIK_DecimalesMoneda)
                End If
            ElseIf wtipolibro = "Otras compras" Then
                ' For "Otras compras" the footer total is txtSumaPie reformatted, and TxtTotal
                ' comes from Total3 with a Null read as "0".
                Me.TxtTotal.Text = CDec(IIf(System.DBNull.Value.Equals(dr.Item("Total3")), "0", dr.Item("Total3"))).ToString("N" + VELTEVIK_DecimalesMoneda)
                Me.txtTotalPie.Text = CDec(txtSumaPie.Text).ToString("N" + VELTEVIK_DecimalesMoneda)
            End If
        End If
        Finally
        ' The Finally block closes the reader and the connection even when a CDec conversion above
        ' throws on a footer box.
        dr.Close()
        Cierra_Coneccion()
        End Try
        ' Both warning labels show whenever the typed total IVA and the computed IVA differ, and
        ' both are hidden again when they match.
        If CDbl(TxtTotalIva.Text.Trim) <> CDbl(TxtIva.Text.Trim) Then
            LblAvisoIva.Visible = True
            LblAvisoIva2.Visible = True
        Else
            LblAvisoIva.Visible = False
            LblAvisoIva2.Visible = False

        End If

    End Sub

    Private Sub Suma()
        'Procedimiento que suma las lineas del libro de detalle 
        If TxtTipoDigitacion.Text <> "Manual" Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand

            cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_Suma @Cliente,@Empresa,@IdLibroCabeza,@TipoDoc")
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' Suma sums the lines of whatever header VELTEVIK_LlaveActual holds, which is why
            ' Nueva_Linea restores the key before calling it.
            cmd.Parameters.AddWithValue("@IdLibroCabeza", VELTEVIK_LlaveActual)
            cmd.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
            cmd.Connection = Conn
            cmd.ExecuteReader()
            Cierra_Coneccion()
            ' Chequea_Total runs after the stored procedure has updated the sums and after the
            ' connection is released.
            Chequea_Total()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub


End Class
