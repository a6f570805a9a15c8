' Saves one worker record edited on this form. It calls the stored procedure
' TORVEREX_RemFicha_Grabar with many input parameters, each read from a form control or field,
' plus one output parameter. Control runs in a single pass: Abre_Coneccion, build the command on
' Conn, execute it, Cierra_Coneccion, store the returned identifier in Xidficha, then call
' Activa_Campos(3). Xidficha is both sent as @idficha and overwritten from @IdfichaAct, so each
' later call sends the identifier the previous save returned. Any exception anywhere in the pass
' ends it in a message box, and the remaining steps are skipped.
Imports System.Data.SqlClient
Partial Public Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grabar takes no arguments and returns nothing. Its inputs are the current control values
    ''' plus the fields VELTEVIK_Cliente, VELTEVIK_Empresa and Xidficha, and its result is the new
    ''' value of Xidficha. Numeric text goes through two different conversions. Val never throws and
    ''' yields 0 for empty or non-numeric text. CDbl throws on such text and so aborts the whole
    ''' save.
    ''' </summary>
    Private Sub Grabar()
        Try
            ' Abre_Coneccion is called before any command is built or run, and Cierra_Coneccion
            ' only after the procedure has executed; the command itself is bound to Conn.
            Abre_Coneccion(False)

            ' One SqlParameter variable is reused for every parameter. Each New replaces the
            ' reference, while the previous object stays in Comm.Parameters. This matters at the
            ' end, where the variable still points at the last one created, the output parameter.
            Dim Comm As SqlCommand
            Dim Parameter As SqlParameter
            ' With CommandType.StoredProcedure the text is a procedure name and SqlClient passes
            ' parameters by name. The order in which they are added below need not match the
            ' procedure's declaration, but every name added must be one the procedure declares.
            Comm = New SqlCommand("TORVEREX_RemFicha_Grabar", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            ' For VarChar parameters the Size given caps how much text is sent: here 10 characters
            ' for the client value, and a longer string is cut to that length rather than
            ' rejected.
            Parameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ' VELTEVIK_Cliente and VELTEVIK_Empresa are not set in this method, so they must
            ' already hold their values before Grabar is called.
            Parameter.Value = VELTEVIK_Cliente
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Parameter.Value = VELTEVIK_Empresa
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@idficha", SqlDbType.BigInt)
            ' Xidficha is sent unchanged here and is replaced after execution by the value of
            ' @IdfichaAct.
            Parameter.Value = Xidficha
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@IdPer", SqlDbType.BigInt)
            ' Val reads the leading digits of the text and returns 0 when there are none. An empty
            ' box sends 0, and "123abc" sends 123 instead of failing.
            Parameter.Value = Val(TxtIdPer.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            ' Text boxes are sent as they stand, with no trimming or checks, so a blank box sends
            ' an empty string rather than NULL.
            Parameter.Value = TxtNficha.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Rut", SqlDbType.VarChar, 30)
            Parameter.Value = TxtRut.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
            Parameter.Value = TxtNombre.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Mes", SqlDbType.Int)
            ' The month goes through Val, so only combo text that starts with digits yields a
            ' number. "3" sends 3, while text with no leading digits sends 0.
            Parameter.Value = Val(ComboMes.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Ano", SqlDbType.Int)
            Parameter.Value = Val(TxtAno.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Apellido1", SqlDbType.VarChar, 20)
            Parameter.Value = TxtApellido1.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Apellido2", SqlDbType.VarChar, 20)
            Parameter.Value = TxtApellido2.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Nombres", SqlDbType.VarChar, 25)
            Parameter.Value = TxtNombres.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FNacimiento", SqlDbType.DateTime)
            ' DateTimePicker.Value is always a DateTime, so every date parameter in this method
            ' carries a date and none is sent as NULL, even when the picker was left untouched.
            Parameter.Value = DTPFNacimiento.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Nacionalidad", SqlDbType.VarChar, 20)
            ' Combo boxes contribute their displayed Text, not a selected index or item object.
            ' Whatever text the combo shows is sent, cut to 20 characters.
            Parameter.Value = ComboNacionalidad.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Pais", SqlDbType.VarChar, 20)
            Parameter.Value = txtPais.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Estudios", SqlDbType.VarChar, 20)
            Parameter.Value = TxtEstudios.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@ECivil", SqlDbType.VarChar, 20)
            Parameter.Value = ComboEcivil.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Sexo", SqlDbType.VarChar, 20)
            Parameter.Value = ComboSexo.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@SMilitar", SqlDbType.VarChar, 20)
            Parameter.Value = ComboSmilitar.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            Parameter.Value = ComboEstado.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FPago", SqlDbType.VarChar, 20)
            Parameter.Value = ComboFPago.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@ValeVista", SqlDbType.VarChar, 30)
            Parameter.Value = TxtValeVista.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Banco", SqlDbType.VarChar, 20)
            Parameter.Value = TxtBanco.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Sucursal", SqlDbType.VarChar, 20)
            Parameter.Value = TxtSucursal.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NCuenta", SqlDbType.VarChar, 20)
            Parameter.Value = TxtNCuenta.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AFP", SqlDbType.VarChar, 50)
            Parameter.Value = TxtAFP.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcFondoAFP", SqlDbType.Money)
            ' CDbl parses with the current culture and throws on empty or non-numeric text. A
            ' blank percentage box therefore stops the save here, before the procedure runs, and
            ' the Catch block reports it.
            Parameter.Value = CDbl(TxtPorcFondoAFP.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcAdicAFP", SqlDbType.Money)
            Parameter.Value = CDbl(TxtPorcAdicAFP.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CCotVolAFP", SqlDbType.VarChar, 2)
            ' Each checkbox flag becomes the two-letter text "Si" or "No", which fits the VarChar
            ' size of 2.
            If CheckBoxCCotVolAFP.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MonedaCotVolAFP", SqlDbType.VarChar, 20)
            Parameter.Value = ComboMonedaCotVolAFP.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcCotVolAFP", SqlDbType.Money)
            ' The same CDbl rule applies even when the related checkbox above is cleared: the box
            ' must still hold a parsable number or the save fails.
            Parameter.Value = CDbl(TxtPorcCotVolAFP.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CINP", SqlDbType.VarChar, 2)
            If CheckBoxCINP.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcCotINP", SqlDbType.Money)
            Parameter.Value = CDbl(TxtPorcCotINP.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodExCaja", SqlDbType.VarChar, 20)
            Parameter.Value = TxtCodExCaja.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodRegImpo", SqlDbType.VarChar, 20)
            Parameter.Value = TxtCodRegImpo.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CIsapre", SqlDbType.VarChar, 2)
            If CheckBoxCIsapre.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Isapre", SqlDbType.VarChar, 20)
            Parameter.Value = TxtIsapre.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcIsapre", SqlDbType.Money)
            ' The three Isapre amounts are converted separately. All three boxes need numeric
            ' text, and any one that fails abandons the whole command.
            Parameter.Value = CDbl(TxtPorcIsapre.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PesosIsapre", SqlDbType.Money)
            Parameter.Value = CDbl(TxtPesosIsapre.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@UFIsapre", SqlDbType.Money)
            Parameter.Value = CDbl(TxtUFIsapre.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CLey18566", SqlDbType.VarChar, 2)
            If CheckBoxCLey18566.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcLey18566", SqlDbType.Money)
            Parameter.Value = CDbl(TxtPorcLey18566.Text)
            ' Both Ley18566 amounts use CDbl, so they fail on blanks just like the Isapre and AFP
            ' values.
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PesosLey18566", SqlDbType.Money)
            Parameter.Value = CDbl(TxtPesosLey18566.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CCajaComp", SqlDbType.VarChar, 2)
            If CheckBoxCCajaComp.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CajaComp", SqlDbType.VarChar, 20)
            Parameter.Value = TxtCajaComp.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            Parameter.Value = TxtObra.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Labor", SqlDbType.VarChar, 30)
            Parameter.Value = TxtLabor.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Cargo1", SqlDbType.VarChar, 50)
            Parameter.Value = TxtCargo1.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Area", SqlDbType.VarChar, 50)
            Parameter.Value = TxtArea.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Partida", SqlDbType.VarChar, 50)
            Parameter.Value = TxtPartida.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Recurso", SqlDbType.VarChar, 50)
            Parameter.Value = TxtRecurso.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoDeposito", SqlDbType.VarChar, 50)
            Parameter.Value = ComboTipoDeposito.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Formapagorem", SqlDbType.VarChar, 50)
            Parameter.Value = ComboFormapagorem.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@ValeVista1", SqlDbType.VarChar, 30)
            Parameter.Value = ComboValeVista1.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoCuenta", SqlDbType.VarChar, 30)
            Parameter.Value = TxtTipoCuenta.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodINE", SqlDbType.VarChar, 30)
            Parameter.Value = TxtCodINE.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoMO", SqlDbType.VarChar, 50)
            Parameter.Value = TxtTipoMO.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumTarjeta", SqlDbType.VarChar, 30)
            Parameter.Value = TxtNumTarjeta.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FichaPrivada", SqlDbType.VarChar, 2)
            Parameter.Value = ComboFichaPrivada.Text
            ' Unlike the checkbox flags, this yes/no-sized field takes the combo's text directly,
            ' and only its first two characters are sent.
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FIVaca", SqlDbType.DateTime)
            Parameter.Value = DtpFIVaca.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AnoOEmp", SqlDbType.Int)
            ' Year counts go through Val, so a blank box sends 0 instead of raising an error.
            Parameter.Value = Val(TxtAnoOEmp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@VacProg", SqlDbType.DateTime)
            Parameter.Value = DtpVacProg.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@DiasVaca", SqlDbType.Int)
            ' @DiasVaca and the later @DiasVacaCorre are both read from TxtDiasVacaCorre, so the
            ' procedure receives the same number in both.
            Parameter.Value = Val(TxtDiasVacaCorre.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FIngreso", SqlDbType.DateTime)
            Parameter.Value = DTPFIngreso.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FTermContrato", SqlDbType.DateTime)
            Parameter.Value = DTPFTermContrato.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FContratoVig", SqlDbType.DateTime)
            Parameter.Value = DTPFContratoVig.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FInicioContra", SqlDbType.DateTime)
            Parameter.Value = DTPFInicioContra.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CertSueldo", SqlDbType.VarChar, 2)
            ' txtCertSueldo, TxtCertHono and TxtCerHonSA expose Checked, so they are read here
            ' like checkboxes and give "Si" or "No".
            If txtCertSueldo.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CertHono", SqlDbType.VarChar, 2)
            If TxtCertHono.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CerHonSA", SqlDbType.VarChar, 2)
            ' Here the parameter is added before its value is set. The collection holds a
            ' reference to the same object, so the value assigned just below is still the one
            ' sent.
            Comm.Parameters.Add(Parameter)
            If TxtCerHonSA.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If

            Parameter = New SqlParameter("@CAFP", SqlDbType.VarChar, 2)
            If CheckBoxCAFP.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NombreAreaAct", SqlDbType.VarChar, 50)
            Parameter.Value = TxtNombreAreaAct.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NombrePartidaAct", SqlDbType.VarChar, 50)
            Parameter.Value = TxtNombrePartidaAct.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            Parameter.Value = TxtIdRec.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoTrabajador", SqlDbType.VarChar, 25)
            Parameter.Value = ComboTipoTrabajador.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodAfp", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodAfp.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodAfpPrevired", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodAfpPrevired.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIsapre", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodIsapre.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIsaprePrev", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodIsaprePrev.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodCaja", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodCaja.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodCajaPrev", SqlDbType.VarChar, 10)
            Parameter.Value = TxtCodCajaPrev.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NombrePTP", SqlDbType.VarChar, 40)
            Parameter.Value = txtNombrePTP.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PorcenPTP", SqlDbType.VarChar, 40)
            ' @PorcenPTP is passed as text without numeric conversion, so any content of the box
            ' is sent as is, up to 40 characters.
            Parameter.Value = txtPorcenPTP.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AfiliadoVoluntario", SqlDbType.VarChar, 2)
            Parameter.Value = ComboAfiliadoVoluntario.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumFun", SqlDbType.VarChar, 16)
            Parameter.Value = txtNumFun.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@RutPagadorSub", SqlDbType.VarChar, 10)
            Parameter.Value = TxtRutPagadorSub.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@PagadorSubsidio", SqlDbType.VarChar, 50)
            Parameter.Value = TxtPagadorSubsidio.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoPlazoContrato", SqlDbType.VarChar, 10)
            Parameter.Value = ComboTipoPlazoContrato.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Cresultado", SqlDbType.VarChar, 20)
            Parameter.Value = TxtCresultado.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@DerechoSegCesantia", SqlDbType.VarChar, 2)
            Parameter.Value = ComboDerechoSegCesantia.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CotVolInp", SqlDbType.Money)
            Parameter.Value = CDbl(TxtCotVolInp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AporSustTasa", SqlDbType.Money)
            Parameter.Value = CDbl(TxtAporSustTasa.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AporSustNumPer", SqlDbType.Int)
            ' Val rather than CDbl is used here, so an empty count box sends 0 instead of failing.
            Parameter.Value = Val(TxtAporSustNumPer.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AporSustDesde", SqlDbType.DateTime)
            Parameter.Value = DtpAporSustDesde.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@AporSustHasta", SqlDbType.DateTime)
            Parameter.Value = DtpAporSustHasta.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TramoAsigFam", SqlDbType.VarChar, 1)
            ' With a size of 1, only the first character of the combo text reaches the procedure.
            Parameter.Value = ComboTramoAsigFam.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MayorEdad", SqlDbType.VarChar, 2)
            Parameter.Value = ComboMayorEdad.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@ContratoAdicional", SqlDbType.VarChar, 2)
            Parameter.Value = ComboContratoAdicional.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CentralizaGeneral", SqlDbType.VarChar, 20)
            Parameter.Value = ComboCentralizaGeneral.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TrabajadorJoven", SqlDbType.VarChar, 2)
            Parameter.Value = ComboTrabajadorJoven.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@IngresoVacaciones", SqlDbType.DateTime)
            Parameter.Value = DtpIngresoVacaciones.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FhastaVacaciones", SqlDbType.DateTime)
            Parameter.Value = DtpFhastaVacaciones.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@DiasCorridoVaca", SqlDbType.BigInt)
            ' The four day counts go through Val, so any blank box becomes 0 rather than stopping
            ' the save.
            Parameter.Value = Val(TxtDiasCorridoVaca.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@DiasVacaCorre", SqlDbType.BigInt)
            Parameter.Value = Val(TxtDiasVacaCorre.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@DiasVacaTomados", SqlDbType.BigInt)
            Parameter.Value = Val(TxtDiasVacaTomados.Text)
            Comm.Parameters.Add(Parameter)


            Parameter = New SqlParameter("@SaldoDiasVaca", SqlDbType.BigInt)
            Parameter.Value = Val(TxtSaldoDiasVaca.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@EsContratoAdicional", SqlDbType.VarChar, 2)
            Parameter.Value = ComboBoxEsContratoAdicional.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@IdSucursal", SqlDbType.BigInt)
            ' The branch identifier is parsed with Val, so a blank box sends 0 as the BigInt
            ' value.
            Parameter.Value = Val(txtIdSucursal.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@totalcargas", SqlDbType.BigInt)
            Parameter.Value = Val(TxtTotalCargas.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@InstitucionAPVIndiv", SqlDbType.VarChar, 50)
            Parameter.Value = TxtInstitucionAPVIndiv.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIntsAPVIndiv", SqlDbType.VarChar, 3)
            Parameter.Value = TxtCodIntsAPVIndiv.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumContratoAPVIndiv", SqlDbType.Money)
            ' The APV contract number is sent as Money through CDbl, so it must be numeric or the
            ' save stops. Leading zeros are lost: "00123" arrives as 123.
            Parameter.Value = CDbl(TxtNumContratoAPVIndiv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FormaPagoAPVIndiv", SqlDbType.VarChar, 1)
            ' Mid(text, 1, 1) keeps only the first character of the combo text to fit the
            ' one-character parameter; a combo showing "ABC" sends "A".
            Parameter.Value = Mid(ComboFormaPagoApvIndiv.Text, 1, 1)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVIndiv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVIndiv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVUFIndiv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVUFIndiv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVPorcIndiv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVPorcIndiv.Text)
            Comm.Parameters.Add(Parameter)

            ' The same seven parameters repeat for the ColecTraba, ColecEmp, DepConv and Indiv2
            ' sets. Each set uses its own controls with the same types, sizes and conversions:
            ' VarChar 50, VarChar 3, Money, the first character of a combo, then three Money
            ' amounts.
            Parameter = New SqlParameter("@InstitucionAPVColecTraba", SqlDbType.VarChar, 50)
            Parameter.Value = TxtInstitucionAPVColecTraba.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIntsAPVColecTraba", SqlDbType.VarChar, 3)
            Parameter.Value = TxtCodIntsAPVColecTraba.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumContratoAPVColecTraba", SqlDbType.Money)
            Parameter.Value = CDbl(TxtNumContratoAPVColecTraba.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FormaPagoAPVColecTraba", SqlDbType.VarChar, 1)
            Parameter.Value = Mid(ComboFormaPagoApvColecTraba.Text, 1, 1)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVColecTraba", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVColecTraba.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVUFColecTraba", SqlDbType.Money)
            Parameter.Value = CDbl(txtMontoAPVUFColecTraba.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVPorcColecTraba", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVPorcColecTraba.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@InstitucionAPVColecEmp", SqlDbType.VarChar, 50)
            Parameter.Value = TxtInstitucionAPVColecEmp.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIntsAPVColecEmp", SqlDbType.VarChar, 3)
            Parameter.Value = TxtCodIntsAPVColecEmp.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumContratoAPVColecEmp", SqlDbType.Money)
            Parameter.Value = CDbl(TxtNumContratoAPVColecEmp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FormaPagoAPVColecEmp", SqlDbType.VarChar, 1)
            Parameter.Value = Mid(ComboFormaPagoAPVColecEmp.Text, 1, 1)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVColecEmp", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVColecEmp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVUFColecEmp", SqlDbType.Money)
            Parameter.Value = CDbl(txtMontoAPVUFColecEmp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVPorcColecEmp", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVPorcColecEmp.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@InstitucionAPVDepConv", SqlDbType.VarChar, 50)
            Parameter.Value = TxtInstitucionAPVDepConv.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIntsAPVDepConv", SqlDbType.VarChar, 3)
            Parameter.Value = TxtCodIntsAPVDepConv.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumContratoAPVDepConv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtNumContratoAPVDepConv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FormaPagoAPVDepConv", SqlDbType.VarChar, 1)
            Parameter.Value = Mid(ComboFormaPagoAPVDepConv.Text, 1, 1)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVDepConv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVDepConv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVUFDepConv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVUFDepConv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVPorcDepConv", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVPorcDepConv.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@InstitucionAPVIndiv2", SqlDbType.VarChar, 50)
            Parameter.Value = TxtInstitucionAPVIndiv2.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@CodIntsAPVIndiv2", SqlDbType.VarChar, 3)
            Parameter.Value = TxtCodIntsAPVIndiv2.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@NumContratoAPVIndiv2", SqlDbType.Money)
            Parameter.Value = CDbl(TxtNumContratoAPVIndiv2.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@FormaPagoAPVIndiv2", SqlDbType.VarChar, 1)
            Parameter.Value = Mid(ComboFormaPagoApvIndiv2.Text, 1, 1)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVIndiv2", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVIndiv2.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVUFIndiv2", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVUFIndiv2.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@MontoAPVPorcIndiv2", SqlDbType.Money)
            Parameter.Value = CDbl(TxtMontoAPVPorcIndiv2.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Cgratificacion", SqlDbType.VarChar, 2)
            ' Cgratificacion takes the combo text directly rather than a checkbox state. Its value
            ' therefore depends on what the combo shows, and only two characters are sent.
            Parameter.Value = ComboGrati.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@EsTratero", SqlDbType.VarChar, 2)
            If chk_tratero.Checked = True Then
                Parameter.Value = "Si"
            Else
                Parameter.Value = "No"
            End If
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Unidad", SqlDbType.VarChar, 20)
            Parameter.Value = txtunidadrec.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@factor", SqlDbType.Money)
            ' The factor is converted with CDbl like the other Money values, so a blank factor box
            ' aborts the save.
            Parameter.Value = CDbl(txtfactor.Text)
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Unidad2", SqlDbType.VarChar, 20)
            Parameter.Value = cb_utiempo.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@afpsc", SqlDbType.VarChar, 50)
            Parameter.Value = txtafpsc.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@codafpsc", SqlDbType.VarChar, 4)
            Parameter.Value = txtcodafpsc.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@correo", SqlDbType.VarChar, 150)
            Parameter.Value = TxtEmail.Text
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@Fecha1Cot", SqlDbType.DateTime)
            Parameter.Value = DTPFecha1Cot.Value
            Comm.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@TipoPlazoFijo", SqlDbType.VarChar, 20)
            ' This value is fixed text rather than read from a control, so every save sends the
            ' same term type. At exactly 20 characters it fills the VarChar size of 20 without
            ' being cut.
            Parameter.Value = "Con Fecha de Término"
            Comm.Parameters.Add(Parameter)

            ' This is the only output parameter: it gets no input value and the procedure sets it.
            ' As the last parameter created, it is still what the variable Parameter refers to
            ' when the result is read below.
            Parameter = New SqlParameter("@IdfichaAct", SqlDbType.BigInt)
            Parameter.Direction = ParameterDirection.Output
            Comm.Parameters.Add(Parameter)


            ' ExecuteReader runs the procedure, but the returned reader is not kept and no rows
            ' are read. The call matters only for what the procedure does and for its output
            ' parameter.
            Comm.ExecuteReader()
            ' Cierra_Coneccion runs only on the success path; an exception anywhere above jumps
            ' straight to the Catch block instead.
            Cierra_Coneccion()


            ' SqlClient fills output parameter values once the reader's results are closed, and
            ' this read comes after Cierra_Coneccion. Xidficha then holds the identifier the
            ' procedure reports, which the next call to Grabar sends as @idficha.
            Xidficha = Parameter.Value

            ' Activa_Campos runs only after a save that raised no exception, and after Xidficha
            ' has been updated, so it sees the new identifier.
            Activa_Campos(3)

        Catch ex As Exception

            ' ex.ToString includes the exception type, message and stack trace. CDbl conversion
            ' errors, errors raised by the procedure and connection failures all end in this same
            ' message box. Nothing is rethrown, so the caller gets no signal of whether the save
            ' succeeded.
            MsgBox(ex.ToString)

        End Try
    End Sub
End Class
