Imports Constructor

' How saves, output parameters and searches answer the screens (the database stand-in's rules, issue
' 24): amounts of any size, a save of a stored record, the numbers and codes a save answers, keys of 0,
' free-text searches, mode parameters and the "may delete" check.
Public Class RegistrosTests

    Private Shared Function Textos(ByVal g As DataGridView, ByVal col As String) As List(Of String)
        Return Filas(g).Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToList()
    End Function

    ' Remuneraciones > Impuesto Único: brackets up to 850000 and 1890000 are saved and listed.
    <Fact>
    Public Sub ImpuestoUnico_GrabaYListaMontosGrandes()
        Iniciar()
        Using d As New Dialogos
            For Each tramo In {New String() {"1", "0", "850000", "0", "0"}, New String() {"2", "850000,01", "1890000", "4", "34000"}}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = 2024
                VELTEVIK_LlaveActual3 = 1
                Using f As New FormERemImpUnico
                    f.Show()
                    f.TxtTramo.Text = tramo(0)
                    f.TxtTopeMin.Text = tramo(1)
                    f.TxtTopeMax.Text = tramo(2)
                    f.TxtPorcentaje.Text = tramo(3)
                    f.TxtRebaja.Text = tramo(4)
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBRemImpUnico
                b.Show()
                Assert.Equal(New Decimal() {850000D, 1890000D}, Filas(b.DGVBuscar).Select(Function(r) CDec(r.Cells("TopeMax").Value)).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Editing a company and renaming a code-table entry leave one row each, with the new values.
    <Fact>
    Public Sub Grabar_DeUnRegistroGuardado_LoActualiza()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "EMP1"
            Using f As New FormEEmpresas
                f.Show()
                f.TxtRut.Text = "76000000-0"
                f.TxtRazonSocial.Text = "Constructora Demo SpA"
                f.ButtonGrabar.PerformClick()
            End Using
            ' Opening it again reads the first EMP1 row: a second, new row would leave the old one first.
            Using f As New FormEEmpresas
                f.Show()
                Assert.Equal("Constructora Demo SpA", f.TxtRazonSocial.Text)
                Assert.Equal("76000000-0", f.TxtRut.Text)
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 14
            Using g As New FormBGlosas
                g.Show()
                g.ButtonNuevo.PerformClick()
                g.TxtCodigo.Text = "MUT"
                g.TxtNombre.Text = "Mutual Antigua"
                g.ButtonGrabar.PerformClick()
                g.TxtNombre.Text = "Mutual Nueva"
                g.ButtonGrabar.PerformClick()
                Dim nombres = Textos(g.DGVBuscar, "Nombre")
                Assert.Contains("Mutual Nueva", nombres)
                Assert.DoesNotContain("Mutual Antigua", nombres)
                Assert.Single(Textos(g.DGVBuscar, "Codigo").Where(Function(c) c = "MUT"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Obras: a new work is saved and the screen reads the procedure's @Result as done ("Vista"). The
    ' screen reads the company's costing mode on opening, which the seed leaves empty.
    <Fact>
    Public Sub Obra_SeGrabaYLeeSuResultado()
        Iniciar()
        Using d As New Dialogos
            Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand("UPDATE opciones SET TratamientoCosto = @Tratamiento WHERE Cliente = @Cliente AND Empresa = @Empresa", c)
                cmd.Parameters.AddWithValue("@Tratamiento", aTratamientoCosto(2))
                cmd.Parameters.AddWithValue("@Cliente", "DEMO")
                cmd.Parameters.AddWithValue("@Empresa", "EMP1")
                cmd.ExecuteNonQuery()
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using f As New FormEObras
                f.Show()
                f.TxtObra.Text = "SAU24"
                f.TxtNombreObra.Text = "Edificio El Sauce"
                f.TxtCResultado.Text = "SAU24"
                f.TxtIdPpto.Text = "24"
                f.TxtIdPptoTrabajo.Text = "25"
                f.ButtonGrabar.PerformClick()
                Assert.Empty(d.Vistos)
                Assert.Equal("Vista", f.LblAccion.Text)
            End Using
        End Using
    End Sub

    ' Plan de Cuentas: the code box finds the accounts whose code holds what is typed, and an account
    ' nothing else uses is deleted.
    <Fact>
    Public Sub PlanDeCuentas_BuscaPorParteYEliminaUnaCuentaSinUso()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormEPlanCuenta
                f.Show()
                For Each c In {New String() {"4101", "Ventas"}, New String() {"9901", "Cuenta sin uso"}}
                    f.ButtonNuevo.PerformClick()
                    f.TxtCuenta.Text = c(0)
                    f.TxtNombre.Text = c(1)
                    f.ButtonGrabar.PerformClick()
                Next
                f.TxtCuentaB.Text = "41"
                f.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"4101"}, Textos(f.DGVBuscar, "Cuenta").ToArray())

                f.TxtCuentaB.Text = ""
                f.ButtonBuscar.PerformClick()
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("Cuenta").Value) = "9901").Cells("Cuenta")
                f.ButtonEliminar.PerformClick()
                Assert.DoesNotContain("9901", Textos(f.DGVBuscar, "Cuenta"))
                Assert.Contains("4101", Textos(f.DGVBuscar, "Cuenta"))
            End Using
            Assert.Equal(New String() {"MessageBoxForm"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    ' Obras' search: a part of the name finds the work.
    <Fact>
    Public Sub Obras_BuscaPorParteDelNombre()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBObras
                b.Show()
                b.ComboActivo.SelectedIndex = 0
                b.TxtNombreObra.Text = "demo"
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"OBRA1"}, Textos(b.DGVBuscar, "Obra").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A new personnel movement (key 0) opens empty, not with a movement saved before.
    <Fact>
    Public Sub MovimientoNuevo_NoTraeUnoGuardado()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 7
            Using f As New FormERemMovPersonal
                f.Show()
                f.TxtIdMov.Text = "VAC"
                f.TxtDescripcionMov.Text = "Vacaciones"
                f.txtApellido1.Text = "Soto"
                f.TxtNotas.Text = "Enero"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_LlaveActual = 0
            Using f As New FormERemMovPersonal
                f.Show()
                Assert.Equal("", f.TxtNotas.Text)
                Assert.Equal("", f.TxtIdMov.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Recursos opened for a purchase (TipoUso preset "Comprable", a mode of the search) lists the
    ' resources.
    <Fact>
    Public Sub Recursos_ParaComprar_ListaLosRecursos()
        Iniciar()
        Using d As New Dialogos
            Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, ConStock, Vigente, Comprable) VALUES (@Cliente, @Empresa, 9124, 'REC-C24', 'Fierro 12 mm', 'Si', 'Si', 'Si')", c)
                cmd.Parameters.AddWithValue("@Cliente", "DEMO")
                cmd.Parameters.AddWithValue("@Empresa", "EMP1")
                cmd.ExecuteNonQuery()
            End Using
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual6 = "REC-C24"
            VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
            Using b As New FormBRecursos
                b.Show()
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"Fierro 12 mm"}, Textos(b.DGVBuscar, "Nombre").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Tipos de Documento: a type saved twice is one row, found by its name.
    <Fact>
    Public Sub TipoDocumento_SeGuardaUnaVezYSeBusca()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 1
            Using f As New FormBTipoDocCont
                f.Show()
                f.TxtTipoDoc.Text = "Boleta Honorarios F"
                f.ButtonGrabar.PerformClick()
                f.ButtonGrabar.PerformClick()
                f.TxtTipoDocB.Text = "Boleta Honorarios F"
                f.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"Boleta Honorarios F"}, Textos(f.DGVGlosa, "TipoDoc").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Parametros Anuales with no accounts set shows no account names: an Editar by an empty account
    ' code finds no account.
    <Fact>
    Public Sub ParametrosAnuales_SinCuentasNoMuestraNombres()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormEParametrosCont
                f.Show()
                Assert.Equal("", f.TxTCuentaClientes.Text)
                Assert.Equal("", f.TxtNombreCuenta1.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
