Imports System.Reflection
Imports Constructor

' Remuneraciones on records made through its screens: the month's period, variables of Modelo de
' Cálculo (DSB, DBO, DLQ = DSB + DBO * 2 and the loans' DPR), a grid of DSB, DBO and DPR (Vista Ingreso
' Variables), two persons with a branch and their employee files in result centre CRD, and the month's
' values typed in Ingreso Valores del Mes; then the month's values listed again, Proceso Cálculo with
' Revisión Cálculo, the payment list with its bank file, a file's loans loaded into the month, a
' preficha listed, a file's finiquito reopened (and kept from a new file) and the month's slips mailed; the fichas of a RUT and the
' Previred fields; a ficha's cargas and licences, each its own; Centralización a Costo's spread, its hours with decimals;
' a contract's parameters, copied from the catalog of its use, keep a number or a text; IMSS reopens a month's row of
' its kind; a download's line reads its work's budget figures; a finiquito's variable takes a value typed only where its
' formula is No.
Public Class RemuneracionesTests

    Private Const Centro As String = "CRD"
    Private Shared grilla As Long

    ' Types a value into a cell of the grid, as a user does.
    Private Shared Sub Escribe(ByVal g As DataGridView, ByVal fila As Integer, ByVal columna As String, ByVal texto As String)
        g.CurrentCell = g.Rows(fila).Cells(columna)
        g.BeginEdit(True)
        g.EditingControl.Text = texto
        g.EndEdit()
    End Sub

    ' Ingreso Valores del Mes of the grid, for the session's month.
    Private Shared Function ValoresDelMes() As FormEVariablesValor
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = grilla
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        Dim v As New FormEVariablesValor
        v.Show()
        Return v
    End Function

    ' Proceso Cálculo of the month.
    Private Shared Sub Calcular()
        Using c As New FormERemCalculo
            c.Show()
            c.ButtonCalcular.PerformClick()
        End Using
    End Sub

    ' Once for the class (the database is shared by the run).
    ' Remuneraciones > Preficha (its menu entry's keys): Nuevo, whose editor the test's dialog hook fills and saves,
    ' then Buscar.
    Private Shared Function NuevaPreficha() As FormBRemPreFicha
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = "Bloquea_Mes"
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = "Bloquea_CentroResultado"
        Dim b As New FormBRemPreFicha
        b.Show()
        b.ButtonNuevo.PerformClick()
        b.ButtonBuscar.PerformClick()
        Return b
    End Function

    Private Shared Sub Preparar()
        Iniciar()
        VELTEVIK_CResultado = Centro
        If grilla <> 0 Then Return
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        Using d As New Dialogos
            If Estado_PeriodoR(ano, mes) = "" Then
                VELTEVIK_AccionActual = "Seleccionar"
                VELTEVIK_LlaveActual2 = "SiDuplicar"
                VELTEVIK_LlaveActual3 = ""
                Using p As New FormBPeriodoR
                    p.Show()
                    p.ButtonNuevo.PerformClick()
                End Using
            End If
            VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(ano, mes)
            ' Cambio Centro Resultado: the centre is made there and chosen.
            VELTEVIK_AccionActual = "Seleccionar"
            Using c As New FormBGlosas2
                c.Show()
                c.ButtonNuevo.PerformClick()
                c.TxtCResultado.Text = Centro
                c.ButtonGrabar.PerformClick()
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = ano
            VELTEVIK_LlaveActual3 = mes
            Using v As New FormBRemVariables
                v.Show()
                ' The grid's rows, entered in its table. Mono's grid shows a row added to its table once
                ' the next one is added, so a last blank row brings the formula's in and is not saved.
                Dim tabla = CType(CType(v.DGVBuscar.DataSource, BindingSource).DataSource, DataTable)
                For Each x In {({"DSB", "Sueldo base", ""}), ({"DBO", "Bono", ""}), ({"DLQ", "Liquido", "DSB + DBO * 2"}), ({"DPR", "Prestamo", ""}), ({"", "", ""})}
                    Dim r As DataRow = tabla.NewRow()
                    r("CodVar") = x(0) : r("Nombre") = x(1) : r("NAlias") = x(0) : r("Formula") = x(2)
                    tabla.Rows.Add(r)
                Next
                v.ButtonGrabar.PerformClick()
            End Using

            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual4 = "ConfiguraVariables"
            VELTEVIK_LlaveActual6 = "UsoEnVaria"
            Using g As New FormERemGrillasEdit
                g.Show()
                g.TxtNombre.Text = "Grilla D"
                g.ButtonGrabar.PerformClick()
                grilla = CLng(g.TxtId.Text)
            End Using
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = grilla
            VELTEVIK_LlaveActual2 = ano
            VELTEVIK_LlaveActual3 = mes
            Using c As New FormERemVariablesConfig
                c.Show()
                For Each codigo In {"DSB", "DBO", "DPR"}
                    d.AlVer = Sub(f)
                                  Dim b = TryCast(f, FormBRemVariables)
                                  If b Is Nothing Then Return
                                  b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("CodVar").Value) = codigo).Cells("CodVar")
                                  b.ButtonSeleccionar.PerformClick()
                              End Sub
                    c.ButtonAgregar.PerformClick()
                Next
                d.AlVer = Nothing
            End Using

            For Each p In {({"15111222-6", "1", "Perez", "Soto", "Juan", "Banco Uno", "1001"}), ({"16333444-5", "2", "Abarca", "Diaz", "Ana", "Banco Uno", "1002"})}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = ""
                Dim idPer As String
                Using e As New FormEPersonas
                    e.Show()
                    e.TxtRut.Text = p(0)
                    e.TxtNombre.Text = p(4) & " " & p(2)
                    e.TxtRazonSocial.Text = p(4) & " " & p(2) & " " & p(3)
                    e.TxtApellido1.Text = p(2)
                    e.TxtApellido2.Text = p(3)
                    e.TxtNombres.Text = p(4)
                    e.ButtonGrabar.PerformClick()
                    idPer = e.TxtIdPer.Text
                End Using
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = idPer
                Using s As New FormEPersonasDir
                    s.Show()
                    s.TxtDescripcion.Text = "Casa"
                    s.TxtDireccion.Text = "Calle " & p(1)
                    s.TxtComuna.Text = "Nunoa"
                    s.TxtProvincia.Text = "Santiago"
                    s.ButtonGrabar.PerformClick()
                End Using
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using f As New FormERemFicha
                    f.Show()
                    f.TxtRut.Text = p(0)
                    GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TxtRut, New Object() {EventArgs.Empty})
                    d.AlVer = Sub(w)
                                  Dim b = TryCast(w, FormBPersonasSucursal)
                                  If b Is Nothing Then Return
                                  b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar)(0).Cells("Sucursal")
                                  b.ButtonSeleccionar.PerformClick()
                              End Sub
                    f.ButtonAyudaSuc.PerformClick()
                    d.AlVer = Nothing
                    f.TxtNficha.Text = p(1)
                    f.TxtCresultado.Text = Centro
                    f.TxtCelular.Text = "912345678"
                    f.TxtEmail.Text = p(4).ToLower() & "@demo.cl"
                    f.TxtBanco.Text = p(5)
                    f.TxtNCuenta.Text = p(6)
                    For Each k In {f.CheckBoxCAFP, f.CheckBoxCIsapre, f.CheckBoxCINP, f.CheckBoxCCajaComp}
                        k.Checked = False
                    Next
                    f.ButtonGrabar.PerformClick()
                End Using
            Next

            ' Ingreso Valores del Mes: each file's base pay and bonus, typed in the grid's cells.
            Using v = ValoresDelMes()
                For Each x In {({"1", "DSB", "600000"}), ({"1", "DBO", "50000"}), ({"2", "DSB", "450000"})}
                    Escribe(v.DGVBuscar, Filas(v.DGVBuscar).First(Function(r) CStr(r.Cells("Nficha").Value) = x(0)).Index, x(1), x(2))
                Next
            End Using
        End Using
    End Sub

    ' Ingreso Valores del Mes: one row per file of the month and centre, a column per variable of
    ' the grid by its alias, holding what was typed (0 where nothing was).
    <Fact>
    Public Sub ValoresDelMes_UnaFilaPorFichaYUnaColumnaPorVariable()
        Preparar()
        Using d As New Dialogos
            Using v = ValoresDelMes()
                Dim lista = Sesion.Filas(v.DGVBuscar)
                Assert.Equal({"2", "1"}, lista.Select(Function(r) CStr(r.Cells("Nficha").Value)).ToArray())
                Assert.Equal({"DSB", "DBO"}, v.DGVBuscar.Columns.Cast(Of DataGridViewColumn)().Skip(10).Take(2).Select(Function(c) c.Name).ToArray())
                Assert.Equal({600000D, 50000D}, {CDec(lista(1).Cells("DSB").Value), CDec(lista(1).Cells("DBO").Value)})
                Assert.Equal({450000D, 0D}, {CDec(lista(0).Cells("DSB").Value), CDec(lista(0).Cells("DBO").Value)})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Proceso Cálculo works DLQ = DSB + DBO * 2 out per file; Revisión Cálculo lists it per employee
    ' with its formula and the aliases it names.
    <Fact>
    Public Sub Calculo_RevisionMuestraLaFormulaYElValorPorFicha()
        Preparar()
        Using d As New Dialogos
            Calcular()
            Assert.Contains("MessageBoxForm: Proceso Terminado.", d.Vistos)
            Using r As New FormERemRevision
                r.Show()
                r.TxtCodVar.Text = "DLQ"
                r.ButtonBuscar.PerformClick()
                Dim lista = Sesion.Filas(r.DGVBuscar)
                Assert.Equal({"15111222-6", "16333444-5"}, lista.Select(Function(x) CStr(x.Cells("Rut").Value)).ToArray())
                Assert.All(lista, Sub(x) Assert.Equal("DSB + DBO * 2", CStr(x.Cells("Formula").Value)))
                Assert.All(lista, Sub(x) Assert.Equal("DSB, DBO", CStr(x.Cells("CamposFormula").Value)))
                Assert.Equal({700000D, 450000D}, lista.Select(Function(x) CDec(x.Cells("Valor").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' Centralización: Parámetros saves each variable's account and side (DSB and DBO each to Debe on its
    ' account and to Haber on the payable one, of centre CRD), and Centralizar makes the month's voucher:
    ' each variable's values in the centre's files summed on its account.
    <Fact>
    Public Sub Centralizacion_HaceElVoucherDelMes()
        Preparar()
        Using d As New Dialogos
            Using p As New FormERemCentralizaPara
                p.Show()
                ' The grid's rows, entered in its table (Mono's grid shows a row added to its table once the next
                ' one is added: a last blank row brings the second in and is not saved).
                Dim tabla = CType(CType(p.DGVBuscar.DataSource, BindingSource).DataSource, DataTable)
                For Each x In {({"DSB", "Sueldo base", "6104401", "Debe"}), ({"DBO", "Bono", "6104402", "Debe"}), ({"DSB", "Sueldo base", "2104409", "Haber"}),
                               ({"DBO", "Bono", "2104409", "Haber"}), Nothing}
                    Dim r As DataRow = tabla.NewRow()
                    If x IsNot Nothing Then
                        r("CodVar") = x(0) : r("Nombre") = x(1) : r("Cuenta") = x(2) : r("DebeHaber") = x(3) : r("CResultado") = Centro
                    End If
                    tabla.Rows.Add(r)
                Next
                p.ButtonGrabar.PerformClick()
            End Using
            d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
            Using c As New FormERemCentralizar
                c.Show()
                c.TxtGlosa.Text = "Centralizacion prueba 4402"
                c.ButtonCentralizar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Proceso Terminado.", d.Vistos)
        End Using
        Dim voucher As Object = Ejecuta("select IdMovto from contmovtocabeza where Glosa = 'Centralizacion prueba 4402'")
        Assert.Equal(1050000D, CDec(Ejecuta("select Debe from contmovtodetalle where Cuenta = '6104401' and IdMovto = " & voucher)))
        Assert.Equal(50000D, CDec(Ejecuta("select Debe from contmovtodetalle where Cuenta = '6104402' and IdMovto = " & voucher)))
        Assert.Equal(1100000D, CDec(Ejecuta("select TotalHaber from contmovtocabeza where IdMovto = " & voucher)))
        Assert.Equal(Centro, CStr(Ejecuta("select CResultado from contmovtodetalle where Cuenta = '6104401' and IdMovto = " & voucher)))
    End Sub

    ' Nómina de Pago: each file's net pay (DLQ) with its bank, and the bank file written with both.
    <Fact>
    Public Sub NominaDePago_ListaElLiquidoYEscribeElArchivo()
        Preparar()
        Using d As New Dialogos
            Calcular()
            VELTEVIK_LlaveActual = 1
            Using n As New FormERemListadoPago
                n.Show()
                n.TxtCodVar.Text = "DLQ"
                n.ButtonBuscar.PerformClick()
                Dim filas = n.Grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Where(Function(x) CStr(x.Cells("CResultado").Value) = Centro).ToList()
                Assert.Equal({700000D, 450000D}, filas.OrderBy(Function(x) CStr(x.Cells("NFicha").Value)).Select(Function(x) CDec(x.Cells("Valor").Value)).ToArray())
                Assert.All(filas, Sub(x) Assert.Equal("Banco Uno", CStr(x.Cells("Banco").Value)))
                n.ComboCResultado.SelectedValue = Centro
                n.ListBoxNominaGenerar.SelectedItem = "Banco Chile 2"
                ' The installed program's folder for the files it writes.
                IO.Directory.CreateDirectory(VELTEVIK_RutaAuxiliares)
                n.Button1.PerformClick()
            End Using
            ' The file the screen says it wrote.
            Dim aviso As String = d.Vistos.Single(Function(x) x.Contains("Finalizo Generacion de Archivo"))
            Dim lineas = IO.File.ReadAllLines(aviso.Substring(aviso.IndexOf("Ruta: ") + 6))
            Assert.Equal(3, lineas.Length)
            Assert.Contains("0000001150000", lineas(0))
            Assert.Contains("JUAN PEREZ SOTO", lineas(2))
            Assert.Contains("0000000700000", lineas(2))
        End Using
    End Sub

    ' Tablas > Remuneraciones > I.P.C. opens its screen (FFormERemIPC): Nuevo adds the year's twelve months,
    ' a value typed in the grid is kept, Eliminar takes a month away; the year opened again lists the
    ' eleven months left with the value typed.
    <Fact>
    Public Sub IPC_MesesDelAnoSeAgreganEditanYEliminan()
        Iniciar()
        Using d As New Dialogos
            Using m As New FormMenuPpal
                m.Show()
                m.IPCToolStripMenuItem.PerformClick()
            End Using
            Assert.Contains("FFormERemIPC: IPC", d.Vistos)
            Using f As New FFormERemIPC
                f.Show()
                f.ComboAno.Text = "2044"
                f.ButtonNuevo.PerformClick()
                Escribe(f.DGVBuscar, 2, "Valor", "0,4")
                f.DGVBuscar.CurrentCell = f.DGVBuscar.Rows(11).Cells("Mes")
                f.ButtonEliminar.PerformClick()
            End Using
            Using f As New FFormERemIPC
                f.Show()
                f.ComboAno.Text = "2044"
                f.ButtonBuscar.PerformClick()
                Dim meses = Filas(f.DGVBuscar)
                Assert.Equal(Enumerable.Range(1, 11).ToArray(), meses.Select(Function(r) CInt(r.Cells("Mes").Value)).ToArray())
                Assert.All(meses, Sub(r) Assert.Equal(2044, CInt(r.Cells("Ano").Value)))
                Assert.Equal(0.4D, CDec(meses(2).Cells("Valor").Value))
                Assert.Equal(0D, CDec(meses(3).Cells("Valor").Value))
            End Using
        End Using
    End Sub

    ' Modelo de Cálculo > Variables Obligadas: Eliminar of a row typed but not saved (its IdObligada 0)
    ' deletes none of the records saved; the month's record stays.
    <Fact>
    Public Sub Obligadas_EliminarDeUnaFilaSinGrabarNoBorraLasGrabadas()
        Iniciar()
        Ejecuta("INSERT INTO RemObligadas (IdObligada, Cliente, Empresa, Ano, Mes, Descripcion) VALUES (9745, @c, @e, 2045, 6, 'Grabada 45')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 2045 : VELTEVIK_LlaveActual3 = 6
            Using f As New FormERemObligadas
                f.Show()
                Escribe(f.DGVBuscar, 1, "Descripcion", "Sin grabar 45")
                f.ButtonEliminar.PerformClick()
                Assert.Equal({"Grabada 45", ""}, Filas(f.DGVBuscar).Select(Function(r) Convert.ToString(r.Cells("Descripcion").Value)).ToArray())
            End Using
            Assert.Equal({"MessageBoxForm: ¿ Esta seguro de Eliminar ?"}, d.Vistos)
        End Using
    End Sub

    ' Variables Obligadas of a month hold the net pay (Id 7) and the base (Id 18): the base's calculation
    ' (FormERemCalculoBase) takes each by its Id.
    <Fact>
    Public Sub Obligadas_CadaUnaSeLeePorSuId()
        Iniciar()
        Ejecuta("INSERT INTO RemObligadas (IdObligada, Cliente, Empresa, Ano, Mes, Id, CodVar, Nombre) VALUES (9746, @c, @e, 2046, 7, 18, 'DBA', 'Base'), (9747, @c, @e, 2046, 7, 7, 'DLQ', 'Liquido')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual6 = 2046 : VELTEVIK_LlaveActual7 = 7
            Using f As New FormERemCalculoBase
                f.Show()
                Assert.Equal("DLQ DBA", f.TxtCodVar.Text & " " & f.TxtCodVar2.Text)
            End Using
        End Using
    End Sub

    ' Cargar Préstamos: file 2's loans saved in its Préstamos, 600.000 in 6 instalments from the month
    ' before and 600.000 in 6 ended the month before; the month's instalment of the first, 100.000, is
    ' its DPR in Ingreso Valores del Mes.
    <Fact>
    Public Sub CargarPrestamos_PoneLaCuotaDelMesEnSuVariable()
        Preparar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '2' AND Ano = " & ano & " AND Mes = " & mes)
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControlFicha.SelectedTab = f.TabPage14
                For Each x In {({"4411", -1}), ({"4412", -6})}
                    Dim inicio As Date = DateAdd(DateInterval.Month, CInt(x(1)), VELTEVIK_Fecha)
                    f.ButtonPrestamoNuevo.PerformClick()
                    f.TxtDetalle.Text = "Prestamo " & CStr(x(0))
                    f.TxtCodVar.Text = "DPR"
                    f.TxtNCuota.Text = "6"
                    f.TxtMontoTotal.Text = "600000"
                    f.Combo1mes.Text = CStr(Month(inicio))
                    f.Combo1ano.Text = CStr(Year(inicio))
                    f.ButtonGrabarPrestamo.PerformClick()
                Next
            End Using
            Using v = ValoresDelMes()
                v.ButtonCargarPrestamos.PerformClick()
                Dim lista = Sesion.Filas(v.DGVBuscar)
                Assert.Equal(100000D, CDec(lista.Single(Function(r) CStr(r.Cells("Nficha").Value) = "2").Cells("DPR").Value))
                Assert.Equal(0D, CDec(lista.Single(Function(r) CStr(r.Cells("Nficha").Value) = "1").Cells("DPR").Value))
            End Using
            Assert.Equal("MessageBoxForm: Proceso terminado", d.Vistos.Last())
        End Using
    End Sub

    ' Preficha, opened as the menu opens it (the session's month and centre locked): the RUT typed of a person
    ' saved in Personas brings in the person's names; a preficha saved from its Nuevo holds no centre nor period,
    ' and is listed.
    <Fact>
    Public Sub Preficha_GrabadaSeLista()
        Preparar()
        Dim nombre As String = ""
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim e = TryCast(f, FormERemPreFicha)
                          If e Is Nothing Then Return
                          e.TxtRut.Text = "16333444-5"
                          GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(e.TxtRut, New Object() {EventArgs.Empty})
                          nombre = e.TxtNombre.Text
                          e.ButtonGrabar.PerformClick()
                      End Sub
            Using b = NuevaPreficha()
                Assert.Equal(Centro, b.TxtCResultado.Text)
                Dim fila = Sesion.Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Rut").Value) = "16333444-5")
                Assert.Equal("Abarca", CStr(fila.Cells("Apellido1").Value))
                Assert.Equal("Ana Abarca Diaz", nombre)
            End Using
        End Using
    End Sub

    ' Preficha > Editar of a saved preficha opens with its dates: its vacation start (FIVaca) threw a FormatException.
    <Fact>
    Public Sub Preficha_EditarMuestraSusFechas()
        Preparar()
        Dim fecha As Date = DateSerial(Year(VELTEVIK_Fecha), 3, 2), vista As Date
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim e = TryCast(f, FormERemPreFicha)
                          If e Is Nothing Then Return
                          If e.TxtRut.Text <> "" Then
                              vista = e.DtpFIVaca.Value
                              Return
                          End If
                          e.TxtRut.Text = "15111222-6"
                          e.DtpFIVaca.Value = fecha
                          e.ButtonGrabar.PerformClick()
                      End Sub
            Using b = NuevaPreficha()
                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Rut").Value) = "15111222-6").Cells("Rut")
                b.ButtonEditar.PerformClick()
            End Using
            Assert.Equal(fecha, vista)
        End Using
    End Sub

    ' Fichas > a file's finiquito: the ficha's Grabar saves it (RemContratoCabeza, FiniquitoDesdeSistema); reopened, the
    ' ficha shows its contract and Causal, and saving again keeps the one finiquito.
    <Fact>
    Public Sub Finiquito_ReabreConSuCausalYNoSeRepite()
        Preparar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '1' AND Ano = " & ano & " AND Mes = " & mes)
            For vez As Integer = 1 To 2
                Using f As New FormERemFicha
                    f.Show()
                    If vez = 2 Then Assert.Equal("Renuncia G63", f.TxtCausal.Text)
                    f.ButtonEditar.PerformClick()
                    f.TxtCausal.Text = "Renuncia G63"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
        End Using
        Assert.Equal(1, CInt(Ejecuta("SELECT count(*) FROM RemContratoCabeza WHERE Cliente = @c AND Empresa = @e AND Nficha = '1' AND tipoContrato = 'FiniquitoDesdeSistema'")))
    End Sub

    ' Fichas > Nuevo after file 2 shown with its finiquito: the new file (3, of another centre) starts without one, so
    ' its Grabar leaves file 2's finiquito under file 2.
    <Fact>
    Public Sub Finiquito_NoPasaALaFichaNueva()
        Preparar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '2' AND Ano = " & Year(VELTEVIK_Fecha) & " AND Mes = " & Month(VELTEVIK_Fecha))
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TxtCausal.Text = "Despido G68"
                f.Cheqfiniquito.Checked = True
                f.ButtonGrabar.PerformClick()
                f.ButtonNuevo.PerformClick()
                f.TxtRut.Text = "16333444-5"
                f.TxtNficha.Text = "3"
                f.TxtCresultado.Text = "CRD68"
                f.TxtCelular.Text = "912345678"
                f.TxtEmail.Text = "ana@demo.cl"
                f.ButtonGrabar.PerformClick()
            End Using
        End Using
        Assert.Equal("2", Ejecuta("SELECT Nficha FROM RemContratoCabeza WHERE Cliente = @c AND Empresa = @e AND Causal = 'Despido G68'"))
    End Sub

    ' Fichas > the finiquito's Actualizar, on each of two fichas: its parameters and variables grids list its own contract's,
    ' the parameter its Actualizar copies from the catalog of the finiquito's use.
    <Fact>
    Public Sub FiniquitoParametros_SonLosDeSuContrato()
        Preparar()
        Ejecuta("exec TORVEREX_RemParamContrato_Grabar @Cliente = @c, @Empresa = @e, @IdParametro = 0, @Nombre = 'Aviso 83', @TipoDato = 'Texto', @Uso = 'FiniquitoDesdeSistema'")
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        Using d As New Dialogos
            For Each nficha In {"1", "2"}
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '" & nficha & "' AND Ano = " & ano & " AND Mes = " & mes)
                Using f As New FormERemFicha
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.Cheqfiniquito.Checked = True
                    f.TxtCausal.Text = "Renuncia " & nficha
                    f.ButtonGrabar.PerformClick()
                End Using
                ' A variable of the contract, as the variables grid saves one.
                Ejecuta("exec TORVEREX_RemContratoDetalleValorVar_Grabar @IdContDet = 0, @Codvar = 'V69', @Valor = 1, @IdContrato = " &
                        Ejecuta("SELECT IdContrato FROM RemContratoCabeza WHERE Cliente = @c AND Empresa = @e AND Nficha = '" & nficha & "' AND tipoContrato = 'FiniquitoDesdeSistema'"))
                Using f As New FormERemFicha
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.TabControlFicha.SelectedTab = f.tabFiniquito
                    f.ButtonActualizar2.PerformClick()
                    Assert.Equal("1 1", Filas(f.DGVParam).Count & " " & Filas(f.DGVBuscarV).Count)
                End Using
            Next
        End Using
    End Sub

    ' Fichas > the finiquito's variables: a value typed for a variable whose formula is No (DHX, added in Modelo de Cálculo >
    ' Variables of the month) is saved and shown again by Actualizar; one typed for a variable of a formula (DLQ) is not, each
    ' read by its own code and the month. Saved once: the grid's reload, committing the cell again under Mono,
    ' does not save it again and again.
    <Fact>
    Public Sub FiniquitoVariables_SeGrabaLaDeFormulaNo()
        Preparar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = ano : VELTEVIK_LlaveActual3 = mes
            Using v As New FormBRemVariables
                v.Show()
                Dim tabla = CType(CType(v.DGVBuscar.DataSource, BindingSource).DataSource, DataTable)
                For Each x In {({"DHX", "Horas extra", "No"}), ({"", "", ""})}
                    Dim r As DataRow = tabla.NewRow()
                    r("CodVar") = x(0) : r("Nombre") = x(1) : r("NAlias") = x(0) : r("Formula") = x(2)
                    tabla.Rows.Add(r)
                Next
                v.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '1' AND Ano = " & ano & " AND Mes = " & mes)
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.Cheqfiniquito.Checked = True
                f.ButtonGrabar.PerformClick()
            End Using
            Dim contrato = Ejecuta("SELECT IdContrato FROM RemContratoCabeza WHERE Cliente = @c AND Empresa = @e AND Nficha = '1' AND tipoContrato = 'FiniquitoDesdeSistema'")
            For Each codigo In {"DLQ", "DHX"}
                Ejecuta("exec TORVEREX_RemContratoDetalleValorVar_Grabar @IdContDet = 0, @Codvar = '" & codigo & "', @Valor = 1, @IdContrato = " & contrato)
            Next
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControlFicha.SelectedTab = f.tabFiniquito
                f.ButtonActualizar2.PerformClick()
                d.Vistos.Clear()
                For Each codigo In {"DLQ", "DHX"}
                    Escribe(f.DGVBuscarV, Filas(f.DGVBuscarV).First(Function(r) CStr(r.Cells("CodVar").Value) = codigo).Index, "Valor2", "81")
                Next
                f.ButtonActualizar2.PerformClick()
                Assert.Equal({"DLQ 1", "DHX 81"}, Filas(f.DGVBuscarV).Where(Function(r) {"DLQ", "DHX"}.Contains(CStr(r.Cells("CodVar").Value))).
                             Select(Function(r) r.Cells("CodVar").Value & " " & CDbl(r.Cells("Valor2").Value)).ToArray())
                Assert.Empty(d.Vistos)
            End Using
        End Using
    End Sub

    ' A file's contract (FormERemContrato, opened as the ficha's Nuevo opens it) of use Plazo 83: its Grabar, with Actualizar,
    ' lists the two parameters of that use in the catalog (Nombre and TipoDato, as Parámetros Contratos saves them), not the
    ' one of another use; each's Editar (FormERemContratoEdit) saves a Numerico and a Texto value, which the contract opened
    ' again lists as typed as it opens.
    <Fact>
    Public Sub ContratoParametros_SeCopianDelCatalogoYGuardanSuValor()
        Iniciar()
        For Each p In {"'Horas 83', 'Numerico', 'Plazo 83'", "'Jornada 83', 'Texto', 'Plazo 83'", "'Obra 83', 'Texto', 'Obra 83'"}
            Ejecuta("exec TORVEREX_RemParamContrato_Grabar @Cliente = @c, @Empresa = @e, @IdParametro = 0, @Nombre = " & p.Split(","c)(0) & ", @TipoDato = " & p.Split(","c)(1) & ", @Uso = " & p.Split(","c)(2))
        Next
        Dim contrato = Function(clave As Long) As FormERemContrato
                           VELTEVIK_AccionActual = If(clave = 0, "Nuevo", "Editar") : VELTEVIK_LlaveActual = clave : VELTEVIK_LlaveActual2 = "83"
                           VELTEVIK_LlaveActual3 = "Ana Contrato" : VELTEVIK_LlaveActual4 = "" : VELTEVIK_LlaveActual5 = 0
                           Dim c As New FormERemContrato
                           c.Show()
                           Return c
                       End Function
        Dim lista = Function(c As FormERemContrato) Filas(c.DGVParam).Select(Function(r) r.Cells("Nombre").Value & " " & r.Cells("TipoDato").Value & " " & r.Cells("Valor").Value).ToArray()
        Dim valores As New Dictionary(Of String, String) From {{"Horas 83", "45"}, {"Jornada 83", "Completa"}}
        Dim id As Long
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormERemContratoEdit)
                          If f Is Nothing Then Return
                          Dim caja As TextBox = If(f.txtTipoDato.Text = aRemVarFormato(0), f.TxValorC, f.TxtValor)
                          caja.Text = valores(f.TxtDescripcion.Text)
                          f.ButtonGrabar.PerformClick()
                      End Sub
            Using c = contrato(0)
                c.CombotipoContrato.Text = "Plazo 83"
                c.ButtonGrabar.PerformClick()
                id = CLng(c.TxtIdContrato.Text)
                Assert.Equal({"Horas 83 Numerico ", "Jornada 83 Texto "}, lista(c))
                c.ButtonEditar.PerformClick()
                For k As Integer = 0 To 1
                    c.DGVParam.CurrentCell = Filas(c.DGVParam)(k).Cells("Nombre")
                    c.ButtonEdit.PerformClick()
                Next
            End Using
            Using c = contrato(id)
                Assert.Equal({"Horas 83 Numerico 45", "Jornada 83 Texto Completa"}, lista(c))
            End Using
            Assert.Equal({"FormERemContratoEdit", "FormERemContratoEdit"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    ' A contract's parameters (FormERemContrato): Limpiar of the first, answered Yes, empties its value; the row stays
    ' listed, and the second keeps its value.
    <Fact>
    Public Sub ContratoParametros_LimpiarVaciaElValorDelElegido()
        Iniciar()
        Ejecuta("INSERT INTO RemContratoDetalleParam (Cliente, Empresa, IdContrato, IdContdet, Nombre, TipoDato, Valor) VALUES (@c, @e, 8611, 8611, 'Horas 86', 'Numerico', '45'), (@c, @e, 8611, 8612, 'Turno 86', 'Texto', 'Noche')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8611 : VELTEVIK_LlaveActual2 = "86"
            VELTEVIK_LlaveActual3 = "Ana Contrato" : VELTEVIK_LlaveActual4 = "" : VELTEVIK_LlaveActual5 = 0
            Using c As New FormERemContrato
                c.Show()
                c.ButtonEditar.PerformClick()
                c.DGVParam.CurrentCell = Filas(c.DGVParam)(0).Cells("Nombre")
                d.AlVer = Sub(w) w.DialogResult = DialogResult.Yes
                c.ButtonElim.PerformClick()
                Assert.Equal({"Horas 86 ", "Turno 86 Noche"}, Filas(c.DGVParam).Select(Function(r) r.Cells("Nombre").Value & " " & r.Cells("Valor").Value).ToArray())
            End Using
        End Using
    End Sub

    ' Enviar Liquidaciones de Sueldo por Email: each file's slip of the centre is mailed, its report given the
    ' centre as Emite Liquidaciones gives it.
    <Fact>
    Public Sub EnviarLiquidaciones_ElInformeRecibeElCentro()
        Preparar()
        ' The installed program's folder for the slips it writes.
        IO.Directory.CreateDirectory(VELTEVIK_RutaTemporales)
        Using d As New Dialogos
            Using f As New FormERemEnviaMailFormPago
                f.Show()
                f.ButtonEnviar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Liquidaciones enviadas: 2", d.Vistos)
        End Using
        Using pdf = UglyToad.PdfPig.PdfDocument.Open(IO.File.ReadAllBytes(VELTEVIK_RutaTemporales & "\liquidacion_1.pdf"))
            Assert.Contains("@CResultado = " & Centro, String.Join(" ", pdf.GetPages().SelectMany(Function(p) p.GetWords()).Select(Function(w) w.Text)))
        End Using
    End Sub

    ' Fichas > Grabar, for the client whose files need a cargo: a new file with its number but no cargo is refused for it.
    <Fact>
    Public Sub Ficha_SinCargoPideElCargo()
        Preparar()
        Dim cliente As String = VELTEVIK_Cliente
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormERemFicha
                f.Show()
                f.TxtNficha.Text = "5"
                VELTEVIK_Cliente = "ALVOTOR"
                Try
                    f.ButtonGrabar.PerformClick()
                Finally
                    VELTEVIK_Cliente = cliente
                End Try
            End Using
            Assert.Contains("MessageBoxForm: Debe llenar Cargo", d.Vistos)
        End Using
    End Sub

    ' Busqueda Fichas x Rut: the fichas of the RUT typed, one of which Editar opens.
    <Fact>
    Public Sub FichasPorRut_ListaYAbreLasDelRut()
        Preparar()
        Using d As New Dialogos
            Dim abierta As String = ""
            d.AlVer = Sub(w) If TypeOf w Is FormERemFicha Then abierta = CType(w, FormERemFicha).TxtRut.Text
            Using b As New FormRemFichaBRut
                b.Show()
                b.TxtRut.Text = "15111222-6"
                b.ButtonBuscar.PerformClick()
                Dim filas = b.Grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().ToList()
                Assert.NotEmpty(filas)
                Assert.All(filas, Sub(r) Assert.Equal("15111222-6", CStr(r.Cells("Rut").Value)))
                b.Grilla.ActiveRow = filas(0)
                b.ButtonEditarNV.PerformClick()
            End Using
            Assert.Equal("15111222-6", abierta)
        End Using
    End Sub

    ' Fichas > Nuevo: a Rut without fichas is not asked; one with two earlier fichas asks whether to import
    ' them, and the ficha double-clicked in the list of FormERemFichaHistorico (B89, the second) is the one imported.
    <Fact>
    Public Sub FichaNueva_RutConFichasAnterioresImportaLaElegida()
        Preparar()
        For Each x In {({"8911", "A89"}), ({"8912", "B89"})}
            Ejecuta("INSERT INTO RemFicha (Cliente, Empresa, IdFicha, NFicha, CResultado, Rut, Ano, Mes) VALUES (@c, @e, " & x(0) & ", '" & x(1) & "', 'CR89', '17089089-2', 2020, 1)")
        Next
        Using d As New Dialogos
            ' Yes to the question, and to the import asked as the chosen row is double-clicked.
            d.AlVer = Sub(w)
                          Dim h = TryCast(w, FormERemFichaHistorico)
                          If h Is Nothing Then
                              w.DialogResult = DialogResult.Yes
                              Return
                          End If
                          Dim c = Filas(h.dgvHistoricoFichas).Single(Function(r) CStr(r.Cells("NºFicha").Value) = "B89").Cells("NºFicha")
                          h.dgvHistoricoFichas.CurrentCell = c
                          Using si As New Dialogos With {.AlVer = Sub(m) m.DialogResult = DialogResult.Yes}
                              GetType(DataGridView).GetMethod("OnCellContentDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(h.dgvHistoricoFichas, {New DataGridViewCellEventArgs(c.ColumnIndex, c.RowIndex)})
                          End Using
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormERemFicha
                f.Show()
                For Each rut In {"17089000-0", "17089089-2"}
                    f.TxtRut.Text = rut
                    GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TxtRut, {EventArgs.Empty})
                    If rut = "17089000-0" Then Assert.Empty(d.Vistos)
                Next
                Assert.Equal("B89", f.TxtNficha.Text)
            End Using
            Assert.Contains(d.Vistos, Function(x) x.Contains("Rut con fichas anteriores"))
        End Using
    End Sub

    ' FormERemFichaHistorico's finiquito list: of the Rut's three fichas, the two ended by a finiquito, each
    ' with its number and centre; Seleccionar opens the ficha of the row chosen (B8 of CR2, not C9 of CR2 nor A7).
    <Fact>
    Public Sub FichaHistorico_SeleccionarAbreLaFiniquitadaElegida()
        Preparar()
        For Each x In {({"8921", "A7", "CR1"}), ({"8922", "B8", "CR2"}), ({"8923", "C9", "CR2"})}
            Ejecuta("INSERT INTO RemFicha (Cliente, Empresa, IdFicha, NFicha, CResultado, Rut, Ano, Mes) VALUES (@c, @e, " & x(0) & ", '" & x(1) & "', '" & x(2) & "', '17089189-9', 2020, 1)")
            If x(1) <> "C9" Then Ejecuta("INSERT INTO RemContratoCabeza (Cliente, Empresa, IdContrato, Nficha, cresultado, tipoContrato) VALUES (@c, @e, " & x(0) & ", '" & x(1) & "', '" & x(2) & "', 'FiniquitoDesdeSistema')")
        Next
        Dim abierta As String = Nothing
        Using d As New Dialogos
            d.AlVer = Sub(w) If TypeOf w Is FormERemFicha Then abierta = CType(w, FormERemFicha).TxtNficha.Text
            Using h As New FormERemFichaHistorico("17089189-9")
                h.Show()
                Dim r = Filas(h.dgvCausalesFiniquito)
                Assert.Equal({"A7 CR1", "B8 CR2"}, r.Select(Function(f) f.Cells("Numero_ficha").Value & " " & f.Cells("centro_resultado").Value).OrderBy(Function(x) x).ToArray())
                h.dgvCausalesFiniquito.CurrentCell = r.Single(Function(f) CStr(f.Cells("Numero_ficha").Value) = "B8").Cells("Numero_ficha")
                h.btnSeleccionarFichaCausales.PerformClick()
            End Using
        End Using
        Assert.Equal("B8", abierta)
    End Sub

    ' Abrir o Cerrar Mes > Editar Fichas Período, the month after the session's opened in Periodos: the session month's two
    ' fichas of the centre, selected and carried by Abrir, are the new period's, each with its own number and RUT.
    <Fact>
    Public Sub AbrirMes_LlevaLasFichasAlPeriodo()
        Preparar()
        Dim sig As Date = DateAdd(DateInterval.Month, 1, VELTEVIK_Fecha)
        Using d As New Dialogos
            If Estado_PeriodoR(sig.Year, sig.Month) = "" Then
                VELTEVIK_AccionActual = "Seleccionar"
                Using p As New FormBPeriodoR
                    p.Show()
                    p.TxtAno.Text = sig.Year
                    p.TxtMes.Text = sig.Month
                    p.ButtonNuevo.PerformClick()
                End Using
            End If
            VELTEVIK_AccionActual = "Buscar" & Chr(34)
            Using f As New FormERemAbrirMes
                f.Show()
                f.TxtAno.Text = sig.Year
                f.ComboMes.Text = sig.Month
                f.ButtonBuscar.PerformClick()
                f.DGVAnterior.SelectAll()
                f.ButtonAbrir.PerformClick()
                Assert.Equal({"1 15111222-6", "2 16333444-5"}, Filas(f.DGVBuscar).Select(Function(r) r.Cells("NFicha").Value & " " & r.Cells("Rut").Value).OrderBy(Function(x) x).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Costos Obra > Sueldos > Descarga Remuneraciones: a download of the work dated as given saved from Nuevo, with a line of
    ' resource idRec (FormERemuneraEdit) and a social-charge line (FormERemuneraLlssEdit) when given one; its IdRemun.
    Private Shared Function Descarga(ByVal fecha As Date, Optional ByVal idRec As String = "") As String
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
        Dim id As String
        Using f As New FormERemunera
            f.Show()
            f.DTPFecha.Value = fecha
            f.TxtDescripcion.Text = "Descarga " & fecha.ToString("MM-yyyy")
            f.ButtonGrabar.PerformClick()
            id = f.TxtIdRemun.Text
        End Using
        If idRec = "" Then Return id
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = id
        Using l As New FormERemuneraEdit
            l.Show()
            l.TxtIdPer.Text = "1" : l.TxtIdEmpleado.Text = "1" : l.TxtCodigoArea.Text = "A72" : l.TxtPartida.Text = "P72" : l.TxtIdRec.Text = idRec
            l.TxtCantReal.Text = "2" : l.TxtPrecioReal.Text = "1000"
            l.ButtonGrabar.PerformClick()
        End Using
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = id
        Using l As New FormERemuneraLlssEdit
            l.Show()
            l.TxtNombreRec.Text = "Leyes " & idRec
            l.TxtPorcentaje.Text = "20"
            l.ButtonGrabar.PerformClick()
        End Using
        Return id
    End Function

    ' Descarga Remuneraciones: a download of the session's month after one of the month before with its lines; its Editar's
    ' Llenar Anterior and Traer Llss bring the earlier download's line and social-charge line into it, and the earlier one keeps its own.
    <Fact>
    Public Sub DescargaRemuneraciones_TraeLasLineasDeLaAnterior()
        Iniciar()
        Using d As New Dialogos
            Dim anterior As String = Descarga(DateAdd(DateInterval.Month, -1, VELTEVIK_Fecha), "E7231")
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = Descarga(VELTEVIK_Fecha) : VELTEVIK_LlaveActual2 = ""
            For Each id In {VELTEVIK_LlaveActual, anterior}
                VELTEVIK_LlaveActual = id
                Using f As New FormERemunera
                    f.Show()
                    If id <> anterior Then
                        f.ButtonEditar.PerformClick()
                        f.ButtonLlenarAnterior.PerformClick()
                        f.ButtonTraerLlss.PerformClick()
                    End If
                    Assert.Equal({"E7231 2000"}, Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("SubTotalReal").Value)).ToArray())
                    Assert.Equal({"Leyes E7231"}, Filas(f.DGVLlss).Select(Function(r) CStr(r.Cells("NombreRec1").Value)).ToArray())
                End Using
            Next
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Descarga Remuneraciones' list from the first of the session's month lists a download of the month, not one of the
    ' month before.
    <Fact>
    Public Sub DescargaRemuneraciones_SeListanPorSusFechas()
        Iniciar()
        Using d As New Dialogos
            Dim anterior As String = Descarga(DateAdd(DateInterval.Month, -1, VELTEVIK_Fecha)), actual As String = Descarga(VELTEVIK_Fecha)
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = ""
            Using b As New FormBRemunera
                b.Show()
                b.DTPDesde.Value = VELTEVIK_Fecha.AddDays(1 - VELTEVIK_Fecha.Day)
                b.ButtonBuscar.PerformClick()
                Dim listadas = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdRemun").Value)).ToList()
                Assert.Equal({True, False}, {listadas.Contains(actual), listadas.Contains(anterior)})
            End Using
        End Using
    End Sub

    ' Descarga Remuneraciones > Eliminar of a download with its lines: reopened by its id, it shows none; Nuevo, while that
    ' download holds them, shows none.
    <Fact>
    Public Sub DescargaRemuneraciones_EliminadaSeLlevaSusLineas()
        Iniciar()
        Dim lineas = Function(remun As String) As Integer
                         VELTEVIK_AccionActual = If(remun = "0", "Nuevo", "Editar") : VELTEVIK_LlaveActual = remun : VELTEVIK_LlaveActual2 = ""
                         Using f As New FormERemunera
                             f.Show()
                             Return Filas(f.DGVRecursos).Count + Filas(f.DGVLlss).Count
                         End Using
                     End Function
        Using d As New Dialogos
            d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
            Dim id As String = Descarga(VELTEVIK_Fecha, "E7271")
            Assert.Equal(0, lineas("0"))
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = ""
            Using f As New FormERemunera
                f.Show()
                f.ButtonEliminar.PerformClick()
            End Using
            Assert.Equal(0, lineas(id))
        End Using
    End Sub

    ' Descarga Remuneraciones' new line (FormERemuneraEdit) in a work whose item picked is refused (Partida Cerrada: area,
    ' item and resource cleared) shows the budget figures of its own work's line, 11, not those of another work's, 22.
    <Fact>
    Public Sub DescargaRemuneraciones_LineaLeeElPresupuestoDeSuObra()
        Iniciar()
        Ejecuta("INSERT INTO mobras (Cliente, Empresa, Obra, IdPptoTrabajo) VALUES (@c, @e, 'OB8281', 8281)")
        Ejecuta("INSERT INTO remuncabeza (Cliente, Empresa, Obra, IdRemun, NroDocObra) VALUES (@c, @e, 'OBRA2', 8282, 1), (@c, @e, 'OB8281', 8281, 1)")
        Ejecuta("INSERT INTO remundetalle (IdRemunDet, IdRemun, CodigoArea, Partida, IdRec, CantPpto) VALUES (8282, 8282, 'A82', 'P82', 'R82', 22), (8281, 8281, 'A82', 'P82', 'R82', 11)")
        Dim obra As String = VELTEVIK_Obra
        VELTEVIK_Obra = "OB8281"
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 8281
                Using l As New FormERemuneraEdit
                    l.Show()
                    l.ButtonAyudaAreaPartida.PerformClick()
                    Assert.Equal("11,00", l.TxtCantPpto.Text)
                End Using
                Assert.Contains("MessageBoxForm: Partida Cerrada para consumos. No se puede imputar.", d.Vistos)
            End Using
        Finally
            VELTEVIK_Obra = obra
        End Try
    End Sub

    ' Fichas > Cargas, as a ficha opens its carga: a carga saved from Nueva for each of two fichas (Nueva shows none);
    ' the second's Editar shows its own, and its Eliminar deletes it alone.
    <Fact>
    Public Sub Cargas_CadaFichaLaSuya()
        Iniciar()
        Dim carga = Function(id As Object, ficha As String) As FormERemCargas
                        VELTEVIK_AccionActual = If(Val(id) = 0, "Nuevo", "Editar")
                        VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = ficha
                        Dim f As New FormERemCargas
                        f.Show()
                        Return f
                    End Function
        Using d As New Dialogos
            For Each ficha In {"F731", "F732"}
                Using f = carga(0, ficha)
                    Assert.Equal("", f.TxtNombre.Text)
                    f.TxtNombre.Text = "Carga " & ficha
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Using f = carga(Ejecuta("SELECT Idcarga FROM RemCargas WHERE NFicha = 'F732'"), "F732")
                Assert.Equal("Carga F732", f.TxtNombre.Text)
                f.ButtonEliminar.PerformClick()
            End Using
        End Using
        Assert.Equal({1, 0}, {"F731", "F732"}.Select(Function(x) CInt(Ejecuta("SELECT count(*) FROM RemCargas WHERE NFicha = '" & x & "'"))).ToArray())
    End Sub

    ' Fichas > Licencias > Editar of the ficha's licence (Fractura, 7 days) shows it, not another ficha's saved before.
    <Fact>
    Public Sub Licencias_EditarMuestraLaDeLaFila()
        Preparar()
        Ejecuta("INSERT INTO RemLicencias (ID, Cliente, Empresa, NFicha, CResultado, Descripcion, NDiasLicencia, Desde, Hasta) VALUES (7321, @c, @e, '2', 'CRD', 'Gripe', 3, '2026-03-02', '2026-03-04'), (7322, @c, @e, '1', 'CRD', 'Fractura', 7, '2026-03-02', '2026-03-08')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '1' AND Ano = " & Year(VELTEVIK_Fecha) & " AND Mes = " & Month(VELTEVIK_Fecha))
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControlFicha.SelectedTab = f.TabPage15
                f.DgvLicencia.CurrentCell = Filas(f.DgvLicencia).Single().Cells("DataGridViewTextBoxColumn6")
                f.btnLicEditar.PerformClick()
                Assert.Equal({"Fractura", "7"}, {f.txtLicDescripcion.Text, f.txtLicDias.Text})
            End Using
        End Using
    End Sub

    ' Subir a Previred: the Previred file's fields are listed, and Editar gives a field the variable the list then
    ' shows.
    <Fact>
    Public Sub Previred_ListaLosCamposYEditaSuVariable()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim e = TryCast(w, FormERemObligasPreviredEdit)
                          If e Is Nothing Then Return
                          e.TxtCodVar.Text = "DSB"
                          e.TxtNombre.Text = "Sueldo base"
                          e.ButtonGrabar.PerformClick()
                      End Sub
            Using f As New FormBRemObligadaPrevired
                f.Show()
                Dim campo = Function() Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("Descripción").Value) = "Renta Imponible AFP")
                f.DGVBuscar.CurrentCell = campo().Cells("Descripción")
                campo().Selected = True
                f.ButtonEditar.PerformClick()
                Assert.Equal("DSB", CStr(campo().Cells("CodVar").Value))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Subir a Previred: the errors of each of two employees' lines are both in the day's error log.
    <Fact>
    Public Sub Previred_ErroresDeCadaLineaQuedanEnElRegistro()
        Iniciar()
        Dim registro As String = VELTEVIK_RutaAuxiliares & "\ERROR_" & Now.Date.ToString("dd_MM_yyyy") & "_Previred.txt"
        If IO.File.Exists(registro) Then IO.File.Delete(registro)
        Dim campos As String() = Enumerable.Repeat("0", 105).ToArray()
        campos(13) = "00"
        Dim lineas As New List(Of String)
        For Each rut In {"11111111", "22222222"}
            campos(0) = rut
            lineas.Add(String.Join(";", campos) & ";")
        Next
        Using d As New Dialogos
            Using f As New FormBRemObligadaPrevired
                f.Show()
                f.Valida_Lineas(lineas)
            End Using
        End Using
        Dim texto As String = IO.File.ReadAllText(registro)
        Assert.Contains("Rut 11111111", texto)
        Assert.Contains("Rut 22222222", texto)
    End Sub

    ' Subir a Previred: a line's fields 56, 57 and 58 are written each once and in their places, not 56 twice and 58 left out.
    <Fact>
    Public Sub Previred_CadaCampoEnSuLugar()
        Iniciar()
        Dim campos As String() = Enumerable.Repeat("0", 105).ToArray()
        campos(0) = "11111111" : campos(13) = "01"
        campos(55) = "56" : campos(56) = "57" : campos(57) = "58"
        Using d As New Dialogos
            Using f As New FormBRemObligadaPrevired
                f.Show()
                Dim linea As String = CType(f.Valida_Lineas(New List(Of String) From {String.Join(";", campos) & ";"})(1), List(Of String)).Single()
                Assert.Equal({"0000000056", "57        ", "58"}, linea.Split(";"c).Skip(55).Take(3).ToArray())
            End Using
        End Using
    End Sub

    ' Costos Obra > Sueldos > Centralización a Costo: 50 % of a worker's 800.000 (20,5 HH) spread to an area and item is
    ' saved as 400.000 and 10,25, so the screen shows 50 % spread and 400.000 left, and the line clicked comes back into the
    ' fields with its 10,25; 0,5 % is saved too (hours and percentage read as the save reads them, not Val of the text,
    ' which stops at the comma). That line clicked again, another worker picked starts a line of his own (25 %), and the
    ' first keeps his 0,5 %.
    <Fact>
    Public Sub CentralizacionACosto_ReparteElPorcentaje()
        Iniciar()
        For Each t In {"7107, 7107, 'Juan', 'Reparto', 'HH', 20.5, 800000", "7108, 7108, 'Luis', 'Reparto', 'HH', 10, 600000"}
            Ejecuta("INSERT INTO RemReparteCosto (Cliente, Empresa, Ano, Mes, Id, IdFicha, Nombre, Apellido1, Unidad, Cantidad, CostoEmpresa) VALUES (@c, @e, " &
                    Year(VELTEVIK_Fecha) & ", " & Month(VELTEVIK_Fecha) & ", " & t & ")")
        Next
        Dim clic = Sub(g As DataGridView) GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {EventArgs.Empty})
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "Sueldos"
            Using f As New FormBRemReparteCosto
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim trabajador = Sub(id As String)
                                     f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("Id").Value) = id).Cells("Nombre")
                                     f.ButtonSeleccionar.PerformClick()
                                 End Sub
                trabajador("7107")
                f.TxtCodigoArea.Text = "A71"
                f.TxtPartida.Text = "000071"
                f.TxtPorcejePorRepartir.Text = "50"
                f.ButtonGrabar.PerformClick()
                Assert.Equal({"50,00", "10,25", "Falta repartir 400.000,00"}, {f.TxtPorcRepartido.Text, f.TxtCantRepartido.Text, f.LblDescuadre.Text})
                f.DGVdetalle.CurrentCell = Filas(f.DGVdetalle).Single().Cells("recurso")
                clic(f.DGVdetalle)
                Assert.Equal("10,25", f.TxtCantidadPorRepartir.Text)
                f.TxtPorcejePorRepartir.Text = "0,5"
                f.ButtonGrabar.PerformClick()
                f.DGVdetalle.CurrentCell = Filas(f.DGVdetalle).Single().Cells("recurso")
                clic(f.DGVdetalle)
                trabajador("7108")
                f.TxtPorcejePorRepartir.Text = "25"
                f.ButtonGrabar.PerformClick()
                Assert.Equal("25,00", f.TxtPorcRepartido.Text)
                trabajador("7107")
                Assert.Equal("0,50", f.TxtPorcRepartido.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' IMSS (FormBRemIMSS): a month's rates saved from Nuevo (Tipo 1, as its save writes a new one) reopen from Editar with
    ' their own Invalidez, not that of the month's row of Tipo 0.
    <Fact>
    Public Sub IMSS_EditarAbreLaFilaDeSuTipo()
        Iniciar()
        Ejecuta("INSERT INTO RemIMSS (Id, Cliente, Empresa, Tipo, Ano, Mes, Invalidez) VALUES (8261, @c, @e, 0, 2025, 8, 1)")
        Using d As New Dialogos
            Dim invalidez As String = Nothing
            d.AlVer = Sub(f)
                          Dim e = TryCast(f, FormERemIMSS)
                          If e Is Nothing Then Return
                          If e.ButtonGrabar.Enabled Then
                              For Each t In {e.TxtInvalidez, e.TxtCesantia, e.TxtGastosMedicos, e.TxtCuotaFija, e.TxtExcedentes, e.TxtPrestaciones, e.TxtRetiro, e.TxtRiesgo, e.TxtInfonavit, e.TxtGuarderias}
                                  t.Text = "3"
                              Next
                              e.ButtonGrabar.PerformClick()
                          Else
                              invalidez = e.TxtInvalidez.Text
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 2025 : VELTEVIK_LlaveActual3 = 8
            Using b As New FormBRemIMSS
                b.Show()
                b.ButtonNuevo.PerformClick()
                b.ButtonBuscar.PerformClick()
                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Id").Value) <> "8261").Cells("Id")
                b.ButtonEditar.PerformClick()
            End Using
            Assert.Equal("3", invalidez)
        End Using
    End Sub

    ' IMSS (FormERemIMSS), opened as FormBRemIMSS's Editar opens a month's row: Editar and Grabar keep its Invalidez of
    ' 1,5, read as the other rates are, not by Val of the text, which stops at the comma.
    <Fact>
    Public Sub IMSS_GrabarGuardaLaInvalidezConDecimales()
        Iniciar()
        Ejecuta("INSERT INTO RemIMSS (Id, Cliente, Empresa, Tipo, Ano, Mes, Invalidez, Cesantia) VALUES (8271, @c, @e, 0, 2025, 9, 1.5, 2.25)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 2025 : VELTEVIK_LlaveActual3 = 9 : VELTEVIK_LlaveActual4 = 8271
                Using f As New FormERemIMSS
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.Empty(d.Vistos)
            End Using
            Assert.Equal({1.5D, 2.25D}, {CDec(Ejecuta("SELECT Invalidez FROM RemIMSS WHERE Id = 8271")), CDec(Ejecuta("SELECT Cesantia FROM RemIMSS WHERE Id = 8271"))})
        Finally
            Ejecuta("DELETE FROM RemIMSS WHERE Id = 8271")
        End Try
    End Sub

    ' IMSS (FormERemIMSS), a month's row of Tipo 0 opened as FormBRemIMSS's Editar opens it: after its help (which writes
    ' the screen's name into the shared key), Editar and Grabar save the new Invalidez under the row's Tipo.
    <Fact>
    Public Sub IMSS_TrasLaAyudaGraba()
        Iniciar()
        Ejecuta("INSERT INTO RemIMSS (Id, Cliente, Empresa, Tipo, Ano, Mes, Invalidez, Cesantia) VALUES (11631, @c, @e, 0, 2025, 10, 1, 2)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 2025 : VELTEVIK_LlaveActual3 = 10 : VELTEVIK_LlaveActual4 = 11631
                Using f As New FormERemIMSS
                    f.Show()
                    f.ButtonAyuda.PerformClick()
                    For Each a In Application.OpenForms.OfType(Of FormAAyuda)().ToList()
                        a.Close()
                    Next
                    f.ButtonEditar.PerformClick()
                    f.TxtInvalidez.Text = "4"
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.Empty(d.Vistos)
            End Using
            Assert.Equal({4D, 0D}, {CDec(Ejecuta("SELECT Invalidez FROM RemIMSS WHERE Id = 11631")), CDec(Ejecuta("SELECT Tipo FROM RemIMSS WHERE Id = 11631"))})
        Finally
            Ejecuta("DELETE FROM RemIMSS WHERE Id = 11631")
        End Try
    End Sub

    ' Informes of a contract type (FormBRemInformes) > Editar of a template, another Word file chosen for it
    ' (FormERemConfiguraContratosEdit): the template is saved by the file's name, the name it is copied under to
    ' Plantillas, not by its full path.
    <Fact>
    Public Sub PlantillaDeContrato_OtroArchivoSeGrabaPorSuNombre()
        Iniciar()
        Dim plantilla As String = IO.Path.Combine(IO.Path.GetTempPath(), "ContratoG6b.docx")
        IO.File.WriteAllText(plantilla, "plantilla")
        Ejecuta("INSERT INTO RemContratoArchivos (Id, Cliente, Empresa, NombreArchivo, Uso) VALUES (9661, @c, @e, 'ContratoG6a.docx', 'Uso G6')")
        Try
            Using d As New Dialogos
                ' The edit screen with the Word file chosen, as its file dialog leaves it.
                d.AlVer = Sub(f)
                              Dim s = TryCast(f, FormERemConfiguraContratosEdit)
                              If s Is Nothing Then Return
                              s.Archivo.FileName = plantilla
                              s.TxtArchivo.Text = plantilla
                              s.ButtonGrabar.PerformClick()
                          End Sub
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = "Uso G6"
                Using b As New FormBRemInformes
                    b.Show()
                    b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single().Cells("NombreArchivo")
                    b.ButtonEditar.PerformClick()
                End Using
            End Using
            Assert.Equal("ContratoG6b.docx", CStr(Ejecuta("SELECT NombreArchivo FROM RemContratoArchivos WHERE Id = 9661")))
        Finally
            Ejecuta("DELETE FROM RemContratoArchivos WHERE Id = 9661")
            IO.File.Delete(plantilla)
            IO.File.Delete(IO.Path.Combine(DirectorioTrabajo, "Plantillas", "ContratoG6b.docx"))
        End Try
    End Sub

    ' Fichas > Editar of a ficha whose vacation and contract dates are empty (one not typed in the screen) shows the fields
    ' after them, its email among them: the empty vacation start stopped the load there.
    <Fact>
    Public Sub Ficha_SinFechasDeVacacionesMuestraSuCorreo()
        Iniciar()
        Ejecuta("INSERT INTO RemFicha (Cliente, Empresa, IdFicha, NFicha, CResultado, Rut, Ano, Mes, Email) VALUES (@c, @e, 8971, 'V97', 'CR97', '17097097-1', 2020, 1, 'v97@demo.cl')")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 8971
                Using f As New FormERemFicha
                    f.Show()
                    Assert.Equal("v97@demo.cl", f.TxtEmail.Text)
                End Using
            End Using
        Finally
            Ejecuta("DELETE FROM RemFicha WHERE IdFicha = 8971")
        End Try
    End Sub

    ' Fichas > Editar > Grabar of a file without AFP: the voluntary rate typed with a decimal comma, 0,5, is saved as 0,5
    ' (Val read it as 0, and the other box's 0 was saved); its CURP, 18 characters, is saved whole (its parameter kept 10).
    <Fact>
    Public Sub Ficha_TasaVoluntariaConComaSeGraba()
        Preparar()
        Dim ficha = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '2' AND Ano = " & Year(VELTEVIK_Fecha) & " AND Mes = " & Month(VELTEVIK_Fecha))
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = ficha
                Using f As New FormERemFicha
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.txtcotvolnoafp.Text = "0,5"
                    f.txtCURP.Text = "GODE561231HDFRRN09"
                    f.ButtonGrabar.PerformClick()
                End Using
            End Using
            Assert.Equal(0.5D, CDec(Ejecuta("SELECT PorcCotVolAFP FROM RemFicha WHERE IdFicha = " & ficha)))
            Assert.Equal("GODE561231HDFRRN09", CStr(Ejecuta("SELECT Curp FROM RemFicha WHERE IdFicha = " & ficha)))
        Finally
            Ejecuta("UPDATE RemFicha SET PorcCotVolAFP = 0 WHERE IdFicha = " & ficha)
        End Try
    End Sub

    ' Fichas > the finiquito's monthly wages: the second left blank, the first typed is averaged alone (600.000) as it
    ' loses focus, where the blank box's comparison threw.
    <Fact>
    Public Sub FiniquitoSueldos_UnoEnBlancoNoCuenta()
        Preparar()
        Dim foco = Sub(c As Control) GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdFicha FROM RemFicha WHERE Cliente = @c AND Empresa = @e AND CResultado = 'CRD' AND NFicha = '1' AND Ano = " & Year(VELTEVIK_Fecha) & " AND Mes = " & Month(VELTEVIK_Fecha))
            Using f As New FormERemFicha
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControlFicha.SelectedTab = f.tabFiniquito
                f.TXT2.Text = ""
                foco(f.TXT2)
                f.TXT1.Text = "600000"
                foco(f.TXT1)
                Assert.Equal("600.000", f.TxtHabImpo.Text)
            End Using
        End Using
    End Sub

    ' Fichas > Editar of a ficha whose photo is not an image: the load stops at the photo and says so, where it stopped
    ' silently and left the fields below it as the screen had them.
    <Fact>
    Public Sub Ficha_FotoQueNoEsImagenAvisa()
        Iniciar()
        Ejecuta("INSERT INTO RemFicha (Cliente, Empresa, IdFicha, NFicha, CResultado, Rut, Ano, Mes, FotoEmpleado) VALUES (@c, @e, 8972, 'V59', 'CR59', '17059059-1', 2020, 1, 'no es foto')")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 8972
                Using f As New FormERemFicha
                    f.Show()
                End Using
                Assert.Contains(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
            End Using
        Finally
            Ejecuta("DELETE FROM RemFicha WHERE IdFicha = 8972")
        End Try
    End Sub

    ' Subir a Previred > Editar with no field chosen (the grid without a current cell) asks for one, where it threw.
    <Fact>
    Public Sub Previred_EditarSinFilaPideUna()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormBRemObligadaPrevired
                f.Show()
                f.DGVBuscar.CurrentCell = Nothing
                f.ButtonEditar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Debe seleccionar un registro.", d.Vistos)
        End Using
    End Sub

    ' Subir a Previred > the collection (RE) file of centre CRD, with another centre chosen in the Previred file's combo:
    ' the file is named after CRD, the centre it holds.
    <Fact>
    Public Sub Previred_ArchivoRecaudacionLlevaSuCentro()
        Preparar()
        Using d As New Dialogos
            Using f As New FormBRemObligadaPrevired
                f.Show()
                f.combocresultado2.SelectedValue = Centro
                f.ComboBoxObra.SelectedIndex = Enumerable.Range(0, f.ComboBoxObra.Items.Count).First(Function(i) f.ComboBoxObra.GetItemText(f.ComboBoxObra.Items(i)) <> Centro)
                Dim archivo As String = VELTEVIK_RutaAuxiliares & "\RE" & f.combotipo2.Text.Trim & f.ComboMes.Text & f.ComboAno.Text & Centro & ".txt"
                If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
                f.TabControl1.SelectedTab = f.TabPage2
                f.Button1.PerformClick()
                Assert.True(IO.File.Exists(archivo), archivo)
            End Using
        End Using
    End Sub

    ' Fichas > Editar of a ficha without a contact (its branch and contact ids null) loads without an error: the null
    ' id, read as "" into a Long, stopped the load before the contact's values.
    <Fact>
    Public Sub Ficha_SinContactoCargaSinError()
        Iniciar()
        Ejecuta("INSERT INTO RemFicha (Cliente, Empresa, IdFicha, NFicha, CResultado, Rut, Ano, Mes) VALUES (@c, @e, 8973, 'V60', 'CR60', '17060060-1', 2020, 1)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 8973
                Using f As New FormERemFicha
                    f.Show()
                End Using
                Assert.Empty(d.Vistos)
            End Using
        Finally
            Ejecuta("DELETE FROM RemFicha WHERE IdFicha = 8973")
        End Try
    End Sub

End Class
