' Fills the employee payroll record form from one database row. Llena_Campos runs a stored
' procedure keyed on the current client, company and Xidficha, and reads only the first row. It
' copies the columns into controls and a few form variables, then loads the dependants grid and
' refreshes the voluntary-affiliate controls. A null becomes "", "0" or a placeholder date
' depending on the field, and every checkbox flag is ticked only when its column equals "Si".
' Option Compare Text makes the string comparisons here case-insensitive, and Option Strict Off
' lets each Object from the reader convert implicitly to the property it is assigned to.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

#Region "Llena_Campos"
    ''' <summary>
    ''' Loads one payroll record into the form by its key Xidficha. The dependants grid is loaded
    ''' only when the record is found. Any exception is shown and the connection closed; a failure
    ''' part-way leaves the fields that were already assigned.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim Cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim ds As New DataSet
        Dim ms As System.IO.MemoryStream
        Dim bytes() As Byte
        ' Used only when the stored photo is null, to turn the PictureBox's InitialImage into a
        ' byte array so both cases go through the same stream-to-image path below.
        Dim ic As New System.Drawing.ImageConverter
        Try

            ' A zero key means there is no record to load, so the method does nothing and the
            ' controls keep whatever they already show.
            If Xidficha <> 0 Then
                ' Conn is used by the command below, so the connection must be opened before
                ' ExecuteReader.
                Call Abre_Coneccion(False)
                Cmd = New SqlClient.SqlCommand
                Cmd.CommandText = "exec TORVEREX_RemFicha_Editar @Cliente, @Empresa, @IdFicha"
                ' The three values are converted with CStr and sent as string parameters, so the
                ' procedure receives text and does any conversion to its own parameter types on
                ' the server.
                Cmd.Parameters.AddWithValue("@Cliente", CStr(VELTEVIK_Cliente))
                Cmd.Parameters.AddWithValue("@Empresa", CStr(VELTEVIK_Empresa))
                Cmd.Parameters.AddWithValue("@IdFicha", CStr(Xidficha))
                Cmd.Connection = Conn
                ' If ExecuteReader throws, control goes straight to the Catch, which closes the
                ' connection.
                dr = Cmd.ExecuteReader
                ' Only the first row is read; any further rows are ignored. When no row comes
                ' back, no control changes and the grid is not reloaded, but the reader and
                ' connection are still closed.
                If dr.Read Then
                    ' Each assignment follows one pattern: test the column for DBNull, otherwise
                    ' pass the raw value, and let Option Strict Off convert the Object to the
                    ' property type. IIf evaluates both arguments, so the column is read twice,
                    ' and a column name the result set lacks raises an exception that jumps to the
                    ' Catch.
                    ComboAsignacion.Text = IIf(DBNull.Value.Equals(dr.Item("AsigFamiliar")) = True, "", dr.Item("AsigFamiliar"))
                    ' The key is overwritten with the value the procedure returns for IdFicha, so
                    ' later code that reads Xidficha sees the stored id.
                    Xidficha = IIf(DBNull.Value.Equals(dr.Item("IdFicha")) = True, "", dr.Item("IdFicha"))
                    TxtNficha.Text = IIf(DBNull.Value.Equals(dr.Item("Nficha")) = True, "", dr.Item("Nficha"))
                    TxtIdPer.Text = IIf(DBNull.Value.Equals(dr.Item("IdPer")) = True, "", dr.Item("IdPer"))
                    ' Only the Rut is trimmed, so padding that the database keeps on this column
                    ' does not reach the text box; the other text columns are shown exactly as
                    ' stored.
                    TxtRut.Text = IIf(DBNull.Value.Equals(dr.Item("Rut")) = True, "", dr.Item("Rut")).ToString.Trim
                    TxtNombre.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
                    ComboMes.Text = IIf(DBNull.Value.Equals(dr.Item("Mes")) = True, "", dr.Item("Mes"))
                    TxtAno.Text = IIf(DBNull.Value.Equals(dr.Item("Ano")) = True, "", dr.Item("Ano"))
                    TxtApellido1.Text = IIf(DBNull.Value.Equals(dr.Item("Apellido1")) = True, "", dr.Item("Apellido1"))
                    TxtApellido2.Text = IIf(DBNull.Value.Equals(dr.Item("Apellido2")) = True, "", dr.Item("Apellido2"))
                    TxtNombres.Text = IIf(DBNull.Value.Equals(dr.Item("Nombres")) = True, "", dr.Item("Nombres"))
                    ' A null birth date shows as 1 Jan 1900, because a DateTimePicker Value cannot
                    ' be empty. The string is converted to a Date implicitly.
                    DTPFNacimiento.Value = IIf(DBNull.Value.Equals(dr.Item("FNacimiento")) = True, "01/01/1900", dr.Item("FNacimiento"))
                    ComboNacionalidad.Text = IIf(DBNull.Value.Equals(dr.Item("Nacionalidad")) = True, "", dr.Item("Nacionalidad"))
                    txtPais.Text = IIf(DBNull.Value.Equals(dr.Item("Pais")) = True, "", dr.Item("Pais"))
                    TxtEstudios.Text = IIf(DBNull.Value.Equals(dr.Item("Estudios")) = True, "", dr.Item("Estudios"))
                    ' The same two columns go to plain text boxes when the country is Mexico and
                    ' to combo boxes otherwise. The comparison is case-insensitive under Option
                    ' Compare Text, so "MEXICO" also takes the first branch.
                    If VELTEVIK_Pais = "Mexico" Then
                        TxtEstadoCivil.Text = IIf(DBNull.Value.Equals(dr.Item("ECivil")) = True, "", dr.Item("ECivil"))
                        txtFormaPago.Text = IIf(DBNull.Value.Equals(dr.Item("Formapagorem")) = True, "", dr.Item("Formapagorem"))
                    Else
                        ComboEcivil.Text = IIf(DBNull.Value.Equals(dr.Item("ECivil")) = True, "", dr.Item("ECivil"))
                        ComboFormapagorem.Text = IIf(DBNull.Value.Equals(dr.Item("Formapagorem")) = True, "", dr.Item("Formapagorem"))
                    End If
                    ComboSexo.Text = IIf(DBNull.Value.Equals(dr.Item("Sexo")) = True, "", dr.Item("Sexo"))
                    ComboSmilitar.Text = IIf(DBNull.Value.Equals(dr.Item("SMilitar")) = True, "", dr.Item("SMilitar"))
                    ' A null photo is replaced with the bytes of InitialImage. Because IIf
                    ' evaluates both arguments, ConvertTo runs even when a stored photo exists,
                    ' and its result is then discarded.
                    bytes = IIf(DBNull.Value.Equals(dr.Item("FotoEmpleado")) = True Or IsNothing(dr.Item("FotoEmpleado")), ic.ConvertTo(PboxFotoEmpleado.InitialImage, GetType(Byte())), dr.Item("FotoEmpleado"))
                    ' The stream is read-only over the byte array and is left open, since
                    ' Image.FromStream needs its stream to stay open for as long as the image is
                    ' used.
                    ms = New System.IO.MemoryStream(bytes, False)
                    PboxFotoEmpleado.Image = System.Drawing.Image.FromStream(ms)
                    ComboEstado.Text = IIf(DBNull.Value.Equals(dr.Item("Estado")) = True, "", dr.Item("Estado"))
                    ComboFPago.Text = IIf(DBNull.Value.Equals(dr.Item("FPago")) = True, "", dr.Item("FPago"))
                    txtContactoEmergencia.Text = IIf(DBNull.Value.Equals(dr.Item("ContactoEmergencia")) = True, "", dr.Item("ContactoEmergencia"))


                    txtNroCorrelativo.Text = IIf(DBNull.Value.Equals(dr.Item("CorrNFicha")) = True, "", dr.Item("CorrNFicha"))
                    txtTallaCalzado.Text = IIf(DBNull.Value.Equals(dr.Item("TallaCalzado")) = True, "", dr.Item("TallaCalzado"))
                    txtTallaRopa.Text = IIf(DBNull.Value.Equals(dr.Item("TallaRopa")) = True, "", dr.Item("TallaRopa"))

                    TxtValeVista.Text = IIf(DBNull.Value.Equals(dr.Item("ValeVista")) = True, "", dr.Item("ValeVista"))
                    TxtBanco.Text = IIf(DBNull.Value.Equals(dr.Item("Banco")) = True, "", dr.Item("Banco"))
                    TxtSucursal.Text = IIf(DBNull.Value.Equals(dr.Item("Sucursal")) = True, "", dr.Item("Sucursal"))
                    TxtNCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("NCuenta")) = True, "", dr.Item("NCuenta"))
                    TxtAFP.Text = IIf(DBNull.Value.Equals(dr.Item("AFP")) = True, "", dr.Item("AFP"))
                    TxtPorcFondoAFP.Text = IIf(DBNull.Value.Equals(dr.Item("PorcFondoAFP")) = True, "", dr.Item("PorcFondoAFP"))
                    TxtPorcAdicAFP.Text = IIf(DBNull.Value.Equals(dr.Item("PorcAdicAFP")) = True, "", dr.Item("PorcAdicAFP"))
                    ComboGrati.Text = IIf(DBNull.Value.Equals(dr.Item("Cgratificacion")) = True, "", dr.Item("Cgratificacion"))
                    ' A null becomes "", so the box is ticked only for "Si" in any letter case;
                    ' "No", null or any other text clears it. The same rule holds for every "Si"
                    ' flag below.
                    If IIf(DBNull.Value.Equals(dr.Item("CCotVolAFP")) = True, "", dr.Item("CCotVolAFP")) = "Si" Then
                        CheckBoxCCotVolAFP.Checked = True
                    Else
                        CheckBoxCCotVolAFP.Checked = False
                    End If
                    If IIf(DBNull.Value.Equals(dr.Item("CIsapre")) = True, "", dr.Item("CIsapre")) = "Si" Then
                        CheckBoxCIsapre.Checked = True
                    Else
                        CheckBoxCIsapre.Checked = False
                    End If
                    ComboMonedaCotVolAFP.Text = IIf(DBNull.Value.Equals(dr.Item("MonedaCotVolAFP")) = True, "", dr.Item("MonedaCotVolAFP"))
                    ' This voluntary percentage may be replaced with 0 further down when the
                    ' record has no AFP, since that branch moves the stored percentage to
                    ' txtcotvolnoafp.
                    TxtPorcCotVolAFP.Text = IIf(DBNull.Value.Equals(dr.Item("PorcCotVolAFP")) = True, "", dr.Item("PorcCotVolAFP"))
                    If IIf(DBNull.Value.Equals(dr.Item("CINP")) = True, "", dr.Item("CINP")) = "Si" Then
                        CheckBoxCINP.Checked = True
                    Else
                        CheckBoxCINP.Checked = False
                    End If
                    TxtPorcCotINP.Text = IIf(DBNull.Value.Equals(dr.Item("PorcCotINP")) = True, "", dr.Item("PorcCotINP"))
                    TxtCodExCaja.Text = IIf(DBNull.Value.Equals(dr.Item("CodExCaja")) = True, "", dr.Item("CodExCaja"))
                    TxtNombreExCajaReg.Text = IIf(DBNull.Value.Equals(dr.Item("NombreExCajaReg")) = True, "", dr.Item("NombreExCajaReg"))
                    TxtCodRegImpo.Text = IIf(DBNull.Value.Equals(dr.Item("CodRegImpo")) = True, "", dr.Item("CodRegImpo"))
                    TxtNombreExCajaDesa.Text = IIf(DBNull.Value.Equals(dr.Item("NombreExCajaDesa")) = True, "", dr.Item("NombreExCajaDesa"))
                    TxtIsapre.Text = IIf(DBNull.Value.Equals(dr.Item("Isapre")) = True, "", dr.Item("Isapre"))
                    TxtPorcIsapre.Text = IIf(DBNull.Value.Equals(dr.Item("PorcIsapre")) = True, "", dr.Item("PorcIsapre"))
                    TxtPesosIsapre.Text = IIf(DBNull.Value.Equals(dr.Item("PesosIsapre")) = True, "", dr.Item("PesosIsapre"))
                    TxtUFIsapre.Text = IIf(DBNull.Value.Equals(dr.Item("UFIsapre")) = True, "", dr.Item("UFIsapre"))
                    If IIf(DBNull.Value.Equals(dr.Item("CLey18566")) = True, "", dr.Item("CLey18566")) = "Si" Then
                        CheckBoxCLey18566.Checked = True
                    Else
                        CheckBoxCLey18566.Checked = False
                    End If
                    TxtPorcLey18566.Text = IIf(DBNull.Value.Equals(dr.Item("PorcLey18566")) = True, "", dr.Item("PorcLey18566"))
                    TxtPesosLey18566.Text = IIf(DBNull.Value.Equals(dr.Item("PesosLey18566")) = True, "", dr.Item("PesosLey18566"))
                    If IIf(DBNull.Value.Equals(dr.Item("CCajaComp")) = True, "", dr.Item("CCajaComp")) = "Si" Then
                        CheckBoxCCajaComp.Checked = True
                    Else
                        CheckBoxCCajaComp.Checked = False
                    End If
                    TxtCajaComp.Text = IIf(DBNull.Value.Equals(dr.Item("CajaComp")) = True, "", dr.Item("CajaComp"))
                    TxtObra.Text = IIf(DBNull.Value.Equals(dr.Item("Obra")) = True, "", dr.Item("Obra"))
                    TxtLabor.Text = IIf(DBNull.Value.Equals(dr.Item("Labor")) = True, "", dr.Item("Labor"))
                    TxtCargo1.Text = IIf(DBNull.Value.Equals(dr.Item("Cargo1")) = True, "", dr.Item("Cargo1"))
                    TxtArea.Text = IIf(DBNull.Value.Equals(dr.Item("Area")) = True, "", dr.Item("Area"))

                    TxtPartida.Text = IIf(DBNull.Value.Equals(dr.Item("Partida")) = True, "", dr.Item("Partida"))
                    TxtRecurso.Text = IIf(DBNull.Value.Equals(dr.Item("Recurso")) = True, "", dr.Item("Recurso"))
                    ' EsTratero uses the same "Si" rule as the contribution flags, so a null or
                    ' any other value leaves chk_tratero unticked.
                    If IIf(DBNull.Value.Equals(dr.Item("EsTratero")) = True, "", dr.Item("EsTratero")) = "Si" Then
                        chk_tratero.Checked = True
                    Else
                        chk_tratero.Checked = False
                    End If
                    txtunidadrec.Text = IIf(DBNull.Value.Equals(dr.Item("Unidad")) = True, "", dr.Item("Unidad"))
                    cb_utiempo.Text = IIf(DBNull.Value.Equals(dr.Item("Unidad2")) = True, "", dr.Item("Unidad2"))
                    txtfactor.Text = IIf(DBNull.Value.Equals(dr.Item("Factor")) = True, "", dr.Item("Factor"))


                    ComboTipoPlazoFijo.Text = IIf(DBNull.Value.Equals(dr.Item("TipoPlazoFijo")) = True, "", dr.Item("TipoPlazoFijo"))
                    ComboValeVista1.Text = IIf(DBNull.Value.Equals(dr.Item("ValeVista1")) = True, "", dr.Item("ValeVista1"))
                    TxtTipoCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("TipoCuenta")) = True, "", dr.Item("TipoCuenta"))
                    ' ToString on DBNull gives "", so a null CodINE skips the assignment and the
                    ' combo keeps its previous selection. Inside the If, the value is never null,
                    ' so the IIf always takes its second branch.
                    If dr.Item("CodINE").ToString <> "" Then
                        ' SelectedValue is matched against the combo's bound values, not its
                        ' display text, so the stored code must exist in the combo's data source
                        ' to be selected.
                        ComboCodINE.SelectedValue = IIf(DBNull.Value.Equals(dr.Item("CodINE")) = True, "", dr.Item("CodINE"))
                    End If
                    TxtTipoMO.Text = IIf(DBNull.Value.Equals(dr.Item("TipoMO")) = True, "", dr.Item("TipoMO"))
                    TxtNumTarjeta.Text = IIf(DBNull.Value.Equals(dr.Item("NumTarjeta")) = True, "", dr.Item("NumTarjeta"))
                    ComboFichaPrivada.Text = IIf(DBNull.Value.Equals(dr.Item("FichaPrivada")) = True, "", dr.Item("FichaPrivada"))


                    '/// VACACIONES ///
                    DtpFIVaca.Value = IIf(DBNull.Value.Equals(dr.Item("FIVaca")) = True, "01/01/1900", dr.Item("FIVaca"))
                    ' The same AnoOEmp column fills two boxes, so both start out equal. A null shows
                    ' "0", as a new record does, since the vacation balance reads them as numbers.
                    TxtdiasOEmp.Text = IIf(DBNull.Value.Equals(dr.Item("AnoOEmp")) = True, "0", dr.Item("AnoOEmp"))
                    TxtdiasOEmpF.Text = IIf(DBNull.Value.Equals(dr.Item("AnoOEmp")) = True, "0", dr.Item("AnoOEmp"))
                    ' A null programmed vacation date also falls back to the 1900 placeholder.
                    DtpVacProg.Value = IIf(DBNull.Value.Equals(dr.Item("VacProg")) = True, "01/01/1900", dr.Item("VacProg"))
                    ' The ingress date is assigned through Text rather than Value, so the stored
                    ' value is converted to a string and parsed by the picker.
                    DTPFIngreso.Text = IIf(DBNull.Value.Equals(dr.Item("FIngreso")) = True, "", dr.Item("FIngreso"))

                    DTPFTermContrato.Value = IIf(DBNull.Value.Equals(dr.Item("FTermContrato")) = True, "01/01/1900", dr.Item("FTermContrato"))
                    DTPFContratoVig.Value = IIf(DBNull.Value.Equals(dr.Item("FContratoVig")) = True, "01/01/1900", dr.Item("FContratoVig"))
                    ' The contract start drives the two pickers set just below. For example, a
                    ' null FInicioContra makes DTPFInicioContra, DTPFecha1Cont and
                    ' DtpIngresoVacaciones all show 1 Jan 1900 at this point.
                    DTPFInicioContra.Value = IIf(DBNull.Value.Equals(dr.Item("FInicioContra")) = True, "01/01/1900", dr.Item("FInicioContra"))
                    ' A null first-contribution date defaults to VELTEVIK_Fecha, not to the 1900
                    ' placeholder used for the birth date and contract start.
                    DTPFecha1Cot.Value = IIf(DBNull.Value.Equals(dr.Item("Fecha1Cot")) = True, VELTEVIK_Fecha, dr.Item("Fecha1Cot"))
                    DTPFecha1Cont.Value = DTPFInicioContra.Value
                    ' This value is temporary: further down, DtpIngresoVacaciones.Text is set
                    ' again from the FIngreso column, which replaces the contract start copied
                    ' here.
                    DtpIngresoVacaciones.Value = DTPFInicioContra.Value
                    txtAnos1Cot.Text = IIf(DBNull.Value.Equals(dr.Item("Anos1Cot")) = True, "", dr.Item("Anos1Cot"))

                    ' The three certificate flags use the same case-insensitive "Si" test, each
                    ' ticking its own checkbox independently.
                    If IIf(DBNull.Value.Equals(dr.Item("CertSueldo")) = True, "", dr.Item("CertSueldo")) = "Si" Then
                        txtCertSueldo.Checked = True
                    Else
                        txtCertSueldo.Checked = False
                    End If
                    If IIf(DBNull.Value.Equals(dr.Item("CertHono")) = True, "", dr.Item("CertHono")) = "Si" Then
                        TxtCertHono.Checked = True
                    Else
                        TxtCertHono.Checked = False
                    End If
                    If IIf(DBNull.Value.Equals(dr.Item("CerHonSA")) = True, "", dr.Item("CerHonSA")) = "Si" Then
                        TxtCerHonSA.Checked = True
                    Else
                        TxtCerHonSA.Checked = False
                    End If
                    ' When CAFP is "Si", the AFP codes fill the main AFP boxes. Otherwise the same
                    ' CodAfp, CodAfpPrevired, AFP and PorcCotVolAFP columns are moved to the
                    ' voluntary boxes, and the main ones are emptied, so one set of stored values
                    ' is shown in only one place.
                    If IIf(DBNull.Value.Equals(dr.Item("CAFP")) = True, "", dr.Item("CAFP")) = "Si" Then
                        CheckBoxCAFP.Checked = True
                        TxtCodAfp.Text = IIf(DBNull.Value.Equals(dr.Item("CodAfp")) = True, "", dr.Item("CodAfp"))
                        TxtCodAfpPrevired.Text = IIf(DBNull.Value.Equals(dr.Item("CodAfpPrevired")) = True, "", dr.Item("CodAfpPrevired"))
                    Else
                        CheckBoxCAFP.Checked = False
                        '///  09-03-2017
                        txtcodafpvol.Text = IIf(DBNull.Value.Equals(dr.Item("CodAfp")) = True, "", dr.Item("CodAfp"))
                        txtcodafpprevvol.Text = IIf(DBNull.Value.Equals(dr.Item("CodAfpPrevired")) = True, "", dr.Item("CodAfpPrevired"))
                        txtafpvol.Text = IIf(DBNull.Value.Equals(dr.Item("AFP")) = True, "", dr.Item("AFP"))
                        txtcotvolnoafp.Text = IIf(DBNull.Value.Equals(dr.Item("PorcCotVolAFP")) = True, "", dr.Item("PorcCotVolAFP"))
                        ' These clear the values already written higher up for TxtAFP and
                        ' TxtPorcCotVolAFP, so the order matters: this branch must run after those
                        ' assignments.
                        TxtAFP.Text = ""
                        TxtCodAfp.Text = ""
                        TxtCodAfpPrevired.Text = ""
                        ' The integer 0 is converted to the text "0" under Option Strict Off, so
                        ' the percentage box shows zero rather than being empty.
                        TxtPorcCotVolAFP.Text = 0
                    End If

                    TxtNombreAreaAct.Text = IIf(DBNull.Value.Equals(dr.Item("NombreAreaAct")) = True, "", dr.Item("NombreAreaAct"))
                    TxtNombrePartidaAct.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePartidaAct")) = True, "", dr.Item("NombrePartidaAct"))
                    TxtIdRec.Text = IIf(DBNull.Value.Equals(dr.Item("IdRec")) = True, "", dr.Item("IdRec"))
                    ComboTipoTrabajador.Text = IIf(DBNull.Value.Equals(dr.Item("TipoTrabajador")) = True, "", dr.Item("TipoTrabajador"))

                    TxtCodIsapre.Text = IIf(DBNull.Value.Equals(dr.Item("CodIsapre")) = True, "", dr.Item("CodIsapre"))
                    TxtCodIsaprePrev.Text = IIf(DBNull.Value.Equals(dr.Item("CodIsaprePrev")) = True, "", dr.Item("CodIsaprePrev"))
                    TxtCodCaja.Text = IIf(DBNull.Value.Equals(dr.Item("CodCaja")) = True, "", dr.Item("CodCaja"))
                    TxtCodCajaPrev.Text = IIf(DBNull.Value.Equals(dr.Item("CodCajaPrev")) = True, "", dr.Item("CodCajaPrev"))
                    txtNombrePTP.Text = IIf(DBNull.Value.Equals(dr.Item("NombrePTP")) = True, "", dr.Item("NombrePTP"))
                    txtPorcenPTP.Text = IIf(DBNull.Value.Equals(dr.Item("PorcenPTP")) = True, "", dr.Item("PorcenPTP"))
                    ComboAfiliadoVoluntario.Text = IIf(DBNull.Value.Equals(dr.Item("AfiliadoVoluntario")) = True, "", dr.Item("AfiliadoVoluntario"))
                    ' A null NumFun shows "0" rather than "", unlike most text fields here.
                    txtNumFun.Text = IIf(DBNull.Value.Equals(dr.Item("NumFun")) = True, "0", dr.Item("NumFun"))
                    TxtRutPagadorSub.Text = IIf(DBNull.Value.Equals(dr.Item("RutPagadorSub")) = True, "", dr.Item("RutPagadorSub"))
                    TxtPagadorSubsidio.Text = IIf(DBNull.Value.Equals(dr.Item("PagadorSubsidio")) = True, "", dr.Item("PagadorSubsidio"))
                    ComboTipoPlazoContrato.Text = IIf(DBNull.Value.Equals(dr.Item("TipoPlazoContrato")) = True, "", dr.Item("TipoPlazoContrato"))
                    TxtCresultado.Text = IIf(DBNull.Value.Equals(dr.Item("Cresultado")) = True, "", dr.Item("Cresultado"))
                    ' chequeacrobra runs at this point, so any controls it reads that are loaded
                    ' further down still hold their previous values.
                    chequeacrobra()
                    ComboDerechoSegCesantia.Text = IIf(DBNull.Value.Equals(dr.Item("DerechoSegCesantia")) = True, "", dr.Item("DerechoSegCesantia"))
                    ' The AFP lookup button for unemployment insurance is enabled only for "Si",
                    ' in any case. Any other value or a null disables it.
                    If ComboDerechoSegCesantia.Text = "Si" Then
                        btnayudaafpSC.Enabled = True
                    Else
                        btnayudaafpSC.Enabled = False
                    End If
                    ' The unemployment AFP code and name are loaded whatever DerechoSegCesantia
                    ' holds; only the button's Enabled state depends on it.
                    txtcodafpsc.Text = IIf(DBNull.Value.Equals(dr.Item("CodAFPSCPrev")) = True, "", dr.Item("CodAFPSCPrev"))
                    txtafpsc.Text = IIf(DBNull.Value.Equals(dr.Item("AFPSegCesantia")) = True, "", dr.Item("AFPSegCesantia"))

                    TxtCotVolInp.Text = IIf(DBNull.Value.Equals(dr.Item("CotVolInp")) = True, "", dr.Item("CotVolInp"))
                    TxtAporSustTasa.Text = IIf(DBNull.Value.Equals(dr.Item("AporSustTasa")) = True, "", dr.Item("AporSustTasa"))
                    TxtAporSustNumPer.Text = IIf(DBNull.Value.Equals(dr.Item("AporSustNumPer")) = True, "", dr.Item("AporSustNumPer"))
                    ' These two pickers are set through Text, so the stored values are parsed as
                    ' strings by the picker.
                    DtpAporSustDesde.Text = IIf(DBNull.Value.Equals(dr.Item("AporSustDesde")) = True, "", dr.Item("AporSustDesde"))
                    DtpAporSustHasta.Text = IIf(DBNull.Value.Equals(dr.Item("AporSustHasta")) = True, "", dr.Item("AporSustHasta"))
                    ComboTramoAsigFam.Text = IIf(DBNull.Value.Equals(dr.Item("TramoAsigFam")) = True, "", dr.Item("TramoAsigFam"))
                    ComboMayorEdad.Text = IIf(DBNull.Value.Equals(dr.Item("MayorEdad")) = True, "", dr.Item("MayorEdad"))
                    ComboCentralizaGeneral.Text = IIf(DBNull.Value.Equals(dr.Item("CentralizaGeneral")) = True, "", dr.Item("CentralizaGeneral"))
                    ComboTrabajadorJoven.Text = IIf(DBNull.Value.Equals(dr.Item("TrabajadorJoven")) = True, "", dr.Item("TrabajadorJoven"))
                    ' This replaces the contract start copied into the same picker earlier, so the
                    ' vacation ingress date ends up matching FIngreso, as DTPFIngreso does.
                    DtpIngresoVacaciones.Text = IIf(DBNull.Value.Equals(dr.Item("FIngreso")) = True, "", dr.Item("FIngreso"))
                    ' A null end date falls back to VELTEVIK_Fecha rather than to a fixed placeholder
                    ' date.
                    DtpFhastaVacaciones.Value = IIf(DBNull.Value.Equals(dr.Item("FhastaVacaciones")) = True, VELTEVIK_Fecha, dr.Item("FhastaVacaciones"))
                    ' A stored 1 Jan 1900 is handled like a null and replaced with VELTEVIK_Fecha.
                    ' Under Option Strict Off the string is converted to a Date for the
                    ' comparison.
                    If DtpFhastaVacaciones.Value = "1/1/1900 12:00:00 AM" Then
                        DtpFhastaVacaciones.Value = VELTEVIK_Fecha
                    End If
                    TxtDiasCorridoVaca.Text = IIf(DBNull.Value.Equals(dr.Item("DiasCorridoVaca")) = True, "", dr.Item("DiasCorridoVaca"))
                    ' A null number of vacation days shows "0", which is numeric and so is
                    ' formatted like any stored value.
                    TxtDiasVacaCorre.Text = IIf(DBNull.Value.Equals(dr.Item("DiasVaca")) = True, "0", dr.Item("DiasVaca"))
                    ' Numeric values are reformatted with two decimals using the current culture;
                    ' for example, a stored 12.5 shows as "12.50". A non-numeric value is left as
                    ' stored.
                    If IsNumeric(TxtDiasVacaCorre.Text) Then
                        TxtDiasVacaCorre.Text = CDbl(TxtDiasVacaCorre.Text).ToString("N2")
                    End If
                    TxtDiasVacaTomados.Text = IIf(DBNull.Value.Equals(dr.Item("DiasVacaTomados")) = True, "", dr.Item("DiasVacaTomados"))
                    ' The days taken are written to two boxes from the same column, so both start
                    ' out equal.
                    txt_vactomada.Text = IIf(DBNull.Value.Equals(dr.Item("DiasVacaTomados")) = True, "", dr.Item("DiasVacaTomados"))
                    ComboBoxEsContratoAdicional.Text = IIf(DBNull.Value.Equals(dr.Item("EsContratoAdicional")) = True, "", dr.Item("EsContratoAdicional"))
                    txtIdSucursal.Text = IIf(DBNull.Value.Equals(dr.Item("idSucursal")) = True, "", dr.Item("idSucursal"))
                    TxtTipoSucursal.Text = IIf(DBNull.Value.Equals(dr.Item("TipoSucursal")) = True, "", dr.Item("TipoSucursal"))
                    ' The address and contact columns are copied as stored, with "" for nulls.
                    TxtDireccion.Text = IIf(DBNull.Value.Equals(dr.Item("Direccion")) = True, "", dr.Item("Direccion"))
                    TxtComuna.Text = IIf(DBNull.Value.Equals(dr.Item("Comuna")) = True, "", dr.Item("Comuna"))
                    TxtProvincia.Text = IIf(DBNull.Value.Equals(dr.Item("Provincia")) = True, "", dr.Item("Provincia"))
                    TxtTelefono.Text = IIf(DBNull.Value.Equals(dr.Item("Telefono")) = True, "", dr.Item("Telefono"))
                    TxtTelefono2.Text = IIf(DBNull.Value.Equals(dr.Item("Telefono2")) = True, "", dr.Item("Telefono2"))
                    TxtCelular.Text = IIf(DBNull.Value.Equals(dr.Item("Celular")) = True, "", dr.Item("Celular"))
                    TxtEmail.Text = IIf(DBNull.Value.Equals(dr.Item("EMail")) = True, "", dr.Item("EMail"))


                    ' This box shows the stored TotalCargas value. The dependants grid is filled
                    ' separately at the end of the load.
                    TxtTotalCargas.Text = IIf(DBNull.Value.Equals(dr.Item("TotalCargas")) = True, "", dr.Item("TotalCargas"))

                    ' The APV data comes in five groups (individual, collective worker, collective
                    ' employer, agreed deposit and a second individual). Each group reads the same
                    ' seven columns: institution, institution code, contract number, payment form,
                    ' and the amount in pesos, in UF and as a percentage.
                    TxtInstitucionAPVIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("InstitucionAPVIndiv")) = True, "", dr.Item("InstitucionAPVIndiv"))
                    TxtCodIntsAPVIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("CodIntsAPVIndiv")) = True, "", dr.Item("CodIntsAPVIndiv"))
                    TxtNumContratoAPVIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("NumContratoAPVIndiv")) = True, "", dr.Item("NumContratoAPVIndiv"))
                    ComboFormaPagoApvIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("FormaPagoAPVIndiv")) = True, "", dr.Item("FormaPagoAPVIndiv"))
                    TxtMontoAPVIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVIndiv")) = True, "", dr.Item("MontoAPVIndiv"))
                    TxtMontoAPVUFIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVUFIndiv")) = True, "", dr.Item("MontoAPVUFIndiv"))
                    TxtMontoAPVPorcIndiv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVPorcIndiv")) = True, "", dr.Item("MontoAPVPorcIndiv"))

                    TxtInstitucionAPVColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("InstitucionAPVColecTraba")) = True, "", dr.Item("InstitucionAPVColecTraba"))
                    TxtCodIntsAPVColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("CodIntsAPVColecTraba")) = True, "", dr.Item("CodIntsAPVColecTraba"))
                    TxtNumContratoAPVColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("NumContratoAPVColecTraba")) = True, "", dr.Item("NumContratoAPVColecTraba"))
                    ComboFormaPagoApvColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("FormaPagoAPVColecTraba")) = True, "", dr.Item("FormaPagoAPVColecTraba"))
                    TxtMontoAPVColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVColecTraba")) = True, "", dr.Item("MontoAPVColecTraba"))
                    txtMontoAPVUFColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVUFColecTraba")) = True, "", dr.Item("MontoAPVUFColecTraba"))
                    TxtMontoAPVPorcColecTraba.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVPorcColecTraba")) = True, "", dr.Item("MontoAPVPorcColecTraba"))

                    TxtInstitucionAPVColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("InstitucionAPVColecEmp")) = True, "", dr.Item("InstitucionAPVColecEmp"))
                    TxtCodIntsAPVColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("CodIntsAPVColecEmp")) = True, "", dr.Item("CodIntsAPVColecEmp"))
                    TxtNumContratoAPVColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("NumContratoAPVColecEmp")) = True, "", dr.Item("NumContratoAPVColecEmp"))
                    ComboFormaPagoAPVColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("FormaPagoAPVColecEmp")) = True, "", dr.Item("FormaPagoAPVColecEmp"))
                    TxtMontoAPVColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVColecEmp")) = True, "", dr.Item("MontoAPVColecEmp"))
                    txtMontoAPVUFColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVUFColecEmp")) = True, "", dr.Item("MontoAPVUFColecEmp"))
                    TxtMontoAPVPorcColecEmp.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVPorcColecEmp")) = True, "", dr.Item("MontoAPVPorcColecEmp"))

                    TxtInstitucionAPVDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("InstitucionAPVDepConv")) = True, "", dr.Item("InstitucionAPVDepConv"))
                    TxtCodIntsAPVDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("CodIntsAPVDepConv")) = True, "", dr.Item("CodIntsAPVDepConv"))
                    TxtNumContratoAPVDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("NumContratoAPVDepConv")) = True, "", dr.Item("NumContratoAPVDepConv"))
                    ComboFormaPagoAPVDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("FormaPagoAPVDepConv")) = True, "", dr.Item("FormaPagoAPVDepConv"))
                    TxtMontoAPVDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVDepConv")) = True, "", dr.Item("MontoAPVDepConv"))
                    TxtMontoAPVUFDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVUFDepConv")) = True, "", dr.Item("MontoAPVUFDepConv"))
                    TxtMontoAPVPorcDepConv.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVPorcDepConv")) = True, "", dr.Item("MontoAPVPorcDepConv"))

                    TxtInstitucionAPVIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("InstitucionAPVIndiv2")) = True, "", dr.Item("InstitucionAPVIndiv2"))
                    TxtCodIntsAPVIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("CodIntsAPVIndiv2")) = True, "", dr.Item("CodIntsAPVIndiv2"))
                    TxtNumContratoAPVIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("NumContratoAPVIndiv2")) = True, "", dr.Item("NumContratoAPVIndiv2"))
                    ComboFormaPagoApvIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("FormaPagoAPVIndiv2")) = True, "", dr.Item("FormaPagoAPVIndiv2"))
                    TxtMontoAPVIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVIndiv2")) = True, "", dr.Item("MontoAPVIndiv2"))
                    TxtMontoAPVUFIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVUFIndiv2")) = True, "", dr.Item("MontoAPVUFIndiv2"))
                    TxtMontoAPVPorcIndiv2.Text = IIf(DBNull.Value.Equals(dr.Item("MontoAPVPorcIndiv2")) = True, "", dr.Item("MontoAPVPorcIndiv2"))

                    ' A null years of service shows "0", so later numeric reads of the box do not
                    ' see an empty string.
                    TxtAnosServ.Text = IIf(DBNull.Value.Equals(dr.Item("AnosServ")) = True, "0", dr.Item("AnosServ"))

                    ' The construction regime combo gets the text "0" for a null rather than "".
                    CbbRegConstruccion.Text = IIf(DBNull.Value.Equals(dr.Item("RegConstruccion")) = True, "0", dr.Item("RegConstruccion"))

                    ComboTipoSueldo.Text = IIf(DBNull.Value.Equals(dr.Item("TipoSueldo")) = True, "", dr.Item("TipoSueldo"))
                    txtCURP.Text = IIf(DBNull.Value.Equals(dr.Item("Curp")) = True, "", dr.Item("Curp"))
                    ' These contact values go into form variables, not controls. A null value is
                    ' stored as "", or 0 in the two Long ids.
                    iContSucursal = IIf(DBNull.Value.Equals(dr.Item("ContSucursal")) = True, 0, dr.Item("ContSucursal"))
                    iContIdContacto = IIf(DBNull.Value.Equals(dr.Item("ContIdContacto")) = True, 0, dr.Item("ContIdContacto"))
                    vContContacto = IIf(DBNull.Value.Equals(dr.Item("ContContacto")) = True, "", dr.Item("ContContacto"))
                    vContCargo = IIf(DBNull.Value.Equals(dr.Item("ContCargo")) = True, "", dr.Item("ContCargo"))
                    vContFax = IIf(DBNull.Value.Equals(dr.Item("ContFax")) = True, "", dr.Item("ContFax"))
                    vContVigente = IIf(DBNull.Value.Equals(dr.Item("ContVigente")) = True, "", dr.Item("ContVigente"))
                    vContNotas = IIf(DBNull.Value.Equals(dr.Item("ContNotas")) = True, "", dr.Item("ContNotas"))

                    ' The grid and the voluntary-affiliate controls are refreshed only after all
                    ' fields are set. This lets habilita_AfiliadoVoluntario see the
                    ' ComboAfiliadoVoluntario value loaded above. Both calls run while the reader
                    ' is still open.
                    Llena_Detalle_GrillaCargas()
                    habilita_AfiliadoVoluntario()
                End If
                ' The reader is closed before the connection. This line is reached only when no
                ' exception occurred; on a failure, only the connection is closed, in the Catch.
                dr.Close()
                Call Cierra_Coneccion()

            End If


        Catch ex As Exception
            ' Controls set before the failing line keep their new values, and every later control
            ' keeps its previous one, so the user is told the load failed.
            MsgBox(ex.Message)
            ' The connection is closed in the Catch as well, so a failed load does not leave it
            ' open for the next call.
            Call Cierra_Coneccion()
        End Try
    End Sub
#End Region
End Class
