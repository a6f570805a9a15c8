' Saves, validates, deletes and adds detail lines for one accounting-book header on the form,
' through stored procedures and direct queries on a connection opened with Abre_Coneccion and
' closed with Cierra_Coneccion around each call. ButtonGrabar_Click is the entry point for saving:
' it recalculates totals, rejects closed periods, checks the required fields, the document number
' and the sequence number, confirms the date, then calls Grabar. Grabar signals success through
' wGrabarCompletado, and only on success are the state, approver and note records written and the
' form switched to edit mode. Option Compare Text makes every string comparison here
' case-insensitive, including the "Compras" and "Nuevo" tests.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False when Grabar starts and to True only after the procedure has run and both output
    ''' values are copied back, so ButtonGrabar_Click can tell whether to write the follow-up
    ''' records.
    ''' </summary>
    Private wGrabarCompletado As Boolean

    ''' <summary>
    ''' Sends every header field to the save procedure in one call and copies the returned Id and
    ''' sequence number back into the form. On any exception, the connection is closed and the full
    ''' exception text is shown, and wGrabarCompletado stays False.
    ''' </summary>
    Private Sub Grabar()
        wGrabarCompletado = False
        Try
            Dim cm As SqlCommand
            Dim prm1 As SqlParameter
            Call Abre_Coneccion(False)
            cm = New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            prm1 = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            ' Val turns empty or non-numeric text into 0, and ButtonNuevo_Click puts 0 here for a
            ' new record.
            prm1.Value = Val(TxtIdLibroCabeza.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            prm1.Value = wTipoLibro
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Cliente
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm1.Value = VELTEVIK_Empresa
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@NroCorr", SqlDbType.BigInt)
            prm1.Value = Val(TxtNroCorr.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ano", SqlDbType.Int)
            prm1.Value = Val(TxtAno.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@mes", SqlDbType.Int)
            prm1.Value = Val(TxtMes.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaVence.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            prm1.Value = DTPFEmision.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaPago.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            prm1.Value = TxtFormaPago.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            prm1.Value = ComboTipoDoc.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@NroDoc", SqlDbType.BigInt)
            prm1.Value = Val(TxtNroDoc.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            prm1.Value = DTPFechaDoc.Value
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@totaldoc", SqlDbType.Money)
            ' IIf evaluates both branches, so TxtTotal.Text must convert with CDbl even when 0 is
            ' sent. Total 0 is used only for a "Compras" book while LblAvisoTotal shows a warning;
            ' @total below still receives the typed total.
            prm1.Value = IIf((wTipoLibro = "Compras") And (LblAvisoTotal.Text <> ""), 0, CDbl(TxtTotal.Text))
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@idper", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdPer.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@rut", SqlDbType.VarChar, 30)
            prm1.Value = TxtRut.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            prm1.Value = TxtDescripcion.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            prm1.Value = TxtEstadoCont.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            prm1.Value = TxtEstadoAprobado.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            prm1.Value = TxtTipoDigitacion.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@suma", SqlDbType.Money)
            ' CDbl throws on empty or non-numeric text, unlike Val. A blank amount box therefore
            ' ends in the Catch block and nothing is saved.
            prm1.Value = CDbl(TxtSuma.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@neto", SqlDbType.Money)
            prm1.Value = CDbl(TxtNeto.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@exento", SqlDbType.Money)
            prm1.Value = CDbl(TxtExento.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@iva", SqlDbType.Money)
            prm1.Value = CDbl(TxtIva.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@especifico", SqlDbType.Money)
            prm1.Value = CDbl(TxtEspecifico.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@especificoRecu", SqlDbType.Money)
            prm1.Value = CDbl(TxtEspecificoRecu.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivaret", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaRet.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@total", SqlDbType.Money)
            prm1.Value = CDbl(TxtTotal.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IvaRecuperable", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaRecuperable.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivausocomun", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaUsoComun.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaActivoFijo.Text)
            cm.Parameters.Add(prm1)


            prm1 = New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            prm1.Value = ComboMotivoNorecuperaIva.Text
            cm.Parameters.Add(prm1)

            ' Maps the chosen reason to its code by position in aComboMotivoNorecuperaIVA, giving
            ' 1, 2, 3, 4 and 9. For example, the fifth entry gives 9, not 5. If the text matches
            ' no entry, TxtCodMotivo keeps whatever value it already had.
            If ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(0) Then
                TxtCodMotivo.Text = 1
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(1) Then
                TxtCodMotivo.Text = 2
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(2) Then
                TxtCodMotivo.Text = 3
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(3) Then
                TxtCodMotivo.Text = 4
            ElseIf ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(4) Then
                TxtCodMotivo.Text = 9
            End If

            prm1 = New SqlParameter("@CodMotivo", SqlDbType.Int)
            prm1.Value = Val(TxtCodMotivo.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IvaNRMonto", SqlDbType.Money)
            prm1.Value = CDbl(txtIvaNRMonto.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@CredConstruc", SqlDbType.Money)
            prm1.Value = CDbl(TxtCredConstruc.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@PorcIvaRet", SqlDbType.Money)
            prm1.Value = CDbl(TxtPorcIvaRet.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ConceptoEspecifico", SqlDbType.VarChar, 30)
            prm1.Value = ComboConceptoEspecifico.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ConceptoIvaRet", SqlDbType.VarChar, 30)
            prm1.Value = ComboConceptoIvaRet.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            prm1.Value = Val(TxtIdLibroRef.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            prm1.Value = ComboSupermercado.Text
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@netocom", SqlDbType.Money)
            prm1.Value = CDbl(TxtNetoCom.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@exentocom", SqlDbType.Money)
            prm1.Value = CDbl(TxtExentoCom.Text)
            cm.Parameters.Add(prm1)

            prm1 = New SqlParameter("@ivacom", SqlDbType.Money)
            prm1.Value = CDbl(TxtIvaCom.Text)
            cm.Parameters.Add(prm1)


            ' The procedure returns the saved header's Id and sequence number through these two
            ' output parameters. The Id parameter is kept in its own variable because prm1 is
            ' reused.
            prm1 = New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            prm1.Direction = ParameterDirection.Output
            cm.Parameters.Add(prm1)
            Dim prmIdLibroCabezaAct As SqlParameter = prm1

            prm1 = New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            prm1.Direction = ParameterDirection.Output
            cm.Parameters.Add(prm1)


            Dim dr1 As SqlDataReader
            ' Output parameter values are read only after the command has executed.
            dr1 = cm.ExecuteReader
            Call Cierra_Coneccion()
            TxtIdLibroCabeza.Text = prmIdLibroCabezaAct.Value
            ' prm1 still refers to the last parameter created, @NroCorrAct, so this line copies
            ' the returned sequence number.
            TxtNroCorr.Text = prm1.Value
            wGrabarCompletado = True
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The period checks exit at once, while the field and duplicate checks only clear wGrabar, so
    ''' the user sees every field message in one pass. The date checks run even when wGrabar is
    ''' already False and can still end the click.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Totals are recalculated first so the checks and the save use the current amounts.
        Call Calcula_Totales()
        Dim wGrabar As Boolean
        wGrabar = True

        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If

        If booperiodoLauxiliar = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If
        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe agregar Tipo Documento.")
            wGrabar = False
        End If

        ' The document number is required only while its box is enabled.
        If Val(TxtNroDoc.Text) = 0 And (TxtNroDoc.Enabled = True) Then
            MsgBox("Debe agregar Numero de Documento.")
            wGrabar = False
        End If

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Rut.")
            wGrabar = False
        End If



        ' Runs even for a new record, with the current Id text passed to the procedure.
        If Chequea_NroDoc() = False Then
            MsgBox("Documento ya fue ingresado")
            wGrabar = False
        End If

        ' The sequence number is checked only for a header that already has an Id.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            If Chequea_Correlativo() = False Then
                MsgBox("Numero de correlativo ya existe.")
                wGrabar = False
            End If
        End If

        ' Chequea Fecha
        Dim wfechausar, wFechaSistema As DateTime
        ' Both dates are reduced to the first day of their month so only year and month are
        ' compared. Str puts a leading space before positive numbers, which is part of the parsed
        ' text. For example, with a March period, an April document date gives April 1 greater
        ' than March 1, and the save is refused. A February date only triggers the confirmation
        ' prompt.
        wfechausar = DateTime.Parse("01-" & Str(Month(VELTEVIK_Fecha)) & "-" & Str(Year(VELTEVIK_Fecha)))
        wFechaSistema = DateTime.Parse("01-" & Str(Month(DTPFechaDoc.Text)) & "-" & Str(Year(DTPFechaDoc.Text)))

        If (Year(DTPFechaDoc.Text) <> Year(VELTEVIK_Fecha)) Or (Month(DTPFechaDoc.Text) <> Month(VELTEVIK_Fecha)) Then
            If MsgBox("La fecha de emision no corresponde al Periodo Actual. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If wfechausar < wFechaSistema Then
            MsgBox("Fecha de Emision es mayor al periodo Actual")
            Exit Sub
        End If

        ' This is gated on VELTEVIK_AccionActual, not on MOD_AccionActual, which is used below.
        If VELTEVIK_AccionActual = "Nuevo" Then
            Call Ivas()
        End If

        If wGrabar Then
            ' Chequea_Total runs right before Grabar and does not affect wGrabar.
            Call Chequea_Total()
            Call Grabar()
            If Not wGrabarCompletado Then
                Exit Sub
            End If
            ' For a new record, the state, an empty approver entry and a creation note are written
            ' with the Id that Grabar just put back into TxtIdLibroCabeza. Otherwise, only a
            ' modification note is added.
            If MOD_AccionActual = "Nuevo" Then
                Call Graba_Estados("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Estado", TxtEstadoCont.Text)
                Call Graba_Aprobadores("", "Libro Cont.", Val(TxtIdLibroCabeza.Text), 0)
                Call Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Crea", "Crea " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " NroCorr:" & TxtNroCorr.Text)
            Else
                Call Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modifica", "Modifica " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " NroCorr:" & TxtNroCorr.Text)
            End If
            Call Activa_Campos(3)
            ' Switching to "Editar" sends later saves from this form down the modification branch,
            ' now with the returned Id.
            MOD_AccionActual = "Editar"
        End If


    End Sub

    ''' <summary>
    ''' Returns False when the check procedure yields any row, meaning the document is already
    ''' recorded, and True when it yields none. AddWithValue sends the text boxes as strings, so the
    ''' procedure receives text for the number and Id.
    ''' </summary>
    Private Function Chequea_NroDoc() As Boolean
        Call Abre_Coneccion(False)
        Dim Validad As Boolean
        Dim cn As SqlCommand
        cn = New SqlCommand
        cn.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeanrodoc @cliente,@empresa,@rut,@tipodoc,@nrodoc,@idlibrocabeza")
        cn.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cn.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cn.Parameters.AddWithValue("@rut", TxtRut.Text)
        cn.Parameters.AddWithValue("@tipodoc", ComboTipoDoc.Text)
        cn.Parameters.AddWithValue("@nrodoc", TxtNroDoc.Text)
        cn.Parameters.AddWithValue("@idlibrocabeza", TxtIdLibroCabeza.Text)
        cn.Connection = Conn
        Dim dr As SqlDataReader
        dr = cn.ExecuteReader
        If dr.Read() Then
            Validad = False
        Else
            Validad = True
        End If
        dr.Close()

        Call Cierra_Coneccion()
        Return Validad
    End Function

    ''' <summary>
    ''' Returns False when another header, one whose Id differs from the current one, has the same
    ''' sequence number for the same client, company, year, month and book type. Excluding the
    ''' current Id stops a record from clashing with itself when it is saved again.
    ''' </summary>
    Private Function Chequea_Correlativo() As Boolean
        Call Abre_Coneccion(False)
        Dim Validad As Boolean
        Dim cn As SqlCommand
        cn = New SqlCommand
        cn.CommandText = String.Format("Select 1 from contlibrocabeza where Cliente=@cliente and Empresa=@empresa and Ano=@ano and Mes=@mes and TipoLibro=@tipolibro and IdLibroCabeza<>@idlibrocabeza and NroCorr=@nrocorr")
        cn.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cn.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cn.Parameters.AddWithValue("@ano", TxtAno.Text)
        cn.Parameters.AddWithValue("@mes", TxtMes.Text)
        cn.Parameters.AddWithValue("@tipolibro", wTipoLibro)
        cn.Parameters.AddWithValue("@idlibrocabeza", TxtIdLibroCabeza.Text)
        cn.Parameters.AddWithValue("@nrocorr", TxtNroCorr.Text)
        cn.Connection = Conn
        Dim dr As SqlDataReader
        dr = cn.ExecuteReader
        If dr.Read() Then
            Validad = False
        Else
            Validad = True
        End If
        dr.Close()

        Call Cierra_Coneccion()
        Return Validad
    End Function


    ''' <summary>
    ''' Closed-period checks come first. The Id is then reset to 0 and the mode set to "Nuevo"
    ''' before the fields are initialised, filled and enabled, so the next save is treated as a new
    ''' record.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If booperiodoLauxiliar = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede crear")
            Exit Sub
        End If

        TxtIdLibroCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Editing is refused while the document is centralised (aEstadoCont(1)) or approved
    ''' (aEstadoAprobado(2)). Only when neither applies are the fields enabled with mode 2.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede editar")
            Exit Sub
        End If

        If booperiodoLauxiliar = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If TxtEstadoCont.Text = aEstadoCont(1) Then
            MsgBox("Documento centralizado. Debe eliminar centralizacion para modificar")
        ElseIf TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento aprobado. Debe desaprobar para modificar")
        Else
            Call Activa_Campos(2)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same period, centralised and approved checks as editing, then asks for confirmation
    ''' before calling the delete procedure.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede eliminar")
            Exit Sub
        End If

        If booperiodoLauxiliar = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If TxtEstadoCont.Text = aEstadoCont(1) Then
            MsgBox("Documento centralizado. Debe eliminar centralizacion para eliminar")
        ElseIf TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
        ElseIf MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            Try
                Dim cm As SqlCommand
                Dim prm1 As SqlParameter
                Call Abre_Coneccion(False)
                cm = New SqlCommand("TORVEREX_contlibrocabeza_Eliminar", Conn)
                cm.CommandType = CommandType.StoredProcedure

                prm1 = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
                prm1.Value = Val(TxtIdLibroCabeza.Text)
                cm.Parameters.Add(prm1)
                Dim dr1 As SqlDataReader
                dr1 = cm.ExecuteReader
                Call Cierra_Coneccion()
                ' The deletion note uses the Id and document data still shown on the form. The
                ' form closes only if no exception occurred.
                Call Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Elimina", "Elimina " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " NroCorr:" & TxtNroCorr.Text)
                Me.Close()
            Catch ex As Exception
                Call Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The prompt appears only when the header already has more than ten detail lines. For example,
    ''' with 10 lines no question is asked, and with 11 the user must confirm.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        If Cuenta_lineas() > 10 Then
            If MsgBox("Nueva linea imprimirá nueva hoja. ¿Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Call Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Returns the number of detail lines under the current header Id. A count query always returns
    ''' one row, and the DBNull and no-row branches fall back to 0. The result is set by assigning
    ''' to the function name.
    ''' </summary>
    Private Function Cuenta_lineas() As Integer
        Call Abre_Coneccion(False)
        Dim cn As SqlCommand
        cn = New SqlCommand
        cn.CommandText = String.Format("Select count(idlibrodetalle) total from contlibrodetalle where IdLibroCabeza=@idlibrocabeza")
        cn.Parameters.AddWithValue("@idlibrocabeza", TxtIdLibroCabeza.Text)
        cn.Connection = Conn
        Dim dr As SqlDataReader
        dr = cn.ExecuteReader

        If dr.Read() Then
            Cuenta_lineas = IIf(IsDBNull(dr!Total), 0, dr!Total)
        Else
            Cuenta_lineas = 0
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
End Class
