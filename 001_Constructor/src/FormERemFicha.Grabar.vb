' Saves the employee record shown on FormERemFicha with one call to the TORVEREX_RemFicha_Grabar
' stored procedure. Grabar reads each control into a named SqlParameter and uses VELTEVIK_Pais and
' CheckBoxCAFP to choose between alternative controls. It runs the command over the shared Conn
' and stores the procedure's output id in Xidficha, so the next save sends that id back as
' @idficha. The steps must run in order: Abre_Coneccion before the command executes,
' Cierra_Coneccion before the output id is read, and Activa_Campos(3) only after both have
' succeeded. Option Compare Text makes every = between strings here ignore case, so VELTEVIK_Pais
' = "Mexico" also matches "MEXICO".
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics
Imports System.IO
Imports System.Drawing
Imports System.Math

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sends every field of the form to TORVEREX_RemFicha_Grabar in one call, then stores the id the
    ''' procedure returns in Xidficha and calls Activa_Campos(3). Any exception, whether from
    ''' reading a box or from the database, ends the save at that point and is shown in a message
    ''' box. Grabar returns normally either way, so callers cannot tell from it whether the record
    ''' was written.
    ''' </summary>
    Private Sub Grabar()
        Try
            ' Opens the shared Conn that the command below is built on. It must be open before
            ' ExecuteReader runs, and if opening throws, the rest of the Try is skipped and the
            ' message box is shown.
            Abre_Coneccion(False)
            ' The command is tied to Conn when it is constructed, so it uses whichever connection
            ' object Abre_Coneccion has left in that field.
            Dim cmdInsertar As New SqlCommand("TORVEREX_RemFicha_Grabar", Conn)

            ' With StoredProcedure, the command text is only the procedure name. SqlClient matches
            ' each parameter to the procedure by its @name, not by the order of the Add calls, so
            ' the parameters below can be added in any order.
            cmdInsertar.CommandType = CommandType.StoredProcedure
            ' The size of a VarChar parameter is the most characters sent, and SqlClient cuts
            ' longer text to that size. A 40-character entry here reaches the procedure as its
            ' first 30 characters. ComboAsignacion passes its displayed text, not a bound value.
            Dim ParamAsigFamiliar As New SqlParameter("@AsigFamiliar", SqlDbType.VarChar, 30)
            ParamAsigFamiliar.Value = ComboAsignacion.Text
            cmdInsertar.Parameters.Add(ParamAsigFamiliar)
            Dim PCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ' VELTEVIK_Cliente and VELTEVIK_Empresa are not read from any control. They come from
            ' fields that this method never sets, so they must already hold values when Grabar
            ' runs.
            PCliente.Value = VELTEVIK_Cliente
            cmdInsertar.Parameters.Add(PCliente)
            Dim PEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            PEmpresa.Value = VELTEVIK_Empresa
            cmdInsertar.Parameters.Add(PEmpresa)
            Dim PIdficha As New SqlParameter("@idficha", SqlDbType.BigInt)
            ' Xidficha holds the id that the previous successful Grabar copied from @IdfichaAct,
            ' so repeated saves from the same form send the id the procedure last returned. What
            ' the procedure does with that id is decided on the server.
            PIdficha.Value = Xidficha
            cmdInsertar.Parameters.Add(PIdficha)
            Dim PIdPer As New SqlParameter("@IdPer", SqlDbType.BigInt)
            ' Val reads the leading number of the text, ignores the rest and always uses a period
            ' as the decimal point. "" gives 0, "42abc" gives 42 and "abc" gives 0. A blank or
            ' non-numeric person id is therefore sent as 0 instead of stopping the save.
            PIdPer.Value = Val(TxtIdPer.Text)
            cmdInsertar.Parameters.Add(PIdPer)
            Dim PNficha As New SqlParameter("@NFicha", SqlDbType.VarChar, 30)
            ' The ficha number is sent exactly as typed, as text. Its correlative is sent
            ' separately below as an Int.
            PNficha.Value = TxtNficha.Text
            cmdInsertar.Parameters.Add(PNficha)
            Dim PCorrNFicha As New SqlParameter("@CorrNFicha", SqlDbType.Int)
            ' An empty correlative is sent as 0. Otherwise the raw text is passed and converted to
            ' Int only when the command executes, so text such as "7a" fails at execution and ends
            ' in the Catch. IIf evaluates both arguments, which costs nothing here because both
            ' are plain values.
            PCorrNFicha.Value = IIf(String.IsNullOrEmpty(txtNroCorrelativo.Text), 0, txtNroCorrelativo.Text)
            cmdInsertar.Parameters.Add(PCorrNFicha)
            Dim PRut As New SqlParameter("@Rut", SqlDbType.VarChar, 30)
            ' Only the Rut is trimmed before sending. Every other text box is sent with any
            ' leading or trailing spaces it holds.
            PRut.Value = TxtRut.Text.Trim
            cmdInsertar.Parameters.Add(PRut)
            Dim PNombre As New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
            ' @Nombre takes the single name box, and the surnames and given names follow as
            ' separate parameters. None of these is built from the others here, so each is sent as
            ' typed even if they do not agree.
            PNombre.Value = TxtNombre.Text
            cmdInsertar.Parameters.Add(PNombre)
            Dim PMes As New SqlParameter("@Mes", SqlDbType.Int)
            ' Month and year also go through Val, so a combo text like "3 x" is sent as 3 and text
            ' that starts with a letter is sent as 0.
            PMes.Value = Val(ComboMes.Text)
            cmdInsertar.Parameters.Add(PMes)
            Dim PAno As New SqlParameter("@Ano", SqlDbType.Int)
            PAno.Value = Val(TxtAno.Text)
            cmdInsertar.Parameters.Add(PAno)
            ' The surname parameters hold 20 characters and given names 25, fewer than @Nombre's
            ' 50, so a long surname can be cut here while still complete in @Nombre.
            Dim PApellido1 As New SqlParameter("@Apellido1", SqlDbType.VarChar, 20)
            PApellido1.Value = TxtApellido1.Text
            cmdInsertar.Parameters.Add(PApellido1)
            Dim PApellido2 As New SqlParameter("@Apellido2", SqlDbType.VarChar, 20)
            PApellido2.Value = TxtApellido2.Text
            cmdInsertar.Parameters.Add(PApellido2)
            Dim PNombres As New SqlParameter("@Nombres", SqlDbType.VarChar, 25)
            PNombres.Value = TxtNombres.Text
            cmdInsertar.Parameters.Add(PNombres)

            Dim PFNacimiento As New SqlParameter("@FNacimiento", SqlDbType.VarChar, 10)
            ' Value is a DateTime placed in a VarChar(10) parameter, so it becomes text only when
            ' the command runs. What the procedure receives then depends on the current culture's
            ' date format and the 10-character size. The later dates that use a picker's Text go
            ' out in the control's display format instead.
            PFNacimiento.Value = DTPFNacimiento.Value
            cmdInsertar.Parameters.Add(PFNacimiento)
            Dim PNacionalidad As New SqlParameter("@Nacionalidad", SqlDbType.VarChar, 20)
            PNacionalidad.Value = ComboNacionalidad.Text
            cmdInsertar.Parameters.Add(PNacionalidad)
            Dim PPais As New SqlParameter("@Pais", SqlDbType.VarChar, 20)
            ' The country typed on the form is sent as @Pais. It is separate from VELTEVIK_Pais,
            ' which in this method only chooses between alternative controls.
            PPais.Value = txtPais.Text
            cmdInsertar.Parameters.Add(PPais)
            Dim PEstudios As New SqlParameter("@Estudios", SqlDbType.VarChar, 30)
            PEstudios.Value = TxtEstudios.Text
            cmdInsertar.Parameters.Add(PEstudios)
            Dim PECivil As New SqlParameter("@ECivil", SqlDbType.VarChar, 20)
            ' Under Option Compare Text this matches "Mexico" in any letter case. For that
            ' country, marital status comes from the free-text box, and every other country uses
            ' the combo's text.
            If VELTEVIK_Pais = "Mexico" Then
                PECivil.Value = TxtEstadoCivil.Text
            Else
                PECivil.Value = ComboEcivil.Text
            End If
            cmdInsertar.Parameters.Add(PECivil)
            Dim PSexo As New SqlParameter("@Sexo", SqlDbType.VarChar, 20)
            PSexo.Value = ComboSexo.Text
            cmdInsertar.Parameters.Add(PSexo)
            Dim PSMilitar As New SqlParameter("@SMilitar", SqlDbType.VarChar, 20)
            PSMilitar.Value = ComboSmilitar.Text
            cmdInsertar.Parameters.Add(PSMilitar)
            ' A photo is always sent. When the picture box is empty it is first given its
            ' InitialImage, which also leaves that image showing on the form after the save. If
            ' InitialImage is Nothing as well, Save throws and the save stops in the Catch.
            Dim PFoto As New SqlParameter("@ImagenEmpleado", SqlDbType.Image)
            Dim MS As New MemoryStream()
            If IsNothing(PboxFotoEmpleado.Image) Then PboxFotoEmpleado.Image = PboxFotoEmpleado.InitialImage
            ' The picture is re-encoded as JPEG whatever format it was loaded in, so the bytes
            ' sent are a JPEG rendering of what the picture box currently holds.
            PboxFotoEmpleado.Image.Save(MS, Imaging.ImageFormat.Jpeg)
            PFoto.Value = MS.GetBuffer
            cmdInsertar.Parameters.Add(PFoto)
            Dim PtallaRopa As New SqlParameter("@TallaRopa", SqlDbType.VarChar, 5)
            PtallaRopa.Value = txtTallaRopa.Text
            cmdInsertar.Parameters.Add(PtallaRopa)
            Dim PtallaCalzado As New SqlParameter("@TallaCalzado", SqlDbType.VarChar, 5)
            PtallaCalzado.Value = txtTallaCalzado.Text
            cmdInsertar.Parameters.Add(PtallaCalzado)
            Dim PcontactoEmergencia As New SqlParameter("@ContactoEmergencia", SqlDbType.VarChar, 20)
            PcontactoEmergencia.Value = txtContactoEmergencia.Text
            cmdInsertar.Parameters.Add(PcontactoEmergencia)
            Dim PEstado As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            ' Status, payment and bank details are sent as the text the controls show. No check is
            ' made here that they are consistent with one another.
            PEstado.Value = ComboEstado.Text
            cmdInsertar.Parameters.Add(PEstado)
            Dim PFPago As New SqlParameter("@FPago", SqlDbType.VarChar, 20)
            PFPago.Value = ComboFPago.Text
            cmdInsertar.Parameters.Add(PFPago)
            Dim PValeVista As New SqlParameter("@ValeVista", SqlDbType.VarChar, 30)
            PValeVista.Value = TxtValeVista.Text
            cmdInsertar.Parameters.Add(PValeVista)
            Dim PBanco As New SqlParameter("@Banco", SqlDbType.VarChar, 20)
            PBanco.Value = TxtBanco.Text
            cmdInsertar.Parameters.Add(PBanco)
            Dim PSucursal As New SqlParameter("@Sucursal", SqlDbType.VarChar, 20)
            PSucursal.Value = TxtSucursal.Text
            cmdInsertar.Parameters.Add(PSucursal)
            Dim PNCuenta As New SqlParameter("@NCuenta", SqlDbType.VarChar, 20)
            PNCuenta.Value = TxtNCuenta.Text
            cmdInsertar.Parameters.Add(PNCuenta)
            ' Chile is matched by upper-casing the setting. In this branch the AFP name and the
            ' fund and extra percentages are read from the form whatever CheckBoxCAFP says.
            ' TxtPorcFondoAFP and TxtPorcAdicAFP must therefore hold numbers, or CDbl throws and
            ' the save stops.
            If VELTEVIK_Pais.ToUpper = "CHILE" Then
                Dim PAFP1 As New SqlParameter("@AFP", SqlDbType.VarChar, 50)
                ' The voluntary AFP name in txtafpvol replaces TxtAFP only when the AFP box is
                ' unchecked and txtafpvol is not empty. Unchecked with txtafpvol filled sends
                ' txtafpvol; checked sends TxtAFP even if txtafpvol is filled. And evaluates both
                ' sides, which only costs reading the text.
                If CheckBoxCAFP.Checked = False And Not txtafpvol.Text = "" Then
                    PAFP1.Value = txtafpvol.Text
                Else
                    PAFP1.Value = TxtAFP.Text
                End If
                cmdInsertar.Parameters.Add(PAFP1)
                Dim PPorcFondoAFP As New SqlParameter("@PorcFondoAFP", SqlDbType.Money)
                ' Unlike Val, CDbl throws on empty or non-numeric text. An empty percentage box
                ' here ends the whole save, and the exception is shown in the message box.
                PPorcFondoAFP.Value = CDbl(TxtPorcFondoAFP.Text)
                cmdInsertar.Parameters.Add(PPorcFondoAFP)
                Dim PPorcAdicAFP As New SqlParameter("@PorcAdicAFP", SqlDbType.Money)
                PPorcAdicAFP.Value = CDbl(TxtPorcAdicAFP.Text)
                cmdInsertar.Parameters.Add(PPorcAdicAFP)
                Dim PCCotVolAFP As New SqlParameter("@CCotVolAFP", SqlDbType.VarChar, 2)
                ' In Chile the voluntary-contribution flag follows its own checkbox,
                ' CheckBoxCCotVolAFP. Outside Chile the same parameter is derived from
                ' CheckBoxCAFP instead.
                If CheckBoxCCotVolAFP.Checked = True Then
                    PCCotVolAFP.Value = "Si"
                Else
                    PCCotVolAFP.Value = "No"
                End If
                cmdInsertar.Parameters.Add(PCCotVolAFP)
                Dim PMonedaCotVolAFP As New SqlParameter("@MonedaCotVolAFP", SqlDbType.VarChar, 20)
                ' The currency of the voluntary contribution is sent from the combo in every
                ' branch, even when the flag beside it is "No".
                PMonedaCotVolAFP.Value = ComboMonedaCotVolAFP.Text
                cmdInsertar.Parameters.Add(PMonedaCotVolAFP)
                Dim PPorcCotVolAFP As New SqlParameter("@PorcCotVolAFP", SqlDbType.Money)
                ' IsNumeric and CDbl both follow the regional decimal separator, so under a comma
                ' decimal culture "0,5" is read as 0.5 and txtcotvolnoafp is used.
                If CheckBoxCAFP.Checked = False AndAlso NumeroOCero(txtcotvolnoafp.Text) > 0 Then
                    ' With AFP unchecked and a positive value in txtcotvolnoafp, that value is
                    ' sent. Otherwise TxtPorcCotVolAFP is sent; for example, AFP checked with
                    ' txtcotvolnoafp at 2 still sends TxtPorcCotVolAFP, which must then hold a
                    ' number.
                    PPorcCotVolAFP.Value = CDbl(txtcotvolnoafp.Text)
                Else
                    PPorcCotVolAFP.Value = CDbl(TxtPorcCotVolAFP.Text)
                End If

                cmdInsertar.Parameters.Add(PPorcCotVolAFP)

            Else
                ' Outside Chile the same six AFP parameters, @AFP through @PorcCotVolAFP, are
                ' added on both paths, so the procedure always receives them. Only their values
                ' change with CheckBoxCAFP.
                If CheckBoxCAFP.Checked = True Then
                    Dim PAFP3 As New SqlParameter("@AFP", SqlDbType.VarChar, 50)
                    PAFP3.Value = TxtAFP.Text
                    cmdInsertar.Parameters.Add(PAFP3)
                    Dim PPorcFondoAFP As New SqlParameter("@PorcFondoAFP", SqlDbType.Money)
                    PPorcFondoAFP.Value = CDbl(TxtPorcFondoAFP.Text)
                    cmdInsertar.Parameters.Add(PPorcFondoAFP)
                    Dim PPorcAdicAFP As New SqlParameter("@PorcAdicAFP", SqlDbType.Money)
                    PPorcAdicAFP.Value = CDbl(TxtPorcAdicAFP.Text)
                    cmdInsertar.Parameters.Add(PPorcAdicAFP)
                    Dim PCCotVolAFP As New SqlParameter("@CCotVolAFP", SqlDbType.VarChar, 2)
                    ' Here the flag is "Si" whenever the AFP box is checked, without reading
                    ' CheckBoxCCotVolAFP.
                    PCCotVolAFP.Value = "Si"
                    cmdInsertar.Parameters.Add(PCCotVolAFP)
                    Dim PMonedaCotVolAFP As New SqlParameter("@MonedaCotVolAFP", SqlDbType.VarChar, 20)
                    PMonedaCotVolAFP.Value = ComboMonedaCotVolAFP.Text
                    cmdInsertar.Parameters.Add(PMonedaCotVolAFP)
                    Dim PPorcCotVolAFP As New SqlParameter("@PorcCotVolAFP", SqlDbType.Money)
                    ' Unlike the Chile branch, a positive txtcotvolnoafp is used here even though
                    ' the AFP box is checked.
                    If NumeroOCero(txtcotvolnoafp.Text) > 0 Then
                        PPorcCotVolAFP.Value = CDbl(txtcotvolnoafp.Text)
                    Else
                        PPorcCotVolAFP.Value = CDbl(TxtPorcCotVolAFP.Text)
                    End If

                    cmdInsertar.Parameters.Add(PPorcCotVolAFP)
                Else
                    Dim PAFP3 As New SqlParameter("@AFP", SqlDbType.VarChar, 50)
                    ' With AFP unchecked outside Chile, the name is blank and both percentages are
                    ' zero. The currency and the voluntary percentage are still read from the
                    ' form, so TxtPorcCotVolAFP must convert whenever txtcotvolnoafp is not
                    ' positive.
                    PAFP3.Value = ""
                    cmdInsertar.Parameters.Add(PAFP3)
                    Dim PPorcFondoAFP As New SqlParameter("@PorcFondoAFP", SqlDbType.Money)
                    PPorcFondoAFP.Value = CDbl("0")
                    cmdInsertar.Parameters.Add(PPorcFondoAFP)
                    Dim PPorcAdicAFP As New SqlParameter("@PorcAdicAFP", SqlDbType.Money)
                    PPorcAdicAFP.Value = CDbl("0")
                    cmdInsertar.Parameters.Add(PPorcAdicAFP)
                    Dim PCCotVolAFP As New SqlParameter("@CCotVolAFP", SqlDbType.VarChar, 2)
                    PCCotVolAFP.Value = "No"
                    cmdInsertar.Parameters.Add(PCCotVolAFP)
                    Dim PMonedaCotVolAFP As New SqlParameter("@MonedaCotVolAFP", SqlDbType.VarChar, 20)
                    PMonedaCotVolAFP.Value = ComboMonedaCotVolAFP.Text
                    cmdInsertar.Parameters.Add(PMonedaCotVolAFP)
                    Dim PPorcCotVolAFP As New SqlParameter("@PorcCotVolAFP", SqlDbType.Money)
                    ' Same choice as the checked branch: a positive txtcotvolnoafp overrides
                    ' TxtPorcCotVolAFP.
                    If NumeroOCero(txtcotvolnoafp.Text) > 0 Then
                        PPorcCotVolAFP.Value = CDbl(txtcotvolnoafp.Text)
                    Else
                        PPorcCotVolAFP.Value = CDbl(TxtPorcCotVolAFP.Text)
                    End If

                    cmdInsertar.Parameters.Add(PPorcCotVolAFP)

                End If
            End If
            ' Each checkbox flag is mapped to the text "Si" or "No", and VarChar(2) holds exactly
            ' those two values.
            Dim PCINP As New SqlParameter("@CINP", SqlDbType.VarChar, 2)
            If CheckBoxCINP.Checked = True Then
                PCINP.Value = "Si"
            Else
                PCINP.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCINP)
            Dim PPorcCotINP As New SqlParameter("@PorcCotINP", SqlDbType.Money)
            ' This CDbl and the ones below run for every country. Each of these numeric boxes must
            ' hold a number in the current culture's format before the call can reach the
            ' database.
            PPorcCotINP.Value = CDbl(TxtPorcCotINP.Text)
            cmdInsertar.Parameters.Add(PPorcCotINP)
            Dim PCodExCaja As New SqlParameter("@CodExCaja", SqlDbType.VarChar, 20)
            PCodExCaja.Value = TxtCodExCaja.Text
            cmdInsertar.Parameters.Add(PCodExCaja)
            Dim PCodRegImpo As New SqlParameter("@CodRegImpo", SqlDbType.VarChar, 20)
            PCodRegImpo.Value = TxtCodRegImpo.Text
            cmdInsertar.Parameters.Add(PCodRegImpo)
            Dim PCIsapre As New SqlParameter("@CIsapre", SqlDbType.VarChar, 2)
            ' The Isapre flag is separate from the Isapre name, percentage, peso and UF amounts
            ' that follow. Those are converted and sent whether or not the box is checked, so
            ' their numeric boxes must hold numbers even when the flag is "No".
            If CheckBoxCIsapre.Checked = True Then
                PCIsapre.Value = "Si"
            Else
                PCIsapre.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCIsapre)
            Dim PIsapre As New SqlParameter("@Isapre", SqlDbType.VarChar, 20)
            PIsapre.Value = TxtIsapre.Text
            cmdInsertar.Parameters.Add(PIsapre)
            Dim PPorcIsapre As New SqlParameter("@PorcIsapre", SqlDbType.Money)
            PPorcIsapre.Value = CDbl(TxtPorcIsapre.Text)
            cmdInsertar.Parameters.Add(PPorcIsapre)
            Dim PPesosIsapre As New SqlParameter("@PesosIsapre", SqlDbType.Money)
            PPesosIsapre.Value = CDbl(TxtPesosIsapre.Text)
            cmdInsertar.Parameters.Add(PPesosIsapre)
            Dim PUFIsapre As New SqlParameter("@UFIsapre", SqlDbType.Money)
            PUFIsapre.Value = CDbl(TxtUFIsapre.Text)
            cmdInsertar.Parameters.Add(PUFIsapre)
            Dim PCLey18566 As New SqlParameter("@CLey18566", SqlDbType.VarChar, 2)
            If CheckBoxCLey18566.Checked = True Then
                PCLey18566.Value = "Si"
            Else
                PCLey18566.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCLey18566)
            ' As with Isapre, the percentage and peso amounts are converted and sent even when
            ' this flag is "No".
            Dim PPorcLey18566 As New SqlParameter("@PorcLey18566", SqlDbType.Money)
            PPorcLey18566.Value = CDbl(TxtPorcLey18566.Text)
            cmdInsertar.Parameters.Add(PPorcLey18566)
            Dim PPesosLey18566 As New SqlParameter("@PesosLey18566", SqlDbType.Money)
            PPesosLey18566.Value = CDbl(TxtPesosLey18566.Text)
            cmdInsertar.Parameters.Add(PPesosLey18566)
            Dim PCCajaComp As New SqlParameter("@CCajaComp", SqlDbType.VarChar, 2)
            ' The caja flag and the caja name are independent; the name is sent even with the box
            ' unchecked.
            If CheckBoxCCajaComp.Checked = True Then
                PCCajaComp.Value = "Si"
            Else
                PCCajaComp.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCCajaComp)
            Dim PCajaComp As New SqlParameter("@CajaComp", SqlDbType.VarChar, 20)
            PCajaComp.Value = TxtCajaComp.Text
            cmdInsertar.Parameters.Add(PCajaComp)
            Dim PObra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            PObra.Value = TxtObra.Text
            cmdInsertar.Parameters.Add(PObra)
            Dim PLabor As New SqlParameter("@Labor", SqlDbType.VarChar, 30)
            PLabor.Value = TxtLabor.Text
            cmdInsertar.Parameters.Add(PLabor)
            Dim PCargo1 As New SqlParameter("@Cargo1", SqlDbType.VarChar, 50)
            PCargo1.Value = TxtCargo1.Text
            cmdInsertar.Parameters.Add(PCargo1)
            Dim PArea As New SqlParameter("@Area", SqlDbType.VarChar, 50)
            PArea.Value = TxtArea.Text
            cmdInsertar.Parameters.Add(PArea)
            Dim PPartida As New SqlParameter("@Partida", SqlDbType.VarChar, 50)
            PPartida.Value = TxtPartida.Text
            cmdInsertar.Parameters.Add(PPartida)
            Dim PRecurso As New SqlParameter("@Recurso", SqlDbType.VarChar, 50)
            PRecurso.Value = TxtRecurso.Text
            cmdInsertar.Parameters.Add(PRecurso)
            Dim PTipoDeposito As New SqlParameter("@TipoDeposito", SqlDbType.VarChar, 50)
            ' Combo boxes in this part pass their displayed Text. Only ComboCodINE and the cbo
            ' lists near the end pass SelectedValue, the bound value behind the selection, which
            ' can differ from what the user sees.
            PTipoDeposito.Value = ComboTipoDeposito.Text
            cmdInsertar.Parameters.Add(PTipoDeposito)
            Dim PFormapagorem As New SqlParameter("@Formapagorem", SqlDbType.VarChar, 50)
            ' Same country rule as for marital status: Mexico takes the free-text payment form and
            ' every other country takes the combo.
            If VELTEVIK_Pais = "Mexico" Then
                PFormapagorem.Value = txtFormaPago.Text
            Else
                PFormapagorem.Value = ComboFormapagorem.Text
            End If
            cmdInsertar.Parameters.Add(PFormapagorem)
            Dim PValeVista2 As New SqlParameter("@ValeVista1", SqlDbType.VarChar, 30)
            ' @ValeVista1 comes from ComboValeVista1, while @ValeVista above came from
            ' TxtValeVista; both are sent on every save.
            PValeVista2.Value = ComboValeVista1.Text
            cmdInsertar.Parameters.Add(PValeVista2)
            Dim PTipoCuenta As New SqlParameter("@TipoCuenta", SqlDbType.VarChar, 30)
            PTipoCuenta.Value = TxtTipoCuenta.Text
            cmdInsertar.Parameters.Add(PTipoCuenta)
            Dim PCodINE As New SqlParameter("@CodINE", SqlDbType.VarChar, 30)
            ' SelectedValue is an Object, so with nothing selected it is Nothing.
            ' String.IsNullOrEmpty treats that as empty after the implicit conversion, and 0 is
            ' sent instead. Any other selection is sent as its bound value, cut to 30 characters.
            PCodINE.Value = IIf(String.IsNullOrEmpty(ComboCodINE.SelectedValue), 0, ComboCodINE.SelectedValue)
            cmdInsertar.Parameters.Add(PCodINE)
            Dim PTipoMO As New SqlParameter("@TipoMO", SqlDbType.VarChar, 50)
            PTipoMO.Value = TxtTipoMO.Text
            cmdInsertar.Parameters.Add(PTipoMO)
            Dim PNumTarjeta As New SqlParameter("@NumTarjeta", SqlDbType.VarChar, 30)
            PNumTarjeta.Value = TxtNumTarjeta.Text
            cmdInsertar.Parameters.Add(PNumTarjeta)
            Dim PFichaPrivada As New SqlParameter("@FichaPrivada", SqlDbType.VarChar, 2)
            ' @FichaPrivada takes the combo's displayed text, up to two characters.
            PFichaPrivada.Value = ComboFichaPrivada.Text
            cmdInsertar.Parameters.Add(PFichaPrivada)
            Dim PFIVaca As New SqlParameter("@FIVaca", SqlDbType.VarChar, 10)
            PFIVaca.Value = DtpFIVaca.Value
            cmdInsertar.Parameters.Add(PFIVaca)
            Dim PAnoOEmp As New SqlParameter("@AnoOEmp", SqlDbType.Money)
            ' The value sent as @AnoOEmp is read from TxtdiasOEmp through CDbl, so that box must
            ' never be empty when saving.
            PAnoOEmp.Value = CDbl(TxtdiasOEmp.Text)
            cmdInsertar.Parameters.Add(PAnoOEmp)
            Dim PVacProg As New SqlParameter("@VacProg", SqlDbType.VarChar, 10)
            PVacProg.Value = DtpVacProg.Value
            cmdInsertar.Parameters.Add(PVacProg)
            Dim PDiasVaca As New SqlParameter("@DiasVaca", SqlDbType.Int)
            ' TxtDiasVacaCorre feeds both @DiasVaca here and @DiasVacaCorre further down, so the
            ' two parameters always carry the same number, one as Int and one as BigInt.
            PDiasVaca.Value = Val(TxtDiasVacaCorre.Text)
            cmdInsertar.Parameters.Add(PDiasVaca)
            Dim PFIngreso As New SqlParameter("@FIngreso", SqlDbType.VarChar, 10)
            ' The entry, contract and first-contribution dates use the same DateTime-to-text
            ' conversion as the birth date.
            PFIngreso.Value = DTPFIngreso.Value
            cmdInsertar.Parameters.Add(PFIngreso)
            Dim PFTermContrato As New SqlParameter("@FTermContrato", SqlDbType.VarChar, 10)
            PFTermContrato.Value = DTPFTermContrato.Value
            cmdInsertar.Parameters.Add(PFTermContrato)
            Dim PFContratoVig As New SqlParameter("@FContratoVig", SqlDbType.VarChar, 10)
            PFContratoVig.Value = DTPFContratoVig.Value
            cmdInsertar.Parameters.Add(PFContratoVig)
            Dim PFInicioContra As New SqlParameter("@FInicioContra", SqlDbType.VarChar, 10)
            PFInicioContra.Value = DTPFInicioContra.Value
            cmdInsertar.Parameters.Add(PFInicioContra)
            Dim PFecha1Cot As New SqlParameter("@Fecha1Cot", SqlDbType.VarChar, 10)
            PFecha1Cot.Value = DTPFecha1Cot.Value
            cmdInsertar.Parameters.Add(PFecha1Cot)
            Dim PCertSueldo As New SqlParameter("@CertSueldo", SqlDbType.VarChar, 2)
            ' txtCertSueldo, TxtCertHono and TxtCerHonSA are read through Checked, so each behaves
            ' as a checkbox mapped to "Si" or "No".
            If txtCertSueldo.Checked = True Then
                PCertSueldo.Value = "Si"
            Else
                PCertSueldo.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCertSueldo)
            Dim PCertHono As New SqlParameter("@CertHono", SqlDbType.VarChar, 2)
            If TxtCertHono.Checked = True Then
                PCertHono.Value = "Si"
            Else
                PCertHono.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCertHono)
            Dim PCerHonSA As New SqlParameter("@CerHonSA", SqlDbType.VarChar, 2)
            ' This parameter is added before its value is set. That works because SqlClient reads
            ' Value only when the command executes.
            cmdInsertar.Parameters.Add(PCerHonSA)
            If TxtCerHonSA.Checked = True Then
                PCerHonSA.Value = "Si"
            Else
                PCerHonSA.Value = "No"
            End If
            Dim PCAFP As New SqlParameter("@CAFP", SqlDbType.VarChar, 2)
            If CheckBoxCAFP.Checked = True Then
                PCAFP.Value = "Si"
            Else
                PCAFP.Value = "No"
            End If
            cmdInsertar.Parameters.Add(PCAFP)
            Dim PNombreAreaAct As New SqlParameter("@NombreAreaAct", SqlDbType.VarChar, 50)
            PNombreAreaAct.Value = TxtNombreAreaAct.Text
            cmdInsertar.Parameters.Add(PNombreAreaAct)
            Dim PNombrePartidaAct As New SqlParameter("@NombrePartidaAct", SqlDbType.VarChar, 50)
            PNombrePartidaAct.Value = TxtNombrePartidaAct.Text
            cmdInsertar.Parameters.Add(PNombrePartidaAct)
            Dim PIdRec As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            PIdRec.Value = TxtIdRec.Text
            cmdInsertar.Parameters.Add(PIdRec)
            Dim PTipoTrabajador As New SqlParameter("@TipoTrabajador", SqlDbType.VarChar, 25)
            PTipoTrabajador.Value = ComboTipoTrabajador.Text
            cmdInsertar.Parameters.Add(PTipoTrabajador)
            Dim PCodAfp As New SqlParameter("@CodAfp", SqlDbType.VarChar, 10)
            ' The voluntary AFP code follows the same rule as the Chilean AFP name, but for every
            ' country: with AFP unchecked and txtcodafpvol not empty, it replaces TxtCodAfp.
            ' Outside Chile this can send a blank @AFP together with a filled @CodAfp.
            If CheckBoxCAFP.Checked = False And Not txtcodafpvol.Text = "" Then
                PCodAfp.Value = txtcodafpvol.Text
            Else
                PCodAfp.Value = TxtCodAfp.Text
            End If

            cmdInsertar.Parameters.Add(PCodAfp)
            Dim PCodAfpPrevired As New SqlParameter("@CodAfpPrevired", SqlDbType.VarChar, 10)
            ' The CodAfpPrevired code is chosen by its own test, so when only one of the two
            ' voluntary code boxes is filled, one parameter takes the voluntary value and the
            ' other the regular one.
            If CheckBoxCAFP.Checked = False And Not txtcodafpprevvol.Text = "" Then
                PCodAfpPrevired.Value = txtcodafpprevvol.Text
            Else
                PCodAfpPrevired.Value = TxtCodAfpPrevired.Text
            End If
            cmdInsertar.Parameters.Add(PCodAfpPrevired)
            Dim PCodIsapre As New SqlParameter("@CodIsapre", SqlDbType.VarChar, 20)
            ' The Isapre and caja codes and their Prev counterparts are sent as typed, with no
            ' voluntary fallback like the AFP codes have.
            PCodIsapre.Value = TxtCodIsapre.Text
            cmdInsertar.Parameters.Add(PCodIsapre)
            Dim PCodIsaprePrev As New SqlParameter("@CodIsaprePrev", SqlDbType.VarChar, 10)
            PCodIsaprePrev.Value = TxtCodIsaprePrev.Text
            cmdInsertar.Parameters.Add(PCodIsaprePrev)
            Dim PCodCaja As New SqlParameter("@CodCaja", SqlDbType.VarChar, 10)
            PCodCaja.Value = TxtCodCaja.Text
            cmdInsertar.Parameters.Add(PCodCaja)
            Dim PCodCajaPrev As New SqlParameter("@CodCajaPrev", SqlDbType.VarChar, 10)
            PCodCajaPrev.Value = TxtCodCajaPrev.Text
            cmdInsertar.Parameters.Add(PCodCajaPrev)
            Dim PNombrePTP As New SqlParameter("@NombrePTP", SqlDbType.VarChar, 40)
            PNombrePTP.Value = txtNombrePTP.Text
            cmdInsertar.Parameters.Add(PNombrePTP)
            ' The PTP percentage is sent as text without conversion, so whatever is typed is
            ' passed on, up to 40 characters.
            Dim PPorcenPTP As New SqlParameter("@PorcenPTP", SqlDbType.VarChar, 40)
            PPorcenPTP.Value = txtPorcenPTP.Text
            cmdInsertar.Parameters.Add(PPorcenPTP)
            Dim PAfiliadoVoluntario As New SqlParameter("@AfiliadoVoluntario", SqlDbType.VarChar, 2)
            ' These Si/No-style fields come straight from combo text rather than from checkboxes.
            ' Whatever the combo shows is sent, cut to the parameter size.
            PAfiliadoVoluntario.Value = ComboAfiliadoVoluntario.Text
            cmdInsertar.Parameters.Add(PAfiliadoVoluntario)
            Dim PNumFun As New SqlParameter("@NumFun", SqlDbType.VarChar, 16)
            PNumFun.Value = txtNumFun.Text
            cmdInsertar.Parameters.Add(PNumFun)
            Dim PRutPagadorSub As New SqlParameter("@RutPagadorSub", SqlDbType.VarChar, 10)
            PRutPagadorSub.Value = TxtRutPagadorSub.Text
            cmdInsertar.Parameters.Add(PRutPagadorSub)
            Dim PPagadorSubsidio As New SqlParameter("@PagadorSubsidio", SqlDbType.VarChar, 50)
            PPagadorSubsidio.Value = TxtPagadorSubsidio.Text
            cmdInsertar.Parameters.Add(PPagadorSubsidio)
            Dim PTipoPlazoContrato As New SqlParameter("@TipoPlazoContrato", SqlDbType.VarChar, 10)
            PTipoPlazoContrato.Value = ComboTipoPlazoContrato.Text
            cmdInsertar.Parameters.Add(PTipoPlazoContrato)
            Dim PCresultado As New SqlParameter("@Cresultado", SqlDbType.VarChar, 20)
            PCresultado.Value = TxtCresultado.Text
            cmdInsertar.Parameters.Add(PCresultado)
            Dim PDerechoSegCesantia As New SqlParameter("@DerechoSegCesantia", SqlDbType.VarChar, 2)
            PDerechoSegCesantia.Value = ComboDerechoSegCesantia.Text
            cmdInsertar.Parameters.Add(PDerechoSegCesantia)
            Dim PCotVolInp As New SqlParameter("@CotVolInp", SqlDbType.Money)
            PCotVolInp.Value = CDbl(TxtCotVolInp.Text)
            cmdInsertar.Parameters.Add(PCotVolInp)
            Dim PAporSustTasa As New SqlParameter("@AporSustTasa", SqlDbType.Money)
            PAporSustTasa.Value = CDbl(TxtAporSustTasa.Text)
            cmdInsertar.Parameters.Add(PAporSustTasa)
            Dim PAporSustNumPer As New SqlParameter("@AporSustNumPer", SqlDbType.Int)
            ' The number of persons uses Val, so a blank box becomes 0 instead of throwing as the
            ' CDbl fields do.
            PAporSustNumPer.Value = Val(TxtAporSustNumPer.Text)
            cmdInsertar.Parameters.Add(PAporSustNumPer)
            Dim PAporSustDesde As New SqlParameter("@AporSustDesde", SqlDbType.VarChar, 10)
            ' These pickers send their Text, the string shown under the control's own format, not
            ' Value as the earlier dates do. Only the first 10 characters of that string are sent.
            PAporSustDesde.Value = DtpAporSustDesde.Text
            cmdInsertar.Parameters.Add(PAporSustDesde)
            Dim PAporSustHasta As New SqlParameter("@AporSustHasta", SqlDbType.VarChar, 10)
            PAporSustHasta.Value = DtpAporSustHasta.Text
            cmdInsertar.Parameters.Add(PAporSustHasta)
            Dim PTramoAsigFam As New SqlParameter("@TramoAsigFam", SqlDbType.VarChar, 1)
            ' @TramoAsigFam holds one character, so only the first character of the combo text
            ' reaches the procedure.
            PTramoAsigFam.Value = ComboTramoAsigFam.Text
            cmdInsertar.Parameters.Add(PTramoAsigFam)
            Dim PMayorEdad As New SqlParameter("@MayorEdad", SqlDbType.VarChar, 2)
            PMayorEdad.Value = ComboMayorEdad.Text
            cmdInsertar.Parameters.Add(PMayorEdad)
            Dim PContratoAdicional As New SqlParameter("@ContratoAdicional", SqlDbType.VarChar, 2)
            PContratoAdicional.Value = ComboContratoAdicional.Text
            cmdInsertar.Parameters.Add(PContratoAdicional)
            Dim PCentralizaGeneral As New SqlParameter("@CentralizaGeneral", SqlDbType.VarChar, 20)
            PCentralizaGeneral.Value = ComboCentralizaGeneral.Text
            cmdInsertar.Parameters.Add(PCentralizaGeneral)
            Dim PTrabajadorJoven As New SqlParameter("@TrabajadorJoven", SqlDbType.VarChar, 2)
            PTrabajadorJoven.Value = ComboTrabajadorJoven.Text
            cmdInsertar.Parameters.Add(PTrabajadorJoven)
            Dim PIngresoVacaciones As New SqlParameter("@IngresoVacaciones", SqlDbType.VarChar, 10)
            PIngresoVacaciones.Value = DtpIngresoVacaciones.Text
            cmdInsertar.Parameters.Add(PIngresoVacaciones)
            Dim PFhastaVacaciones As New SqlParameter("@FhastaVacaciones", SqlDbType.VarChar, 10)
            PFhastaVacaciones.Value = DtpFhastaVacaciones.Text
            cmdInsertar.Parameters.Add(PFhastaVacaciones)
            Dim PDiasCorridoVaca As New SqlParameter("@DiasCorridoVaca", SqlDbType.BigInt)
            ' The vacation day counts go through Val, so blank boxes are sent as 0 rather than
            ' stopping the save.
            PDiasCorridoVaca.Value = Val(TxtDiasVacCorriF.Text)
            cmdInsertar.Parameters.Add(PDiasCorridoVaca)
            Dim PDiasVacaCorre As New SqlParameter("@DiasVacaCorre", SqlDbType.BigInt)
            PDiasVacaCorre.Value = Val(TxtDiasVacaCorre.Text)
            cmdInsertar.Parameters.Add(PDiasVacaCorre)
            Dim PDiasVacaTomados As New SqlParameter("@DiasVacaTomados", SqlDbType.BigInt)
            PDiasVacaTomados.Value = Val(TxtDiasVacaTomados.Text)
            cmdInsertar.Parameters.Add(PDiasVacaTomados)
            Dim PSaldoDiasVaca As New SqlParameter("@SaldoDiasVaca", SqlDbType.BigInt)
            PSaldoDiasVaca.Value = Val(TxtSaldoDiasVaca.Text)
            cmdInsertar.Parameters.Add(PSaldoDiasVaca)
            Dim PEsContratoAdicional As New SqlParameter("@EsContratoAdicional", SqlDbType.VarChar, 2)
            PEsContratoAdicional.Value = ComboBoxEsContratoAdicional.Text
            cmdInsertar.Parameters.Add(PEsContratoAdicional)
            Dim PIdSucursal As New SqlParameter("@IdSucursal", SqlDbType.BigInt)
            ' The branch id also uses Val, so an empty box is sent as 0.
            PIdSucursal.Value = Val(txtIdSucursal.Text)
            cmdInsertar.Parameters.Add(PIdSucursal)
            Dim Ptotalcargas As New SqlParameter("@totalcargas", SqlDbType.BigInt)
            Ptotalcargas.Value = Val(TxtTotalCargas.Text)
            cmdInsertar.Parameters.Add(Ptotalcargas)
            ' Five APV groups follow: Indiv, ColecTraba, ColecEmp, DepConv and Indiv2. Each has
            ' the same shape: institution, three-character code, contract number, one-letter
            ' payment form and three amounts. Each group's numeric boxes go through CDbl and must
            ' hold numbers even when that group is not in use.
            Dim PInstitucionAPVIndiv As New SqlParameter("@InstitucionAPVIndiv", SqlDbType.VarChar, 50)
            PInstitucionAPVIndiv.Value = TxtInstitucionAPVIndiv.Text
            cmdInsertar.Parameters.Add(PInstitucionAPVIndiv)
            Dim PCodIntsAPVIndiv As New SqlParameter("@CodIntsAPVIndiv", SqlDbType.VarChar, 3)
            PCodIntsAPVIndiv.Value = TxtCodIntsAPVIndiv.Text
            cmdInsertar.Parameters.Add(PCodIntsAPVIndiv)
            Dim PNumContratoAPVIndiv As New SqlParameter("@NumContratoAPVIndiv", SqlDbType.Money)
            ' The contract number is sent as Money after CDbl, so an empty contract box throws and
            ' ends the save.
            PNumContratoAPVIndiv.Value = CDbl(TxtNumContratoAPVIndiv.Text)
            cmdInsertar.Parameters.Add(PNumContratoAPVIndiv)
            Dim PFormaPagoAPVIndiv As New SqlParameter("@FormaPagoAPVIndiv", SqlDbType.VarChar, 1)
            ' Only the first character of the payment-form combo is sent, which matches the
            ' one-character parameter. For example, "Abc" sends "A". Mid returns "" for an empty
            ' combo instead of failing.
            PFormaPagoAPVIndiv.Value = Mid(ComboFormaPagoApvIndiv.Text, 1, 1)
            cmdInsertar.Parameters.Add(PFormaPagoAPVIndiv)
            Dim PMontoAPVIndiv As New SqlParameter("@MontoAPVIndiv", SqlDbType.Money)
            PMontoAPVIndiv.Value = CDbl(TxtMontoAPVIndiv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVIndiv)
            Dim PMontoAPVUFIndiv As New SqlParameter("@MontoAPVUFIndiv", SqlDbType.Money)
            PMontoAPVUFIndiv.Value = CDbl(TxtMontoAPVUFIndiv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVUFIndiv)
            Dim PMontoAPVPorcIndiv As New SqlParameter("@MontoAPVPorcIndiv", SqlDbType.Money)
            PMontoAPVPorcIndiv.Value = CDbl(TxtMontoAPVPorcIndiv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVPorcIndiv)
            Dim PInstitucionAPVColecTraba As New SqlParameter("@InstitucionAPVColecTraba", SqlDbType.VarChar, 50)
            PInstitucionAPVColecTraba.Value = TxtInstitucionAPVColecTraba.Text
            cmdInsertar.Parameters.Add(PInstitucionAPVColecTraba)
            Dim PCodIntsAPVColecTraba As New SqlParameter("@CodIntsAPVColecTraba", SqlDbType.VarChar, 3)
            PCodIntsAPVColecTraba.Value = TxtCodIntsAPVColecTraba.Text
            cmdInsertar.Parameters.Add(PCodIntsAPVColecTraba)
            Dim PNumContratoAPVColecTraba As New SqlParameter("@NumContratoAPVColecTraba", SqlDbType.Money)
            PNumContratoAPVColecTraba.Value = CDbl(TxtNumContratoAPVColecTraba.Text)
            cmdInsertar.Parameters.Add(PNumContratoAPVColecTraba)
            Dim PFormaPagoAPVColecTraba As New SqlParameter("@FormaPagoAPVColecTraba", SqlDbType.VarChar, 1)
            PFormaPagoAPVColecTraba.Value = Mid(ComboFormaPagoApvColecTraba.Text, 1, 1)
            cmdInsertar.Parameters.Add(PFormaPagoAPVColecTraba)
            Dim PMontoAPVColecTraba As New SqlParameter("@MontoAPVColecTraba", SqlDbType.Money)
            PMontoAPVColecTraba.Value = CDbl(TxtMontoAPVColecTraba.Text)
            cmdInsertar.Parameters.Add(PMontoAPVColecTraba)
            Dim PMontoAPVUFColecTraba As New SqlParameter("@MontoAPVUFColecTraba", SqlDbType.Money)
            PMontoAPVUFColecTraba.Value = CDbl(txtMontoAPVUFColecTraba.Text)
            cmdInsertar.Parameters.Add(PMontoAPVUFColecTraba)
            Dim PMontoAPVPorcColecTraba As New SqlParameter("@MontoAPVPorcColecTraba", SqlDbType.Money)
            PMontoAPVPorcColecTraba.Value = CDbl(TxtMontoAPVPorcColecTraba.Text)
            cmdInsertar.Parameters.Add(PMontoAPVPorcColecTraba)
            Dim PInstitucionAPVColecEmp As New SqlParameter("@InstitucionAPVColecEmp", SqlDbType.VarChar, 50)
            PInstitucionAPVColecEmp.Value = TxtInstitucionAPVColecEmp.Text
            cmdInsertar.Parameters.Add(PInstitucionAPVColecEmp)
            Dim PCodIntsAPVColecEmp As New SqlParameter("@CodIntsAPVColecEmp", SqlDbType.VarChar, 3)
            PCodIntsAPVColecEmp.Value = TxtCodIntsAPVColecEmp.Text
            cmdInsertar.Parameters.Add(PCodIntsAPVColecEmp)
            Dim PNumContratoAPVColecEmp As New SqlParameter("@NumContratoAPVColecEmp", SqlDbType.Money)
            PNumContratoAPVColecEmp.Value = CDbl(TxtNumContratoAPVColecEmp.Text)
            cmdInsertar.Parameters.Add(PNumContratoAPVColecEmp)
            Dim PFormaPagoAPVColecEmp As New SqlParameter("@FormaPagoAPVColecEmp", SqlDbType.VarChar, 1)
            PFormaPagoAPVColecEmp.Value = Mid(ComboFormaPagoAPVColecEmp.Text, 1, 1)
            cmdInsertar.Parameters.Add(PFormaPagoAPVColecEmp)
            Dim PMontoAPVColecEmp As New SqlParameter("@MontoAPVColecEmp", SqlDbType.Money)
            PMontoAPVColecEmp.Value = CDbl(TxtMontoAPVColecEmp.Text)
            cmdInsertar.Parameters.Add(PMontoAPVColecEmp)
            Dim PMontoAPVUFColecEmp As New SqlParameter("@MontoAPVUFColecEmp", SqlDbType.Money)
            PMontoAPVUFColecEmp.Value = CDbl(txtMontoAPVUFColecEmp.Text)
            cmdInsertar.Parameters.Add(PMontoAPVUFColecEmp)
            Dim PMontoAPVPorcColecEmp As New SqlParameter("@MontoAPVPorcColecEmp", SqlDbType.Money)
            PMontoAPVPorcColecEmp.Value = CDbl(TxtMontoAPVPorcColecEmp.Text)
            cmdInsertar.Parameters.Add(PMontoAPVPorcColecEmp)
            Dim PInstitucionAPVDepConv As New SqlParameter("@InstitucionAPVDepConv", SqlDbType.VarChar, 50)
            PInstitucionAPVDepConv.Value = TxtInstitucionAPVDepConv.Text
            cmdInsertar.Parameters.Add(PInstitucionAPVDepConv)
            Dim PCodIntsAPVDepConv As New SqlParameter("@CodIntsAPVDepConv", SqlDbType.VarChar, 3)
            PCodIntsAPVDepConv.Value = TxtCodIntsAPVDepConv.Text
            cmdInsertar.Parameters.Add(PCodIntsAPVDepConv)
            Dim PNumContratoAPVDepConv As New SqlParameter("@NumContratoAPVDepConv", SqlDbType.Money)
            PNumContratoAPVDepConv.Value = CDbl(TxtNumContratoAPVDepConv.Text)
            cmdInsertar.Parameters.Add(PNumContratoAPVDepConv)
            Dim PFormaPagoAPVDepConv As New SqlParameter("@FormaPagoAPVDepConv", SqlDbType.VarChar, 1)
            PFormaPagoAPVDepConv.Value = Mid(ComboFormaPagoAPVDepConv.Text, 1, 1)
            cmdInsertar.Parameters.Add(PFormaPagoAPVDepConv)
            Dim PMontoAPVDepConv As New SqlParameter("@MontoAPVDepConv", SqlDbType.Money)
            PMontoAPVDepConv.Value = CDbl(TxtMontoAPVDepConv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVDepConv)
            Dim PMontoAPVUFDepConv As New SqlParameter("@MontoAPVUFDepConv", SqlDbType.Money)
            PMontoAPVUFDepConv.Value = CDbl(TxtMontoAPVUFDepConv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVUFDepConv)
            Dim PMontoAPVPorcDepConv As New SqlParameter("@MontoAPVPorcDepConv", SqlDbType.Money)
            PMontoAPVPorcDepConv.Value = CDbl(TxtMontoAPVPorcDepConv.Text)
            cmdInsertar.Parameters.Add(PMontoAPVPorcDepConv)
            ' The second individual APV group repeats the first with its own controls and
            ' parameter names.
            Dim PInstitucionAPVIndiv2 As New SqlParameter("@InstitucionAPVIndiv2", SqlDbType.VarChar, 50)
            PInstitucionAPVIndiv2.Value = TxtInstitucionAPVIndiv2.Text
            cmdInsertar.Parameters.Add(PInstitucionAPVIndiv2)
            Dim PCodIntsAPVIndiv2 As New SqlParameter("@CodIntsAPVIndiv2", SqlDbType.VarChar, 3)
            PCodIntsAPVIndiv2.Value = TxtCodIntsAPVIndiv2.Text
            cmdInsertar.Parameters.Add(PCodIntsAPVIndiv2)
            Dim PNumContratoAPVIndiv2 As New SqlParameter("@NumContratoAPVIndiv2", SqlDbType.Money)
            PNumContratoAPVIndiv2.Value = CDbl(TxtNumContratoAPVIndiv2.Text)
            cmdInsertar.Parameters.Add(PNumContratoAPVIndiv2)
            Dim PFormaPagoAPVIndiv2 As New SqlParameter("@FormaPagoAPVIndiv2", SqlDbType.VarChar, 1)
            PFormaPagoAPVIndiv2.Value = Mid(ComboFormaPagoApvIndiv2.Text, 1, 1)
            cmdInsertar.Parameters.Add(PFormaPagoAPVIndiv2)
            Dim PMontoAPVIndiv2 As New SqlParameter("@MontoAPVIndiv2", SqlDbType.Money)
            PMontoAPVIndiv2.Value = CDbl(TxtMontoAPVIndiv2.Text)
            cmdInsertar.Parameters.Add(PMontoAPVIndiv2)
            Dim PMontoAPVUFIndiv2 As New SqlParameter("@MontoAPVUFIndiv2", SqlDbType.Money)
            PMontoAPVUFIndiv2.Value = CDbl(TxtMontoAPVUFIndiv2.Text)
            cmdInsertar.Parameters.Add(PMontoAPVUFIndiv2)
            Dim PMontoAPVPorcIndiv2 As New SqlParameter("@MontoAPVPorcIndiv2", SqlDbType.Money)
            PMontoAPVPorcIndiv2.Value = CDbl(TxtMontoAPVPorcIndiv2.Text)
            cmdInsertar.Parameters.Add(PMontoAPVPorcIndiv2)
            Dim Pgratificacion As New SqlParameter("@Cgratificacion", SqlDbType.VarChar, 2)
            Pgratificacion.Value = ComboGrati.Text
            cmdInsertar.Parameters.Add(Pgratificacion)
            Dim Ptratero As New SqlParameter("@EsTratero", SqlDbType.VarChar, 2)
            ' chk_tratero is mapped to "Si" or "No" like the other checkbox flags.
            If chk_tratero.Checked Then
                Ptratero.Value = "Si"
            Else
                Ptratero.Value = "No"
            End If
            cmdInsertar.Parameters.Add(Ptratero)
            Dim punidadrec As New SqlParameter("@Unidad", SqlDbType.VarChar, 20)
            punidadrec.Value = txtunidadrec.Text
            cmdInsertar.Parameters.Add(punidadrec)
            Dim pfactorrec As New SqlParameter("@factor", SqlDbType.Money)
            ' @factor is converted with CDbl and fails on an empty box, like the other Money
            ' fields.
            pfactorrec.Value = CDbl(txtfactor.Text)
            cmdInsertar.Parameters.Add(pfactorrec)
            Dim Punidadrec2 As New SqlParameter("@Unidad2", SqlDbType.VarChar, 20)
            ' @Unidad2 comes from cb_utiempo's displayed text, while @Unidad came from
            ' txtunidadrec.
            Punidadrec2.Value = cb_utiempo.Text
            cmdInsertar.Parameters.Add(Punidadrec2)
            Dim ptxtafpsc As New SqlParameter("@afpsc", SqlDbType.VarChar, 50)
            ptxtafpsc.Value = txtafpsc.Text
            cmdInsertar.Parameters.Add(ptxtafpsc)
            Dim Pcodigoafp As New SqlParameter("@codafpsc", SqlDbType.VarChar, 4)
            Pcodigoafp.Value = txtcodafpsc.Text
            cmdInsertar.Parameters.Add(Pcodigoafp)
            Dim pcorreo As New SqlParameter("@correo", SqlDbType.VarChar, 50)
            pcorreo.Value = TxtEmail.Text
            cmdInsertar.Parameters.Add(pcorreo)
            Dim pconstruccion As New SqlParameter("@RegConstruccion", SqlDbType.VarChar, 20)
            pconstruccion.Value = CbbRegConstruccion.Text
            cmdInsertar.Parameters.Add(pconstruccion)
            Dim pTipoPF As New SqlParameter("@TipoPlazoFijo", SqlDbType.VarChar, 20)
            pTipoPF.Value = ComboTipoPlazoFijo.Text
            cmdInsertar.Parameters.Add(pTipoPF)
            Dim pTipoSueldo As New SqlParameter("@TipoSueldo", SqlDbType.VarChar, 20)
            pTipoSueldo.Value = ComboTipoSueldo.Text
            cmdInsertar.Parameters.Add(pTipoSueldo)
            Dim pCurp As New SqlParameter("@Curp", SqlDbType.VarChar, 18)
            pCurp.Value = txtCURP.Text
            cmdInsertar.Parameters.Add(pCurp)
            ' From here the cbo lists send SelectedValue with no fallback. When a list has no
            ' selection, Value is Nothing, and SqlClient treats such a parameter as not supplied.
            ' The procedure's default for it then applies, or the call throws if the parameter has
            ' no default.
            Dim pT1 As New SqlParameter("@T1", SqlDbType.VarChar, 10)
            pT1.Value = cboTipoActividad.SelectedValue
            cmdInsertar.Parameters.Add(pT1)
            Dim pT3 As New SqlParameter("@T3", SqlDbType.VarChar, 10)
            pT3.Value = cboTipoDocIdentidad.SelectedValue
            cmdInsertar.Parameters.Add(pT3)
            Dim pT4 As New SqlParameter("@T4", SqlDbType.VarChar, 10)
            pT4.Value = cboNacionalidad.SelectedValue
            cmdInsertar.Parameters.Add(pT4)
            Dim pT5 As New SqlParameter("@T5", SqlDbType.VarChar, 10)
            pT5.Value = cboVia.SelectedValue
            cmdInsertar.Parameters.Add(pT5)
            Dim pT6 As New SqlParameter("@T6", SqlDbType.VarChar, 10)
            pT6.Value = cboZona.SelectedValue
            cmdInsertar.Parameters.Add(pT6)
            Dim pT8 As New SqlParameter("@T8", SqlDbType.VarChar, 10)
            pT8.Value = cboTipoTrabajador.SelectedValue
            cmdInsertar.Parameters.Add(pT8)
            Dim pT9 As New SqlParameter("@T9", SqlDbType.VarChar, 10)
            pT9.Value = cboSituacionEducativa.SelectedValue
            cmdInsertar.Parameters.Add(pT9)
            Dim pT10 As New SqlParameter("@T10", SqlDbType.VarChar, 10)
            pT10.Value = cboOcupacion.SelectedValue
            cmdInsertar.Parameters.Add(pT10)
            Dim pT11 As New SqlParameter("@T11", SqlDbType.VarChar, 10)
            pT11.Value = cboRegimenPensionario.SelectedValue
            cmdInsertar.Parameters.Add(pT11)
            Dim pT12 As New SqlParameter("@T12", SqlDbType.VarChar, 10)
            pT12.Value = cboTipoContrato.SelectedValue
            cmdInsertar.Parameters.Add(pT12)
            Dim pT13 As New SqlParameter("@T13", SqlDbType.VarChar, 10)
            pT13.Value = cboPeriodicidad.SelectedValue
            cmdInsertar.Parameters.Add(pT13)
            Dim pT14 As New SqlParameter("@T14", SqlDbType.VarChar, 10)
            pT14.Value = cboEntidadesPrestadoras.SelectedValue
            cmdInsertar.Parameters.Add(pT14)
            Dim pT15 As New SqlParameter("@T15", SqlDbType.VarChar, 10)
            pT15.Value = cboSituacionTrabajador.SelectedValue
            cmdInsertar.Parameters.Add(pT15)
            Dim pT16 As New SqlParameter("@T16", SqlDbType.VarChar, 10)
            pT16.Value = cboTipoPago.SelectedValue
            cmdInsertar.Parameters.Add(pT16)
            Dim pT17 As New SqlParameter("@T17", SqlDbType.VarChar, 10)
            pT17.Value = cboMotivoFinContrato.SelectedValue
            cmdInsertar.Parameters.Add(pT17)
            Dim pT18 As New SqlParameter("@T18", SqlDbType.VarChar, 10)
            pT18.Value = cboTipoModalidad.SelectedValue
            cmdInsertar.Parameters.Add(pT18)
            Dim pT24 As New SqlParameter("@T24", SqlDbType.VarChar, 10)
            pT24.Value = cboCategoriaOcupacional.SelectedValue
            cmdInsertar.Parameters.Add(pT24)
            Dim pT25 As New SqlParameter("@T25", SqlDbType.VarChar, 10)
            pT25.Value = cboConvenios.SelectedValue
            cmdInsertar.Parameters.Add(pT25)
            Dim pT26 As New SqlParameter("@T26", SqlDbType.VarChar, 10)
            pT26.Value = cboPaisEmisorDoc.SelectedValue
            cmdInsertar.Parameters.Add(pT26)
            Dim pT28 As New SqlParameter("@T28", SqlDbType.VarChar, 10)
            pT28.Value = cboUbigeoTR.SelectedValue
            cmdInsertar.Parameters.Add(pT28)
            Dim pT29 As New SqlParameter("@T29", SqlDbType.VarChar, 10)
            pT29.Value = cboCodigoLDN.SelectedValue
            cmdInsertar.Parameters.Add(pT29)
            Dim pT30 As New SqlParameter("@T30", SqlDbType.VarChar, 10)
            pT30.Value = cboOcupacionAplicable.SelectedValue
            cmdInsertar.Parameters.Add(pT30)
            Dim pT31 As New SqlParameter("@T31", SqlDbType.VarChar, 10)
            pT31.Value = cboPliegoPresupuestal.SelectedValue
            cmdInsertar.Parameters.Add(pT31)
            Dim pT32 As New SqlParameter("@T32", SqlDbType.VarChar, 10)
            pT32.Value = cboRegimenSalud.SelectedValue
            cmdInsertar.Parameters.Add(pT32)
            Dim pT33 As New SqlParameter("@T33", SqlDbType.VarChar, 10)
            pT33.Value = cboRegimenLaboral.SelectedValue
            cmdInsertar.Parameters.Add(pT33)
            Dim pT34 As New SqlParameter("@T34", SqlDbType.VarChar, 10)
            pT34.Value = cboCentrosEducativos.SelectedValue
            cmdInsertar.Parameters.Add(pT34)
            Dim pT35 As New SqlParameter("@T35", SqlDbType.VarChar, 10)
            pT35.Value = cboSituacionEspecial.SelectedValue
            cmdInsertar.Parameters.Add(pT35)
            Dim pT36 As New SqlParameter("@T36", SqlDbType.VarChar, 10)
            pT36.Value = cboEntidadBancaria.SelectedValue
            cmdInsertar.Parameters.Add(pT36)
            ' @T19, @T20, @T27 and @T21 to @T23 are added after @T36. Because parameters bind by
            ' name, this order has no effect on the call.
            Dim pT19 As New SqlParameter("@T19", SqlDbType.VarChar, 10)
            pT19.Value = cboVinculoFamiliar.SelectedValue
            cmdInsertar.Parameters.Add(pT19)
            Dim pT20 As New SqlParameter("@T20", SqlDbType.VarChar, 10)
            pT20.Value = cboMotivoBaja.SelectedValue
            cmdInsertar.Parameters.Add(pT20)
            Dim pT27 As New SqlParameter("@T27", SqlDbType.VarChar, 10)
            pT27.Value = cboTipoDocVinculoFam.SelectedValue
            cmdInsertar.Parameters.Add(pT27)
            Dim pT21 As New SqlParameter("@T21", SqlDbType.VarChar, 10)
            pT21.Value = cboTipoSuspensionLaboral.SelectedValue
            cmdInsertar.Parameters.Add(pT21)
            Dim pT22 As New SqlParameter("@T22", SqlDbType.VarChar, 10)
            pT22.Value = cboIngresoTributoDescuento.SelectedValue
            cmdInsertar.Parameters.Add(pT22)
            Dim pT23 As New SqlParameter("@T23", SqlDbType.VarChar, 10)
            pT23.Value = cboTipoComprobantePago.SelectedValue
            cmdInsertar.Parameters.Add(pT23)
            ' @IdfichaAct is the only output parameter. Its Direction makes SqlClient fill Value
            ' from the procedure after it runs, and nothing is sent in.
            Dim PIdfichaAct As New SqlParameter("@IdfichaAct", SqlDbType.BigInt)
            PIdfichaAct.Direction = ParameterDirection.Output
            cmdInsertar.Parameters.Add(PIdfichaAct)
            ' ExecuteReader runs the procedure, and no rows are read from what it returns.
            ' SqlClient fills output parameters from a reader only once its results are finished
            ' or closed, so the id is taken after Cierra_Coneccion rather than straight after this
            ' call.
            cmdInsertar.ExecuteReader()
            Cierra_Coneccion()
            ' Storing the returned id here is what makes the next Grabar send it as @idficha. If
            ' anything above throws, Xidficha keeps its earlier value.
            Xidficha = PIdfichaAct.Value
            ' Activa_Campos(3) runs only when every step above succeeded; a failure anywhere skips
            ' it and the form's fields are left as they were.
            Activa_Campos(3)
        Catch ex As Exception
            ' ex.ToString puts the exception type, message and stack trace in the box. The Catch
            ' only shows the exception and does not rethrow it.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
