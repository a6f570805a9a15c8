Imports System.Data.SqlClient
Imports Constructor

' The stand-in's schema (stubs/ServidorSql/esquema.txt) lists every column the program reads from a
' result: a screen that reopens a record finds the columns it names, a report that sizes its columns
' by position finds as many as it indexes, and a table saved under one name is read under another; a
' procedure the stand-in can't place answers a table of no rows.
Public Class EsquemaTests

    ' Anticipos Proveedores: the advance saved is shown again on reopening (Llena_Campos reads some
    ' twenty named columns of TORVEREX_docanticipo_editar, RutResponsable among them).
    <Fact>
    Public Sub AnticipoGrabado_SeVeAlReabrir()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_LlaveActual = NuevoAnticipo("55", "Anticipo obra gruesa", "1000")
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormEDocAnticipo
                f.Show()
                Assert.Equal("Anticipo obra gruesa", f.TxtDescripcion.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Reporte Gestion NV: the two levels of TORVEREX_ReporteGestionNV, related by NroNV, give the
    ' grid's bands the 13 and 10 columns its layout indexes.
    <Fact>
    Public Sub GestionNV_AbreConLasColumnasQueIndexa()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormBGestionNV
                f.Show()
                Assert.Equal(70, f.Grilla1.DisplayLayout.Bands(0).Columns(12).MinWidth)
                Assert.True(f.Grilla1.DisplayLayout.Bands(1).Columns(9).Hidden)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Remun. MX > Tabla ISR: a bracket saved as TopeMIN/TopeMax/CuotaFija is read back as
    ' Limite_inferior/Limite_superior/Cuota_fija; Tabla ISR Subsidio's, saved as TopeMIN/TopeMax, as Desde/Hasta.
    <Fact>
    Public Sub TramoIsrMX_SeLeeConLosNombresDeLaPantalla()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = "" : VELTEVIK_LlaveActual2 = "" : VELTEVIK_LlaveActual3 = ""
            Using f As New FormERemImpUnicoMX
                f.Show()
                f.Txtano.Text = "2026" : f.ComboMes.Text = "3" : f.TxtTramo.Text = "2"
                f.TxtTopeMin.Text = "100" : f.TxtTopeMax.Text = "200" : f.TxtPorcentaje.Text = "10" : f.TxtRebaja.Text = "5"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "2" : VELTEVIK_LlaveActual2 = "2026" : VELTEVIK_LlaveActual3 = "3"
            Using f As New FormERemImpUnicoMX
                f.Show()
                Assert.Equal({100D, 200D, 5D}, {CDec(f.TxtTopeMin.Text), CDec(f.TxtTopeMax.Text), CDec(f.TxtRebaja.Text)})
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using f As New FormERemImpSubsidioMX
                f.Show()
                f.Txtano.Text = "2026" : f.ComboMes.Text = "3" : f.TxtTramo.Text = "2"
                f.TxtTopeMin.Text = "0,01" : f.TxtTopeMax.Text = "1768,96" : f.TxtRebaja.Text = "407,02"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "2"
            Using f As New FormERemImpSubsidioMX
                f.Show()
                Assert.Equal({0.01D, 1768.96D, 407.02D}, {CDec(f.TxtTopeMin.Text), CDec(f.TxtTopeMax.Text), CDec(f.TxtRebaja.Text)})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' The notice of an advance sent for approval: Graba_Aprobadores saves its approval state, which
    ' takes the work's approvers and their mail, and Envia_Email_Aprobadores reads it back as
    ' TORVEREX_mestadosaprobaciones_EnviaMail and mails the first approver.
    <Fact>
    Public Sub AvisoDeAnticipo_LlegaAlAprobadorDeLaObra()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("update opciones set MailAprobador = 'Si' where Cliente = @c", c)
            cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            cmd.ExecuteNonQuery()
            cmd = New SqlCommand("exec TORVEREX_maprobaciones_grabar @Cliente,@Empresa,@Obra,@Llave,@TipoDoc,@Usuario1", c)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
            cmd.Parameters.AddWithValue("@Llave", 1)
            cmd.Parameters.AddWithValue("@TipoDoc", aTipoDocAprobadores(14))
            cmd.Parameters.AddWithValue("@Usuario1", "ADMIN")
            cmd.ExecuteNonQuery()
        End Using
        Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
        Dim antes = IO.Directory.GetFiles(carpeta).Length
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using u As New FormBUsuarios
                u.Show()
                u.TxtUsuario.Text = "ADMIN" : u.TxtNombre.Text = "Administrador" : u.TxtEmail.Text = "jefe.obra@demo.cl" : u.ComboActivo.Text = "Si"
                u.ButtonGrabar.PerformClick()
            End Using
            Graba_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(14), 41, 1000)
            Envia_Email_Aprobadores(VELTEVIK_Obra, "Anticipo Prov.", "Anticipo Prov.", "41", 41)
            Assert.Empty(d.Vistos)
        End Using
        Dim nuevos = IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).ToList()
        Assert.Single(nuevos)
        Assert.Contains("jefe.obra@demo.cl", IO.File.ReadAllText(nuevos(0)))
    End Sub

    ' Remuneraciones > Ficha: reopened, it shows the mail saved as @correo, the mobile of its contact and
    ' the hire date as typed (1 March); a loan added to it lists its ID and reopens; the ficha saves
    ' again.
    <Fact>
    Public Sub FichaReabierta_TraeCorreoCelularFechaYPrestamo()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Apellido1, Apellido2, Nombres, Vigente, Empleado) VALUES ('DEMO', 'EMP1', 93502, '15.350.350-5', 'Rosa Paz Vera', 'Paz', 'Vera', 'Rosa', 'Si', 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id As Object
            Using f As New FormERemFicha
                f.Show()
                f.TxtRut.Text = "15.350.350-5" : f.TxtNficha.Text = "35A"
                f.TxtApellido1.Text = "Paz" : f.TxtApellido2.Text = "Vera" : f.TxtNombres.Text = "Rosa"
                f.ComboNacionalidad.Text = "Chilena" : f.ComboEcivil.Text = "Soltero" : f.ComboSexo.SelectedIndex = 0
                f.TxtCresultado.Text = "OBRA1" : f.ComboFormapagorem.Text = "Efectivo"
                f.TxtCelular.Text = "+56911112222" : f.TxtEmail.Text = "rosa.paz@localhost"
                f.DTPFNacimiento.Value = New Date(1990, 5, 10)
                f.DTPFIngreso.Value = New Date(2020, 3, 1) : f.DTPFInicioContra.Value = New Date(2020, 3, 1)
                f.ButtonGrabar.PerformClick()
                id = f.Xidficha
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormERemFicha
                f.Show()
                Assert.Equal({"+56911112222", "rosa.paz@localhost"}, {f.TxtCelular.Text, f.TxtEmail.Text})
                Assert.Equal(New Date(2020, 3, 1), f.DTPFIngreso.Value.Date)
                f.ButtonEditar.PerformClick()
                f.TabControlFicha.SelectedTab = f.TabPage14
                f.ButtonPrestamoNuevo.PerformClick()
                f.TxtDetalle.Text = "Prestamo 35A" : f.TxtCodVar.Text = "PRE" : f.TxtNCuota.Text = "2" : f.TxtMontoTotal.Text = "200000"
                f.ButtonGrabarPrestamo.PerformClick()
                Dim prestamo = Filas(f.DGVPrestamos).Single()
                Assert.True(CLng(prestamo.Cells("ID1").Value) > 0)
                f.TxtDetalle.Text = ""
                f.DGVPrestamos.CurrentCell = prestamo.Cells("ID1")
                f.ButtonPrestamoEditar.PerformClick()
                Assert.Equal("Prestamo 35A", f.TxtDetalle.Text)
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Se ha grabado prestamo exitosamente."}, d.Vistos)
        End Using
    End Sub

    ' Remuneraciones > Ficha > Nuevo: after a saved file the screen is blank again and the next file
    ' typed is saved as another one, the first keeping its own.
    <Fact>
    Public Sub Ficha_NuevoGrabaOtraFicha()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Apellido1, Apellido2, Nombres, Vigente, Empleado) VALUES ('DEMO', 'EMP1', 93701, '15.370.370-1', 'Luis Soto Paz', 'Soto', 'Paz', 'Luis', 'Si', 'Si')")
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Apellido1, Apellido2, Nombres, Vigente, Empleado) VALUES ('DEMO', 'EMP1', 93801, '15.380.380-3', 'Ana Rios Paz', 'Rios', 'Paz', 'Ana', 'Si', 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim ids As New List(Of String)
            Using f As New FormERemFicha
                f.Show()
                For Each x In {({"15.370.370-1", "37A", "Soto", "Luis"}), ({"15.380.380-3", "38A", "Rios", "Ana"})}
                    If ids.Count > 0 Then
                        f.ButtonNuevo.PerformClick()
                        Assert.Equal("", f.TxtNficha.Text)
                    End If
                    f.TxtRut.Text = x(0) : f.TxtNficha.Text = x(1)
                    f.TxtApellido1.Text = x(2) : f.TxtApellido2.Text = "Paz" : f.TxtNombres.Text = x(3)
                    f.ComboNacionalidad.Text = "Chilena" : f.ComboEcivil.Text = "Soltero" : f.ComboSexo.SelectedIndex = 0
                    f.TxtCresultado.Text = "OBRA1" : f.ComboFormapagorem.Text = "Efectivo"
                    f.TxtCelular.Text = "+56911113333" : f.TxtEmail.Text = x(3) & "@localhost"
                    f.DTPFNacimiento.Value = New Date(1991, 6, 11)
                    f.DTPFIngreso.Value = New Date(2021, 4, 1) : f.DTPFInicioContra.Value = New Date(2021, 4, 1)
                    f.ButtonGrabar.PerformClick()
                    ids.Add(f.Xidficha)
                Next
            End Using
            Assert.NotEqual(ids(0), ids(1))
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = ids(0)
            Using f As New FormERemFicha
                f.Show()
                Assert.Equal("37A", f.TxtNficha.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Libros Auxiliares: a purchase document's type read from admin_TipoDoc (select *) has the
    ' visibility flags and aliases SetATipoDoc reads.
    <Fact>
    Public Sub DocumentoDeCompra_ElTipoTraeSusAlias()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Compras"
            Using f As New FormEContDoc2
                f.Show()
                f.ComboTipoDoc.Text = "Fac.Elect."
                f.ComboTipoDoc.Focus()
                f.TxtNroDoc.Focus()
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Cuentas Varias: an account is ticked and saved as a 'VentaInm' account; Vouchers Masivos 2's
    ' account combos of that kind show it by name, those of 'VentaDTE' do not.
    <Fact>
    Public Sub CuentaVaria_SeMarcaYLlenaLosCombosDeSuTipo()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormEPlanCuenta
                f.Show()
                f.ButtonNuevo.PerformClick()
                f.TxtCuenta.Text = "1135"
                f.TxtNombre.Text = "Promesas por cobrar"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "VentaInm"
            Using f As New FormECuentaVarias
                f.Show()
                f.TxtCuenta.Text = "1135"
                f.ButtonBuscar.PerformClick()
                Filas(f.DGVBuscar).Single().Cells("Selecciona").Value = True
                f.ButtonGrabarSeleccion.PerformClick()
                Assert.Equal({"Promesas por cobrar"}, Filas(f.DataGridView1).Select(Function(r) CStr(r.Cells("Nombre1").Value)).ToArray())
            End Using
            Assert.Equal({"MessageBoxForm: Cuentas creadas."}, d.Vistos)
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                Dim nombres = Function(c As ComboBox) c.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Nombre"))).ToList()
                Assert.Contains("Promesas por cobrar", nombres(f.CbCuentaDebeVI))
                Assert.DoesNotContain("Promesas por cobrar", nombres(f.CbCuentaDebeDTE))
            End Using
        End Using
    End Sub

    ' Notas de Venta: a resource to sell (Vendible) saved as Recursos does, without a net rate, is picked for a line at
    ' rate 0. The search of the matrix offers both kinds of use, Vendible among them.
    <Fact>
    Public Sub RecursoSinTarifa_SeEligeEnUnaLinea()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase, TipoCosto, ConStock, Vigente, Vendible) VALUES ('DEMO', 'EMP1', 9135, 'REC-T35', 'Arena gruesa', 'm3', 'MAT', '" & aTipoCosto(0) & "', 'Si', 'Si', 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual3 = "desdeRecursos"
            Using f As New FormVNotaVentaRECR
                f.Show()
                Assert.Contains(aComboTipoUsoRec(1), f.ComboTipoUso.Items.Cast(Of String)())
                f.TxtIdRec2.Text = "REC-T35"
                f.ButtonBuscar.PerformClick()
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single().Cells("IdRec")
                f.ButtonSeleccionar.PerformClick()
                Assert.Equal({"Arena gruesa", "0"}, {f.TxtNombre.Text, f.TxtPrecio.Text})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Clases de recursos: the search finds a class of the last level by its name, with the classes
    ' above it, and picks its code.
    <Fact>
    Public Sub ClaseDelUltimoNivel_SeBuscaConSusPadres()
        Iniciar()
        For Each c In {New String() {"3500000", "Obra gruesa 35"}, New String() {"3501000", "Hormigones 35"}, New String() {"3501001", "Hormigon H35"}}
            Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre) VALUES ('DEMO', 'EMP1', '" & c(0) & "', '" & c(1) & "')")
        Next
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Seleccionar"
            Using f As New FormERecursosClase
                f.Show()
                f.TxtsubSubClase.Text = "h35"
                f.ButtonBuscar.PerformClick()
                Dim fila = Filas(f.DGVBuscar).Single()
                Assert.Equal({"3500000", "Obra gruesa 35", "3501000", "Hormigones 35", "Hormigon H35"},
                             {"Clase", "NombreClase", "SubClase", "NombreSubClase", "NombreSubSubClase"}.Select(Function(n) CStr(fila.Cells(n).Value)).ToArray())
                f.DGVBuscar.CurrentCell = fila.Cells("NombreSubSubClase")
                f.ButtonSeleccionar2.PerformClick()
                Assert.Equal("3501001", VELTEVIK_varstr1)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Presupuestos: a budget line saved with a quantity and unit price (the screen sends the
    ' subtotal) reopens with its unit price.
    <Fact>
    Public Sub LineaDePresupuesto_ReabreConSuPrecioUnitario()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "A35" : VELTEVIK_LlaveActual3 = 935200
            Using f As New FormEPresupuestoPartidaEdit
                f.Show()
                f.ComboTipoLinea.Text = "Partida" : f.TxtPartida.Text = "P35B" : f.TxtDescripcion.Text = "Excavacion"
                f.TxtCantidad.Text = "4" : f.TxtPUnitario.Text = "2500"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            Using c As New SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                VELTEVIK_LlaveActual = New SqlCommand("SELECT IdDet FROM obrapresupdet WHERE idppto = 935200", c).ExecuteScalar()
            End Using
            Using f As New FormEPresupuestoPartidaEdit
                f.Show()
                Assert.Equal(2500.0, CDbl(f.TxtPUnitario.Text))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Bloqueo de Facturas lists the purchase book's documents with the columns its grid binds (type,
    ' number, RUT, supplier, dates, total), and a document blocked keeps them. The document is saved as
    ' the purchase book's screen saves it.
    <Fact>
    Public Sub BloqueoDeFacturas_ListaElLibroDeCompras()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("TORVEREX_contlibrocabeza_Grabar", c) With {.CommandType = CommandType.StoredProcedure}
            For Each p In {New Object() {"@IdLibroCabeza", 0}, New Object() {"@tipolibro", "Compras"}, New Object() {"@cliente", VELTEVIK_Cliente}, New Object() {"@empresa", VELTEVIK_Empresa},
                           New Object() {"@tipodoc", "Fac.Elect."}, New Object() {"@NroDoc", 7101}, New Object() {"@FechaDoc", VELTEVIK_Fecha}, New Object() {"@fechavence", VELTEVIK_Fecha.AddDays(30)},
                           New Object() {"@idper", 1}, New Object() {"@rut", "77000000-0"}, New Object() {"@total", 119000}}
                cmd.Parameters.AddWithValue(CStr(p(0)), p(1))
            Next
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            Using f As New FormEContBloqueoFactura
                f.Show()
                f.txtNroDoc.Text = "7101"
                f.BtnBuscarDocumentos.PerformClick()
                Dim fila As DataGridViewRow = Filas(f.DGVCompras).Single()
                Assert.Equal({"Fac.Elect.", "77000000-0", "Proveedor Demo"}, {fila.Cells("TipoDocCompras").Value, fila.Cells("RutCompras").Value, fila.Cells("Proveedor").Value})
                fila.Cells("checkBoxColumn").Value = True
                f.BtnBloquearLote.PerformClick()
                fila = Filas(f.DGVBloqueados).Single(Function(r) CStr(r.Cells("NroDoc").Value) = "7101")
                Assert.Equal({"Fac.Elect.", "77000000-0"}, {fila.Cells("TipoDoc").Value, fila.Cells("Rut").Value})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Previred > Generar: the extra lines' procedure, which the stand-in can't place, answers an empty
    ' result (a table of no rows), and no file is made.
    <Fact>
    Public Sub Previred_SinFichasNoGeneraArchivo()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = 0
            Using f As New FormBRemObligadaPrevired
                f.Show()
                f.ComboBoxObra.Text = "CRP91"
                f.Generar.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: El proceso no genero ningún resultado, Proceso Finalizado"}, d.Vistos)
        End Using
    End Sub

End Class
