' Fills the worker record form from one database row. When Xidficha holds a nonzero key,
' Abre_Coneccion and Cierra_Coneccion bracket a parameterized stored procedure call on the shared
' connection Conn. The first row of the result is mapped column by column onto the form's
' controls, and the reader is closed before Cierra_Coneccion runs. Option Compare Text makes every
' string = in the file ignore case, which is what lets the check box and button tests accept "Si"
' in any capitalization. Apart from the controls and its own locals, the method assigns only
' Xidficha, which it replaces with the key the row returns.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data

Partial Public Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the record numbered Xidficha for the current VELTEVIK_Cliente and VELTEVIK_Empresa through
    ''' TORVEREX_RemFicha_Editar and copies its first row into the form's controls. Each NULL column
    ''' becomes a fixed default: an empty string for text, "0" for Nficha, and "01/01/1900" for
    ''' dates. Check boxes are ticked only when their column reads "Si".
    ''' </summary>
    Private Sub Llena_Campos()
        Dim CMD As SqlCommand
        Dim DR As SqlDataReader
        Dim DT As New DataSet

        ' A zero key means no record is selected, so the method returns without calling
        ' Abre_Coneccion or touching any control, and the controls keep whatever they held before.
        ' A nonzero key that matches no row behaves much the same: the connection is opened and
        ' closed, but the fill below runs only when Read succeeds.
        If Xidficha = 0 Then
        Else
            ' ExecuteReader below needs Conn to be open, so this call has to stay ahead of the
            ' query and pair with the Cierra_Coneccion call at the end.
            Call Abre_Coneccion(False)
            CMD = New SqlCommand
            ' String.Format finds no placeholders here, so the text passes through unchanged. The
            ' three values travel as named parameters instead of being spliced into the SQL, and
            ' each name added below must match an @ marker in this text.
            CMD.CommandText = String.Format("exec TORVEREX_RemFicha_Editar @Cliente, @Empresa, @IdFicha")
            ' Prefixing with "" converts each value to a String, and a Nothing value becomes an
            ' empty string, so all three parameters are always sent as text and SQL Server
            ' converts them to the types the procedure declares. For example, an Xidficha of 57 is
            ' sent as "57".
            CMD.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            CMD.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            CMD.Parameters.AddWithValue("@IdFicha", "" & Xidficha)


            ' While DR is open, a default SqlClient connection refuses a second command on Conn,
            ' so nothing else may use Conn until the reader is closed.
            CMD.Connection = Conn
            ' The default CommandBehavior is used, so closing DR does not close Conn; the
            ' connection stays open until Cierra_Coneccion.
            DR = CMD.ExecuteReader
            ' Only the first row is read, and any further rows the procedure returns are ignored.
            ' Each DR("name") lookup throws IndexOutOfRangeException if the result set lacks that
            ' column. Renaming or dropping a column in the procedure therefore stops the fill at
            ' the first missing name, with earlier controls already updated and later ones
            ' unchanged.
            If DR.Read Then
                ' IIf is an ordinary function, so both branches are evaluated every time; reading
                ' a NULL column simply returns DBNull.Value and does not throw. The chosen Object
                ' is converted to the target's type by late binding, which this code relies on
                ' Option Strict Off to allow.
                Xidficha = IIf(System.DBNull.Value.Equals(DR("IdFicha")), "", DR("IdFicha"))
                TxtNficha.Text = IIf(System.DBNull.Value.Equals(DR("Nficha")), "0", DR("Nficha"))
                TxtIdPer.Text = IIf(System.DBNull.Value.Equals(DR("IdPer")), "", DR("IdPer"))
                TxtRut.Text = IIf(System.DBNull.Value.Equals(DR("Rut")), "", DR("Rut"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(DR("Nombre")), "", DR("Nombre"))
                ' Month and year are not taken from the row. They are reset on every load, and the
                ' integer 0 converts to the text "0".
                ComboMes.Text = 0
                TxtAno.Text = 0
                TxtApellido1.Text = IIf(System.DBNull.Value.Equals(DR("Apellido1")), "", DR("Apellido1"))
                TxtApellido2.Text = IIf(System.DBNull.Value.Equals(DR("Apellido2")), "", DR("Apellido2"))
                TxtNombres.Text = IIf(System.DBNull.Value.Equals(DR("Nombres")), "", DR("Nombres"))
                ' A NULL date becomes the string "01/01/1900", which late binding parses with the
                ' current culture. Because day and month are both 01, it yields January 1, 1900
                ' whether the culture writes the day or the month first. That date lies inside the
                ' DateTimePicker's allowed range, so the default itself never throws.
                DTPFNacimiento.Value = IIf(System.DBNull.Value.Equals(DR("FNacimiento")), "01/01/1900", DR("FNacimiento"))
                ComboNacionalidad.Text = IIf(System.DBNull.Value.Equals(DR("Nacionalidad")), "", DR("Nacionalidad"))
                txtPais.Text = IIf(System.DBNull.Value.Equals(DR("Pais")), "", DR("Pais"))
                TxtEstudios.Text = IIf(System.DBNull.Value.Equals(DR("Estudios")), "", DR("Estudios"))
                ComboEcivil.Text = IIf(System.DBNull.Value.Equals(DR("ECivil")), "", DR("ECivil"))
                ComboSexo.Text = IIf(System.DBNull.Value.Equals(DR("Sexo")), "", DR("Sexo"))
                ComboSmilitar.Text = IIf(System.DBNull.Value.Equals(DR("SMilitar")), "", DR("SMilitar"))
                ComboEstado.Text = IIf(System.DBNull.Value.Equals(DR("Estado")), "", DR("Estado"))
                ComboFPago.Text = IIf(System.DBNull.Value.Equals(DR("FPago")), "", DR("FPago"))
                TxtValeVista.Text = IIf(System.DBNull.Value.Equals(DR("ValeVista")), "", DR("ValeVista"))
                TxtBanco.Text = IIf(System.DBNull.Value.Equals(DR("Banco")), "", DR("Banco"))
                TxtSucursal.Text = IIf(System.DBNull.Value.Equals(DR("Sucursal")), "", DR("Sucursal"))
                TxtNCuenta.Text = IIf(System.DBNull.Value.Equals(DR("NCuenta")), "", DR("NCuenta"))
                TxtAFP.Text = IIf(System.DBNull.Value.Equals(DR("AFP")), "", DR("AFP"))
                ' Numeric columns reach the text boxes through culture-aware conversion. For
                ' example, a percentage of 10.5 shows as "10,5" under a culture that uses a comma
                ' for decimals.
                TxtPorcFondoAFP.Text = IIf(System.DBNull.Value.Equals(DR("PorcFondoAFP")), "", DR("PorcFondoAFP"))
                TxtPorcAdicAFP.Text = IIf(System.DBNull.Value.Equals(DR("PorcAdicAFP")), "", DR("PorcAdicAFP"))
                ComboGrati.Text = IIf(System.DBNull.Value.Equals(DR("Cgratificacion")), "", DR("Cgratificacion"))
                ' A NULL column becomes "" and leaves the box unchecked. Under Option Compare Text
                ' the test is case-insensitive: "Si", "SI" and "si" all tick the box, while "S" or
                ' "Yes" do not. Every check box below follows this same rule.
                If IIf(System.DBNull.Value.Equals(DR("CCotVolAFP")), "", DR("CCotVolAFP")) = "Si" Then
                    CheckBoxCCotVolAFP.Checked = True
                Else
                    CheckBoxCCotVolAFP.Checked = False
                End If
                If IIf(System.DBNull.Value.Equals(DR("CIsapre")), "", DR("CIsapre")) = "Si" Then
                    CheckBoxCIsapre.Checked = True
                Else
                    CheckBoxCIsapre.Checked = False
                End If

                ComboMonedaCotVolAFP.Text = IIf(System.DBNull.Value.Equals(DR("MonedaCotVolAFP")), "", DR("MonedaCotVolAFP"))
                TxtPorcCotVolAFP.Text = IIf(System.DBNull.Value.Equals(DR("PorcCotVolAFP")), "", DR("PorcCotVolAFP"))

                If IIf(System.DBNull.Value.Equals(DR("CINP")), "", DR("CINP")) = "Si" Then
                    CheckBoxCINP.Checked = True
                Else
                    CheckBoxCINP.Checked = False
                End If
                TxtPorcCotINP.Text = IIf(System.DBNull.Value.Equals(DR("PorcCotINP")), "", DR("PorcCotINP"))
                TxtCodExCaja.Text = IIf(System.DBNull.Value.Equals(DR("CodExCaja")), "", DR("CodExCaja"))
                TxtNombreExCajaReg.Text = IIf(System.DBNull.Value.Equals(DR("NombreExCajaReg")), "", DR("NombreExCajaReg"))
                TxtCodRegImpo.Text = IIf(System.DBNull.Value.Equals(DR("CodRegImpo")), "", DR("CodRegImpo"))
                TxtNombreExCajaDesa.Text = IIf(System.DBNull.Value.Equals(DR("NombreExCajaDesa")), "", DR("NombreExCajaDesa"))
                TxtIsapre.Text = IIf(System.DBNull.Value.Equals(DR("Isapre")), "", DR("Isapre"))
                TxtPorcIsapre.Text = IIf(System.DBNull.Value.Equals(DR("PorcIsapre")), "", DR("PorcIsapre"))
                TxtPesosIsapre.Text = IIf(System.DBNull.Value.Equals(DR("PesosIsapre")), "", DR("PesosIsapre"))
                TxtUFIsapre.Text = IIf(System.DBNull.Value.Equals(DR("UFIsapre")), "", DR("UFIsapre"))
                If IIf(System.DBNull.Value.Equals(DR("CLey18566")), "", DR("CLey18566")) = "Si" Then
                    CheckBoxCLey18566.Checked = True
                Else
                    CheckBoxCLey18566.Checked = False
                End If
                TxtPorcLey18566.Text = IIf(System.DBNull.Value.Equals(DR("PorcLey18566")), "", DR("PorcLey18566"))
                TxtPesosLey18566.Text = IIf(System.DBNull.Value.Equals(DR("PesosLey18566")), "", DR("PesosLey18566"))
                If IIf(System.DBNull.Value.Equals(DR("CCajaComp")), "", DR("CCajaComp")) = "Si" Then
                    CheckBoxCCajaComp.Checked = True
                Else
                    CheckBoxCCajaComp.Checked = False
                End If
                TxtCajaComp.Text = IIf(System.DBNull.Value.Equals(DR("CajaComp")), "", DR("CajaComp"))
                ' TxtObra is cleared rather than filled, so a value left from a previously shown
                ' record does not carry over.
                TxtObra.Text = ""
                TxtLabor.Text = IIf(System.DBNull.Value.Equals(DR("Labor")), "", DR("Labor"))
                TxtCargo1.Text = IIf(System.DBNull.Value.Equals(DR("Cargo1")), "", DR("Cargo1"))
                TxtArea.Text = IIf(System.DBNull.Value.Equals(DR("Area")), "", DR("Area"))
                TxtPartida.Text = IIf(System.DBNull.Value.Equals(DR("Partida")), "", DR("Partida"))
                TxtRecurso.Text = IIf(System.DBNull.Value.Equals(DR("Recurso")), "", DR("Recurso"))
                If IIf(System.DBNull.Value.Equals(DR("EsTratero")), "", DR("EsTratero")) = "Si" Then
                    chk_tratero.Checked = True
                Else
                    chk_tratero.Checked = False
                End If
                txtunidadrec.Text = IIf(System.DBNull.Value.Equals(DR("Unidad")), "", DR("Unidad"))
                cb_utiempo.Text = IIf(System.DBNull.Value.Equals(DR("Unidad2")), "", DR("Unidad2"))
                txtfactor.Text = IIf(System.DBNull.Value.Equals(DR("Factor")), "", DR("Factor"))
                ComboFormapagorem.Text = IIf(System.DBNull.Value.Equals(DR("Formapagorem")), "", DR("Formapagorem"))
                ComboValeVista1.Text = IIf(System.DBNull.Value.Equals(DR("ValeVista1")), "", DR("ValeVista1"))
                TxtTipoCuenta.Text = IIf(System.DBNull.Value.Equals(DR("TipoCuenta")), "", DR("TipoCuenta"))
                TxtCodINE.Text = IIf(System.DBNull.Value.Equals(DR("CodINE")), "", DR("CodINE"))
                TxtTipoMO.Text = IIf(System.DBNull.Value.Equals(DR("TipoMO")), "", DR("TipoMO"))
                TxtNumTarjeta.Text = IIf(System.DBNull.Value.Equals(DR("NumTarjeta")), "", DR("NumTarjeta"))
                ComboFichaPrivada.Text = IIf(System.DBNull.Value.Equals(DR("FichaPrivada")), "", DR("FichaPrivada"))
                DtpFIVaca.Value = IIf(System.DBNull.Value.Equals(DR("FIVaca")), Now, DR("FIVaca")) ' NULL: today, as an empty Text gives
                TxtAnoOEmp.Text = IIf(System.DBNull.Value.Equals(DR("AnoOEmp")), "", DR("AnoOEmp"))
                DtpVacProg.Value = IIf(System.DBNull.Value.Equals(DR("VacProg")), "01/01/1900", DR("VacProg"))
                ' TxtDiasVacaCorre is assigned again further down from the DiasVacaCorre column.
                ' That later value is the one left in the field, so the value written here from
                ' DiasVaca is replaced on every successful load.
                TxtDiasVacaCorre.Text = IIf(System.DBNull.Value.Equals(DR("DiasVaca")), "", DR("DiasVaca"))
                DTPFIngreso.Value = IIf(System.DBNull.Value.Equals(DR("FIngreso")), "01/01/1900", DR("FIngreso"))
                DTPFTermContrato.Value = IIf(System.DBNull.Value.Equals(DR("FTermContrato")), "01/01/1900", DR("FTermContrato"))
                DTPFContratoVig.Value = IIf(System.DBNull.Value.Equals(DR("FContratoVig")), "01/01/1900", DR("FContratoVig"))
                DTPFInicioContra.Value = IIf(System.DBNull.Value.Equals(DR("FInicioContra")), "01/01/1900", DR("FInicioContra"))
                DTPFecha1Cot.Value = IIf(System.DBNull.Value.Equals(DR("Fecha1Cot")), "01/01/1900", DR("Fecha1Cot"))
                If IIf(System.DBNull.Value.Equals(DR("CertSueldo")), "", DR("CertSueldo")) = "Si" Then
                    txtCertSueldo.Checked = True
                Else
                    txtCertSueldo.Checked = False
                End If
                If IIf(System.DBNull.Value.Equals(DR("CertHono")), "", DR("CertHono")) = "Si" Then
                    TxtCertHono.Checked = True
                Else
                    TxtCertHono.Checked = False
                End If
                If IIf(System.DBNull.Value.Equals(DR("CerHonSA")), "", DR("CerHonSA")) = "Si" Then
                    TxtCerHonSA.Checked = True
                Else
                    TxtCerHonSA.Checked = False
                End If
                If IIf(System.DBNull.Value.Equals(DR("CAFP")), "", DR("CAFP")) = "Si" Then
                    CheckBoxCAFP.Checked = True
                Else
                    CheckBoxCAFP.Checked = False
                End If
                TxtNombreAreaAct.Text = IIf(System.DBNull.Value.Equals(DR("NombreAreaAct")), "", DR("NombreAreaAct"))
                TxtNombrePartidaAct.Text = IIf(System.DBNull.Value.Equals(DR("NombrePartidaAct")), "", DR("NombrePartidaAct"))
                TxtIdRec.Text = IIf(System.DBNull.Value.Equals(DR("IdRec")), "", DR("IdRec"))
                ComboTipoTrabajador.Text = IIf(System.DBNull.Value.Equals(DR("TipoTrabajador")), "", DR("TipoTrabajador"))
                TxtCodAfp.Text = IIf(System.DBNull.Value.Equals(DR("CodAfp")), "", DR("CodAfp"))
                TxtCodAfpPrevired.Text = IIf(System.DBNull.Value.Equals(DR("CodAfpPrevired")), "", DR("CodAfpPrevired"))
                TxtCodIsapre.Text = IIf(System.DBNull.Value.Equals(DR("CodIsapre")), "", DR("CodIsapre"))
                TxtCodIsaprePrev.Text = IIf(System.DBNull.Value.Equals(DR("CodIsaprePrev")), "", DR("CodIsaprePrev"))
                TxtCodCaja.Text = IIf(System.DBNull.Value.Equals(DR("CodCaja")), "", DR("CodCaja"))
                TxtCodCajaPrev.Text = IIf(System.DBNull.Value.Equals(DR("CodCajaPrev")), "", DR("CodCajaPrev"))
                txtNombrePTP.Text = IIf(System.DBNull.Value.Equals(DR("NombrePTP")), "", DR("NombrePTP"))
                txtPorcenPTP.Text = IIf(System.DBNull.Value.Equals(DR("PorcenPTP")), "", DR("PorcenPTP"))
                ComboAfiliadoVoluntario.Text = IIf(System.DBNull.Value.Equals(DR("AfiliadoVoluntario")), "", DR("AfiliadoVoluntario"))
                txtNumFun.Text = IIf(System.DBNull.Value.Equals(DR("NumFun")), "", DR("NumFun"))
                TxtRutPagadorSub.Text = IIf(System.DBNull.Value.Equals(DR("RutPagadorSub")), "", DR("RutPagadorSub"))
                TxtPagadorSubsidio.Text = IIf(System.DBNull.Value.Equals(DR("PagadorSubsidio")), "", DR("PagadorSubsidio"))
                ComboTipoPlazoContrato.Text = IIf(System.DBNull.Value.Equals(DR("TipoPlazoContrato")), "", DR("TipoPlazoContrato"))
                ' TxtCresultado is emptied on every load instead of being read from the row.
                TxtCresultado.Text = ""
                ComboDerechoSegCesantia.Text = IIf(System.DBNull.Value.Equals(DR("DerechoSegCesantia")), "", DR("DerechoSegCesantia"))
                ' The button state is read back from the combo after it has been filled, so it
                ' follows the text the combo actually holds. The comparison ignores case, and a
                ' NULL column gives "", which disables the button.
                If ComboDerechoSegCesantia.Text = "Si" Then
                    btnayudaafpSC.Enabled = True
                Else
                    btnayudaafpSC.Enabled = False
                End If
                txtcodafpsc.Text = IIf(System.DBNull.Value.Equals(DR("CodAFPSCPrev")), "", DR("CodAFPSCPrev"))
                txtafpsc.Text = IIf(System.DBNull.Value.Equals(DR("AFPSegCesantia")), "", DR("AFPSegCesantia"))
                TxtCotVolInp.Text = IIf(System.DBNull.Value.Equals(DR("CotVolInp")), "", DR("CotVolInp"))
                TxtAporSustTasa.Text = IIf(System.DBNull.Value.Equals(DR("AporSustTasa")), "", DR("AporSustTasa"))
                TxtAporSustNumPer.Text = IIf(System.DBNull.Value.Equals(DR("AporSustNumPer")), "", DR("AporSustNumPer"))
                ' Each bound of this range falls back to January 1, 1900 on its own. A row with
                ' only AporSustHasta set therefore shows a range starting at that default.
                DtpAporSustDesde.Value = IIf(System.DBNull.Value.Equals(DR("AporSustDesde")), "01/01/1900", DR("AporSustDesde"))
                DtpAporSustHasta.Value = IIf(System.DBNull.Value.Equals(DR("AporSustHasta")), "01/01/1900", DR("AporSustHasta"))
                ComboTramoAsigFam.Text = IIf(System.DBNull.Value.Equals(DR("TramoAsigFam")), "", DR("TramoAsigFam"))
                ComboMayorEdad.Text = IIf(System.DBNull.Value.Equals(DR("MayorEdad")), "", DR("MayorEdad"))
                ComboCentralizaGeneral.Text = IIf(System.DBNull.Value.Equals(DR("CentralizaGeneral")), "", DR("CentralizaGeneral"))
                ComboTrabajadorJoven.Text = IIf(System.DBNull.Value.Equals(DR("TrabajadorJoven")), "", DR("TrabajadorJoven"))
                DtpIngresoVacaciones.Value = IIf(System.DBNull.Value.Equals(DR("IngresoVacaciones")), "01/01/1900", DR("IngresoVacaciones"))
                DtpFhastaVacaciones.Value = IIf(System.DBNull.Value.Equals(DR("FhastaVacaciones")), "01/01/1900", DR("FhastaVacaciones"))
                TxtDiasCorridoVaca.Text = IIf(System.DBNull.Value.Equals(DR("DiasCorridoVaca")), "", DR("DiasCorridoVaca"))
                ' This second write to TxtDiasVacaCorre overrides the value from DiasVaca assigned
                ' earlier, so the DiasVacaCorre column decides what the field finally shows.
                TxtDiasVacaCorre.Text = IIf(System.DBNull.Value.Equals(DR("DiasVacaCorre")), "", DR("DiasVacaCorre"))
                TxtDiasVacaTomados.Text = IIf(System.DBNull.Value.Equals(DR("DiasVacaTomados")), "", DR("DiasVacaTomados"))
                TxtSaldoDiasVaca.Text = IIf(System.DBNull.Value.Equals(DR("SaldoDiasVaca")), "", DR("SaldoDiasVaca"))
                ComboBoxEsContratoAdicional.Text = IIf(System.DBNull.Value.Equals(DR("EsContratoAdicional")), "", DR("EsContratoAdicional"))
                ' SqlDataReader name lookups retry case-insensitively when no exact match exists.
                ' Names such as "idSucursal", "email" or "FormaPagoAPVIndiv" therefore resolve
                ' even if the procedure returns them with different capitalization.
                txtIdSucursal.Text = IIf(System.DBNull.Value.Equals(DR("idSucursal")), "", DR("idSucursal"))
                TxtTipoSucursal.Text = IIf(System.DBNull.Value.Equals(DR("TipoSucursal")), "", DR("TipoSucursal"))
                TxtDireccion.Text = IIf(System.DBNull.Value.Equals(DR("Direccion")), "", DR("Direccion"))
                TxtComuna.Text = IIf(System.DBNull.Value.Equals(DR("Comuna")), "", DR("Comuna"))
                TxtProvincia.Text = IIf(System.DBNull.Value.Equals(DR("Provincia")), "", DR("Provincia"))
                TxtTelefono.Text = IIf(System.DBNull.Value.Equals(DR("Telefono")), "", DR("Telefono"))
                TxtTelefono2.Text = IIf(System.DBNull.Value.Equals(DR("Telefono2")), "", DR("Telefono2"))
                TxtCelular.Text = IIf(System.DBNull.Value.Equals(DR("Celular")), "", DR("Celular"))
                TxtEmail.Text = IIf(System.DBNull.Value.Equals(DR("email")), "", DR("email"))
                TxtTotalCargas.Text = IIf(System.DBNull.Value.Equals(DR("TotalCargas")), "", DR("TotalCargas"))


                ' Five groups follow, suffixed Indiv, ColecTraba, ColecEmp, DepConv and Indiv2.
                ' Each repeats the same seven column stems: InstitucionAPV, CodIntsAPV,
                ' NumContratoAPV, FormaPagoAPV, MontoAPV, MontoAPVUF and MontoAPVPorc. A column
                ' name is its stem followed by the group suffix, for example MontoAPV plus
                ' ColecEmp gives MontoAPVColecEmp.
                TxtInstitucionAPVIndiv.Text = IIf(System.DBNull.Value.Equals(DR("InstitucionAPVIndiv")), "", DR("InstitucionAPVIndiv"))
                TxtCodIntsAPVIndiv.Text = IIf(System.DBNull.Value.Equals(DR("CodIntsAPVIndiv")), "", DR("CodIntsAPVIndiv"))
                TxtNumContratoAPVIndiv.Text = IIf(System.DBNull.Value.Equals(DR("NumContratoAPVIndiv")), "", DR("NumContratoAPVIndiv"))
                ComboFormaPagoApvIndiv.Text = IIf(System.DBNull.Value.Equals(DR("FormaPagoAPVIndiv")), "", DR("FormaPagoAPVIndiv"))
                TxtMontoAPVIndiv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVIndiv")), "", DR("MontoAPVIndiv"))
                TxtMontoAPVUFIndiv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVUFIndiv")), "", DR("MontoAPVUFIndiv"))
                TxtMontoAPVPorcIndiv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVPorcIndiv")), "", DR("MontoAPVPorcIndiv"))


                ' Same seven-column pattern, with the ColecTraba suffix.
                TxtInstitucionAPVColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("InstitucionAPVColecTraba")), "", DR("InstitucionAPVColecTraba"))
                TxtCodIntsAPVColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("CodIntsAPVColecTraba")), "", DR("CodIntsAPVColecTraba"))
                TxtNumContratoAPVColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("NumContratoAPVColecTraba")), "", DR("NumContratoAPVColecTraba"))
                ComboFormaPagoApvColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("FormaPagoAPVColecTraba")), "", DR("FormaPagoAPVColecTraba"))
                TxtMontoAPVColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVColecTraba")), "", DR("MontoAPVColecTraba"))
                txtMontoAPVUFColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVUFColecTraba")), "", DR("MontoAPVUFColecTraba"))
                TxtMontoAPVPorcColecTraba.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVPorcColecTraba")), "", DR("MontoAPVPorcColecTraba"))

                ' Same seven-column pattern, with the ColecEmp suffix.
                TxtInstitucionAPVColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("InstitucionAPVColecEmp")), "", DR("InstitucionAPVColecEmp"))
                TxtCodIntsAPVColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("CodIntsAPVColecEmp")), "", DR("CodIntsAPVColecEmp"))
                TxtNumContratoAPVColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("NumContratoAPVColecEmp")), "", DR("NumContratoAPVColecEmp"))
                ComboFormaPagoAPVColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("FormaPagoAPVColecEmp")), "", DR("FormaPagoAPVColecEmp"))
                TxtMontoAPVColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVColecEmp")), "", DR("MontoAPVColecEmp"))
                txtMontoAPVUFColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVUFColecEmp")), "", DR("MontoAPVUFColecEmp"))
                TxtMontoAPVPorcColecEmp.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVPorcColecEmp")), "", DR("MontoAPVPorcColecEmp"))

                ' Same seven-column pattern, with the DepConv suffix.
                TxtInstitucionAPVDepConv.Text = IIf(System.DBNull.Value.Equals(DR("InstitucionAPVDepConv")), "", DR("InstitucionAPVDepConv"))
                TxtCodIntsAPVDepConv.Text = IIf(System.DBNull.Value.Equals(DR("CodIntsAPVDepConv")), "", DR("CodIntsAPVDepConv"))
                TxtNumContratoAPVDepConv.Text = IIf(System.DBNull.Value.Equals(DR("NumContratoAPVDepConv")), "", DR("NumContratoAPVDepConv"))
                ComboFormaPagoAPVDepConv.Text = IIf(System.DBNull.Value.Equals(DR("FormaPagoAPVDepConv")), "", DR("FormaPagoAPVDepConv"))
                TxtMontoAPVDepConv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVDepConv")), "", DR("MontoAPVDepConv"))
                TxtMontoAPVUFDepConv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVUFDepConv")), "", DR("MontoAPVUFDepConv"))
                TxtMontoAPVPorcDepConv.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVPorcDepConv")), "", DR("MontoAPVPorcDepConv"))

                ' Indiv2 repeats the Indiv stems with a trailing 2 and fills its own separate set
                ' of controls, so the two individual groups never overwrite each other.
                TxtInstitucionAPVIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("InstitucionAPVIndiv2")), "", DR("InstitucionAPVIndiv2"))
                TxtCodIntsAPVIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("CodIntsAPVIndiv2")), "", DR("CodIntsAPVIndiv2"))
                TxtNumContratoAPVIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("NumContratoAPVIndiv2")), "", DR("NumContratoAPVIndiv2"))
                ComboFormaPagoApvIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("FormaPagoAPVIndiv2")), "", DR("FormaPagoAPVIndiv2"))
                TxtMontoAPVIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVIndiv2")), "", DR("MontoAPVIndiv2"))
                TxtMontoAPVUFIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVUFIndiv2")), "", DR("MontoAPVUFIndiv2"))
                TxtMontoAPVPorcIndiv2.Text = IIf(System.DBNull.Value.Equals(DR("MontoAPVPorcIndiv2")), "", DR("MontoAPVPorcIndiv2"))



            End If
            ' The reader is closed whether or not a row was found, and before Cierra_Coneccion, so
            ' no open result set remains on Conn when it is closed. Both calls are reached only if
            ' every line above completes, so an exception from the query or from any conversion
            ' skips them.
            DR.Close()
            Call Cierra_Coneccion()

        End If

    End Sub

End Class
