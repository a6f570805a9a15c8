' Validates the employee record form when the save button is pressed and, only when every check
' passes, hands off to the save routines. The click handler runs its checks in sequence: closed
' period, existing RUT, duplicate record number, required fields, and the pension, health, INP and
' compensation-fund sections. Each of these sections is required when its checkbox is ticked and
' reset to blanks and zeros when it is not. It then checks the cost-centre lookup for
' centralization data, the contract date order and the employee's age. Last, it forces numeric
' boxes to "0" before calling Grabar, GrabarContacto and grabarFiniquito. The two database helpers
' share the connection Conn through Abre_Coneccion and Cierra_Coneccion and each closes its reader
' before releasing it. Because of Option Compare Text, every `=` string test here ignores case, so
' "MEXICO", "mexico" and "Mexico" all match.
Option Compare Text

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every check runs even after an earlier one fails, so one click can raise several message
    ''' boxes in a row. Only the closed-period test returns at once. Fields in unticked sections are
    ''' cleared on every click, even when the save is then refused.
    ''' </summary>
    Private Sub ButtonGrabar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click



        ' Starts True and is set False by any failed check. The save calls at the end run only if
        ' it is still True.
        Dim validacontinuar As Boolean = True


        ' A closed period returns before any field is cleared or coerced, so the form is left
        ' exactly as the user typed it.
        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            validacontinuar = False
            Exit Sub
        End If
        ' Only its Boolean result is used here, and it blocks the save without showing a message
        ' from this method.
        If Chequea_existerut() = False Then
            validacontinuar = False
        End If
        ' Mode 0 excludes the record's own id. Saving an existing record under its unchanged
        ' number is therefore not reported as a duplicate; True means the number is free.
        If chequea_numeroFicha(0) = False Then
            MsgBox("Número de Ficha Ya Existe")
            validacontinuar = False
        End If

        ' Required-field tests compare only with the empty string, so a box holding just spaces
        ' passes.
        If TxtNficha.Text = "" Then
            MsgBox("Número de Ficha no Valida, revisar en Aleta Personal")
            validacontinuar = False
        End If
        If TxtApellido1.Text = "" Then
            MsgBox("Debe llenar Apellido Paterno , revisar en Aleta Personal")
            validacontinuar = False
        End If
        If TxtApellido2.Text = "" Then
            MsgBox("Debe llenar Apellido Materno , revisar en Aleta Personal")
            validacontinuar = False
        End If
        If TxtNombres.Text = "" Then
            MsgBox("Debe llenar Nombres , revisar en Aleta Personal")
            validacontinuar = False
        End If
        If ComboNacionalidad.Text = "" Then
            MsgBox("debe llenar Nacionalidad, revisar en Aleta Personal")
            validacontinuar = False
        End If
        If ComboEcivil.Text = "" Then
            MsgBox("Debe llenar Estado Civil, revisar en Aleta Personal")
            validacontinuar = False
        End If
        If ComboSexo.Text = "" Then
            MsgBox("Debe llenar Sexo, revisar en Aleta Personal")
            validacontinuar = False
        End If
        If TxtCresultado.Text = "" Then
            MsgBox("Debe llenar Centro de Resultado, revisar en Aleta Personal")
            validacontinuar = False
        End If

        ' The position is mandatory for one client code only. For any other client the check is
        ' skipped.
        If VELTEVIK_Cliente = "ALVOTOR" And TxtCargo1.Text = "" Then
            MsgBox("Debe llenar Cargo")
            validacontinuar = False
        End If

        If ComboFormapagorem.Text = "" Then
            MsgBox("debe llenar Forma de Pago, revisar en Aleta Forma de Pago")
            validacontinuar = False
        End If

        If TxtCelular.Text = "" Then
            MsgBox("Debe llenar Celular, revisar en Aleta Personal")
            validacontinuar = False
        End If

        If TxtEmail.Text = "" Then
            MsgBox("Debe llenar Email, revisar en Aleta Personal")
            validacontinuar = False
        End If


        ' The regular pension and the voluntary non-pension contribution are kept exclusive.
        ' Ticking the box wipes the voluntary fields and requires the pension ones, while
        ' unticking it resets every pension field.
        If CheckBoxCAFP.Checked = True Then
            txtafpvol.Text = ""
            txtcodafpvol.Text = ""
            txtcodafpprevvol.Text = ""
            ' Assigning the integer 0 to Text stores the string "0" through implicit conversion.
            ' The same applies to every `.Text = 0` in this method.
            txtcotvolnoafp.Text = 0
            If TxtAFP.Text = "" Then
                MsgBox("Debe llenar AFP, revisar en Aleta Previsión")
                validacontinuar = False
            End If
            If TxtCodAfpPrevired.Text = "" Then
                MsgBox("Debe llenar Cod.PreviRed AFP, revisar en Aleta Previsión")
                validacontinuar = False
            End If

            If TxtPorcFondoAFP.Text = "" Then
                MsgBox("Debe llenar AFP, revisar en Aleta Previsión")
                validacontinuar = False
            End If

        Else
            TxtAFP.Text = ""
            TxtCodAfp.Text = ""
            TxtCodAfpPrevired.Text = ""
            TxtCodAfp.Text = ""
            TxtPorcFondoAFP.Text = 0
            TxtPorcAdicAFP.Text = 0
            TxtPorcCotVol.Text = 0
            TxtPesosCotVol.Text = 0
            TxtUFCotVol.Text = 0
            TxtPorcCotVolAFP.Text = 0
        End If


        ' Mexico skips the health block entirely. Peru requires only the health provider name, and
        ' other countries also need its code and a positive contribution amount.
        If VELTEVIK_Pais = "Mexico" Then
        Else
            If CheckBoxCIsapre.Checked = True Then

                If TxtIsapre.Text = "" Then
                    MsgBox("Debe llenar Isapre, revisar en Aleta Previsión")
                    validacontinuar = False
                End If
                If VELTEVIK_Pais = "Peru" Then
                Else
                    If TxtIsapre.Text = "" Then
                        MsgBox("Debe llenar Isapre, revisar en Aleta Previsión")
                        validacontinuar = False
                    End If
                    If TxtCodIsaprePrev.Text = "" Then
                        MsgBox("Debe llenar Cod.Previred Isapre, revisar en Aleta Previsión")
                        validacontinuar = False
                    End If
                    ' At least one amount must be positive: 7 + 0 + 0 passes, while 0 + 0 + 0
                    ' fails. A blank or non-numeric box counts as 0 here, because this runs before
                    ' the IsNumeric pass further down.
                    If NumeroOCero(TxtPorcIsapre.Text) + NumeroOCero(TxtPesosIsapre.Text) + NumeroOCero(TxtUFIsapre.Text) <= 0 Then
                        MsgBox("Debe llenar Valor a cotizar en Isapre, revisar en  Aleta Previsión")
                        validacontinuar = False
                    End If
                End If

            Else
                TxtIsapre.Text = ""
                TxtCodIsaprePrev.Text = ""
                TxtCodIsapre.Text = ""
                TxtPorcIsapre.Text = 0
                TxtPesosIsapre.Text = 0
                TxtUFIsapre.Text = 0
            End If
        End If

        ' This IMSS prompt is informational only. It does not touch validacontinuar, so the save
        ' still proceeds with the code empty.
        If VELTEVIK_Pais = "Mexico" Then
            If TxtCodIsapre.Text = "" Then
                MsgBox("Debe completar código IMSS", vbInformation)

            End If
        End If


        ' For Peru both the INP block and the compensation-fund block below are skipped, and their
        ' fields are left as entered.
        If VELTEVIK_Pais = "Peru" Then

        Else
            If CheckBoxCINP.Checked = True Then

                ' NumeroOCero turns a blank or non-numeric rate into 0, so either one fails this
                ' test the same as an explicit zero.
                If NumeroOCero(TxtPorcCotINP.Text) = 0 Then
                    MsgBox("Debe llenar % Cotización IPS, revisar en Aleta Previsión")
                    validacontinuar = False
                End If
                ' Matches "SI" in any case. Any other answer clears both unemployment-insurance
                ' pension fields, so no stale provider is saved with them.
                If ComboDerechoSegCesantia.Text = "SI" Then
                    If txtcodafpsc.Text = "" Then
                        MsgBox("Debe llenar Cod.Previred AFP a pagar Seguro de Cesantía, revisar en Aleta Previsión")
                        validacontinuar = False
                    End If
                    If txtafpsc.Text = "" Then
                        MsgBox("Debe llenar Nombre AFP a Pagar Seguro de Cesantía, revisar en Aleta Previsión")
                        validacontinuar = False
                    End If
                Else
                    txtcodafpsc.Clear()
                    txtafpsc.Clear()

                End If
            Else
                TxtPorcCotINP.Text = 0
                TxtCodExCaja.Text = ""
                TxtCodRegImpo.Text = ""
                TxtCotVolInp.Text = "0"
                txtcodafpsc.Clear()
                txtafpsc.Clear()
            End If
        End If
        If VELTEVIK_Pais = "Peru" Then

        Else
            If CheckBoxCCajaComp.Checked = True Then
                If TxtCajaComp.Text = "" Then
                    MsgBox("Debe llenar Nombre de Caja Compensacion, revisar en Aleta Previsión")
                    validacontinuar = False
                End If
                If TxtCodCajaPrev.Text = "" Then
                    MsgBox("Debe llenar Cod.Previred de Caja Compensacion, revisar en Aleta Previsión")
                    validacontinuar = False
                End If
            Else
                TxtCajaComp.Text = ""
                TxtCodCajaPrev.Text = ""
                TxtCodCaja.Text = 0
            End If
        End If


        ' chequeacrobra also fills TxtObra as a side effect. When the cost centre has a site, the
        ' centralization data is cleared if chk_tratero is ticked and otherwise requires Recurso
        ' and Factor. When there is no site, the checkbox is unticked and everything is cleared.
        If chequeacrobra() = True Then
            If chk_tratero.Checked = True Then
                TxtArea.Text = ""
                TxtNombreAreaAct.Text = ""
                TxtPartida.Text = ""
                TxtNombrePartidaAct.Text = ""
                TxtIdAnalisis.Text = ""
                TxtIdRec.Text = ""
                TxtRecurso.Text = ""
                txtunidadrec.Text = ""
                txtfactor.Text = ""
                cb_utiempo.Text = ""
            Else
                If TxtRecurso.Text = "" Then
                    MsgBox("Debe llenar Recurso, revisar en Aleta Centralización")
                    validacontinuar = False
                End If
                If txtfactor.Text = "" Then
                    MsgBox("Debe llenar Factor, revisar en Aleta Centralización")
                    validacontinuar = False
                End If
            End If
        Else
            chk_tratero.Checked = False
            TxtArea.Text = ""
            TxtNombreAreaAct.Text = ""
            TxtPartida.Text = ""
            TxtNombrePartidaAct.Text = ""
            TxtIdAnalisis.Text = ""
            TxtIdRec.Text = ""
            TxtRecurso.Text = ""
            txtunidadrec.Text = ""
            txtfactor.Text = ""
            cb_utiempo.Text = ""
        End If


        ' These compare the full DateTimePicker values, time of day included. Two pickers on the
        ' same day can still differ if their times differ.
        If DTPFInicioContra.Value > DTPFContratoVig.Value Then
            MsgBox("Fecha de Inicio de contrato no pude ser mayor que Fecha de contrato vigente, revisar en Ficha Contratos.")
            validacontinuar = False
        End If

        If DTPFIngreso.Value < DTPFInicioContra.Value Then
            MsgBox("Fecha de Ingreso no pude ser menor que Fecha de Inicio de contrato, revisar en Ficha Contratos.")
            validacontinuar = False
        End If

        If DtpAporSustDesde.Value > DtpAporSustHasta.Value Then
            MsgBox("Fecha de Inicio de Aporte sustituto convenido no pude ser mayor que Fecha de Término, revisar en Ficha Renta Sustituta.")
            validacontinuar = False
        End If

        ' DateDiff with Year counts calendar-year boundaries crossed, not completed birthdays.
        ' Someone born on the last day of a year is counted as 18 on the first day of the year
        ' eighteen years later, although they are 17 then. Math.Abs makes the argument order
        ' irrelevant. The result only sets ComboMayorEdad and warns; it never blocks the save.
        If Math.Abs(DateDiff(DateInterval.Year, VELTEVIK_Fecha, DTPFNacimiento.Value)) < 18 Then
            ComboMayorEdad.Text = "No"
            MsgBox("Atencion. Empleado menor de edad.")
        Else
            ComboMayorEdad.Text = "Si"
        End If

        ' Numeric coercion runs after all validation, so a blank or non-numeric box becomes "0"
        ' whether or not the save goes ahead. The earlier amount checks therefore rely on
        ' NumeroOCero rather than on these values.
        If IsNumeric(TxtPorcFondoAFP.Text) = False Then
            TxtPorcFondoAFP.Text = 0
        End If
        If IsNumeric(TxtPorcAdicAFP.Text) = False Then
            TxtPorcAdicAFP.Text = 0
        End If
        If IsNumeric(TxtPorcCotVolAFP.Text) = False Then
            TxtPorcCotVolAFP.Text = 0
        End If

        If IsNumeric(TxtPorcCotINP.Text) = False Then
            TxtPorcCotINP.Text = 0
        End If

        If IsNumeric(TxtPorcIsapre.Text) = False Then
            TxtPorcIsapre.Text = 0
        End If
        If IsNumeric(TxtPesosIsapre.Text) = False Then
            TxtPesosIsapre.Text = 0
        End If

        If IsNumeric(TxtUFIsapre.Text) = False Then
            TxtUFIsapre.Text = 0
        End If

        If IsNumeric(TxtPorcLey18566.Text) = False Then
            TxtPorcLey18566.Text = 0
        End If

        If IsNumeric(TxtPesosLey18566.Text) = False Then
            TxtPesosLey18566.Text = 0
        End If

        If IsNumeric(TxtCotVolInp.Text) = False Then
            TxtCotVolInp.Text = 0
        End If
        If IsNumeric(TxtAporSustTasa.Text) = False Then
            TxtAporSustTasa.Text = 0
        End If

        If IsNumeric(TxtNumContratoAPVIndiv.Text) = False Then
            TxtNumContratoAPVIndiv.Text = 0
        End If
        If IsNumeric(TxtMontoAPVIndiv.Text) = False Then
            TxtMontoAPVIndiv.Text = 0
        End If
        If IsNumeric(TxtMontoAPVUFIndiv.Text) = False Then
            TxtMontoAPVUFIndiv.Text = 0
        End If

        If IsNumeric(TxtMontoAPVPorcIndiv.Text) = False Then
            TxtMontoAPVPorcIndiv.Text = 0
        End If
        If IsNumeric(TxtNumContratoAPVColecTraba.Text) = False Then
            TxtNumContratoAPVColecTraba.Text = 0
        End If


        If IsNumeric(TxtMontoAPVColecTraba.Text) = False Then
            TxtMontoAPVColecTraba.Text = 0
        End If
        If IsNumeric(TxtMontoAPVPorcColecTraba.Text) = False Then
            TxtMontoAPVPorcColecTraba.Text = 0
        End If

        If IsNumeric(TxtNumContratoAPVColecEmp.Text) = False Then
            TxtNumContratoAPVColecEmp.Text = 0
        End If
        If IsNumeric(TxtMontoAPVColecEmp.Text) = False Then
            TxtMontoAPVColecEmp.Text = 0
        End If

        If IsNumeric(txtMontoAPVUFColecEmp.Text) = False Then
            txtMontoAPVUFColecEmp.Text = 0
        End If

        If IsNumeric(TxtMontoAPVPorcColecEmp.Text) = False Then
            TxtMontoAPVPorcColecEmp.Text = 0
        End If

        If IsNumeric(TxtNumContratoAPVDepConv.Text) = False Then
            TxtNumContratoAPVDepConv.Text = 0
        End If
        If IsNumeric(TxtMontoAPVDepConv.Text) = False Then
            TxtMontoAPVDepConv.Text = 0
        End If

        If IsNumeric(TxtMontoAPVUFDepConv.Text) = False Then
            TxtMontoAPVUFDepConv.Text = 0
        End If

        If IsNumeric(TxtMontoAPVPorcDepConv.Text) = False Then
            TxtMontoAPVPorcDepConv.Text = 0
        End If
        If IsNumeric(TxtNumContratoAPVIndiv2.Text) = False Then
            TxtNumContratoAPVIndiv2.Text = 0
        End If


        If IsNumeric(TxtMontoAPVIndiv2.Text) = False Then
            TxtMontoAPVIndiv2.Text = 0
        End If
        If IsNumeric(TxtMontoAPVUFIndiv2.Text) = False Then
            TxtMontoAPVUFIndiv2.Text = 0
        End If

        If IsNumeric(TxtMontoAPVPorcIndiv2.Text) = False Then
            TxtMontoAPVPorcIndiv2.Text = 0
        End If
        ' When centralization is required, Factor has already been checked as non-empty. A
        ' non-numeric factor still passes that check and is turned into 0 here.
        If IsNumeric(txtfactor.Text) = False Then
            txtfactor.Text = 0
        End If


        ' The three save routines run in this fixed order and only when no check failed; otherwise
        ' none of them runs.
        If validacontinuar = True Then
            Grabar()
            GrabarContacto()
            grabarFiniquito()

        End If


    End Sub

    ''' <summary>
    ''' Converts text to a number for the sum and zero checks without raising an error: "7" gives 7,
    ''' while "" or "abc" gives 0. IsNumeric and CDbl both follow the current culture's number
    ''' format.
    ''' </summary>
    Private Function NumeroOCero(ByVal texto As String) As Double
        If IsNumeric(texto) Then
            Return CDbl(texto)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns True when the cost centre in TxtCresultado has a site row for the current client and
    ''' company. It copies the first row's Obra into TxtObra, with a null becoming "". When there is
    ''' no row, TxtObra is left unchanged.
    ''' </summary>
    Private Function chequeacrobra() As Boolean
        Abre_Coneccion(False)
        Dim retorno As Boolean

        Dim consulta As New SqlClient.SqlCommand
        consulta.CommandText = "select obra from mobras where Cliente=@Cliente and Empresa=@Empresa and Cresultado=@Cresultado"
        consulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        consulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        consulta.Parameters.AddWithValue("@Cresultado", TxtCresultado.Text)
        consulta.Connection = Conn

        Dim Lector As SqlClient.SqlDataReader

        Lector = consulta.ExecuteReader
        If Lector.Read = True Then
            retorno = True


            ' The DBNull test keeps a database null from being written into the textbox. IIf
            ' evaluates both branches, which is harmless here because reading the item does not
            ' throw.
            TxtObra.Text = IIf(DBNull.Value.Equals(Lector.Item("Obra")) = True, "", Lector.Item("Obra"))

        Else
            retorno = False
        End If
        Lector.Close()
        Cierra_Coneccion()
        Return retorno

    End Function
    ''' <summary>
    ''' Returns True when no record in the same client, company, cost centre, month and year uses
    ''' the number in TxtNficha. Mode 0 ignores the row whose id is Xidficha, and Val turns a blank
    ''' or non-numeric id into 0. Any other mode counts every row, and Mes and Ano are sent as the
    ''' raw control text.
    ''' </summary>
    Private Function chequea_numeroFicha(ByVal modo As Integer) As Boolean

        Abre_Coneccion(False)
        Dim Retorno As Boolean = False
        Dim Consulta As New SqlClient.SqlCommand
        If modo = 0 Then
            Consulta.CommandText = "select idficha from RemFicha where Cliente=@Cliente and Empresa=@Empresa and CResultado=@CResultado and NFicha=@NFicha and Idficha <>@Idficha and Mes=@Mes and Ano=@Ano"
            Consulta.Parameters.AddWithValue("@Idficha", Val(Xidficha))
        Else
            Consulta.CommandText = "select idficha from RemFicha where Cliente=@Cliente and Empresa=@Empresa and CResultado=@CResultado and NFicha=@NFicha  and Mes=@Mes and Ano=@Ano"
        End If
        Consulta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Consulta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Consulta.Parameters.AddWithValue("@CResultado", TxtCresultado.Text)
        Consulta.Parameters.AddWithValue("@NFicha", TxtNficha.Text)
        Consulta.Parameters.AddWithValue("@Mes", ComboMes.Text)
        Consulta.Parameters.AddWithValue("@Ano", TxtAno.Text)
        Consulta.Connection = Conn

        Dim Lector As SqlClient.SqlDataReader

        Lector = Consulta.ExecuteReader
        If Lector.Read = True Then
            Retorno = False

        Else
            Retorno = True
        End If
        Lector.Close()
        Cierra_Coneccion()
        Return Retorno

    End Function

    ''' <summary>
    ''' Opens FormBGlosas as a modal picker that communicates only through shared globals. It clears
    ''' the result variable, sets the list key by country and the action to "Seleccionar", then
    ''' copies the result back once the dialog closes. Whatever the dialog leaves in
    ''' VELTEVIK_varstr1, including the cleared value, replaces TxtEstudios.
    ''' </summary>
    Private Sub ButtonAyudaEstudios_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEstudios.Click

        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""

        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            VELTEVIK_LlaveActual = 24

        Else
            VELTEVIK_LlaveActual = 55
        End If

        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtEstudios.Text = VELTEVIK_varstr1


    End Sub

    ''' <summary>
    ''' Delegates to Activa_Campos with mode 2 and does nothing else.
    ''' </summary>
    Private Sub ButtonEditar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Activa_Campos(2)


    End Sub



    ''' <summary>
    ''' PanelFPago2 is shown for all five listed options, PanelPago4 only for the third and
    ''' PanelPago3 only for the fifth. Text matching none of them leaves all three panels as they
    ''' were.
    ''' </summary>
    Private Sub ComboFormapagorem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFormapagorem.TextChanged

        If ComboFormapagorem.Text = aformapagorem(0) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False
        ElseIf ComboFormapagorem.Text = aformapagorem(1) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False
        ElseIf ComboFormapagorem.Text = aformapagorem(2) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = True
        ElseIf ComboFormapagorem.Text = aformapagorem(3) Then
            PanelPago3.Visible = False
            PanelFPago2.Visible = True
            PanelPago4.Visible = False

        ElseIf ComboFormapagorem.Text = aformapagorem(4) Then
            PanelPago3.Visible = True
            PanelFPago2.Visible = True
            PanelPago4.Visible = False

        End If
    End Sub

    Private Sub CheckBoxCCotVolAFP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCCotVolAFP.TextChanged

    End Sub
End Class
