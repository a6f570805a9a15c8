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
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = "0"
            Using f As New FormEDocAnticipo
                f.Show()
                f.TxtIdResponsable.Text = "1"
                f.TxtIdPer.Text = "1"
                f.ComboTipo.Text = aTipoDocAnticipo(0)
                f.TxtNumero.Text = "55"
                f.TxtDescripcion.Text = "Anticipo obra gruesa"
                f.TxtMontoAnticipo.Text = "1000"
                f.TxtMontoPendiente.Text = "1000"
                f.TxtMontoPagado.Text = "0"
                f.ButtonGrabar.PerformClick()
                VELTEVIK_LlaveActual = f.TxtIdAnticipo.Text
            End Using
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
    ' Limite_inferior/Limite_superior/Cuota_fija.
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
